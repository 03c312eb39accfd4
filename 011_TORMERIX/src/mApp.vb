''' <summary>
''' Holds one public helpfile string, Nothing until a caller assigns it; the constructor does no
''' work.
''' </summary>
Public Class mAPP

    Public helpfile As String
    Sub New()
    End Sub

End Class
