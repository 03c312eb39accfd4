' Runs a simplified liquefaction check from SPT blow counts for each layer of the shared
' stratigraphy, and shows the results as a grid, a chart or a report. The gr18 grid holds
' per-layer inputs: silt fraction, clay fraction, plasticity index, soil type and validity.
' LoadDati and SalvaDati move these values between gr18 and the shared Strato9 array and
' module-level settings. Calcolo rereads everything, fills gr19 with one row per 0.2 m step below
' the water table, copies depth and safety factor into grtemp for the chart, and writes a
' potential index to Label48. Print, copy, cut, paste and export commands go to the report panel
' if it is visible, otherwise to the chart panel, otherwise to the gr19 grid.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports TXTextControl
Imports VectorDraw.Geometry
Imports VectorDraw.Professional.Constants
Imports VectorDraw.Professional.ActionUtilities
Imports VectorDraw.Professional.vdFigures
Imports VectorDraw.Render

Friend Class FRM_SEMPL_NTC2008

#Region "GRAFICO"

    'CANVAS VD
    Private canvasVD As Class_VD = New Class_VD
    ''' <summary>
    ''' Takes the bedrock acceleration at each Calcolo run; nothing else in this form reads it.
    ''' </summary>
    Private AccelerazionemaxBedRock As Single

    Public Sub GraficoPan()

        VD.ActiveDocument.CommandAction.Pan()

    End Sub
    Public Sub Pan()

        GraficoPan()

    End Sub
    ''' <summary>
    ''' The argument is passed on unchanged: to the text control's zoom when the report panel is
    ''' showing, otherwise to the chart when it is showing. When neither panel is visible, nothing
    ''' happens.
    ''' </summary>
    Public Sub Zoom(ByRef c As String)

        If Pict_Esporta.Visible = True Then

            TextControlZoom(c, TXTextControl1)

        ElseIf Pict_Graph.Visible = True Then

            canvasVD.Zoom(c, 0, 0, 0, 0)

        End If

    End Sub
    Private Sub canvas_MouseMove(ByRef Button As Short, ByRef Shift As Short, ByRef x As Single, ByRef y As Single)
    End Sub
    ''' <summary>
    ''' Hides both output panels and clears OpenWindowsOut, which the graph and report buttons set
    ''' to True when they open a panel.
    ''' </summary>
    Public Sub Chiudi()

        Pict_Esporta.Visible = False
        Pict_Graph.Visible = False
        Pict_Graph.SendToBack()
        OpenWindowsOut = False

    End Sub

#End Region

#Region "CARICA_SALVA"

    ''' <summary>
    ''' One save dialog is reused for both the text export of gr19 and the bitmap export of the
    ''' chart, so each caller sets its own Filter before showing it.
    ''' </summary>
    Dim CmDialog1 As SaveFileDialog = New SaveFileDialog
    ''' <summary>
    ''' list4 and list5 become the DataMaps of gr18 columns 4 and 5 in the Load handler; list3 is
    ''' not filled here.
    ''' </summary>
    Private list3 As New Collections.Specialized.ListDictionary, list4 As New Collections.Specialized.ListDictionary, list5 As New Collections.Specialized.ListDictionary
    Private ToolTip1 As ToolTip = New ToolTip


    ''' <summary>
    ''' Resizes gr18 to one header row plus one row per layer and labels each row, for example "(2)
    ''' - Sand" for layer 2. With no layers it returns before touching the grid, so the old rows
    ''' stay.
    ''' </summary>
    Public Sub SincronizzaFlexStrati()
        'SINCRONIZZA FLEX STRATI

        Dim kk As Short
        Dim as2, as3 As String

        as2 = String.Empty
        as3 = String.Empty

        If NstratiGenerale = 0 Then Exit Sub

        kk = NstratiGenerale + 1  ' aggiunge intestazione (linea)
        gr18.Rows.Count = kk

        For j As Integer = 1 To NstratiGenerale ' strati correnti
            as3 = "(" + CStr(j) + ") - " + Strato(j).Descrizione
            gr18.Item(j, 0) = as3
        Next

    End Sub

    ''' <summary>
    ''' Copies the stored settings and per-layer data into the controls. Missing values get defaults
    ''' first: an energy ratio of zero or less becomes 0.6, a diameter of zero or less becomes 100,
    ''' and if neither sampler flag is set the standard sampler is chosen.
    ''' </summary>
    Public Sub LoadDati()
        Dim i As Short
        If EC8_SPT_Energy_Ratio_ER <= 0 Then EC8_SPT_Energy_Ratio_ER = 0.6
        ComboER2.Text = CStr(EC8_SPT_Energy_Ratio_ER)

        If Campionatorestandard = True Then Option1.Checked = True
        If Campionatorenonstandard = True Then Option2.Checked = True
        If Campionatorestandard = False And Campionatorenonstandard = False Then
            Campionatorestandard = True
            Option1.Checked = True
        End If

        If Diametroforo <= 0 Then Diametroforo = 100
        TextDiametroforo.Text = CStr(Diametroforo)

        ' Assumes gr18 already has NstratiGenerale + 1 rows (see SincronizzaFlexStrati) and that
        ' Strato9 has an element for every layer.
        For i = 1 To NstratiGenerale

            gr18(i, 0) = CStr(i) + "-" + Strato(i).Descrizione
            gr18(i, 1) = Strato9(i).Frazionelimosa
            gr18(i, 2) = Strato9(i).Frazioneargillosa
            gr18(i, 3) = Strato9(i).IP

            ' An empty soil type or validity is set to 1 (type A, "valid") before parsing, so
            ' Integer.Parse always receives a digit string. The integers are stored so that the
            ' columns' DataMaps show the localized labels.
            If Strato9(i).TipoSuolo.Length = 0 Then Strato9(i).TipoSuolo = 1
            If Strato9(i).Validita.Length = 0 Then Strato9(i).Validita = 1
            gr18.SetData(i, 4, Integer.Parse(Strato9(i).TipoSuolo))
            gr18.SetData(i, 5, Integer.Parse(Strato9(i).Validita))

        Next i


    End Sub

    ''' <summary>
    ''' The reverse of LoadDati. ReDim without Preserve rebuilds Strato9 from scratch, so any
    ''' Strato9 field not read back from gr18 here is reset. The grid row count is forced to match
    ''' the layer count before the read.
    ''' </summary>
    Public Sub SalvaDati()

        Dim i As Short


        ReDim Strato9(NstratiGenerale)
        gr18.Rows.Count = NstratiGenerale + 1
        For i = 1 To NstratiGenerale

            Strato9(i).Frazionelimosa = ValR(gr18.Item(i, 1))
            Strato9(i).Frazioneargillosa = ValR(gr18.Item(i, 2))
            Strato9(i).IP = Convert.ToString(gr18.Item(i, 3))
            Strato9(i).TipoSuolo = Convert.ToString(gr18.Item(i, 4))
            Strato9(i).Validita = Convert.ToString(gr18.Item(i, 5))

        Next i

        EC8_SPT_Energy_Ratio_ER = ValR(ComboER2.Text)
        ' The two radio buttons are turned into a pair of flags where exactly one is True; when
        ' neither is checked, the flags keep their previous values.
        If Option1.Checked = True Then Campionatorestandard = True : Campionatorenonstandard = False
        If Option2.Checked = True Then Campionatorenonstandard = True : Campionatorestandard = False
        Diametroforo = ValR(TextDiametroforo.Text)

    End Sub

    ''' <summary>
    ''' Gives the seismic form the computed rows of gr19. A row counts as computed while its depth
    ''' cell (column 1) is non-zero.
    ''' </summary>
    Function SISMICA_CARICADATI() As Object
        Dim i As Short
        Dim rifile1 As Short

        Dim S As Single
        Dim temp(,) As String

        rifile1 = 0

        ' rifile1 becomes the index of the last row before the first zero depth. If rows 1 to 60
        ' hold depths and row 61 is empty, rifile1 is 60. If no zero depth is found, rifile1 stays
        ' 0 and only the empty row 0 is passed on.
        For i = 1 To gr19.Rows.Count - 1

            If ValR(gr19.Item(i, 1)) = 0 Then
                rifile1 = i - 1
                Exit For
            End If

        Next i


        ReDim temp(rifile1, 7)

        For i = 1 To rifile1

            temp(i, 1) = gr19(i, 1)
            temp(i, 2) = gr19(i, 2)
            temp(i, 3) = gr19(i, 3)

            ' Column 4 is the normalized shear stress (gr19 column 11) times the effective
            ' pressure (column 3). For example, 0.150 × 80.000 gives "12.00". The target's columns
            ' 5 to 7 take gr19 columns 11, 10 and 12, in that order.
            S = ValR(gr19.Item(i, 11)) * ValR(gr19.Item(i, 3))

            temp(i, 4) = VB6_Format(S, "0.00", "")
            temp(i, 5) = gr19.Item(i, 11)
            temp(i, 6) = gr19.Item(i, 10)
            temp(i, 7) = gr19.Item(i, 12)

        Next i

        FRM_SISMICA.CaricaDati(temp)


        ' The return value is always True; the Object return type carries the Boolean.
        SISMICA_CARICADATI = True
    End Function

#End Region

    ''' <summary>
    ''' Main calculation. It reads inputs from gr18 and the form, computes pressures and the
    ''' SPT-based liquefaction quantities at each 0.2 m depth step, and writes them into gr19.
    ''' Labels CE, CB and MSF are refreshed along the way. The depth and safety-factor columns then
    ''' feed grtemp (used by Grafico) and the potential index shown in Label48.
    ''' </summary>
    Public Sub Calcolo()
        ' Errors do not stop the calculation: a failing statement is skipped, and a depth row
        ' whose computation fails is left without results.
        On Error Resume Next

        Dim i As Short
        Dim kk As Short
        Dim tau2 As Single
        Dim PR As Single
        Dim tipo1 As String = ""
        Dim NameRoutine As String = ""
        Dim none1 As String
        Dim Msf1 As Single
        Dim coefficientespt As Single
        Dim CoefficienteAste As Single
        Dim Profonditab As Single
        Dim PotenzialeLiquefazione As Single

        CalcolaNTC = True

        Dim iStrato As Short
        Dim PressTot(), PressEff(), Gamma() As Single

        gr19.Item(0, 0) = VERIFICA_RES
        LabelCe1.Text = ""
        LabelCb1.Text = ""
        LabelMSF4.Text = ""

        ' Clears every body cell of gr19 so that rows from a previous run with more steps do not
        ' remain.
        gr19.SetData(gr19.GetCellRange(1, 0, gr19.Rows.Count - 1, gr19.Cols.Count - 1), "")


        ' Rtot is the number of 0.2 m steps from the water table to the base of the last layer,
        ' capped at 20 m depth. With a base at 15 and the water table at 3, Rtot = (15 − 3) / 0.2
        ' = 60. With a base at 25, it is (20 − 3) / 0.2 = 85. If the water table is below the cap,
        ' Rtot is negative and the depth loop does not run.
        If Strato(NstratiGenerale).Qf <= 20 Then

            Rtot = (Strato(NstratiGenerale).Qf - Profonditafaldagenerale) / 0.2

        ElseIf Strato(NstratiGenerale).Qf > 20 Then

            Rtot = (20 - Profonditafaldagenerale) / 0.2

        End If

        AccelerazionemaxBedRock = (DatiGenerali_AccelerazioneBedRock)

        ' er1 is taken from the combo text at run time, not from the stored
        ' EC8_SPT_Energy_Ratio_ER. The diameter and sampler flags are also reread here, so unsaved
        ' edits still take effect.
        er1 = ValR(ComboER2.Text)

        Diametroforo = ValR(TextDiametroforo.Text)
        If Option1.Checked = True Then Campionatorestandard = True : Campionatorenonstandard = False
        If Option2.Checked = True Then Campionatorenonstandard = True : Campionatorestandard = False


        With gr18

            ' ReDim Preserve keeps the Strato9 fields that this loop does not overwrite, unlike
            ' SalvaDati. Values are trimmed because the type and validity tests below compare them
            ' as text and numbers.
            ReDim Preserve Strato9(NstratiGenerale)
            For i = 1 To NstratiGenerale

                Strato9(i).Frazionelimosa = ValR(gr18.Item(i, 1))
                Strato9(i).Frazioneargillosa = ValR(gr18.Item(i, 2))
                Strato9(i).IP = Trim(gr18.Item(i, 3))
                Strato9(i).TipoSuolo = Trim(gr18.Item(i, 4))
                Strato9(i).Validita = Trim(gr18.Item(i, 5))


            Next i
        End With


        ' The three arrays are passed to CalcPress in this order. Gamma holds each layer's
        ' thickness (Qf − Qi), PressTot its natural unit weight and PressEff its saturated unit
        ' weight. Index 0 is left at zero.
        ReDim Gamma(NstratiGenerale), PressTot(NstratiGenerale), PressEff(NstratiGenerale)


        For iStrato = 1 To NstratiGenerale

            Gamma(iStrato) = Strato(iStrato).Qf - Strato(iStrato).Qi
            PressTot(iStrato) = Strato(iStrato).Gamma
            PressEff(iStrato) = Strato(iStrato).Gammasaturo

        Next iStrato

        ' Sets up the foundation surcharge before any CalcPress call. The stress-method option is
        ' passed offset by one.
        GSPressure.PressureInizializzaSovraccarico(DatiGenerali_FondazioneBase, DatiGenerali_FondazioneLunghezza, 1 + DatiGenerali_FondazioneMetodoStatoTensionale, DatiGenerali_FondazionePoisson, DatiGenerali_FondazioneCarico)

        With gr19

            ' The magnitude scaling factor depends only on the magnitude and the analysis options,
            ' so it is computed once and used for every depth row.
            Msf1 = GSMSF.MSFCalcolo(Magnitudo1, OpzAnalisi_MSFAssegnato, OpzAnalisi_MSFAssegnato_Valore, OpzAnalisi_MSFSelezionaMetodoAuto, OpzAnalisi_MSFIdriss, OpzAnalisi_MSFBoulanger, OpzAnalisi_MSFAndruss, LiquiterCore.MSFMETODI.MSF_IDRISS1990)

            LabelMSF4.Text = VB6_Format(Msf1, "0.00", "")

            For i = 1 To Rtot
                ' Clearing the error before each row means the Err.Number checks below reflect
                ' only this row's calls, so a failure on one depth does not skip the following
                ' ones.
                Err.Clear()

                ' Depth of step i below the water table. With the water table at 3, row 1 is 3.20
                ' and row 60 is 15.00.
                Profonditastrato = Profonditafaldagenerale + (i * 0.2)


                gr19.Item(i, 0) = i
                gr19.Item(i, 1) = VB6_Format((Profonditastrato), "0.00", "")

                kk = FindStrato(Profonditastrato)

                ' The depth is read back from the formatted cell, so CalcPress receives the value
                ' rounded to two decimals.
                Profonditab = ValR(gr19.Item(i, 1)) ' Trovo limite inferiore
                ' Returns the total and effective vertical pressures at this depth through the
                ' shared Pressionetotale and Pressioneeffettiva variables. If the call fails, the
                ' row keeps only its number and depth.
                GSPressure.CalcPress(DatiGenerali_FondazionePoisson, Gamma, PressTot, PressEff, NstratiGenerale, Profonditab, 0, Profonditafaldagenerale, Pressionetotale, Pressioneeffettiva, 0)

                If Err.Number <> 0 Then Continue For
                gr19.Item(i, 2) = VB6_Format(Pressionetotale, "0.000", "")
                gr19.Item(i, 3) = VB6_Format(Pressioneeffettiva, "0.000", "")

                ' Validity 1 runs the full method, and validity 2 marks the depth as not
                ' susceptible with a probability of 0. Any other value leaves the row with only
                ' depth and pressures.
                If ValR(Strato9(kk).Validita) = 1 Then
                    ' Soil type codes 1 to 5 become letters A to E. Any other code leaves tipo1 as
                    ' it was set by an earlier row, or empty on the first row.
                    Select Case CStr(Strato9(kk).TipoSuolo)
                        Case CStr(1)
                            tipo1 = "A"
                        Case CStr(2)
                            tipo1 = "B"
                        Case CStr(3)
                            tipo1 = "C"
                        Case CStr(4)
                            tipo1 = "D"
                        Case CStr(5)
                            tipo1 = "E"

                    End Select

                    ' Computes all per-depth results in one call and returns them through its
                    ' ByRef arguments: correction factors, CE, CB, resistance, shear stress,
                    ' safety factor, N1,60, tau2 and the routine name written to column 13.
                    GSMethodNSPT.NTC_N160(FattoreSicurezzaNormativa, Accelerazionemax, Campionatorenonstandard, Pressionetotale, Pressioneeffettiva, Strato9(kk).Frazionelimosa, Strato9(kk).Frazioneargillosa, Strato(kk).Numerocolpi, Profonditastrato, Accelerazionemax, er1, Strato9(kk).IP, Magnitudo1, tipo1, CShort(Diametroforo), Campionatorestandard, Coefficienteriduttivo, CoefficienteAste, CE, CB, coefficientespt, Ksigma, NameRoutine, Resistenza, SforzoTaglio, PR, tau2, N160, Msf1, PotenzialeLiquefazione)
                    If Err.Number <> 0 Then Continue For
                    none1 = ""
                    ' Resource_Bind receives the routine name and an empty second string before
                    ' the name is written to column 13.
                    Resource_Bind(NameRoutine, none1)

                    ' CE and CB are overwritten on every computed row, so the labels end up
                    ' showing the values from the deepest computed row.
                    LabelCe1.Text = VB6_Format(CE, "0.0", "")

                    LabelCb1.Text = VB6_Format(CB, "0.00", "")

                    gr19.Item(i, 4) = VB6_Format(PotenzialeLiquefazione, "0.000", "")
                    gr19.Item(i, 5) = VB6_Format(coefficientespt, "0.000", "")
                    gr19.Item(i, 6) = VB6_Format(CoefficienteAste, "0.000", "")
                    gr19.Item(i, 7) = VB6_Format(N160, "0.000", "")
                    gr19.Item(i, 8) = VB6_Format(Coefficienteriduttivo, "0.000", "")
                    gr19.Item(i, 9) = VB6_Format(Ksigma, "0.000", "")
                    gr19.Item(i, 10) = VB6_Format(Resistenza, "0.000", "")
                    gr19.Item(i, 11) = VB6_Format(SforzoTaglio, "0.000", "")
                    gr19.Item(i, 12) = VB6_Format(PR, "0.00", "")
                    gr19.Item(i, 13) = NameRoutine

                    ' Column 14 is filled only when tau2 is positive; otherwise it stays blank
                    ' after the earlier clear.
                    If tau2 > 0 Then gr19.Item(i, 14) = VB6_Format(tau2, "0.000", "")

                ElseIf ValR(Strato9(kk).Validita) = 2 Then

                    gr19.Item(i, 13) = TERRENO_NON_SUSCETTIBILE_DI_LIQUEFAZIONE_RES ' PER NON SUSCETTIBILI 
                    gr19.Item(i, 14) = VB6_Format(0, "0.000", "")

                End If


            Next i

        End With

        Profonditab = 2
        kk = FindStrato(Profonditab)

        ' Copies depth (column 1) and safety factor (column 12) into grtemp, which Grafico later
        ' plots. This runs even when Rtot is negative.
        RiempiGrdTempE(gr19, 12)


        If Rtot < 0 Then Exit Sub

        ' Index 0 of both arrays stays zero, and entries 1 to Rtot pair each step depth with the
        ' safety factor read back from column 12. A row without results gives a factor of 0
        ' through ValR.
        Dim PR_Y(), Rd_YX() As Single

        ReDim PR_Y(Rtot), Rd_YX(Rtot)

        For i = 1 To Rtot
            Rd_YX(i) = (Profonditafaldagenerale + (i * 0.2))
            PR_Y(i) = ValR(gr19.Item(i, 12))

        Next i


        ' Label48 holds the caption set in Load until the first run. After that it shows the
        ' index, which the graph button and the report reuse.
        Label48.Text = IndicePotenzialeLiquefazione(Rd_YX, PR_Y)

    End Sub


#Region "MENU RIGHT CLICK VBIG"

    ''' <summary>
    ''' Builds the chart from grtemp, so it shows what the last Calcolo run wrote there.
    ''' </summary>
    Private Sub Grafico()
        Fill_Matrix_SE(grtemp, 1, 0, 0, 1, OpzioniGrafici_EtichetteValori)


        canvasVD.Init((VD), True, True)

        'GRAFICO SPT G

        Draw_mod(Nothing, canvasVD, "", "")


    End Sub

    ''' <summary>
    ''' The command is chosen by the Tag of the menu item that raised the event, read late-bound
    ''' under Option Strict Off. Numeric cases with no statements do nothing.
    ''' </summary>
    Private Sub CommandBars2_Execute(ByVal sender As Object, ByVal e As EventArgs)
        Select Case sender.tag

            Case Command.AssegnaTutti 'Seleziona Tutto
                Flex_AssegnaTutti(gr18)

            Case Command.Stampa 'stampa
                Stampa()

            Case Command.taglia 'taglia
                Taglia()

            Case Command.Copia 'copia
                Copia()

            Case Command.incolla 'incolla
                Incolla()

            Case 132 'tabella

            Case 133 'figura nel cursore

            Case Command.bold 'setgrassetto
                TXTextControl1.Selection.Bold = Not TXTextControl1.Selection.Bold

            Case Command.Corsivo 'setcorsivo
                TXTextControl1.Selection.Italic = Not TXTextControl1.Selection.Italic

            ' The three alignment commands set, in order, justified, right and left alignment on
            ' the current report selection.
            Case Command.AllineaSinistra 'Giustifica
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Justify


            Case Command.AlliaenaCentro 'AllineataADestra
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right


            Case Command.AllineaDestra 'AllineataASinistra
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Left

            Case Command.Chiudi 'chiudi
                Chiudi()

            Case Command.Ingrandisci 'zoom+

                Zoom("+")

            Case Command.Diminusci 'zoom-

                Zoom("-")

            Case Command.Zoomesteso 'zoomext

                Zoom("E")

            Case Command.Pan 'pan
                Pan()

            Case Command.Tutto '100%
                Zoom("100")

            Case 109 'salva

            Case 111 'esporta

            Case 117 'smooth

            Case 118 'Full

            Case 119 'zoom window

            Case 120 'rep wind

            Case 128 'chiudi

            Case 130 'stack panel

            Case 131 'stack panel

        End Select

    End Sub

#End Region

    ''' <summary>
    ''' Routes the export to the report file save or the chart bitmap save when those panels are
    ''' visible. Otherwise it writes gr19 to a text file whose default name is Label1's text.
    ''' </summary>
    Public Sub Esporta()
        On Error GoTo ERR_CMD1_Click
        If Pict_Esporta.Visible = True Then

            TextControlSalva()


        ElseIf Pict_Graph.Visible = True Then

            GraficoSalva()

        Else
            CmDialog1.FileName = Label1.Text
            CmDialog1.Filter = "File txt (*.txt)|*.txt"
            If CmDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Flex_salvaE(gr19, (CmDialog1.FileName))

        End If

        Exit Sub
ERR_CMD1_Click:
        ' Error 2 is ignored silently; any other error is shown in a message box.
        If Err().Number = 2 Then
            'rem -------  non fare niente   x  chiudere senza errori
        Else
            MsgBox(Err().Description, MsgBoxStyle.Exclamation)
        End If

    End Sub

    Public Sub Stampa()

        If Pict_Esporta.Visible = True Then

            TextControlPrint()


        ElseIf Pict_Graph.Visible = True Then

            GraficoStampa()

        Else

            ' Prints all of gr19 below the header row and right of the first column.
            Flex_PrintSelectionE(gr19, 1, 1, gr19.Rows.Count - 1, gr19.Cols.Count - 1)

        End If

    End Sub
    Public Sub Copia()

        If Pict_Esporta.Visible = True Then

            TextControlCopy()


        ElseIf Pict_Graph.Visible = True Then

            graficoCopia()

        Else

            ' The grid branches of copy, cut and paste all go through one helper, differing only
            ' in the operation code.
            Flex_Copia_Incolla_Seleziona(gr19, OPERAZIONEFLEX.FLxCOPIA, True)

        End If

    End Sub
    Public Sub Taglia()

        If Pict_Esporta.Visible = True Then

            TextControlCut()

        ElseIf Pict_Graph.Visible = True Then

            GraficoTaglia()
        Else

            Flex_Copia_Incolla_Seleziona(gr19, OPERAZIONEFLEX.FLxtaglia, True)

        End If

    End Sub
    Public Sub Incolla()

        If Pict_Esporta.Visible = True Then

            TextControlPaste()

        ElseIf Pict_Graph.Visible = True Then

            GraficoPaste()

        Else

            Flex_Copia_Incolla_Seleziona(gr19, OPERAZIONEFLEX.flxINCOLLA, True)

        End If

    End Sub

#Region "GRAFICO PRINT"

    ''' <summary>
    ''' Errors are suppressed so a failing dialog or export returns quietly. A nonzero Err after the
    ''' dialog stops the export, and an export error is reported by message box.
    ''' </summary>
    Public Sub GraficoSalva()

        On Error Resume Next

        With CmDialog1

            .Filter = "Bitmap (*.BMP)|*.bmp"

            ' The save dialog asks for the file name; cancelling or an empty name exits without
            ' exporting.
            If .ShowDialog() <> DialogResult.OK Then Exit Sub
            ' Lets the dialog close and the form repaint before the image is written.
            Application.DoEvents()

            If Len(.FileName) = 0 Then

                Exit Sub

            ElseIf Err.Number Then

                Exit Sub

            End If
            canvasVD.ExportImage(.FileName)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End With

    End Sub

    Public Sub graficoCopia()

        ' The clipboard is emptied before the chart is copied. GraficoTaglia copies without
        ' clearing it, and neither removes anything from the drawing.
        My.Computer.Clipboard.Clear()

        canvasVD.Copy()

    End Sub
    Public Sub GraficoTaglia()
        canvasVD.Copy()


    End Sub
    Public Sub GraficoPaste()
    End Sub

    Public Sub GraficoStampa()

        canvasVD.PrintPreview()
    End Sub
#End Region

    Public Sub TextControlSalva()

        Call TXTextControl1.Save()

    End Sub
    Public Sub TextControlCopy()

        Call TXTextControl1.Copy()

    End Sub
    Public Sub TextControlCut()

        Call TXTextControl1.Cut()

    End Sub
    Public Sub TextControlPaste()

        Call TXTextControl1.Paste()
    End Sub
    Public Sub TextControlPrint()

        Call TXTextControl1.Print("")

    End Sub

    Public Sub GraphicExport()
        If Pict_Graph.Visible = True Then canvasVD.ExportGraphic()
    End Sub

    ''' <summary>
    ''' Sets up captions, layout and grid structure once: headers and DataMaps for gr18, fifteen
    ''' result columns for gr19, the energy-ratio choices and the right-click menus. LoadDati later
    ''' fills in the values.
    ''' </summary>
    Public Sub FRM_SEMPL_NTC2008_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim as1, as2, as3, IT As String
        Dim EN, SP, FR, PO As String
        Dim v1, v2 As Object

        as1 = " "

        as2 = Lr(334, "Dati richiesti") & ": "


        as3 = as1 + as2

        as3 = as3 + Lr(352, "Nspt")

        LabelInfo_panel.Text = Lr(373, "Valido per sabbie pulite e sabbie con fini.") & as3

        Pict_Graph.Dock = DockStyle.Fill
        Pict_Esporta.Dock = DockStyle.Fill
        TXTextControl1.Dock = DockStyle.Fill
        VD.Dock = DockStyle.Fill

        Pict_Graph.SendToBack()

        Pict_Graph.Text = Lr(142, "Controllo dati")

        PushButtonVerifica.Text = Lr(143, "Calcola")
        PushButtonGrafico.Text = Lr(144, "Grafico")
        PushButtonReport.Text = Lr(145, "Report")

        Label24.Text = Lr(466, "Diametro foro sondaggio")

        Option1.Text = Lr(467, "Tipo di campionatore standard")
        Option2.Text = Lr(468, "Tipo di campionatore non-standard")

        Label21.Text = "CE"
        ToolTip1.SetToolTip(Label21, Lr(379, "Correzione per ER") & " (CE)")
        Label31.Text = "CB"
        ToolTip1.SetToolTip(Label31, Lr(380, "Correzione per il diametro del foro") & " (CB)")
        Label25.Text = "MSF"
        ToolTip1.SetToolTip(Label25, Lr(146, "Correzione per la magnitudo") & " (MSF)")

        Label48.Text = Lr(147, "Potenziale liquefazione")
        Imageversione.Visible = False
        LabelVersione.Visible = False

        ' All rows are first made absolute-sized; the info row is then sized to its font, row 2 to
        ' Panel1, and row 1 switched to percent so it takes the remaining height.
        For Each x As RowStyle In Me.TableLayoutPanel1.RowStyles

            x.SizeType = SizeType.Absolute

        Next
        Me.LabelInfo_panel.Height = Me.LabelInfo_panel.Font.Height + 10
        Me.TableLayoutPanel1.RowStyles.Item(0).Height = Me.LabelInfo_panel.Font.Height + 10
        Me.TableLayoutPanel1.RowStyles.Item(2).Height = Me.Panel1.Height
        Me.TableLayoutPanel1.RowStyles.Item(1).SizeType = SizeType.Percent
        TableLayoutPanel1.Dock = DockStyle.Fill
        gr18.Dock = DockStyle.Fill
        gr19.Dock = DockStyle.Fill

        Flex_HeaderGriglia(gr18, TextAlignEnum.CenterTop, 80)
        Flex_Body(gr18, TextAlignEnum.RightTop)

        With gr18

            Me.gr18.Item(0, 0) = Lr(284, "Strato") & vbCrLf & "Nr."
            Me.gr18.Item(0, 1) = Lr(374, "Frazione limosa") & vbCrLf & "(%)"
            Me.gr18.Item(0, 2) = Lr(375, "Frazione argillosa") & vbCrLf & "(%)"
            Me.gr18.Item(0, 3) = Lr(376, "Indice di plasticità") & vbCrLf & "(%)"

            Me.gr18.Item(0, 4) = Lr(189, "Tipo di suolo")
            Me.gr18.Item(0, 5) = Lr(321, "Validità del metodo")

            ' Plasticity index is picked from two text choices, which is why it is stored as text
            ' in Strato9.
            .Cols(3).ComboList = "<= 10|> 10"

            EN = Lr(210, "A") 'a
            SP = Lr(211, "B") 'b
            FR = Lr(212, "C") 'c
            IT = Lr(213, "D") 'd
            PO = Lr(214, "E") 'e

            ' Keys 1 to 5 match the codes Calcolo turns into letters A to E, and keys 1 and 2 in
            ' list5 match its valid and not-susceptible branches. Changing a key here changes
            ' which branch a layer takes.
            list4.Clear()
            list4.Add(1, EN)
            list4.Add(2, SP)
            list4.Add(3, FR)
            list4.Add(4, IT)
            list4.Add(5, PO)

            .Cols(4).DataMap = list4

            v1 = Lr(357, "Valido")
            v2 = Lr(338, "Non valido")

            list5.Clear()
            list5.Add(1, v1)
            list5.Add(2, v2)
            .Cols(5).DataMap = list5

        End With


        ' Columns 0 to 14 match the indices Calcolo writes: pressures in 2 and 3, correction
        ' factors in 4 to 9, resistance, stress and safety factor in 10 to 12, method name or
        ' susceptibility in 13, probability in 14.
        gr19.Cols.Count = 15

        Flex_HeaderGriglia(gr19, TextAlignEnum.CenterTop, 80)
        Flex_Body(gr19, TextAlignEnum.RightTop)

        With gr19

            gr19.Item(0, 0) = VERIFICA_RES
            gr19.Item(0, 1) = PROFONDITA_RES
            gr19.Item(0, 2) = PRESSIONELITOSTATICATOTALE_RES
            gr19.Item(0, 3) = PRESSIONEVERTICALEEFFETTIVA_RES
            gr19.Item(0, 4) = CORREZIONEPRESSIONELITOSTATICA_RES
            gr19.Item(0, 5) = Lr(0, "Correzione per il tipo di campionatore")
            gr19.Item(0, 6) = Lr(0, "Correzione per la profondità raggiunta dalle aste")
            gr19.Item(0, 7) = Lr(328, "Numero dei colpi corretto") & vbCrLf & "(N1,60)"
            gr19.Item(0, 8) = COEFFICIENTERIDUTTIVO_RES
            gr19.Item(0, 9) = Lr(0, "Correzione per il sovraccarico") & vbCrLf & " (Ks)"
            gr19.Item(0, 10) = RESISTENZALIQUEFAZIONE_RES
            gr19.Item(0, 11) = SFORZOTAGLINORMALIZZATO_RES
            gr19.Item(0, 12) = COEFFICIENTESICUREZZA_RES
            gr19.Item(0, 13) = SUSCETTIBILITALIQUEFAZIONE_RES

            gr19.Item(0, 14) = Lr(378, "Probabilità di liquefazione") & vbCrLf & "(%)"

        End With


        With ComboER2
            .Items.Clear()
            ' The preset energy ratios run from 0.6 to 0.8. Index 0 selects 0.6, and LoadDati
            ' replaces the text with the stored value.
            .Items.Add("0.6")
            .Items.Add("0.65")
            .Items.Add("0.7")
            .Items.Add("0.75")
            .Items.Add("0.8")
            .SelectedIndex = 0
        End With


        ' MENU TASTO DESTRO
        gr18.ContextMenuStrip = CreateContextMenu(Tipomenu.Assegnatutti, AddressOf CommandBars2_Execute)
        gr19.ContextMenuStrip = CreateContextMenu(Tipomenu.Griglia, AddressOf CommandBars2_Execute)
        TXTextControl1.ContextMenuStrip = CreateContextMenu(Tipomenu.TextControl, AddressOf CommandBars2_Execute)
        VD.ContextMenuStrip = CreateContextMenu(Tipomenu.Vdraw, AddressOf CommandBars2_Execute)

    End Sub

    ''' <summary>
    ''' Copies column 1 and column Jcol of gr into columns 1 and 2 of grtemp, row for row, after
    ''' matching grtemp's row count and clearing those two columns. Only the data rows are touched;
    ''' row 0 is left alone.
    ''' </summary>
    Public Sub RiempiGrdTempE(ByRef gr As C1FlexGrid, ByRef Jcol As Short)

        'RIEMPI GRIGLIA TEMPORANEA

        Dim ii As Integer
        Dim Cellr As CellRange

        grtemp.Rows.Count = gr.Rows.Count

        Cellr = New CellRange
        Cellr = grtemp.GetCellRange(1, 1, gr.Rows.Count - 1, 2)
        grtemp.SetData(Cellr, "")

        For ii = 1 To gr.Rows.Count - 1
            grtemp.Item(ii, 1) = gr.Item(ii, 1)
            grtemp.Item(ii, 2) = gr.Item(ii, Jcol)
        Next

        gr.Redraw = True


    End Sub

    Private Sub FRM_SEMPL_NTC2008_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
    End Sub

    Private Sub gr12_Click()
    End Sub

    Private Sub gr12_MouseUp(ByRef Button As Short, ByRef Shift As Short, ByRef x As Single, ByRef y As Single)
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
        Pict_Graph.SendToBack()
    End Sub

    Private Sub LbGraFicoEsporta_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoEsporta.Click

        GraficoSalva()

    End Sub

#Region "reportNSPT"
    ''' <summary>
    ''' Prepares the shared title and index values and sizes the chart panel to the form before
    ''' drawing. Unlike PushButtonGrafico_Click, it does not make the panel visible.
    ''' </summary>
    Private Sub PushButtonGrafico_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        OpenWindowsOut = True

        ShortCodeAutore = Label1.Text
        ShortCodeVerifica = Label48.Text

        Pict_Graph.SetBounds(0, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height)

        Grafico()


    End Sub
#End Region


#Region "REPORT"
    ''' <summary>
    ''' The parameters take the place of the form's controls of the same names, so the caller
    ''' chooses which text control and grids are written. CE, CB and MSF are read back from the
    ''' labels, so the report reflects the last Calcolo run rather than recomputing.
    ''' </summary>
    Public Sub ReportNTC2008(ByRef TXTextControl1 As TXTextControl.TextControl, ByRef gr18 As C1FlexGrid, ByRef gr19 As C1FlexGrid)
        Dim as1 As String
        Dim ii As Short
        Dim ER, CE, MSF As Single
        Dim Ar(,) As Single
        ReDim Ar(2, 2)

        Ar(1, 1) = 8
        Ar(1, 2) = 2
        Ar(2, 1) = 8.1
        Ar(2, 2) = 1

        Manage_TabTx(TXTextControl1, Ar)

        ' The Label1 title is printed only when the theory document was not appended, as set by
        ' PushButtonReport_Click.
        If TeoriaInclusa = False Then

            as1 = Label1.Text + vbCrLf
            Call StampaF(TXTextControl1, as1, True, False, 0, 0)


        End If

        StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)

        ER = ValR(ComboER2.Text)
        as1 = "Energy Ratio (ER)" & ControlChars.Tab & CStr(ER)
        Call StampaF(TXTextControl1, as1 & vbCrLf, False, False, 0, 0)

        ' This also stores the text box value into the shared diameter, as SalvaDati and Calcolo
        ' do.
        Diametroforo = ValR(TextDiametroforo.Text)

        as1 = Lr(381, "Diametro del foro di sondaggio") & ControlChars.Tab & CStr(Diametroforo) & ControlChars.Tab & "mm" & vbCrLf
        StampaF(TXTextControl1, as1, False, False, 0, 0)

        If Campionatorestandard = True Then

            as1 = Lr(382, "Tipo di campionatore standard") & vbCrLf
            StampaF(TXTextControl1, as1, False, False, 0, 0)

        End If


        If Campionatorenonstandard = True Then

            as1 = Lr(383, "Tipo di campionatore non-standard") & vbCrLf
            Call StampaF(TXTextControl1, as1, False, False, 0, 0)

        End If

        StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)


        ii = Flex_Table_TextControl(gr18, TXTextControl1, ColoreIntestazione1, ReportOpzioniStampaTabelleBordi)


        StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)

        CE = ValR(LabelCe1.Text)

        as1 = Lr(379, "Correzione per ER") & " (CE)" & ControlChars.Tab & CStr(CE) & vbCrLf

        StampaF(TXTextControl1, as1, False, False, 3, 0)

        CB = ValR(LabelCb1.Text)

        as1 = Lr(521, "Correzione per il diametro del foro") & " (CB)" & ControlChars.Tab & CStr(CB) & vbCrLf

        Call StampaF(TXTextControl1, as1, False, False, 0, 0)

        MSF = ValR(LabelMSF4.Text)
        as1 = Lr(146, "Correzione per la magnitudo") & " (MSF)" & ControlChars.Tab & CStr(MSF) & vbCrLf

        StampaF(TXTextControl1, as1, False, False, 0, 0)

        StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)


        ii = Flex_Table_TextControl(gr19, TXTextControl1, ColoreIntestazione1, ReportOpzioniStampaTabelleBordi)


    End Sub
#End Region

    ''' <summary>
    ''' Returns the number of leading rows of grx whose column 1 is non-zero, using the same rule as
    ''' SISMICA_CARICADATI. A grid whose rows all hold values gives 0.
    ''' </summary>
    Public Function Numero_Righe_TotaliE(ByRef grx As C1FlexGrid) As Short

        Dim ii, PRR As Short

        PRR = 0
        For ii = 1 To grx.Rows.Count - 1

            If ValR(grx.Item(ii, 1)) = 0 Then PRR = ii - 1 : Exit For

        Next ii

        Numero_Righe_TotaliE = PRR
    End Function

    Private Sub PushButton1_Click(sender As System.Object, e As System.EventArgs) Handles PushButton1.Click
        VerificaInputE("NSPT", False, gr18)
    End Sub


    Private Sub PushButtonVerifica_Click(sender As Object, e As EventArgs) Handles PushButtonVerifica.Click

        Imageversione.Visible = False
        LabelVersione.Visible = False
        Calcolo()

    End Sub


    ''' <summary>
    ''' Makes the chart panel visible before drawing. Application.DoEvents lets it paint before it
    ''' is brought above the other panels.
    ''' </summary>
    Private Sub PushButtonGrafico_Click(sender As Object, e As EventArgs) Handles PushButtonGrafico.Click

        OpenWindowsOut = True
        ShortCodeAutore = Label1.Text
        ShortCodeVerifica = Label48.Text

        Pict_Graph.Visible = True

        VD.ActiveDocument.Redraw(False)
        Grafico()

        canvasVD.Zoom("l", 0, 0, 0, 0)

        Application.DoEvents()

        Pict_Graph.BringToFront()

    End Sub


    ''' <summary>
    ''' Builds the report in a fixed order: an optional theory document, then general data,
    ''' stratigraphy, this method's tables and finally the potential index text. Each part is
    ''' appended after the previous one, so changing the order changes the document.
    ''' </summary>
    Private Sub PushButtonReport_Click(sender As Object, e As EventArgs) Handles PushButtonReport.Click

        Pict_Esporta.Visible = True
        Pict_Esporta.SetBounds(0, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height)


        OpenWindowsOut = True

        Application.DoEvents()

        TXTextControl1.Text = ""

        ' The theory document is looked up at Report\<language>\NTC_<language>.doc under the
        ' application directory. It is appended only when the file exists and the option is 1.
        Dim pathName As String = My.Application.Info.DirectoryPath + "\Report\" + Trim(Language) + "\NTC_" + Language + ".doc"

        TeoriaInclusa = False
        Me.Cursor = Cursors.AppStarting

        If FileExists(pathName) And ReportOpzioniStampaTeoriaIncludi = 1 Then

            If FileExists(pathName) Then
                TXTextControl1.Append(pathName, StreamType.MSWord, AppendSettings.ApplyDestinationStyles)
                TeoriaInclusa = True
            End If
        End If
        'DATI GENERALI 
        'FONDAZIONE FILTRAZIONE STRATIGRAFIA
        TXTextControl1.ScrollLocation = New System.Drawing.Point(TXTextControl1.ScrollLocation.X, TXTextControl1.GetPages()(TXTextControl1.GetPages().Count).Bounds.Top)

        If ReportOpzioniStampaDatigeneraliIncludi <> 0 Then


            DatiGeneraliStampa(TXTextControl1)

            StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)

        End If


        If ReportOpzioniStampaStratigrafiaIncludi <> 0 Then


            StratigrafiaStampa(TXTextControl1)

            StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)

        End If


        Application.DoEvents()


        ReportNTC2008(TXTextControl1, gr18, gr19)

        StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)

        StampaF(TXTextControl1, (Label48.Text), False, False, 0, 0) 'Nome metodo in dettaglio

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Option1_Enter(sender As Object, e As EventArgs)


    End Sub

    Private Sub TableLayoutPanel1_Paint(sender As Object, e As PaintEventArgs) Handles TableLayoutPanel1.Paint

    End Sub

    ''' <summary>
    ''' Columns 4 and 5 use combo editors. Making them drop-down lists stops the user typing values
    ''' that the DataMaps, and Calcolo's type and validity tests, do not know.
    ''' </summary>
    Private Sub gr18_SetupEditor(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gr18.SetupEditor
        If e.Col = 4 Or e.Col = 5 Then
            Dim cbo As ComboBox = CType(gr18.Editor, ComboBox)

            cbo.DropDownStyle = ComboBoxStyle.DropDownList
            cbo.IntegralHeight = False
            cbo.DropDownHeight = 120

        End If
    End Sub

End Class
