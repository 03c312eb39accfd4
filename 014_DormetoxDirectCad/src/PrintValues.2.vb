''' <summary>
''' Line styles of the Canvas DrawStyle property.
''' </summary>
Public Enum LineStyle
    NONE = 0
End Enum
