''' <summary>The language chosen, given with the translator's changed event.</summary>
Public Class TranslateEventArgs
    Inherits EventArgs

    Public ReadOnly Language As String

    Public Sub New(language As String)
        Me.Language = language
    End Sub
End Class
