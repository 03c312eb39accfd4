Namespace My.Resources

    ''' <summary>
    ''' The picture files of the program's resources are not part of the project: every image the
    ''' Resources module asks for is a blank placeholder.
    ''' </summary>
    Friend Class ImmaginiSegnaposto
        Inherits Global.System.Resources.ResourceManager

        Public Overrides Function GetObject(ByVal name As String, ByVal culture As Global.System.Globalization.CultureInfo) As Object
            Return New System.Drawing.Bitmap(16, 16)
        End Function

    End Class
End Namespace
