' Stand-in for the game, <install folder>Bin32\FarCry.exe, which is a host program and is not
' on this machine. It only records the command line the launcher gave it: in commandline.txt
' beside itself and on its output. The launcher names it with backslashes, so its own location
' is read with either separator.
Module FarCry
    Sub Main(ByVal args As String())
        Dim line As String = String.Join(" ", args)
        Dim here As String = System.Reflection.Assembly.GetEntryAssembly().Location.Replace("\"c, "/"c)
        System.IO.File.WriteAllText(System.IO.Path.Combine(System.IO.Path.GetDirectoryName(here), "commandline.txt"), line)
        Console.WriteLine(line)
    End Sub
End Module
