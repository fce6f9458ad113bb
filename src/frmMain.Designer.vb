<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtusername = New System.Windows.Forms.TextBox
        Me.txtpassword = New System.Windows.Forms.TextBox
        Me.BtnOK = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.Login = New System.Windows.Forms.TabPage
        Me.btnCleanup = New System.Windows.Forms.Button
        Me.BtnFindFC = New System.Windows.Forms.Button
        Me.lblfcinstall = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtcdkey = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Credits = New System.Windows.Forms.TabPage
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.Label7 = New System.Windows.Forms.Label
        Me.dlgColour = New System.Windows.Forms.ColorDialog
        Me.btn133 = New System.Windows.Forms.ToolStripButton
        Me.btn14 = New System.Windows.Forms.ToolStripButton
        Me.btnxt3 = New System.Windows.Forms.ToolStripButton
        Me.btnxt4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.btnFC = New System.Windows.Forms.ToolStripButton
        Me.btn16patch = New System.Windows.Forms.ToolStripButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.sblaunch = New System.Diagnostics.Process
        Me.TabControl1.SuspendLayout()
        Me.Login.SuspendLayout()
        Me.Credits.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 90)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "UBI Login Name"
        '
        'txtusername
        '
        Me.txtusername.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtusername.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtusername.Location = New System.Drawing.Point(108, 88)
        Me.txtusername.Name = "txtusername"
        Me.txtusername.Size = New System.Drawing.Size(310, 20)
        Me.txtusername.TabIndex = 10
        Me.txtusername.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtpassword
        '
        Me.txtpassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtpassword.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpassword.Location = New System.Drawing.Point(108, 115)
        Me.txtpassword.Name = "txtpassword"
        Me.txtpassword.Size = New System.Drawing.Size(310, 20)
        Me.txtpassword.TabIndex = 11
        Me.txtpassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnOK
        '
        Me.BtnOK.Location = New System.Drawing.Point(322, 320)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(91, 23)
        Me.BtnOK.TabIndex = 13
        Me.BtnOK.Text = "Submit Change"
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Login)
        Me.TabControl1.Controls.Add(Me.Credits)
        Me.TabControl1.Location = New System.Drawing.Point(0, 58)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(435, 256)
        Me.TabControl1.TabIndex = 15
        '
        'Login
        '
        Me.Login.Controls.Add(Me.btnCleanup)
        Me.Login.Controls.Add(Me.BtnFindFC)
        Me.Login.Controls.Add(Me.lblfcinstall)
        Me.Login.Controls.Add(Me.Label4)
        Me.Login.Controls.Add(Me.Label3)
        Me.Login.Controls.Add(Me.txtcdkey)
        Me.Login.Controls.Add(Me.txtusername)
        Me.Login.Controls.Add(Me.Label1)
        Me.Login.Controls.Add(Me.Label2)
        Me.Login.Controls.Add(Me.txtpassword)
        Me.Login.Location = New System.Drawing.Point(4, 22)
        Me.Login.Name = "Login"
        Me.Login.Padding = New System.Windows.Forms.Padding(3)
        Me.Login.Size = New System.Drawing.Size(427, 230)
        Me.Login.TabIndex = 0
        Me.Login.Text = "Options"
        Me.Login.UseVisualStyleBackColor = True
        '
        'btnCleanup
        '
        Me.btnCleanup.Location = New System.Drawing.Point(7, 45)
        Me.btnCleanup.Name = "btnCleanup"
        Me.btnCleanup.Size = New System.Drawing.Size(106, 23)
        Me.btnCleanup.TabIndex = 69
        Me.btnCleanup.Text = "Reset FCLoader"
        Me.btnCleanup.UseVisualStyleBackColor = True
        '
        'BtnFindFC
        '
        Me.BtnFindFC.Location = New System.Drawing.Point(8, 16)
        Me.BtnFindFC.Name = "BtnFindFC"
        Me.BtnFindFC.Size = New System.Drawing.Size(105, 23)
        Me.BtnFindFC.TabIndex = 67
        Me.BtnFindFC.Text = "Find FarCry Folder"
        Me.BtnFindFC.UseVisualStyleBackColor = True
        '
        'lblfcinstall
        '
        Me.lblfcinstall.Location = New System.Drawing.Point(125, 16)
        Me.lblfcinstall.Name = "lblfcinstall"
        Me.lblfcinstall.Size = New System.Drawing.Size(293, 52)
        Me.lblfcinstall.TabIndex = 68
        Me.lblfcinstall.Text = "No Path Selected"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(33, 174)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(365, 40)
        Me.Label4.TabIndex = 66
        Me.Label4.Text = "The CDKey is NOT transmitted anywhere. All is does is if you get CDKey in use iss" & _
            "ue, the CDKey is copied to memory so you can paste it in with CRTL+ V as this is" & _
            " sometimes quicker than restarting."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(61, 143)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "CD-Key"
        '
        'txtcdkey
        '
        Me.txtcdkey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcdkey.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcdkey.Location = New System.Drawing.Point(108, 141)
        Me.txtcdkey.Name = "txtcdkey"
        Me.txtcdkey.Size = New System.Drawing.Size(310, 20)
        Me.txtcdkey.TabIndex = 12
        Me.txtcdkey.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1, 117)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "UBI Login Password"
        '
        'Credits
        '
        Me.Credits.Controls.Add(Me.Label10)
        Me.Credits.Controls.Add(Me.Label9)
        Me.Credits.Controls.Add(Me.Label8)
        Me.Credits.Controls.Add(Me.Label6)
        Me.Credits.Controls.Add(Me.LinkLabel4)
        Me.Credits.Controls.Add(Me.LinkLabel3)
        Me.Credits.Controls.Add(Me.LinkLabel2)
        Me.Credits.Controls.Add(Me.Label7)
        Me.Credits.Location = New System.Drawing.Point(4, 22)
        Me.Credits.Name = "Credits"
        Me.Credits.Size = New System.Drawing.Size(427, 230)
        Me.Credits.TabIndex = 2
        Me.Credits.Text = "Credits"
        Me.Credits.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(177, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(130, 20)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Created by Tormevex"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(38, 183)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Crymod"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(29, 138)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(176, 19)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "(Thanks for helping with the bug fix)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(29, 116)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Helper"
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Location = New System.Drawing.Point(86, 183)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(176, 13)
        Me.LinkLabel4.TabIndex = 13
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "http://farcry.crymod.com/portal.php"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(90, 116)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(172, 13)
        Me.LinkLabel3.TabIndex = 12
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "http://www.clanplayground.example"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(90, 65)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(164, 13)
        Me.LinkLabel2.TabIndex = 11
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "http://www.xtmod.example/index2.php"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(76, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "XT Mod Dev"
        '
        'btn133
        '
        Me.btn133.AutoSize = False
        Me.btn133.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn133.Image = CType(resources.GetObject("btn133.Image"), System.Drawing.Image)
        Me.btn133.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btn133.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn133.Name = "btn133"
        Me.btn133.Size = New System.Drawing.Size(54, 52)
        Me.btn133.Text = "133"
        Me.btn133.ToolTipText = "Load 1.33"
        '
        'btn14
        '
        Me.btn14.AutoSize = False
        Me.btn14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn14.Image = CType(resources.GetObject("btn14.Image"), System.Drawing.Image)
        Me.btn14.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btn14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn14.Name = "btn14"
        Me.btn14.Size = New System.Drawing.Size(54, 52)
        Me.btn14.Text = "14"
        Me.btn14.ToolTipText = "Load 1.4"
        '
        'btnxt3
        '
        Me.btnxt3.AutoSize = False
        Me.btnxt3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnxt3.Image = CType(resources.GetObject("btnxt3.Image"), System.Drawing.Image)
        Me.btnxt3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnxt3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnxt3.Name = "btnxt3"
        Me.btnxt3.Size = New System.Drawing.Size(54, 52)
        Me.btnxt3.Text = "xt3"
        Me.btnxt3.ToolTipText = "Load XT3"
        '
        'btnxt4
        '
        Me.btnxt4.AutoSize = False
        Me.btnxt4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnxt4.Image = CType(resources.GetObject("btnxt4.Image"), System.Drawing.Image)
        Me.btnxt4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnxt4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnxt4.Name = "btnxt4"
        Me.btnxt4.Size = New System.Drawing.Size(54, 52)
        Me.btnxt4.Text = "xt4"
        Me.btnxt4.ToolTipText = "Load XTv4 for 1.4"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.btnFC, Me.btn133, Me.btn14, Me.btn16patch, Me.btnxt3, Me.btnxt4})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(440, 55)
        Me.ToolStrip1.TabIndex = 7
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AutoSize = False
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(70, 52)
        Me.ToolStripButton1.Text = "xt4"
        Me.ToolStripButton1.ToolTipText = "Display Options"
        '
        'btnFC
        '
        Me.btnFC.AutoSize = False
        Me.btnFC.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFC.Image = CType(resources.GetObject("btnFC.Image"), System.Drawing.Image)
        Me.btnFC.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnFC.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFC.Name = "btnFC"
        Me.btnFC.Size = New System.Drawing.Size(70, 52)
        Me.btnFC.Text = "xt4"
        Me.btnFC.ToolTipText = "FarCry"
        '
        'btn16patch
        '
        Me.btn16patch.AutoSize = False
        Me.btn16patch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn16patch.Image = CType(resources.GetObject("btn16patch.Image"), System.Drawing.Image)
        Me.btn16patch.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btn16patch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn16patch.Name = "btn16patch"
        Me.btn16patch.Size = New System.Drawing.Size(54, 52)
        Me.btn16patch.Text = "16"
        Me.btn16patch.ToolTipText = "Load Patch 1.6"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(28, 325)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(288, 23)
        Me.Label5.TabIndex = 67
        Me.Label5.Text = "You must click Submit Changes if you change something"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "FCLoader"
        Me.NotifyIcon1.Visible = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 354)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.BtnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FarCry Loader by Tormevex v5.1"
        Me.TabControl1.ResumeLayout(False)
        Me.Login.ResumeLayout(False)
        Me.Login.PerformLayout()
        Me.Credits.ResumeLayout(False)
        Me.Credits.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtusername As System.Windows.Forms.TextBox
    Friend WithEvents txtpassword As System.Windows.Forms.TextBox
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Login As System.Windows.Forms.TabPage
    Friend WithEvents dlgColour As System.Windows.Forms.ColorDialog
    Friend WithEvents btn133 As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnxt3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnxt4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtcdkey As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents Credits As System.Windows.Forms.TabPage
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnCleanup As System.Windows.Forms.Button
    Friend WithEvents BtnFindFC As System.Windows.Forms.Button
    Friend WithEvents lblfcinstall As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripDropDownButton

    Friend WithEvents btn16patch As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnFC As System.Windows.Forms.ToolStripButton
    Friend WithEvents sblaunch As System.Diagnostics.Process

End Class
