''' <summary>
''' Declares five pen dash styles, numbered 0 to 4, and cCIE, a structure of three doubles x, y and
''' z.
''' </summary>
Public Enum PenStyles
    PS_SOLID = 0
    PS_DASH = 1
    PS_DOT = 2
    PS_DASHDOT = 3
    PS_DASHDOTDOT = 4
End Enum

Namespace DormeToCad
Structure cCIE
    Public x As Double
    Public y As Double
    Public z As Double
End Structure
End Namespace
