Namespace My.Resources

    ''' <summary>
    ''' The picture files and texts of the program's resources are not part of the project: every
    ''' image the Resources module asks for is a blank placeholder, and a text is its own name.
    ''' </summary>
    Friend Class ImmaginiSegnaposto
        Inherits Global.System.Resources.ResourceManager

        ''' <summary>
        ''' Name and culture are ignored, so each call hands back a fresh 16 by 16 bitmap rather
        ''' than a shared one, and a caller that disposes its image leaves every other caller's
        ''' image intact.
        ''' </summary>
        Public Overrides Function GetObject(ByVal name As String, ByVal culture As Global.System.Globalization.CultureInfo) As Object
            Return New System.Drawing.Bitmap(16, 16)
        End Function

        ''' <summary>
        ''' The culture is ignored, so a key gives the same text in every language; for example, a
        ''' request for "File" returns "File".
        ''' </summary>
        Public Overrides Function GetString(ByVal name As String, ByVal culture As Global.System.Globalization.CultureInfo) As String
            Return name
        End Function

    End Class

    Partial Friend Module Resources

        ''' <summary>
        ''' Each property in this module looks up the key spelled exactly as its own name, together
        ''' with _resourceCulture; the key must keep the spelling shown, such as "CheckEror", or the
        ''' lookup asks for a different entry.
        ''' </summary>
        Friend ReadOnly Property ActLetter_CheckEror() As String
            Get
                Return ResourceManager.GetString("ActLetter_CheckEror", _resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property File() As String
            Get
                Return ResourceManager.GetString("File", _resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ProgrammingNullParam() As String
            Get
                Return ResourceManager.GetString("ProgrammingNullParam", _resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property refFormMainNotPass() As String
            Get
                Return ResourceManager.GetString("refFormMainNotPass", _resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' These keys differ only after "ref", so a property copied from a neighbour needs its key
        ''' string changed as well.
        ''' </summary>
        Friend ReadOnly Property refFormNotPass() As String
            Get
                Return ResourceManager.GetString("refFormNotPass", _resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property refLblNotificationPass() As String
            Get
                Return ResourceManager.GetString("refLblNotificationPass", _resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property refNotificationPass() As String
            Get
                Return ResourceManager.GetString("refNotificationPass", _resourceCulture)
            End Get
        End Property

    End Module
End Namespace
