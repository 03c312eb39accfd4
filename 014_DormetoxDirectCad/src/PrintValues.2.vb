''' <summary>
''' Styles of the Canvas DrawStyle property.
''' </summary>
Public Enum DrawStyle
    STYLE_DEFAULT = 0
End Enum
