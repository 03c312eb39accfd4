Namespace My.Resources

    ''' <summary>
    ''' Images of the print form. The image files are not held: each is a blank 15 x 15 placeholder.
    ''' </summary>
    Friend Module Resources

        Friend ReadOnly Property info15 As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(15, 15)
            End Get
        End Property

        Friend ReadOnly Property info15Disabled As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(15, 15)
            End Get
        End Property

    End Module

End Namespace
