' Stand-in for SHDocVw, Internet Explorer reached through COM, which is not to be had here. A
' browser is a host program: this one opens nothing, and writes on standard output the address it
' is sent to.
Namespace SHDocVw

    Public Class InternetExplorer
        Public Property Visible As Boolean

        Public Sub Navigate(ByVal URL As String)
            Console.WriteLine("Navigate: " & URL)
        End Sub
    End Class

End Namespace
