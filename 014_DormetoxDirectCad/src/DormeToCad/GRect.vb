Namespace DormeToCad
''' <summary>
''' Struttura rettangolo
''' </summary>
''' 
Public Structure EXT
    ''' <summary>
    ''' Bounds are stored as Single, so they keep about seven significant digits, and nothing here
    ''' keeps Xmin below XMax or Ymin below YMax.
    ''' </summary>
    Public XMax As Single
    Public YMax As Single
    Public Xmin As Single
    Public Ymin As Single
End Structure
''' <summary>
''' Struttura rettangolo esteso del mondo
''' </summary>
''' 
Public Structure WorldEXT
    ''' <summary>
    ''' Coordinata X del limite massimo
    ''' </summary>
    ''' <remarks></remarks>
    Public MaxX As Double
    ''' <summary>
    ''' Coordinata Y del limite massimo
    ''' </summary>
    ''' <remarks></remarks>
    Public MaxY As Double
    ''' <summary>
    ''' Coordinata X del limite minimo
    ''' </summary>
    ''' <remarks></remarks>
    Public MinX As Double
    ''' <summary>
    ''' Coordinata Y del limite minimo
    ''' </summary>
    ''' <remarks></remarks>
    Public MinY As Double
End Structure
End Namespace
