' Lets the user enter sieve apertures and weights in a grid, computes the soil's grain-size
' percentages and characteristic diameters, and shows them as a chart and a text report. Calcola,
' run by the compute button, calls SalvaDati to read the grid into the module-level Aperture and
' Pesi arrays. It then calls CalcolaCurvaTerreno to fill the percentage arrays, D10, D60, Uc and
' the mat table, draws mat beside one envelope pair chosen by Uc, and calls LoadDati to write the
' results back into the grid. The report button exports the chart to a fixed bitmap before
' ReportGranulometria reads that file, so that order must hold. Edit and print commands act on the
' text report while Pict_Esporta is visible and on the grid or chart otherwise.
Imports C1.Win.C1Chart
Imports C1.Win.C1FlexGrid
Friend Class FRM_GRANULOMETRICA
	Inherits System.Windows.Forms.UserControl
	
	''' <summary>
	''' Diameter at 60% passing from the last CalcolaCurvaTerreno run; it is -1 when no pair of
	''' sieves reaches 60%.
	''' </summary>
	Public D60 As Single
	Public D10 As Single
	''' <summary>
	''' Ratio D60 / D10; it is 0 when D10 is 0, and 1 when both diameters stay -1.
	''' </summary>
	Public Uc As Single
    Private XTool As Object
	
	
    ''' <summary>
    ''' Series colours indexed by the K argument of AddSeries2, so K must be 0 to 3.
    ''' </summary>
    Private clrs() As Color = {Color.Blue, Color.DarkGreen, Color.Brown, Color.BlueViolet}
    Public Sub TextControlPrint()
    End Sub
	
	''' <summary>
	''' Zooms only the text report, and only while its panel is shown; c is handed to
	''' TextControlZoom unchanged.
	''' </summary>
	Public Sub Zoom(ByRef c As String)
		XTool = ""
		If Pict_Esporta.Visible = True Then
			TextControlZoom(c, TXTextControl1)
		End If
	End Sub
	
	Public Sub Pan()
	End Sub
	
	''' <summary>
	''' Hides the report panel and clears the OpenWindowsOut flag that PushButtonReport_Click sets.
	''' </summary>
	Public Sub Chiudi()
		Pict_Esporta.Visible = False
		OpenWindowsOut = False
	End Sub
	
	Public Sub Stampa()
        ' The report panel's visibility picks the target: a shown panel prints the text report, and
        ' a hidden one prints the grid from row 1 and column 1.
        If Pict_Esporta.Visible = True Then
            TextControlPrint()
        Else
            Flex_PrintSelection(VSFlexGrid1, 1, 1, VSFlexGrid1.Rows.Count - 1, VSFlexGrid1.Cols.Count - 1)
        End If
	End Sub
	
	''' <summary>
	''' Treats each Pesi entry as the cumulative weight retained down to that sieve and turns it
	''' into percentages of the total. Partial retained is the step from the previous entry,
	''' cumulative retained is the entry itself, and passing is the remainder. Example: with a
	''' sample total of 200 and Pesi = 20, 120, partial is 10 and 50, cumulative is 10 and 60, and
	''' passing is 90 and 40. The three output arrays and retvalue are re-dimensioned here, so
	''' callers that pass the module arrays ByRef get new arrays back, and D60, D10 and Uc are
	''' written through ByRef.
	''' </summary>
	Private Sub CalcolaCurvaTerreno(ByRef Aperture() As Single, ByRef Pesi() As Single, ByRef TrattenutoParziale() As Single, ByRef TrattenutoCumulativo() As Single, ByRef PassanteCumulativo() As Single, ByRef D60 As Single, ByRef D10 As Single, ByRef Uc As Single, ByRef retvalue(,) As Single)
		
        Dim TotalePeso, Peso1, PesoTrattenuto As Single
		
		ReDim TrattenutoParziale(UBound(Aperture))
		ReDim TrattenutoCumulativo(UBound(Aperture))
		ReDim PassanteCumulativo(UBound(Aperture))
		
		' The default 100% basis is the sum of all entries.
		For i = 0 To UBound(Aperture)
			TotalePeso = TotalePeso + Pesi(i)
		Next i
		' A positive sample weight, read by SalvaDati from TbPesoCampione, replaces the summed
		' basis.
		If GranulometriePesoTotaleCampione > 0 Then TotalePeso = GranulometriePesoTotaleCampione
		For i = 0 To UBound(Aperture)
			If i > 0 Then Peso1 = Pesi(i - 1)
			' With a zero total every percentage stays 0, because the arrays were just
			' re-dimensioned.
			If TotalePeso > 0 Then TrattenutoParziale(i) = (Pesi(i) - Peso1) / TotalePeso * 100
			PesoTrattenuto = PesoTrattenuto + Pesi(i)
			If TotalePeso > 0 Then TrattenutoCumulativo(i) = 100 * Pesi(i) / TotalePeso
			If TotalePeso > 0 Then PassanteCumulativo(i) = (TotalePeso - Pesi(i)) / TotalePeso * 100
		Next i
		
		Dim u As Integer = UBound(Aperture)
		Dim A(u, 1) As Object
		For i = 0 To UBound(Aperture)
			A(i, 0) = Aperture(i)
			A(i, 1) = PassanteCumulativo(i)
		Next i
		
        ' retvalue gets one row per sieve, with the aperture in column 0 and the passing
        ' percentage in column 1; column 2 stays 0. Calcola plots columns 0 and 1 as the soil
        ' curve.
        ReDim retvalue(u, 2)
        For GrEst As Integer = 0 To UBound(Aperture)
			retvalue(GrEst, 0) = A(GrEst, 0)
			retvalue(GrEst, 1) = A(GrEst, 1)
        Next

        ' -1 means the diameter is not found yet, so each diameter is set only once, at the first
        ' matching pair.
        D10 = -1
        D60 = -1
        ' Walks from the last sieve toward the first. With apertures listed from coarse to fine,
        ' as Init lists them, the scan runs from fine to coarse and interpolates at the first pair
        ' whose coarser point passes at least the threshold. Example: passing 5 at 0.5 mm and 15
        ' at 1.0 mm gives D10 = 0.75 mm. A single sieve skips the loop, so both diameters stay -1.
        For i = UBound(Aperture) To 1 Step -1
            If PassanteCumulativo(i - 1) >= 10.0# And D10 = -1 Then D10 = Interpolazione(Aperture(i), PassanteCumulativo(i), Aperture(i - 1), PassanteCumulativo(i - 1), 10.0#)
            If PassanteCumulativo(i - 1) >= 60.0# And D60 = -1 Then D60 = Interpolazione(Aperture(i), PassanteCumulativo(i), Aperture(i - 1), PassanteCumulativo(i - 1), 60.0#)
		Next
		
		' If neither diameter was found, both are -1 and Uc becomes 1.
		Uc = 0
		If D10 <> 0 Then Uc = D60 / D10
	End Sub
	
	''' <summary>
	''' Returns the x at which the straight line through (x1, y1) and (x2, y2) reaches yk, so it
	''' works as an inverse lookup on the curve; a yk outside y1..y2 extrapolates along the same
	''' line. Equal y values return x1 instead of dividing by zero. Example: (0.5, 5), (1.0, 15) and
	''' yk 10 give k = 0.05 and xk = 0.75.
	''' </summary>
	Public Function Interpolazione(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal yk As Double) As Double
		Dim xk, k As Double
		
        If y2 - y1 = 0 Then
            Return x1
        Else
            k = (x2 - x1) / (y2 - y1)
            xk = k * (yk - y1) + x1
            Return xk
        End If
		
    End Function
	
	''' <summary>
	''' Clears every data row of the grid while row 0 keeps its headings. It also shrinks the shared
	''' input arrays to one element, zeroes the sample weight, and empties the summary text and the
	''' chart series.
	''' </summary>
	Public Sub Nuovo()
		Dim r As Short
		Dim c As Short
		For r = 1 To VSFlexGrid1.Rows.Count - 1
			For c = 0 To VSFlexGrid1.Cols.Count - 1
				VSFlexGrid1(r, c) = ""
			Next 
		Next 
		ReDim Aperture(0)
		ReDim Pesi(0)
		GranulometriePesoTotaleCampione = 0
		Text1.Text = ""
        C1Chart1.ChartGroups(0).ChartData.SeriesList.Clear()
	End Sub
	
	Public Sub SetInitial()
	End Sub
	
	Public Sub SetAxis()
	End Sub
	
	
	''' <summary>
	''' Copies columns k1 and k2 of arrdata into x and y arrays, one point per row, and passes them
	''' to ChartCreateSeries with the colour clrs(K). Rows whose columns were never set contribute
	''' 0.
	''' </summary>
	Public Function AddSeries2(ByRef cd As ChartData, ByRef arrdata(,) As Single, ByRef SerieName As String, ByRef k1 As Short, ByRef k2 As Short, ByRef K As Short) As ChartDataSeries
		Dim x(UBound(arrdata)) As Single
        Dim y(UBound(arrdata)) As Single
        For j = 0 To UBound(arrdata)
			x(j) = arrdata(j, k1)
            y(j) = arrdata(j, k2)
		Next j
		Return ChartCreateSeries(cd, x, y, clrs(K), SerieName, True)
	End Function

    ''' <summary>
    ''' Reads the grid back into the shared input arrays: rows 1..n, where n counts the rows before
    ''' the first empty aperture cell, with column 1 as apertures and column 2 as weights, both
    ''' converted through ValR.
    ''' </summary>
    Public Sub SalvaDati()
        Dim r, c, n As Short

        n = VSFlexGrid1.Rows.Count - 1
        For r = 1 To (VSFlexGrid1.Rows.Count - 1)
            ' n starts at the last row and is reset at the first row whose opening cell is empty;
            ' every row after it is cleared.
            If Len(VSFlexGrid1.Item(r, 1)) = 0 Then
                n = r - 1
                Exit For
            End If
        Next
        For r = (n + 1) To (VSFlexGrid1.Rows.Count - 1)
            For c = 0 To VSFlexGrid1.Cols.Count - 1
                VSFlexGrid1.Item(r, c) = ""
            Next
        Next
        ' n = 0 means row 1 was empty; it returns before the sample weight or the arrays are
        ' touched, so the previous inputs remain.
        If n = 0 Then Exit Sub
        GranulometriePesoTotaleCampione = ValR(TbPesoCampione.Text)
        ReDim Aperture(n - 1)
        ReDim Pesi(n - 1)
        For r = 1 To n
            Aperture(r - 1) = ValR(VSFlexGrid1.Item(r, 1))
            Pesi(r - 1) = ValR(VSFlexGrid1.Item(r, 2))
        Next
	End Sub
	
    ''' <summary>
    ''' Writes the shared input and result arrays into grid rows 1 onward, columns 1 to 5, and puts
    ''' the D10, D60 and Uc summary in Text1. The result arrays are first created or enlarged to the
    ''' length of Aperture. ReDim without Preserve empties them, so enlarged arrays show zeros
    ''' rather than stale values.
    ''' </summary>
    Public Sub LoadDati()
        Dim r As Integer, c, RowCount, ColCount As Short
        r = 0 : c = 0 : RowCount = 0 : ColCount = 0


        If IsNothing(TrattenutoParziale) Then
            ReDim TrattenutoParziale(0)
            ReDim TrattenutoCumulativo(0)
            ReDim PassanteCumulativo(0)
        End If

        ' A short grid is grown to nine rows more than the last aperture index, which leaves empty
        ' rows below the data for new entries.
        If VSFlexGrid1.Rows.Count < UBound(Aperture) + 1 Then
            VSFlexGrid1.Rows.Count = UBound(Aperture) + 10
        End If
        RowCount = UBound(Aperture)

        If UBound(Pesi) < RowCount Then ReDim Pesi(RowCount)
        If UBound(TrattenutoParziale) < RowCount Then ReDim TrattenutoParziale(RowCount)
        If UBound(TrattenutoCumulativo) < RowCount Then ReDim TrattenutoCumulativo(RowCount)
        If UBound(PassanteCumulativo) < RowCount Then ReDim PassanteCumulativo(RowCount)

        TbPesoCampione.Text = GranulometriePesoTotaleCampione
		
		' Grid row r + 1 holds array index r, because row 0 carries the headings.
		For r = 0 To UBound(Aperture)
			VSFlexGrid1(r + 1, 1) = VB6_Format(Aperture(r), "0.00#")
			VSFlexGrid1(r + 1, 2) = VB6_Format(Pesi(r), "0.0#")
			VSFlexGrid1(r + 1, 3) = VB6_Format(TrattenutoParziale(r), "0.0#")
			VSFlexGrid1(r + 1, 4) = VB6_Format(TrattenutoCumulativo(r), "0.0#")
			VSFlexGrid1(r + 1, 5) = VB6_Format(PassanteCumulativo(r), "0.0#")
		Next r
				
        Dim s As String
        ' Diameters and Uc are shown with two decimals; -1 appears when a threshold was never
        ' reached.
        s = Lr(471, "Diametro corrispondente al passante del 10%") & " D10 " & VB6_Format(D10, "0.00") & " [mm]" & vbCrLf & _
        Lr(472, "Diametro corrispondente al passante del 60%") & " D60 " & VB6_Format(D60, "0.00") & " [mm]" & vbCrLf & _
        Lr(473, "Coefficiente di uniformità") & " Uc " & VB6_Format(Uc, "0.00")
        Text1.Text = s
		
    End Sub
	
	''' <summary>
	''' Runs the same read-and-compute sequence as Calcola but does not redraw the chart. It needs
	''' at least two apertures and exactly one weight per aperture.
	''' </summary>
	Private Sub Command2_Click()
		SalvaDati()
        If UBound(Aperture) > 0 And UBound(Pesi) = UBound(Aperture) Then
            CalcolaCurvaTerreno(Aperture, Pesi, TrattenutoParziale, TrattenutoCumulativo, PassanteCumulativo, D60, D10, Uc, mat)

            SetInitial()
            If Uc <= 3.5 Then
            Else
            End If
            SetAxis()
            LoadDati()
        End If

    End Sub

    Public Sub Init()

        ' Default input: nine sieve apertures from coarse to fine, the order the D10/D60 search in
        ' CalcolaCurvaTerreno expects, with matching weights.
        ReDim Aperture(8)
        ReDim Pesi(8)
        ReDim TrattenutoParziale(0)
        ReDim TrattenutoCumulativo(0)
        ReDim PassanteCumulativo(0)
        Aperture(0) = 12.7
        Aperture(1) = 9.51
        Aperture(2) = 4.76
        Aperture(3) = 2.38
        Aperture(4) = 1.19
        Aperture(5) = 0.595
        Aperture(6) = 0.297
        Aperture(7) = 0.149
        Aperture(8) = 0.074
        Pesi(0) = 0
        Pesi(1) = 0
        Pesi(2) = 0
        Pesi(3) = 12
        Pesi(4) = 24
        Pesi(5) = 28
        Pesi(6) = 20
        Pesi(7) = 12
        Pesi(8) = 4

        ' Builds the envelope tables that Calcola draws.
        CaricaFusi()

    End Sub
	
	Public Sub Incolla()
		If Pict_Esporta.Visible = True Then
			TextControlPaste()
		End If
	End Sub
	
	Public Sub TextControlSalva()
		
		' Proposes Label1's text as the file name; a cancelled dialog or an empty name saves
		' nothing.
		Dim o_Saveas As New SaveFileDialog
		o_Saveas.FileName = Label1.Text
		o_Saveas.Filter = My.Application.Info.Title & " (*.doc)|*.doc"
		If o_Saveas.ShowDialog() <> DialogResult.OK Then Exit Sub
		If Len(o_Saveas.FileName) > 0 Then
			Call TXTextControl1_Save((o_Saveas.FileName), TXTextControl1)
		End If
	End Sub
	
	Public Sub TextControlCopy()
        TXTextControl1.Copy()
	End Sub
	
	Public Sub TextControlCut()
        TXTextControl1.Cut()
	End Sub
	
	Public Sub TextControlPaste()
        TXTextControl1.Paste()
	End Sub
	
	Public Sub Copia()
		If Pict_Esporta.Visible = True Then
			TextControlCopy()
		Else
			graficoCopia()
		End If
	End Sub
	
	Public Sub graficoCopia()
    End Sub
	
	Public Sub Taglia()
		If Pict_Esporta.Visible = True Then
			TextControlCut()
		End If
	End Sub
	
	''' <summary>
	''' Saves the chart image either where the user chooses or, when dialog is False, as
	''' granulometric.bmp in the application folder, which is the path ReportGranulometria reads
	''' back. Any runtime error jumps to EsportaErr, which leaves silently whatever the error number
	''' is.
	''' </summary>
	Public Sub Esporta(Optional ByRef dialog As Boolean = True)
		On Error GoTo EsportaErr
		
		Dim lpBuffer As String
		Dim o_Saveas As New SaveFileDialog
		Dim formato As System.Drawing.Imaging.ImageFormat = System.Drawing.Imaging.ImageFormat.Bmp
		
		If dialog = True Then
			lpBuffer = Label1.Text & ".bmp"
			
			o_Saveas.FileName = lpBuffer
            o_Saveas.Filter = "BMP (*.bmp)|*.bmp|PNG (*.png)|*.png"
            If o_Saveas.ShowDialog() <> DialogResult.OK Then Exit Sub
			lpBuffer = o_Saveas.FileName
			' Only a .png extension, in any letter case, switches the format; every other name is
			' saved as BMP.
			If LCase(System.IO.Path.GetExtension(lpBuffer)) = ".png" Then formato = System.Drawing.Imaging.ImageFormat.Png
			
		Else
			lpBuffer = My.Application.Info.DirectoryPath & "\granulometric.bmp"
		End If
		If Len(lpBuffer) > 0 Then
            C1Chart1.SaveImage(lpBuffer, formato)
		End If
		Exit Sub
		
EsportaErr: 
		If Err.Number = 2 Then
			Exit Sub
		Else
			Exit Sub
		End If
	End Sub
	
	Private Sub CommandBars2_Execute(sender As Object, e As EventArgs)
		' sender.tag is read late-bound, so any sender whose Tag matches a Command value is
		' handled; the bare numeric tags below do nothing.
		Select Case sender.tag
			Case Command.Stampa 'Stampa
				Me.Stampa()
			Case Command.taglia ' taglia
				Me.Taglia()
			Case Command.Copia ' copia
				Me.Copia()
			Case Command.incolla 'incolla
				Me.Incolla()
			Case 132 'rimuovibordo
			Case 133 'selezionaarea
			Case Command.bold 'grassetto
                ' Each formatting case flips or sets a property of the report's current selection,
                ' so it acts on the text control whichever menu raised it.
                TXTextControl1.Selection.Bold = Not TXTextControl1.Selection.Bold

            Case Command.Corsivo 'corsivo
                TXTextControl1.Selection.Italic = Not TXTextControl1.Selection.Italic
            Case Command.AllineaSinistra 'allineasinistra
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Left
			Case Command.AlliaenaCentro 'allineacentro
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Center

            Case Command.AllineaDestra 'allineadestra
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right
            Case Command.Chiudi 'Chiudi
                Me.Chiudi()
            Case 128 'giustifica
			Case 130 'ortografia
			Case 131 'sottolinea
					
		End Select
	End Sub
	
	Public Sub GraphicExport()
    End Sub
    ''' <summary>
    ''' Sets the captions, fills the layout, styles the grid with a 60-pixel heading row holding
    ''' two-line column titles, and routes both context menus to CommandBars2_Execute.
    ''' </summary>
    Public Sub FRM_GRANULOMETRICA_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load

        PushButton1.Text = Lr(143, "Calcola")
        PushButtonReport.Text = Lr(145, "Report")
        Label14_panel.Text = Lr(501, "")

        TableLayoutPanel1.Dock = DockStyle.Fill
        VSFlexGrid1.Dock = DockStyle.Fill
        C1Chart1.Dock = DockStyle.Fill

        Pict_Esporta.Dock = DockStyle.Fill
        TXTextControl1.Dock = DockStyle.Fill

        Label14_panel.Width = Me.ClientSize.Width

        Flex_HeaderGriglia(VSFlexGrid1, TextAlignEnum.CenterTop, 80)
        Flex_Body(VSFlexGrid1, TextAlignEnum.RightTop)
        With VSFlexGrid1
            .Rows(0).Height = 60
            .Item(0, 1) = Lr(474, "Apertura setacci") & Chr(13) & Chr(10) & "[mm]"
            .Item(0, 2) = Lr(475, "Peso Pj") & Chr(13) & Chr(10) & "[" & Lr(479, "grammi") & "]"
            .Item(0, 3) = Lr(476, "Trattenuto parziale") & Chr(13) & Chr(10) & "[%]"
            .Item(0, 4) = Lr(477, "Trattenuto cumulativo") & Chr(13) & Chr(10) & "[%]"
            .Item(0, 5) = Lr(478, "Passante cumulativo") & Chr(13) & Chr(10) & "[%]"
        End With

        VSFlexGrid1.ContextMenuStrip = CreateContextMenu(Tipomenu.Assegnatutti, AddressOf CommandBars2_Execute)
        TXTextControl1.ContextMenuStrip = CreateContextMenu(Tipomenu.TextControl, AddressOf CommandBars2_Execute)
    End Sub
	
	''' <summary>
	''' Reads the grid and clears all series. With at least two apertures and matching weights, it
	''' computes the curve, adds an envelope pair and the soil series, and refreshes the grid. The
	''' envelope is fuso_1 when Uc is 3.5 or less and fuso_2 otherwise, and every series plots
	''' columns 0 and 1 of its table. The axis and title settings below run even when the input
	''' check fails.
	''' </summary>
	Public Sub Calcola()
        SalvaDati()
		Dim MyGroup As C1.Win.C1Chart.ChartData = C1Chart1.ChartGroups(0).ChartData
        MyGroup.SeriesList.Clear()


        If UBound(Aperture) > 0 And UBound(Pesi) = UBound(Aperture) Then
            CalcolaCurvaTerreno(Aperture, Pesi, TrattenutoParziale, TrattenutoCumulativo, PassanteCumulativo, D60, D10, Uc, mat)

            SetInitial()

            C1Chart1.ChartGroups(0).ChartData.SeriesList.Clear()
            C1Chart1.Header.Text = Lr(149, "Curva granulometrica")

            If Uc <= 3.5 Then
                'fuso 1
                AddSeries2(MyGroup, fuso_1_inf, Lr(499, "Fuso inf") & "1", 0, 1, 0)
                AddSeries2(MyGroup, fuso_1_sup, Lr(500, "Fuso sup") & "1", 0, 1, 1)
            Else
                'fuso 2
                AddSeries2(MyGroup, fuso_2_inf, Lr(499, "Fuso inf") & "2", 0, 1, 0)
                AddSeries2(MyGroup, fuso_2_sup, Lr(500, "Fuso sup") & "2", 0, 1, 1)
            End If
            AddSeries2(MyGroup, mat, Lr(498, "Terreno"), 0, 1, 2)


            SetAxis()
            LoadDati()
        End If
        Dim chartArea As Area = C1Chart1.ChartArea
        ' Logarithmic X axis with a minimum of 0.01, so only positive x values can appear on it.
        chartArea.AxisX.IsLogarithmic = True
        chartArea.AxisX.LogarithmicBase = 10
        chartArea.AxisX.Thickness = 1
        chartArea.AxisY.Thickness = 1
        chartArea.AxisX.Min = 0.01

        C1Chart1.Header.Visible = True
        C1Chart1.Footer.Visible = False
        C1Chart1.Legend.Visible = True

        C1Chart1.ChartArea.AxisX.Text = ""
        C1Chart1.ChartArea.AxisY.Text = ""

        C1Chart1.ToolTip.Enabled = True

        Dim header, footer As Title
        Dim font As Font

        header = Me.C1Chart1.Header

        footer = Me.C1Chart1.Footer

        font = New Font("Tahoma", 12)

        ' The footer text is filled here, but the footer stays hidden because Visible was set to
        ' False above.
        footer.AppendRtfText("Drag the ", font)
        footer.AppendRtfText("Red", Color.Red, font)
        footer.AppendRtfText(" arrows to move the crosshairs", Color.Black, font, HorizontalAlignment.Center)

	End Sub
	
	Public Sub mnupaste_Click(eventSender As System.Object, eventArgs As System.EventArgs)
		Flex_Copia_Incolla_Seleziona(VSFlexGrid1, OPERAZIONEFLEX.flxINCOLLA, False)
	End Sub

    Private Sub PushButton1_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles PushButton1.Click


        Me.Calcola()
    End Sub

    ''' <summary>
    ''' Hit-tests the click. A legend entry toggles its series between shown and hidden, and a data
    ''' label toggles red marking. Other regions open the chart's property pages on a left click and
    ''' a property-grid dialog on a right click.
    ''' </summary>
    Private Sub C1Chart1_MouseDown(sender As Object, e As MouseEventArgs) Handles C1Chart1.MouseDown
        ' check where the mouse was pressed
        Dim rgn As ChartRegionEnum = C1Chart1.ChartRegionFromCoord(e.X, e.Y)

        If rgn = ChartRegionEnum.Legend Then
            ' change the visibility of a series
            Dim lgnd As Legend = C1Chart1.Legend
            Dim index1 As Integer = -1 ' will hold the group index if the legend was clicked
            Dim index2 As Integer = -1 ' will hold the series index if the legend was clicked
            ' see what was clicked
            If lgnd.SeriesFromCoord(e.X, e.Y, index1, index2) Then
                ' get the data series
                Dim csd As ChartDataSeries = C1Chart1.ChartGroups(index1).ChartData.SeriesList(index2)
                ' toggle the display property    
                If csd.Display = SeriesDisplayEnum.Show Then
                    csd.Display = SeriesDisplayEnum.Hide
                    ' The original colours are kept in Tag in line, symbol, outline order, and the
                    ' show branch below relies on this hide having run first to restore them.
                    csd.Tag = New Color() {csd.LineStyle.Color, csd.SymbolStyle.Color, csd.SymbolStyle.OutlineColor}
                    csd.LineStyle.Color = Color.Gray
                    csd.SymbolStyle.Color = Color.Gray
                    csd.SymbolStyle.OutlineColor = Color.DarkSlateGray
                Else
                    Dim c() As Color = CType(csd.Tag, Color())
                    csd.LineStyle.Color = c(0)
                    csd.SymbolStyle.Color = c(1)
                    csd.SymbolStyle.OutlineColor = c(2)
                    csd.Display = SeriesDisplayEnum.Show
                End If
            Else
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' show chart properties
                    C1Chart1.ShowProperties(CType(16777216, PropertyPageFlags))
                ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                    ' test PropertyGrid
                    Me.showPropertyGridForm(C1Chart1.Legend, "Legend properties")
                End If
            End If
        ElseIf rgn = ChartRegionEnum.AxisX Then
            ' show chart properties
            If e.Button = Windows.Forms.MouseButtons.Left Then
                C1Chart1.ShowProperties(CType(1792, PropertyPageFlags))
            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                ' test PropertyGrid
                Me.showPropertyGridForm(C1Chart1.ChartArea.AxisX, "X axis properties")
            End If
        ElseIf rgn = ChartRegionEnum.AxisY Then
            ' show chart properties
            If e.Button = Windows.Forms.MouseButtons.Left Then
                C1Chart1.ShowProperties(CType(28672, PropertyPageFlags))
            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                ' test PropertyGrid
                Me.showPropertyGridForm(C1Chart1.ChartArea.AxisY, "Y axis properties")
            End If
        ElseIf rgn = ChartRegionEnum.Footer Then
            ' show chart properties
            If e.Button = Windows.Forms.MouseButtons.Left Then
                C1Chart1.ShowProperties(CType(8388608, PropertyPageFlags))
            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                ' test PropertyGrid
                Me.showPropertyGridForm(C1Chart1.Footer.Style, "Footer Style properties")
            End If
        ElseIf rgn = ChartRegionEnum.Header Then
            ' show chart properties
            If e.Button = Windows.Forms.MouseButtons.Left Then
                C1Chart1.ShowProperties(CType(4194304, PropertyPageFlags))
            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                ' test PropertyGrid
                Me.showPropertyGridForm(C1Chart1.Header.Style, "Header Style properties")
            End If
        ElseIf rgn = ChartRegionEnum.PlotArea Then
            ' show chart properties
            If e.Button = Windows.Forms.MouseButtons.Left Then
                C1Chart1.ShowProperties(CType(33554436, PropertyPageFlags))
            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                If (Control.ModifierKeys And Keys.Control) = Keys.Control Then
                    ' ctrl+right click on PlotArea allows editing the ChartGroup object
                    Me.showPropertyGridForm(C1Chart1.ChartGroups.Group0, "Group 0 properties")
                Else
                    ' test PropertyGrid
                    Me.showPropertyGridForm(C1Chart1.ChartArea.PlotArea, "PlotArea properties")
                End If
            End If
        ElseIf rgn = ChartRegionEnum.DataLabel Then
            ' editing labels requires hit-testing
            Dim lblIndex As Integer = -1
            If C1Chart1.ChartLabels.LabelFromCoord(e.X, e.Y, lblIndex) Then
                ' got a label
                Dim lbl As C1.Win.C1Chart.Label = C1Chart1.ChartLabels(lblIndex)
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' toggle special label appearance
                    If lbl.Style.ForeColor <> Color.Red Then
                        ' mark as selected
                        lbl.Style.ForeColor = Color.Red
                    Else
                        ' mark as unselected
                        lbl.Style.ForeColor = Color.Black
                    End If
                ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                    ' test PropertyGrid
                    Me.showPropertyGridForm(lbl.Style, "Style properties for " & lbl.Name)
                End If
            End If
        Else
            ' show chart properties
            If e.Button = Windows.Forms.MouseButtons.Left Then
                C1Chart1.ShowProperties(PropertyPageFlags.All)
            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                ' test PropertyGrid
                Me.showPropertyGridForm(C1Chart1, "Chart Properties")
            End If
        End If
    End Sub


    ''' <summary>
    ''' Opens a modal dialog whose property grid edits selectedObject directly; the form is disposed
    ''' once it closes.
    ''' </summary>
    Private Sub showPropertyGridForm(ByVal selectedObject As Object, ByVal title As String)
        Dim propertyGrid As New PropertyGrid()
        propertyGrid.SelectedObject = selectedObject
        propertyGrid.Dock = DockStyle.Fill
        propertyGrid.Size = New Size(100, 300)

        Dim frm As New Form()
        frm.Text = title
        frm.Controls.Add(propertyGrid)
        frm.ShowDialog()
        frm.Dispose()
    End Sub

	Public Sub CommandBars2_Execute()
    End Sub

    ''' <summary>
    ''' Shows the report panel and runs pending window messages twice so the panel is drawn, then
    ''' marks it open and rebuilds the report. Esporta(False) must run before ReportGranulometria,
    ''' because the report inserts the bitmap that the export writes.
    ''' </summary>
    Private Sub PushButtonReport_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles PushButtonReport.Click


        Pict_Esporta.Visible = True
        Pict_Esporta.BringToFront()
        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Application.DoEvents()
        OpenWindowsOut = True
        TXTextControl1.Text = ""
        Esporta(False)
        ReportGranulometria(TXTextControl1, VSFlexGrid1)

    End Sub
	
	''' <summary>
	''' Writes a heading, then the grid as a table, then the chart bitmap from the application
	''' folder if that file exists; without the file the report has no image.
	''' </summary>
	Public Sub ReportGranulometria(ByRef TXTextControl1 As TXTextControl.TextControl, ByRef gr2 As C1FlexGrid)
		Dim FileImage As String
		Dim ImageSalvato2 As Image
		Dim WImageOriginal As Single
		Dim HImageOriginal As Single
		Dim ScaleImage As Single
		Dim W_CM As Single


        Dim x As String
        Dim retvalue As Object
        Dim ImageSize As Short


        x = "Granulometria" & vbCrLf
        StampaF(TXTextControl1, x)
        StampaF(TXTextControl1, vbCrLf, False, False)

        ' Converts the grid passed as gr2 into a table inside the text control, with the
        ' configured heading colour and border option.
        retvalue = Flex_Table_TextControl(gr2, TXTextControl1, ColoreIntestazione1, ReportOpzioniStampaTabelleBordi)
        System.Windows.Forms.Application.DoEvents()
        StampaF(TXTextControl1, vbCrLf, False, False)
        FileImage = My.Application.Info.DirectoryPath & "\granulometric.bmp"
        If FileExists(FileImage) Then
            ' The image is opened only to read its size and is disposed straight away, which
            ' releases the file before it is inserted.
            ImageSalvato2 = Image.FromFile(FileImage)
            WImageOriginal = ImageSalvato2.Width
            HImageOriginal = ImageSalvato2.Height
            ImageSalvato2.Dispose()

            ScaleImage = WImageOriginal / HImageOriginal

            W_CM = 100


            ImageSize = 100
            If WImageOriginal > W_CM - 2000 Then
                ImageSize = Int((W_CM - 2000) / WImageOriginal * 100)
            End If
            TXTextControl1_ImageInsert(FileImage, TXTextControl1)

            StampaF(TXTextControl1, vbCrLf, False, False)
        End If
    End Sub
End Class
