''' <summary>
''' Holds a single public CancelError flag, False until a caller sets it; the constructor does no
''' work.
''' </summary>
Public Class CommonDialog

    Public CancelError As Boolean

    Sub New()

    End Sub

End Class
