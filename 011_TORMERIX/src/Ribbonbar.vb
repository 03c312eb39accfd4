''' <summary>
''' Declares no members, so it adds only the type name TORMERIX.Ribbonbar.
''' </summary>
Public Class Ribbonbar
End Class
