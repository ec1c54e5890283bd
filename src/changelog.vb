''' <summary>
''' Empty class body; the tests find it among open windows after Form1 opens it.
''' </summary>
Public Class changelog

End Class
