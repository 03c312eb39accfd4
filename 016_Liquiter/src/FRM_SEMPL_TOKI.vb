' Runs a liquefaction check on NSPT data and shows the results in one control. Per-layer
' consistency and validity codes are chosen in grid gr6. Calcolo then steps down from the water
' table in 0.2 m increments and fills the results grid gr7. The results can be drawn on the VD
' canvas or written as a report into TXTextControl1. Data moves through shared globals (Strato,
' Strato3, NstratiGenerale, Profonditafaldagenerale and others) rather than parameters, so Calcolo
' must run before Grafico or the report can show current values, since it fills grtemp and
' Label40. Print, copy, cut, paste, zoom and export act on whichever view is visible: the report
' pane first, then the graph pane, otherwise gr7.
#Region "Imports"

Imports System.Math
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Collections.Specialized
Imports System.Reflection.CustomAttributeData
Imports Dormeto

#End Region

Partial Friend Class FRM_SEMPL_TOKI
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Drawing wrapper for the VD control; Grafico initializes it on VD each time the graph is
    ''' drawn, and zoom, copy, print and export of the graph all go through it.
    ''' </summary>
    Dim canvasVD As New Class_VD

    ''' <summary>
    ''' Pan
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub GraficoPan()

        VD.ActiveDocument.CommandAction.Pan()

    End Sub
    Public Sub Pan()
        GraficoPan()
    End Sub

    ''' <summary>
    ''' Zoom
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Zoom(ByRef c As String)


        ' The report pane is tested before the graph pane, so if both are visible the zoom goes to
        ' the text control, and with neither visible nothing is zoomed. The code c is forwarded
        ' unchanged, for example "+", "-", "E" or "100" from CommandBars2_Execute, or "l" from
        ' PushButtonGrafico_Click.
        If Pict_Esporta.Visible = True Then
            TextControlZoom(c, TXTextControl1)

        ElseIf Pict_Graph.Visible = True Then
            canvasVD.Zoom(c, 0, 0, 0, 0)
        End If
    End Sub

    Private Sub canvas_MouseMove(ByRef Button As Short, ByRef Shift As Short, ByRef x As Single, ByRef y As Single)

    End Sub

    ''' <summary>
    ''' Chiude la finestra di dialogo.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Chiudi()

        ' Hiding both panes makes Stampa, Copia, Taglia, Incolla and Esporta fall back to the gr7
        ' grid; OpenWindowsOut is reset here after the graph or report button set it.
        Pict_Esporta.Visible = False
        Pict_Graph.Visible = False

        Pict_Graph.SendToBack()
        OpenWindowsOut = False

    End Sub

#Region "Funzioni Tokimatsu "

    ''' <summary>
    ''' esegue allineamento tra griglia di verifica con l'ultima configurazione della stratigrafia, 
    ''' group stratigrafia e group verifica
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SincronizzaFlexStrati()

        Dim NumeroStrati As Short
        Dim Desc_strato As String = String.Empty
        Dim Numero_strato_string As String = String.Empty

        ' With no layers nothing is resized and the grid keeps its previous rows. Row 0 is the
        ' header, hence one extra row: 4 layers give 5 rows.
        If NstratiGenerale = 0 Then Exit Sub
        NumeroStrati = NstratiGenerale + 1
        gr6.Rows.Count = NumeroStrati

        ' Labels run to the upper bound of Strato rather than NstratiGenerale and use the form
        ' "(1) - description", unlike the "1-description" written by LoadDati.
        For i As Integer = 1 To UBound(Strato)
            Numero_strato_string = "(" & i & ") - " & Strato(i).Descrizione
            gr6(i, 0) = Numero_strato_string
        Next

    End Sub


#End Region


    ''' <summary>
    ''' legge dati dalla griglia di verifica
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadDati()

        ' Rows are only ever grown here, so rows beyond NstratiGenerale stay until
        ' SincronizzaFlexStrati or SalvaDati set the count.
        If NstratiGenerale > 0 Then
            If gr6.Rows.Count < NstratiGenerale + 1 Then gr6.Rows.Count = NstratiGenerale + 1

            For r1 As Short = 1 To NstratiGenerale
                gr6(r1, 0) = CStr(r1) & "-" & Strato(r1).Descrizione
                ' An empty code defaults to 1 in Strato3 as well as in the grid. The cell gets the
                ' integer key, which the DataMaps set in the Load handler (list1 for column 1,
                ' list2 for column 2) display as text.
                If Strato3(r1).Consistenza.Length = 0 Then Strato3(r1).Consistenza = 1
                gr6.SetData(r1, 1, Integer.Parse(Strato3(r1).Consistenza))

                If Strato3(r1).Validita.Length = 0 Then Strato3(r1).Validita = 1
                gr6.SetData(r1, 2, Integer.Parse(Strato3(r1).Validita))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Salva i dati nella griglia di verifica
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SalvaDati()

        ' ReDim without Preserve discards every earlier Strato3 entry, so all values come from the
        ' grid; an empty cell is stored as "" and LoadDati later turns it back into 1.
        ReDim Strato3(NstratiGenerale)
        gr6.Rows.Count = NstratiGenerale + 1
        For r0 = 1 To NstratiGenerale 'riga del grid


            If String.IsNullOrEmpty(gr6(r0, 1)) Then
                Strato3(r0).Consistenza = ""
            Else
                Strato3(r0).Consistenza = gr6(r0, 1)
            End If

            If String.IsNullOrEmpty(gr6(r0, 2)) Then
                Strato3(r0).Validita = ""

            Else
                Strato3(r0).Validita = gr6(r0, 2)

            End If
        Next

    End Sub

    ''' <summary>
    ''' calcola 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Calcolo()
        ' Any runtime error skips just the failing statement instead of stopping the calculation,
        ' but a depth whose pressures or method fail is left without results.
        On Error Resume Next
        ' Set before any work, so it is True even when the method leaves early below.
        CalcolaTokimatsu = True
        Dim i As Integer
        Dim Prof As Single
        Dim ValiditaStrato As LiquiterCore.ValiditaTokimatsu_Yoshimi
        Dim Rd, Kd, Kdum, Ris As Single

        Dim S As Short
        Dim P As Single
        Dim rg As C1.Win.C1FlexGrid.CellRange


        ' Every result row below the header is blanked first, so rows not reached in this run, or
        ' skipped after an error, stay empty.
        rg = New C1.Win.C1FlexGrid.CellRange
        rg = gr7.GetCellRange(1, 0, gr7.Rows.Count - 1, gr7.Cols.Count - 1)
        gr7.SetData(rg, "")

        ' Rtot is the number of 0.2 m steps from the water table to the bottom of the last layer,
        ' capped at 20 m: with Qf = 15 and water at 3 m, Rtot = (15 - 3) / 0.2 = 60 rows; with Qf
        ' = 25, Rtot = (20 - 3) / 0.2 = 85.
        If Strato(NstratiGenerale).Qf <= 20 Then
            Rtot = ((Strato(NstratiGenerale).Qf - Profonditafaldagenerale) / 0.2)
        ElseIf Strato(NstratiGenerale).Qf > 20 Then
            Rtot = ((20 - Profonditafaldagenerale) / 0.2)
        End If

        ' A water table deeper than that bottom gives a negative count and no results; the grid
        ' has already been cleared.
        If Rtot < 0 Then Exit Sub

        With gr6


            ' Codes are read from the gr6 cells at calculation time, so grid edits are used even
            ' if SalvaDati has not been called.
            ReDim Preserve Strato3(NstratiGenerale)
            For i = 1 To NstratiGenerale
                Strato3(i).Validita = Trim(.Item(i, 2))
                Strato3(i).Consistenza = Trim(.Item(i, 1))
            Next
        End With

        With gr7

            ' Per-layer arrays are indexed 1 to NstratiGenerale like Strato, leaving index 0
            ' unused; QQF holds each layer's Qf minus its Qi.
            Dim QQF(NstratiGenerale) As Single, GammaStrato(NstratiGenerale) As Single, GammaSat(NstratiGenerale) As Single


            For i = 1 To NstratiGenerale
                QQF(i) = Strato(i).Qf - Strato(i).Qi
                GammaStrato(i) = Strato(i).Gamma
                GammaSat(i) = Strato(i).Gammasaturo
            Next


            ' The foundation overload is set up once before the depth loop, with the stress-method
            ' index shifted up by one, and CalcPress then works from it at each depth.
            GSPressure.PressureInizializzaSovraccarico(DatiGenerali_FondazioneBase, _
                                                       DatiGenerali_FondazioneLunghezza, _
                                                       DatiGenerali_FondazioneMetodoStatoTensionale + 1, _
                                                       DatiGenerali_FondazionePoisson, _
                                                       DatiGenerali_FondazioneCarico)


            For i = 1 To Rtot
                ' Clearing Err at each depth lets the checks below see only errors raised for this
                ' depth; a failing depth keeps just its index in column 0.
                Err.Clear()

                ' Depth i lies i steps of 0.2 m below the water table: with water at 3 m, row 1 is
                ' 3.20 m and row 60 is 15.00 m.
                Profonditastrato = Profonditafaldagenerale + (i * 0.2)

                .Item(i, 0) = i

                S = FindStrato(Profonditastrato)
                P = Profonditastrato

                GSPressure.CalcPress(DatiGenerali_FondazionePoisson, QQF, GammaStrato, GammaSat, NstratiGenerale, Profonditastrato, 0, Profonditafaldagenerale, Pressionetotale, Pressioneeffettiva, 0)
                If Err.Number <> 0 Then Continue For

                ' Validity codes 1, 2 and 3 are the keys of list2, as stored in Strato3 from gr6
                ' column 2.
                If Val(Strato3(S).Validita) = 1 Then
                    ValiditaStrato = LiquiterCore.ValiditaTokimatsu_Yoshimi.Sabbie_Pulite
                ElseIf Val(Strato3(S).Validita) = 2 Then
                    ValiditaStrato = LiquiterCore.ValiditaTokimatsu_Yoshimi.Sabbie_Limose
                ElseIf Val(Strato3(S).Validita) = 3 Then
                    ValiditaStrato = LiquiterCore.ValiditaTokimatsu_Yoshimi.Non_Valido
                End If

                .Item(i, 1) = VB6_Format(Profonditastrato, "0.00", "")
                .Item(i, 2) = VB6_Format(Pressionetotale, "0.000", "")
                .Item(i, 3) = VB6_Format(Pressioneeffettiva, "0.000", "")


                ' A not-valid layer is classed as non-susceptible right after the pressures are
                ' written, leaving columns 4 to 8 empty.
                If ValiditaStrato = LiquiterCore.ValiditaTokimatsu_Yoshimi.Non_Valido Then
                    .Item(i, 9) = TERRENO_NON_SUSCETTIBILE_DI_LIQUEFAZIONE_RES
                    GoTo GoOut
                End If

                ' With zero effective pressure the method is not called and resistance, stress, Rd
                ' and safety factor are set to zero.
                If Not Pressioneeffettiva = 0 Then

                    GSMethodNSPT.Tokimatsu_Yoshimi(Pressionetotale, Pressioneeffettiva, Strato(S).Numerocolpi, 0, Accelerazionemax, Magnitudo1, ValiditaStrato, Profonditastrato, Kd, Kdum, Resistenza, SforzoTaglio, Rd, Ris)

                Else

                    Resistenza = 0
                    SforzoTaglio = 0
                    Rd = 0
                    Ris = 0

                End If
                If Err.Number <> 0 Then Continue For

                ' Columns 4 to 8 take Kdum, Kd, resistance, shear stress and the safety factor
                ' Ris, matching the headers set in the Load handler.
                .Item(i, 4) = VB6_Format(Kdum, "0.000", "")
                .Item(i, 5) = VB6_Format(Kd, "0.000", "")
                .Item(i, 6) = VB6_Format(Resistenza, "0.000", "")
                .Item(i, 7) = VB6_Format(SforzoTaglio, "0.000", "")

                .Item(i, 8) = VB6_Format(Ris, "0.00", "")

                ' Consistency codes 1 and 2 (the list1 keys) follow the same rule: Ris at or below
                ' FattoreSicurezzaNormativa marks the depth susceptible, above it non-susceptible.
                ' With a limit of 1.25, Ris = 1.25 is susceptible and 1.26 is not. Any other
                ' consistency code leaves column 9 empty.
                If Val(Strato3(S).Consistenza) = 1 And Ris <= FattoreSicurezzaNormativa Then
                    .Item(i, 9) = TERRENO_SUSCETTIBILE_DI_LIQUEFAZIONE_RES

                    GoTo GoOut
                End If

                If Val(Strato3(S).Consistenza) = 1 And Ris > FattoreSicurezzaNormativa Then
                    .Item(i, 9) = TERRENO_NON_SUSCETTIBILE_DI_LIQUEFAZIONE_RES
                    GoTo GoOut
                End If

                If Val(Strato3(S).Consistenza) = 2 And Ris <= FattoreSicurezzaNormativa Then
                    .Item(i, 9) = TERRENO_SUSCETTIBILE_DI_LIQUEFAZIONE_RES
                    GoTo GoOut
                End If

                If Val(Strato3(S).Consistenza) = 2 And Ris > FattoreSicurezzaNormativa Then
                    .Item(i, 9) = TERRENO_NON_SUSCETTIBILE_DI_LIQUEFAZIONE_RES
                    GoTo GoOut
                End If


' Each classification jumps here, which only moves on to the next depth.
GoOut:
            Next

        End With


        ' calcolo sisma 

        Prof = 2 'm


        S = FindStrato(Prof)

        ' Copies depth and safety factor (column 8) of gr7 into grtemp, which Grafico later plots.
        RiempiGrdTempE(gr7, 8)

        If Rtot < 0 Then Exit Sub

        ' Both arrays are indexed 1 to Rtot like the rows of gr7: Dip recomputes each row's depth
        ' and I_angle takes its safety factor, read back from the formatted cell text.
        Dim I_angle() As Single
        Dim Dip() As Single

        ReDim I_angle(Rtot)
        ReDim Dip(Rtot)
        For i = 1 To Rtot
            Dip(i) = Profonditafaldagenerale + (i * 0.2)
            I_angle(i) = ValR(gr7(i, 8))
        Next
        Dim Lab As String
        ' The index text ends up in Label40, which the report and the graph button later read.
        Lab = IndicePotenzialeLiquefazione(Dip, I_angle)
        Label40.Text = IndicePotenzialeLiquefazione(Dip, I_angle)

    End Sub

    Private Sub Grafico()

        ' Plots whatever grtemp holds, so the graph reflects the last run of Calcolo.
        Fill_Matrix_SE(grtemp, 1, 0, 0, 1, OpzioniGrafici_EtichetteValori)

        canvasVD.Init(VD, 1, True)
        Draw_mod(Nothing, canvasVD, "", "")

    End Sub

    Private Sub cmdCommand1_Click()
    End Sub

    Private Sub ComboZoom_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComboZoom.SelectedIndexChanged
        Dim Value As Short

        Value = ValR(ComboZoom.Text)
        ' Only factors strictly between 10 and 200 are applied: "150" sets 150, while "200" or "5"
        ' leave the zoom as it was.
        If Value > 10 And Value < 200 Then TXTextControl1.ZoomFactor = Value
    End Sub

    Private Sub CommandBars2_Execute(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim buttonID As Integer
        Dim Tx As String
        ' The clicked menu item's Tag carries the command ID; IDs listed below with no body are
        ' accepted and do nothing.
        buttonID = sender.tag

        Select Case buttonID
            ' AssegnaTutti acts on gr6, the layer grid; print and clipboard commands act on the
            ' visible view through Stampa, Taglia, Copia and Incolla.
            Case Command.AssegnaTutti
                Flex_AssegnaTutti(gr6)
            Case Command.Stampa
                ' Apre la stampante
                Stampa()
            Case Command.taglia
                ' Taglia
                Taglia()
            Case Command.Copia
                ' Copia
                Copia()
            Case Command.incolla
                ' Incolla
                Incolla()
            Case 132
            Case 133
            Case Command.bold
                TXTextControl1.Selection.Bold = Not TXTextControl1.Selection.Bold
            Case Command.Corsivo
                TXTextControl1.Selection.Italic = Not TXTextControl1.Selection.Italic
            Case Command.AllineaSinistra
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Left
            Case Command.AlliaenaCentro
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right
            Case Command.AllineaDestra
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Centered
            Case Command.Chiudi
                Chiudi()
            Case Command.Ingrandisci
                ' These string codes go unchanged to Zoom, which forwards them to the text control
                ' or the canvas.
                Tx = "+"
                Zoom(Tx)
            Case Command.Diminusci
                Tx = "-"
                Zoom(Tx)
            Case Command.Zoomesteso
                Tx = "E"
                Zoom(Tx)
            Case Command.Pan
                Pan()

            Case Command.Tutto
                Tx = "100" : Zoom(Tx)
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
    ''' esegue voce esporta (esce un file di dialogo per salvataggio del grafico oppure
    ''' del testo impostato).
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Esporta()
        ' Errors in any branch are carried past by On Error Resume Next and shown once at the end
        ' in a message box.
        On Error Resume Next

        If Pict_Esporta.Visible = True Then
            TextControlSalva()
        ElseIf Pict_Graph.Visible = True Then
            GraficoSalva()
        Else

            ' With neither pane visible, gr7 is saved as text. The save dialog picks the name,
            ' proposed from Label1, and CmDialog1Open only carries that name on to Flex_salvaE.
            ' Cancelling leaves without saving.
            CmDialog1Open.FileName = Label1.Text
            CmDialog1Save.FileName = Label1.Text
            CmDialog1Open.Filter = "File txt (*.txt)|*.txt"
            CmDialog1Save.Filter = "File txt (*.txt)|*.txt"
            CmDialog1Open.Title = "Save As"
            CmDialog1Save.Title = "Save As"
            CmDialog1Save.OverwritePrompt = True
            CmDialog1Open.ShowReadOnly = False

            If CmDialog1Save.ShowDialog() <> DialogResult.OK Then Exit Sub
            CmDialog1Open.FileName = CmDialog1Save.FileName

            Flex_salvaE(gr7, CmDialog1Open.FileName)

        End If
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.Exclamation)

    End Sub
    ''' <summary>
    ''' stampa 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Stampa()
        ' Same priority as the other dispatchers: report pane, then graph pane, else the gr7 body
        ' from row 1, column 1, so the index column 0 is not printed.
        If Pict_Esporta.Visible = True Then
            TextControlPrint()
        ElseIf Pict_Graph.Visible = True Then
            GraficoStampa()
        Else
            Flex_PrintSelectionE(gr7, 1, 1, gr7.Rows.Count - 1, gr7.Cols.Count - 1)
        End If

    End Sub
    ''' <summary>
    ''' copia
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Copia()

        If Pict_Esporta.Visible = True Then
            TextControlCopy()

        ElseIf Pict_Graph.Visible = True Then
            graficoCopia()
        Else
            Flex_Copia_Incolla_Seleziona(gr7, OPERAZIONEFLEX.FLxCOPIA, True)
        End If

    End Sub
    ''' <summary>
    ''' Taglia la sezione.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Taglia()

        If Pict_Esporta.Visible = True Then
            TextControlCut()

        ElseIf Pict_Graph.Visible = True Then
            GraficoTaglia()
        Else
            Flex_Copia_Incolla_Seleziona(gr7, OPERAZIONEFLEX.FLxtaglia, True)
        End If

    End Sub
    ''' <summary>
    ''' incolla
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Incolla()

        If Pict_Esporta.Visible = True Then
            TextControlPaste()
        ElseIf Pict_Graph.Visible = True Then
            GraficoPaste()
        Else
            Flex_Copia_Incolla_Seleziona(gr7, OPERAZIONEFLEX.flxINCOLLA, True)

        End If

    End Sub

    Public Sub GraficoSalva()
        On Error Resume Next
        Dim c As New SaveFileDialog
        With c
            ' Visualizza la finestra di dialogo di selezione file.
            .Filter = "Bitmap (*.BMP)|*.bmp"
            ' A cancel is recognized by an empty FileName rather than by the dialog result.
            .ShowDialog()
            Application.DoEvents()
            If Len(.FileName) = 0 Then Exit Sub
        End With

        If Err.Number Then Exit Sub

        canvasVD.ExportImage(c.FileName)
        If Err.Number <> 0 Then MsgBox(Err.Description)

    End Sub

    Public Sub graficoCopia()
        My.Computer.Clipboard.Clear()

        canvasVD.Copy()


    End Sub

    Public Sub GraficoTaglia()
        ' Cutting on the graph makes the same canvas copy as graficoCopia, without clearing the
        ' clipboard first.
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

    Public Function SISMICA_CARICADATI()

        ' carica i dati verso la sismica
        Dim NRighe As Short
        Dim k As Short
        Dim tw As Single
        Dim Datex(,) As String
        NRighe = 0

        ' Counts the result rows before the first one whose depth in column 1 reads as zero; rows
        ' left blank by Calcolo end the count there. With depths in rows 1 to 60 and row 61 blank,
        ' NRighe = 60.
        For k = 1 To gr7.Rows.Count - 1
            If ValR(gr7(k, 1)) = 0 Then
                NRighe = k - 1
                Exit For
            End If
        Next

        ' Datex is used from index 1 in both dimensions; row 0 and column 0 stay empty.
        ReDim Datex(NRighe, 7)

        For k = 1 To NRighe
            Datex(k, 1) = gr7(k, 1) 'prof
            Datex(k, 2) = gr7(k, 2) 'ptot
            Datex(k, 3) = gr7(k, 3) ' peff


            ' Column 4 is column 7 times the effective pressure in column 3: 0.250 x 80.000 gives
            ' "20.00".
            tw = ValR(gr7(k, 7)) * ValR(gr7(k, 3))
            Datex(k, 4) = VB6_Format(tw, "0.00", "") ' sigma v0 eff x riduttoredlocale

            Datex(k, 5) = gr7(k, 7) 'ridutt loc
            Datex(k, 6) = gr7(k, 6) 'resisten liq
            Datex(k, 7) = gr7(k, 8) 'coeff safe
        Next


        FRM_SISMICA.CaricaDati(Datex)

        ' The function has no declared type, so True is returned as an Object whenever it
        ' completes.
        Return True

    End Function

    Public Sub GraphicExport()

        If Pict_Graph.Visible Then
            canvasVD.ExportGraphic()
        End If

    End Sub

    Public Sub FRM_SEMPL_TOKI_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim c1, c0, c2, c3 As String

        c1 = " " & Lr(334, "Dati richiesti") & ": NSPT"

        LabelInfo_panel.Text = Lr(336, "Valido per sabbie pulite e sabbie limose.") & c1

        VD.Size = New Size(0, 0)

        Pict_Esporta.Dock = DockStyle.Fill
        Pict_Graph.Dock = DockStyle.Fill

        Pict_Graph.SendToBack()

        VD.Dock = DockStyle.Fill
        TXTextControl1.Dock = DockStyle.Fill

        PushButton1.Text = Lr(142, "Controllo dati")
        PushButtonVerifica.Text = Lr(143, "Calcola")
        PushButtonGrafico.Text = Lr(144, "Grafico")
        PushButtonReport.Text = Lr(145, "Report")
        Label40.Text = Lr(147, "Potenziale liquefazione")

        Imageversione.Visible = False
        LabelVersione.Visible = False

        ' All rows are made absolute first. Row 0 is sized to the info label's font plus 10 pixels
        ' and row 2 to Panel1. Row 1 is then switched to percent so it takes the remaining height
        ' between them.
        For Each s As RowStyle In TableLayoutPanel1.RowStyles
            s.SizeType = SizeType.Absolute
        Next
        LabelInfo_panel.Height = LabelInfo_panel.Font.Height + 10
        TableLayoutPanel1.RowStyles(0).Height = LabelInfo_panel.Font.Height + 10

        ' Recentres the label when the row is taller than its current top: a 23-pixel row with Top
        ' = 3 gives Top = (23 - 3) * 0.5 = 10.
        If TableLayoutPanel1.RowStyles(0).Height > LabelInfo_panel.Top Then
            LabelInfo_panel.Top = CInt((TableLayoutPanel1.RowStyles(0).Height - LabelInfo_panel.Top) * 0.5)
        End If

        TableLayoutPanel1.RowStyles(2).Height = Panel1.Height

        TableLayoutPanel1.RowStyles(1).SizeType = SizeType.Percent

        TableLayoutPanel1.Dock = DockStyle.Fill

        gr6.Dock = DockStyle.Fill
        gr7.Dock = DockStyle.Fill

        'prepara griglia sismica
        Flex_HeaderGriglia(gr6, Global.C1.Win.C1FlexGrid.TextAlignEnum.CenterTop, 80)
        Flex_Body(gr6, Global.C1.Win.C1FlexGrid.TextAlignEnum.RightTop)

        With gr6
            .Item(0, 0) = Lr(284, "Strato") & vbCrLf & "Nr."
            .Item(0, 1) = Lr(418, "Consistenza del terreno")
            .Item(0, 2) = Lr(321, "Validità")

            c1 = Lr(414, "Mediamente sciolto")
            c0 = Lr(415, "Mediamente denso")

            ' The maps are cleared before filling because ListDictionary.Add throws on a duplicate
            ' key if Load runs again. Keys 1 and 2 here, and 1 to 3 below, are the codes stored in
            ' Strato3 and tested in Calcolo.
            list1.Clear()
            list1.Add(1, c1)
            list1.Add(2, c0)
            .Cols(1).DataMap = list1

            c1 = Lr(256, "Sabbie pulite")
            c0 = Lr(416, "Sabbie limose")
            c2 = Lr(338, "Non valido")
            list2.Clear()
            list2.Add(1, c1)
            list2.Add(2, c0)
            list2.Add(3, c2)

            .Cols(2).DataMap = list2

        End With

        'prepara griglia sismica
        Flex_HeaderGriglia(gr7, Global.C1.Win.C1FlexGrid.TextAlignEnum.CenterTop, 80)
        Flex_Body(gr7, Global.C1.Win.C1FlexGrid.TextAlignEnum.RightTop)

        With gr7
            ' Columns 0 to 9 are the ones Calcolo fills and SISMICA_CARICADATI reads back.
            .Item(0, 0) = VERIFICA_RES
            .Item(0, 1) = PROFONDITA_RES
            .Item(0, 2) = PRESSIONELITOSTATICATOTALE_RES
            .Item(0, 3) = PRESSIONEVERTICALEEFFETTIVA_RES
            .Item(0, 4) = COEFFICIENTERIDUTTIVO_RES
            .Item(0, 5) = Lr(417, "Coefficiente correttivo") & vbCrLf & "(rn)"
            .Item(0, 6) = RESISTENZALIQUEFAZIONE_RES
            .Item(0, 7) = SFORZOTAGLINORMALIZZATO_RES
            .Item(0, 8) = COEFFICIENTESICUREZZA_RES
            .Item(0, 9) = SUSCETTIBILITALIQUEFAZIONE_RES

        End With

        ' All four context menus route their items to CommandBars2_Execute.
        gr6.ContextMenuStrip = CreateContextMenu(Tipomenu.Assegnatutti, AddressOf CommandBars2_Execute)
        gr7.ContextMenuStrip = CreateContextMenu(Tipomenu.Griglia, AddressOf CommandBars2_Execute)
        TXTextControl1.ContextMenuStrip = CreateContextMenu(Tipomenu.TextControl, AddressOf CommandBars2_Execute)
        VD.ContextMenuStrip = CreateContextMenu(Tipomenu.Vdraw, AddressOf CommandBars2_Execute)


    End Sub
    ''' <summary>
    ''' Value maps for gr6 columns 1 and 2, filled in the Load handler.
    ''' </summary>
    Private list1 As New ListDictionary
    Private list2 As New ListDictionary
    ''' <summary>
    ''' carica in temporanea i dati
    ''' </summary>
    ''' <param name="gr"></param>
    ''' <remarks></remarks>
    Public Sub RiempiGrdTempE(ByRef gr As C1.Win.C1FlexGrid.C1FlexGrid, ByRef Jcol As Short)
        Dim rg1 As C1.Win.C1FlexGrid.CellRange
        Dim Rx As Integer

        With grtemp
            ' grtemp takes the source grid's row count; only its columns 1 and 2 are cleared and
            ' refilled, column 1 with the source's column 1 and column 2 with source column Jcol.
            .Rows.Count = gr.Rows.Count

            rg1 = New C1.Win.C1FlexGrid.CellRange
            rg1 = .GetCellRange(1, 1, gr.Rows.Count - 1, 2)
            .SetData(rg1, "")

            For Rx = 1 To gr.Rows.Count - 1
                .Item(Rx, 1) = gr.Item(Rx, 1)
                .Item(Rx, 2) = gr.Item(Rx, Jcol)

            Next Rx
            gr.Redraw = True
        End With

    End Sub


    Private Sub FRM_SEMPL_TOKI_Resize(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Resize

    End Sub


    Private Sub Label2_panel_Click()

    End Sub


    Private Sub LbGraFicoStampa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoStampa.Click
        GraficoStampa()
    End Sub

    Private Sub LbSalva_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbSalva.Click
        TextControlSalva()
    End Sub

    Private Sub Pict_Graph_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pict_Graph.Resize

    End Sub

    Private Sub Pict_Esporta_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pict_Esporta.Resize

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
        Dim sx As String
        Dim bx As Boolean
        sx = "NSPT"
        bx = False
        VerificaInputE(sx, bx, gr6)
    End Sub

    Private Sub PushButtonGrafico_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonGrafico.Click
        OpenWindowsOut = True
        ' Label40 holds the liquefaction index only after Calcolo has run; before that it still
        ' has the text set in the Load handler.
        ShortCodeAutore = Label1.Text
        ShortCodeVerifica = Label40.Text

        Pict_Graph.Visible = True

        VD.ActiveDocument.Redraw(False)
        Grafico()

        canvasVD.Zoom("l", 0, 0, 0, 0)

        Application.DoEvents()

        Pict_Graph.BringToFront()
    End Sub


    Private Sub PushButtonReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonReport.Click

        Dim f As String

        Pict_Esporta.Visible = True

        ' The report pane is stretched over the whole control before the text is rebuilt.
        Pict_Esporta.SetBounds(0, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height)

        OpenWindowsOut = True

        Application.DoEvents()

        Me.Cursor = Cursors.AppStarting
        TXTextControl1.Text = ""

        ' The theory document is looked up per language under the application folder. It is
        ' appended only when it exists and the print option equals 1. TeoriaInclusa then tells
        ' ReportTokimatsuYoshimi to omit its own heading.
        f = My.Application.Info.DirectoryPath & "\Report\" & Trim(Language) & "\Tokimatsu-Yoshimi_" & Language & ".doc"
        TeoriaInclusa = False

        If FileExists(f) And ReportOpzioniStampaTeoriaIncludi = 1 Then
            If FileExists(f) Then
                TXTextControl1.Append(f, 64, 8)
                TeoriaInclusa = True
            End If
        End If

        TXTextControl1.ScrollLocation = New Drawing.Point(TXTextControl1.ScrollLocation.X, TXTextControl1.GetPages()(TXTextControl1.GetPages().Count).Bounds.Top)

        ' General data and stratigraphy sections depend on report options; the two tables and the
        ' index text from Label40 are always appended.
        If ReportOpzioniStampaDatigeneraliIncludi Then
            DatiGeneraliStampa(TXTextControl1)
            StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        End If

        If ReportOpzioniStampaStratigrafiaIncludi <> 0 Then
            StratigrafiaStampa(TXTextControl1)
            StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        End If

        ReportTokimatsuYoshimi(TXTextControl1, gr6, gr7)
        StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        StampaF(TXTextControl1, Label40.Text, False, False, 0, 0)

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub PushButtonVerifica_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonVerifica.Click

        Imageversione.Visible = False
        LabelVersione.Visible = False
        Calcolo()


    End Sub
    ''' <summary>
    ''' stampa report  Tokimatsu-Yoshimi
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ReportTokimatsuYoshimi(ByRef TXTextControl1 As TXTextControl.TextControl, ByRef gr2 As C1.Win.C1FlexGrid.C1FlexGrid, _
                                ByRef gr3 As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim Intestazione As String
        Dim s As Short

        ' The plain heading is written only when no theory document was appended ahead of it.
        If TeoriaInclusa = False Then
            Intestazione = "Tokimatsu-Yoshimi (1983)" & vbCrLf
            StampaF(TXTextControl1, Intestazione, True, False, 0, 0)

        End If

        ' gr2 (the layer codes) and gr3 (the results) follow as two tables separated by a line
        ' break.
        StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        ' stampa
        s = Flex_Table_TextControl(gr2, TXTextControl1, ColoreIntestazione1, ReportOpzioniStampaTabelleBordi)

        ' stampa
        System.Windows.Forms.Application.DoEvents()
        StampaF(TXTextControl1, vbCrLf, False, False, 0, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black))
        s = Flex_Table_TextControl(gr3, TXTextControl1, ColoreIntestazione1, ReportOpzioniStampaTabelleBordi)
        ' stampa
        System.Windows.Forms.Application.DoEvents()

    End Sub

    ''' <summary>
    ''' ritrona numero di righe totale della griglia  la prima cella row=0,col=1 deve esser diversa da zero
    ''' </summary>
    ''' <param name="grx"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Numero_Righe_TotaliE(ByRef grx As C1.Win.C1FlexGrid.C1FlexGrid) As Short
        Dim r1 As Short
        ' Returns the rows before the first one whose column 1 reads as zero; the result stays 0
        ' when no such row exists or when row 1 itself is zero.
        Numero_Righe_TotaliE = 0
        For r1 = 1 To grx.Rows.Count - 1
            If ValR(grx.Item(r1, 1)) = 0 Then
                Numero_Righe_TotaliE = r1 - 1
                Exit For
            End If
        Next


    End Function

    ''' <summary>
    ''' reset menu di popup 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ResetPopupMenu()
    End Sub

    Private Sub gr6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gr6.MouseMove

        gr6.Cursor = Cursors.Arrow

    End Sub

    Private Sub gr6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gr6.MouseUp

        If e.Button = Windows.Forms.MouseButtons.Right Then
            'popup menu sismica
            ResetPopupMenu()
        End If
    End Sub

    Private Sub TXTextControl1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TXTextControl1.MouseUp


    End Sub

    Private Sub gr6_SetupEditor(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gr6.SetupEditor
        ' Columns 1 and 2 edit through the DataMap combos. DropDownList blocks free typing, so
        ' only mapped codes can be entered. The list opens 120 pixels tall.
        If e.Col = 2 Or e.Col = 1 Then

            Dim cboEd As ComboBox = CType(gr6.Editor, ComboBox)
            cboEd.DropDownStyle = ComboBoxStyle.DropDownList
            cboEd.IntegralHeight = False
            cboEd.DropDownHeight = 120
        End If
    End Sub

    Private Sub gr7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gr7.MouseUp

    End Sub

End Class
