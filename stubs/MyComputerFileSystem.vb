' Stand-in for three members of Visual Basic's run-time as Mono ships it. There,
' My.Computer.FileSystem.DeleteFile(file, UIOption, RecycleOption) hands the call to
' DeleteDirectory and throws for every file, so the patch installs in ClassFile.vb would delete
' nothing. This part of My.MyComputer shadows FileSystem with only the members the program calls,
' each handed on to Microsoft.VisualBasic.FileIO.FileSystem, which does the work here.
Namespace My

    Partial Friend Class MyComputer

        Public Shadows ReadOnly Property FileSystem() As MyFileSystem
            Get
                Return New MyFileSystem
            End Get
        End Property
    End Class

    Friend Class MyFileSystem

        Public Sub DeleteFile(ByVal file As String, ByVal showUI As Microsoft.VisualBasic.FileIO.UIOption, ByVal recycle As Microsoft.VisualBasic.FileIO.RecycleOption)
            Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(file, showUI, recycle)
        End Sub

        Public Sub DeleteDirectory(ByVal directory As String, ByVal onDirectoryNotEmpty As Microsoft.VisualBasic.FileIO.DeleteDirectoryOption)
            Microsoft.VisualBasic.FileIO.FileSystem.DeleteDirectory(directory, onDirectoryNotEmpty)
        End Sub

        Public Sub CopyDirectory(ByVal sourceDirectoryName As String, ByVal destinationDirectoryName As String, ByVal overwrite As Boolean)
            Microsoft.VisualBasic.FileIO.FileSystem.CopyDirectory(sourceDirectoryName, destinationDirectoryName, overwrite)
        End Sub
    End Class
End Namespace
