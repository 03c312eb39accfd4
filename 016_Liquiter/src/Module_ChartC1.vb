' Draws X/Y arrays into a C1Chart and wraps the chart's save, print and image calls. ChartsDraw
' appends a series to chart group 0, styles the series, header and axes, and can fit the Y axis to
' the nonzero data. ChartCreateSeries adds a labelled spline series with tooltips to a given
' ChartData and returns it to the caller for more styling. Both save-as routines build the same
' dialog and turn its 1-based FilterIndex into an image format through getImageFormatFromDlg, so
' the filter list and that Select Case must stay in the same order.
Imports C1.Win.C1Chart
Imports System.Drawing.Drawing2D
Module Module_ChartC1

    Public Sub ChartsDraw(ByVal chart As C1Chart, x() As Single, y() As Single, ByVal extremeresearchy As Boolean, ByVal title As String, ByVal legx As String, ByVal legy As String, ByVal color As System.Drawing.Color, ByVal simb As C1.Win.C1Chart.SymbolShapeEnum, ByVal t As C1.Win.C1Chart.Chart2DTypeEnum)

        Dim P As C1Chart
        P = chart
        Dim cdata As C1.Win.C1Chart.ChartData
        Dim series1 As C1.Win.C1Chart.ChartDataSeries
        Dim high As C1.Win.C1Chart.DataHighlight

        ' Only chart group 0 is used. Each call appends a new series and never removes earlier
        ' ones, so repeated calls pile series up in the same group.
        cdata = P.ChartGroups(0).ChartData
        P.ChartGroups(0).ChartType = t
        ' All four axis limits start as automatic. Only the Y minimum is switched to manual
        ' further down, and only when extremeresearchy is set.
        P.ChartArea.AxisY.AutoMin = True
        P.ChartArea.AxisY.AutoMax = True
        P.ChartArea.AxisX.AutoMin = True
        P.ChartArea.AxisX.AutoMax = True

        series1 = cdata.SeriesList.AddNewSeries()

        ' The loop below reads Y by the index range of X, so y must hold at least as many values
        ' as x.
        series1.X.CopyDataIn(x)
        series1.Y.CopyDataIn(y)

        Dim min, max As Double
        ' These are sentinels: any nonzero Y value moves min and max. If every Y is zero, both
        ' sentinels survive and the axis Min and Max assignments below are skipped.
        min = Double.MaxValue
        max = Double.MinValue
        Dim val As Double = 0
        If extremeresearchy Then
            'definisce massimo e minimo escludendo i valori zero
            For d As Integer = 0 To series1.X.Length - 1

                val = CDbl(series1.Y(d))
                If val <> 0 Then
                    If val < min Then min = val
                    If val > max Then max = val
                End If
            Next
        End If
        series1.SymbolStyle.Shape = simb

        series1.LineStyle.Color = color

        series1.SymbolStyle.Size = 6
        series1.LineStyle.Pattern = LinePatternEnum.Solid
        series1.Label = String.Format("Red series - {0} points", series1.Length)

        P.Header.Text = title
        P.Header.Visible = True

        P.ChartArea.AxisY.ScrollBar.Appearance = CType(1, ScrollBarAppearanceEnum)

        P.ChartArea.Style.ForeColor = System.Drawing.Color.White
        P.ChartArea.AxisX.Text = legx

        P.ChartArea.AxisY.Text = legy

        If extremeresearchy Then
            ' AutoMin is turned off even when no nonzero value was found. Min and Max are assigned
            ' only when the matching sentinel has moved.
            P.ChartArea.AxisY.AutoMin = False
            If min <> Double.MaxValue Then P.ChartArea.AxisY.Min = min
            If max <> Double.MinValue Then P.ChartArea.AxisY.Max = max
        End If

        P.ToolTip.Enabled = True

        Dim series As C1.Win.C1Chart.ChartDataSeriesCollection
        series = cdata.SeriesList

        ' This loop covers every series in the group, the one just added included. It overrides
        ' the shape and size set above, so ordinary points show no marker.
        For Each Serie As C1.Win.C1Chart.ChartDataSeries In series
            Serie.SymbolStyle.Shape = SymbolShapeEnum.Box
            Serie.SymbolStyle.Size = 0
        Next

        ' With the normal symbols at size 0, a point is marked only by this highlight symbol, a
        ' blue box of size 6.
        high = cdata.HighLight
        high.SymbolStyle.Color = System.Drawing.Color.Blue
        high.SymbolStyle.Shape = SymbolShapeEnum.Box
        high.SymbolStyle.Size = 6
        high.Activation = CType(1, HighlightActivationEnum)
    End Sub

    Public Function ChartCreateSeries(ByVal cd As C1.Win.C1Chart.ChartData, ByVal x() As Single, ByVal y() As Single, clr As System.Drawing.Color, ByVal seriename As String, viewvalue As Boolean) As C1.Win.C1Chart.ChartDataSeries

        Dim series As C1.Win.C1Chart.ChartDataSeries = cd.SeriesList.AddNewSeries()

        series.Label = seriename

        series.X.CopyDataIn(x)
        series.Y.CopyDataIn(y)

        series.SymbolStyle.Shape = SymbolShapeEnum.None
        ' A point at (1.5, 2) shows the tooltip "(1.50,2.00)". The data label shows only the Y
        ' part and is visible only when viewvalue is true.
        series.TooltipText = "({#XVAL:0.00},{#YVAL:0.00})"


        series.DataLabel.Offset = 4
        series.DataLabel.Text = "{#YVAL:0.00}"
        series.DataLabel.Visible = viewvalue

        series.SymbolStyle.Color = System.Drawing.Color.IndianRed
        series.LineStyle.Pattern = LinePatternEnum.Solid
        series.Display = SeriesDisplayEnum.Normal
        ' A spline fit draws a smoothed curve through the points instead of straight segments.
        series.FitType = FitTypeEnum.Spline
        series.LineStyle.Thickness = 2
        Return series
    End Function


    Public Sub ChartSaveImageAs(ByVal c1Chart1 As C1.Win.C1Chart.C1Chart)

        ' Configure and display a SaveFileDialog
        ' This control does not save images, but
        ' it is commonly used for such operation.
        Dim dlg As New System.windows.Forms.SaveFileDialog
        ' The order of this filter sets FilterIndex: 1 bmp, 2 emf, 3 gif, 4 jpg, 5 png.
        ' getImageFormatFromDlg maps those same numbers.
        dlg.Filter = "Bitmap (*.bmp)|*.bmp|EMF Enhanced Metafile Format (*.emf)|*.emf|" & _
            "Graphics Interchange Format (*.gif)|*.gif|" & _
            "Joint Photographic Experts Group (*.jpg)|*.jpg|" & _
            "W3C Portable Network Graphics (*.png)|*.png"
        dlg.DefaultExt = "bmp"
        dlg.FileName = "image1"
        dlg.OverwritePrompt = True
        dlg.CheckPathExists = True
        dlg.RestoreDirectory = False
        dlg.ValidateNames = True

        If dlg.ShowDialog() = DialogResult.OK Then
            ' The format follows the selected filter, not the extension typed into the file name.
            c1Chart1.SaveImage(dlg.FileName, getImageFormatFromDlg(dlg.FilterIndex))
        End If
        ' The dialog is disposed whether or not the user confirmed it.
        dlg.Dispose()
    End Sub
    Public Function getRect() As Rectangle
        Dim printSize As New Rectangle

        Return printSize

    End Function

    Public Sub ChartPrint(ByVal c1Chart1 As C1.Win.C1Chart.C1Chart)

        c1Chart1.PrintChart(getScale)

    End Sub
    Public Sub ChartCopy(ByVal c1Chart1 As C1.Win.C1Chart.C1Chart)

        c1Chart1.SaveImage(getFormat())
    End Sub

    Public Sub saveImageAs(ByVal c1Chart1 As C1.Win.C1Chart.C1Chart)
        ' Configure and display a SaveFileDialog
        ' This control does not save images, but
        ' it is commonly used for such operation.
        Dim dlg As New System.windows.Forms.SaveFileDialog
        dlg.Filter = "Bitmap (*.bmp)|*.bmp|EMF Enhanced Metafile Format (*.emf)|*.emf|" & _
            "Graphics Interchange Format (*.gif)|*.gif|" & _
            "Joint Photographic Experts Group (*.jpg)|*.jpg|" & _
            "W3C Portable Network Graphics (*.png)|*.png"
        dlg.DefaultExt = "bmp"
        dlg.FileName = "image1"
        dlg.OverwritePrompt = True
        dlg.CheckPathExists = True
        dlg.RestoreDirectory = False
        dlg.ValidateNames = True
        If dlg.ShowDialog() = DialogResult.OK Then
            ' save the chart with the default size
            If CType(c1Chart1, C1.Win.C1ChartBase.baseChart).Visible = True Then
                c1Chart1.SaveImage(dlg.FileName, getImageFormatFromDlg(dlg.FilterIndex), getSize())
            End If
        End If
        dlg.Dispose()

    End Sub

    Public Sub ChartPrintPreview(ByVal c1Chart1 As C1.Win.C1Chart.C1Chart)
        c1Chart1.PrintChart()

    End Sub

    Public Function getScale() As PrintScaleEnum
        getScale = CType(1, PrintScaleEnum)
    End Function
    Public Function getFormat() As System.Drawing.Imaging.ImageFormat
        getFormat = System.Drawing.Imaging.ImageFormat.Bmp
    End Function


    Public Function getSize() As Size
        getSize = System.Drawing.Size.Empty
        Try
        Catch
            getSize = System.Drawing.Size.Empty ' any kind of error
        End Try
    End Function
    ''' <summary>
    ''' Index 1 and any index outside 1 to 5 both give Bmp.
    ''' </summary>
    Private Function getImageFormatFromDlg(ByVal index As Integer) As System.Drawing.Imaging.ImageFormat
        Select Case index
            Case 1
                getImageFormatFromDlg = System.Drawing.Imaging.ImageFormat.Bmp
            Case 2
                getImageFormatFromDlg = System.Drawing.Imaging.ImageFormat.Emf
            Case 3
                getImageFormatFromDlg = System.Drawing.Imaging.ImageFormat.Gif
            Case 4
                getImageFormatFromDlg = System.Drawing.Imaging.ImageFormat.Jpeg
            Case 5
                getImageFormatFromDlg = System.Drawing.Imaging.ImageFormat.Png
            Case Else
                getImageFormatFromDlg = System.Drawing.Imaging.ImageFormat.Bmp
        End Select
    End Function
End Module
