Public Class DormetoImagePNG

    Sub New()
    End Sub

    ''' <summary>
    ''' Nested type, so callers reach it as DormetoImagePNG.AICGlobals.
    ''' </summary>
    Public Class AICGlobals

        Sub New()
        End Sub

    End Class

End Class
