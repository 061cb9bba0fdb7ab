''' <summary>
''' Opens the user documentation that ships beside the program with the viewer the shell chooses.
''' </summary>
Public Module DocsHandler
    Public Sub ShowDocs()
        Process.Start(New ProcessStartInfo(IO.Path.Combine(My.Application.Info.DirectoryPath, "UserGuide.txt")) With {.UseShellExecute = True})
    End Sub
End Module
