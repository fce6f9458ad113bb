''' <summary>
''' Temporary folders for one test, and the dialog answers the form's modal boxes need.
''' Settings are the user's own: each test saves what it needs and Dispose deletes them.
''' </summary>
Public MustInherit Class Folders
    Implements IDisposable

    Protected ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "fcloader-" & Guid.NewGuid().ToString("N"))

    ''' <summary>Creates a folder under Root and returns it with a trailing backslash, as FCInstall wants.</summary>
    Protected Function Install(ByVal ParamArray files As String()) As String
        Dim folder As String = Root & "\install\"
        Directory.CreateDirectory(folder)
        For Each file As String In files
            Write(folder & file, "old")
        Next
        Return folder
    End Function

    Protected Shared Sub Write(ByVal file As String, ByVal text As String)
        Directory.CreateDirectory(Path.GetDirectoryName(file.Replace("\"c, "/"c)))
        System.IO.File.WriteAllText(file, text)
    End Sub

    ''' <summary>Runs action and clicks button on each modal box it opens; returns the first box's caption.</summary>
    Protected Shared Function Answer(ByVal button As String, ByVal action As Action) As String
        Dim caption As String = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms
                    If TypeOf box Is frmMain Then Continue For
                    Dim found As Control() = box.Controls.Cast(Of Control).Where(Function(c) c.Text = button).ToArray()
                    If found.Length = 0 Then Continue For
                    If caption Is Nothing Then caption = box.Text
                    CType(found(0), Button).PerformClick()
                    Exit For
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return caption
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            DeleteSetting("FCLoader")
        Catch ex As Exception
        End Try
        If Directory.Exists(Root) Then Directory.Delete(Root, True)
    End Sub
End Class
