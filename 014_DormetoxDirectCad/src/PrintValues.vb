''' <summary>
''' Print settings values: drawing units, position of the drawing on the page, page orientation.
''' </summary>
Public Module PrintValues

    ''' <summary>
    ''' Drawing units in the order the print form lists them; CUSTOM comes after them.
    ''' </summary>
    Public Enum DrawMeasureUnits
        METERS = 0
        DECIMETERS = 1
        CENTIMETERS = 2
        MILLIMETERS = 3
        INCHES = 4
        CUSTOM = 5
    End Enum

    ''' <summary>
    ''' CENTER centres the drawing on the page, STANDARD puts it at the page corner.
    ''' </summary>
    Public Enum DrawingPosition
        CENTER = 0
        STANDARD = 1
    End Enum

    Public Enum PageOrientation
        PORTRAIT = 0
        LANDSCAPE = 1
    End Enum

    ''' <summary>
    ''' Millimetres on paper for one drawing unit at scale 1:1 (1 for a custom unit).
    ''' </summary>
    Public Function GetConvVal(ByVal unit As DrawMeasureUnits) As Single
        Select Case unit
            Case DrawMeasureUnits.METERS : Return 1000.0F
            Case DrawMeasureUnits.DECIMETERS : Return 100.0F
            Case DrawMeasureUnits.CENTIMETERS : Return 10.0F
            Case DrawMeasureUnits.MILLIMETERS : Return 1.0F
            Case DrawMeasureUnits.INCHES : Return 25.4F
            Case Else : Return 1.0F
        End Select
    End Function

End Module
