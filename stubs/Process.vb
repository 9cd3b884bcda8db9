''' <summary>
''' Stand-in for the desktop's opening of a document, built into the program on non-Windows
''' builds only: for Process.Start(document), Mono 6.8 finds xdg-open on PATH but never runs it
''' and throws "Access denied". This hands the document on to the first xdg-open on PATH, with
''' "/" for the program's "\" separators, and waits for it. It shadows Process.Start(fileName)
''' inside the program's namespace; the other members are System.Diagnostics.Process's own.
''' </summary>
Friend Class Process
    Inherits Diagnostics.Process

    Overloads Shared Function Start(ByVal fileName As String) As Diagnostics.Process
        Dim opener As Diagnostics.Process = Start("xdg-open", """" & fileName.Replace("\", "/") & """")
        opener.WaitForExit()
        If opener.ExitCode <> 0 Then Throw New ComponentModel.Win32Exception("xdg-open could not open " & fileName)
        Return opener
    End Function
End Class
