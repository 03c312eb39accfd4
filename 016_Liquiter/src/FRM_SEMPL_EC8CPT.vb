' Lets the user enter per-layer soil data in grid gr14 and run a liquefaction check every 0.20 m
' below the water table, writing one result row per depth into grid gr15. Layer data lives in the
' shared Strato and Strato7 arrays. LoadDati fills the grid from them, and SalvaDati or the start
' of Calcolo copies the grid back. Calcolo passes each depth to the overridable Metodo, then
' copies depth and column 9 into grtemp for the chart and puts a potential index in Label46. The
' chart and report buttons read these results. Copy, cut, paste, print, zoom and export act on the
' report panel if it is visible, else on the chart panel, else on a grid.
Partial Friend Class FRM_SEMPL_EC8CPT
    Inherits System.Windows.Forms.UserControl

#Region "Dichiarazione variabili"

    ''' <summary>
    ''' Drawing wrapper bound to the VD control only when Grafico calls Init; zoom, copy, export and
    ''' print on the chart all go through it.
    ''' </summary>
    Private canvasVD As New Class_VD
    Dim list3 As New System.Collections.Specialized.ListDictionary
    ''' <summary>
    ''' Data map for column 4 of gr14: the cell stores an integer code from 1 to 5 and shows a
    ''' localized letter. Calcolo turns the same codes into letters A to E.
    ''' </summary>
    Dim list4 As New System.Collections.Specialized.ListDictionary
    ''' <summary>
    ''' Data map for column 5 of gr14: code 1 means the method applies, code 2 means the layer is
    ''' marked not susceptible.
    ''' </summary>
    Dim list5 As New System.Collections.Specialized.ListDictionary
#End Region

#Region "Vectordraw - Textcontrol"

    ''Zoom vectordraw richiamato da aorm
    Public Sub GraficoPan()
        Me.VD.ActiveDocument.CommandAction.Pan()
    End Sub

    ''' <summary>
    ''' Each call moves the zoom by 5 percentage points, with m as the sign, so 100 with "+" becomes
    ''' 105. "A" or "T" resets it to 100 with m left at 0. "100" and any unrecognized string leave m
    ''' at its default 0, so the factor does not change.
    ''' </summary>
    Public Sub TextControlZoom(ByRef c As String)

        Dim m As Short
        If c = "+" Or c = "P" Then
            m = 1
        ElseIf c = "-" Or c = "-" Then
            m = -1
        ElseIf c = "A" Or c = "T" Then
            m = 0
            TXTextControl1.ZoomFactor = 100
        ElseIf c = "100" Then
            m = 0
        End If

        If TXTextControl1.ZoomFactor + 5 * m < 10 Then  '10%
            TXTextControl1.ZoomFactor = 10
        End If

        If TXTextControl1.ZoomFactor + 5 * m > 400 Then  '400%
            TXTextControl1.ZoomFactor = 400
        End If

        TXTextControl1.ZoomFactor = TXTextControl1.ZoomFactor + 5 * m
    End Sub

    Public Sub Pan()
        GraficoPan()
    End Sub

    ''' <summary>
    ''' Picks a target by visibility. The report panel is tested first, so it wins when both panels
    ''' are shown. When neither is visible, nothing is zoomed.
    ''' </summary>
    Public Sub Zoom(ByRef c As String)
        If Pict_Esporta.Visible Then
            TextControlZoom(c)
        ElseIf Pict_Graph.Visible Then
            canvasVD.Zoom(c, 0, 0, 0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Also clears the shared OpenWindowsOut flag that the chart button sets.
    ''' </summary>
    Public Sub Chiudi()
        Pict_Esporta.Visible = False
        Pict_Graph.Visible = False
        Pict_Graph.SendToBack()
        OpenWindowsOut = False
    End Sub

#End Region

#Region "Duplicazione tabelle datigenerali - Strato"
    ''' <summary>
    ''' Sizes gr14 to one header row plus one row per layer, and labels column 0 as "(k) -
    ''' description". Does nothing when no layers exist, so the grid keeps its old row count.
    ''' </summary>
    Public Sub SincronizzaFlexStrati()
        Dim i As Short
        Dim stringa1 As String = String.Empty
        Dim stringa2 As String = String.Empty
        If NstratiGenerale = 0 Then Exit Sub
        i = NstratiGenerale + 1

        Me.gr14.Rows.Count = i
        For k As Integer = 1 To UBound(Strato)
            stringa2 = "(" & k & ") - " & Strato(k).Descrizione
            gr14(k, 0) = stringa2
        Next
    End Sub

#End Region

#Region "Procedure dati"
    ''' <summary>
    ''' Copies Strato7 into rows 1 to NstratiGenerale of gr14. Blank soil-type and validity entries
    ''' are set to code 1 in Strato7 itself before parsing, so the combo columns always get a valid
    ''' DataMap key. Integer.Parse throws on non-numeric text in those fields.
    ''' </summary>
    Public Sub LoadDati()
        Dim i As Short
        For i = 1 To NstratiGenerale
            gr14(i, 0) = i & "-" & Strato(i).Descrizione
            gr14(i, 1) = Strato7(i).Frazionelimosa
            gr14(i, 2) = Strato7(i).Frazioneargillosa
            gr14(i, 3) = Strato7(i).IP
            If Strato7(i).TipoSuolo.Length = 0 Then Strato7(i).TipoSuolo = 1
            If Strato7(i).Validita.Length = 0 Then Strato7(i).Validita = 1
            gr14.SetData(i, 4, Integer.Parse(Strato7(i).TipoSuolo))

            gr14.SetData(i, 5, Integer.Parse(Strato7(i).Validita))
        Next
    End Sub

    Public Sub SalvaDati()
        ' ReDim without Preserve makes a fresh array, so every Strato7 field not read back from
        ' the grid returns to its default. The grid is also trimmed to the current layer count.
        ReDim Strato7(NstratiGenerale)
        gr14.Rows.Count = NstratiGenerale + 1
        For i As Short = 1 To NstratiGenerale
            Strato7(i).Frazionelimosa = ValR(gr14(i, 1))
            Strato7(i).Frazioneargillosa = ValR(gr14(i, 2))
            Strato7(i).IP = Convert.ToString(gr14(i, 3))
            Strato7(i).TipoSuolo = Convert.ToString(gr14(i, 4))
            Strato7(i).Validita = Convert.ToString(gr14(i, 5))
        Next
    End Sub

#End Region

#Region "Sismica"
    ''' <summary>
    ''' Counts result rows up to the first one whose depth in column 1 evaluates to 0. If no such
    ''' row exists, rgtot stays 0 and an empty array is sent. Each array row holds depth, the two
    ''' pressures, column 8 times column 3, and columns 8, 7 and 9. For example, 0.25 and 1.200 give
    ''' "0.30". The function returns True as an untyped Object.
    ''' </summary>
    Public Function SISMICA_CARICADATI()
        Dim i, rgtot As Short
        Dim r As Single
        Dim ric(,) As String
        rgtot = 0
        With Me.gr15
            For i = 1 To .Rows.Count - 1
                If ValR(gr15(i, 1)) = 0 Then
                    rgtot = i - 1
                    Exit For
                End If
            Next
        End With
        ReDim ric(rgtot, 7)

        For i = 1 To rgtot
            ric(i, 1) = gr15(i, 1)
            ric(i, 2) = gr15(i, 2)
            ric(i, 3) = gr15(i, 3)
            r = ValR(gr15(i, 8)) * ValR(gr15(i, 3))
            ric(i, 4) = VB6_Format(r, "0.00", "")
            ric(i, 5) = gr15(i, 8)
            ric(i, 6) = gr15(i, 7)
            ric(i, 7) = gr15(i, 9)
        Next

        FRM_SISMICA.CaricaDati(ric)
        Return True
    End Function
#End Region


#Region "Calcolo statico"
    Public Sub Calcolo()
        ' With On Error Resume Next, a failing statement is skipped and the run continues at the
        ' next line, but a depth row whose pressures or method fail is left without results.
        On Error Resume Next
        'Pressione
        Dim i As Short
        Dim C As String = ""
        Dim Cu, l As Single
        Dim Ic As Single
        Dim Cfn As Short
        Dim norcsi As Single
        Dim Ipl As String = ""
        Dim AccVal As Single
        Dim GliSI As Single
        Dim Chiave As String
        ' The overridable acceleration is read once per run and used for every depth.
        AccVal = Accelerazione()
        LabelMSF2.Text = ""
        ''Pulizia griglia
        Dim rng As C1.Win.C1FlexGrid.CellRange
        rng = New C1.Win.C1FlexGrid.CellRange
        ' Blanks every data cell of gr15 so that rows from a longer earlier run do not survive.
        rng = gr15.GetCellRange(1, 0, gr15.Rows.Count - 1, gr15.Cols.Count - 1)
        gr15.SetData(rng, "")
        ''Lettura spessore, verifica ogni 0,20 m di spessore
        ''************************************************************************************************************************
        ''1)Tutto il piano (max 20 m) -fino alla profondita tot 
        If Strato(NstratiGenerale).Qf <= 20 Then
            ' Rtot is the number of 0.20 m steps from the water table down to the bottom of the
            ' last layer, capped at 20 m depth. A bottom at 12 m with water at 2 m gives (12 - 2)
            ' / 0.2 = 50 rows. Water below the bottom makes it negative, so the depth loop never
            ' runs.
            Rtot = (Strato(NstratiGenerale).Qf - Profonditafaldagenerale) / 0.2
        ElseIf Strato(NstratiGenerale).Qf > 20 Then
            Rtot = (20 - Profonditafaldagenerale) / 0.2
        End If
        Dim Spessore(), gammas(), gammaSa() As Single
        With gr14
            ' Preserve keeps Strato7 entries that already exist. The grid values are copied in, so
            ' the calculation uses what is on screen even if SalvaDati was never called.
            ReDim Preserve Strato7(NstratiGenerale)
            For i = 1 To NstratiGenerale
                Strato7(i).Frazionelimosa = ValR(gr14(i, 1))
                Strato7(i).Frazioneargillosa = ValR(gr14(i, 2))
                Strato7(i).IP = Trim(gr14(i, 3))
                Strato7(i).TipoSuolo = Trim(gr14(i, 4))
                Strato7(i).Validita = Trim(gr14(i, 5))
            Next
        End With
        ' Arrays are indexed from 1 by layer. Thickness is the bottom level Qf minus the top level
        ' Qi.
        ReDim Spessore(NstratiGenerale)
        ReDim gammas(NstratiGenerale)
        ReDim gammaSa(NstratiGenerale)

        For i = 1 To NstratiGenerale
            Spessore(i) = Strato(i).Qf - Strato(i).Qi
            gammas(i) = Strato(i).Gamma
            gammaSa(i) = Strato(i).Gammasaturo
        Next
        ''Lettura strati
        GSPressure.PressureInizializzaSovraccarico(DatiGenerali_FondazioneBase, DatiGenerali_FondazioneLunghezza, DatiGenerali_FondazioneMetodoStatoTensionale + 1, DatiGenerali_FondazionePoisson, DatiGenerali_FondazioneCarico)
        With Me.gr15
            ' The magnitude scaling factor depends only on the magnitude and the analysis options,
            ' so it is computed once before the loop and shown in LabelMSF2.
            norcsi = GSMSF.MSFCalcolo(Magnitudo1, OpzAnalisi_MSFAssegnato, OpzAnalisi_MSFAssegnato_Valore, OpzAnalisi_MSFSelezionaMetodoAuto, OpzAnalisi_MSFIdriss,
                OpzAnalisi_MSFBoulanger, OpzAnalisi_MSFAndruss, LiquiterCore.MSFMETODI.MSF_IDRISS1990)
            LabelMSF2.Text = VB6_Format(norcsi, "0.00", "")

            For i = 1 To Rtot
                ' Clears any error left by the previous row, so the error checks below only see
                ' this row's failures.
                Err.Clear()
                Profonditastrato = Profonditafaldagenerale + i * 0.2
                'Titolo strato
                .SetData(i, 0, i)
                .SetData(i, 1, VB6_Format(Profonditastrato, "0.00", "")) 'Profondità
                Cfn = FindStrato(Profonditastrato)
                ' The pressure depth is read back from the text just written to column 1, so it is
                ' rounded to two decimals.
                l = ValR(gr15(i, 1))
                'Pressioni
                GSPressure.CalcPress(DatiGenerali_FondazionePoisson, Spessore, gammas, gammaSa, NstratiGenerale, l, 0, Profonditafaldagenerale, Pressionetotale, Pressioneeffettiva, 0)
                ' If the pressure call failed, the row keeps only its number and depth. Columns 2
                ' onward stay blank from the clearing step.
                If Err.Number <> 0 Then Continue For
                .SetData(i, 2, VB6_Format(Pressionetotale, "0.000", ""))
                .SetData(i, 3, VB6_Format(Pressioneeffettiva, "0.000", ""))
                ' Validity code 1 runs the method, and code 2 only writes the non-susceptible text
                ' with a probability of 0. Any other code leaves just depth and pressures.
                If Val(Strato7(Cfn).Validita) = 1 Then
                    ' TipoSuolo is text compared with numeric cases, so "3" selects C. Ipl is
                    ' declared outside the loop, so a code outside 1 to 5 keeps the previous row's
                    ' letter, or the empty string on the first row.
                    Select Case Strato7(Cfn).TipoSuolo
                        Case 1
                            Ipl = "A"
                        Case 2
                            Ipl = "B"
                        Case 3
                            Ipl = "C"
                        Case 4
                            Ipl = "D"
                        Case 5
                            Ipl = "E"
                    End Select
                    ' With zero effective pressure the method is skipped. Resistance, stress ratio
                    ' and safety factor become 0 and show as "--". The other outputs keep whatever
                    ' the previous row left.
                    If Pressioneeffettiva = 0 Then GoTo L00
                    ' Results come back by reference: rd into Coefficienteriduttivo, outcome text
                    ' into C, CRR into Resistenza, CSR into SforzoTaglio, FS into GliSI, qc1Ncs
                    ' into Cu and qc1N into coefficientecorrettivo. norcsi is also passed by
                    ' reference, so the method can change the MSF used for later rows.
                    Metodo(Cfn, Pressionetotale, Pressioneeffettiva, Profonditastrato, AccVal, Ipl, Coefficienteriduttivo, norcsi, C, Resistenza, SforzoTaglio, GliSI, Ic, Cu, coefficientecorrettivo)
                    GoTo L01
L00:
                    Resistenza = 0
                    SforzoTaglio = 0
                    GliSI = 0
L01:
                    If Err.Number <> 0 Then Continue For

                    Chiave = ""
                    Resource_Bind(C, Chiave)
                    ' Format1 writes "--" for any zero value. Columns 4 to 11 receive qc1N,
                    ' qc1Ncs, rd, CRR, CSR, FS, the outcome text and Ic.
                    .SetData(i, 4, Format1(coefficientecorrettivo, "0.000")) 'qc corretto
                    .SetData(i, 5, Format1(Cu, "0.000")) 'cu qc corretto-e
                    .SetData(i, 6, Format1(Coefficienteriduttivo, "0.000"))
                    .SetData(i, 7, Format1(Resistenza, "0.000"))
                    .SetData(i, 8, Format1(SforzoTaglio, "0.000"))
                    .SetData(i, 9, Format1(GliSI, "0.000"))
                    .SetData(i, 10, C)
                    .SetData(i, 11, Format1(Ic, "0.000"))
                ElseIf Val(Strato7(Cfn).Validita) = 2 Then
                    .SetData(i, 10, TERRENO_NON_SUSCETTIBILE_DI_LIQUEFAZIONE_RES)   '"Terreno non suscetibile di liquefazione"
                    .SetData(i, 11, VB6_Format(0, "0.000", ""))
                End If
            Next
            'Termine di profondita 2 m
            Cfn = FindStrato(2)
            ' Copies depth and column 9, the safety factor, into grtemp. Grafico reads that copy
            ' when drawing the chart.
            RiempiGrdTempE(gr15, 9)
            '''''''''''
            ''Calcolo del coefficente di liquefazione LPI
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            If Rtot < 0 Then Exit Sub
            Dim WZ(), fWZ() As Single
            ReDim WZ(Rtot)
            ReDim fWZ(Rtot)
            For i = 1 To Rtot
                ' Each depth pairs with the safety factor of the same row. Rows skipped by errors
                ' pass whatever ValR gives for their blank cell.
                fWZ(i) = Profonditafaldagenerale + i * 0.2
                WZ(i) = ValR(gr15(i, 9))
            Next
            Label46.Text = IndicePotenzialeLiquefazione(fWZ, WZ)

        End With

    End Sub

    Public Function Format1(ByRef v1 As Object, ByRef f1 As Object) As String
        ' Ignores f1 and always uses the "0.000" pattern. A zero value gives "--" instead of a
        ' number.
        Format1 = IIf(v1 <> 0, VB6_Format(v1, "0.000", ""), "--")
    End Function

    Private Sub Grafico()
        ' Expects grtemp to hold the depth and safety-factor columns from the last Calcolo;
        ' otherwise the chart shows whatever grtemp contains.
        Fill_Matrix_SE(Me.grtemp, 1, 0, 1, 0, OpzioniGrafici_EtichetteValori)
        canvasVD.Init(Me.VD, True, True)
        Draw_mod(Nothing, Me.canvasVD, "", "")
    End Sub

#End Region


#Region "Procedure comuni"

    Private Sub ComboZoom_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComboZoom.SelectedIndexChanged
        Dim c As Short
        ' Only a value strictly between 10 and 200 is applied, so "150" sets 150 while "200" or
        ' "10" leave the zoom unchanged.
        c = ValR(Me.ComboZoom.Text)
        If c > 10 And c < 200 Then
            TXTextControl1.ZoomFactor = c
        End If
    End Sub

    Private Sub CommandBars2_Execute(sender As Object, e As EventArgs)
        ' All four context menus route here, so the shared commands act on whichever panel or grid
        ' the visibility rules choose, not on the control whose menu was opened. Numeric cases
        ' with no body accept those tags and do nothing.
        Select Case sender.tag
            Case Command.AssegnaTutti
                Flex_AssegnaTutti(gr14)
            Case Command.Stampa
                Me.Stampa()
            Case Command.taglia
                Me.Taglia()
            Case Command.Copia
                Me.Copia()
            Case Command.incolla
                Me.Incolla()
            Case 132
            Case 133
            Case Command.bold
                Me.TXTextControl1.Selection.Bold = Not (Me.TXTextControl1.Selection.Bold)
            Case Command.Corsivo
                Me.TXTextControl1.Selection.Italic = Not (Me.TXTextControl1.Selection.Italic)
            Case Command.AllineaSinistra
                Me.TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Left
            Case Command.AlliaenaCentro
                Me.TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right
            Case Command.AllineaDestra
                Me.TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Center
            Case Command.Chiudi
                Me.Chiudi()
            Case Command.Ingrandisci
                Me.Zoom("+")
            Case Command.Diminusci
                Zoom("-")
            Case Command.Zoomesteso
                Me.Zoom("E")
            Case Command.Pan
                Me.Pan()
            Case Command.Tutto
                Me.Zoom("100")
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

#End Region


    Public Sub Esporta()
        On Error GoTo L0
        Dim savefile As New System.Windows.Forms.SaveFileDialog
        ' The panel order matches the other commands. In the grid case, though, the results grid
        ' gr15 is written as text, while print and clipboard act on gr14. The suggested file name
        ' comes from Label1.
        If Pict_Esporta.Visible Then
            TextControlSalva()
        ElseIf Pict_Graph.Visible Then
            GraficoSalva()
        Else
            savefile.FileName = Label1.Text
            savefile.Filter = "File txt (*.txt)|*.txt"
            savefile.OverwritePrompt = True
            If savefile.ShowDialog() <> DialogResult.OK Then Exit Sub
            If (savefile.FileName.Length > 0) Then
                Flex_salvaE(gr15, savefile.FileName)
            End If
        End If
        Exit Sub
' Any error other than number 2 ends the export with a message.
L0: If Err.Number <> 2 Then MsgBox(Err.Description, MsgBoxStyle.Exclamation)

    End Sub

#Region "Procedure Copia - Taglia - Paste - Stampa - Elenco sondaggi "

    Public Sub Stampa()
        If Pict_Esporta.Visible Then
            Me.TextControlPrint()
        ElseIf Pict_Graph.Visible Then
            Me.GraficoStampa()
        Else
            ' Prints gr14 from row 1 and column 1, so the header row and the layer-label column
            ' are left out.
            Flex_PrintSelectionE(gr14, 1, 1, gr14.Rows.Count() - 1, gr14.Cols.Count() - 1)
        End If
    End Sub

    Public Sub Copia()
        If Pict_Esporta.Visible Then
            Me.TextControlCopy()
        ElseIf Pict_Graph.Visible Then
            Me.graficoCopia()
        Else
            ' Clipboard operations with no panel visible act on the layer-input grid gr14.
            Flex_Copia_Incolla_Seleziona(gr14, OPERAZIONEFLEX.FLxCOPIA, True)
        End If
    End Sub

    Public Sub Taglia()
        If Pict_Esporta.Visible Then
            Me.TextControlCut()
        ElseIf Pict_Graph.Visible Then
            Me.GraficoTaglia()
        Else
            Flex_Copia_Incolla_Seleziona(gr14, OPERAZIONEFLEX.FLxtaglia, True)
        End If
    End Sub

    Public Sub Incolla()
        If Pict_Esporta.Visible Then
            Me.TextControlPaste()
        ElseIf Pict_Graph.Visible Then
            Me.GraficoPaste()
        Else
            Flex_Copia_Incolla_Seleziona(gr14, OPERAZIONEFLEX.flxINCOLLA, True)
        End If
    End Sub

#End Region

#Region "Routine Grafici"
    Public Sub GraficoSalva()
        ' With Resume Next, a cancelled dialog leaves FileName empty and jumps to the exit. An
        ' export error is shown in a message box instead of propagating.
        On Error Resume Next

        Dim savefile As SaveFileDialog

        savefile = New SaveFileDialog

        With savefile
            .Filter = "Bitmap (*.BMP)|*.bmp"
            .ShowDialog()
        End With

        ' Processes pending window messages so the area under the closed dialog repaints before
        ' the export.
        System.Windows.Forms.Application.DoEvents()

        If Len(savefile.FileName) = 0 Then GoTo ExitSave
        If Err.Number <> 0 Then GoTo ExitSave

        canvasVD.ExportImage(savefile.FileName)
        If Err.Number <> 0 Then MsgBox(Err.Description)

ExitSave:
        savefile = Nothing
    End Sub

    Public Sub graficoCopia()
        ' Empties the clipboard before the chart is copied.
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

#Region "Procedure TextControl"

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

#End Region

#Region "Exporta grafico"
    Public Sub GraphicExport()
        ' Does nothing unless the chart panel is showing.
        If Pict_Graph.Visible Then canvasVD.ExportGraphic()
    End Sub

#End Region

#Region "Metodo"
    ' What another CPT method's page (FRM_SEMPL_ROBERTSON) changes: the acceleration, the method
    ' of a row, the data it needs, its theory file and its report title.
    Protected Overridable Function Accelerazione() As Single
        ' Also raises the shared CalcolaEC8CPT flag each time Calcolo runs.
        CalcolaEC8CPT = True
        Return DatiGenerali_AccelerazioneBedRock
    End Function

    Protected Overridable Sub Metodo(ByVal Cfn As Short, ByVal sv As Single, ByVal sve As Single, ByVal z As Single, ByVal amax As Single, ByVal TipoSuolo As String,
                                     ByRef rd As Single, ByRef MSF As Single, ByRef Esito As String, ByRef CRR As Single, ByRef CSR As Single,
                                     ByRef FS As Single, ByRef Ic As Single, ByRef qc1Ncs As Single, ByRef qc1N As Single)
        ' The layer index Cfn selects the silt and clay fractions and plasticity index from
        ' Strato7 and qc from Strato. The normative safety factor and the magnitude come from
        ' shared settings.
        GSMethodCPT.EC8_CPT(FattoreSicurezzaNormativa, sv, sve, Strato7(Cfn).Frazionelimosa, Strato7(Cfn).Frazioneargillosa, Strato(Cfn).ResistenzaQc, _
             z, amax, Strato7(Cfn).IP, Magnitudo1, TipoSuolo, rd, MSF, Esito, CRR, CSR, FS, Ic, qc1Ncs, qc1N)
    End Sub

    Protected Overridable Function DatiRichiesti() As String
        ' Text appended after "Dati richiesti" in the information line set on Load.
        Return Lr(353, "Qc")
    End Function

    Protected Overridable Function FileTeoria() As String
        ' Prefix of the theory document path built in the report handler. With Language "EN" it
        ' becomes Report\EN\Eurocodice-8_EN.doc under the application folder.
        Return "Eurocodice-8_"
    End Function

    Protected Overridable Function Titolo() As String
        ' Printed at the top of the report only when no theory document was appended.
        Return "EC8 (CPT) (1998)"
    End Function
#End Region

#Region "Form Load"
    Public Sub FRM_SEMPL_EC8CPT_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Infobox As String
        Dim Sabbiaargillosa As String
        Dim Sabbialimosa As String
        Dim Argillalimosa As String
        Dim Limo As String
        Dim Argilla As String
        'infobox
        Infobox = " " & Lr(334, "Dati richiesti") & ": " & DatiRichiesti()
        LabelInfo_panel.Text = Lr(373, "Valido per sabbie pulite e sabbie con fini.") & Infobox
        Pict_Graph.Dock = DockStyle.Fill
        Pict_Esporta.Dock = DockStyle.Fill
        TXTextControl1.Dock = DockStyle.Fill
        TableLayoutPanel1.Dock = DockStyle.Fill
        Pict_Graph.SendToBack()
        VD.Dock = DockStyle.Fill
        Imageversione.Visible = False
        LabelVersione.Visible = False
        Me.PushButton1.Text = Lr(142, "Controllo dati")
        Me.PushButtonVerifica.Text = Lr(143, "Calcola")
        Me.PushButtonGrafico.Text = Lr(144, "Grafico")
        Me.PushButtonReport.Text = Lr(145, "Report")
        Me.Label20.Text = Lr(146, "Correzione per la magnitudo") & " (MSF)"
        Me.Label46.Text = Lr(147, "Potenziale liquefazione")
        ' Every row gets a fixed height first. Row 1 is then switched to a percentage so the grid
        ' area takes all remaining space between the information line and Panel1.
        For Each item As RowStyle In TableLayoutPanel1.RowStyles
            item.SizeType = SizeType.Absolute
        Next

        LabelInfo_panel.Height = LabelInfo_panel.Font.Height + 10
        TableLayoutPanel1.RowStyles(0).Height = LabelInfo_panel.Font.Height + 10
        TableLayoutPanel1.RowStyles(2).Height = Panel1.Height
        TableLayoutPanel1.RowStyles(1).SizeType = SizeType.Percent
        TableLayoutPanel1.Dock = DockStyle.Fill
        gr14.Dock = DockStyle.Fill
        gr15.Dock = DockStyle.Fill

        Flex_HeaderGriglia(gr14, C1.Win.C1FlexGrid.TextAlignEnum.CenterTop, 80)
        Flex_Body(gr14, C1.Win.C1FlexGrid.TextAlignEnum.RightTop)
        With gr14
            .SetData(0, 0, Lr(284, "Strato") & vbCrLf & "Nr.") 'Nr. strato
            .SetData(0, 1, Lr(374, "Frazione limosa") & vbCrLf & "(%)") 'Frazioni limosa(sabbiosa)
            .SetData(0, 2, Lr(375, "Frazione argillosa") & vbCrLf & "(%)") 'Frazioni argillosa(sabbiosa)
            .SetData(0, 3, Lr(376, "Indice di plasticità") & vbCrLf & "(%)") 'Indice di plasticità
            .SetData(0, 4, Lr(189, "Tipo di suolo")) 'Tipo suolo
            .SetData(0, 5, Lr(321, "Validità del metodo")) 'Validita del metodo

            'controllore su indice di plasticita
            .Cols(3).ComboList = "<= 10|> 10"

            ' The letters for codes 1 to 5 match the letters Calcolo passes to the method for the
            ' same codes.
            Sabbiaargillosa = Lr(210, "A")
            Sabbialimosa = Lr(211, "B")
            Argillalimosa = Lr(212, "C")
            Limo = Lr(213, "D")
            Argilla = Lr(214, "E")
            list4.Clear()
            list4.Add(1, Sabbiaargillosa)
            list4.Add(2, Sabbialimosa)
            list4.Add(3, Argillalimosa)
            list4.Add(4, Limo)
            list4.Add(5, Argilla)
            ' The cell stores the integer key and displays the mapped text, which is why SalvaDati
            ' and Calcolo read codes rather than letters.
            .Cols(4).DataMap = list4
            '
            Dim valido As String
            Dim nonvalido As String
            valido = Lr(357, "Valido")
            nonvalido = Lr(338, "Non valido")

            list5.Clear()
            list5.Add(1, valido)
            list5.Add(2, nonvalido)
            .Cols(5).DataMap = list5
        End With

        ''GrigliaVerifica
        Flex_HeaderGriglia(gr15, C1.Win.C1FlexGrid.TextAlignEnum.CenterTop, 80)
        Flex_Body(gr15, C1.Win.C1FlexGrid.TextAlignEnum.RightTop)

        With gr15
            ' Column order here must match the columns Calcolo writes, from 0 for the row number
            ' to 11 for Ic.
            gr15(0, 0) = VERIFICA_RES
            gr15(0, 1) = PROFONDITA_RES
            gr15(0, 2) = PRESSIONELITOSTATICATOTALE_RES
            gr15(0, 3) = PRESSIONEVERTICALEEFFETTIVA_RES
            gr15(0, 4) = CORREZIONEPRESSIONELITOSTATICA_RES
            gr15(0, 5) = Lr(377, "Resistenza alla punta corretta qc1") & vbCrLf & "(bar)"
            gr15(0, 6) = COEFFICIENTERIDUTTIVO_RES
            gr15(0, 7) = RESISTENZALIQUEFAZIONE_RES
            gr15(0, 8) = SFORZOTAGLINORMALIZZATO_RES
            gr15(0, 9) = COEFFICIENTESICUREZZA_RES
            gr15(0, 10) = SUSCETTIBILITALIQUEFAZIONE_RES
            gr15(0, 11) = Lr(378, "Probabilità di liquefazione") & vbCrLf & "(%)"
        End With

        ' All four context menus share one handler, which tells commands apart by the tag of the
        ' clicked item.
        Me.gr14.ContextMenuStrip = CreateContextMenu(Tipomenu.Assegnatutti, AddressOf CommandBars2_Execute)
        Me.gr15.ContextMenuStrip = CreateContextMenu(Tipomenu.Griglia, AddressOf CommandBars2_Execute)
        Me.TXTextControl1.ContextMenuStrip = CreateContextMenu(Tipomenu.TextControl, AddressOf CommandBars2_Execute)
        Me.VD.ContextMenuStrip = CreateContextMenu(Tipomenu.Vdraw, AddressOf CommandBars2_Execute)

    End Sub

#End Region

#Region "Riempimento grdtemp"

    Public Sub RiempiGrdTempE(ByRef gr As C1.Win.C1FlexGrid.C1FlexGrid, ByRef Jcol As Short)
        ' grtemp gets the same row count as the source grid. Columns 1 and 2 are blanked before
        ' copying, so no value from a longer earlier run remains.
        grtemp.Rows.Count = gr.Rows.Count
        Dim i As Integer
        Dim rng As C1.Win.C1FlexGrid.CellRange
        rng = New C1.Win.C1FlexGrid.CellRange
        rng = Me.grtemp.GetCellRange(1, 1, gr.Rows.Count - 1, 2)
        Me.grtemp.SetData(rng, "")
        For i = 1 To gr.Rows.Count - 1
            grtemp(i, 1) = gr(i, 1)      'profondita
            grtemp(i, 2) = gr(i, Jcol)   'qc1
        Next
        gr.Redraw = True
    End Sub


#End Region

#Region "Textcontrol Handle"
    Private Sub LbGraFicoStampa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoStampa.Click
        GraficoStampa()
    End Sub

    Private Sub LbSalva_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbSalva.Click
        TextControlSalva()
    End Sub

    Private Sub LbEsci_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbEsci.Click
        Pict_Esporta.Visible = False
    End Sub
#End Region

#Region "Vectordraw Handle"

    Private Sub LbGraFicoCopia_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoCopia.Click
        graficoCopia()
    End Sub

    Private Sub LbGraFicoEsci_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoEsci.Click
        Pict_Graph.Visible = False
    End Sub

    Private Sub LbGraFicoEsporta_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoEsporta.Click
        GraficoSalva()
    End Sub

#End Region

#Region "Form resources"
    Private Sub PushButton1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButton1.Click
        ' Runs the shared input check for CPT data on the layer grid.
        VerificaInputE("CPT", False, gr14)
    End Sub
    Private Sub PushButtonGrafico_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonGrafico.Click
        ' Sets the shared flag that Chiudi clears, and copies Label1 and the index text in Label46
        ' into shared values before the chart is drawn.
        OpenWindowsOut = True
        ShortCodeAutore = Label1.Text
        ShortCodeVerifica = Label46.Text
        Pict_Graph.Visible = True
        VD.ActiveDocument.Redraw(False)
        Grafico()
        ' Zooms only after Grafico has bound canvasVD to VD and drawn, then brings the panel to
        ' the front once pending messages are processed.
        canvasVD.Zoom("l", 0, 0, 0, 0)
        System.Windows.Forms.Application.DoEvents()
        Pict_Graph.BringToFront()
    End Sub

    Private Sub PushButtonReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonReport.Click
        Pict_Esporta.Visible = True
        Pict_Esporta.SetBounds(0, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height)
        System.Windows.Forms.Application.DoEvents()

        Me.Cursor = System.Windows.Forms.Cursors.AppStarting

        TXTextControl1.Text = ""
        Dim fullpathreport As String
        ' The path combines the application folder, the language and the overridable theory
        ' prefix.
        fullpathreport = My.Application.Info.DirectoryPath & "\" & "Report" & "\" & Trim(Language) & "\" & FileTeoria() & Language & ".doc"
        ' Shared flag read by ReportEC8CPT: the method title is printed only when no theory
        ' document was appended.
        TeoriaInclusa = False

        If FileExists(fullpathreport) And ReportOpzioniStampaTeoriaIncludi = 1 Then
            If FileExists(fullpathreport) Then
                TXTextControl1.Append(fullpathreport, TXTextControl.StreamType.MSWord, TXTextControl.AppendSettings.StartWithNewSection)
                TeoriaInclusa = True
            End If
        End If

        ' Scrolls to the top of the last page so the appended sections are in view.
        TXTextControl1.ScrollLocation = New Point(TXTextControl1.ScrollLocation.X, TXTextControl1.GetPages(TXTextControl1.GetPages().Count).Bounds.Top)
        System.Windows.Forms.Application.DoEvents()

        If ReportOpzioniStampaDatigeneraliIncludi Then
            DatiGeneraliStampa(TXTextControl1)
            StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        End If


        If ReportOpzioniStampaStratigrafiaIncludi Then
            StratigrafiaStampa(TXTextControl1)
            StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        End If

        System.Windows.Forms.Application.DoEvents()

        ' Sections follow a fixed order: theory, general data, stratigraphy, the two grids, then
        ' the index text from Label46.
        ReportEC8CPT(TXTextControl1, gr14, gr15)

        StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        StampaF(TXTextControl1, Label46.Text, False, False, 0, 0)

        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub PushButtonVerifica_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonVerifica.Click
        ' Hides the version indicators before recalculating.
        Imageversione.Visible = False
        LabelVersione.Visible = False
        Calcolo()
    End Sub
#End Region

#Region "Report CPT"
    ''' <summary>
    ''' The parameters share names with the form's own controls and hide them inside this method, so
    ''' callers choose which grids and text control are used. gr14 is written before gr15.
    ''' </summary>
    Public Sub ReportEC8CPT(ByRef TXTextControl1 As TXTextControl.TextControl, ByRef gr14 As C1.Win.C1FlexGrid.C1FlexGrid, ByRef gr15 As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim Tb As Short
        If Not TeoriaInclusa Then
            StampaF(TXTextControl1, Titolo() & vbCrLf, True, False, 0, 0)
        End If
        StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        Tb = Flex_Table_TextControl(gr14, TXTextControl1, ColoreIntestazione1, ReportOpzioniStampaTabelleBordi)
        StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        Tb = Flex_Table_TextControl(gr15, TXTextControl1, ColoreIntestazione1, ReportOpzioniStampaTabelleBordi)


    End Sub

#End Region
    ''' <summary>
    ''' Uses the same count as SISMICA_CARICADATI: the rows before the first one whose column 1
    ''' evaluates to 0. With no such row, the function returns its default of 0.
    ''' </summary>
    Public Function Numero_Righe_TotaliE(ByRef grx As C1.Win.C1FlexGrid.C1FlexGrid) As Short
        Dim i As Short
        With grx
            For i = 1 To .Rows.Count - 1
                If ValR(grx(i, 1)) = 0 Then
                    Numero_Righe_TotaliE = i - 1
                    Exit For
                End If
            Next

        End With
    End Function
    Public Sub ResetPopupMenu()

    End Sub

    Private Sub gr14_MouseMove(sender As Object, e As MouseEventArgs) Handles gr14.MouseMove
        ' Shows a text cursor over the two fraction columns, where values are typed, and an arrow
        ' elsewhere, including the combo columns.
        If gr14.MouseCol = 1 Or gr14.MouseCol = 2 Then
            gr14.Cursor = Cursors.IBeam
        Else
            gr14.Cursor = Cursors.Arrow
        End If
    End Sub
    Private Sub gr14_SetupEditor(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gr14.SetupEditor
        ' Columns 3 to 5 edit through combo boxes. DropDownList forbids typed text, so only listed
        ' values or map keys can be stored. IntegralHeight off lets the fixed 120-pixel height
        ' apply.
        If e.Col = 3 Or e.Col = 4 Or e.Col = 5 Then
            Dim cb As ComboBox = CType(gr14.Editor, ComboBox)
            cb.DropDownStyle = ComboBoxStyle.DropDownList
            cb.IntegralHeight = False
            cb.DropDownHeight = 120
        End If
    End Sub
    Private Sub gr14_MouseUp(sender As Object, e As MouseEventArgs) Handles gr14.MouseUp
        If e.Button = MouseButtons.Right Then
            ResetPopupMenu()
        End If
    End Sub

End Class
