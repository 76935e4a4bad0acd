' Stand-in for the one member of System.Diagnostics.Process that fails here: under Mono 6.8,
' Process.Start of a document always throws, though xdg-open is there. FreeShell's
' Process.Start(page) binds to this type in its own namespace and hands the page to xdg-open.
Namespace FreeShell
    Public Class Process
        Public Shared Function Start(ByVal fileName As String) As System.Diagnostics.Process
            Return System.Diagnostics.Process.Start("xdg-open", """" & fileName & """")
        End Function
    End Class
End Namespace
