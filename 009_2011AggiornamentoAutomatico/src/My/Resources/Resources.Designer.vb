Namespace My.Resources

    '''<summary>
    '''  The images of the program's forms. The picture files are not part of the project, so each
    '''  image is a blank placeholder.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private Function Segnaposto() As System.Drawing.Bitmap
            Return New System.Drawing.Bitmap(16, 16)
        End Function

        Friend ReadOnly Property ARMPreviewButton() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property CommunicationsManager() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property ConferenceMeetNow1() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property Logo_dormeto() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property WindowClose() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

        Friend ReadOnly Property shutterstock_16448068__Convertito_4() As System.Drawing.Bitmap
            Get
                Return Segnaposto()
            End Get
        End Property

    End Module
End Namespace
