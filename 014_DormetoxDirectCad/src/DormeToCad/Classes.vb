Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.Collection
Imports Dormeto.xDirectCad.Utilities
Imports Dormeto.xDirectCad.DormeToCad.Objects
Namespace DormeToCad
#Region "Compatibilita'"
    ''' <summary>
    ''' Values start at 1, so a default RkObj's oType of 0 matches no shape. The value 11 is not
    ''' used.
    ''' </summary>
    Public Enum mShapes
        ''' <summary>
        ''' Point type
        ''' </summary>
        ''' <remarks></remarks>
        TPOINT = 1
        ''' <summary>
        ''' Line type
        ''' </summary>
        ''' <remarks></remarks>
        TLINE = 2
        ''' <summary>
        ''' Text vectorial type
        ''' </summary>
        ''' <remarks></remarks>
        TTXV = 3
        ''' <summary>
        ''' Text  TrueTypeFont type
        ''' </summary>
        ''' <remarks></remarks>
        TTTF = 4
        ''' <summary>
        ''' Circle type
        ''' </summary>
        ''' <remarks></remarks>
        TCIRCLE = 5
        ''' <summary>
        ''' Arc type
        ''' </summary>
        ''' <remarks></remarks>
        TARC = 6
        ''' <summary>
        ''' Polygon type
        ''' </summary>
        ''' <remarks></remarks>
        TPOLYGON = 7
        ''' <summary>
        ''' Bezier curves type
        ''' </summary>
        ''' <remarks></remarks>
        TBEZIER = 8
        ''' <summary>
        ''' Poliline type
        ''' </summary>
        ''' <remarks></remarks>
        TPOLYLINE = 9
        ''' <summary>
        ''' Image type
        ''' </summary>
        ''' <remarks></remarks>
        TPICTURE = 10        'PICTURE BOX
        ''' <summary>
        ''' drawing DXF 
        ''' </summary>
        ''' <remarks></remarks>
        TDXF = 12            'DRAWING DXF
    End Enum
    ''' <summary>
    ''' Structure rkObj that defines all properties of a single Object of DirectCad.
    ''' </summary>
    ''' 
    Public Structure RkObj
        ''' <summary>
        ''' As a structure, assigning an RkObj copies its fields, but the PT array and Tag are
        ''' references shared by both copies.
        ''' </summary>
        Public Ext As Box
        Public oType As mShapes
        Public PT() As Coord
        ''' <summary>
        ''' Nothing here ties npt to the length of PT, so keep them in step when points are added or
        ''' removed.
        ''' </summary>
        Public npt As Integer
        Public Color As System.Drawing.Color
        Public DrawWidth As Integer
        Public DrawStyle As Integer
        Public Text As String
        Public FontName As String
        Public FontSize As Single
        Public FontAngle As Single
        Public Radius As Double
        Public ArcStart As Double
        Public ArcEnd As Double
        Public MaskColor As System.Drawing.Color
        Public w As Double
        Public h As Double
        Public UserD As Double      ' DIRECTCAD VERSION 5.4
        Public UserS As String      ' DIRECTCAD VERSION 5.4
        Public UserSi As Single     ' DIRECTCAD VERSION 5.4
        ''' <summary>
        ''' Tag holds any caller data and is not typed or checked here.
        ''' </summary>
        Public Tag As Object
    End Structure
#End Region
End Namespace
