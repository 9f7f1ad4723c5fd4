' Stand-in for Visual Basic's Shell where there is no Windows command interpreter (compiled into
' W7SBC only off Windows). A command line that isn't a .bat goes on to Interaction.Shell unchanged.
' A .bat file is carried out line by line: del, copy, cd and "res.exe ..." act on files for real;
' the lines that act on Windows itself (taskkill, takeown, icacls, the drive switch, start
' explorer.exe) have nothing to act on here and are passed over.
Module ShellStandIn
    Function Shell(PathName As String, Optional Style As AppWinStyle = AppWinStyle.MinimizedFocus, Optional Wait As Boolean = False) As Integer
        If Not PathName.EndsWith(".bat", StringComparison.OrdinalIgnoreCase) Then Return Interaction.Shell(PathName, Style, Wait)
        Dim folder = ""
        For Each line In IO.File.ReadAllLines(PathName)
            Dim words = line.Split(" "c)
            Select Case words(0)
                Case "del" : IO.File.Delete(words(1))
                Case "copy" : IO.File.Copy(words(1), words(2), True)
                Case "cd" : folder = words(1).Replace("\"c, "/"c) ' a process's working folder takes no backslashes here
                Case "res.exe"
                    Dim start = New ProcessStartInfo(folder & "res.exe", line.Substring(8)) With {.WorkingDirectory = folder, .UseShellExecute = False}
                    Diagnostics.Process.Start(start).WaitForExit()
            End Select
        Next
        Return 0
    End Function
End Module
