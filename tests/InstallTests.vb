''' <summary>The patch installs, through ClassFile as the toolbar buttons call it.</summary>
Public Class InstallTests
    Inherits Folders

    ''' <summary>Makes an app folder holding the named patch folders, each with FCData\scripts.pak and a file of its own.</summary>
    Private Function Patches(ByVal ParamArray names As String()) As String
        ' Each patch folder gets a scripts.pak whose text is the patch name, so the test can tell
        ' which patch copied last; with no names, app is never created.
        Dim app As String = Root & "\app"
        For Each name As String In names
            Write(app & "\" & name & "\FCData\scripts.pak", name)
            Write(app & "\" & name & "\from" & name & ".txt", name)
        Next
        Return app
    End Function

    <Fact>
    Public Sub Install133DeletesListedFilesThenCopiesPatch()
        ' The install mixes files Install_133 must remove with keep.txt, which it must leave;
        ' every file starts with the text "old".
        ClassFile.FCInstall = Install("FCData\scripts.pak", "FCData\xScripts_mp.pak", "FCData\xScripts_sp.pak", "FCData\xt_v4.pak",
                                      "Bin32\cry3dengine.dll", "Levels\mp_jungle\map.cgf", "xtProfiles\player.cfg", "keep.txt")
        ClassFile.MyAppPath = Patches("133")
        ' The listed files and folders must be gone, keep.txt kept, scripts.pak overwritten with
        ' "133" and from133.txt copied to the install root.
        ClassFile.Install_133()
        Dim folder As String = ClassFile.FCInstall
        Assert.False(System.IO.File.Exists(folder & "FCData\xt_v4.pak"))
        Assert.False(System.IO.File.Exists(folder & "Bin32\cry3dengine.dll"))
        Assert.False(Directory.Exists(folder & "Levels\mp_jungle"))
        Assert.False(Directory.Exists(folder & "xtProfiles"))
        Assert.True(System.IO.File.Exists(folder & "keep.txt"))
        Assert.Equal("133", System.IO.File.ReadAllText(folder & "FCData\scripts.pak"))
        Assert.True(System.IO.File.Exists(folder & "from133.txt"))
        ' xScripts_all.pak is missing: the mp and sp files are deleted all the same.
        Assert.False(System.IO.File.Exists(folder & "FCData\xScripts_mp.pak"))
        Assert.False(System.IO.File.Exists(folder & "FCData\xScripts_sp.pak"))
    End Sub

    <Theory>
    <InlineData("14")>
    <InlineData("16")>
    <InlineData("XT3")>
    <InlineData("XT4")>
    Public Sub PatchButtonsInstall14ThenTheirOverlay(ByVal patch As String)
        ClassFile.FCInstall = Install("FCData\scripts.pak", "FCData\xt_v3.pak", "Bin32\cry3dengine.dll", "keep.txt")
        ClassFile.MyAppPath = Patches("14", patch)
        ClassFile.Install_14()
        ' The overlay is found by reflection as "Install_" & patch, so "XT3" calls Install_XT3;
        ' for "14" nothing runs after Install_14.
        If patch <> "14" Then GetType(ClassFile).GetMethod("Install_" & patch).Invoke(Nothing, Nothing)
        Dim folder As String = ClassFile.FCInstall
        Assert.False(System.IO.File.Exists(folder & "FCData\xt_v3.pak"))
        Assert.False(System.IO.File.Exists(folder & "Bin32\cry3dengine.dll"))
        Assert.True(System.IO.File.Exists(folder & "keep.txt"))
        Assert.True(System.IO.File.Exists(folder & "from14.txt"))
        ' scripts.pak must hold the last patch's name, so the overlay's copy replaced the one from
        ' 14 while from14.txt stayed.
        Assert.Equal(patch, System.IO.File.ReadAllText(folder & "FCData\scripts.pak"))
    End Sub

    <Fact>
    Public Sub MissingPatchFolderCopiesNothing()
        ClassFile.FCInstall = Install("keep.txt")
        ' With no names, Patches returns a folder that does not exist, so Install_XT4 must leave
        ' keep.txt as the install folder's only entry.
        ClassFile.MyAppPath = Patches()
        ClassFile.Install_XT4()
        Assert.Single(Directory.GetFileSystemEntries(ClassFile.FCInstall))
    End Sub
End Class
