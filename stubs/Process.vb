' Stand-in for Process.Start(url), by which donate.vb opens a web page in the desktop's browser.
' Mono 6 no longer hands a URL to the desktop's opener, so donate.vb's Process finds this class,
' in jdic's own namespace, before System.Diagnostics.Process: it hands the URL to xdg-open
' (Debian's xdg-utils), which opens it in the desktop's browser.
Friend Class Process
    Shared Sub Start(ByVal url As String)
        System.Diagnostics.Process.Start("xdg-open", url)
    End Sub
End Class
