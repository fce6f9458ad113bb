''' <summary>
''' A small launcher form that keeps a FarCry install folder, login name, password, CD key and
''' installed-patch label in the registry under the "FCLoader"/"FarCry" section (VB's
''' SaveSetting/GetSetting), copies them into shared fields on ClassFile, and uses them to enable
''' buttons and launch the game. AfterSaved reloads the registry into ClassFile and syncs the
''' controls; it runs on load and again after OK. Each patch button calls one or two ClassFile
''' installers, which return an empty string on success or a message on failure; only on success is
''' the patch label saved and the title updated, then the user may start Bin32\FarCry.exe with a
''' quoted "ubilogin" argument. The form collapses to height 80 and expands to show the options
''' area. FCInstall is expected to end with a backslash, since every path is built by plain
''' concatenation onto it.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Collapses the form before anything else, records the startup folder in MyAppPath, then pulls
    ''' saved settings and sets up the controls.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Height = 80
        MyAppPath = Application.StartupPath
        AfterSaved()
        Me.Focus()
    End Sub

    Private Sub AfterSaved()

        ' GetSetting returns the supplied "" when the key is missing. The catch sets Nothing,
        ' which VB's = still treats as equal to "", so the no-folder branch below handles both
        ' cases.
        Try
            ClassFile.FCInstall = GetSetting("FCLoader", "FarCry", "Install", "")
        Catch ex As Exception
            ClassFile.FCInstall = Nothing
        End Try

        ' A failed read leaves the previous ClassFile value in place.
        Try
            ClassFile.Username = GetSetting("FCLoader", "FarCry", "Username", "")
        Catch ex As Exception
        End Try
        Try
            ClassFile.Password = GetSetting("FCLoader", "FarCry", "Password", "")
        Catch ex As Exception
        End Try

        Try
            ClassFile.CDKey = GetSetting("FCLoader", "FarCry", "CDKey", "")
        Catch ex As Exception
        End Try

        Try
            ClassFile.version = GetSetting("FCLoader", "FarCry", "Version", "")
        Catch ex As Exception
        End Try


        'check if fcinstall none then disable all buttons
        If ClassFile.FCInstall = "" Then
            ' All six buttons need the install folder to build their paths, so with none stored
            ' they are disabled and the user is pointed to Options.
            btn133.Enabled = False
            btn14.Enabled = False
            btnxt3.Enabled = False
            btnxt4.Enabled = False
            btn16patch.Enabled = False
            btnFC.Enabled = False
            MessageBox.Show("Please specify your FarCry folder in Options", "User input required", MessageBoxButtons.OK)

        Else
            'enable all buttons 
            lblfcinstall.Text = ClassFile.FCInstall
            ' A stored folder re-enables the buttons, for example after BtnOK calls this method
            ' again.
            btn133.Enabled = True
            btn14.Enabled = True
            btnxt3.Enabled = True
            btnxt4.Enabled = True
            btn16patch.Enabled = True
            btnFC.Enabled = True


        End If
        ' Nothing and "" both compare equal to "", so an unset value clears the box rather than
        ' leaving old text.
        If ClassFile.Username = "" Then
            txtusername.Text = ""
        Else
            txtusername.Text = ClassFile.Username
        End If

        If ClassFile.Password = "" Then
            txtpassword.Text = ""
        Else
            txtpassword.Text = ClassFile.Password
        End If
        If ClassFile.CDKey = "" Then
            txtcdkey.Text = ""
        Else
            txtcdkey.Text = ClassFile.CDKey
        End If

        ' An empty label means no patch has been installed through this form since the settings
        ' were last deleted.
        If ClassFile.version = "" Then
            Me.Text = "FCLoader by Tormevex v5.1: Patch not detected yet"
        Else
            Me.Text = "FCLoader by Tormevex v5.1: Patch " & ClassFile.version & " currently installed"
        End If
        ' Built by concatenation: "C:\Games\FarCry\" gives "C:\Games\FarCry\Levels". With no
        ' folder stored it becomes the bare relative "Levels".
        Levelsfolder = ClassFile.FCInstall & "Levels"
    End Sub

    ''' <summary>
    ''' No Handles clause here, so this runs only if wired elsewhere. Any height other than 440
    ''' expands to 440; 440 collapses to 80.
    ''' </summary>
    Private Sub TBtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Me.Height = 440 Then
            Me.Height = 80
        Else
            Me.Height = 440
        End If

    End Sub


    ''' <summary>
    ''' The version label is saved only after Install_133 reports success (empty string), so the
    ''' registry and title always name the last patch that installed without error.
    ''' </summary>
    Private Sub btn133_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn133.Click


        'uninstall latest patches and install patch 1.33
        Me.Height = 80
        Dim failed As String = ClassFile.Install_133()
        If failed <> "" Then
            MessageBox.Show(failed, "Patch 1.33 not installed", MessageBoxButtons.OK)
            Exit Sub
        End If
        ' Written to both registry and ClassFile so the title here and the next AfterSaved agree.
        SaveSetting("FCLoader", "FarCry", "Version", "1.33")
        ClassFile.version = "1.33"
        Me.Text = "FCLoader by Tormevex v5.1: " & ClassFile.version & " currently installed"
        Me.Refresh()
        Me.Focus()
        ' The clipboard is cleared first so older contents are not left for pasting when no key is
        ' stored. The key is then copied from the text box, so text typed but not yet saved with
        ' OK is what gets copied.
        My.Computer.Clipboard.Clear()
        If ClassFile.CDKey = "" Then

        Else
            My.Computer.Clipboard.SetText(txtcdkey.Text)
        End If
        If MessageBox.Show("Do you want to run FarCry?", "Patch 1.33 now installed", MessageBoxButtons.OKCancel, MessageBoxIcon.None, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.OK Then
            Me.Height = 80
            ' The whole login goes in one quoted argument after a leading space: user "user1",
            ' password "pass1" gives  "ubilogin user1 pass1" (quotes included).
            sblaunch.StartInfo.Arguments = " " & ControlChars.Quote & "ubilogin " & ClassFile.Username & " " & ClassFile.Password & ControlChars.Quote
            ' Relies on FCInstall ending with a backslash, as BtnFindFC_Click ensures.
            sblaunch.StartInfo.FileName = ClassFile.FCInstall & "Bin32\FarCry.exe"
            ' Process.Start throws when the executable is missing or cannot run; the message is
            ' shown with the full path so a wrong folder is easy to spot.
            Try
                Diagnostics.Process.Start(sblaunch.StartInfo.FileName, sblaunch.StartInfo.Arguments)
            Catch ex As Exception
                MessageBox.Show(ex.Message & ": " & sblaunch.StartInfo.FileName, "FarCry not started", MessageBoxButtons.OK)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Same flow as btn133_Click but with Install_14 and no clipboard copy of the CD key.
    ''' </summary>
    Private Sub btn14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn14.Click
        'uninstall latest patches and install patch 1.4
        Me.Height = 80
        Dim failed As String = ClassFile.Install_14()
        If failed <> "" Then
            MessageBox.Show(failed, "Patch 1.4 not installed", MessageBoxButtons.OK)
            Exit Sub
        End If
        SaveSetting("FCLoader", "FarCry", "Version", "1.4")
        ClassFile.version = "1.4"
        Me.Text = "FCLoader by Tormevex v5.1: " & ClassFile.version & " currently installed"
        Me.Refresh()
        Me.Focus()

        If MessageBox.Show("Do you want to run FarCry?", "Patch 1.4 now installed", MessageBoxButtons.OKCancel, MessageBoxIcon.None, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.OK Then
            Me.Height = 80
            sblaunch.StartInfo.Arguments = " " & ControlChars.Quote & "ubilogin " & ClassFile.Username & " " & ClassFile.Password & ControlChars.Quote
            sblaunch.StartInfo.FileName = ClassFile.FCInstall & "Bin32\FarCry.exe"
            Try
                Diagnostics.Process.Start(sblaunch.StartInfo.FileName, sblaunch.StartInfo.Arguments)
            Catch ex As Exception
                MessageBox.Show(ex.Message & ": " & sblaunch.StartInfo.FileName, "FarCry not started", MessageBoxButtons.OK)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' XT4 is installed over 1.4: Install_XT4 runs only when Install_14 returned "". Either failure
    ''' message stops the handler before the label is saved, so a failed XT4 step can leave 1.4
    ''' files in place while the stored label is unchanged.
    ''' </summary>
    Private Sub btnxt4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnxt4.Click

        'uninstall latest patches and install patch XT4
        Me.Height = 80
        Dim failed As String = ClassFile.Install_14()
        If failed = "" Then failed = ClassFile.Install_XT4()
        If failed <> "" Then
            MessageBox.Show(failed, "Patch XT4 not installed", MessageBoxButtons.OK)
            Exit Sub
        End If
        SaveSetting("FCLoader", "FarCry", "Version", "XT4")
        ClassFile.version = "XT4"
        Me.Text = "FCLoader by Tormevex v5.1: " & ClassFile.version & " currently installed"
        Me.Refresh()
        Me.Focus()


        If MessageBox.Show("Do you want to run FarCry?", "Patch XT4 now installed", MessageBoxButtons.OKCancel, MessageBoxIcon.None, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.OK Then
            Me.Height = 80
            sblaunch.StartInfo.Arguments = " " & ControlChars.Quote & "ubilogin " & ClassFile.Username & " " & ClassFile.Password & ControlChars.Quote
            sblaunch.StartInfo.FileName = ClassFile.FCInstall & "Bin32\FarCry.exe"
            Try
                Diagnostics.Process.Start(sblaunch.StartInfo.FileName, sblaunch.StartInfo.Arguments)
            Catch ex As Exception
                MessageBox.Show(ex.Message & ": " & sblaunch.StartInfo.FileName, "FarCry not started", MessageBoxButtons.OK)
            End Try
            
        End If


    End Sub

    ''' <summary>
    ''' Same two-step pattern as XT4: 1.4 first, then 1.6 only on success.
    ''' </summary>
    Private Sub btn16patch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn16patch.Click
        Me.Height = 80
        Dim failed As String = ClassFile.Install_14()
        If failed = "" Then failed = ClassFile.Install_16()
        If failed <> "" Then
            MessageBox.Show(failed, "Patch 1.6 not installed", MessageBoxButtons.OK)
            Exit Sub
        End If
        SaveSetting("FCLoader", "FarCry", "Version", "1.6")
        ClassFile.version = "1.6"
        Me.Text = "FCLoader by Tormevex v5.1: " & ClassFile.version & " currently installed"
        Me.Refresh()
        Me.Focus()


        If MessageBox.Show("Do you want to run FarCry?", "Patch 1.6 now installed", MessageBoxButtons.OKCancel, MessageBoxIcon.None, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.OK Then
            Me.Height = 80
            sblaunch.StartInfo.Arguments = " " & ControlChars.Quote & "ubilogin " & ClassFile.Username & " " & ClassFile.Password & ControlChars.Quote
            sblaunch.StartInfo.FileName = ClassFile.FCInstall & "Bin32\FarCry.exe"
            Try
                Diagnostics.Process.Start(sblaunch.StartInfo.FileName, sblaunch.StartInfo.Arguments)
            Catch ex As Exception
                MessageBox.Show(ex.Message & ": " & sblaunch.StartInfo.FileName, "FarCry not started", MessageBoxButtons.OK)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Saves the three text boxes and the current folder, then mirrors the boxes into ClassFile.
    ''' FCInstall is taken from ClassFile, not a control, because only the folder dialog sets it.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.Height = 80
        SaveSetting("FCLoader", "FarCry", "Install", ClassFile.FCInstall)
        SaveSetting("FCLoader", "FarCry", "Username", txtusername.Text)
        SaveSetting("FCLoader", "FarCry", "Password", txtpassword.Text)
        SaveSetting("FCLoader", "FarCry", "CDKey", txtcdkey.Text)
        ClassFile.Username = txtusername.Text
        ClassFile.Password = txtpassword.Text
        ClassFile.CDKey = txtcdkey.Text
        ' Rereads everything from the registry and resets button states, showing the folder prompt
        ' again if still none is stored.
        AfterSaved()

    End Sub


    ''' <summary>
    ''' Same two-step pattern: 1.4 first, then XT3 only on success.
    ''' </summary>
    Private Sub btnxt3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnxt3.Click

        'uninstall latest patches and install patch XT3
        Me.Height = 80
        Dim failed As String = ClassFile.Install_14()
        If failed = "" Then failed = ClassFile.Install_XT3()
        If failed <> "" Then
            MessageBox.Show(failed, "Patch XT3 not installed", MessageBoxButtons.OK)
            Exit Sub
        End If
        SaveSetting("FCLoader", "FarCry", "Version", "XT3")
        ClassFile.version = "XT3"
        Me.Text = "FCLoader by Tormevex v5.1: " & ClassFile.version & " currently installed"
        Me.Refresh()
        Me.Focus()


        If MessageBox.Show("Do you want to run FarCry?", "Patch XT3 now installed", MessageBoxButtons.OKCancel, MessageBoxIcon.None, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.OK Then
            Me.Height = 80
            sblaunch.StartInfo.Arguments = " " & ControlChars.Quote & "ubilogin " & ClassFile.Username & " " & ClassFile.Password & ControlChars.Quote
            sblaunch.StartInfo.FileName = ClassFile.FCInstall & "Bin32\FarCry.exe"
            Try
                Diagnostics.Process.Start(sblaunch.StartInfo.FileName, sblaunch.StartInfo.Arguments)
            Catch ex As Exception
                MessageBox.Show(ex.Message & ": " & sblaunch.StartInfo.FileName, "FarCry not started", MessageBoxButtons.OK)
            End Try
        End If

    End Sub


    ''' <summary>
    ''' No Handles clause, so this opens the page only if wired elsewhere.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("http://www.fragcommunity.example")
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        System.Diagnostics.Process.Start("http://www.xtmod.example/index2.php")
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        System.Diagnostics.Process.Start("http://www.clanplayground.example")
    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        System.Diagnostics.Process.Start("http://farcry.crymod.com/portal.php")
    End Sub

    ''' <summary>
    ''' Toggles the options area: 380 shows it, 80 hides it. Any height other than 380 expands.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If Me.Height = 380 Then
            Me.Height = 80
        Else
            Me.Height = 380
        End If

    End Sub

    ''' <summary>
    ''' No Handles clause. Starts whatever patch files are in place without installing anything,
    ''' same as btnFC_Click.
    ''' </summary>
    Private Sub PlayFarCryMultiplayerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'loads the active version of farcry, multiplayer mode.
        sblaunch.StartInfo.Arguments = " " & ControlChars.Quote & "ubilogin " & ClassFile.Username & " " & ClassFile.Password & ControlChars.Quote
        sblaunch.StartInfo.FileName = ClassFile.FCInstall & "Bin32\FarCry.exe"
        Try
            Diagnostics.Process.Start(sblaunch.StartInfo.FileName, sblaunch.StartInfo.Arguments)
        Catch ex As Exception
            MessageBox.Show(ex.Message & ": " & sblaunch.StartInfo.FileName, "FarCry not started", MessageBoxButtons.OK)
        End Try

    End Sub

    ''' <summary>
    ''' Launches the game as it stands, with the stored login, without changing any patch files.
    ''' Enabled only when a folder is stored.
    ''' </summary>
    Private Sub btnFC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFC.Click
        sblaunch.StartInfo.Arguments = " " & ControlChars.Quote & "ubilogin " & ClassFile.Username & " " & ClassFile.Password & ControlChars.Quote
        sblaunch.StartInfo.FileName = ClassFile.FCInstall & "Bin32\FarCry.exe"
        Try
            Diagnostics.Process.Start(sblaunch.StartInfo.FileName, sblaunch.StartInfo.Arguments)
        Catch ex As Exception
            MessageBox.Show(ex.Message & ": " & sblaunch.StartInfo.FileName, "FarCry not started", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub BtnFindFC_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFindFC.Click
        'find FC fielder
        'Path logic.

        FolderBrowserDialog1.Description = "Select your FARCRY Folder"
        Dim result As DialogResult = FolderBrowserDialog1.ShowDialog()
        If result = DialogResult.OK Then
            ' The trailing backslash lets later concatenations such as "Bin32\FarCry.exe" and
            ' "Levels" form full paths. The folder is saved at once, without waiting for OK.
            ClassFile.FCInstall = FolderBrowserDialog1.SelectedPath & "\"
            SaveSetting("FCLoader", "FarCry", "Install", ClassFile.FCInstall)
            btn133.Enabled = True
            btn14.Enabled = True
            btnxt3.Enabled = True
            btnxt4.Enabled = True
            btn16patch.Enabled = True
            btnFC.Enabled = True
            lblfcinstall.Text = ClassFile.FCInstall

        End If
        ' After Cancel, FCInstall keeps its earlier value; this check keeps the buttons disabled
        ' only when no folder was ever chosen.
        If ClassFile.FCInstall = "" Then
            btn133.Enabled = False
            btn14.Enabled = False
            btnxt3.Enabled = False
            btnxt4.Enabled = False
            btn16patch.Enabled = False
            btnFC.Enabled = False
        Else

        End If

        ' Returns focus to the form after the modal dialog closes.
        Me.Focus()

    End Sub

    Private Sub btnCleanup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCleanup.Click
        Try
            ' DeleteSetting throws when the section does not exist, for example on a second
            ' cleanup; that is ignored so the in-memory reset below still runs.
            DeleteSetting("FCLoader")
        Catch ex As Exception
        End Try
        btn133.Enabled = False
        btn14.Enabled = False
        btnxt3.Enabled = False
        btnxt4.Enabled = False
        btn16patch.Enabled = False
        btnFC.Enabled = False
        txtusername.Text = ""
        txtpassword.Text = ""
        txtcdkey.Text = ""
        ClassFile.version = ""
        lblfcinstall.Text = "No path selected"
        ClassFile.FCInstall = ""
        ' The boxes were just cleared, so these copy "" into the shared fields, matching the
        ' now-empty registry.
        ClassFile.Username = txtusername.Text
        ClassFile.Password = txtpassword.Text
        ClassFile.CDKey = txtcdkey.Text
    End Sub

End Class
