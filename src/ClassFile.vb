''' <summary>
''' Patches a game install folder held in FCInstall by copying prepared folders from under MyAppPath
''' over it. The two larger routines first remove a fixed set of pak files, engine DLLs, a level
''' folder and a profiles folder, then copy a numbered folder; the other four routines only copy.
''' Each install routine returns Nothing on success or the copy's exception message, while failed
''' deletes are swallowed. FCInstall and MyAppPath are module-wide and must be set before any
''' routine runs. Two logging routines write to Errorlog.txt through a shared writer: one replaces
''' the file, the other appends to it.
''' </summary>
Module ClassFile
	''' <summary>
	''' Root of the game install. Every path is built as FCInstall &amp; "FCData\..." with no
	''' separator added, so the value needs a trailing backslash: "C:\Game\" gives
	''' "C:\Game\FCData\scripts.pak", while "C:\Game" would give "C:\GameFCData\scripts.pak".
	''' </summary>
	Friend FCInstall As String
	''' <summary>
	''' Folder holding the patch source folders and Errorlog.txt. Names are appended with a leading
	''' backslash, as in MyAppPath &amp; "\133", so the value is expected without a trailing one.
	''' </summary>
	Friend MyAppPath As String
	Friend Username As String
	Friend Password As String
	Friend CDKey As String
    ''' <summary>
    ''' Shared by errorlog and errorlog2. Each call replaces it with a new writer on Errorlog.txt
    ''' and closes it after one line, so between successful calls it refers to a closed writer.
    ''' </summary>
    Friend objWriter As System.IO.StreamWriter
    Friend version As String
    Friend Levelsfolder As String
    '-------------Delete all AR Files------------
    Public Function Install_133() As String
        ' Inside one Try, the first DeleteFile that throws skips the rest of that block. For
        ' example, a missing xScripts_mp.pak means the sp file after it is not deleted. Keep
        ' unrelated files in separate Try blocks so a missing file does not stop the others.
        Try
            ' OnlyErrorDialogs lets the shell show error dialogs but no progress dialog.
            ' DeletePermanently bypasses the Recycle Bin, so removed files can't be restored from
            ' there. A missing file throws and lands in the empty Catch.
            My.Computer.FileSystem.DeleteFile(FCInstall & "FCData\xScripts_all.pak", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Catch ex As Exception
        End Try
        Try
            ' If the mp file is absent, the throw jumps to the Catch before the sp delete below
            ' runs. If both files exist, the sp file is already gone when the next block runs, and
            ' that block's delete then throws and is ignored.
            My.Computer.FileSystem.DeleteFile(FCInstall & "FCData\xScripts_mp.pak", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "FCData\xScripts_sp.pak", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Catch ex As Exception
        End Try
        ' Deleting the sp file again in its own Try means it is still attempted when the mp delete
        ' above has already thrown.
        Try
            My.Computer.FileSystem.DeleteFile(FCInstall & "FCData\xScripts_sp.pak", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Catch ex As Exception
        End Try
        Try
            ' DeleteAllContents removes the folder with all its files and subfolders. A missing
            ' folder throws and is ignored, so a second run just skips this step.
            My.Computer.FileSystem.DeleteDirectory(FCInstall & "Levels\mp_jungle", Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.DeleteAllContents)
        Catch ex As Exception
        End Try
        Try
            My.Computer.FileSystem.DeleteFile(FCInstall & "FCData\scripts.pak", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Catch ex As Exception
        End Try
        Try
            ' sounds1 and textures2 share a block, so when sounds1.pak is missing, textures2.pak
            ' is kept.
            My.Computer.FileSystem.DeleteFile(FCInstall & "FCData\sounds1.pak", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "FCData\textures2.pak", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Catch ex As Exception
        End Try
        Try
            ' Eighteen engine files share one Try and are deleted in order. Example: if
            ' cryfont.dll, the fifth, is absent, its throw skips crygame.dll through
            ' xrenderogl.dll and leaves thirteen files in place. Those are later replaced only if
            ' the source folder ships files with the same names.
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\cry3dengine.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\cryaisystem.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\cryanimation.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\cryentitysystem.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\cryfont.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\crygame.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\cryinput.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\crymovie.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\crynetwork.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\cryphysics.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\cryscriptsystem.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\crysoundsystem.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\crysystem.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\rc.exe", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\resourcecompilerpc.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\xrenderd3d9.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\xrendernull.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\xrenderogl.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Catch ex As Exception
        End Try
        Try
            ' CurrentVersion.txt goes first, so when it is missing, fcsplash.bmp is not deleted.
            My.Computer.FileSystem.DeleteFile(FCInstall & "CurrentVersion.txt", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "fcsplash.bmp", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Catch ex As Exception
        End Try
        Try
            ' The text file leads this block, so if it is absent, none of the four DLLs after it
            ' are deleted.
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\xxxx_dummy!_x.txt", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\libcurl.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\libmysql.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\zlib1.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\unrar.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Catch ex As Exception
        End Try
        Try
            ' xt_v4.pak and xt_v3.pak each have their own block, so either one is removed whether
            ' or not the other exists.
            My.Computer.FileSystem.DeleteFile(FCInstall & "FCData\xt_v4.pak", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Catch ex As Exception
        End Try
        Try
            My.Computer.FileSystem.DeleteFile(FCInstall & "FCData\xt_v3.pak", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Catch ex As Exception
        End Try
        Try
            ' This overload of DeleteDirectory removes xtProfiles and everything in it
            ' permanently, without the Recycle Bin.
            My.Computer.FileSystem.DeleteDirectory(FCInstall & "xtProfiles", Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.DeleteAllContents)
        Catch ex As Exception
        End Try
        Try
            ' Windows matches file names without regard to case by default, so the differing
            ' capitalisation of these two names does not affect the lookup.
            My.Computer.FileSystem.DeleteFile(FCInstall & "FCData\SCRIPTS141.pak", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Catch ex As Exception
        End Try
        Try
            My.Computer.FileSystem.DeleteFile(FCInstall & "FCData\Scripts142.pak", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Catch ex As Exception
        End Try
        ' The copy comes after every delete. If it ran first, any file in the source folder
        ' sharing one of the deleted names would be removed right after being installed.
        Try
            ' Overwrite True replaces files with the same name. Files in the install that are not
            ' in the source folder are left alone, which is why the deletes above are needed. If
            ' the source folder is missing or a file can't be written, the error's message is
            ' returned; Nothing means the copy succeeded.
            My.Computer.FileSystem.CopyDirectory(MyAppPath & "\133", FCInstall, True)
        Catch ex As Exception
            ' Only the copy reports failure. Files copied before the error stay in the install,
            ' since nothing here undoes them, and the caller gets the message text to show or log.
            Return ex.Message
        End Try
        ' Success is Nothing, not an empty string, so callers should test the result with Is
        ' Nothing.
        Return Nothing
    End Function
    '-------------Delete all AR Files------------
    Public Function Install_14() As String
        ' The all, mp and sp files each have their own Try, so each is still deleted when another
        ' is missing.
        Try
            ' Deletes the same paths in the same order as Install_133. The differences are the
            ' separate blocks for the xScripts files and the source folder named 14.
            My.Computer.FileSystem.DeleteFile(FCInstall & "FCData\xScripts_all.pak", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Catch ex As Exception
        End Try
        Try
            My.Computer.FileSystem.DeleteFile(FCInstall & "FCData\xScripts_mp.pak", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Catch ex As Exception
        End Try
        Try
            My.Computer.FileSystem.DeleteFile(FCInstall & "FCData\xScripts_sp.pak", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Catch ex As Exception
        End Try
        Try
            My.Computer.FileSystem.DeleteDirectory(FCInstall & "Levels\mp_jungle", Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.DeleteAllContents)
        Catch ex As Exception
        End Try
        Try
            My.Computer.FileSystem.DeleteFile(FCInstall & "FCData\scripts.pak", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Catch ex As Exception
        End Try
        Try
            My.Computer.FileSystem.DeleteFile(FCInstall & "FCData\sounds1.pak", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "FCData\textures2.pak", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Catch ex As Exception
        End Try
        Try
            ' As in Install_133, one missing DLL here stops every later delete in this list. For
            ' example, a missing cry3dengine.dll leaves the other seventeen in place.
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\cry3dengine.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\cryaisystem.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\cryanimation.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\cryentitysystem.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\cryfont.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\crygame.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\cryinput.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\crymovie.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\crynetwork.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\cryphysics.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\cryscriptsystem.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\crysoundsystem.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\crysystem.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\rc.exe", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\resourcecompilerpc.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\xrenderd3d9.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\xrendernull.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\xrenderogl.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Catch ex As Exception
        End Try
        Try
            My.Computer.FileSystem.DeleteFile(FCInstall & "CurrentVersion.txt", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "fcsplash.bmp", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Catch ex As Exception
        End Try
        Try
            ' Same ordering rule as the matching block in Install_133: if this text file is
            ' absent, libcurl.dll, libmysql.dll, zlib1.dll and unrar.dll all stay.
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\xxxx_dummy!_x.txt", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\libcurl.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\libmysql.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\zlib1.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteFile(FCInstall & "Bin32\unrar.dll", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Catch ex As Exception
        End Try
        Try
            My.Computer.FileSystem.DeleteFile(FCInstall & "FCData\xt_v4.pak", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Catch ex As Exception
        End Try
        Try
            My.Computer.FileSystem.DeleteFile(FCInstall & "FCData\xt_v3.pak", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Catch ex As Exception
        End Try
        Try
            My.Computer.FileSystem.DeleteDirectory(FCInstall & "xtProfiles", Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.DeleteAllContents)
        Catch ex As Exception
        End Try
        Try
            My.Computer.FileSystem.DeleteFile(FCInstall & "FCData\SCRIPTS141.pak", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Catch ex As Exception
        End Try
        Try
            My.Computer.FileSystem.DeleteFile(FCInstall & "FCData\Scripts142.pak", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Catch ex As Exception
        End Try
        Try
            ' Runs last for the same reason as in Install_133. Overwrite True replaces matching
            ' files only. A failure returns the error's message, as there.
            My.Computer.FileSystem.CopyDirectory(MyAppPath & "\14", FCInstall, True)
        Catch ex As Exception
            Return ex.Message
        End Try
        Return Nothing
    End Function
    'Copy XT3
    Public Function Install_XT3() As String
        ' This routine and the two after it only overlay a folder and delete nothing first, so
        ' files from an earlier patch that the folder does not replace stay in place. Overwrite
        ' True replaces same-named files, and subfolders are merged, with any that don't exist yet
        ' created.
        Try
            My.Computer.FileSystem.CopyDirectory(MyAppPath & "\XT3", FCInstall, True)
        Catch ex As Exception
            ' A missing XT3 folder under MyAppPath surfaces here as the message of a
            ' DirectoryNotFoundException.
            Return ex.Message
        End Try
        Return Nothing
    End Function
    'Copy XT4
    Public Function Install_XT4() As String
        Try
            ' Same overlay from the XT4 folder. If both this and Install_XT3 run, whichever runs
            ' later decides the content of any file the two folders share.
            My.Computer.FileSystem.CopyDirectory(MyAppPath & "\XT4", FCInstall, True)
        Catch ex As Exception
            Return ex.Message
        End Try
        Return Nothing
    End Function
    'Copy FC16
    Public Function Install_16() As String
        Try
            ' Overlay from the 16 folder with no cleanup beforehand, unlike Install_133 and
            ' Install_14.
            My.Computer.FileSystem.CopyDirectory(MyAppPath & "\16", FCInstall, True)
        Catch ex As Exception
            Return ex.Message
        End Try
        Return Nothing
    End Function
    'Copy Garcy142
    Public Function Install_Garcy() As String
        ' Overlay copy from the Garcy142 folder. A missing source folder returns the error's
        ' message, and success returns Nothing.
        Try
            My.Computer.FileSystem.CopyDirectory(MyAppPath & "\Garcy142", FCInstall, True)
        Catch ex As Exception
            Return ex.Message
        End Try
        Return Nothing
    End Function
    'Errorlog
    Public Function errorlog(ByVal errortxt As String) As String
        ' Starts a new log. The file is replaced, not appended to, so only this call's text plus
        ' any later errorlog2 lines remain.
        Try
            ' This StreamWriter constructor creates Errorlog.txt or truncates it and writes UTF-8.
            ' Failures such as a read-only folder are caught and dropped, and the caller is not
            ' told.
            objWriter = New System.IO.StreamWriter(MyAppPath & "\Errorlog.txt")
            ' WriteLine adds the writer's line terminator, so each logged text ends on its own
            ' line.
            objWriter.WriteLine(errortxt)
            ' NewLine is a String property. This assignment comes after the only write and right
            ' before Close, so it doesn't change the text already written.
            objWriter.NewLine = True
            ' Close flushes the buffered text to disk and releases the file so the next log call
            ' can open it.
            objWriter.Close()
        Catch ex As Exception
        End Try
        ' The String result carries no status and is Nothing whether or not the write succeeded.
        Return Nothing
    End Function
    'Errorlog
    Public Function errorlog2(ByVal errortxt2 As String) As String
        Try
            ' The True argument opens the file in append mode and creates it if absent. Each call
            ' adds one line after whatever errorlog or earlier errorlog2 calls wrote.
            objWriter = New System.IO.StreamWriter(MyAppPath & "\Errorlog.txt", True)
            objWriter.WriteLine(errortxt2)
            objWriter.NewLine = True
            ' Closing after every line keeps no handle open between calls, at the cost of
            ' reopening the file each time.
            objWriter.Close()
        Catch ex As Exception
        End Try
        ' Like errorlog, this returns Nothing whether or not the line was written.
        Return Nothing
    End Function
End Module
