' Runs a layer-by-layer liquefaction check for a soil profile and shows the results as a grid, a
' chart or a text report. The user sets a validity key for each layer in gr10: 1 shows as "valid"
' and 2 as "not valid". Calcolo copies those keys into Strato5. It then walks down from the water
' table in 0.2 steps, gets the total and effective pressure at each depth, and runs
' GSMethodNSPT.CorteMethod for valid layers. It fills gr11 row by row, then copies depth and
' column 7 into grtemp, which the chart reads. Print, copy, cut, paste, zoom and export act on
' whichever view is visible: the report panel first, then the chart, otherwise gr11.
Option Strict Off
Option Explicit On
Imports C1.Win.C1FlexGrid

Friend Class FRM_SEMPL_CORTE
	Inherits System.Windows.Forms.UserControl
	
    ''' <summary>
    ''' Drawing wrapper used by the chart routines; it is bound to VD in Grafico before any zoom,
    ''' copy, print or export.
    ''' </summary>
    Dim canvasVD As New Class_VD
    ''' <summary>
    ''' Holds the key-to-text map for gr10 column 1: key 1 shows the "valid" text and key 2 the "not
    ''' valid" text.
    ''' </summary>
    Dim list As New System.Collections.Specialized.ListDictionary()
    Sub GraficoPan()
        VD.ActiveDocument.CommandAction.Pan()
    End Sub
    Sub Pan()
        GraficoPan()
    End Sub
    ''' <summary>
    ''' The report panel takes precedence over the chart. If neither is visible the call does
    ''' nothing.
    ''' </summary>
    Sub Zoom(ByRef c As String)
        If Pict_Esporta.Visible Then
            Call TextControlZoom(c, TXTextControl1)
            Exit Sub
        End If
        If Pict_Graph.Visible Then
            Call canvasVD.Zoom(c, 0, 0, 0, 0)
        End If
    End Sub
    Private Sub canvas_MouseMove(ByRef Button As Short, ByRef Shift As Short, ByRef x As Single, ByRef y As Single)
    End Sub
    ''' <summary>
    ''' Clears the shared OpenWindowsOut flag that the chart and report buttons set to True.
    ''' </summary>
    Sub Chiudi()
        Pict_Esporta.Visible = False
        Pict_Graph.Visible = False
        Pict_Graph.SendToBack()
        OpenWindowsOut = False
    End Sub
    ''' <summary>
    ''' Makes room for one row per layer plus the header row, and labels each row, e.g. layer 3
    ''' described as "Sabbia" becomes "(3) - Sabbia".
    ''' </summary>
    Sub SincronizzaFlexStrati()
        Dim r As Integer, Jcol As Short
        Dim drv_descr As String = String.Empty
        Dim d As String = String.Empty
        If NstratiGenerale = 0 Then Exit Sub
        Jcol = NstratiGenerale + 1
        gr10.Rows.Count = Jcol
        For r = 1 To UBound(Strato)
            d = "(" & r & ") - " & Strato(r).Descrizione
            gr10(r, 0) = d
        Next
    End Sub
    ''' <summary>
    ''' Pushes each layer's stored validity into gr10 column 1 as an integer key, so the DataMap
    ''' shows its text.
    ''' </summary>
    Sub LoadDati()
        Dim c As Short
        For c = 1 To NstratiGenerale
            ' An empty key defaults to 1, so layers without a setting count as valid. A
            ' non-numeric key would make Integer.Parse throw.
            If Strato5(c).Validita.Length = 0 Then Strato5(c).Validita = 1
            gr10.SetData(c, 1, Integer.Parse(Strato5(c).Validita))
        Next
    End Sub
    Sub SalvaDati()
        Dim NumRighe As Short
        ' ReDim without Preserve drops all previous entries; they are rebuilt from the grid just
        ' below as strings.
        ReDim Strato5(NstratiGenerale)
        gr10.Rows.Count = NstratiGenerale + 1
        For r0 = 1 To NstratiGenerale
            Strato5(r0).Validita = Convert.ToString(gr10(r0, 1))
        Next
    End Sub
    Sub Calcolo()
        '---------------------------------------------------------------
        'Variabili
        '---------------------------------------------------------------
        'c                                               contatore
        'sic                                             struttura
        'r1                                              cicli
        'gr1                                             struttura
        'nrighecoordinate                                numero fisso di righe nella griglia
        'M                                               magnitudo
        'ncicli                                          numero equivlante di colpi
        'QF111,QFparziale11                              sforzo e limite
        'qf333                                           sforzo
        'rap                                             rapporto
        'ricav                                           indice liquefazione
        'asismici                                        indice liq sismico
        '--------------------------------------------------------------
        Dim c As Integer
        Dim sic As Short
        Dim nrighecoordinate As Short
        Dim M As Single
        Dim ncicli As Single
        Dim QF111 As Single
        Dim qf333 As Single
        Dim rap As Single
        Dim ricav As Single
        Dim asismici As Single
        '-------------------------------------------------------
        'Inizializza dati
        '-----------------------------------------------------------
        On Error Resume Next
        ' Set before any row work, so it stays True even when rows are skipped by the error
        ' handling below.
        CalcolaCorte = True
        With gr11
            ' Blanking these labels means a run with no valid layer leaves them empty, since only
            ' valid rows write them.
            Labelncicli.Text = ""
            Labelcoefficientea.Text = ""
            ' Clears every data cell below the header, so rows skipped on error stay blank instead
            ' of keeping old results.
            Dim gr1 As CellRange = .GetCellRange(1, 0, .Rows.Count - 1, .Cols.Count - 1)
            .SetData(gr1, "")
        End With

        'dimensiona numero righe
        If Strato(NstratiGenerale).Qf <= 20 Then
            ' The number of 0.2 steps runs from the water table to the bottom of the last layer,
            ' capped at 20. For example, a bottom of 10 with the water table at 2 gives (10-2)/0.2
            ' = 40 rows. A bottom of 25 gives (20-2)/0.2 = 90.
            Rtot = ((Strato(NstratiGenerale).Qf) - Profonditafaldagenerale) / 0.2
        ElseIf Strato(NstratiGenerale).Qf > 20 Then
            Rtot = (20 - (Profonditafaldagenerale)) / 0.2
        End If
        '-------------------------------------------------------
        '-----------------------------------------------------------------------
        '                        OTTIENE VALIDITA'
        '----------------------------------------------------------------------
        '-----------------------------------------------------------------------
        '                    CALCOLO GENERALE "A"
        '-----------------------------------------------------------------------
        With gr10
            ' Preserve keeps existing entries while resizing; each one is then overwritten with
            ' the trimmed key text from gr10.
            ReDim Preserve Strato5(NstratiGenerale)
            For c = 1 To NstratiGenerale
                Strato5(c).Validita = Trim(.Item(c, 1))
            Next c
        End With

        With gr11
            ''plottaggio dati
            Dim Snei(NstratiGenerale) As Single, GsNei(NstratiGenerale) As Single, gammasat(NstratiGenerale) As Single
            Dim totalestratinei As Single, totalegsnei As Single, totalegsatnei As Single
            Dim Pressionetotale As Single, Pressioneeffettiva As Single, pressioneacca As Single
            Dim sleq As Single
            Dim cr As Single

            'estraggo vettori
            For c = 1 To NstratiGenerale
                ' Each layer contributes the difference of its Qf and Qi, plus its two unit
                ' weights, to the pressure calculation.
                Snei(c) = Strato(c).Qf - Strato(c).Qi
                GsNei(c) = Strato(c).Gamma
                gammasat(c) = Strato(c).Gammasaturo
            Next c

            ' Foundation data are passed once, before the depth loop; the per-depth CalcPress
            ' calls come after this setup.
            Call GSPressure.PressureInizializzaSovraccarico(
                            DatiGenerali_FondazioneBase,
                            DatiGenerali_FondazioneLunghezza,
                            DatiGenerali_FondazioneMetodoStatoTensionale + 1,
                            DatiGenerali_FondazionePoisson,
                            DatiGenerali_FondazioneCarico
                     )

            'calcolo pressioni
            For c = 1 To Rtot
                ' Resetting the error each row lets a failure on one depth skip only that row
                ' under Resume Next.
                Err.Clear()
                ' The first row lies 0.2 below the water table, e.g. 2.20 when the table is at 2.
                Profonditastrato = Profonditafaldagenerale + (c * 0.2)
                .Item(c, 0) = c
                .Item(c, 1) = VB6_Format(Profonditastrato, "0.00")
                sic = FindStrato(Profonditastrato)
                ' The depth is read back from the formatted cell, so later steps use the rounded
                ' value, e.g. 5.00 rather than 4.9999.
                pressioneacca = ValR(.Item(c, 1))
                ' Pressionetotale and Pressioneeffettiva come back by reference from this call.
                Call GSPressure.CalcPress(DatiGenerali_FondazionePoisson,
                                      Snei, GsNei, gammasat, NstratiGenerale, pressioneacca, 0, Profonditafaldagenerale,
                                       Pressionetotale, Pressioneeffettiva, 0
                                       )
                ' A failed pressure call leaves only the row number and depth in that row.
                If Err.Number <> 0 Then Continue For
                .Item(c, 2) = VB6_Format(Pressionetotale, "0.000")
                .Item(c, 3) = VB6_Format(Pressioneeffettiva, "0.000")
                ' Linear reduction with depth, e.g. 1 - 0.015 * 5.00 = 0.925 at 5 m.
                sleq = 1 - 0.015 * ValR(.Item(c, 1))
                '-----------------------------------------------
                'Select the validity
                '-------------------------------------------
                If (Val(Strato5(sic).Validita)) = 2 Then
                    .Item(c, 8) = TERRENO_NON_SUSCETTIBILE_DI_LIQUEFAZIONE_RES
                ElseIf (Val(Strato5(sic).Validita)) = 1 Then
                    ' With zero effective pressure the method is not called and the three results
                    ' are written as zero.
                    If Pressioneeffettiva <> 0 Then
                        Call GSMethodNSPT.CorteMethod(Pressionetotale, Pressioneeffettiva, Strato(sic).Numerocolpi, Strato(sic).D50, Accelerazionemax, Magnitudo1, 4, pressioneacca, sleq,
                                                    qf333, rap, ricav, ncicli, cr)
                    Else
                        qf333 = 0
                        rap = 0
                        ricav = 0
                    End If
                    If Err.Number <> 0 Then Continue For
                    .Item(c, 4) = VB6_Format(sleq, "0.000")
                    .Item(c, 5) = VB6_Format(qf333, "0.000")
                    .Item(c, 6) = VB6_Format(rap, "0.000")
                    .Item(c, 7) = VB6_Format(ricav, "0.00")
                    ' A safety factor at or below FattoreSicurezzaNormativa marks the depth as
                    ' susceptible, e.g. 0.95 against 1.0. Equality also counts as susceptible.
                    If ricav <= FattoreSicurezzaNormativa Then
                        .Item(c, 8) = TERRENO_SUSCETTIBILE_DI_LIQUEFAZIONE_RES
                    Else
                        .Item(c, 8) = TERRENO_NON_SUSCETTIBILE_DI_LIQUEFAZIONE_RES
                    End If
                    ' Both labels are overwritten on every valid row, so they end up showing the
                    ' values from the last valid depth.
                    Labelncicli.Text = VB6_Format(ncicli, "0.0###")
                    Labelcoefficientea.Text = VB6_Format(cr, "0.0###")
                End If
            Next c
        End With

        QF111 = 2
        sic = FindStrato(QF111)
        ' Copies depth and the safety factor in column 7 into grtemp for the chart.
        Call RiempiGrdTempE(gr11, 7)

        ' A water table below the last layer's bottom gives a negative count, e.g. (1.5-3)/0.2 =
        ' -7.5, and no index is computed.
        If Rtot < 0 Then Exit Sub
        Dim LS1() As Single, LS2() As Single
        ReDim LS1(Rtot), LS2(Rtot)
        For c = 1 To Rtot
            LS2(c) = Profonditafaldagenerale + (c * 0.2)
            LS1(c) = ValR(gr11.Item(c, 7))
        Next c
        ' Overwrites the caption set at load time. The chart button and the report later read this
        ' text back.
        Label42.Text = IndicePotenzialeLiquefazione(LS2, LS1)
    End Sub
    ''' <summary>
    ''' Sends the filled rows of gr11 to FRM_SISMICA and always returns True.
    ''' </summary>
    Public Function SISMICA_CARICADATI() As Object
        Dim r1 As Short
        Dim nmr As Short = 0
        Dim IAcc_Orizz_massima_attesa_al_sito As Single
        Dim Dati_Sisma(,) As String

        With gr11
            ' The filled row count is the number of rows before the first row whose depth reads as
            ' zero. If no such row exists, nmr stays 0 and no rows are sent.
            For r1 = 1 To .Rows.Count - 1
                If ValR(.Item(r1, 1)) = 0 Then
                    nmr = r1 - 1
                    Exit For
                End If
            Next r1

            ' Rows and columns are used from index 1, so row 0 and column 0 stay empty.
            ReDim Dati_Sisma(nmr, 7)

            For r1 = 1 To nmr
                Dati_Sisma(r1, 1) = .Item(r1, 1)
                Dati_Sisma(r1, 2) = .Item(r1, 2)
                Dati_Sisma(r1, 3) = .Item(r1, 3)
                'Tensione verticale
                IAcc_Orizz_massima_attesa_al_sito = ValR(.Item(r1, 6)) * ValR(.Item(r1, 3))
                ' Product of column 6 and column 3, e.g. 0.150 * 80.000 gives 12.00.
                Dati_Sisma(r1, 4) = VB6_Format(IAcc_Orizz_massima_attesa_al_sito, "0.00")
                Dati_Sisma(r1, 5) = .Item(r1, 6)
                'Indice di liquefazione
                Dati_Sisma(r1, 6) = .Item(r1, 5)
                Dati_Sisma(r1, 7) = .Item(r1, 7)
            Next r1
        End With

        FRM_SISMICA.CaricaDati(Dati_Sisma)

        Return True

    End Function
    Private Sub Grafico()
        ' Reads the depth/value pairs that RiempiGrdTempE left in grtemp, so Calcolo must run
        ' first for the chart to show results.
        Fill_Matrix_SE(grtemp, 1, 0, 0, 1, OpzioniGrafici_EtichetteValori)

        Call canvasVD.Init(VD, True, True)
        Draw_mod(Nothing, canvasVD, "", "")
    End Sub
    Private Sub ComboZoom_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComboZoom.SelectedIndexChanged
        Dim ZOOM_PERC As Short
        ' Only values strictly between 10 and 200 are applied; anything else, including 200
        ' itself, is ignored.
        ZOOM_PERC = ValR(ComboZoom.Text)
        If ZOOM_PERC > 10 And ZOOM_PERC < 200 Then TXTextControl1.ZoomFactor = ZOOM_PERC
    End Sub
    Private Sub CommandBars2_Execute(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim TESTO As String
        ' Every context menu built at load routes here by its Tag. The bare numeric cases do
        ' nothing.
        Select Case CInt(sender.tag)
            Case Command.AssegnaTutti : Flex_AssegnaTutti(gr10)
            Case Command.Stampa : Stampa()
            Case Command.taglia : Taglia()
            Case Command.Copia : Copia()
            Case Command.incolla : Incolla()
            Case 132
            Case 133
            Case Command.bold : TXTextControl1.Selection.Bold = Not TXTextControl1.Selection.Bold
            Case Command.Corsivo : TXTextControl1.Selection.Italic = Not TXTextControl1.Selection.Italic
            Case Command.AllineaSinistra : TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Left
            Case Command.AlliaenaCentro : TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Center
            Case Command.AllineaDestra : TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right
            Case Command.Chiudi : Chiudi()
            ' The chart and report zoom routines receive "+", "-", "E" or "100".
            Case Command.Ingrandisci
                TESTO = "+"
                Zoom(TESTO)
            Case Command.Diminusci
                TESTO = "-"
                Zoom(TESTO)
            Case Command.Zoomesteso
                TESTO = "E"
                Zoom(TESTO)
            Case Command.Pan : Pan()
            Case Command.Tutto
                TESTO = "100"
                Zoom(TESTO)
            Case 109
            Case 111
            Case 117
            Case 118
            Case 119
            Case 120
            Case 128
            Case 130
            Case 131

        End Select
    End Sub
	Sub Esporta()
		On Error GoTo GestioneErrori
		Dim fl As SaveFileDialog = New SaveFileDialog
        ' The visible view decides what is exported: the report document, a chart bitmap, or gr11
        ' as a text file.
        If Pict_Esporta.Visible Then
            Call TextControlSalva()
            Exit Sub
        End If
        If Pict_Graph.Visible Then
            Call GraficoSalva()
            Exit Sub
        End If
		fl.FileName = Label1.Text
		fl.Filter = "File txt (*.txt)|*.txt"
		fl.OverwritePrompt = True
        If fl.ShowDialog() <> DialogResult.OK Then Exit Sub
		' Only an OK result with a non-empty name writes the grid file.
		If fl.FileName.Length > 0 Then Call Flex_salvaE(gr11, fl.FileName)
		Exit Sub
' Every error other than number 2 ends the export with a message.
GestioneErrori: 
		If Err.Number = 2 Then
		Else
			MsgBox(Err.Description, MsgBoxStyle.Exclamation)
		End If
	End Sub
    ''' <summary>
    ''' Same precedence as Zoom: report panel, then chart, then gr11 from row 1 and column 1 to the
    ''' last cell.
    ''' </summary>
    Sub Stampa()
        If Pict_Esporta.Visible Then
            Call TextControlPrint()
            Exit Sub
        End If
        If Pict_Graph.Visible Then
            Call GraficoStampa()
            Exit Sub
        End If
        With gr11
            Flex_PrintSelectionE(gr11, 1, 1, .Rows.Count - 1, .Cols.Count - 1)
        End With
    End Sub
    ''' <summary>
    ''' Falls back to copying the current gr11 selection when neither overlay panel is showing.
    ''' </summary>
    Sub Copia()
        If Pict_Esporta.Visible Then
            Call TextControlCopy()
            Exit Sub
        End If
        If Pict_Graph.Visible Then
            Call graficoCopia()
            Exit Sub
        End If
        Call Flex_Copia_Incolla_Seleziona(gr11, OPERAZIONEFLEX.FLxCOPIA, True)
    End Sub
    Sub Taglia()
        If Pict_Esporta.Visible Then
            Call TextControlCut()
            Exit Sub
        End If
        If Pict_Graph.Visible Then
            Call GraficoTaglia()
            Exit Sub
        End If

        Call Flex_Copia_Incolla_Seleziona(gr11, OPERAZIONEFLEX.FLxtaglia, True)

    End Sub
    Sub Incolla()
        If Pict_Esporta.Visible Then
            Call TextControlPaste()
            Exit Sub
        End If
        If Pict_Graph.Visible Then
            Call GraficoPaste()
            Exit Sub
        End If
        Call Flex_Copia_Incolla_Seleziona(gr11, OPERAZIONEFLEX.flxINCOLLA, True)
    End Sub
    Sub GraficoSalva()
        ' Errors are absorbed. A cancelled dialog leaves FileName empty, which ends the export
        ' before anything is written.
        On Error Resume Next
        Dim fl As SaveFileDialog = New SaveFileDialog
        With fl
            .Filter = "Bitmap (*.BMP)|*.bmp"
            .ShowDialog()
            ' Processes pending messages after the dialog closes and before the image export
            ' starts.
            System.Windows.Forms.Application.DoEvents()
            If Len(.FileName) = 0 Then Exit Sub
            If Err.Number Then Exit Sub
            canvasVD.ExportImage(.FileName)
            If Err.Number <> 0 Then MsgBox(Err.Description)
        End With
    End Sub
    Sub graficoCopia()
        ' The clipboard is emptied first, so only the chart remains on it after the copy.
        My.Computer.Clipboard.Clear()
        canvasVD.Copy()
    End Sub
    Sub GraficoTaglia()
        canvasVD.Copy()
    End Sub

    Sub GraficoPaste()

    End Sub
    Sub GraficoStampa()
        canvasVD.PrintPreview()
    End Sub
    Sub TextControlSalva()
        TXTextControl1.Save()
    End Sub
    Sub TextControlCopy()
        TXTextControl1.Copy()
    End Sub
    Sub TextControlCut()
        TXTextControl1.Cut()
    End Sub
    Sub TextControlPaste()
        TXTextControl1.Paste()
    End Sub
    Sub TextControlPrint()
        TXTextControl1.Print("")
    End Sub
    Sub GraphicExport()
        ' Exports only while the chart panel is visible; otherwise nothing happens.
        If Pict_Graph.Visible Then canvasVD.ExportGraphic()
    End Sub
    Public Sub FRM_SEMPL_CORTE_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim messaggioinfo_iniziale As String
        messaggioinfo_iniziale = " " _
                    & Lr(334, "Dati richiesti") & ": NSPT, D50"
        LabelInfo_panel.Text = Lr(368, "Valido per depositi sabbiosi e limosi con diametro D50 dei granuli compreso tra 0,04 mm e 1,5 mm") _
                    & messaggioinfo_iniziale

        Imageversione.Visible = False
        LabelVersione.Visible = False


        Pict_Graph.Dock = DockStyle.Fill
        Pict_Esporta.Dock = DockStyle.Fill
        TXTextControl1.Dock = DockStyle.Fill
        TableLayoutPanel1.Dock = DockStyle.Fill
        Pict_Graph.SendToBack()
        VD.Dock = DockStyle.Fill

        PushButton1.Text = Lr(142, "Controllo dati")
        PushButtonVerifica.Text = Lr(143, "Calcola")
        PushButtonGrafico.Text = Lr(144, "Grafico")
        PushButtonReport.Text = Lr(145, "Report")

        Label5.Text = Lr(369, "Numero cicli equivalenti")
        Label42.Text = Lr(147, "Potenziale liquefazione")
        Label4.Text = Lr(370, "Coefficiente A")

        ' Sizes the information strip to one line of its font plus 10 pixels.
        LabelInfo_panel.Height = LabelInfo_panel.Font.Height + 10

        gr10.Dock = DockStyle.Fill
        gr11.Dock = DockStyle.Fill

        ''griglia
        Flex_HeaderGriglia(gr10, TextAlignEnum.CenterTop, 80)
        Flex_Body(gr10, TextAlignEnum.RightTop)
        gr10(0, 0) = Lr(284, "Strato") & vbCrLf & "Nr."

        gr10(0, 1) = Lr(321, "Validità") & vbCrLf & "del metodo"

        Dim datavalido As Object = Lr(357, "Valido")
        Dim datanonvalido As Object = Lr(338, "Non valido")
        ' The map is cleared before filling, so reloading the control does not hit duplicate keys
        ' 1 and 2.
        list.Clear()
        list.Add(1, datavalido)
        list.Add(2, datanonvalido)
        ' gr10 column 1 stores the keys 1 and 2 but displays their texts; Calcolo later reads the
        ' key back through Trim.
        gr10.Cols(1).DataMap = list

        Flex_HeaderGriglia(gr11, TextAlignEnum.CenterTop, 80)
        Flex_Body(gr11, TextAlignEnum.RightTop)

        With gr11
            .Item(0, 0) = VERIFICA_RES
            .Item(0, 1) = PROFONDITA_RES
            .Item(0, 2) = PRESSIONELITOSTATICATOTALE_RES
            .Item(0, 3) = PRESSIONEVERTICALEEFFETTIVA_RES
            .Item(0, 4) = COEFFICIENTERIDUTTIVO_RES
            .Item(0, 5) = RESISTENZALIQUEFAZIONE_RES
            .Item(0, 6) = SFORZOTAGLINORMALIZZATO_RES
            .Item(0, 7) = COEFFICIENTESICUREZZA_RES
            .Item(0, 8) = SUSCETTIBILITALIQUEFAZIONE_RES
        End With

        ' Each grid, the text control and VD get their own menu type, all routed to
        ' CommandBars2_Execute.
        gr10.ContextMenuStrip = CreateContextMenu(Tipomenu.Assegnatutti, AddressOf CommandBars2_Execute)
        gr11.ContextMenuStrip = CreateContextMenu(Tipomenu.Griglia, AddressOf CommandBars2_Execute)
        TXTextControl1.ContextMenuStrip = CreateContextMenu(Tipomenu.TextControl, AddressOf CommandBars2_Execute)
        VD.ContextMenuStrip = CreateContextMenu(Tipomenu.Vdraw, AddressOf CommandBars2_Execute)

    End Sub
    ''' <summary>
    ''' Column 1 of grtemp receives the depth and column 2 the chosen column Jcol, row by row, after
    ''' both columns are blanked.
    ''' </summary>
    Public Sub RiempiGrdTempE(ByRef gr As C1FlexGrid, ByRef Jcol As Short)
        '--------------------------------------------------------------------------
        'Riempie la grigla temp con il valore della destra in base alla colonna passata
        '--------------------------------------------------------------------------
        Dim c As Integer
        Dim r1 As CellRange
        'assegna grafico
        grtemp.Rows.Count = gr.Rows.Count
        r1 = New CellRange
        r1 = grtemp.GetCellRange(1, 1, gr.Rows.Count - 1, 2)
        grtemp.SetData(r1, "")
        For c = 1 To gr.Rows.Count - 1
            grtemp(c, 1) = gr(c, 1)
            grtemp(c, 2) = gr(c, Jcol)
        Next c
        gr.Redraw = True
    End Sub
    Private Sub FRM_SEMPL_CORTE_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
    End Sub
    Private Sub gr8_Click()
    End Sub

    Private Sub LbGraFicoStampa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoStampa.Click
        Call GraficoStampa()
    End Sub
    Private Sub LbSalva_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbSalva.Click
        Call TextControlSalva()
    End Sub
    Private Sub LbEsci_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbEsci.Click
        Pict_Esporta.Visible = False
    End Sub
    Private Sub LbGraFicoCopia_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoCopia.Click
        Call Me.graficoCopia()
    End Sub
    Private Sub LbGraFicoEsci_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoEsci.Click
        Pict_Graph.Visible = False
    End Sub
    Private Sub LbGraFicoEsporta_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoEsporta.Click
        Call GraficoSalva()
    End Sub

    Private Sub PushButton1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButton1.Click
        Call Module_Variabili.VerificaInputE("NSPT", False, gr10)

    End Sub

    Private Sub PushButtonGrafico_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonGrafico.Click
        ' Stores the text of Label1 and the index shown in Label42 in shared variables before the
        ' chart is drawn.
        ShortCodeAutore = Label1.Text
        ShortCodeVerifica = Label42.Text
        OpenWindowsOut = True
        Pict_Graph.Visible = True
        ' VD redraw is called with False before Grafico rebuilds the drawing and the zoom "l" is
        ' applied.
        VD.ActiveDocument.Redraw(False)
        Grafico()
        canvasVD.Zoom("l", 0, 0, 0, 0)
        System.Windows.Forms.Application.DoEvents()
        Pict_Graph.BringToFront()
    End Sub
    Private Sub PushButtonReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonReport.Click
        Pict_Esporta.Visible = True
        ' The report panel covers the whole client area, drawing over the grids.
        Pict_Esporta.SetBounds(0, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height)
        System.Windows.Forms.Application.DoEvents()
        TXTextControl1.Text = ""
        OpenWindowsOut = True
        Me.Cursor = Cursors.AppStarting
        ' The theory document is looked up under Report\<Language>\Corte_<Language>.doc next to
        ' the application.
        Dim TeoriaFile As String = My.Application.Info.DirectoryPath & "\Report\" & Trim(Language) & "\Corte_" & Language & ".doc"
        ' Reset on every build, so ReportCorte prints its own title unless the Word file is
        ' appended this time.
        TeoriaInclusa = False
        System.Windows.Forms.Application.DoEvents() 'SISTEMa UN BUG... CARICARE IL DOC 2 VOLTE!
        If FileExists(TeoriaFile) And (ReportOpzioniStampaTeoriaIncludi = opzione.OPZIONEattiva) Then
            If FileExists(TeoriaFile) Then 'Leggi e stampa il file
                TXTextControl1.Append(TeoriaFile, TXTextControl.StreamType.MSWord, CType(8, TXTextControl.AppendSettings))
                TeoriaInclusa = True
            End If
        End If

        ' Scrolls to the top of the page at index Count of the page collection, after any appended
        ' theory text.
        TXTextControl1.ScrollLocation = New Point(TXTextControl1.ScrollLocation.X, TXTextControl1.GetPages.Item(TXTextControl1.GetPages.Count).Bounds.Top)
        System.Windows.Forms.Application.DoEvents()

        'Stampa Dati generali
        If ReportOpzioniStampaDatigeneraliIncludi Then
            DatiGeneraliStampa(TXTextControl1)
            StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        End If
        System.Windows.Forms.Application.DoEvents()
        'Stampa Stratigrafia
        If ReportOpzioniStampaStratigrafiaIncludi Then
            StratigrafiaStampa(TXTextControl1)
            StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        End If
        System.Windows.Forms.Application.DoEvents()

        'ReporMetodi
        ReportCorte(TXTextControl1, gr11)

        StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        ' The index text shown in Label42 closes the report.
        StampaF(TXTextControl1, Label42.Text, False, False, 0, 0)

        Me.Cursor = Cursors.Default
    End Sub
	''' <summary>
	''' Hides the version image and label before each calculation run.
	''' </summary>
	Private Sub PushButtonVerifica_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonVerifica.Click
        Imageversione.Visible = False
        LabelVersione.Visible = False
        Call Calcolo()
	End Sub
    Public Sub ReportCorte(ByRef TXTextControl1 As TXTextControl.TextControl, ByRef gr11 As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim T As String
        Dim nn As Short
        Dim dim1(,) As Single
        ' The method title is printed only when the theory document was not appended in the same
        ' report.
        If Not TeoriaInclusa Then
            T = "Cortè (1985)" & vbCrLf
            StampaF(TXTextControl1, T, True, False, 0, 0)
        End If
        ReDim dim1(2, 2)
        dim1(1, 1) = 8
        dim1(1, 2) = 2
        dim1(2, 1) = 8.2
        dim1(2, 2) = 1
        Manage_TabTx(TXTextControl1, dim1)

        StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)

        ' The cycle count and coefficient A are read back from the labels, so the report shows the
        ' values of the last Calcolo run.
        Numerocicli = ValR(Labelncicli.Text)
        T = Lr(369, "Numero dei cicli equivalenti") & vbTab & Numerocicli & vbCrLf
        StampaF(TXTextControl1, T, False, False, 0, 0)
        CoefficienteA = ValR(Labelcoefficientea.Text)
        T = Lr(370, "Coefficiente A") & vbTab & CoefficienteA & vbCrLf
        StampaF(TXTextControl1, T, False, False, 0, 0)
        StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)

        'tabella riassunto
        nn = Flex_Table_TextControl(gr11, TXTextControl1, ColoreIntestazione1, ReportOpzioniStampaTabelleBordi)

        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub gr10_MouseMove(sender As Object, e As MouseEventArgs) Handles gr10.MouseMove
        gr10.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Column 1 uses a combo editor because of its DataMap. DropDownList limits input to the mapped
    ''' texts and the list is 120 pixels high.
    ''' </summary>
    Private Sub gr10_SetupEditor(sender As Object, e As RowColEventArgs) Handles gr10.SetupEditor

        If e.Col = 1 Then

            ' Grab a reference to the combo box editing control:
            Dim cbo As ComboBox = DirectCast(gr10.Editor, ComboBox)

            cbo.DropDownStyle = ComboBoxStyle.DropDownList
            cbo.IntegralHeight = False
            cbo.DropDownHeight = 120
        End If
    End Sub

    ''' <summary>
    ''' Counts filled rows the same way SISMICA_CARICADATI does, returning 0 when no row has a zero
    ''' depth.
    ''' </summary>
    Public Function Numero_Righe_TotaliE(ByRef grx As C1.Win.C1FlexGrid.C1FlexGrid) As Short
        Dim r1 As Short
        Dim nmr As Short
        For r1 = 1 To grx.Rows.Count - 1
            If ValR(grx.Item(r1, 1)) = 0 Then
                nmr = r1 - 1
                Exit For
            End If
        Next r1
        Numero_Righe_TotaliE = nmr
    End Function
End Class
