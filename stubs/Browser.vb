' Stand-in for the desktop's browser, to which Windows hands a web address given to Process.Start;
' Mono here cannot. Start hands the address to Debian's xdg-open, which opens the desktop's
' browser, or $BROWSER where there is no desktop.
Public Class Process
    Public Shared Function Start(ByVal fileName As String) As Diagnostics.Process
        Return Diagnostics.Process.Start(New ProcessStartInfo("xdg-open", fileName) With {.UseShellExecute = False})
    End Function
End Class
