' Runs an Andrus and Stokoe liquefaction check on a depth profile below the water table and shows
' the results in grids, a chart and a text report. Calcolo first copies each layer's fines
' fraction and validity from gr22 into Strato11. It then steps down in 0.2 m increments and fills
' one gr23 row per depth with pressures, Vs1, cyclic ratio, shear stress, safety factor, index and
' risk class. It ends with a weighted PLS risk label and the potential index in Label44. The chart
' (through grtemp), the report and the exports all read what Calcolo left in gr23 and its labels.
' Zoom, Stampa, Copia, Taglia, Incolla and Esporta each act on the report panel if it is visible,
' else on the chart panel, else on the grid.
#Region "imports"
Imports System.Collections.Specialized
Imports C1.Win.C1FlexGrid
#End Region

Friend Class FRM_SEMPL_ANDRUSS
#Region "variables"
    ''' <summary>
    ''' Drawing wrapper bound to the VD control by Init in Grafico, and then used for zoom, image
    ''' export, copy and print preview.
    ''' </summary>
    Dim canvasVD As New Class_VD
    ''' <summary>
    ''' Maps the validity codes 1 and 2 stored in column 2 of gr22 to the localized "valid" and "not
    ''' valid" captions. It is rebuilt in Load and attached there as that column's DataMap.
    ''' </summary>
    Private list As New ListDictionary
#End Region
#Region "Structures"


#End Region

#Region "WinForm_PublicMethods"

    Public Sub Pan()
        GraficoPan()
    End Sub

    Public Sub GraficoPan()
        ' Acts on the VD document whichever panel is visible, unlike Zoom.
        VD.ActiveDocument.CommandAction.Pan()
    End Sub

    ''' <summary>
    ''' c is a zoom code such as "+", "-", "E", "100" or "l". It goes to the text control while the
    ''' report panel is visible, otherwise to canvasVD while the chart is visible. With both panels
    ''' hidden the call does nothing.
    ''' </summary>
    Public Sub Zoom(ByRef c As String)
        If Pict_Esporta.Visible Then
            TextControlZoom(c, TXTextControl1)
        ElseIf Pict_Graph.Visible Then
            canvasVD.Zoom(c, 0, 0, 0, 0)
        End If
    End Sub

    Private Sub canvas_MouseMove(ByRef Button As Short, ByRef Shift As Short, ByRef x As Single, ByRef y As Single)
    End Sub

    ''' <summary>
    ''' Hides both output panels so the grids show again, and clears OpenWindowsOut, which the chart
    ''' and report buttons set to True.
    ''' </summary>
    Public Sub Chiudi()
        Pict_Esporta.Visible = False
        Pict_Graph.Visible = False
        Pict_Graph.SendToBack()
        OpenWindowsOut = False
    End Sub
    ''' <summary>
    ''' Sizes gr22 to one header row plus one row per layer and labels column 0 as "(i) -
    ''' description". Example: with 3 layers the grid gets 4 rows and row 2 begins "(2) - ".
    ''' </summary>
    Public Sub SincronizzaFlexStrati()
        Dim imax As Short
        Dim cc As String = String.Empty
        Dim tt As String = String.Empty

        If NstratiGenerale = Nothing Then Exit Sub

        imax = NstratiGenerale + 1 'jumpheader
        gr22.Rows.Count = imax

        If NstratiGenerale = 0 Then Exit Sub


        imax = NstratiGenerale + 1 'jumpheader
        gr22.Rows.Count = imax

        ' The loop runs to the upper bound of Strato, not to NstratiGenerale, so writing row i
        ' relies on that bound not exceeding the row count set above.
        For i As Integer = 1 To UBound(Strato)

            tt = "(" & i & ") - " & Strato(i).Descrizione

            gr22(i, 0) = tt

        Next

    End Sub

    ''' <summary>
    ''' Copies the stored fines fraction and validity of each layer into gr22 columns 1 and 2. It
    ''' expects gr22 to be sized already by SincronizzaFlexStrati and Strato11 to hold at least
    ''' NstratiGenerale entries.
    ''' </summary>
    Public Sub LoadDati()

        Dim i As Short

        For i = 1 To NstratiGenerale


            gr22(i, 1) = Strato11(i).Frazionefine

            ' An empty validity defaults to 1, so the parse below never receives an empty string
            ' and the cell shows the "valid" caption.
            If Strato11(i).Validita.Length = 0 Then Strato11(i).Validita = 1

            ' Stored as an Integer so the value matches the Integer keys 1 and 2 of the column's
            ' DataMap.
            gr22.SetData(i, 2, Integer.Parse(Strato11(i).Validita))

        Next

    End Sub


    ''' <summary>
    ''' Reverse of LoadDati. ReDim without Preserve throws away the previous Strato11 entries, so
    ''' every layer is rebuilt from the grid, with validity stored as the cell's text.
    ''' </summary>
    Public Sub SalvaDati()

        Dim i As Short
        ReDim Strato11(NstratiGenerale)

        gr22.Rows.Count = NstratiGenerale + 1
        For i = 1 To NstratiGenerale
            Strato11(i).Frazionefine = ValR(gr22(i, 1))
            Strato11(i).Validita = Convert.ToString(gr22(i, 2))
        Next

    End Sub


    ''' <summary>
    '''  Carica il form con i dati stratigrafici forniti
    ''' </summary>

    Public Function SISMICA_CARICADATI() As Boolean

        ' Collects the computed rows of gr23 into a 1-based string array with seven columns and
        ' hands it to FRM_SISMICA.CaricaDati. The function returns True on every path.
        Dim i As Short
        Dim STRATO3 As Short
        Dim z As Single
        Dim a(,) As String

        STRATO3 = 0

        With gr23

            ' STRATO3 becomes the number of rows before the first row whose depth reads zero. If
            ' no such row exists it stays 0, and the array passed on holds no data rows.
            For i = 1 To .Rows.Count - 1
                If ValR(gr23.Item(i, 1)) = 0 Then
                    STRATO3 = CType(i - 1, Short)
                    Exit For
                End If
            Next i

            ReDim a(STRATO3, 7)

            For i = 1 To STRATO3

                a(i, 1) = gr23.Item(i, 1) 'profondità strato
                a(i, 2) = gr23.Item(i, 2) 'pressione vilunga
                a(i, 3) = gr23.Item(i, 3) ' pressione efficace

                ' Shear stress is column 8 times the effective pressure in column 3. Example:
                ' 0.150 × 80.000 gives 12.00.
                z = ValR(gr23.Item(i, 8)) * ValR(gr23.Item(i, 3))  'sforzo di taglio 

                a(i, 4) = VB6_Format(z, "0.00", "") 'sforzo taglio

                ' The output columns are not in gr23 order: a(i,6) takes gr23 column 7 and a(i,7)
                ' takes column 9.
                a(i, 5) = gr23.Item(i, 8) 'sforzoitaglioridotto 
                a(i, 6) = gr23.Item(i, 7) 'velocità normalizzata
                a(i, 7) = gr23.Item(i, 9) 'Coeffsicureuzzaresistalliq

            Next i

            FRM_SISMICA.CaricaDati(a)

        End With
        Return True

    End Function


    ''' <summary>
    ''' Main calculation. It rebuilds gr23 from the layer data and the gr22 settings, fills grtemp
    ''' for the chart, and sets LabelMSF6, LblAndrusPLS and Label44. Everything else on the form
    ''' that shows results reads what this method leaves behind.
    ''' </summary>
    Public Sub Calcolo()

        ' Any failing statement is skipped and the loop carries on, so a bad row can leave blank
        ' or partly filled cells instead of stopping the run.
        On Error Resume Next

        Dim FSL As Single 'fattore sicurezza liquefazione
        Dim CiclicRatio As Single
        Dim i As Object
        Dim STRATO1 As Short
        Dim VsOutput As Single
        Dim FondalePGA As Single
        Dim MSF As Single
        Dim vettcsr() As Single
        Dim vettpr() As Single
        Dim rng As CellRange
        Dim prof As Single

        CalcolaAndrus = True

        LabelMSF6.Text = ""


        With gr23

            ' Blanks every data cell of gr23, so rows left over from an earlier, deeper profile do
            ' not survive.
            rng = gr23.GetCellRange(1, 0, gr23.Rows.Count - 1, gr23.Cols.Count - 1)
            .SetData(rng, "")

        End With

        ' Rtot is the number of 0.2 m steps from the water table to the bottom of the last layer,
        ' with that bottom capped at 20 m. Example: bottom 15 m, water table 2 m gives (15 − 2) /
        ' 0.2 = 65 rows. A 30 m bottom gives (20 − 2) / 0.2 = 90.
        If Strato(NstratiGenerale).Qf <= 20 Then

            Rtot = (Strato(NstratiGenerale).Qf - Profonditafaldagenerale) / 0.2

        ElseIf Strato(NstratiGenerale).Qf > 20 Then

            Rtot = (20 - Profonditafaldagenerale) / 0.2

        End If

        With gr22

            ' Strato11 is refreshed from gr22 before computing, so edits in the grid take effect
            ' even if SalvaDati was not called.
            ReDim Preserve Strato11(NstratiGenerale)

            For i = 1 To NstratiGenerale

                Strato11(i).Frazionefine = ValR(gr22.Item(i, 1))
                Strato11(i).Validita = Trim(gr22.Item(i, 2))

            Next i

        End With

        With gr23

            ' Per-layer thickness (Qf − Qi) and unit weights in the arrays CalcPress expects.
            ' Index 0 is left unused.
            Dim ProfStratoTratto(NstratiGenerale) As Single
            Dim GammaTratto(NstratiGenerale) As Single
            Dim GammasaturoTratto(NstratiGenerale) As Single

            ' Init coeff press

            For i = 1 To NstratiGenerale

                ProfStratoTratto(i) = Strato(i).Qf - Strato(i).Qi
                GammaTratto(i) = Strato(i).Gamma
                GammasaturoTratto(i) = Strato(i).Gammasaturo

            Next i

            ' Sets up the foundation surcharge once, before the depth loop calls CalcPress. The
            ' stress method index is passed increased by one.
            GSPressure.PressureInizializzaSovraccarico(DatiGenerali_FondazioneBase, DatiGenerali_FondazioneLunghezza, DatiGenerali_FondazioneMetodoStatoTensionale + 1, DatiGenerali_FondazionePoisson, DatiGenerali_FondazioneCarico)

            ' MSF is computed once for the whole profile and shown in LabelMSF6, which
            ' ReportAndruss later parses back for the report.
            MSF = GSMSF.MSFCalcolo(Magnitudo1, OpzAnalisi_MSFAssegnato, OpzAnalisi_MSFAssegnato_Valore, OpzAnalisi_MSFSelezionaMetodoAuto, OpzAnalisi_MSFIdriss, OpzAnalisi_MSFBoulanger, OpzAnalisi_MSFAndruss, LiquiterCore.MSFMETODI.MSF_ANDRUSS1997)

            LabelMSF6.Text = VB6_Format(MSF, "0.00", "")

            'calcoli


            For i = 1 To Rtot

                ' Row i lies i × 0.2 m below the water table, so the first row is 0.2 m under it.
                ' Example: water table 1.5 m, i = 3 gives 2.10 m.
                Profonditastrato = Profonditafaldagenerale + i * 0.2

                gr23.Item(i, 0) = i
                gr23.Item(i, 1) = VB6_Format(Profonditastrato, "0.00", "")

                STRATO1 = FindStrato(Profonditastrato)

                ' The depth is read back from the formatted cell, so the pressures use the depth
                ' rounded to two decimals.
                prof = ValR(gr23.Item(i, 1))

                'pressione geostaticatotaliemediacritica e efficace

                GSPressure.CalcPress(DatiGenerali_FondazionePoisson, ProfStratoTratto, GammaTratto, GammasaturoTratto, NstratiGenerale, prof, 0, Profonditafaldagenerale, Pressionetotale, Pressioneeffettiva, 0)

                gr23.Item(i, 2) = VB6_Format(Pressionetotale, "0.000", "") 'PTg
                gr23.Item(i, 3) = VB6_Format(Pressioneeffettiva, "0.000", "") 'P'Vg

                ' Validity 1 runs the full check and 2 marks the row as not susceptible. Any other
                ' code leaves columns 4 to 12 blank after the clear above.
                If Val(Strato11(STRATO1).Validita) = 1 Then

                    ' With zero effective pressure Andrus_Stokoe is skipped. The output variables
                    ' then keep the values from the previous row, or their defaults on the first
                    ' row, and those values are written below.
                    If Pressioneeffettiva <> 0 Then

                        GSMethodVs.Andrus_Stokoe(Pressionetotale, Pressioneeffettiva, Strato11(STRATO1).Frazionefine, Magnitudo1, Strato(STRATO1).VelocitaVs, Accelerazionemax, Profonditastrato, Vs1, VsOutput, FondalePGA, MSF, CiclicRatio, SforzoTaglio, FSL)

                    End If

                    gr23.Item(i, 4) = VB6_Format(Vs1, "0.000", "")

                    gr23.Item(i, 5) = VB6_Format(VsOutput, "0.000", "")

                    'riduzione radiometrica
                    gr23.Item(i, 6) = VB6_Format(FondalePGA, "0.000", "")

                    ' resistenza allo stress ciclico
                    gr23.Item(i, 7) = VB6_Format(CiclicRatio, "0.000", "")
                    'sforzo di taglio equivalente
                    gr23.Item(i, 8) = VB6_Format(SforzoTaglio, "0.000", "")

                    'coefficiente di sicurezza 
                    gr23.Item(i, 9) = VB6_Format(FSL, "0.00", "")

                    ' At or below the required factor the row is susceptible. Only FSL below 1
                    ' yields a non-zero index, so FSL between 1 and the required factor gives
                    ' index 0 and the "very low" class.
                    If FSL <= FattoreSicurezzaNormativa Then

                        gr23.Item(i, 10) = TERRENO_SUSCETTIBILE_DI_LIQUEFAZIONE_RES

                        If FSL < 1 Then

                            Costantef = 1 - FSL

                        Else

                            Costantef = 0

                        End If

                        ' Index = (1 − FSL) × (10z − 0.25z²). Example: FSL 0.8 at z = 4 gives 0.2
                        ' × (40 − 4) = 7.2, which falls in the "high" band (over 5 up to 15).
                        indiceliquefazione = Costantef * (10 * Profonditastrato - 0.25 * Profonditastrato ^ 2)

                        gr23.Item(i, 11) = VB6_Format(indiceliquefazione, "0.00", "")

                        If indiceliquefazione = 0 Then

                            gr23.Item(i, 12) = MOLTOBASSO_RES

                        ElseIf indiceliquefazione > 0 And indiceliquefazione <= 5 Then

                            gr23.Item(i, 12) = BASSO_RES

                        ElseIf indiceliquefazione > 5 And indiceliquefazione <= 15 Then

                            gr23.Item(i, 12) = ALTO_RES

                        ElseIf indiceliquefazione > 15 Then

                            gr23.Item(i, 12) = MOLTOALTO_RES

                        End If

                    Else
                        'FSL>FattoreSicurezzaNormativa   STRATO NON SUSCETTIBILE A LIQUEFAZIONE
                        gr23.Item(i, 10) = TERRENO_NON_SUSCETTIBILE_DI_LIQUEFAZIONE_RES

                        gr23.Item(i, 11) = "0.00"
                        gr23.Item(i, 12) = MOLTOBASSO_RES

                    End If

                ElseIf Val(Strato11(STRATO1).Validita) = 2 Then
                    'STRATO NON SUSCETTIBILE A LIQUEFAZIONE
                    gr23.Item(i, 10) = TERRENO_NON_SUSCETTIBILE_DI_LIQUEFAZIONE_RES

                    gr23.Item(i, 11) = "0.00"
                    gr23.Item(i, 12) = MOLTOBASSO_RES
                    ' The safety factor is forced to 0 here, and the potential index later reads
                    ' column 9 for these rows too.
                    gr23.Item(i, 9) = 0

                End If

            Next i

        End With

        'indice di liquefazione
        '------------------------

        STRATO1 = FindStrato(2) ' valore messo per non generare errore


        ' Copies depth and safety factor into grtemp, which Grafico plots. The chart shows nothing
        ' new until Calcolo has run.
        RiempiGrdTempE(gr23, 9)
        'Riempi matrice gr22temp per fare il confronto
        '------------------------------------------------------------------------

        LblAndrusPLS.Visible = False

        CalcoloRischioLiquefazione(Rtot)

        ' The depths are recomputed with the same 0.2 m step formula instead of being read from
        ' the grid. vettcsr takes the safety-factor column 9.
        If Rtot > 0 Then

            ReDim vettcsr(Rtot)
            ReDim vettpr(Rtot)

            For i = 1 To Rtot

                vettpr(i) = Profonditafaldagenerale + i * 0.2

                vettcsr(i) = ValR(gr23.Item(i, 9))

            Next i

            Label44.Text = IndicePotenzialeLiquefazione(vettpr, vettcsr)

        End If

    End Sub

    ''' <summary>
    ''' Each row's weight is depth × (10 − 0.5 × depth) / 100, so the weight drops to zero at 20 m,
    ''' the deepest row Calcolo makes. n is the weighted mean of column 11. Example: depths 2 and 4
    ''' with indices 10 and 0 give weights 0.18 and 0.32, so vl = 1.8, sl = 0.5 and n = 3.6, which
    ''' is "low".
    ''' </summary>
    Private Sub CalcoloRischioLiquefazione(ByVal Rtot As Integer)

        '-------------------------------------------------------------------------------------------------------------------
        'Esegue il calcolo della media pesata nel conteggio del rischio di liquefazione
        '-------------------------------------------------------------------------------------------------------------------

        Dim h As Short

        Dim spessore As Single
        Dim indiceliquefazi As Single
        Dim nl As Single
        Dim vl As Single

        Dim n As Object
        Dim sl As Single
        Dim rischioliquefazione As Object
        Dim descrizionerischio As String = ""

        On Error Resume Next

        For h = 1 To Rtot

            spessore = ValR(gr23.Item(h, 1))
            nl = (10 - 0.5 * spessore) / 100
            indiceliquefazi = ValR(gr23.Item(h, 11))
            vl = vl + indiceliquefazi * spessore * nl
            sl = sl + spessore * nl

        Next h

        ' sl stays 0 when there are no rows, so LblAndrusPLS stays hidden as Calcolo left it.
        If sl > 0 Then

            n = vl / sl

            'Determina indice pls
            rischioliquefazione = Lr(372, "Rischio liquefazione in 50 anni") & ": "

            ' Bands: above 25 very high, above 15 high, above 5 moderate, above 2 low, otherwise
            ' very low.
            If n > 25 Then

                descrizionerischio = MOLTOALTO_RES

            ElseIf n > 15 And n <= 25 Then

                descrizionerischio = ALTO_RES

            ElseIf n > 5 And n <= 15 Then

                descrizionerischio = MODERATO_RES

            ElseIf n > 2 And n <= 5 Then

                descrizionerischio = BASSO_RES

            ElseIf n <= 2 Then

                descrizionerischio = MOLTOBASSO_RES

            End If

            LblAndrusPLS.Visible = True

            LblAndrusPLS.Text = rischioliquefazione & descrizionerischio & " PLS=" & Math.Round(n, 2) & "%"

        End If

    End Sub

    ''' <summary>
    ''' Draws the chart from grtemp, so it needs Calcolo to have filled that grid first. canvasVD is
    ''' initialized on every call before drawing.
    ''' </summary>
    Private Sub Grafico()

        Dim daDisegnare, X As String

        Fill_Matrix_SE(grtemp, 1, 1, 0, 0, 1)

        Call canvasVD.Init(VD, True, True)

        daDisegnare = ""
        X = ""

        Call Draw_mod(Nothing, canvasVD, daDisegnare, X)

    End Sub
    ''' <summary>
    ''' Only zoom values strictly between 10 and 200 are applied to the text control. Any other
    ''' value is ignored.
    ''' </summary>
    Private Sub ComboZoom_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboZoom.SelectedIndexChanged
        Dim a As Short

        a = CShort(ValR(ComboZoom.Text))

        If a > 10 And a < 200 Then

            TXTextControl1.ZoomFactor = a

        End If
    End Sub


    ''' <summary>
    ''' Shared handler for all four context menus built in Load. It picks the action from the
    ''' clicked item's Tag. The undo and redo cases do nothing.
    ''' </summary>
    Private Sub CommandBars2_Execute(ByVal sender As Object,
ByVal e As EventArgs)

        Select Case CInt(sender.tag)

            Case Classnomecomando.CmdDocAssegna_tutti
                Flex_AssegnaTutti(gr22)
            Case Classnomecomando.CmdDocStampa
                Stampa()
            Case Classnomecomando.CmdDocTaglia
                Taglia()
            Case Classnomecomando.CmdDocCopia
                Copia()
            Case Classnomecomando.CmdDocIncolla
                Incolla()
            Case Classnomecomando.CmdDocAnnulla
            Case Classnomecomando.CmdDocRipeti
            Case Classnomecomando.CmdDocGrassetto
                TXTextControl1.Selection.Bold = Not TXTextControl1.Selection.Bold
            Case Classnomecomando.CmdDocCorsivo
                TXTextControl1.Selection.Italic = Not TXTextControl1.Selection.Italic
            Case Classnomecomando.CmdDocAllineaCentrato
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right
            Case Classnomecomando.CmdDocAllineaGiustificato2
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Justify

            Case Classnomecomando.CmdDocAllineaCentratoOrizzontale
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Center

            Case Classnomecomando.CmdFrmChiudi
                Chiudi()
            Case Classnomecomando.CmdFrmZoombarrariduci
                Dim elem As String
                elem = "+"
                Zoom(elem)
            Case Classnomecomando.CmdFrmZoomMinus
                Dim elem As String
                elem = "-"
                Zoom(elem)

            Case Classnomecomando.CmdFrmZoomE
                Dim elem As String
                elem = "E"

                Zoom(elem)

            Case Classnomecomando.CmdFrmPan
                Pan()
            Case Classnomecomando.CmdFrmzoomD
                Dim elem As String
                elem = "100"
                Zoom(elem)
        End Select


    End Sub
    ''' <summary>
    ''' The grid branch offers a .txt file named after Label1 and writes gr23 to it. Cancelling the
    ''' dialog exits without writing.
    ''' </summary>
    Public Sub Esporta()


        ' Any error jumps to the handler, which shows its description.
        On Error GoTo CANCEL_Renamed
        If Pict_Esporta.Visible Then ' txcontrol
            TextControlSalva()
        ElseIf Pict_Graph.Visible Then 'grafica
            GraficoSalva()
        Else 'griglia
            Dim dial As New SaveFileDialog
            dial.FileName = Label1.Text
            dial.Filter = "File txt (*.txt)|*.txt"
            dial.OverwritePrompt = True
            If dial.ShowDialog() <> DialogResult.OK Then Exit Sub
            If Len(dial.FileName) Then

                Flex_salvaE(gr23, dial.FileName)
            End If
        End If
        Exit Sub
CANCEL_Renamed:
        ' Error number 2 is passed over silently. Any other error is shown in a message box.
        If Err.Number = 2 Then
        Else
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        End If
    End Sub

    Public Sub Stampa()
        If Pict_Esporta.Visible Then 'txcontrol
            TextControlPrint()
        ElseIf Pict_Graph.Visible Then 'grafica
            GraficoStampa()
        Else
            Flex_PrintSelectionE(gr23, 1, 1, gr23.Rows.Count - 1, gr23.Cols.Count - 1)
        End If
    End Sub


    Public Sub Copia()
        If Pict_Esporta.Visible Then 'txcontrol
            TextControlCopy()
        ElseIf Pict_Graph.Visible Then 'grafica
            graficoCopia()
        Else
            Flex_Copia_Incolla_Seleziona(gr23, OPERAZIONEFLEX.FLxCOPIA, True)
        End If
    End Sub

    Public Sub Taglia()

        If Pict_Esporta.Visible Then 'txcontrol
            TextControlCut()
        ElseIf Pict_Graph.Visible Then 'grafica
            GraficoTaglia()
        Else
            Flex_Copia_Incolla_Seleziona(gr23, OPERAZIONEFLEX.FLxtaglia, True)
        End If
    End Sub

    Public Sub Incolla()
        If Pict_Esporta.Visible Then 'txcontrol
            TextControlPaste()
        ElseIf Pict_Graph.Visible Then 'grafica
            GraficoPaste()
        Else
            Flex_Copia_Incolla_Seleziona(gr23, OPERAZIONEFLEX.flxINCOLLA, True)
        End If

    End Sub

    ''' <summary>
    ''' Errors are checked by hand. An empty file name from a cancelled dialog, or an error before
    ''' export, exits quietly. Only an export error is reported.
    ''' </summary>
    Public Sub GraficoSalva()
        On Error Resume Next


        Dim dial As New SaveFileDialog

        With dial
            .Filter = "Bitmap (*.bmp)|*.bmp"
            .ShowDialog()
            System.Windows.Forms.Application.DoEvents()

            If Len(.FileName) = 0 Then Exit Sub

            If Err.Number Then
                Exit Sub
            End If

            canvasVD.ExportImage(.FileName)
            If Err.Number <> 0 Then MsgBox(Err.Description)


        End With


    End Sub

    Public Sub graficoCopia()
        My.Computer.Clipboard.Clear()
        canvasVD.Copy()

    End Sub

    ''' <summary>
    ''' Performs the same steps as graficoCopia. The drawing itself is left unchanged.
    ''' </summary>
    Public Sub GraficoTaglia()

        My.Computer.Clipboard.Clear()
        canvasVD.Copy()

    End Sub

    Public Sub GraficoPaste()
    End Sub

    Public Sub GraficoStampa()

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

    ''' <summary>
    ''' Does nothing unless the chart panel is visible.
    ''' </summary>
    Public Sub GraphicExport()
        If Pict_Graph.Visible Then canvasVD.ExportGraphic()
    End Sub

    ''' <summary>
    ''' Docks the panels and controls and sets the localized captions. It builds gr22's headers and
    ''' validity map and gr23's headers for columns 0 to 12, the same columns Calcolo writes. It
    ''' also attaches context menus that all dispatch to CommandBars2_Execute.
    ''' </summary>
    Public Sub FRM_SEMPL_ANDRUSS_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim txt As String = " "

        txt = txt & Lr(334, "Dati richiesti") & ": Vs"

        LabelInfo_panel.Text = Lr(336, "Il metodo di Andrus e Stokoe è valido per sabbie pulite e sabbie con fini.") & txt

        Pict_Graph.Dock = DockStyle.Fill

        Pict_Esporta.Dock = DockStyle.Fill

        TXTextControl1.Dock = DockStyle.Fill

        TableLayoutPanel1.Dock = DockStyle.Fill

        VD.Dock = DockStyle.Fill

        Pict_Graph.SendToBack()

        Imageversione.Visible = False

        LabelVersione.Visible = False

        PushButton1.Text = Lr(142, "Controllo dati")

        PushButtonVerifica.Text = Lr(143, "Calcola")

        PushButtonGrafico.Text = Lr(144, "Grafico")

        PushButtonReport.Text = Lr(145, "Report")

        Label6.Text = Lr(146, "Correzione per la magnitudo") & " (MSF)"
        Label44.Text = Lr(147, "Potenziale liquefazione")

        ' All rows are made absolute first. Row 1 is then switched to percent so it takes the
        ' height left over after the info label row and the Panel1 row.
        For Each myRow As RowStyle In Me.TableLayoutPanel1.RowStyles
            myRow.SizeType = SizeType.Absolute
        Next

        LabelInfo_panel.Height = LabelInfo_panel.Font.Height + 10

        Me.TableLayoutPanel1.RowStyles(0).Height = LabelInfo_panel.Font.Height + 10
        Me.TableLayoutPanel1.RowStyles(2).Height = Panel1.Height
        Me.TableLayoutPanel1.RowStyles(1).SizeType = SizeType.Percent

        TableLayoutPanel1.Dock = DockStyle.Fill
        gr22.Dock = DockStyle.Fill
        gr23.Dock = DockStyle.Fill

        Flex_HeaderGriglia(Me.gr22, TextAlignEnum.CenterTop, 80)
        Flex_Body(Me.gr22, TextAlignEnum.RightTop)

        With gr22

            gr22.Item(0, 0) = "Nr."
            gr22.Item(0, 1) = Lr(358, "Frazione fine") & vbCrLf & "(%)"
            gr22.Item(0, 2) = Lr(321, "Validità")

            Dim vcmb As String, vcmb1 As String

            vcmb = Lr(357, "Valido")
            vcmb1 = Lr(338, "Non valido")

            ' Clearing before Add matters because ListDictionary.Add throws when a key already
            ' exists.
            list.Clear()
            list.Add(1, vcmb)
            list.Add(2, vcmb1)

            .Cols(2).DataMap = list

        End With

        Flex_HeaderGriglia(Me.gr23, TextAlignEnum.CenterTop, 80)
        Flex_Body(Me.gr23, TextAlignEnum.RightTop)

        With Me.gr23

            gr23.Item(0, 0) = VERIFICA_RES
            gr23.Item(0, 1) = PROFONDITA_RES
            gr23.Item(0, 2) = PRESSIONELITOSTATICATOTALE_RES
            gr23.Item(0, 3) = PRESSIONEVERTICALEEFFETTIVA_RES
            gr23.Item(0, 4) = Lr(361, "Velocità normalizzata Vs1") & vbCrLf & "(m/s)"
            gr23.Item(0, 5) = Lr(362, "Valore critico di Vs1 (Vs1c)") & vbCrLf & "(m/s)"
            gr23.Item(0, 6) = COEFFICIENTERIDUTTIVO_RES
            gr23.Item(0, 7) = RESISTENZALIQUEFAZIONE_RES
            gr23.Item(0, 8) = SFORZOTAGLINORMALIZZATO_RES
            gr23.Item(0, 9) = COEFFICIENTESICUREZZA_RES
            gr23.Item(0, 10) = SUSCETTIBILITALIQUEFAZIONE_RES
            gr23.Item(0, 11) = INDICELIQUEFAZIONE_RES
            gr23.Item(0, 12) = RISCHIO_RES


        End With

        gr22.ContextMenuStrip = CreateContextMenu(Tipomenu.Assegnatutti, AddressOf Me.CommandBars2_Execute)
        gr23.ContextMenuStrip = CreateContextMenu(Tipomenu.Griglia, AddressOf Me.CommandBars2_Execute)
        TXTextControl1.ContextMenuStrip = CreateContextMenu(Tipomenu.TextControl, AddressOf Me.CommandBars2_Execute)
        VD.ContextMenuStrip = CreateContextMenu(Tipomenu.Vdraw, AddressOf Me.CommandBars2_Execute)

    End Sub

    ''' <summary>
    ''' grtemp gets the same row count as gr. Its columns 1 and 2 are blanked and then refilled with
    ''' the depth and column Jcol of each data row.
    ''' </summary>
    Sub RiempiGrdTempE(ByRef gr As C1.Win.C1FlexGrid.C1FlexGrid, ByRef Jcol As Short)

        grtemp.Rows.Count = gr.Rows.Count

        Dim i As Integer
        Dim rng As CellRange

        rng = grtemp.GetCellRange(1, 1, gr.Rows.Count - 1, 2)
        grtemp.SetData(rng, "")

        For i = 1 To gr.Rows.Count - 1

            grtemp(i, 1) = gr(i, 1)  'profondita
            grtemp(i, 2) = gr(i, Jcol)  'fs

        Next

        gr.Redraw = True

    End Sub

    Private Sub LabelCopiaTextcontrol_Click()
        TextControlCopy()
    End Sub

    Private Sub LabelTextControStampa_Click()
        TextControlPrint()
    End Sub

    Private Sub LbGraFicoEsci_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoEsci.Click
        Chiudi()
    End Sub


    Private Sub LbGraFicoSalva_Click()
        GraficoSalva()
    End Sub

    Private Sub LbGraFicoStampa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoStampa.Click
        GraficoStampa()
    End Sub

    Private Sub LbSalva_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbSalva.Click
        TextControlSalva()
    End Sub

    Private Sub LbEsci_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbEsci.Click
        Chiudi()
    End Sub

    Private Sub LbGraFicoCopia_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoCopia.Click
        graficoCopia()
    End Sub

    Private Sub LbGraFicoEsporta_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoEsporta.Click
        GraficoSalva()
    End Sub

    Private Sub PushButton1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButton1.Click

        Dim nomecampo As String = "VS"
        Dim visualerrore As Boolean = False

        VerificaInputE(nomecampo, visualerrore, gr22)

    End Sub

    ''' <summary>
    ''' Stores Label1 and the PLS label text in ShortCodeAutore and ShortCodeVerifica before
    ''' drawing. It then shows the chart panel, draws, zooms with code "l" and brings the panel to
    ''' the front after pending events are processed.
    ''' </summary>
    Private Sub PushButtonGrafico_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonGrafico.Click

        ShortCodeAutore = Label1.Text

        ShortCodeVerifica = LblAndrusPLS.Text

        OpenWindowsOut = True

        Pict_Graph.Visible = True

        VD.ActiveDocument.Redraw(False)

        Grafico()

        canvasVD.Zoom("l", 0, 0, 0, 0)

        Application.DoEvents()

        Pict_Graph.BringToFront()

    End Sub

    ''' <summary>
    ''' Builds the report in the text control. An optional theory document comes first, then general
    ''' data, stratigraphy, both grids and the potential index label. TeoriaInclusa tells
    ''' ReportAndruss whether to print its own title.
    ''' </summary>
    Private Sub PushButtonReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonReport.Click

        Pict_Graph.Visible = False
        Pict_Esporta.Visible = True
        Pict_Esporta.SetBounds(0, 0, ClientRectangle.Width, ClientRectangle.Height)
        Application.DoEvents()
        OpenWindowsOut = True

        TXTextControl1.Text = ""

        Dim pathd As String

        ' Path pattern: <app folder>\Report\<Language>\Andrus-Stokoe_<Language>.doc, appended as a
        ' Word document.
        pathd = My.Application.Info.DirectoryPath & "\Report\" & Trim(Language) & "\Andrus-Stokoe_" & Language & ".doc"

        Cursor = Cursors.AppStarting

        TeoriaInclusa = False

        If FileExists(pathd) And ReportOpzioniStampaTeoriaIncludi = True Then

            If FileExists(pathd) Then

                TXTextControl1.Append(pathd, TXTextControl.StreamType.MSWord, CType(8, TXTextControl.AppendSettings))

                TeoriaInclusa = True

            End If

        End If

        ' Moves the view to the top of the last page, so the next appends show up where they land.
        TXTextControl1.ScrollLocation = New Point(TXTextControl1.ScrollLocation.X, TXTextControl1.GetPages()(TXTextControl1.GetPages().Count).Bounds.Top)


        If ReportOpzioniStampaDatigeneraliIncludi <> 0 Then

            DatiGeneraliStampa(TXTextControl1)
            StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)

        End If


        Application.DoEvents()


        If ReportOpzioniStampaStratigrafiaIncludi <> 0 Then

            Call StratigrafiaStampa(TXTextControl1)
            StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)

        End If

        Application.DoEvents()



        ReportAndruss(TXTextControl1, gr22, gr23)


        TXTextControl1.ScrollLocation = New Point(TXTextControl1.ScrollLocation.X, TXTextControl1.GetPages()(TXTextControl1.GetPages().Count).Bounds.Top)

        StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        StampaF(TXTextControl1, Label44.Text, False, False, 0, 0)

        Cursor = Cursors.Default

    End Sub

    Private Sub PushButtonVerifica_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonVerifica.Click

        Imageversione.Visible = False

        LabelVersione.Visible = False

        Calcolo()

    End Sub

    ''' <summary>
    ''' Writes a title only if no theory document was included. It then sets two tab entries and
    ''' appends gr2 as a table, the MSF line and gr3 as a table.
    ''' </summary>
    Sub ReportAndruss(ByRef TXTextControl1 As TXTextControl.TextControl, ByRef gr2 As C1.Win.C1FlexGrid.C1FlexGrid, ByRef gr3 As C1.Win.C1FlexGrid.C1FlexGrid)

        Dim st As String
        Dim str As Object
        Dim indicepls As Object
        Dim aFormat(2, 2) As Single

        If TeoriaInclusa = False Then

            st = "Andrus Stokoe (1997)" & vbCrLf

            StampaF(TXTextControl1, st, True, False, 0, 0)

        End If

        'Titolo 1
        aFormat(1, 1) = 8
        aFormat(1, 2) = 1
        aFormat(2, 1) = 8.2
        aFormat(2, 2) = 2

        Manage_TabTx(TXTextControl1, aFormat)

        StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)

        str = Flex_Table_TextControl(gr2, TXTextControl1, ColoreIntestazione1, ReportOpzioniStampaTabelleBordi)

        Application.DoEvents()

        ' MSF is parsed back from LabelMSF6 as set by Calcolo, so the report shows the value
        ' formatted there to two decimals.
        indicepls = ValR(LabelMSF6.Text)

        StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        st = Lr(146, "Correzione per la magnitudo") & " (MSF)" & vbTab & indicepls
        StampaF(TXTextControl1, st & vbCrLf & vbCrLf, False, False, 0, 0)

        str = Flex_Table_TextControl(gr3, TXTextControl1, ColoreIntestazione1, ReportOpzioniStampaTabelleBordi)

        Application.DoEvents()

    End Sub


    ''' <summary>
    ''' Counts rows before the first zero depth, as SISMICA_CARICADATI does. If no row reads zero
    ''' the loop ends without Return, and the function yields the Short default 0.
    ''' </summary>
    Function Numero_Righe_TotaliE(ByRef grx As C1.Win.C1FlexGrid.C1FlexGrid) As Short

        Dim i As Short

        For i = 1 To grx.Rows.Count - 1
            If ValR(grx.Item(i, 1)) = 0 Then
                Return i - 1

            End If
        Next i

    End Function

    Private Sub gr22_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gr22.MouseMove

        ' Arrow cursor over the row-label column and the validity column, and a text cursor over
        ' the editable fines column.
        If gr22.MouseCol = 2 Or gr22.MouseCol = 0 Then 'ASSEGNAZIONE TUTTI
            gr22.Cursor = Cursors.Arrow
        Else
            gr22.Cursor = Cursors.IBeam
        End If


    End Sub

    ''' <summary>
    ''' The validity column edits through a ComboBox because of its DataMap. DropDownList stops free
    ''' text outside the two mapped values, and the list height is fixed at 120 pixels.
    ''' </summary>
    Private Sub gr22_SetupEditor(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gr22.SetupEditor

        If e.Col = 2 Then

            Dim cb As ComboBox = gr22.Editor
            cb.DropDownStyle = ComboBoxStyle.DropDownList
            cb.IntegralHeight = False
            cb.DropDownHeight = 120

        End If

    End Sub

#End Region

End Class
