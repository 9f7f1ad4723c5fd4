' Stand-in for Process.Start of a web address, compiled into W7SBC only off Windows: this Mono's
' shell-execute finds xdg-open on PATH but never runs it ("Cannot find the specified file"), so the
' address goes to xdg-open directly; stubs/xdg-open stands in for the desktop's browser.
Class Process
    Shared Function Start(fileName As String) As Diagnostics.Process
        Return Diagnostics.Process.Start("xdg-open", fileName)
    End Function
End Class
