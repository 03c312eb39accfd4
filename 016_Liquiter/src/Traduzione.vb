''' <summary>
''' Holds the shared current language code, which is "IT" until another value is assigned.
''' </summary>
Public Class Traduzione

    Public Class ClassTranslate
        Public Class Translate

            Public Shared CurrentLanguage As String = "IT"
        End Class
    End Class

End Class
