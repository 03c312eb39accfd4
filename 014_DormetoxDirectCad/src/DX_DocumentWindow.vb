' Two helpers for a drawing window. cDialog copies the shared DXF filter settings out through
' ByRef parameters and keeps a growing list of pre-print text and line items, which the two Add
' methods fill and GetPPData reads back by index. ClassUndoZoom keeps a history of zoom rectangles
' with a cursor that steps back and forward, and adding after stepping back drops the entries
' ahead of the cursor.
#Region "Imports"

Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Security.Permissions
Imports Dormeto.xDirectCad.DormeToCad

#End Region


Public Class cDialog
    Public ScaleStep As Double = 50
    Public PPFontName As String = "Arial"
    Public PPFontSize As Single = 10
    Private Structure rkPrePrint
        Dim Tipo As String
        Dim strValue As String
        Dim x As Single
        Dim y As Single
        Dim FontName As String
        Dim FontSize As Single
        Dim x1 As Single
        Dim y1 As Single
        Dim x2 As Single
        Dim y2 As Single
    End Structure

    ''' <summary>
    ''' Slot 0 is never filled, because each Add raises PrePrintCount before growing the array to
    ''' that bound, so items sit at indexes 1 to PrePrintCount.
    ''' </summary>
    Private pp() As rkPrePrint
    Public PrePrintCount As Integer
    Public Sub GetDXFFilterData(ByRef posx As Double, ByRef posy As Double,
                                 ByRef ScaX As Double, ByRef ScaY As Double,
                                 ByRef xmin As Double, ByRef ymin As Double,
                                 ByRef xmax As Double, ByRef ymax As Double,
                                 ByRef sExcludelayers As String, ByRef Angle As Single)
        With PubFun.GloDXFFilter
            posx = .Pos.x
            posy = .Pos.y
            ScaX = .Sca.x
            ScaY = .Sca.y
            xmin = .Bx.xmin
            ymin = .Bx.ymin
            xmax = .Bx.xmax
            ymax = .Bx.ymax
            sExcludelayers = .sLayers
            Angle = CSng(.Angle)
        End With
    End Sub
    Public Sub AddPrePrintString(ByRef strValue As String, ByRef x As Single, ByRef y As Single)

        PrePrintCount += 1
        ReDim Preserve pp(PrePrintCount)
        With pp(PrePrintCount)
            .Tipo = "txt"
            .strValue = strValue
            .FontName = PPFontName
            .FontSize = PPFontSize
            .x = x
            .y = y
        End With
    End Sub
    Public Sub AddPrePrintLine(ByRef x1 As Single, ByRef y1 As Single, ByRef x2 As Single, ByRef y2 As Single)
        PrePrintCount += 1
        ReDim Preserve pp(PrePrintCount)

        With pp(PrePrintCount)
            ' Only the endpoints are set, so the text, font and x/y fields of a line item keep
            ' their default values.
            .Tipo = "lin"
            .x1 = x1
            .y1 = y1
            .x2 = x2
            .y2 = y2

        End With
    End Sub
    Public Sub GetPPData(ByRef i As Integer,
                           ByRef tp As String, ByRef strv As String, ByRef fntn As String,
                            ByRef fnts As Single, ByRef x As Single, ByRef y As Single,
                             ByRef x1 As Single, ByRef y1 As Single, ByRef x2 As Single,
                               ByRef y2 As Single)
        ' i is read without a range check and is expected to be between 1 and PrePrintCount.
        With pp(i)
            tp = .Tipo
            strv = .strValue
            fntn = .FontName
            fnts = .FontSize
            x = .x
            y = .y
            x1 = .x1
            y1 = .y1
            x2 = .x2
            y2 = .y2
        End With
    End Sub
    Public Sub ShowPrint(ByVal dCAD As DirectCAD)
    End Sub
End Class

Public Class ClassUndoZoom
    Private Coda As New ArrayList
    Private IndexZoom As Integer = -1

    Public ReadOnly Property CanZoomPrev() As Boolean
        Get
            ' With three rectangles and IndexZoom at 2 this is True, but at IndexZoom 0 it is
            ' False.
            Return (Coda.Count > 1) AndAlso (Not (IndexZoom - 1 < 0))
        End Get
    End Property
    Public ReadOnly Property CanZoomNext() As Boolean
        Get
            Return IndexZoom + 1 <= Coda.Count - 1
        End Get
    End Property

    Public Sub ADD(ByVal R As RectangleF)

        ' With history A,B,C and the cursor stepped back to 0, adding D keeps only A, so the
        ' history becomes A,D with the cursor at 1.
        If Not (IndexZoom = Coda.Count - 1) Then
            Dim newCoda As New ArrayList
            For X As Integer = 0 To IndexZoom
                newCoda.Add(Coda.Item(X))
            Next
            Coda = newCoda
        End If

        Coda.Add(R)
        IndexZoom += 1

    End Sub
    Public Function GetPrev() As RectangleF

        ' At the first entry the cursor stays where it is, and the same rectangle is returned
        ' again.
        If Not IndexZoom - 1 < 0 Then IndexZoom -= 1
        Return Coda.Item(IndexZoom)

    End Function
    Public Function GetNext() As RectangleF

        If Not (IndexZoom + 1 > Coda.Count - 1) Then IndexZoom += 1
        Return Coda.Item(IndexZoom)

    End Function

End Class
