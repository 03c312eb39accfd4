' Runs an SPT-based layer check for each depth step below the water table and shows the results as
' a grid, a drawing and a text report. Layer inputs are typed into gr12. Calcolo copies them into
' the shared Strato6 array, walks down in 0.2 m steps, gets pressures from GSPressure and per-row
' results from GSMethodNSPT.EC8_N160, and writes them into gr13. It then copies depth and column 9
' into grtemp and sends the same values to IndicePotenzialeLiquefazione. Grafico and the report
' read grtemp, gr13 and the labels that Calcolo fills, so Calcolo must run first. Clipboard, print
' and export commands go to the report panel, the drawing or gr13, depending on which panel is
' visible.
#Region "Imports"

Imports VectorDraw.Professional.vdObjects
Imports VectorDraw.Geometry
Imports VectorDraw.Professional.vdCollections
Imports VectorDraw.Professional.Constants
Imports VectorDraw.Professional.ActionUtilities
Imports VectorDraw.Professional.Utilities
Imports VectorDraw.Render

Imports C1.Win.C1FlexGrid
Imports VectorDraw.Professional.vdFigures

Imports System.ComponentModel

#End Region

Friend Class FRM_SEMPL_EC8SPT
#Region "Classe_GRAFIGI"
    ''' <summary>
    ''' Copied from DatiGenerali_AccelerazioneBedRock at the start of each Calcolo run and passed to
    ''' every EC8_N160 call.
    ''' </summary>
    Dim AccelerazionemaxBedRock As Single
    ''' <summary>
    ''' Wraps the VD drawing control; Grafico re-initialises it on each call, and zoom, copy, export
    ''' and print all act through it.
    ''' </summary>
    Dim canvasVD As New Class_VD
    ''' <summary>
    ''' Maps soil-type codes 1 to 5 to their display letters for gr12 column 4, so cells hold the
    ''' integer code and show the letter.
    ''' </summary>
    Dim Listaelementi1 As New System.Collections.Specialized.ListDictionary
    ''' <summary>
    ''' Maps validity codes 1 and 2 to their "valid" and "not valid" captions for gr12 column 5.
    ''' </summary>
    Dim Listaelementi2 As New System.Collections.Specialized.ListDictionary
    Sub GraficoPan()
        VD.ActiveDocument.CommandAction.Pan()
    End Sub
    Sub Pan()
        GraficoPan()
    End Sub
    ''' <summary>
    ''' Accepted codes seen here are "+", "-", "E", "100" and "l". The report panel takes priority
    ''' over the drawing; if neither is visible the call does nothing.
    ''' </summary>
    Sub Zoom(ByRef c As String)
        If Pict_Esporta.Visible = True Then
            TextControlZoom(c, TXTextControl1)
        Else
            If Pict_Graph.Visible = True Then
                canvasVD.Zoom(c, 0, 0, 0, 0)
            End If
        End If
    End Sub
#End Region
#Region "MENU"
    ''' <summary>
    ''' Returns the form to the grid view. OpenWindowsOut is set back to False here; the graph and
    ''' report buttons set it to True.
    ''' </summary>
    Sub Chiudi()
        Pict_Esporta.Visible = False
        Pict_Graph.Visible = False
        Pict_Graph.SendToBack()
        OpenWindowsOut = False
    End Sub
#End Region
#Region "LOAD/DATA"
    ''' <summary>
    ''' Row 0 is the header, so the grid needs NstratiGenerale + 1 rows. With no layers the method
    ''' leaves gr12 untouched.
    ''' </summary>
    Sub SincronizzaFlexStrati()

        'in base a quello che ha l'utente scritto nel grafico (se legenda o meno)
        'aumenta lo strato
        Dim nrighe As Short
        Dim Frazione1 As String = String.Empty
        Dim Intestazionecella As String = String.Empty
        Dim i As Integer
        If Module_Variabili.NstratiGenerale = 0 Then Exit Sub
        nrighe = NstratiGenerale + 1
        gr12.Rows.Count = nrighe
        For i = 1 To UBound(Strato)
            Intestazionecella = "(" & i & ")" & " - " & Strato(i).Descrizione
            gr12.Item(i, 0) = Intestazionecella
        Next
    End Sub
    ''' <summary>
    ''' Precondition: gr12 must already have NstratiGenerale + 1 rows and Strato6 must have at least
    ''' that many elements. An empty soil type or validity is set to "1" in Strato6 itself, so the
    ''' value stays stored as well as shown and Integer.Parse gets a number. A non-numeric stored
    ''' code makes Integer.Parse throw.
    ''' </summary>
    Sub LoadDati()

        Dim i As Short
        'Load General Parameters
        ComboER1.Text = CStr(EC8_SPT_Energy_Ratio_ER)
        For i = 1 To NstratiGenerale
            gr12.Item(i, 0) = CStr(i) & "-" & Strato(i).Descrizione
            gr12.Item(i, 1) = Strato6(i).Frazionelimosa
            gr12.Item(i, 2) = Strato6(i).Frazioneargillosa
            gr12.Item(i, 3) = Strato6(i).IP
            If Strato6(i).TipoSuolo.Length = 0 Then Strato6(i).TipoSuolo = CStr(1)
            If Strato6(i).Validita.Length = 0 Then Strato6(i).Validita = CStr(1)
            gr12.SetData(i, 4, Integer.Parse(Strato6(i).TipoSuolo))
            gr12.SetData(i, 5, Integer.Parse(Strato6(i).Validita))
        Next i
    End Sub

    ''' <summary>
    ''' ReDim without Preserve discards the old Strato6 contents, so every field is rebuilt from the
    ''' grid. Silt and clay fractions go through ValR, while plasticity, soil type and validity are
    ''' kept as text.
    ''' </summary>
    Sub SalvaDati()

        Dim i As Short
        Dim tmp() As Object
        ReDim tmp(NstratiGenerale)
        ReDim Strato6(NstratiGenerale)
        gr12.Rows.Count = NstratiGenerale + 1
        For i = 1 To NstratiGenerale
            Strato6(i).Frazionelimosa = ValR(CStr(gr12.Item(i, 1)))
            Strato6(i).Frazioneargillosa = ValR(CStr(gr12.Item(i, 2)))
            Strato6(i).IP = Convert.ToString(gr12.Item(i, 3))
            Strato6(i).TipoSuolo = Convert.ToString(gr12.Item(i, 4))
            Strato6(i).Validita = Convert.ToString(gr12.Item(i, 5))
        Next i
        EC8_SPT_Energy_Ratio_ER = ValR(ComboER1.Text)

    End Sub

    ''' <summary>
    ''' Builds a 1-based string matrix from gr13; index 0 in both dimensions stays empty. It then
    ''' hands the matrix to FRM_SISMICA.CaricaDati. The return type is undeclared, so the True
    ''' result comes back as an Object.
    ''' </summary>
    Function SISMICA_CARICADATI()
        Dim i As Short
        Dim w As Single
        Dim NDati As Short = gr13.Rows.Count - 1
        With gr13
            ' NDati counts the rows before the first row whose depth column is zero. If every row
            ' has a depth, no zero row exists and all rows are passed.
            For i = 1 To .Rows.Count - 1
                If ValR(CStr(gr13(i, 1))) = 0 Then
                    NDati = i - 1
                    Exit For
                End If
            Next
        End With
        ' With NDati = 0 the array still has one row and eight columns, and the loop below fills
        ' nothing.
        Dim dat(NDati, 7) As String
        For i = 1 To NDati
            dat(i, 1) = CStr(gr13.Item(i, 1))
            dat(i, 2) = CStr(gr13.Item(i, 2))
            dat(i, 3) = CStr(gr13.Item(i, 3))
            ' Column 4 of the matrix is gr13 column 8 times gr13 column 3. For example, 0.15 and
            ' 50.000 give 7.5, formatted as "7.50".
            w = ValR(CStr(gr13.Item(i, 8))) * ValR(CStr(gr13.Item(i, 3)))
            dat(i, 4) = VB6_Format(w, "0.00")
            dat(i, 5) = CStr(gr13.Item(i, 8))
            dat(i, 6) = CStr(gr13.Item(i, 7))
            dat(i, 7) = CStr(gr13.Item(i, 9))

        Next i
        FRM_SISMICA.CaricaDati(dat)
        Return (True)
    End Function
#End Region
#Region "CALCOLO"
    ''' <summary>
    ''' Fills gr13 with one row per 0.2 m step below the water table. It also sets LabelMSF1,
    ''' LabelCe and Label45, and copies depth and column 9 into grtemp for the graph.
    ''' </summary>
    Sub Calcolo()

        Dim i As Integer
        Dim ER As Single
        Dim MSFCalcolato As Single
        Dim Ic As Single
        Dim IP As Single
        Dim Coldata As Single
        Dim Validita As String = String.Empty
        Dim Tipologiasuolo As String = String.Empty
        Dim Indiceloadingstress As Single

        ' Every statement that fails is skipped and the calculation carries on, but a depth row
        ' whose pressures or method fail is left without results.
        On Error Resume Next
        'USO PER IL GRAFICO
        Dim ValoriORIZZONTALI1() As Single
        Dim valoriVERTICALI21() As Single
        Dim ValoriVERTICALI11() As Single
        Dim indiceposizione As Short
        CalcolaEC8SPT = True
        ' Clears every data row and both labels first, so rows that a later error skips stay blank
        ' instead of showing values from an earlier run.
        With gr13
            LabelCe.Text = ""
            LabelMSF1.Text = ""
            Dim rg As CellRange = .GetCellRange(1, 0, .Rows.Count - 1, .Cols.Count - 1)
            .SetData(rg, "")
        End With
        ' Rtot is the number of 0.2 m steps from the water table down to the base of the last
        ' layer, with the depth capped at 20. Example: base 12 and water at 2 give (12 - 2) / 0.2
        ' = 50 steps; base 30 and water at 2 give (20 - 2) / 0.2 = 90. If the water table is below
        ' that depth, Rtot is negative and the loop does not run.
        If Strato(NstratiGenerale).Qf <= 20 Then
            Rtot = (Strato(NstratiGenerale).Qf - Profonditafaldagenerale) / 0.2
        ElseIf Strato(NstratiGenerale).Qf > 20 Then
            Rtot = (20 - Profonditafaldagenerale) / 0.2
        End If
        '
        With gr12
            ' Preserve keeps any extra fields of existing elements, while the five grid-edited
            ' fields are overwritten from gr12 with trimmed text.
            ReDim Preserve Strato6(NstratiGenerale)
            '
            For i = 1 To NstratiGenerale
                Strato6(i).Frazionelimosa = ValR(CStr(gr12.Item(i, 1)))
                Strato6(i).Frazioneargillosa = ValR(CStr(gr12.Item(i, 2)))
                Strato6(i).IP = (Trim(CStr(gr12.Item(i, 3))))
                Strato6(i).TipoSuolo = Trim(CStr(gr12.Item(i, 4)))
                Strato6(i).Validita = Trim(CStr(gr12.Item(i, 5)))
            Next i
        End With
        ' These three 1-based arrays give the pressure routine, for each layer, its thickness (Qf
        ' - Qi), Gamma and Gammasaturo.
        ReDim ValoriORIZZONTALI1(NstratiGenerale)
        ReDim valoriVERTICALI21(NstratiGenerale)
        ReDim ValoriVERTICALI11(NstratiGenerale)
        For i = 1 To NstratiGenerale
            ValoriVERTICALI11(i) = Strato(i).Qf - Strato(i).Qi
            ValoriORIZZONTALI1(i) = Strato(i).Gamma
            valoriVERTICALI21(i) = Strato(i).Gammasaturo
        Next
        ' Sets up the foundation surcharge once, before the depth loop. The stress-method option
        ' is passed with one added to it.
        GSPressure.PressureInizializzaSovraccarico(DatiGenerali_FondazioneBase, DatiGenerali_FondazioneLunghezza, DatiGenerali_FondazioneMetodoStatoTensionale + 1, DatiGenerali_FondazionePoisson, DatiGenerali_FondazioneCarico)
        With gr13
            AccelerazionemaxBedRock = DatiGenerali_AccelerazioneBedRock
            '
            MSFCalcolato = GSMSF.MSFCalcolo(Magnitudo1, OpzAnalisi_MSFAssegnato, OpzAnalisi_MSFAssegnato_Valore, OpzAnalisi_MSFSelezionaMetodoAuto, OpzAnalisi_MSFIdriss, OpzAnalisi_MSFBoulanger, OpzAnalisi_MSFAndruss, MSFMETODI.MSF_IDRISS1990)
            LabelMSF1.Text = VB6_Format(MSFCalcolato, "0.00")
            'MODIFICA 24-09-2008
            ER = ValR(ComboER1.Text)

            For i = 1 To Rtot
                ' Clearing here makes the Err.Number checks below reflect only errors raised for
                ' this row.
                Err.Clear()
                ' Example: water table at 2.00 and i = 3 give a depth of 2.60.
                Profonditastrato = Profonditafaldagenerale + (i * 0.2)
                .Item(i, 0) = i
                .Item(i, 1) = VB6_Format(Profonditastrato, "0.00")
                indiceposizione = FindStrato(Profonditastrato)
                ' The depth is read back from the formatted cell, so the pressure call gets the
                ' value rounded to two decimals.
                Indiceloadingstress = ValR(CStr(.Item(i, 1)))
                GSPressure.CalcPress(DatiGenerali_FondazionePoisson, ValoriVERTICALI11, ValoriORIZZONTALI1, valoriVERTICALI21, NstratiGenerale, (Indiceloadingstress), 0, (Profonditafaldagenerale), Pressionetotale, Pressioneeffettiva, 0)
                If Err.Number <> 0 Then Continue For
                .Item(i, 2) = VB6_Format(Pressionetotale, "0.000")
                .Item(i, 3) = VB6_Format(Pressioneeffettiva, "0.000")
                ' Validity code 1 runs the method and fills columns 4 to 11. Code 2 writes only
                ' the verdict columns. Any other code leaves the row with depth and pressures
                ' only.
                If (ValR(Strato6(indiceposizione).Validita) = 1) Then
                    ' The text code is compared with integer cases; codes 1 to 5 become the
                    ' letters A to E passed to the method.
                    Select Case Strato6(indiceposizione).TipoSuolo
                        Case 1
                            Tipologiasuolo = "A"
                        Case 2
                            Tipologiasuolo = "B"
                        Case 3
                            Tipologiasuolo = "C"
                        Case 4
                            Tipologiasuolo = "D"
                        Case 5
                            Tipologiasuolo = "E"
                    End Select
                    ' With zero effective pressure the method is not called, and zero resistance,
                    ' stress and Ic are later shown as "--" by Format1.
                    If Pressioneeffettiva = 0 Then
                        Resistenza = 0
                        SforzoTaglio = 0
                        Ic = 0
                    Else
                        ' Besides Resistenza, SforzoTaglio, Ic and IP, this call supplies the
                        ' correction and reduction coefficients, CE, N160 and the Validita text
                        ' that are written to the row below.
                        GSMethodNSPT.EC8_N160(Accelerazionemax, FattoreSicurezzaNormativa, Pressionetotale, Pressioneeffettiva, Strato6(indiceposizione).Frazionelimosa, Strato6(indiceposizione).Frazioneargillosa, Strato(indiceposizione).Numerocolpi, Profonditastrato, AccelerazionemaxBedRock, ER, Strato6(indiceposizione).IP, Magnitudo1, Tipologiasuolo, Coefficienteriduttivo, coefficientecorrettivo, CE, Validita, Resistenza, SforzoTaglio, Ic, IP, N160, MSFCalcolato)
                    End If
                    If Err.Number <> 0 Then Continue For
                    Resource_Bind(Validita, "")
                    'Se Validta = "" allora è:
                    '1)  ho cambiato la madura di ER e lo strato che non diventa validiti       
                    '2) ho aggiornato ma dopo aver riparato un errore ho dimenticato di riassgere la validita
                    .Item(i, 4) = Format1(coefficientecorrettivo, "0.000")
                    ' Format1 shows "--" for a zero value, so an N160 of 0 is not displayed as
                    ' "0.000".
                    .Item(i, 5) = Format1(N160, "0.000")
                    .Item(i, 6) = Format1(Coefficienteriduttivo, "0.000")
                    .Item(i, 7) = Format1(Resistenza, "0.000")
                    .Item(i, 8) = Format1(SforzoTaglio, "0.000")

                    ' Negative Ic is shown as "--". Format1 also turns a zero Ic into "--", so
                    ' only positive values appear as numbers.
                    If Ic < 0 Then
                        .Item(i, 9) = "--"
                    Else
                        .Item(i, 9) = Format1(Ic, "0.00")
                    End If
                    .Item(i, 10) = Validita
                    .Item(i, 11) = Format1(IP, "0.000")
                ElseIf ValR(Strato6(indiceposizione).Validita) = 2 Then
                    .Item(i, 10) = TERRENO_NON_SUSCETTIBILE_DI_LIQUEFAZIONE_RES
                    .Item(i, 11) = "--"
                End If

            Next i
        End With

        Coldata = 2
        indiceposizione = FindStrato(Coldata) 'nSTRATO
        ' Copies depth and column 9 into grtemp, which Grafico reads through Fill_Matrix_SE.
        RiempiGrdTempE(gr13, 9)

        ' CE holds whatever the last computed row left in it, so the label shows that row's value.
        LabelCe.Text = VB6_Format(CE, "0.0")
        ' With a negative Rtot no index is computed, and Label45 keeps its previous text.
        If Rtot < 0 Then
            Exit Sub
        Else
            'USo per i grafici
            Dim ValoriProfondita() As Single
            ReDim ValoriProfondita(Rtot)
            Dim PercentualeLiquifazione() As Single
            ReDim PercentualeLiquifazione(Rtot)
            For i = 1 To Rtot
                ValoriProfondita(i) = Profonditafaldagenerale + (i * 0.2)
                ' The values are read back from the grid text, so the index uses the two-decimal
                ' figures shown in column 9, paired with the same depths written in column 1.
                PercentualeLiquifazione(i) = ValR(CStr(gr13.Item(i, 9)))
            Next
            ' Label45 is read later by the report and by PushButtonGrafico, which copies it into
            ' ShortCodeVerifica.
            Label45.Text = IndicePotenzialeLiquefazione(ValoriProfondita, PercentualeLiquifazione)
        End If
    End Sub

    ''' <summary>
    ''' Both arguments are untyped, so they are Objects. IIf evaluates both branches, so VB6_Format
    ''' runs even when the value is zero and its result is discarded.
    ''' </summary>
    Function Format1(ByRef v1, ByRef f1) As String
        ' A zero value is shown as "--". Any other value uses the format f1.
        Format1 = IIf(v1 <> 0, VB6_Format(v1, f1), "--")
    End Function
#End Region
#Region "GRAFICO"
    ''' <summary>
    ''' Depends on Calcolo having filled grtemp; without a calculation, the drawing is built from an
    ''' empty or old grtemp.
    ''' </summary>
    Private Sub Grafico()

        Fill_Matrix_SE(grtemp, 1, 0, 0, 1, OpzioniGrafici_EtichetteValori)
        canvasVD.Init(VD, True, True)
        Draw_mod(Nothing, canvasVD, "", "")

    End Sub

#End Region
#Region "TEXT CONTROL"

    ''' <summary>
    ''' Only factors from 11 to 199 are applied; any other entry, including non-numeric text read as
    ''' 0, is ignored.
    ''' </summary>
    Private Sub ComboZoom_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComboZoom.SelectedIndexChanged
        Dim i As Short
        i = ValR(ComboZoom.Text)
        If (i > 10) And (i < 200) Then TXTextControl1.ZoomFactor = i
    End Sub
    ''' <summary>
    ''' All context menus created in the Load handler route here. The menu item's Tag is converted
    ''' with CInt and compared with Command values. Cases with no body do nothing.
    ''' </summary>
    Private Sub CommandBars2_Execute(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim c As String
        Select Case CInt(sender.tag)

            Case Command.AssegnaTutti
                Flex_AssegnaTutti(gr12)
            Case Command.Stampa 'Stampa
                Stampa()
            Case Command.taglia 'CUT
                Taglia()
            Case Command.Copia 'copia
                Copia()
            Case Command.incolla 'incolla
                Incolla()
            Case 132 'unione celle
            Case 133 'annulla unione 
            Case Command.bold 'bold
                TXTextControl1.Selection.Bold = Not TXTextControl1.Selection.Bold
            Case Command.Corsivo 'corsivo
                TXTextControl1.Selection.Italic = Not TXTextControl1.Selection.Italic
            Case Command.AllineaSinistra 'giustificato
                TXTextControl1.Selection.ParagraphFormat.Alignment = CType(1, TXTextControl.HorizontalAlignment)
            Case Command.AlliaenaCentro 'giust. sx
                TXTextControl1.Selection.ParagraphFormat.Alignment = CType(3, TXTextControl.HorizontalAlignment)
            Case Command.AllineaDestra 'giust. dx
                TXTextControl1.Selection.ParagraphFormat.Alignment = CType(2, TXTextControl.HorizontalAlignment)
            Case Command.Chiudi
                Chiudi()
            Case Command.Ingrandisci
                c = "+"
                Zoom(c)
            Case Command.Diminusci
                c = "-"
                Zoom(c)
            Case Command.Zoomesteso
                c = "E"
                Zoom(c)
            Case Command.Pan
                Pan()
            Case Command.Tutto
                c = "100"
                Zoom(c)
            Case 109 'eS
            Case 111
            Case 117
            Case 118
            Case 119
            Case 120
            Case 128 'orig. color
            Case 130
            Case 131
        End Select
    End Sub
    ''' <summary>
    ''' The visible panel decides what is exported: the report first, then the drawing, otherwise
    ''' gr13 as a text file whose default name comes from Label1.
    ''' </summary>
    Sub Esporta()
        ' Any error, including one from the dialog or the save, ends the method with a message, unless
        ' the user cancelled (error 2).
        On Error GoTo 1
        If Pict_Esporta.Visible = True Then
            TextControlSalva()
        Else
            If Pict_Graph.Visible = True Then
                GraficoSalva()
            Else
                Dim FileToOpen As New SaveFileDialog
                With FileToOpen
                    .FileName = Label1.Text
                    .Filter = "File txt (*.txt)|*.txt"
                    If .ShowDialog() = DialogResult.OK AndAlso .FileName.Length > 0 Then
                        Flex_salvaE(gr13, (.FileName))
                    End If
                End With
            End If
        End If
        Exit Sub
1:
        If Err.Number = 2 Then
        Else
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        End If

    End Sub
    ''' <summary>
    ''' The grid print range starts at column 1, so the step-number column 0 is left out.
    ''' </summary>
    Sub Stampa()
        If Pict_Esporta.Visible = True Then
            TextControlPrint()
        Else
            If Pict_Graph.Visible = True Then
                GraficoStampa()
            Else
                Flex_PrintSelectionE(gr13, 1, 1, gr13.Rows.Count - 1, gr13.Cols.Count - 1)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Like Taglia and Incolla, this acts on the report, then the drawing, and otherwise on the
    ''' selected cells of gr13.
    ''' </summary>
    Sub Copia()
        If Pict_Esporta.Visible = True Then
            TextControlCopy()
        Else
            If Pict_Graph.Visible = True Then
                graficoCopia()
            Else
                Flex_Copia_Incolla_Seleziona(gr13, OPERAZIONEFLEX.FLxCOPIA, True)

            End If
        End If
    End Sub
    Sub Taglia()
        If Pict_Esporta.Visible = True Then
            TextControlCut()
        Else
            If Pict_Graph.Visible = True Then
                GraficoTaglia()
            Else
                Flex_Copia_Incolla_Seleziona(gr13, OPERAZIONEFLEX.FLxtaglia, True)

            End If
        End If
    End Sub
    Sub Incolla()
        If Pict_Esporta.Visible = True Then
            TextControlPaste()
        Else
            If Pict_Graph.Visible = True Then
                GraficoPaste()
            Else
                Flex_Copia_Incolla_Seleziona(gr13, OPERAZIONEFLEX.flxINCOLLA, True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Because On Error Resume Next is active, a cancelled dialog only leaves FileName empty, which
    ''' ends the method. DoEvents processes pending window messages before the canvas is exported.
    ''' </summary>
    Sub GraficoSalva()
        On Error Resume Next
        Dim esporta As New SaveFileDialog
        With esporta
            .Filter = "Bitmap (*.BMP)|*.bmp"
            .ShowDialog()
            System.Windows.Forms.Application.DoEvents()
            If Len(.FileName) = 0 Then
                Exit Sub
            End If
            If (Err.Number <> 0) Then
                Exit Sub
            End If
            canvasVD.ExportImage(.FileName)
            If Err.Number <> 0 Then MsgBox(Err.Description)
        End With
    End Sub
    ''' <summary>
    ''' The clipboard is cleared before copying. GraficoTaglia copies without clearing and removes
    ''' nothing from the drawing.
    ''' </summary>
    Sub graficoCopia()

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
    ''' <summary>
    ''' Does nothing unless the drawing panel is visible.
    ''' </summary>
    Sub GraphicExport()

        If Pict_Graph.Visible = True Then
            canvasVD.ExportGraphic()
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Sets up docking, captions through Lr, grid headers, data maps, the ER choices and the
    ''' context menus. Every caption passes a fallback string to Lr alongside its numeric id.
    ''' </summary>
    Public Sub FRM_SEMPL_EC8SPT_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Ambienteric, A, B, C, D, E As String


        Dim versione As String

        Dim pippo As String = " "

        Dim ayy As String = pippo & Lr(334, "Dati richiesti") & ": " & Lr(352, "NSPT")
        LabelInfo_panel.Text = Lr(373, "Valido per sabbie pulite e sabbie con fini.") & ayy

        Pict_Graph.Dock = DockStyle.Fill
        Pict_Esporta.Dock = DockStyle.Fill
        TXTextControl1.Dock = DockStyle.Fill
        VD.Dock = DockStyle.Fill 'name
        Pict_Graph.SendToBack()
        TableLayoutPanel1.Dock = DockStyle.Fill
        Imageversione.Visible = False
        LabelVersione.Visible = False

        PushButton1.Text = Lr(142, "Controllo dati")
        PushButtonVerifica.Text = Lr(143, "Calcola")
        PushButtonGrafico.Text = Lr(144, "Grafico")
        PushButtonReport.Text = Lr(145, "Report")
        Label20.Text = Lr(146, "Correzione per la magnitudo") & " (MSF)"
        Label45.Text = Lr(147, "Potenziale liquefazione")
        Label22.Text = Lr(379, "Correzione per ER")

        ' Sizes the info label to one line of its font plus a margin of 10.
        LabelInfo_panel.Height = LabelInfo_panel.Font.Height + 10

        TableLayoutPanel1.Dock = DockStyle.Fill
        gr12.Dock = DockStyle.Fill
        gr13.Dock = DockStyle.Fill

        'FLEX 12
        Flex_HeaderGriglia(gr12, TextAlignEnum.CenterTop, 80)
        Flex_Body(gr12, TextAlignEnum.RightTop)

        With gr12
            .Item(0, 0) = Lr(284, "Strato") & vbCrLf & "Nr."
            .Item(0, 1) = Lr(374, "Frazione limosa") & vbCrLf & "(%)"
            .Item(0, 2) = Lr(375, "Frazione argillosa") & vbCrLf & "(%)"
            .Item(0, 3) = Lr(376, "Indice di plasticità") & vbCrLf & "(%)"
            .Item(0, 4) = Lr(189, "Tipo di suolo")
            .Item(0, 5) = Lr(321, "Validità del metodo")
            ' Plasticity is picked from two text ranges, so Strato6.IP is stored and passed on as
            ' text.
            .Cols(3).ComboList = "<= 10|> 10"
            A = Lr(210, "A")
            B = Lr(211, "B")
            C = Lr(212, "C")
            D = Lr(213, "D")
            E = Lr(214, "E")
            ' Clearing first matters because ListDictionary.Add throws on a duplicate key, so
            ' reloading the form would otherwise fail.
            Listaelementi1.Clear()
            Listaelementi1.Add(1, A)
            Listaelementi1.Add(2, B)
            Listaelementi1.Add(3, C)
            Listaelementi1.Add(4, D)
            Listaelementi1.Add(5, E)
            .Cols(4).DataMap = Listaelementi1
            Ambienteric = Lr(357, "Valido")
            versione = Lr(338, "Non valido")
            Listaelementi2.Clear()
            Listaelementi2.Add(1, Ambienteric)
            Listaelementi2.Add(2, versione)
            .Cols(5).DataMap = Listaelementi2

        End With
        'FLex 13
        Flex_HeaderGriglia(gr13, TextAlignEnum.CenterTop, 80)
        Flex_Body(gr13, TextAlignEnum.RightTop)

        With gr13
            gr13(0, 0) = VERIFICA_RES
            gr13(0, 1) = PROFONDITA_RES
            gr13(0, 2) = PRESSIONELITOSTATICATOTALE_RES
            gr13(0, 3) = PRESSIONEVERTICALEEFFETTIVA_RES
            gr13(0, 4) = CORREZIONEPRESSIONELITOSTATICA_RES
            gr13(0, 5) = Lr(328, "Numero dei colpi corretto") & vbCrLf & "(N1,60)"
            gr13(0, 6) = COEFFICIENTERIDUTTIVO_RES
            gr13(0, 7) = RESISTENZALIQUEFAZIONE_RES
            gr13(0, 8) = SFORZOTAGLINORMALIZZATO_RES
            gr13(0, 9) = COEFFICIENTESICUREZZA_RES
            gr13(0, 10) = SUSCETTIBILITALIQUEFAZIONE_RES
            gr13(0, 11) = Lr(378, "Probabilità di liquefazione") & vbCrLf & "(%)"

        End With


        ' INIZIALIZZA LO SCROLL DEL RAPPORTO ENERGETICO
        With ComboER1
            ' Offers five ER values and selects 0.6; LoadDati later overwrites the text with the
            ' stored ratio.
            .Items.Clear()
            .Items.Add("0.6")
            .Items.Add("0.65")
            .Items.Add("0.7")
            .Items.Add("0.75")
            .Items.Add("0.8")
            .SelectedIndex = 0
        End With

        gr12.ContextMenuStrip = CreateContextMenu(Tipomenu.Assegnatutti, AddressOf CommandBars2_Execute)
        gr13.ContextMenuStrip = CreateContextMenu(Tipomenu.Griglia, AddressOf CommandBars2_Execute)

        TXTextControl1.ContextMenuStrip = CreateContextMenu(Tipomenu.TextControl, AddressOf CommandBars2_Execute)
        VD.ContextMenuStrip = CreateContextMenu(Tipomenu.Vdraw, AddressOf CommandBars2_Execute)

    End Sub
    ''' <summary>
    ''' Resizes grtemp to the source row count, blanks columns 1 and 2, and then copies the depth
    ''' (column 1) and column Jcol of every data row into them.
    ''' </summary>
    Sub RiempiGrdTempE(ByRef gr As C1FlexGrid, ByRef Jcol As Short)
        Dim i As Integer
        grtemp.Rows.Count = gr.Rows.Count

        With grtemp
            Dim r As CellRange = .GetCellRange(1, 1, gr.Rows.Count - 1, 2)
            .SetData(r, "")
            For i = 1 To gr.Rows.Count - 1
                grtemp.Item(i, 1) = gr.Item(i, 1)
                grtemp.Item(i, 2) = gr.Item(i, Jcol)
            Next
        End With

        gr.Redraw = True
    End Sub
    Private Sub LbGraFicoStampa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoStampa.Click
        GraficoStampa()
    End Sub
    Private Sub LbSalva_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbSalva.Click
        'TEXTCONTROL
        TextControlSalva()

    End Sub
    Private Sub LbEsci_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbEsci.Click
        '/* Esci da operazioni di stampa della verifica *//
        Pict_Esporta.Visible = False

    End Sub
    Private Sub LbGraFicoCopia_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoCopia.Click
        graficoCopia()
    End Sub
    Private Sub LbGraFicoEsci_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoEsci.Click
        '/* Esci da operazioni di STAMpa rappreSENtazione grafica */

        Pict_Graph.Visible = False
    End Sub
    Private Sub LbGraFicoEsporta_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoEsporta.Click
        GraficoSalva()
    End Sub
    ''' <summary>
    ''' Checks the layer inputs in gr12 under the "NSPT" data requirement.
    ''' </summary>
    Private Sub PushButton1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButton1.Click
        VerificaInputE("NSPT", False, gr12)
    End Sub
    ''' <summary>
    ''' The drawing is rebuilt on every click from the current grtemp, then zoomed with "l" and
    ''' brought to the front.
    ''' </summary>
    Private Sub PushButtonGrafico_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonGrafico.Click
        'questi dati mi servono per leggerli nel grafico
        OpenWindowsOut = True
        ShortCodeAutore = Label1.Text


        ShortCodeVerifica = Label45.Text
        Pict_Graph.Visible = True
        VD.ActiveDocument.Redraw(False)
        Grafico()
        canvasVD.Zoom("l", 0, 0, 0, 0)
        System.Windows.Forms.Application.DoEvents()
        Pict_Graph.BringToFront()


    End Sub
    ''' <summary>
    ''' Builds the report in order: the optional theory document, general data, stratigraphy, the
    ''' two result tables and the Label45 text. TeoriaInclusa tells ReportEC8SPT whether to print
    ''' its own title.
    ''' </summary>
    Private Sub PushButtonReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonReport.Click
        Dim TeoriaName As String
        Pict_Esporta.Visible = True
        Pict_Esporta.SetBounds(0, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height)
        System.Windows.Forms.Application.DoEvents()
        Cursor = Cursors.AppStarting
        OpenWindowsOut = True
        TXTextControl1.Text = ""
        ' The theory file path is built from the application folder and the current Language, for
        ' example Report\<Language>\Eurocodice-8_<Language>.doc.
        TeoriaName = My.Application.Info.DirectoryPath & "\Report\" & Trim(Language) & "\Eurocodice-8_" & Language & ".doc"
        TeoriaInclusa = False

        If FileExists(TeoriaName) And (ReportOpzioniStampaTeoriaIncludi = 1) Then

            If FileExists(TeoriaName) Then
                TXTextControl1.Append(TeoriaName, TXTextControl.StreamType.MSWord, CType(8, TXTextControl.AppendSettings))
                TeoriaInclusa = True


            End If

        End If

        ' Scrolls to the top of the last page, indexing GetPages by its Count, so the sections
        ' added next follow any appended theory text.
        TXTextControl1.ScrollLocation = New System.Drawing.Point(TXTextControl1.ScrollLocation.X, TXTextControl1.GetPages()(TXTextControl1.GetPages().Count).Bounds.Top)
        System.Windows.Forms.Application.DoEvents()

        If ReportOpzioniStampaDatigeneraliIncludi <> 0 Then
            DatiGeneraliStampa(TXTextControl1)
            StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        End If

        If ReportOpzioniStampaStratigrafiaIncludi <> 0 Then
            StratigrafiaStampa(TXTextControl1)
            StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        End If

        ReportEC8SPT(TXTextControl1, gr12, gr13)
        StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        StampaF(TXTextControl1, (Label45.Text), False, False, 0, 0)
        Cursor = Cursors.Default

    End Sub
    Private Sub PushButtonVerifica_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonVerifica.Click
        Imageversione.Visible = False
        LabelVersione.Visible = False
        Calcolo()
    End Sub

    ''' <summary>
    ''' Writes the method heading, ER, CE and MSF, then the gr12 and gr13 tables. CE and MSF are
    ''' parsed back from LabelCe and LabelMSF1, so they are the rounded values shown after the last
    ''' Calcolo.
    ''' </summary>
    Sub ReportEC8SPT(ByRef TXTextControl1 As TXTextControl.TextControl, ByRef gr12 As C1FlexGrid, ByRef gr13 As C1FlexGrid)
        Dim frase As String
        Dim irows As Short
        Dim ER, Ce, MSF As Single
        Dim Str1(2, 2) As Single

        Str1(1, 1) = 10
        Str1(1, 2) = 2
        Str1(2, 1) = 10.1
        Str1(2, 2) = 1

        ' Sets the tab stops used by the "name, tab, value" lines below.
        Manage_TabTx(TXTextControl1, Str1)
        If TeoriaInclusa = False Then
            frase = "EC8 (SPT) (1998)" & vbCrLf
            StampaF(TXTextControl1, frase, True, False, 0, 0)
        End If
        StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)

        ' ER comes from the combo at report time, which can differ from the value used by the last
        ' Calcolo if the user changed it since.
        ER = ValR(ComboER1.Text)
        frase = "Energy Ratio (ER)" & vbTab & CStr(ER)

        StampaF(TXTextControl1, (frase & vbCrLf), False, False, 0, 0)
        Ce = ValR(LabelCe.Text)
        frase = Lr(379, "Correzione per ER") & " (CE)" & vbTab & CStr(Ce) & vbCrLf


        StampaF(TXTextControl1, frase, False, False, 0, 0)
        MSF = ValR(LabelMSF1.Text)
        frase = Lr(146, "Correzione per la magnitudo") & " (MSF)" & vbTab & CStr(MSF) & vbCrLf
        StampaF(TXTextControl1, frase, False, False, 0, 0)

        StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        irows = Flex_Table_TextControl(gr12, TXTextControl1, ColoreIntestazione1, ReportOpzioniStampaTabelleBordi)

        StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        irows = Flex_Table_TextControl(gr13, TXTextControl1, ColoreIntestazione1, ReportOpzioniStampaTabelleBordi)



    End Sub

    ''' <summary>
    ''' Returns the number of data rows in grx before the first row whose column 1 depth reads as
    ''' zero.
    ''' </summary>
    Function Numero_Righe_TotaliE(ByRef grx As C1FlexGrid) As Short
        Dim i As Short
        Dim indice As Short
        For i = 1 To grx.Rows.Count - 1
            ' Unlike SISMICA_CARICADATI, if the grid has no zero-depth row, the result is 0.
            If ValR(CStr(grx.Item(i, 1))) = 0 Then
                indice = i - 1
                Exit For
            End If
        Next i
        Return (indice)
    End Function

    ''' <summary>
    ''' Shows a text cursor over the two free-entry fraction columns and an arrow over the rest.
    ''' </summary>
    Private Sub gr12_MouseMove(sender As Object, e As MouseEventArgs) Handles gr12.MouseMove
        If gr12.MouseCol = 1 Or gr12.MouseCol = 2 Then
            gr12.Cursor = Cursors.IBeam
        Else
            gr12.Cursor = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' Columns 3 to 5 get drop-down-list editors, so only values from their lists or data maps can
    ''' be entered, in a list limited to 120 pixels in height.
    ''' </summary>
    Private Sub gr12_SetupEditor(sender As Object, e As RowColEventArgs) Handles gr12.SetupEditor
        If e.Col = 3 Or e.Col = 4 Or e.Col = 5 Then
            With CType(gr12.Editor, ComboBox)
                .DropDownStyle = ComboBoxStyle.DropDownList
                .IntegralHeight = False
                .DropDownHeight = 120
            End With
        End If
    End Sub
End Class
