<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The window's jobs, through frmMain as the program shows it.</summary>
Public Class FormTests
    Inherits Folders

    ''' <summary>
    ''' Shows a new frmMain without starting a message loop of its own; each test disposes it with
    ''' Using, so every test gets a fresh form that reads the saved settings when it starts.
    ''' </summary>
    Private Shared Function Start() As frmMain
        Dim form As New frmMain
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' Collects the Enabled state of the six buttons that follow whether an install folder is
    ''' known, in a fixed order, so one Assert.All can check them together.
    ''' </summary>
    Private Shared Function ButtonsEnabled(ByVal form As frmMain) As Boolean()
        Return {form.btn133.Enabled, form.btn14.Enabled, form.btn16patch.Enabled, form.btnxt3.Enabled, form.btnxt4.Enabled, form.btnFC.Enabled}
    End Function

    <Fact>
    Public Sub StartShowsSavedSettings()
        ' Install() with no files still creates the folder and returns it with its trailing
        ' backslash, and the form must show it unchanged in lblfcinstall.
        Dim folder As String = Install()
        SaveSetting("FCLoader", "FarCry", "Install", folder)
        SaveSetting("FCLoader", "FarCry", "Username", "alice")
        SaveSetting("FCLoader", "FarCry", "Password", "s3cret")
        SaveSetting("FCLoader", "FarCry", "CDKey", "KEY-1")
        SaveSetting("FCLoader", "FarCry", "Version", "1.4")
        ' With Version saved as "1.4" the caption names that patch, and the height of 80 is the
        ' window with its options hidden.
        Using form As frmMain = Start()
            Assert.Equal(80, form.Height)
            Assert.Equal("FCLoader by Tormevex v5.1: Patch 1.4 currently installed", form.Text)
            Assert.Equal({"alice", "s3cret", "KEY-1", folder}, {form.txtusername.Text, form.txtpassword.Text, form.txtcdkey.Text, form.lblfcinstall.Text})
            Assert.All(ButtonsEnabled(form), Sub(enabled) Assert.True(enabled))
        End Using
    End Sub

    <Fact>
    Public Sub StartWithoutInstallFolderAsksForIt()
        Dim form As frmMain = Nothing
        ' No Install setting is saved, so starting the form opens a modal box; the form is created
        ' inside the action so that the timer in Answer catches that box, clicks its OK and
        ' returns its caption.
        Assert.Equal("User input required", Answer("OK", Sub() form = Start()))
        Using form
            Assert.Equal("FCLoader by Tormevex v5.1: Patch not detected yet", form.Text)
            Assert.All(ButtonsEnabled(form), Sub(enabled) Assert.False(enabled))
        End Using
    End Sub

    <Fact>
    Public Sub OptionsButtonTogglesHeight()
        SaveSetting("FCLoader", "FarCry", "Install", Install())
        Using form As frmMain = Start()
            ' Each click of ToolStripButton1 switches between 380 and 80, so two clicks must bring
            ' the window back to its starting height.
            form.ToolStripButton1.PerformClick()
            Assert.Equal(380, form.Height)
            form.ToolStripButton1.PerformClick()
            Assert.Equal(80, form.Height)
        End Using
    End Sub

    <Fact>
    Public Sub FindFolderSavesItWithBackslash()
        ' TrimEnd drops the trailing backslash so the test can check that the form adds it back
        ' when it saves the folder.
        Dim folder As String = Install().TrimEnd("\"c)
        Dim form As frmMain = Nothing
        Answer("OK", Sub() form = Start())
        Using form
            ' The first search has no path and is answered with Cancel, so all six buttons must
            ' stay disabled.
            form.FolderBrowserDialog1.SelectedPath = ""
            Answer("Cancel", AddressOf form.BtnFindFC.PerformClick)
            Assert.All(ButtonsEnabled(form), Sub(enabled) Assert.False(enabled))

            form.FolderBrowserDialog1.SelectedPath = folder
            ' With a path set and OK answered, the folder is both saved and shown with exactly one
            ' backslash added, for example ...\install becoming ...\install\.
            Answer("OK", AddressOf form.BtnFindFC.PerformClick)
            Assert.Equal(folder & "\", GetSetting("FCLoader", "FarCry", "Install", ""))
            Assert.Equal(folder & "\", form.lblfcinstall.Text)
            Assert.All(ButtonsEnabled(form), Sub(enabled) Assert.True(enabled))
        End Using
    End Sub

    <Fact>
    Public Sub SubmitKeepsLoginAndCDKeyAfterRestart()
        SaveSetting("FCLoader", "FarCry", "Install", Install())
        Using form As frmMain = Start()
            form.txtusername.Text = "alice"
            form.txtpassword.Text = "s3cret"
            form.txtcdkey.Text = "KEY-1"
            ' Submit saves the three fields; the next Using starts a new form, which must read
            ' them back, so the values outlast a restart.
            form.BtnOK.PerformClick()
        End Using
        Using form As frmMain = Start()
            Assert.Equal({"alice", "s3cret", "KEY-1"}, {form.txtusername.Text, form.txtpassword.Text, form.txtcdkey.Text})
            ' Clearing the CD key and submitting again must store the empty value, so the third
            ' form shows an empty field and not the earlier KEY-1.
            form.txtcdkey.Text = ""
            form.BtnOK.PerformClick()
        End Using
        Using form As frmMain = Start()
            Assert.Equal("", form.txtcdkey.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ResetClearsSettingsAndFields()
        SaveSetting("FCLoader", "FarCry", "Install", Install())
        SaveSetting("FCLoader", "FarCry", "Username", "alice")
        SaveSetting("FCLoader", "FarCry", "CDKey", "KEY-1")
        Using form As frmMain = Start()
            ' btnCleanup must remove the saved Install and Username, empty the three fields, set
            ' the label to "No path selected" and disable the buttons.
            form.btnCleanup.PerformClick()
            Assert.Equal("", GetSetting("FCLoader", "FarCry", "Install", ""))
            Assert.Equal("", GetSetting("FCLoader", "FarCry", "Username", ""))
            Assert.Equal({"", "", "", "No path selected"}, {form.txtusername.Text, form.txtpassword.Text, form.txtcdkey.Text, form.lblfcinstall.Text})
            Assert.All(ButtonsEnabled(form), Sub(enabled) Assert.False(enabled))
        End Using
    End Sub

    <Theory>
    <InlineData("1.33")>
    <InlineData("1.4")>
    Public Sub InstallWithoutPatchFolderSaysSoAndKeepsVersion(ByVal patch As String)
        ' The install holds scripts.pak, but Root has no patch folder; after the box is answered,
        ' Version must still be XT4, so a failed install records no new version.
        SaveSetting("FCLoader", "FarCry", "Install", Install("FCData\scripts.pak"))
        SaveSetting("FCLoader", "FarCry", "Version", "XT4")
        Using form As frmMain = Start()
            ' MyAppPath is set after the form has started, so the buttons read Root, which holds
            ' neither a 133 nor a 14 folder.
            ClassFile.MyAppPath = Root
            Dim button As ToolStripButton = If(patch = "1.33", form.btn133, form.btn14)
            Assert.Equal("Patch " & patch & " not installed", Answer("OK", AddressOf button.PerformClick))
            Assert.Equal("XT4", GetSetting("FCLoader", "FarCry", "Version", ""))
        End Using
    End Sub

    <Fact>
    Public Sub RunStartsTheGameWithTheLogin()
        Dim folder As String = Install()
        Directory.CreateDirectory(folder & "Bin32")
        ' Puts the FarCry.exe from the test output folder into Bin32, where btnFC is expected to
        ' start it; that program writes its arguments to commandline.txt beside itself.
        System.IO.File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "FarCry.exe"), folder & "Bin32\FarCry.exe")
        SaveSetting("FCLoader", "FarCry", "Install", folder)
        SaveSetting("FCLoader", "FarCry", "Username", "alice")
        SaveSetting("FCLoader", "FarCry", "Password", "s3cret")
        Using form As frmMain = Start()
            ' The form is disposed right after the click, so the game must keep running as a
            ' process of its own while the test waits for its record.
            form.btnFC.PerformClick()
        End Using
        Dim recorded As String = folder & "Bin32\commandline.txt"
        Dim waited As Integer = 0
        ' Polls every 100 ms, up to 20000 ms (200 tries), until the file exists and is not empty;
        ' on a timeout the read below fails the test.
        While waited < 20000 AndAlso Not (System.IO.File.Exists(recorded) AndAlso New FileInfo(recorded).Length > 0)
            Threading.Thread.Sleep(100)
            waited += 100
        End While
        ' The game must receive ubilogin followed by the saved username and password, separated by
        ' single spaces.
        Assert.Equal("ubilogin alice s3cret", System.IO.File.ReadAllText(recorded))
    End Sub
End Class
