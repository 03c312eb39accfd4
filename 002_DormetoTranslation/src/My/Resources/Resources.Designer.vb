Namespace My.Resources

    '''<summary>
    '''  The images of the language dialog. The picture files are not part of the project, so each
    '''  image is a blank placeholder.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Friend ReadOnly Property LanguageCommands() As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(16, 16)
            End Get
        End Property

    End Module
End Namespace
