''' <summary>
''' Runs a depth-by-depth liquefaction check from shear-wave velocity and shows it as grids, a chart
''' and a report. Per-layer soil inputs are edited in gr16 and copied into the shared Strato8 array.
''' Calcolo then steps below the water table in 0.2 increments, computes pressures and calls
''' GSMethodVs.EC8_VS for each point, and fills result grid gr17. It copies depth and column 9 into
''' grtemp for the chart and writes an index to Label47. The overlay panels Pict_Esporta (report
''' text control) and Pict_Graph (drawing) decide what print, copy, cut, paste, zoom and export act
''' on; when neither is visible these act on gr17. Context-menu commands all arrive through
''' CommandBars2_Execute.
''' </summary>
Friend Class FRM_SEMPL_EC8VS

    Inherits System.Windows.Forms.UserControl
    ''' <summary>
    ''' Copied from DatiGenerali_AccelerazioneBedRock at the start of each Calcolo and passed to
    ''' every EC8_VS call.
    ''' </summary>
    Private AccelerazionemaxBedRock As Single
    ''' <summary>
    ''' Drawing wrapper around the VD control: Grafico initialises it, and the zoom, copy, export
    ''' and print routines use it.
    ''' </summary>
    Private canvasVD As New Class_VD
    Private list3 As New System.Collections.Specialized.ListDictionary
    ''' <summary>
    ''' Maps soil-type codes 1–5 to the labels A–E and serves as the DataMap of gr16 column 4, so
    ''' the cell keeps the integer while showing the letter.
    ''' </summary>
    Private list4 As New System.Collections.Specialized.ListDictionary
    ''' <summary>
    ''' DataMap for gr16 column 5: code 1 shows as valid and code 2 as not valid.
    ''' </summary>
    Private list5 As New System.Collections.Specialized.ListDictionary
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' InitializeComponent must run before any control is touched.
        MyBase.New()

        'Questa chiamata è richiesta da Progettazione Windows Form.
        InitializeComponent()

        'Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent

    End Sub

    Sub GraficoPan()
        ' Starts an interactive pan on the active drawing document.
        VD.ActiveDocument.CommandAction.Pan()
    End Sub
    Sub Pan()
        GraficoPan()
    End Sub
    ''' <summary>
    ''' The report panel is tested first, so if both panels are visible the text control gets the
    ''' zoom. Codes used here are "+", "-", "E", "100" and "l". Nothing happens when neither panel
    ''' is visible.
    ''' </summary>
    Sub Zoom(ByRef c As String)
        If Me.Pict_Esporta.Visible = True Then
            TextControlZoom(c, TXTextControl1)
        ElseIf Me.Pict_Graph.Visible = True Then
            canvasVD.Zoom(c, 0, 0, 0, 0)
        End If
    End Sub

    Private Sub canvas_MouseMove(ByRef Button As Short, ByRef Shift As Short, ByRef x As Single, ByRef y As Single)
    End Sub
    Sub Chiudi()
        ' Hiding both overlays brings the grids back into view. OpenWindowsOut goes back to False,
        ' undoing what the chart and report buttons set.
        Me.Pict_Esporta.Visible = False
        Me.Pict_Graph.Visible = False
        Me.Pict_Graph.SendToBack()
        OpenWindowsOut = False
    End Sub
    ''' <summary>
    ''' Sizes gr16 to one header row plus one row per layer and writes "(K) - description" labels in
    ''' column 0. For example, 3 layers give Rows.Count = 4.
    ''' </summary>
    Sub SincronizzaFlexStrati()
        Dim aa As Short
        Dim c, DescrizioneTS As String
        DescrizioneTS = String.Empty
        c = String.Empty
        ' With zero layers the grid is left untouched.
        If NstratiGenerale = 0 Then Exit Sub
        aa = NstratiGenerale + 1
        gr16.Rows.Count = aa
        For K As Integer = 1 To UBound(Strato)
            c = "(" & K & ")" & " - " & Strato(K).Descrizione
            gr16(K, 0) = c
        Next
    End Sub
    ''' <summary>
    ''' Fills gr16 from Strato8, using rows 1..NstratiGenerale that match layer indexes.
    ''' </summary>
    Sub LoadDati()
        Dim r0 As Short
        For r0 = 1 To NstratiGenerale
            gr16(r0, 0) = r0 & "-" & Strato(r0).Descrizione
            gr16(r0, 1) = Strato8(r0).Frazionelimosa
            gr16(r0, 2) = Strato8(r0).Frazioneargillosa
            gr16(r0, 3) = Strato8(r0).IP
            ' A blank soil-type or validity code is defaulted to 1 and written back into Strato8,
            ' so Integer.Parse below never sees an empty string.
            If Strato8(r0).TipoSuolo.Length = 0 Then Strato8(r0).TipoSuolo = 1
            If Strato8(r0).Validita.Length = 0 Then Strato8(r0).Validita = 1
            ' An integer, not text, is stored so the column DataMaps (list4, list5) can show the
            ' matching label.
            gr16.SetData(r0, 4, Integer.Parse(Strato8(r0).TipoSuolo))
            gr16.SetData(r0, 5, Integer.Parse(Strato8(r0).Validita))
        Next
    End Sub
    Sub SalvaDati()
        ' ReDim without Preserve throws away all earlier Strato8 entries. The array is rebuilt
        ' from the grid alone, and index 0 is left unused.
        ReDim Strato8(NstratiGenerale)
        ' The grid is resized first so every row index read in the loop exists.
        gr16.Rows.Count = NstratiGenerale + 1
        For r0 = 1 To NstratiGenerale
            Strato8(r0).Frazionelimosa = ValR(gr16(r0, 1))
            Strato8(r0).Frazioneargillosa = ValR(gr16(r0, 2))
            Strato8(r0).IP = Convert.ToString(gr16(r0, 3))
            Strato8(r0).TipoSuolo = Convert.ToString(gr16(r0, 4))
            Strato8(r0).Validita = Convert.ToString(gr16(r0, 5))
        Next

    End Sub
    ''' <summary>
    ''' Passes the result rows to FRM_SISMICA. The row count is the row before the first zero depth,
    ''' and it is the last grid row if no such row exists. Column 4 is column 8 times column 3; for example, 0.25
    ''' × 80.000 gives 20.00. The function always returns True.
    ''' </summary>
    Function SISMICA_CARICADATI()
        Dim K, a18 As Short
        Dim Sismica_TipoSuoloC As Single
        Dim m(,) As String
        ' Default when no zero-depth row is found: every grid row after the header is passed on.
        a18 = gr17.Rows.Count - 1
        With gr17
            For K = 1 To .Rows.Count - 1
                ' Unlike Numero_Righe_TotaliE, which falls back to 0, this scan keeps the last-row
                ' default when no zero depth appears.
                If ValR(gr17(K, 1)) = 0 Then
                    a18 = K - 1
                    Exit For
                End If
            Next
        End With
        ' m is sized (a18 + 1) × 8, so row 0 and column 0 stay empty and indexes match the 1-based
        ' grid rows.
        ReDim m(a18, 7)
        For K = 1 To a18
            m(K, 1) = gr17(K, 1)
            m(K, 2) = gr17(K, 2)
            m(K, 3) = gr17(K, 3)
            Sismica_TipoSuoloC = ValR(gr17(K, 8)) * ValR(gr17(K, 3))
            m(K, 4) = VB6_Format(Sismica_TipoSuoloC, "0.00", "")
            ' Columns are reordered for the receiving form: grid column 8 goes to m column 5,
            ' column 7 to 6 and column 9 to 7.
            m(K, 5) = gr17(K, 8)
            m(K, 6) = gr17(K, 7)
            m(K, 7) = gr17(K, 9)
        Next
        FRM_SISMICA.CaricaDati(m)
        Return True
    End Function
    Sub Calcolo()
        ' Any failing statement is skipped and the next one runs. A bad row therefore leaves a
        ' partly filled grid instead of stopping the calculation.
        On Error Resume Next
        CalcolaEC8Vs = True
        AccelerazionemaxBedRock = DatiGenerali_AccelerazioneBedRock
        Dim r, profcent As Short
        Dim Profondita_ As Single
        Dim TipoSuoloTer As Object
        Dim msfs As Single
        Dim Densita() As Single
        Dim Profondita() As Single
        Dim Gammasat() As Single
        Dim Tipostrato3 As Object
        Dim i2 As String
        Dim Probabilita As Single
        Dim VelonormalmentVs1c As Single
        Dim co2 As Single
        Dim ProfonditaFalda() As Single
        Dim FattoreSicurezza() As Single
        With gr17
            LabelMSF3.Text = ""
            ' Clears every data cell of gr17, column 0 included, so rows from an earlier longer
            ' run do not linger. The zero-depth scans in SISMICA_CARICADATI and
            ' Numero_Righe_TotaliE depend on this.
            Dim Intervallo As C1.Win.C1FlexGrid.CellRange = .GetCellRange(1, 0, .Rows.Count - 1, .Cols.Count - 1)
            .SetData(Intervallo, "")
        End With
        ' Rtot is the number of 0.2 steps from the water table to the bottom of the last layer,
        ' capped at depth 20. For example, Qf = 15 and water at 3 give (15 − 3) / 0.2 = 60 points;
        ' Qf = 25 gives (20 − 3) / 0.2 = 85.
        If Strato(NstratiGenerale).Qf <= 20 Then
            Rtot = (Strato(NstratiGenerale).Qf - Profonditafaldagenerale) / 0.2
        ElseIf Strato(NstratiGenerale).Qf > 20 Then
            Rtot = (20 - Profonditafaldagenerale) / 0.2
        End If
        With gr16
            ' Preserve keeps any existing entries, but each layer is overwritten from gr16, so the
            ' grid is the source of truth for the run. Codes are trimmed before they are stored.
            ReDim Preserve Strato8(NstratiGenerale)
            For r = 1 To NstratiGenerale
                Strato8(r).Frazionelimosa = ValR(gr16(r, 1))
                Strato8(r).Frazioneargillosa = ValR(gr16(r, 2))
                Strato8(r).IP = Trim(gr16(r, 3))
                Strato8(r).TipoSuolo = Trim(gr16(r, 4))
                Strato8(r).Validita = Trim(gr16(r, 5))
            Next
        End With

        ' Per-layer thickness (Qf − Qi), unit weight and saturated unit weight are handed to
        ' CalcPress for every depth point. Index 0 is unused.
        ReDim Profondita(NstratiGenerale)
        ReDim Densita(NstratiGenerale)
        ReDim Gammasat(NstratiGenerale)
        For r = 1 To NstratiGenerale
            Profondita(r) = Strato(r).Qf - Strato(r).Qi
            Densita(r) = Strato(r).Gamma
            Gammasat(r) = Strato(r).Gammasaturo
        Next
        ' Foundation width, length, stress-method option (shifted by one), Poisson ratio and load
        ' are passed once, before the depth loop.
        GSPressure.PressureInizializzaSovraccarico(DatiGenerali_FondazioneBase, DatiGenerali_FondazioneLunghezza, DatiGenerali_FondazioneMetodoStatoTensionale + 1, DatiGenerali_FondazionePoisson, DatiGenerali_FondazioneCarico)

        Tipostrato3 = ""
        i2 = ""
        Probabilita = 0
        ' The magnitude scaling factor is computed once. It is shown in LabelMSF3 and reused for
        ' every depth point.
        msfs = GSMSF.MSFCalcolo(Magnitudo1, OpzAnalisi_MSFAssegnato, OpzAnalisi_MSFAssegnato_Valore, OpzAnalisi_MSFSelezionaMetodoAuto, OpzAnalisi_MSFIdriss, OpzAnalisi_MSFBoulanger, OpzAnalisi_MSFAndruss, LiquiterCore.MSFMETODI.MSF_ANDRUSS1997)
        LabelMSF3.Text = VB6_Format(msfs, "0.00", "")
        With gr17
            For r = 1 To Rtot
                ' The first point is 0.2 below the water table. For example, water at 3.00 and r =
                ' 1 give 3.20.
                Profonditastrato = Profonditafaldagenerale + (r * 0.2)
                gr17(r, 0) = r
                gr17(r, 1) = VB6_Format(Profonditastrato, "0.00", "")
                ' Index of the layer containing this depth; it selects the Strato and Strato8
                ' entries used below.
                profcent = FindStrato(Profonditastrato)
                ' Reread from the formatted cell, so pressures use the depth rounded to two
                ' decimals.
                Profondita_ = ValR(gr17(r, 1))
                ' Results come back through the shared Pressionetotale and Pressioneeffettiva.
                GSPressure.CalcPress(DatiGenerali_FondazionePoisson, Profondita, Densita, Gammasat, NstratiGenerale, Profondita_, 0, CSng(Profonditafaldagenerale), Pressionetotale, Pressioneeffettiva, 0)
                gr17(r, 2) = VB6_Format(Pressionetotale, "0.000", "")
                gr17(r, 3) = VB6_Format(Pressioneeffettiva, "0.000", "")
                ' Validity 1 runs the method and validity 2 marks the point as not susceptible.
                ' Any other value leaves only depth and pressures in the row.
                If ValR(Strato8(profcent).Validita) = 1 Then
                    ' Only the first character of the code is mapped. Tipostrato3 is declared
                    ' outside the loop and Select has no Else, so a code outside 1–5 reuses the
                    ' letter from the previous point, or "" on the first.
                    TipoSuoloTer = Mid(Strato8(profcent).TipoSuolo, 1, 1)
                    Select Case TipoSuoloTer
                        Case 1 : Tipostrato3 = "A"
                        Case 2 : Tipostrato3 = "B"
                        Case 3 : Tipostrato3 = "C"
                        Case 4 : Tipostrato3 = "D"
                        Case 5 : Tipostrato3 = "E"
                    End Select

                    ' With zero effective stress the method is not called and shear, resistance
                    ' and probability are zeroed. Vs1, VelonormalmentVs1c, Coefficienteriduttivo,
                    ' co2 and i2 are not reset, so they keep the values of the last computed
                    ' point.
                    If Pressioneeffettiva <> 0 Then
                        GSMethodVs.EC8_VS(Pressionetotale, Pressioneeffettiva, Strato8(profcent).Frazionelimosa, Strato8(profcent).Frazioneargillosa, Strato(profcent).VelocitaVs, Profonditastrato, Accelerazionemax, FattoreSicurezzaNormativa, AccelerazionemaxBedRock, Strato8(profcent).IP, Magnitudo1, Tipostrato3, Coefficienteriduttivo, msfs, i2, Vs1, SforzoTaglio, Resistenza, Probabilita, co2, VelonormalmentVs1c)
                    Else
                        SforzoTaglio = 0
                        Resistenza = 0
                        Probabilita = 0

                    End If
                    Resource_Bind(i2, "")
                    gr17(r, 4) = VB6_Format(Vs1, "0.000", "")
                    gr17(r, 5) = VB6_Format(VelonormalmentVs1c, "0.000", "")
                    gr17(r, 6) = VB6_Format(Coefficienteriduttivo, "0.000", "")
                    gr17(r, 7) = VB6_Format(Resistenza, "0.000", "")
                    gr17(r, 8) = VB6_Format(SforzoTaglio, "0.000", "")
                    ' Column 9 is the value later copied to the chart (RiempiGrdTempE) and read
                    ' into FattoreSicurezza for the index.
                    gr17(r, 9) = VB6_Format(Probabilita, "0.00", "")
                    gr17(r, 10) = i2
                    ' Column 11 is written only for positive co2; otherwise it stays blank from
                    ' the clearing above.
                    If co2 > 0 Then gr17(r, 11) = VB6_Format(co2, "0.000", "")
                ElseIf ValR(Strato8(profcent).Validita) = 2 Then
                    ' Rows with validity 2 get only the susceptibility text and a zero in column
                    ' 11.
                    gr17(r, 10) = TERRENO_NON_SUSCETTIBILE_DI_LIQUEFAZIONE_RES
                    gr17(r, 11) = VB6_Format(0, "0.000", "")
                End If
            Next
        End With
        Dim col As Single = 2
        profcent = FindStrato(col)
        ' Copies depth (column 1) and column 9 into grtemp, which Grafico plots.
        RiempiGrdTempE(gr17, 9)
        ' A negative Rtot (water table below the depth cap) skips the index; the depth loop above
        ' ran zero times.
        If Rtot < 0 Then Exit Sub
        ReDim FattoreSicurezza(Rtot)
        ReDim ProfonditaFalda(Rtot)
        ' Depths are recomputed from the step formula rather than read back from the grid, paired
        ' with column 9 of each row. Index 0 of both arrays is unused.
        For r = 1 To Rtot
            ProfonditaFalda(r) = Profonditafaldagenerale + (r * 0.2)
            FattoreSicurezza(r) = ValR(gr17(r, 9))
        Next

        Label47.Text = IndicePotenzialeLiquefazione(ProfonditaFalda, FattoreSicurezza)

    End Sub
    Private Sub Grafico()
        ' grtemp must already hold the data from Calcolo's RiempiGrdTempE; otherwise the chart
        ' shows whatever grtemp last held.
        Fill_Matrix_SE(grtemp, 1, 1, 0, 0, OpzioniGrafici_EtichetteValori)
        ' The canvas is reinitialised on every draw before Draw_mod renders into it.
        Call canvasVD.Init(VD, True, True)
        Call Draw_mod(Nothing, canvasVD, "", "")
    End Sub
    '
    Private Sub ComboZoom_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComboZoom.SelectedIndexChanged
        Dim a As Short = ValR(Me.ComboZoom.Text)
        ' Only values strictly between 10 and 200 are applied. For example, 150 sets the zoom
        ' while 10, 200 or 250 are ignored.
        If (10 < a And a < 200) Then

            Me.TXTextControl1.ZoomFactor = a
        End If
    End Sub

    Private Sub CommandBars2_Execute(ByVal sender As Object, ByVal e As EventArgs)
        ' The command id is read late-bound from the sender's Tag, so every menu item wired here
        ' must carry an Integer-convertible tag.
        Dim Command As Integer = sender.tag
        Dim c As String

        ' Cases with no statement are accepted but do nothing.
        Select Case Command
            Case ControlType.VerificaTuttoInputClick : Flex_AssegnaTutti(gr16)
            Case ControlType.StampaClick : Stampa()
            Case ControlType.TaglioClick : Taglia()
            Case ControlType.CopiaClick : Copia()
            Case ControlType.IncollaClick : Incolla()
            Case ControlType.AnnullaNewClick
            Case ControlType.InserisciNewClick
            ' The toggle follows the current state of the selection.
            Case ControlType.Grassetto : Me.TXTextControl1.Selection.Bold = Not Me.TXTextControl1.Selection.Bold
            Case ControlType.Corsivo : Me.TXTextControl1.Selection.Italic = Not Me.TXTextControl1.Selection.Italic
            Case ControlType.Allinea_Sinistra : Me.TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Left
            Case ControlType.Allinea_destra : Me.TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right
            Case ControlType.Allinea_Centro : Me.TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Center
            Case ControlType.Close : Call Chiudi()
            ' Zoom codes: "+" in, "-" out, "E" extents, "100" actual size.
            Case ControlType.Zoomin : c = "+" : Zoom(c)
            Case ControlType.Zoomout : c = "-" : Zoom(c)
            Case ControlType.ZoomEstensione : c = "E" : Zoom(c)
            Case ControlType.Pan_ : Pan()
            Case ControlType.Zoom_ : c = "100" : Zoom(c)
            Case ControlType.Posiziona_Secondo_Centro
            Case ControlType.GraficoFullScreen
            Case ControlType.Grafico_Copia_Incolla
            Case ControlType.Grafico_Salva
            Case ControlType.Grafico_Stampa
            Case ControlType.TuttiStrati
            Case ControlType.TuttaProfondita
            Case ControlType.Distribuzione_Campioni_Medio
            Case ControlType.Distribuzione_Campioni_Rigido
            Case ControlType.Distribuzione_Campioni_Soffice
        End Select

    End Sub


    ''' <summary>
    ''' The visible panel picks the target: report to TX save, chart to image, otherwise the result
    ''' grid to a text file. Any error ends the export; errors other than number 2 are shown.
    ''' </summary>
    Sub Esporta()
        On Error GoTo err_

        If Me.Pict_Esporta.Visible = True Then
            Call TextControlSalva()
        ElseIf Me.Pict_Graph.Visible = True Then
            Call GraficoSalva()
        Else
            Dim dlgSave As New SaveFileDialog
            dlgSave.FileName = Me.Label1.Text
            dlgSave.Filter = "File txt (*.txt)|*.txt"
            dlgSave.OverwritePrompt = True
            ' Cancelling the dialog exits without writing a file.
            If dlgSave.ShowDialog() <> DialogResult.OK Then Exit Sub

            If dlgSave.FileName.Length > 0 Then

                Call Flex_salvaE(Me.gr17, dlgSave.FileName)
            End If
        End If

        Exit Sub
err_:
        ' Error number 2 ends the export silently; any other error is shown in a message box.
        If Err.Number = 2 Then
            Exit Sub
        Else
            MsgBox(Err.Description)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same three-way routing as Esporta. For the grid, the bounds start at row 1, column
    ''' 1, leaving out the header row and column 0.
    ''' </summary>
    Sub Stampa()
        If Me.Pict_Esporta.Visible = True Then
            Call TextControlPrint()
        ElseIf Me.Pict_Graph.Visible = True Then
            Call GraficoStampa()
        Else
            Call Flex_PrintSelectionE(Me.gr17, 1, 1, Me.gr17.Rows.Count - 1, Me.gr17.Cols.Count - 1)
        End If
    End Sub
    ''' <summary>
    ''' Routes copy to the text control, the drawing or the selected gr17 cells, whichever is in
    ''' front.
    ''' </summary>
    Sub Copia()
        If Me.Pict_Esporta.Visible = True Then
            Call TextControlCopy()
        ElseIf Me.Pict_Graph.Visible = True Then
            Call graficoCopia()
        Else
            Call Flex_Copia_Incolla_Seleziona(Me.gr17, OPERAZIONEFLEX.FLxCOPIA, True)
        End If
    End Sub
    ''' <summary>
    ''' For the drawing, cut only copies; nothing is removed from the chart.
    ''' </summary>
    Sub Taglia()

        If Me.Pict_Esporta.Visible = True Then
            Call TextControlCut()
        ElseIf Me.Pict_Graph.Visible = True Then
            Call GraficoTaglia()
        Else
            Call Flex_Copia_Incolla_Seleziona(Me.gr17, OPERAZIONEFLEX.FLxtaglia, True)
        End If
    End Sub
    ''' <summary>
    ''' Pasting onto the drawing does nothing because GraficoPaste is empty.
    ''' </summary>
    Sub Incolla()
        If Me.Pict_Esporta.Visible = True Then
            Call TextControlPaste()
        ElseIf Me.Pict_Graph.Visible = True Then
            Call GraficoPaste()
        Else
            Call Flex_Copia_Incolla_Seleziona(Me.gr17, OPERAZIONEFLEX.flxINCOLLA, True)
        End If
    End Sub
    Sub GraficoSalva()
        ' Errors are checked by hand below instead of raising.
        On Error Resume Next

        Dim CD1 As New SaveFileDialog()
        With CD1
            .Filter = "Bitmap (*.bmp;*jpg;*.png)|*.bmp;*jpg;*.png"
            ' The dialog result is not checked; a cancel leaves FileName empty and the length test
            ' stops the export.
            .ShowDialog()
            ' Lets the closing dialog repaint before the export starts.
            System.Windows.Forms.Application.DoEvents()
            If Len(.FileName) = 0 Then Exit Sub
            If Err.Number <> 0 Then Exit Sub
            canvasVD.ExportImage(.FileName)
            If Err.Number <> 0 Then MsgBox(Err.Description)
        End With
    End Sub
    Sub graficoCopia()
        ' The clipboard is emptied before copying here, unlike in GraficoTaglia.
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
        Me.TXTextControl1.Copy()
    End Sub
    Sub TextControlCut()
        Me.TXTextControl1.Cut()
    End Sub
    Sub TextControlPaste()
        Me.TXTextControl1.Paste()
    End Sub
    Sub TextControlPrint()
        Me.TXTextControl1.Print("")
    End Sub
    Sub GraphicExport()
        ' Exports only while the chart panel is showing.
        If (Me.Pict_Graph.Visible = True) Then
            canvasVD.ExportGraphic()
        End If
    End Sub

    Public Sub FRM_SEMPL_EC8VS_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load


        Dim c As String = " "
        ' Label texts come from Lr(id, fallback); the second argument is the default text.
        Dim cc As String = c & Lr(334, "Dati richiesti") & ": " & Lr(354, "Vs")
        Me.LabelInfo_panel.Text = "Il metodo è valido per sabbie pulite e sabbie con fini." & cc

        Me.Pict_Graph.Dock = DockStyle.Fill
        Me.Pict_Esporta.Dock = DockStyle.Fill
        Me.TXTextControl1.Dock = DockStyle.Fill
        Me.TableLayoutPanel1.Dock = DockStyle.Fill
        Me.VD.Dock = DockStyle.Fill
        Pict_Graph.SendToBack()
        Imageversione.Visible = False
        LabelVersione.Visible = False
        PushButton1.Text = Lr(142, "Controllo dati")
        PushButtonVerifica.Text = Lr(143, "Calcola")
        PushButtonGrafico.Text = Lr(144, "Grafico")
        PushButtonReport.Text = Lr(145, "Report")
        Label20.Text = Lr(146, "Correzione per la magnitudo") & " (MSF)"
        Label47.Text = Lr(147, "Potenziale liquefazione")


        ' All rows start as absolute size. Row 0 then fits the info label, row 2 fits Panel1, and
        ' row 1 switches to percent so it takes the remaining height for the grids.
        For Each rowstyle As RowStyle In Me.TableLayoutPanel1.RowStyles


            rowstyle.SizeType = SizeType.Absolute

        Next
        Me.LabelInfo_panel.Height = LabelInfo_panel.Font.Height + 10
        Me.TableLayoutPanel1.RowStyles(0).Height = LabelInfo_panel.Font.Height + 10
        Me.TableLayoutPanel1.RowStyles(2).Height = Me.Panel1.Height
        Me.TableLayoutPanel1.RowStyles(1).SizeType = SizeType.Percent
        Me.TableLayoutPanel1.Dock = DockStyle.Fill
        Me.gr16.Dock = DockStyle.Fill
        Me.gr17.Dock = DockStyle.Fill

        Flex_HeaderGriglia(gr16, C1.Win.C1FlexGrid.TextAlignEnum.CenterTop, 80)
        Flex_Body(gr16, C1.Win.C1FlexGrid.TextAlignEnum.RightTop)

        With Me.gr16
            .SetData(0, 0, Lr(284, "Strato") & vbCrLf & "Nr.")
            .SetData(0, 1, Lr(374, "Frazione limosa") & vbCrLf & "(%)")
            .SetData(0, 2, Lr(375, "Frazione argillosa") & vbCrLf & "(%)")
            .SetData(0, 3, Lr(376, "Indice di plasticità") & vbCrLf & "(%)")
            .SetData(0, 4, Lr(189, "Tipo di suolo"))
            .SetData(0, 5, Lr(321, "Validità del metodo"))
            ' Plasticity index is chosen from two fixed strings, so Strato8.IP holds "<= 10" or ">
            ' 10" rather than a number.
            .Cols(3).ComboList = "<= 10|> 10"

            Dim tipo1, tipo2, tipo3, tipo4, tipo5 As String
            tipo1 = Lr(210, "A")
            tipo2 = Lr(211, "B")
            tipo3 = Lr(212, "C")
            tipo4 = Lr(213, "D")
            tipo5 = Lr(214, "E")
            list4.Clear()
            list4.Add(1, tipo1)
            list4.Add(2, tipo2)
            list4.Add(3, tipo3)
            list4.Add(4, tipo4)
            list4.Add(5, tipo5)
            ' With the DataMap, column 4 stores codes 1–5 while displaying A–E, which is what
            ' LoadDati and Calcolo expect.
            .Cols(4).DataMap = list4
            Dim tipo6, tipo7 As Object
            tipo6 = Lr(357, "Valido")
            tipo7 = Lr(338, "Non valido")
            list5.Clear()
            list5.Add(1, tipo6)
            list5.Add(2, tipo7)
            .Cols(5).DataMap = list5
        End With

        Flex_HeaderGriglia(gr17, C1.Win.C1FlexGrid.TextAlignEnum.CenterTop, 80)

        Flex_Body(gr17, C1.Win.C1FlexGrid.TextAlignEnum.RightTop)

        With gr17

            .SetData(0, 0, VERIFICA_RES)



            .SetData(0, 1, PROFONDITA_RES)
            .SetData(0, 2, PRESSIONELITOSTATICATOTALE_RES)
            .SetData(0, 3, PRESSIONEVERTICALEEFFETTIVA_RES)
            .SetData(0, 4, Lr(361, "Velocità normalizzata") & vbCrLf & "(m/s)")
            .SetData(0, 5, Lr(362, "Valore critico di Vs1 (Vs1c)") & vbCrLf & "(m/s)")
            .SetData(0, 6, COEFFICIENTERIDUTTIVO_RES)
            .SetData(0, 7, RESISTENZALIQUEFAZIONE_RES)
            .SetData(0, 8, SFORZOTAGLINORMALIZZATO_RES)
            .SetData(0, 9, COEFFICIENTESICUREZZA_RES)
            .SetData(0, 10, SUSCETTIBILITALIQUEFAZIONE_RES)
            .SetData(0, 11, Lr(378, "Probabilità di liquefazione") & vbCrLf & "(%)")

        End With
        ' Each context menu sends its items to CommandBars2_Execute, which dispatches by tag.
        gr16.ContextMenuStrip = CreateContextMenu(Tipomenu.Assegnatutti, AddressOf CommandBars2_Execute)
        gr17.ContextMenuStrip = CreateContextMenu(Tipomenu.Griglia, AddressOf CommandBars2_Execute)
        TXTextControl1.ContextMenuStrip = CreateContextMenu(Tipomenu.TextControl, AddressOf CommandBars2_Execute)
        VD.ContextMenuStrip = CreateContextMenu(Tipomenu.Vdraw, AddressOf CommandBars2_Execute)
    End Sub
    ''' <summary>
    ''' Gives grtemp the same row count as the source grid and clears its columns 1–2. It then
    ''' copies column 1 (depth) and column Jcol for every data row; column 0 is not touched.
    ''' </summary>
    Public Sub RiempiGrdTempE(ByRef gr As C1.Win.C1FlexGrid.C1FlexGrid, ByRef Jcol As Short)
        Dim indexRow As Integer

        Me.grtemp.Rows.Count = gr.Rows.Count
        Dim Intervallo As C1.Win.C1FlexGrid.CellRange = grtemp.GetCellRange(1, 1, gr.Rows.Count - 1, 2)
        grtemp.SetData(Intervallo, "")
        For indexRow = 1 To gr.Rows.Count - 1

            grtemp(indexRow, 1) = gr(indexRow, 1)
            grtemp(indexRow, 2) = gr(indexRow, Jcol)
        Next
        gr.Redraw = True
    End Sub

    Private Sub FRM_SEMPL_EC8VS_Resize(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Resize

    End Sub

    Private Sub gr14_Click()

    End Sub

    Private Sub gr14_MouseUp(ByRef Button As Short, ByRef Shift As Short, ByRef x As Single, ByRef y As Single)

    End Sub

    Private Sub LbGraFicoStampa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoStampa.Click
        Call GraficoStampa()
    End Sub

    Private Sub LbSalva_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbSalva.Click
        Call TextControlSalva()
    End Sub

    Private Sub LbEsci_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbEsci.Click
        Me.Pict_Esporta.Visible = False
    End Sub

    Private Sub LbGraFicoCopia_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoCopia.Click
        Call graficoCopia()
    End Sub

    Private Sub LbGraFicoEsci_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoEsci.Click
        Me.Pict_Graph.Visible = False
    End Sub

    Private Sub LbGraFicoEsporta_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoEsporta.Click
        Call GraficoSalva()
    End Sub

    Private Sub PushButton1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButton1.Click
        Call VerificaInputE("VS", False, gr16)
    End Sub

    Private Sub PushButtonGrafico_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonGrafico.Click
        ' The shared labels are set from this form before drawing.
        ShortCodeAutore = Label1.Text
        ShortCodeVerifica = Label47.Text
        OpenWindowsOut = True
        Me.Pict_Graph.Visible = True
        ' The drawing is redrawn, filled, zoomed with code "l", then brought to the front after
        ' DoEvents lets the panel show.
        Me.VD.ActiveDocument.Redraw(False)
        Call Grafico()
        Call canvasVD.Zoom("l", 0, 0, 0, 0)
        System.Windows.Forms.Application.DoEvents()
        Me.Pict_Graph.BringToFront()
    End Sub

    Private Sub PushButtonReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonReport.Click
        Me.Pict_Esporta.Visible = True
        Me.Pict_Esporta.SetBounds(0, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height)
        System.Windows.Forms.Application.DoEvents()
        OpenWindowsOut = True

        Me.Cursor = Cursors.AppStarting
        Me.TXTextControl1.Text = ""
        Dim f As String = My.Application.Info.DirectoryPath & "\Report\" & Trim(Language) & "\Eurocodice-8_" & Language & ".doc"

        ' TeoriaInclusa is read by ReportEC8VS: when the theory document was appended, the title
        ' line is not printed again.
        TeoriaInclusa = False
        ' The theory document is appended only when the language-specific file exists and the
        ' print option equals 1.
        If FileExists(f) And ReportOpzioniStampaTeoriaIncludi = 1 Then
            If FileExists(f) Then
                TXTextControl1.Append(f, TXTextControl.StreamType.WordprocessingML, CType(8, TXTextControl.AppendSettings))
                TeoriaInclusa = True
            End If
        End If

        Me.TXTextControl1.ScrollLocation = New Point(Me.TXTextControl1.ScrollLocation.X, Me.TXTextControl1.GetPages()(Me.TXTextControl1.GetPages().Count()).Bounds.Top)
        ' General data and stratigraphy sections are optional; the EC8 tables and the Label47 text
        ' are always appended.
        If ReportOpzioniStampaDatigeneraliIncludi Then
            DatiGeneraliStampa(TXTextControl1)
            StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        End If
        If ReportOpzioniStampaStratigrafiaIncludi Then
            StratigrafiaStampa(TXTextControl1)
            StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        End If
        ReportEC8VS(TXTextControl1, gr16, gr17)
        StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        StampaF(TXTextControl1, Label47.Text, False, False, 0, 0)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub PushButtonVerifica_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonVerifica.Click
        ' The version image and label are hidden before each run.
        Imageversione.Visible = False
        LabelVersione.Visible = False
        Call Calcolo()
    End Sub

    Sub ReportEC8VS(ByRef TXTextControl1 As TXTextControl.TextControl, ByRef gr16 As C1.Win.C1FlexGrid.C1FlexGrid, ByRef gr17 As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim s As String
        Dim i As Short
        ' The title line is printed only when the theory text was not appended.
        If Not TeoriaInclusa Then


            s = Label1.Text & vbCrLf
            StampaF(TXTextControl1, s, True, False, 0, 0)
            StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        End If
        ' The input table is printed first, then a blank line and the result table. The returned
        ' value is not used.
        i = Flex_Table_TextControl(gr16, TXTextControl1, ColoreIntestazione1, ReportOpzioniStampaTabelleBordi)
        StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)

        i = Flex_Table_TextControl(gr17, TXTextControl1, ColoreIntestazione1, ReportOpzioniStampaTabelleBordi)


    End Sub
    ''' <summary>
    ''' End-of-data rule: the count is the row before the first
    ''' zero in column 1, or 0 when no zero is found.
    ''' </summary>
    Function Numero_Righe_TotaliE(ByRef grx As C1.Win.C1FlexGrid.C1FlexGrid) As Short
        ' Nrighe2 starts at 0, which is the result when no zero depth is found.
        Dim i, Nrighe2 As Short
        With grx
            For i = 1 To .Rows.Count - 1
                If ValR(grx(i, 1)) = 0 Then
                    Nrighe2 = i - 1
                    Exit For
                End If
            Next
        End With
        Numero_Righe_TotaliE = Nrighe2
    End Function


    Private Sub gr16_MouseMove(sender As Object, e As MouseEventArgs) Handles gr16.MouseMove
        ' The text cursor shows over the free numeric columns 1–2; the combo columns get the
        ' arrow.
        If gr16.MouseCol = 1 Or gr16.MouseCol = 2 Then
            gr16.Cursor = Cursors.IBeam
        Else
            gr16.Cursor = Cursors.Arrow
        End If
    End Sub
    Private Sub gr16_SetupEditor(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gr16.SetupEditor
        ' Columns 3–5 edit through combos. DropDownList blocks typed values, and IntegralHeight =
        ' False lets the fixed 120-pixel drop-down height apply.
        If e.Col = 3 Or e.Col = 4 Or e.Col = 5 Then
            Dim cb As ComboBox = gr16.Editor
            cb.DropDownStyle = ComboBoxStyle.DropDownList
            cb.IntegralHeight = False
            cb.DropDownHeight = 120
        End If
    End Sub
End Class
