' Runs a layer-by-layer liquefaction check and hosts its results, report and graph in one control.
' Grid gr8 holds one row per layer with a validity code (1 valid, 2 not valid). Calcolo copies
' those codes into Strato4, steps through depths below the water table in 0.2 increments, fills
' gr9 with pressures, resistance, shear stress, safety factor and a verdict, then writes a
' potential index to Label39. Two overlay panels, Pict_Esporta for the report text and Pict_Graph
' for the drawing, share the area with the grids. Copy, cut, paste, print, save and zoom act on
' whichever panel is visible, otherwise on gr9, so Calcolo must run before the graph or report
' reads gr9, grtemp and Label39.
#Region "Imports"

Imports System.Math
Imports System.IO
Imports System.Drawing
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Collections.Specialized
Imports C1.Win.C1FlexGrid
Imports LiquiterCore

#End Region
Friend Class FRM_SEMPL_FINN
    Inherits System.Windows.Forms.UserControl

#Region "Dichiarazione Variabili"

    ''' <summary>
    ''' Bound to the drawing control VD by Init in Grafico; graph zoom, copy, export and print
    ''' preview all go through this wrapper.
    ''' </summary>
    Dim canvasVD As New Class_VD
    ''' <summary>
    ''' Maps the stored validity codes to display text for gr8 column 1: key 1 is valid, key 2 is
    ''' not valid. Filled in Load and set as the column DataMap, so the cell holds the number while
    ''' the user sees the text.
    ''' </summary>
    Dim list As New ListDictionary

#End Region

#Region "Proprieta Pubbliche Funzioni"

    ''' <summary>
    ''' Pans the active drawing document directly rather than through canvasVD.
    ''' </summary>
    Public Sub GraficoPan()

        VD.ActiveDocument.CommandAction.Pan()

    End Sub

    Public Sub Pan()

        GraficoPan()

    End Sub

    ''' <summary>
    ''' c is a zoom command such as "+", "-", "E" or "100" from the context menu. It goes to the
    ''' report text when that panel is visible, otherwise to the canvas when the graph is visible;
    ''' in grid view nothing happens.
    ''' </summary>
    Public Sub Zoom(ByRef c As String)
        If (Pict_Esporta.Visible = True) Then

            TextControlZoom(c, TXTextControl1)

        ElseIf (Pict_Graph.Visible = True) Then

            canvasVD.Zoom(c)

        End If
    End Sub

    ''' <summary>
    ''' Hides both overlays so the grids show again, and clears OpenWindowsOut, which the graph and
    ''' report buttons set to True.
    ''' </summary>
    Public Sub Chiudi()
        Pict_Esporta.Visible = False
        Pict_Graph.Visible = False
        Pict_Graph.SendToBack()
        OpenWindowsOut = False
    End Sub

    ''' <summary>
    ''' Resizes gr8 to a header row plus one row per layer and relabels column 0 as "(r) -
    ''' description". For example, 3 layers give 4 rows labelled (1) to (3). The loop bound comes
    ''' from the Strato array, not from the row count.
    ''' </summary>
    Public Sub SincronizzaFlexStrati()

        ' si sincronizza la flexgrid con la struttura dello strato dopo modifiche fatte nel menu strato

        Dim NumeroRighe As Short
        Dim wStrato As String = String.Empty
        Dim wGrill As String = String.Empty
        Dim r As Integer

        ' With no layers, the grid is left untouched.
        If (NstratiGenerale = 0) Then Exit Sub

        NumeroRighe = NstratiGenerale + 1

        gr8.Rows.Count = NumeroRighe

        For r = 1 To UBound(Strato)
            wGrill = "(" & r & ") - " & Strato(r).Descrizione
            gr8.Item(r, 0) = wGrill
        Next

    End Sub

    ''' <summary>
    ''' Loads layer labels and stored validity codes into gr8 without changing its row count. Here
    ''' the label format is "i-description", unlike the one in SincronizzaFlexStrati.
    ''' </summary>
    Public Sub LoadDati()

        Dim i As Short

        For i = 1 To NstratiGenerale
            gr8.Item(i, 0) = i & "-" & Strato(i).Descrizione
            ' A layer with no stored validity defaults to 1, so new layers start as valid.
            If (Strato4(i).Validita.Length = 0) Then
                Strato4(i).Validita = 1
            End If
            ' Parsing to an integer makes the value match a DataMap key, so the cell shows "valid"
            ' or "not valid" text.
            gr8.SetData(i, 1, Int32.Parse(Strato4(i).Validita))
        Next

    End Sub

    Public Sub SalvaDati()

        ' ReDim without Preserve discards any previous codes. The row count is reset first so rows
        ' 1..NstratiGenerale exist before column 1 is read back as strings.
        ReDim Strato4(NstratiGenerale)
        gr8.Rows.Count = NstratiGenerale + 1
        For r0 = 1 To NstratiGenerale
            Strato4(r0).Validita = Convert.ToString(gr8.Item(r0, 1))
        Next

    End Sub

    Public Sub Calcolo()

        ' Any runtime error inside the calculation skips that statement and carries on, so the
        ' grid can end up partly filled.
        On Error Resume Next

        Dim Itf As Single
        Dim z As Single
        Dim RD As Single
        Dim Sicurezza As Single
        Dim StratoI As Short
        Dim r0 As Integer

        ' Clears every data cell below the header so rows from an earlier, deeper run do not
        ' remain.
        Dim c As New CellRange
        With gr9
            c = .GetCellRange(1, 0, .Rows.Count - 1, .Cols.Count - 1)
            .SetData(c, "")
        End With

        CalcolaFinn = True

        ' Rtot is the number of 0.2 steps from the water table to the bottom of the last layer,
        ' capped at depth 20. Example: Qf 15 and water table 2 give (15-2)/0.2 = 65 rows. Qf 30
        ' with water table 2 gives (20-2)/0.2 = 90 rows.
        If Strato(NstratiGenerale).Qf <= 20 Then
            Rtot = (Strato(NstratiGenerale).Qf - Profonditafaldagenerale) / 0.2
        ElseIf Strato(NstratiGenerale).Qf > 20 Then
            Rtot = (20 - Profonditafaldagenerale) / 0.2
        End If

        ' Validity is re-read from gr8 on every run, so unsaved grid edits take part in the
        ' calculation. Preserve keeps entries the grid does not overwrite.
        With gr8
            ReDim Preserve Strato4(NstratiGenerale)
            For r0 = 1 To NstratiGenerale
                Strato4(r0).Validita = Trim(.Item(r0, 1))
            Next
        End With

        Dim Zeta() As Single
        Dim Sigmve() As Single
        Dim GammaSat() As Single

        With gr9

            ' Per-layer thickness (Qf - Qi), unit weight and saturated unit weight, indexed from
            ' 1, are the inputs to CalcPress.
            ReDim Zeta(NstratiGenerale)
            ReDim Sigmve(NstratiGenerale)
            ReDim GammaSat(NstratiGenerale)

            For r0 = 1 To NstratiGenerale
                Zeta(r0) = Strato(r0).Qf - Strato(r0).Qi
                Sigmve(r0) = Strato(r0).Gamma
                GammaSat(r0) = Strato(r0).Gammasaturo
            Next

            ' The foundation load is set up once before the depth loop. The stored stress-state
            ' method value is passed plus one.
            GSPressure.PressureInizializzaSovraccarico(DatiGenerali_FondazioneBase, DatiGenerali_FondazioneLunghezza, DatiGenerali_FondazioneMetodoStatoTensionale + 1, DatiGenerali_FondazionePoisson, DatiGenerali_FondazioneCarico)


            For r0 = 1 To Rtot
                ' Depth of this row is water table plus r0 × 0.2. For example, a water table at
                ' 1.5 with r0 = 3 gives 2.10.
                Profonditastrato = Profonditafaldagenerale + r0 * 0.2

                .Item(r0, 0) = r0
                .Item(r0, 1) = VB6_Format(Profonditastrato, "0.00")
                ' The layer found at this depth supplies the blow count and the validity code used
                ' below.
                StratoI = FindStrato(Profonditastrato)
                ' The depth is read back from the formatted cell, so the value passed on is
                ' rounded to two decimals.
                Itf = ValR(.Item(r0, 1))

                ' Total and effective pressure come back through the shared Pressionetotale and
                ' Pressioneeffettiva variables, then go to columns 2 and 3.
                GSPressure.CalcPress(DatiGenerali_FondazionePoisson, Zeta, Sigmve, GammaSat, NstratiGenerale, Itf, 0, Profonditafaldagenerale, Pressionetotale, Pressioneeffettiva)

                .Item(r0, 2) = VB6_Format(Pressionetotale, "0.000")
                .Item(r0, 3) = VB6_Format(Pressioneeffettiva, "0.000")

                ' Code 1 computes columns 4 to 8. Code 2 only writes the non-susceptible verdict
                ' and leaves columns 4 to 7 blank. Any other code leaves columns 4 to 8 blank.
                If ValR(Strato4(StratoI).Validita) = 1 Then
                    ' With zero effective pressure the method is not called, and resistance, shear
                    ' and safety are written as zero.
                    If Pressioneeffettiva <> 0 Then
                        GSMethodNSPT.FinnMethod(Pressionetotale, Pressioneeffettiva, CShort(Strato(StratoI).Numerocolpi), Accelerazionemax, Magnitudo1, Itf, RD, Resistenza, SforzoTaglio, Sicurezza)

                    Else
                        Resistenza = 0
                        SforzoTaglio = 0
                        Sicurezza = 0
                    End If

                    .Item(r0, 4) = VB6_Format(RD, "0.000")
                    .Item(r0, 5) = VB6_Format(Resistenza, "0.000")
                    .Item(r0, 6) = VB6_Format(SforzoTaglio, "0.000")
                    .Item(r0, 7) = VB6_Format(Sicurezza, "0.00")

                    ' Equality counts as susceptible. With a regulatory factor of 1.25, a safety
                    ' of 1.25 is susceptible and 1.26 is not.
                    If Sicurezza <= FattoreSicurezzaNormativa Then
                        .Item(r0, 8) = TERRENO_SUSCETTIBILE_DI_LIQUEFAZIONE_RES '"Terreno suscettibile di liquefazione"
                    Else
                        .Item(r0, 8) = TERRENO_NON_SUSCETTIBILE_DI_LIQUEFAZIONE_RES '"Terreno non suscettibile di liquefazione"
                    End If
                ElseIf ValR(Strato4(StratoI).Validita) = 2 Then
                    .Item(r0, 8) = TERRENO_NON_SUSCETTIBILE_DI_LIQUEFAZIONE_RES '"Terreno non suscettibile di liquefazione"
                End If
            Next
        End With


        'VERIFICO LA PRESENZA DI LIQUEFACIMENTO DAI 2 mr A QMAX
        z = 2
        StratoI = FindStrato(z)
        ' Copies depth and column 7 (safety factor) into grtemp, which Grafico later draws.
        RiempiGrdTempE(gr9, 7)

        ' A negative Rtot means the water table lies below the depth limit, so no index is
        ' computed and Label39 keeps its previous text.
        If Rtot < 0 Then Exit Sub
        Dim PL() As Single
        Dim PPROF() As Single
        ReDim PL(Rtot)
        ReDim PPROF(Rtot)
        ' Depths and column 5 (resistance) are the inputs to the potential index. Its result
        ' replaces the caption set on Load in Label39.
        For r0 = 1 To Rtot
            PPROF(r0) = Profonditafaldagenerale + r0 * 0.2
            PL(r0) = ValR(gr9.Item(r0, 5))
        Next
        Label39.Text = IndicePotenzialeLiquefazione(PPROF, PL)


    End Sub

    ''' <summary>
    ''' Counts the filled gr9 rows and hands them to FRM_SISMICA as a 1-based string matrix. Columns
    ''' 1 to 3 are copied as is; column 4 is normalized shear × effective pressure (0.15 × 80 gives
    ''' "12.00"); columns 5 and 6 swap gr9 columns 6 and 5; column 7 is the safety factor.
    ''' </summary>
    Public Function SISMICA_CARICADATI()
        Dim r As Short
        Dim iriga As Short = 0
        Dim Nriga_ As Short
        With gr9
            Nriga_ = .Rows.Count - 1

            'conto il n° di righe di pressione effettiva
            For r = 1 To Nriga_
                ' The first row whose depth reads as zero is treated as blank, so the row before
                ' it is the last filled one. If none reads zero, iriga stays 0 and an empty matrix
                ' is sent.
                If ValR(gr9.Item(r, 1)) = 0 Then
                    iriga = r - 1
                    Exit For
                End If
            Next
            Dim temp(iriga, 7) As String
            Dim Lambda As Single

            For r = 1 To iriga
                temp(r, 1) = gr9.Item(r, 1)
                temp(r, 2) = gr9.Item(r, 2)
                temp(r, 3) = gr9.Item(r, 3)
                Lambda = ValR(gr9.Item(r, 6)) * ValR(gr9.Item(r, 3))
                temp(r, 4) = VB6_Format(Lambda, "0.00")
                temp(r, 5) = gr9.Item(r, 6)
                temp(r, 6) = gr9.Item(r, 5)
                temp(r, 7) = gr9.Item(r, 7)
            Next
            FRM_SISMICA.CaricaDati(temp)
        End With

        Return True

    End Function

    ''' <summary>
    ''' Draws from grtemp, which Calcolo fills, so running the graph before a calculation draws
    ''' whatever grtemp holds.
    ''' </summary>
    Private Sub Grafico()

        Fill_Matrix_SE(grtemp, 1, 0, 0, 1, OpzioniGrafici_EtichetteValori)
        canvasVD.Init(VD, True, True)
        Draw_mod(Nothing, canvasVD, "", "")

    End Sub

    ''' <summary>
    ''' Only values strictly between 10 and 200 are applied. For example, "150" changes the zoom,
    ''' while "10" or "200" are ignored.
    ''' </summary>
    Private Sub ComboZoom_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComboZoom.SelectedIndexChanged

        Dim ZoomP As Short

        ZoomP = ValR(ComboZoom.Text)

        If (ZoomP > 10 And ZoomP < 200) Then

            TXTextControl1.ZoomFactor = ZoomP

        End If

    End Sub

    ''' <summary>
    ''' Each context menu item carries its command code in Tag. Codes listed with empty branches do
    ''' nothing. The text-format commands act on the current report selection.
    ''' </summary>
    Private Sub CommandBars2_Execute(ByVal sender As Object, ByVal e As System.EventArgs)

        Select Case CInt(sender.tag)
            Case Command.AssegnaTutti
                Flex_AssegnaTutti(gr8)
            Case Command.Stampa
                Stampa()
            Case Command.taglia
                Taglia()
            Case Command.Copia
                Copia()
            Case Command.incolla
                Incolla()
            Case 132
                'carattere
            Case 133
                'carattere
            Case Command.bold
                TXTextControl1.Selection.Bold = Not TXTextControl1.Selection.Bold
            Case Command.Corsivo
                TXTextControl1.Selection.Italic = Not TXTextControl1.Selection.Italic
            Case Command.AllineaSinistra
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Left
            Case Command.AlliaenaCentro
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Center
            Case Command.AllineaDestra
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right
            Case Command.Chiudi
                Chiudi()
            Case Command.Ingrandisci
                Zoom("+")
            Case Command.Diminusci
                Zoom("-")
            Case Command.Zoomesteso
                Zoom("E")
            Case Command.Pan
                Pan()
            Case Command.Tutto
                Zoom("100")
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

    ''' <summary>
    ''' Saves what is currently shown: the report text, the graph as a bitmap, or else gr9 as a text
    ''' file whose suggested name is Label1's text.
    ''' </summary>
    Public Sub Esporta()
        ' Any error jumps to L0 and the export ends with a message, unless the user cancelled.
        On Error GoTo L0

        If (Pict_Esporta.Visible = True) Then
            TextControlSalva()
        ElseIf (Pict_Graph.Visible = True) Then
            GraficoSalva()
        Else
            Dim Fsave As New SaveFileDialog
            Fsave.FileName = Label1.Text
            Fsave.Filter = "File txt (*.txt)|*.txt"
            Fsave.Title = "Save As"
            Fsave.OverwritePrompt = True
            If Fsave.ShowDialog() <> DialogResult.OK Then Exit Sub

            If (Fsave.FileName.Length > 0) Then
                Flex_salvaE(gr9, Fsave.FileName)
            End If
        End If
        Exit Sub

L0:

        If Err.Number = 2 Then Return 'utente ha premuto annulla
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
    End Sub

    ''' <summary>
    ''' In grid view it prints rows and columns from 1, so the header row and the row-number column
    ''' 0 are left out.
    ''' </summary>
    Public Sub Stampa()

        If (Pict_Esporta.Visible = True) Then
            TextControlPrint()
        ElseIf (Pict_Graph.Visible = True) Then
            'grafico stampa
            GraficoStampa()
        Else
            Flex_PrintSelectionE(gr9, 1, 1, gr9.Rows.Count - 1, gr9.Cols.Count - 1)
        End If

    End Sub

    Public Sub Copia()

        If (Pict_Esporta.Visible = True) Then
            TextControlCopy()
        ElseIf (Pict_Graph.Visible = True) Then
            graficoCopia()
        Else
            Flex_Copia_Incolla_Seleziona(gr9, OPERAZIONEFLEX.FLxCOPIA, True)
        End If

    End Sub

    ''' <summary>
    ''' On the graph, cut only copies the drawing; the drawing itself is not removed.
    ''' </summary>
    Public Sub Taglia()

        If (Pict_Esporta.Visible = True) Then
            TextControlCut()
        ElseIf (Pict_Graph.Visible = True) Then
            GraficoTaglia()
        Else

            Flex_Copia_Incolla_Seleziona(gr9, OPERAZIONEFLEX.FLxtaglia, True)

        End If
    End Sub

    Public Sub Incolla()

        If (Pict_Esporta.Visible = True) Then
            TextControlPaste()
        ElseIf (Pict_Graph.Visible = True) Then
            GraficoPaste()
        Else
            Flex_Copia_Incolla_Seleziona(gr9, OPERAZIONEFLEX.flxINCOLLA, True)
        End If

    End Sub

#End Region

#Region "Grafico Chiamate a funzioni"

    ''' <summary>
    ''' The dialog result is not checked; a cancel is detected by the empty file name instead.
    ''' Errors are suppressed and only an export failure is shown.
    ''' </summary>
    Public Sub GraficoSalva()

        On Error Resume Next

        Dim dlg As New SaveFileDialog

        With dlg

            .Filter = "Bitmap (*.BMP)|*.bmp"
            .ShowDialog()

        End With

        ' Lets pending window messages run after the dialog closes and before the export starts.
        Application.DoEvents()

        If Len(dlg.FileName) = 0 Then Exit Sub

        If Err.Number Then Exit Sub

        canvasVD.ExportImage(dlg.FileName)
        If Err.Number <> 0 Then MsgBox(Err.Description)
        dlg = Nothing

    End Sub

    Public Sub graficoCopia()

        ' The clipboard is emptied first so only the drawing copied next is on it.
        My.Computer.Clipboard.Clear()
        canvasVD.Copy()

    End Sub

    Public Sub GraficoTaglia()

        ' copia negli appunti
        canvasVD.Copy()

    End Sub

    ''' <summary>
    ''' Pasting into the graph does nothing.
    ''' </summary>
    Public Sub GraficoPaste()

    End Sub

    Public Sub GraficoStampa()

        canvasVD.PrintPreview()

    End Sub

#End Region

#Region "Relazione Chiamate a funzioni"

    Public Sub TextControlSalva()

        ' Save errors, including a cancelled dialog, are ignored.
        On Error Resume Next

        TXTextControl1.Save()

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

    Public Sub TextControlPrint()

        TXTextControl1.Print("")

    End Sub

#End Region

#Region "ZAZIP"

    ''' <summary>
    ''' Exports only while the graph is visible; otherwise the call does nothing.
    ''' </summary>
    Public Sub GraphicExport()

        If (Pict_Graph.Visible = True) Then
            canvasVD.ExportGraphic()
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Localizes captions through Lr (id plus default text), docks the panels and grids, and sets
    ''' up the layout. Grid headers, the validity DataMap and context menus are also set here, and
    ''' every menu routes to CommandBars2_Execute.
    ''' </summary>
    Public Sub FRM_SEMPL_FINN_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load

        Dim valide, nonvalido As String

        'informazioni in basso lasciando uno spazio all'inizio
        Dim spazio As String = " "
        Dim wInfo As String = spazio & Lr(334, "Dati richiesti") & ": " & Lr(352, "NSPT")

        Pict_Graph.Dock = DockStyle.Fill
        Pict_Esporta.Dock = DockStyle.Fill
        TXTextControl1.Dock = DockStyle.Fill
        TableLayoutPanel1.Dock = DockStyle.Fill

        ' The graph panel starts behind the others; the graph button brings it to the front.
        Pict_Graph.SendToBack()

        VD.Dock = DockStyle.Fill


        LabelInfo_panel.Text = Lr(192, "Il metodo di Finn è valido per sabbie pulite, sabbie limose e limi.") & wInfo


        PushButton1.Text = Lr(142, "Controllo dati")
        PushButtonVerifica.Text = Lr(143, "Calcola")
        PushButtonGrafico.Text = Lr(144, "Grafico")
        PushButtonReport.Text = Lr(145, "Report")
        Label39.Text = Lr(147, "Potenziale liquefazione")

        Imageversione.Visible = False
        LabelVersione.Visible = False

        gr8.Dock = DockStyle.Fill
        gr9.Dock = DockStyle.Fill

        ' Every layout row is made fixed-height first. Row 0 then fits the info label font plus 10
        ' pixels, row 2 matches Panel1, and row 1 becomes a percentage row so the grids take the
        ' remaining space.
        For Each rw As RowStyle In TableLayoutPanel1.RowStyles
            rw.SizeType = SizeType.Absolute
        Next

        LabelInfo_panel.Height = LabelInfo_panel.Font.Height + 10
        TableLayoutPanel1.RowStyles(0).Height = LabelInfo_panel.Font.Height + 10
        TableLayoutPanel1.RowStyles(2).Height = Panel1.Height

        TableLayoutPanel1.RowStyles(1).SizeType = SizeType.Percent

        TableLayoutPanel1.Dock = DockStyle.Fill

        Flex_HeaderGriglia(gr8)
        Flex_Body(gr8)
        With gr8
            .Item(0, 0) = Lr(284, "Strato") & vbNewLine & "Nr."
            .Item(0, 1) = Lr(321, "Validità")
            valide = Lr(357, "Valido")
            nonvalido = Lr(338, "Non valido")

            list.Clear()
            list.Add(1, valide)
            list.Add(2, nonvalido)

            .Cols(1).DataMap = list

        End With

        Flex_HeaderGriglia(gr9)
        Flex_Body(gr9)
        With gr9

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

        gr8.ContextMenuStrip = CreateContextMenu(Tipomenu.Assegnatutti, AddressOf CommandBars2_Execute)
        gr9.ContextMenuStrip = CreateContextMenu(Tipomenu.Griglia, AddressOf CommandBars2_Execute)
        TXTextControl1.ContextMenuStrip = CreateContextMenu(Tipomenu.TextControl, AddressOf CommandBars2_Execute)
        VD.ContextMenuStrip = CreateContextMenu(Tipomenu.Vdraw, AddressOf CommandBars2_Execute)

    End Sub

    ''' <summary>
    ''' Copies column 1 (depth) and column Jcol of gr into grtemp columns 1 and 2, row for row,
    ''' after giving grtemp the same row count. With Jcol = 7 that is safety factor against depth.
    ''' </summary>
    Public Sub RiempiGrdTempE(ByRef gr As C1.Win.C1FlexGrid.C1FlexGrid, ByRef Jcol As Short)

        Dim I As Integer
        Dim t As CellRange

        t = New CellRange

        grtemp.Rows.Count = gr.Rows.Count

        t = grtemp.GetCellRange(1, 1, gr.Rows.Count - 1, 2)
        grtemp.SetData(t, "")

        For I = 1 To gr.Rows.Count - 1
            grtemp.Item(I, 1) = gr.Item(I, 1)
            grtemp.Item(I, 2) = gr.Item(I, Jcol)
        Next

        gr.Redraw = True

    End Sub

    Private Sub LbGraFicoStampa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoStampa.Click

        GraficoStampa()

    End Sub

    Private Sub LbSalva_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbSalva.Click
        TextControlSalva()
    End Sub

    Private Sub LbEsci_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbEsci.Click
        Pict_Esporta.Visible = False
    End Sub

    Private Sub LbGraFicoCopia_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoCopia.Click

        graficoCopia()

    End Sub

    Private Sub LbGraFicoEsci_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoEsci.Click

        Pict_Graph.Visible = False

    End Sub

    Private Sub LbGraFicoEsporta_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoEsporta.Click

        GraficoSalva()

    End Sub

    Private Sub PushButton1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButton1.Click

        ' Runs the shared input check on gr8 for the NSPT data this method needs.
        VerificaInputE("NSPT", False, gr8)

    End Sub

    Private Sub PushButtonGrafico_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonGrafico.Click

        OpenWindowsOut = True

        ' Author code and potential index text are stored in shared variables before the drawing
        ' is built.
        ShortCodeAutore = Label1.Text
        ShortCodeVerifica = Label39.Text

        Pict_Graph.Visible = True

        VD.ActiveDocument.Redraw(False)

        Grafico()

        ' The drawing is built first, then zoomed; DoEvents lets it paint before the panel is
        ' brought forward.
        canvasVD.Zoom("l")

        Application.DoEvents()

        Pict_Graph.BringToFront()

    End Sub

    ''' <summary>
    ''' Rebuilds the report from empty text each time. Its optional parts follow the report options:
    ''' theory document, general data and stratigraphy. The gr9 table and the potential index text
    ''' are always added.
    ''' </summary>
    Private Sub PushButtonReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonReport.Click

        Pict_Esporta.Visible = True

        Pict_Esporta.SetBounds(0, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height)

        Application.DoEvents()

        OpenWindowsOut = True

        Cursor = Cursors.AppStarting
        TXTextControl1.Text = ""

        ' === Stampare la teoria ===
        Dim rtfPath As String = My.Application.Info.DirectoryPath & "\" & "Report" & "\" & Trim(Language) & "\" & "Finn" & "_" & Language & ".doc"
        TeoriaInclusa = False
        If (FileExists(rtfPath) And ReportOpzioniStampaTeoriaIncludi = 1) Then
            If FileExists(rtfPath) Then
                TXTextControl1.Append(rtfPath, TXTextControl.StreamType.MSWord, TXTextControl.AppendSettings.MatchDestination)
                ' TeoriaInclusa records whether the theory document was actually appended.
                TeoriaInclusa = True
            End If
        End If


        ' forza la fine del documento (si potrebbe evitare)
        TXTextControl1.ScrollLocation = New Point(TXTextControl1.ScrollLocation.X, TXTextControl1.GetPages()(TXTextControl1.GetPages.Count).Bounds.Top)

        If ReportOpzioniStampaDatigeneraliIncludi Then
            DatiGeneraliStampa(TXTextControl1)
            StampaF(TXTextControl1, vbCrLf)
        End If
        If ReportOpzioniStampaStratigrafiaIncludi Then
            StratigrafiaStampa(TXTextControl1)
            StampaF(TXTextControl1, vbCrLf)
        End If

        ReportFinn(TXTextControl1, gr9)

        StampaF(TXTextControl1, vbCrLf)
        StampaF(TXTextControl1, Label39.Text)

        Cursor = Cursors.Default

    End Sub

    Private Sub PushButtonVerifica_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonVerifica.Click
        Imageversione.Visible = False
        LabelVersione.Visible = False
        Calcolo()
    End Sub

    ''' <summary>
    ''' Writes the method heading and a blank line, then converts gr9 into a table using the header
    ''' colour and border option. Both parameters are ByRef and reuse the names of the control's own
    ''' members.
    ''' </summary>
    Public Sub ReportFinn(ByRef TXTextControl1 As TXTextControl.TextControl, ByRef gr9 As C1.Win.C1FlexGrid.C1FlexGrid)


        Dim tabID As Object

        StampaF(TXTextControl1, "Finn (1985)" & vbCrLf, True)
        StampaF(TXTextControl1, vbCrLf)
        tabID = Flex_Table_TextControl(gr9, TXTextControl1, ColoreIntestazione1, ReportOpzioniStampaTabelleBordi)

        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Counts rows before the first one whose depth reads as zero, the same rule as
    ''' SISMICA_CARICADATI. If no such row exists the function returns its default 0.
    ''' </summary>
    Public Function Numero_Righe_TotaliE(ByRef grx As C1.Win.C1FlexGrid.C1FlexGrid) As Short
        Dim r As Short
        With grx
            For r = 1 To .Rows.Count - 1
                If ValR(.Item(r, 1)) = 0 Then
                    Numero_Righe_TotaliE = r - 1
                    Exit For
                End If
            Next
        End With
    End Function

    Public Sub ResetPopupMenu()
    End Sub

    Private Sub gr8_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gr8.MouseMove
        ' si forza la freccia normale (a parte quella di ridimensionamento che cambia automaticamente)
        gr8.Cursor = Cursors.Arrow
    End Sub

    Private Sub gr8_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gr8.MouseUp
        ' si ripristina il menu' di defailt
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            ResetPopupMenu()
        End If
    End Sub

    Private Sub TXTextControl1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TXTextControl1.MouseUp

    End Sub

    ''' <summary>
    ''' Only the validity column gets a drop-down editor. DropDownList limits input to the DataMap
    ''' entries, and the list is shown at a fixed 120-pixel height.
    ''' </summary>
    Private Sub gr8_SetupEditor(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gr8.SetupEditor
        With gr8
            If e.Col <> 1 Then Exit Sub
            With CType(.Editor, ComboBox)
                .DropDownStyle = ComboBoxStyle.DropDownList
                .IntegralHeight = False
                .DropDownHeight = 120
            End With
        End With
    End Sub
End Class
