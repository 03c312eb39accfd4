Imports Microsoft.VisualBasic.Collection
Namespace DormeToCad.Objects
#Region "Enum"
''' <summary>
''' A public module's enums are reachable by the enum name alone, without qualifying them with
''' ClassEnum.
''' </summary>
Public Module ClassEnum
    ''' <summary>
    ''' Enumerazione tipo di bezier
    ''' </summary>
    ''' 
    Public Enum EnumBezierType
        ''' <summary>
        ''' No explicit values, so members number from 0 in declaration order, and reordering
        ''' changes the meaning of any stored integer.
        ''' </summary>
        T_Spline
        C_Spline
        B_Spline
        BezierA
        BezierP
        NetFramework
    End Enum
    ''' <summary>
    ''' Enumerazione degli stili possible per un line
    ''' </summary>
    ''' 
    Public Enum EnumLineStyle
        LineStyleSolid
        LineStyleDashDash
        LineStyleDotDot
    End Enum
    ''' <summary>
    ''' Enumerazione tipo oggetto 
    ''' </summary>
    ''' 
    Public Enum EnumObjectType
        ''' <summary>
        ''' The trailing notes record which kinds take part in snap and grip handling. Insert new
        ''' kinds at the end to keep the existing numbers.
        ''' </summary>
        EArc 'SUPPORTO SNAP
        ECircle 'SUPPORTO SNAP
        EDim 'NO SNAP
        ELine 'SUPPORTO SNAP
        EPolygon 'SUPPORTO SNAP
        ERectangle 'SUPPORTO SNAP
        EText 'SUPPORTO UNICO SNAP GRIP SCR sottoseguente
        EPoint 'SUPPORTO SNAP
        EArrow 'SUPPORTO SNAP
        EImage 'SUPPORTO GRIP SNAP OK
        EBezier 'SUPPORTO SNAP GRIP NO
        EPrintToText
        EPool
        ERegion
    End Enum
    ''' <summary>
    ''' Enumerazione stile di riempimento
    ''' </summary>
    ''' 
    Public Enum EnumFill
        ''' <summary>
        ''' None is 0, so an uninitialised EnumFill field reads as no fill.
        ''' </summary>
        None
        Color
        Bitmap
        Gradient
        Hatch
    End Enum
End Module
''' <summary>
''' Enumerazione tipo quota
''' </summary>
''' 
Public Enum EnumQuoteType
    ELinear
    EAligned
    EAngle
    EDiameter
    EArc
    EPoint
End Enum
''' <summary>
''' Enumerazione tipo simbolo di bloccaggio
''' </summary>
''' 
Public Enum EnumSymbolPos
    ENone
    EP0
    EP1
    EBoth
End Enum
''' <summary>
''' Enumerazione tipo simbolo punti di riferimento
''' </summary>
''' 
Public Enum EnumQuoteSymbol
    ENone
    EArrow
    ELine
    ECircle
End Enum
#End Region
End Namespace
