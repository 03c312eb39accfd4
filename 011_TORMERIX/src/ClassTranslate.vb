' Stores one application-wide current language setting.
Option Explicit On

Imports Dormeto.Translation

Public Class Traduzione

    Public Class ClassTranslate
        Public Class Translate

            ''' <summary>
            ''' Shared, so every caller reads and changes one value.
            ''' </summary>
            Public Shared CurrentLanguage As String = "en-US"

        End Class

    End Class

End Class
