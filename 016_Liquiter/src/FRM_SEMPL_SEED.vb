' Runs the Seed and Idriss liquefaction check for one soil profile. Layer inputs are edited in
' gr2, and Calcolo steps down in 0.2 m increments below the water table to fill the result grid
' gr3, which the graph and the report are then built from. LoadDati copies the layer values and
' the ER, sampler and borehole-diameter settings from shared globals into the controls, and
' SalvaDati writes them back. Grafico draws from grtemp, which RiempiGrdTempE fills at the end of
' Calcolo, so the graph shows the last calculation. The clipboard, print and save commands pick
' their target by visibility: the report text control first, then the graph, otherwise gr3.
#Region "Imports"

Imports System.Math
Imports Dormeto
Imports C1.Win.C1FlexGrid
Imports TXTextControl

#End Region

Partial Friend Class FRM_SEMPL_SEED
    Inherits System.Windows.Forms.UserControl
'§§SEED

    Dim canvasVD As New Class_VD
    ''' <summary>
    ''' Maps the codes 1, 2 and 3 to their translated validity labels. The Load handler sets it as
    ''' the DataMap of gr2 column 2, so that column stores integer codes but shows text.
    ''' </summary>
    Dim list As New Collections.Specialized.ListDictionary
    ''' <summary>
    ''' Created in code rather than by the designer. The Load handler uses it to attach the
    ''' magnitude-correction hint to Label25.
    ''' </summary>
    Dim ToolTip1 As New System.Windows.Forms.ToolTip

    ''' <summary>
    '''     Pan
    ''' </summary>
    Public Sub GraficoPan()
        ' Acts on VD's active document whichever panel is visible, unlike Zoom, which checks
        ' visibility first.
        VD.ActiveDocument.CommandAction.Pan()
    End Sub

    Public Sub Pan()
        GraficoPan() :      Return
    End Sub


    ''' <summary>
    '''     Zoom
    ''' </summary>
    ''' <param name="c"></param>
    Public Sub Zoom(ByRef c As String)
        ' The report panel takes priority over the graph. When neither is visible the request is
        ' ignored, because the result grid has no zoom here.
        If Pict_Esporta.Visible = True Then
            TextControlZoom(c, TXTextControl1)
        ElseIf Pict_Graph.Visible = True Then
            canvasVD.Zoom(c, 0, 0, 0, 0)
        End If
    End Sub

    Private Sub canvas_MouseMove(ByRef Button As Short, ByRef Shift As Short, ByRef x As Single, ByRef y As Single)

    End Sub

    Public Sub SincronizzaFlexStrati()
        Dim Jrow As Short
        Dim I As Integer
        Dim stringa As String = String.Empty, stringa1 As String = String.Empty
        ' With no layers, the grid is left exactly as it was.
        If NstratiGenerale = 0 Then Exit Sub
        Jrow = NstratiGenerale + 1
        gr2.Rows.Count = Jrow
        ' Runs to the upper bound of Strato rather than to NstratiGenerale. The row count set just
        ' above therefore has to cover that bound.
        For I = 1 To UBound(Strato)
            stringa1 = "(" & I & ") - " & Strato(I).Descrizione
            gr2(I, 0) = stringa1
        Next I
    End Sub


    Public Sub LoadDati()
        ' Any failing step is skipped and the loop continues, so one bad layer leaves its cells
        ' unset instead of stopping the load.
        On Error Resume Next
        Dim I As Integer
        ' A missing or non-positive ratio falls back to 0.6, the first entry of ComboER2, which
        ' gives an ER correction of 1.00.
        If EC8_SPT_Energy_Ratio_ER <= 0 Then EC8_SPT_Energy_Ratio_ER = 0.6
        ComboER2.Text = CStr(EC8_SPT_Energy_Ratio_ER)
        If Campionatorestandard = True Then Option1.Checked = True
        If Campionatorenonstandard = True Then Option2.Checked = True
        ' When neither sampler flag is set, standard is chosen and also stored back, so that
        ' Calcolo sees one checked option.
        If Campionatorestandard = False And Campionatorenonstandard = False Then
            Campionatorestandard = True
            Option1.Checked = True
        End If
        ' Non-positive diameters default to 100, which is below the 115 threshold, so the diameter
        ' correction stays at 1.
        If Diametroforo <= 0 Then Diametroforo = 100
        TextDiametroforo.Text = CStr(Diametroforo)
        ' The grid grows only when there are at least as many layers as rows. The header row takes
        ' the extra row.
        If NstratiGenerale >= gr2.Rows.Count Then gr2.Rows.Count = NstratiGenerale + 1
        For I = 1 To NstratiGenerale
            gr2(I, 0) = I & "-" & Strato(I).Descrizione
            ' Only the displayed value is capped at 35; Strato1 itself keeps the larger number
            ' until SalvaDati or Calcolo reads the grid back.
            If Strato1(I).dr > 35 Then
                gr2(I, 1) = 35
            Else
                gr2(I, 1) = Strato1(I).dr
            End If
            ' Older data may hold the label text instead of the code. Both forms are converted to
            ' the digit strings "1" to "3", which the column-2 DataMap understands.
            Select Case Strato1(I).Validita
                Case "Valido per sabbie pulite", "1"
                    Strato1(I).Validita = 1
                Case "Valido per sabbie-limose e limi", "2"
                    Strato1(I).Validita = 2
                Case "Non valido", "3"
                    Strato1(I).Validita = 3
                Case Else
            End Select
            ' An empty value becomes code 1. Text matching none of the cases survives, so
            ' Integer.Parse fails on it, and On Error Resume Next leaves that cell unset.
            If Strato1(I).Validita.Length = 0 Then Strato1(I).Validita = 1
            gr2.SetData(I, 2, Integer.Parse(Strato1(I).Validita))
        Next I

    End Sub
    Public Sub SalvaDati()
        ' ReDim without Preserve drops every earlier entry, so all of Strato1 is rebuilt from the
        ' grid below.
        ReDim Strato1(NstratiGenerale)
        gr2.Rows.Count = NstratiGenerale + 1

        For r0 = 1 To NstratiGenerale
            Strato1(r0).dr = ValR(gr2(r0, 1))
            ' An empty validity cell is saved as an empty string. LoadDati later turns this back
            ' into code 1.
            If String.IsNullOrEmpty(gr2(r0, 2)) Then
                Strato1(r0).Validita = ""
            Else
                Strato1(r0).Validita = gr2(r0, 2)
            End If

        Next r0
        ' The scalar settings go back to the same globals that LoadDati reads, so a save and then
        ' a load round-trips them.
        EC8_SPT_Energy_Ratio_ER = ValR(ComboER2.Text)
        Campionatorestandard = Option1.Checked
        Campionatorenonstandard = Option2.Checked
        Diametroforo = ValR(TextDiametroforo.Text)
    End Sub


    ''' <summary>
    ''' Packs the computed rows of gr3 into a 1-based string matrix and hands it to
    ''' FRM_SISMICA.CaricaDati. Row and column 0 of the matrix are left unused.
    ''' </summary>
    Public Function SISMICA_CARICADATI()
        Dim Jrow As Short
        Dim Jfineterreno As Short
        Jfineterreno = 0
        Dim CSR As Single
        Dim m As Integer, p As Integer
        Dim a(,) As String
        With gr3
            ' Column 1 holds the depth. Calcolo clears the grid first, so the first row with a
            ' zero or empty depth marks the end of the results. If every row is filled,
            ' Jfineterreno stays 0 and an empty matrix is sent.
            For Jrow = 1 To .Rows.Count - 1
                If ValR(gr3(Jrow, 1)) = 0 Then
                    Jfineterreno = Jrow - 1
                    Exit For
                End If
            Next Jrow
        End With
        ReDim a(Jfineterreno, 7)

        For Jrow = 1 To Jfineterreno
            a(Jrow, 1) = gr3(Jrow, 1)
            a(Jrow, 2) = gr3(Jrow, 2)
            a(Jrow, 3) = gr3(Jrow, 3)
            ' Column 8 times column 3. For example, 0.25 and 85.000 give 21.25, stored with two
            ' decimals.
            CSR = ValR(gr3(Jrow, 8)) * ValR(gr3(Jrow, 3))
            a(Jrow, 4) = VB6_Format(CSR, "0.00", "")
            a(Jrow, 5) = gr3(Jrow, 8)
            a(Jrow, 6) = gr3(Jrow, 7)
            a(Jrow, 7) = gr3(Jrow, 9)
        Next Jrow

        FRM_SISMICA.CaricaDati(a)

        ' The function has no declared type, so True is returned as an Object.
        Return True
    End Function

    Public Sub Calcolo()

        ' Errors on any line are skipped silently. A failing row can therefore leave partial
        ' values without stopping the loop.
        On Error Resume Next

        Dim r As Single

        Dim Qi As Single, Qf As Single
        CalcolaSeed = True
        ' Clears every data cell from row 1 down, so a longer earlier run cannot leave stale rows.
        ' SISMICA_CARICADATI relies on this, as it stops at the first empty depth.
        gr3.SetData(gr3.GetCellRange(1, 0, gr3.Rows.Count - 1, gr3.Cols.Count - 1), "")
        Dim sFinenessFraction As String

        ' Preserve keeps the existing entries while the array is sized to the layer count. The
        ' values are then overwritten from gr2 columns 1 and 2, so unsaved edits in the grid are
        ' used.
        ReDim Preserve Strato1(NstratiGenerale)
        For j = 1 To NstratiGenerale
            Strato1(j).dr = ValR(gr2(j, 1))
            Strato1(j).Validita = Trim(gr2(j, 2))
        Next j
        Dim I As Short
        'il rtot per grafico
        If Strato(NstratiGenerale).Qf <= 20 Then
            Rtot = (Strato(NstratiGenerale).Qf - Profonditafaldagenerale) / 0.2
        ElseIf Strato(NstratiGenerale).Qf > 20 Then
            Rtot = (20 - Profonditafaldagenerale) / 0.2
        End If

        Dim CE As Single
        Dim CB As Single
        Dim CR As Single
        Dim CS As Single
        Dim MSF As Single
        Dim MSFX1 As Single
        Dim Strato11 As Short
        Dim Strato1Validita As Byte
        Dim i1 As Short
        Dim PressioneTotale1 As Single
        Dim QImp As Single
        Dim QfTot As Single
        Dim rd As Single
        Dim CRR As Single
        Dim CSR As Single
        Dim N160cs As Single
        Dim ValiditaSeedIdriss As LiquiterCore.ValiditaMetodoSeedIdriss
        CS = 1
        ' Only two values are used: 1 for the standard sampler and 1.1 for the non-standard one,
        ' even though LabelCS shows "1.1-1.3".
        If Option1.Checked Then CS = 1
        If Option2.Checked Then CS = 1.1
        CB = 1
        Diametroforo = ValR(TextDiametroforo.Text)
        ' These thresholds must match TextDiametroforo_TextChanged, which shows the same factor on
        ' LabelCb1. For example, 130 gives 1.05, while exactly 115 still gives 1.
        If Diametroforo <= 115 Then
            CB = 1
        ElseIf Diametroforo > 115 And Diametroforo <= 150 Then
            CB = 1.05
        ElseIf Diametroforo > 150 Then
            CB = 1.15
        End If

        CR = 1
        ' Normalised to a ratio of 0.6, so 0.75 gives 1.25. An empty or unparsable combo text
        ' gives 0, and the next line then turns the factor into 1.
        CE = Val(ComboER2.Text) / 0.6
        If CE <= 0 Then CE = 1

        With gr3
            sFinenessFraction = ""
            ' These arrays are indexed by layer from 1, with element 0 unused. They hold the
            ' thickness (Qf minus Qi), Gamma and Gammasaturo of each layer and are passed
            ' unchanged to every CalcPress call.
            Dim sg() As Single = New Single(NstratiGenerale) {}
            Dim sc() As Single = New Single(NstratiGenerale) {}
            Dim su() As Single = New Single(NstratiGenerale) {}
            For j = 1 To NstratiGenerale
                sg(j) = Strato(j).Qf - Strato(j).Qi
                sc(j) = Strato(j).Gamma
                su(j) = Strato(j).Gammasaturo
            Next j

            ' The foundation overload data is set up once, ahead of the depth loop in which
            ' CalcPress is called for each row.
            GSPressure.PressureInizializzaSovraccarico(
                DatiGenerali_FondazioneBase,
                DatiGenerali_FondazioneLunghezza,
                DatiGenerali_FondazioneMetodoStatoTensionale + 1,
                DatiGenerali_FondazionePoisson,
                DatiGenerali_FondazioneCarico)
            ' The factor depends only on magnitude and the analysis options, so it is computed
            ' once for all rows. LabelMSF keeps it for ReportSeedIdriss to read back.
            MSF = CSng(GSMSF.MSFCalcolo(Magnitudo1, OpzAnalisi_MSFAssegnato, OpzAnalisi_MSFAssegnato_Valore, OpzAnalisi_MSFSelezionaMetodoAuto, OpzAnalisi_MSFIdriss, OpzAnalisi_MSFBoulanger, OpzAnalisi_MSFAndruss, LiquiterCore.MSFMETODI.MSF_IDRISS1990))


            LabelMSF.Text = VB6_Format(MSF, "0.00", "")
            'Numero in colonna
            For j = 1 To Rtot
                ' Row j lies j × 0.2 below the water table. With water at 2.0, row 1 is at 2.20
                ' and row 5 is at 3.00.
                Profonditastrato = (Profonditafaldagenerale + (j * 0.2))
                .Item(j, 0) = j
                .Item(j, 1) = VB6_Format(Profonditastrato, "0.00", "")
                ' The layer containing this depth supplies the blow count, the Strato1 value and
                ' the validity code used for the row.
                i1 = FindStrato(Profonditastrato)
                ' This reads back the depth just written to column 1, converted to a number, and
                ' passes it both to CalcPress and to SeedIdriss.
                PressioneTotale1 = CSng(ValR(gr3(j, 1)))

                'PRESSIONE TOTALE E PRESSIONE EFFETTIVA

                GSPressure.CalcPress(DatiGenerali_FondazionePoisson, _
                                           sg, sc, su, NstratiGenerale, _
                                           PressioneTotale1, _
                                           0, _
                                           Profonditafaldagenerale, _
                                           Pressionetotale, Pressioneeffettiva, 0)
                ' When the effective pressure is non-positive, columns 4 to 10 show "--" and the
                ' jump skips the remaining steps. Columns 2 and 3 stay empty because the grid was
                ' cleared earlier.
                If Pressioneeffettiva <= 0 Then
                    gr3(j, 4) = "--"
                    gr3(j, 5) = "--"
                    gr3(j, 6) = "--"
                    gr3(j, 7) = "--"
                    gr3(j, 8) = "--"
                    gr3(j, 9) = "--"
                    gr3(j, 10) = "--"
                    GoTo etichettaseed

                End If
                .Item(j, 2) = VB6_Format(Pressionetotale, "0.000", "")
                .Item(j, 3) = VB6_Format(Pressioneeffettiva, "0.000", "")

                ' The codes are the integers stored through the column-2 DataMap. A value other
                ' than 1, 2 or 3 leaves ValiditaSeedIdriss as the previous row set it.
                If ValR(Strato1(i1).Validita) = 1 Then
                    ValiditaSeedIdriss = LiquiterCore.ValiditaMetodoSeedIdriss.Valido_per_sabbie_pulite
                ElseIf ValR(Strato1(i1).Validita) = 2 Then
                    ValiditaSeedIdriss = LiquiterCore.ValiditaMetodoSeedIdriss.Valido_per_sabbie_limose_limi
                ElseIf ValR(Strato1(i1).Validita) = 3 Then
                    ValiditaSeedIdriss = LiquiterCore.ValiditaMetodoSeedIdriss.Non_Valido1

                End If
                If ValiditaSeedIdriss = LiquiterCore.ValiditaMetodoSeedIdriss.Non_Valido1 Then
                    .Item(j, 10) = TERRENO_NON_SUSCETTIBILE_DI_LIQUEFAZIONE_RES
                Else
                    ' QImp is reset before each call, so the QImp > 0 test below only passes when
                    ' SeedIdriss writes a positive value for this row.
                    QImp = 0
                    'CALCOLA SEED IDRISS

                    GSMethodNSPT.SeedIdriss _
                                       (Pressionetotale, _
                                       Pressioneeffettiva, _
                                       Strato(i1).Numerocolpi, Strato1(i1).dr, _
                                       Accelerazionemax, _
                                       Magnitudo1, ValiditaSeedIdriss, _
                                       PressioneTotale1, MSF, _
                                       QfTot, rd, _
                                       CRR, CSR, QImp, _
                                       N160, N160cs, CE, CB, CR, CS)




                    .Item(j, 4) = VB6_Format(QfTot, "0.000", "")
                    .Item(j, 5) = VB6_Format(N160cs, "0.000", "")
                    .Item(j, 6) = VB6_Format(rd, "0.000", "")
                    If QImp > 0 Then
                        .Item(j, 7) = VB6_Format(CRR, "0.000", "")
                        .Item(j, 8) = VB6_Format(CSR, "0.000", "")
                        .Item(j, 9) = VB6_Format(QImp, "0.00", "")
                        ' A factor at or below the normative value marks the row as susceptible.
                        ' For example, 1.10 against 1.25 is susceptible, while 1.40 is not.
                        If QImp <= FattoreSicurezzaNormativa Then
                            .Item(j, 10) = TERRENO_SUSCETTIBILE_DI_LIQUEFAZIONE_RES
                        Else
                            .Item(j, 10) = TERRENO_NON_SUSCETTIBILE_DI_LIQUEFAZIONE_RES
                        End If
                    Else
                        ' No positive factor means there is nothing to show for columns 7 to 9,
                        ' and the row is reported as not susceptible.
                        .Item(j, 7) = "--"
                        .Item(j, 8) = "--"
                        .Item(j, 9) = "--"
                        .Item(j, 10) = TERRENO_NON_SUSCETTIBILE_DI_LIQUEFAZIONE_RES   'Non Liquefatto
                    End If
                End If
etichettaseed:
            Next j
        End With

        Dim QE As Single = 2
        i1 = FindStrato(QE)
        ' Copies the depth and column 9 into grtemp, which Grafico plots. Without this call, the
        ' graph would keep an earlier run.
        RiempiGrdTempE(gr3, 9, Rtot)

        ' A water table below the 20 m cap gives a negative Rtot. In that case the depth loop
        ' never ran, and the index is not recomputed.
        If (Rtot) < 0 Then Return
        Dim dr() As Single, Qprof() As Single
        ReDim dr(Rtot)
        ReDim Qprof(Rtot)

        ' Depths are rebuilt with the same formula as in the main loop, so Qprof(j) matches the
        ' value in gr3 column 1 of row j.
        For j = 1 To Rtot
            Qprof(j) = (Profonditafaldagenerale + (j * 0.2))
            dr(j) = ValR(gr3.GetData(j, 9))
        Next j


        ' The label's text is replaced by the index result. PushButtonGrafico_Click and
        ' PushButtonReport_Click both read Label38 afterwards.
        Label38.Text = IndicePotenzialeLiquefazione(Qprof, dr)
        Return
    End Sub

    Private Sub Grafico()
        ' The graph data comes only from grtemp, so Calcolo must have run for the plot to show
        ' current values.
        Fill_Matrix_SE(grtemp, 1, 0, 0, 1, OpzioniGrafici_EtichetteValori)
        canvasVD.Init((VD), True, True)
        Draw_mod(Nothing, canvasVD, "", "")
    End Sub

    'zoom per il gruppo testo
    Private Sub ComboZoom_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComboZoom.SelectedIndexChanged
        Dim tx As Short
        tx = ValR(ComboZoom.Text)
        ' Only zoom factors strictly between 10 and 200 are applied. For example, "150" is
        ' accepted, while "200" or non-numeric text is ignored.
        If tx > 10 And tx < 200 Then
            TXTextControl1.ZoomFactor = tx
        End If
    End Sub
    Public Sub Esporta()
        ' Errors from any branch jump to errori. Error number 2 is swallowed without a message,
        ' and every other error is shown.
        On Error GoTo errori
        If Pict_Esporta.Visible = True Then
            TextControlSalva()
        ElseIf Pict_Graph.Visible = True Then
            GraficoSalva()
        Else
            ' With neither panel visible, the result grid gr3 is exported as text. The file name
            ' is taken from Label1, and a cancelled dialog ends without saving.
            Dim mySaveFileDialog As New SaveFileDialog
            mySaveFileDialog.FileName = Label1.Text
            mySaveFileDialog.Filter = "File txt (*.txt)|*.txt"
            mySaveFileDialog.Title = "Save As"
            mySaveFileDialog.OverwritePrompt = True
            If mySaveFileDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
            Flex_salvaE(gr3, mySaveFileDialog.FileName)
        End If
        Exit Sub
errori:
        If Err.Number = 2 Then
        Else
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        End If
    End Sub

    Public Sub Stampa()
        If Pict_Esporta.Visible = True Then
            TextControlPrint()
        ElseIf Pict_Graph.Visible = True Then

            GraficoStampa()
        Else
            ' Prints the whole data area of gr3 from row 1 and column 1, leaving out the header
            ' row and the index column.
            Flex_PrintSelectionE(gr3, 1, 1, gr3.Rows.Count - 1, gr3.Cols.Count - 1)
        End If
    End Sub
    Public Sub Chiudi()
        ' Clearing the flag and hiding both panels makes the later Copia, Stampa and similar
        ' commands fall back to gr3.
        OpenWindowsOut = False
        Pict_Esporta.Visible = False
        Pict_Graph.Visible = False
        Pict_Graph.SendToBack()
    End Sub
    Public Sub Copia()
        If Pict_Esporta.Visible = True Then
            TextControlCopy()
        ElseIf Pict_Graph.Visible = True Then
            graficoCopia()
        Else
            ' The true argument is passed on to Flex_Copia_Incolla_Seleziona unchanged; its
            ' meaning is set there.
            Flex_Copia_Incolla_Seleziona(gr3, OPERAZIONEFLEX.FLxCOPIA, True)
        End If
    End Sub

    Public Sub Taglia()
        If Pict_Esporta.Visible = True Then
            TextControlCut()
        ElseIf Pict_Graph.Visible = True Then
            GraficoTaglia()
        Else
            Flex_Copia_Incolla_Seleziona(gr3, OPERAZIONEFLEX.FLxtaglia, True)

        End If
    End Sub

    Public Sub Incolla()
        If Pict_Esporta.Visible = True Then
            TextControlPaste()
        ElseIf Pict_Graph.Visible = True Then
            GraficoPaste()
        Else
            Flex_Copia_Incolla_Seleziona(gr3, OPERAZIONEFLEX.flxINCOLLA, True)

        End If
    End Sub
    Public Sub GraficoSalva()
        ' Errors are recorded rather than raised, so each step checks Err.Number itself before
        ' continuing.
        On Error Resume Next
        Dim mySaveFileDialog1 As New SaveFileDialog
        With mySaveFileDialog1

            .Filter = "Bitmap (*.BMP)|*.bmp"
            ' The dialog's result is not checked. A cancelled dialog leaves FileName empty, and
            ' the length test stops there.
            .ShowDialog()
            ' Lets the form repaint after the dialog closes, before the export starts.
            Application.DoEvents()
            If Len(.FileName) = 0 Then Exit Sub
            If Err.Number <> 0 Then Exit Sub
            canvasVD.ExportImage(.FileName)
            If Err.Number <> 0 Then MsgBox(Err.Description)
        End With
    End Sub

    Public Sub graficoCopia()
        ' Clearing the clipboard first means that nothing earlier is left there if the canvas copy
        ' puts nothing on it.
        My.Computer.Clipboard.Clear()
        canvasVD.Copy()

    End Sub
    Public Sub GraficoTaglia()
        ' Cut is treated the same as copy, so the graph stays unchanged.
        canvasVD.Copy()
    End Sub

    Public Sub GraficoPaste()

    End Sub

    Public Sub GraficoStampa()
        canvasVD.PrintPreview()
    End Sub

    Public Sub TextControlSalva()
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

    Public Sub FRM_SEMPL_SEED_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        TableLayoutPanel1.Dock = DockStyle.Fill

        Pict_Graph.Dock = DockStyle.Fill
        TXTextControl1.Dock = DockStyle.Fill
        Pict_Esporta.Dock = DockStyle.Fill
        VD.Dock = DockStyle.Fill

        ' The graph panel starts behind the other docked controls. PushButtonGrafico_Click brings
        ' it forward when a graph is drawn.
        Pict_Graph.SendToBack()
        gr2.Dock = DockStyle.Fill

        gr3.Dock = DockStyle.Fill

        Dim str_Renamed, str1_Renamed, str2_Renamed, str3_Renamed As String
        str_Renamed = " "
        str1_Renamed = str_Renamed & Lr(334, "Dati richiesti") & ": NSPT, Dr"
        LabelInfo_panel.Text = "Seed e Idriss"
        PushButton1.Text = Lr(142, "Controllo dati")
        PushButtonVerifica.Text = Lr(143, "Calcola")
        PushButtonGrafico.Text = Lr(144, "Grafico")

        PushButtonReport.Text = Lr(145, "Report")
        ToolTip1.SetToolTip(Label25, Lr(146, "Correzione per la magnitudo"))
        Option1.Text = Lr(467, "Tipo di campionatore standard")
        Option2.Text = Lr(468, "Tipo di campionatore non-standard")
        Label24.Text = Lr(466, "Diametro foro sondaggio")
        Label38.Text = Lr(147, "Potenziale liquefazione")

        ' All rows are made absolute first. Row 1 is then switched to percent, so it takes the
        ' space left after the header and the button row.
        For Each rs As RowStyle In TableLayoutPanel1.RowStyles
            rs.SizeType = SizeType.Absolute
        Next

        LabelInfo_panel.Height = LabelInfo_panel.Font.Height + 10
        ' The header row follows the font height plus a 10-pixel margin, so it scales with the
        ' font in use.
        TableLayoutPanel1.RowStyles(0).Height = LabelInfo_panel.Font.Height + 10

        TableLayoutPanel1.RowStyles(2).Height = TableLayoutPanel2.Height

        TableLayoutPanel1.RowStyles(1).SizeType = SizeType.Percent
        TableLayoutPanel1.Dock = DockStyle.Fill
        Flex_HeaderGriglia(gr2, TextAlignEnum.CenterTop, 80)
        Flex_Body(gr2, TextAlignEnum.RightTop)

        With gr2
            .Styles.EmptyArea.BackColor = Color.FromArgb(156, 189, 232)
            .ExtendLastCol = True
            .Rows(0).Height = 80
            gr2(0, 0) = Lr(284, "Strato") & vbNewLine & "Nr."
            gr2(0, 1) = Lr(358, "Frazione fine") & vbNewLine & "(%)"
            gr2(0, 2) = Lr(321, "Validità")
            str1_Renamed = Lr(336, "Valido per sabbie pulite")
            str2_Renamed = Lr(337, "Valido per sabbie-limose e limi")
            str3_Renamed = Lr(338, "Non valido")
            ' The dictionary is cleared before the codes are added again, so ListDictionary.Add
            ' does not fail on duplicate keys if Load runs more than once.
            list.Clear()
            list.Add(1, str1_Renamed)
            list.Add(2, str2_Renamed)
            list.Add(3, str3_Renamed)
            ' With this map, the cell keeps the integer code that LoadDati and Calcolo use, and
            ' shows the translated label.
            .Cols(2).DataMap = list
        End With


        Flex_HeaderGriglia(gr3, TextAlignEnum.CenterTop, 80)
        Flex_Body(gr3, TextAlignEnum.RightTop)

        With gr3
            .ExtendLastCol = False
            .Rows(0).Height = 80
            'Colonne
            gr3.Item(0, 0) = VERIFICA_RES
            gr3.Item(0, 1) = PROFONDITA_RES
            gr3.Item(0, 2) = PRESSIONELITOSTATICATOTALE_RES
            gr3.Item(0, 3) = PRESSIONEVERTICALEEFFETTIVA_RES
            gr3.Item(0, 4) = CORREZIONEPRESSIONELITOSTATICA_RES
            gr3.Item(0, 5) = "(N1)60cs"
            gr3.Item(0, 6) = COEFFICIENTERIDUTTIVO_RES
            gr3.Item(0, 7) = RESISTENZALIQUEFAZIONE_RES
            gr3.Item(0, 8) = SFORZOTAGLINORMALIZZATO_RES
            gr3.Item(0, 9) = COEFFICIENTESICUREZZA_RES
            gr3.Item(0, 10) = SUSCETTIBILITALIQUEFAZIONE_RES

        End With

        'riempie le combobox
        With ComboER2
            .Items.Clear()
            .Items.Add("0.6")
            .Items.Add("0.65")
            .Items.Add("0.7")
            .Items.Add("0.75")
            .Items.Add("0.8")
            ' Selecting index 0 raises SelectedIndexChanged, which sets LabelCe1 to 1.00 before
            ' any data is loaded.
            .SelectedIndex = 0
        End With

        'Context menu
        gr2.ContextMenuStrip = CreateContextMenu(Tipomenu.Assegnatutti, AddressOf CommandBars2_Execute)
        gr3.ContextMenuStrip = CreateContextMenu(Tipomenu.Griglia, AddressOf CommandBars2_Execute)
        TXTextControl1.ContextMenuStrip = CreateContextMenu(Tipomenu.TextControl, AddressOf CommandBars2_Execute)
        VD.ContextMenuStrip = CreateContextMenu(Tipomenu.Vdraw, AddressOf CommandBars2_Execute)


    End Sub

    Public Sub GraphicExport()
        If Pict_Graph.Visible = True Then canvasVD.ExportGraphic()
    End Sub
    Public Sub RiempiGrdTempE(ByRef gr As C1FlexGrid, ByRef Jcol As Short, ByVal Rtot As Integer)
        Dim g1 As CellRange
        g1 = New CellRange
        ' grtemp gets the same row count as the source grid, so row N of both grids refers to the
        ' same depth step.
        grtemp.Rows.Count = gr.Rows.Count
        g1 = grtemp.GetCellRange(1, 1, gr.Rows.Count - 1, 2)

        ' Columns 1 and 2 are cleared first, so rows beyond Rtot from a longer earlier run are not
        ' plotted.
        grtemp.SetData(g1, "")

        With gr
            For N As Integer = 1 To Rtot
                grtemp(N, 1) = gr.Item(N, 1)
                grtemp(N, 2) = gr.Item(N, Jcol)
            Next
            .Redraw = True
        End With

    End Sub

    Private Sub LbGraFicoStampa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        GraficoStampa()
    End Sub
    Private Sub LbSalva_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbSalva.Click
        TextControlSalva()
    End Sub
    Private Sub Pict_Graph_Resize(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs)
    End Sub
    Private Sub Pict_Esporta_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pict_Esporta.Resize
    End Sub
    Private Sub LbEsci_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbEsci.Click
        Pict_Esporta.Visible = False

    End Sub
    Private Sub LbGraFicoCopia_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        graficoCopia()
    End Sub
    Private Sub LbGraFicoEsci_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Pict_Graph.Visible = False
    End Sub
    Private Sub LbGraFicoEsporta_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        GraficoSalva()
    End Sub


    Private Sub PushButton1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButton1.Click
        ' Checks only the gr2 layer inputs, labelled "NSPT". The false argument is passed to
        ' VerificaInputE as is.
        VerificaInputE("NSPT", False, gr2)

    End Sub

    Private Sub PushButtonGrafico_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonGrafico.Click

        OpenWindowsOut = True
        ' The shared globals take the current text of Label1 and of Label38 (the liquefaction
        ' index after Calcolo), presumably for the drawing code.
        ShortCodeAutore = Label1.Text
        ShortCodeVerifica = Label38.Text
        Pict_Graph.Visible = True

        ' Redraw is called with False on VD's active document before the drawing is rebuilt.
        VD.ActiveDocument.Redraw(False)


        Grafico()
        ' The zoom is applied after Grafico has built the drawing, so it acts on the new content.
        canvasVD.Zoom("l", 0, 0, 0, 0)
        Application.DoEvents()
        Pict_Graph.BringToFront()
    End Sub
    Private Sub PushButtonReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonReport.Click

        Pict_Esporta.Visible = True
        OpenWindowsOut = True
        Cursor = Cursors.AppStarting
        TXTextControl1.HideSelection = True

        Application.DoEvents()
        TXTextControl1.Text = String.Empty
        ' The theory document is looked up per language, as
        ' Report\<Language>\Seed-Idriss_<Language>.doc under the application folder.
        Dim filep As String = My.Application.Info.DirectoryPath & "\Report\" & Trim(Language) & "\Seed-Idriss_" & Language & ".doc"
        Cursor = Cursors.AppStarting
        TeoriaInclusa = False
        ' The theory is appended only when the file exists and the option equals 1. TeoriaInclusa
        ' records this so that ReportSeedIdriss prints its reference heading only when no theory
        ' text was added.
        If FileExists(filep) And ReportOpzioniStampaTeoriaIncludi = 1 Then
            If FileExists(filep) Then
                TXTextControl1.Append(filep, TXTextControl.StreamType.MSWord, CType(8, TXTextControl.AppendSettings))
                TeoriaInclusa = True
            End If
        End If
        Application.DoEvents()
        ' Scrolls to the top of the page indexed by the page count, which is where the next
        ' sections are appended.
        TXTextControl1.ScrollLocation = New Point(TXTextControl1.ScrollLocation.X, TXTextControl1.GetPages()(TXTextControl1.GetPages().Count).Bounds.Top)
        If ReportOpzioniStampaDatigeneraliIncludi <> 0 Then
            DatiGeneraliStampa(TXTextControl1)

            StampaF(TXTextControl1, vbNewLine, False, False, 0, 0)

        End If
        Application.DoEvents()

        If ReportOpzioniStampaStratigrafiaIncludi <> 0 Then
            StratigrafiaStampa(TXTextControl1)
            StampaF(TXTextControl1, vbNewLine, False, False, 0, 0)
        End If

        TXTextControl1.ScrollLocation = New Point(TXTextControl1.ScrollLocation.X, TXTextControl1.GetPages()(TXTextControl1.GetPages().Count).Bounds.Top)
        ' The tables come from the current grids, so Calcolo should have filled gr3 before the
        ' report is built.
        ReportSeedIdriss(TXTextControl1, gr2, gr3)

        StampaF(TXTextControl1, vbNewLine, False, False, 0, 0)
        ' Ends the report with the liquefaction index text that Calcolo wrote to Label38.
        StampaF(TXTextControl1, Label38.Text, False, False, 0, 0)
        Cursor = Cursors.Default
    End Sub

    Private Sub PushButtonVerifica_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonVerifica.Click
        Calcolo()

    End Sub

    Public Sub ReportSeedIdriss(ByRef TXTextControl1 As TextControl, ByRef gr2 As C1FlexGrid, ByRef gr3 As C1FlexGrid)
        Dim stringa As String
        Dim c As Short
        Dim Magnit As Object
        If TeoriaInclusa = False Then
            stringa = "Seed H. B. Idriss I. M. (1985)" & vbNewLine
            StampaF(TXTextControl1, stringa, True, False, 0, 0)
            StampaF(TXTextControl1, vbNewLine, False, False, 0, 0)
        End If
        ' Indexed from 1, with row 0 and column 0 unused. The widths 8.0/2.0 and 8.1/1.0 are
        ' passed to Manage_TabTx to set the tab layout for the lines that follow.
        Dim ColumnWidth(2, 2) As Single

        ColumnWidth(1, 1) = 8.0
        ColumnWidth(1, 2) = 2.0
        ColumnWidth(2, 1) = 8.1
        ColumnWidth(2, 2) = 1.0

        Manage_TabTx(TXTextControl1, ColumnWidth)

        ' The ER and diameter are read from the controls rather than from the saved globals, so
        ' unsaved edits appear in the report.
        er = ValR(ComboER2.Text)
        stringa = "Energy Ratio (ER)" & vbTab & CStr(er)
        StampaF(TXTextControl1, stringa & vbNewLine, False, False, 0, 0)

        Diametroforo = ValR(TextDiametroforo.Text)
        stringa = Lr(466, "Diametro del foro di sondaggio") & vbTab & Diametroforo & vbTab & "mm" & vbNewLine
        StampaF(TXTextControl1, stringa & vbNewLine, False, False, 0, 0)

        If Campionatorestandard = True Then
            stringa = Lr(467, "Tipo di campionatore standard") & vbNewLine
            StampaF(TXTextControl1, stringa, False, False, 0, 0)
        End If
        If Campionatorenonstandard = True Then
            stringa = Lr(468, "Tipo di campionatore non-standard") & vbNewLine
            StampaF(TXTextControl1, stringa, False, False, 0, 0)
        End If
        'table
        StampaF(TXTextControl1, vbNewLine, False, False, 0, 0)
        c = Flex_Table_TextControl(gr2, TXTextControl1, ColoreIntestazione1, ReportOpzioniStampaTabelleBordi)
        Application.DoEvents()

        ' MSF is read back from LabelMSF, which Calcolo set, so the report shows the value used in
        ' the last calculation.
        Magnit = ValR(LabelMSF.Text)
        stringa = Lr(146, "Correzione per la magnitudo") & "(MSF)" & vbTab & Magnit & vbNewLine
        StampaF(TXTextControl1, vbNewLine, False, False, 0, 0)
        c = Flex_Table_TextControl(gr3, Me.TXTextControl1, ColoreIntestazione1, ReportOpzioniStampaTabelleBordi)
        StampaF(TXTextControl1, vbNewLine, False, False, 0, 0)

        ' CE and CB come from labels that the change handlers keep up to date. They can therefore
        ' differ from the values Calcolo used if the inputs changed after the calculation.
        CE = ValR(LabelCe1.Text)
        stringa = Lr(379, "Correzione per ER") & " (CE)" & vbTab & CE & vbNewLine
        StampaF(TXTextControl1, stringa, False, False, 3, 0)

        CB = ValR(LabelCb1.Text)
        stringa = Lr(521, "Correzione per il diametro del foro") & " (CB)" & vbTab & CB & vbNewLine
        StampaF(TXTextControl1, stringa, False, False, 0, 0)

        Magnit = ValR(LabelMSF.Text)
        stringa = Lr(146, "Correzione per la magnitudo") & " (MSF)" & vbTab & Magnit & vbNewLine
        StampaF(TXTextControl1, stringa, False, False, 0, 0)
        StampaF(TXTextControl1, vbNewLine, False, False, 0, 0)
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Returns the last row before the first zero or empty value in column 1. For example, depths
    ''' in rows 1 to 3 and an empty row 4 give 3. If no such row exists, the function returns its
    ''' default of 0.
    ''' </summary>
    Public Function Numero_Righe_TotaliE(ByRef grx As C1FlexGrid) As Short
        Dim Jrow, Jfineterreno As Short
        With grx
            For Jrow = 1 To .Rows.Count - 1
                If ValR(grx.Item(Jrow, 1)) = 0 Then
                    Jfineterreno = Jrow - 1
                    Numero_Righe_TotaliE = Jfineterreno
                    Exit For
                End If
            Next Jrow
        End With

    End Function

    Private Sub CommandBars2_Execute(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim valore As String
        ' Each menu item's Tag holds a Command value. It is read late-bound and converted to an
        ' integer before the match.
        Select Case CInt(sender.tag)


            ' The zoom commands map to the strings "+", "-", "100" and "A", which Zoom passes on
            ' to the report or the canvas.
            Case Command.Ingrandisci
                valore = "+"
                Zoom(valore)
            Case Command.Diminusci
                valore = "-"
                Zoom(valore)
            Case Command.Zoomesteso
                valore = "100"
                Zoom(valore)
            Case Command.Pan
                Pan()
            Case Command.Tutto
                valore = "A"
                Zoom(valore)
            Case Command.AssegnaTutti
                ' Flex_AssegnaTutti is called on gr2, and how it applies values is defined there.
                Flex_AssegnaTutti(gr2)
            Case Command.Stampa
                Stampa()
            Case Command.taglia
                Taglia()
            Case Command.Copia
                Copia()
            Case Command.incolla
                Incolla()
            Case Command.undo

            Case Command.Redo

            Case Command.bold
                ' The style commands always act on the report text control, whichever panel is
                ' visible.
                TXTextControl1.Selection.Bold = Not TXTextControl1.Selection.Bold
            Case Command.Corsivo
                TXTextControl1.Selection.Italic = Not TXTextControl1.Selection.Italic
            Case Command.AllineaSinistra
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Left
            Case Command.AllineaDestra
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right
            Case Command.AlliaenaCentro
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Centered
            Case Command.Chiudi
                Chiudi()
            Case Command.PrintPreview

            Case Command.Vetico

            Case Command.GraficoSalva

            Case Command.GraficoCopia

            Case Command.Grafico


            Case Command.Zoom

            Case Command.UnderLine

            Case Command.JustifyLeft

            Case Command.JustifyCenter

            Case Command.JustifyRight

            Case Else
        End Select

    End Sub

    Private Sub gr2_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles gr2.MouseMove
        gr2.Cursor = Cursors.Arrow
        ' Column 1 is the typed numeric column, so the pointer becomes a text cursor there. Column
        ' 2 is edited through a list.
        If gr2.MouseCol = 1 Then
            gr2.Cursor = Cursors.IBeam
        Else
            gr2.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub gr3_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles gr3.MouseUp

    End Sub
    Private Sub TXTextControl1_Change(sender As Object, e As System.EventArgs)
        Dim ShortCutKey As String, Ricerca As String, StringaSostituisci As String
    End Sub

    Private Sub TXTextControl1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles TXTextControl1.MouseUp
    End Sub

    Private Sub Gr2_AfterEdit(sender As Object, e As RowColEventArgs) Handles gr2.AfterEdit
    End Sub

    Private Sub Gr2_SetupEditor(sender As Object, e As RowColEventArgs) Handles gr2.SetupEditor
        ' Column 2 is edited with a combo filled from the DataMap. DropDownList stops free text,
        ' so only codes 1 to 3 can be entered. IntegralHeight must be false for DropDownHeight to
        ' take effect.
        If e.Col = 2 Then
            Dim combo As ComboBox = CType(gr2.Editor, ComboBox)
            combo.DropDownStyle = ComboBoxStyle.DropDownList
            combo.IntegralHeight = False
            combo.DropDownHeight = 120
        End If
    End Sub

    Private Sub ComboER2_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboER2.SelectedIndexChanged
        Dim CE As Single
        ' Uses the same formula as Calcolo, so LabelCe1 shows the factor a calculation would use.
        ' For example, 0.7 gives 1.17.
        CE = Val(ComboER2.Text) / 0.6
        LabelCe1.Text = CE.ToString("0.00")
    End Sub

    Private Sub TextDiametroforo_TextChanged(sender As Object, e As System.EventArgs) Handles TextDiametroforo.TextChanged
        Dim CB As Single
        Dim Diametro As Single
        ' Uses the same thresholds as Calcolo. It updates only the label, and the global
        ' Diametroforo changes on save or calculation.
        Diametro = ValR(TextDiametroforo.Text)

        If Diametro <= 115 Then
            CB = 1
        ElseIf Diametro > 115 And Diametro <= 150 Then
            CB = 1.05
        ElseIf Diametro > 150 Then
            CB = 1.15
        End If
        LabelCb1.Text = CB.ToString("0.00")
    End Sub

    Private Sub Option1_CheckedChanged(sender As Object, e As System.EventArgs) Handles Option1.CheckedChanged
        ' Only a checked option writes the label, so when the pair switches, the newly checked
        ' option decides the text.
        If Option1.Checked = True Then LabelCS.Text = 1
    End Sub

    Private Sub Option2_CheckedChanged(sender As Object, e As System.EventArgs) Handles Option2.CheckedChanged
        ' Only the label shows the range. Calcolo uses 1.1 for this option.
        If Option2.Checked = True Then LabelCS.Text = "1.1-1.3"
    End Sub

    Private Sub FRM_SEMPL_SEED_MouseEnter(sender As Object, e As System.EventArgs) Handles Me.MouseEnter
    End Sub
End Class
