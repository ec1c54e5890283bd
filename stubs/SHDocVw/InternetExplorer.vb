' Stand-in for SHDocVw.InternetExplorer, the browser that the update check opens on the download page.
' It opens no browser: Navigate2 writes the address it was asked to open to standard output.

Namespace SHDocVw
    <ProgId("InternetExplorer.Application")> _
    Public Class InternetExplorer
        Public Property Visible As Boolean

        Public Sub Navigate2(ByVal URL As Object)
            Console.WriteLine("InternetExplorer.Navigate2: " & URL)
        End Sub
    End Class
End Namespace
