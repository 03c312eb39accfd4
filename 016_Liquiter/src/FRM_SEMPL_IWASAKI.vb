' Runs an Iwasaki liquefaction check at 0.2 depth steps below the water table and shows the
' results in grid gr5, with a graph view on the VD canvas and a report view in TXTextControl1. gr4
' holds each layer's validity as 1 or 2 and displays it through a data map. Calcolo copies gr4
' into Strato2, computes MSF and pressures, and fills gr5. It then copies depth and column 7 into
' grtemp and writes the potential index into Label39. Grafico and the report read these results,
' so Calcolo must run first. The visibility of Pict_Esporta and Pict_Graph decides whether print,
' copy, cut, paste, export and zoom act on the report, the graph or gr5.
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid
Imports System.Drawing.Printing
Imports VectorDraw

Partial Friend Class FRM_SEMPL_IWASAKI

#Region "Fields"
    ''' <summary>
    ''' Canvas wrapper bound to the VD control by Init in Grafico; zoom, export, copy and
    ''' print-preview on the graph all go through it.
    ''' </summary>
    Private canvasVD As New Class_VD
    ''' <summary>
    ''' Maps the stored validity values 1 and 2 to their localized labels for gr4 column 1; filled
    ''' in the Load handler.
    ''' </summary>
    Private list As New Collections.Specialized.ListDictionary
#End Region


#Region "ZOOM GRAFICO"
    Public Sub GraficoPan()
        VD.ActiveDocument.CommandAction.Pan()
    End Sub
    Public Sub Pan()
        Call GraficoPan()
    End Sub
    ''' <summary>
    ''' The code c goes to the report view when it is shown, otherwise to the canvas when the graph
    ''' is shown; with neither panel visible nothing happens. Callers pass "+", "-", "E" and "100".
    ''' </summary>
    Public Sub Zoom(ByRef c As String)
        If Pict_Esporta.Visible = True Then
            Call TextControlZoom(c, TXTextControl1)
        ElseIf Pict_Graph.Visible = True Then
            canvasVD.Zoom(c, 0, 0, 0, 0)
        End If
    End Sub

    Private Sub canvas_MouseMove(ByRef Button As Short, ByRef Shift As Short, ByRef x As Single, ByRef y As Single)
    End Sub
#End Region

#Region "CHIUSURA FINESTRE GRAFICO-REPORT"
    ''' <summary>
    ''' With both panels hidden, Stampa, Copia, Taglia, Incolla and Esporta fall through to their
    ''' gr5 branch.
    ''' </summary>
    Sub Chiudi()
        Pict_Esporta.Visible = False
        Pict_Graph.Visible = False
        Pict_Graph.SendToBack()
        OpenWindowsOut = False
    End Sub
#End Region

#Region "MODULO IWASAKI"
    ''' <summary>
    ''' Leaves gr4 untouched when there are no layers; otherwise sets one header row plus one row
    ''' per layer and labels each Strato entry from index 1 as "(n) - description".
    ''' </summary>
    Sub SincronizzaFlexStrati()
        Dim a1 As Short
        Dim L1, L2 As String
        L1 = String.Empty
        L2 = String.Empty

        If NstratiGenerale = 0 Then Exit Sub
        ' Row 0 is the header, so for example 3 layers give 4 rows.
        a1 = NstratiGenerale + 1
        gr4.Rows.Count = a1

        For r0 As Integer = 1 To UBound(Strato)
            L2 = "(" & r0 & ")" & " - " & Strato(r0).Descrizione
            gr4.Item(r0, 0) = L2
        Next r0

    End Sub

    ''' <summary>
    ''' Validity is kept as text; an empty value is set to 1 (valid) before parsing, because
    ''' Integer.Parse throws on an empty string.
    ''' </summary>
    Sub LoadDati()

        Dim r0 As Short
        For r0 = 1 To NstratiGenerale
            gr4.Item(r0, 0) = CStr(r0) & "-" & Strato(r0).Descrizione
            If Strato2(r0).Validita.Length = 0 Then Strato2(r0).Validita = 1
            gr4.SetData(r0, 1, Integer.Parse(Strato2(r0).Validita))
        Next r0

    End Sub

    ''' <summary>
    ''' ReDim without Preserve discards all previous Strato2 entries; only Validita is then refilled
    ''' from gr4 column 1 as text.
    ''' </summary>
    Sub SalvaDati()

        ReDim Strato2(NstratiGenerale)
        ' Resizing first makes sure rows 1 to NstratiGenerale exist before they are read.
        Me.gr4.Rows.Count = NstratiGenerale + 1

        For r0 = 1 To NstratiGenerale
            Strato2(r0).Validita = Convert.ToString(gr4(r0, 1))
        Next

    End Sub

    Sub Calcolo()
        ' Any runtime error in a step is skipped and execution goes on with the next statement, so
        ' a failing depth still leaves its earlier cells written.
        On Error Resume Next
        Dim ProfonditaRiferimento As Single
        Dim r0, Strato0 As Integer
        Dim Qpnormativa As Single
        Dim NL As String
        Dim IndiceLiquefazione, suscettibile, Rd, TaoTitoli, QcNorm As Single
        Dim RdTitoli As String = ""
        Dim note As String = ""
        CalcolaIwasaki = True

        Dim Mysel As C1.Win.C1FlexGrid.CellRange = New C1.Win.C1FlexGrid.CellRange

        With Me.gr5
            ' Covers every row from 1 and every column, so rows from an earlier run with more
            ' steps are blanked while the header row stays.
            Mysel = Me.gr5.GetCellRange(1, 0, .Rows.Count - 1, .Cols.Count - 1)
        End With

        LabelMSFa.Text = ""
        Me.gr5.SetData(Mysel, "")

        'CALCOLO SIMICO MSF,Rd a partire dal file DATAF di Liquiter
        With Strato(NstratiGenerale)
            ' Rtot is the number of 0.2 steps from the water table to the base of the last layer,
            ' with the base capped at 20. Base 12 and table 2 give 50 steps (depths 2.2 to 12.0);
            ' base 25 and table 2 give (20-2)/0.2 = 90.
            If .Qf <= 20 Then
                Rtot = (.Qf - Profonditafaldagenerale) / 0.2 'profond Max sfrutturabili. Senza rischio
            ElseIf (.Qf > 20) Then
                Rtot = (20 - Profonditafaldagenerale) / 0.2
            End If
        End With

        With Me.gr4
            ' Preserve keeps the other Strato2 fields while Validita is refreshed from the grid;
            ' the check at the validity test below expects 1 or 2.
            ReDim Preserve Strato2(NstratiGenerale)
            For r0 = 1 To NstratiGenerale
                Strato2(r0).Validita = Trim(CStr(.Item(r0, 1)))
            Next r0
        End With

        ' Called once before the depth loop, with the stress-state method setting passed plus one.
        GSPressure.PressureInizializzaSovraccarico(DatiGenerali_FondazioneBase,
                                                   DatiGenerali_FondazioneLunghezza,
                                                   DatiGenerali_FondazioneMetodoStatoTensionale + 1,
                                                   DatiGenerali_FondazionePoisson,
                                                   DatiGenerali_FondazioneCarico)
        'Indici Array = DatiGenerali.Strati
        With Me.gr5

            ' Arrays are indexed 1 to NstratiGenerale like Strato, and index 0 is unused.
            ' Thickness is base minus top; a layer from 2.0 to 5.5 gives 3.5.
            Dim Spessore(NstratiGenerale) As Single, gamma(NstratiGenerale) As Single, GammaSaturo(NstratiGenerale) As Single
            For r0 = 1 To NstratiGenerale
                Spessore(r0) = Strato(r0).Qf - Strato(r0).Qi
                gamma(r0) = Strato(r0).Gamma
                GammaSaturo(r0) = Strato(r0).GammaSaturo
            Next r0

            Dim msf As Single
            ' One MSF value serves every depth. It is shown with two decimals in LabelMSFa, and
            ' ReportIwasaki later reads that rounded text back.
            msf = GSMSF.MSFCalcolo(Magnitudo1,
                                    OpzAnalisi_MSFAssegnato,
                                    OpzAnalisi_MSFAssegnato_Valore,
                                    OpzAnalisi_MSFSelezionaMetodoAuto,
                                    OpzAnalisi_MSFIdriss,
                                    OpzAnalisi_MSFBoulanger,
                                    OpzAnalisi_MSFAndruss,
                                    LiquiterCore.MSFMETODI.MSF_IDRISS1990)
            LabelMSFa.Text = VB6_Format(msf, "0.00", "")
            For r0 = 1 To Rtot
                ' For example, a water table at 1.5 and step 3 give depth 2.1.
                Profonditastrato = Profonditafaldagenerale + (r0 * 0.2)
                .Item(r0, 0) = r0
                .Item(r0, 1) = VB6_Format(Profonditastrato, "0.00", "")
                'NUMERO STRATO
                Strato0 = FindStrato(Profonditastrato)
                'QUOTA PUNTAMENTO NORMATIVA
                Qpnormativa = ValR(.Item(r0, 1))
                'CALCOLA PRESSIONE TOTAL,EFFE LITOSTATICA
                Call GSPressure.CalcPress(DatiGenerali_FondazionePoisson,
                                       Spessore, gamma, GammaSaturo,
                                       NstratiGenerale,
                                       Qpnormativa, 0.0#, Profonditafaldagenerale, Pressionetotale, Pressioneeffettiva, 0)
                ' Columns 2 and 3 show the total and effective pressures that CalcPress left in
                ' the shared variables for this depth.
                .Item(r0, 2) = VB6_Format(Pressionetotale, "0.000", "")
                .Item(r0, 3) = VB6_Format(Pressioneeffettiva, "0.000", "")
                '
                If Val(Strato2(Strato0).Validita) = 2 Then 'Non suscettibilita
                    .Item(r0, 8) = TERRENO_NON_SUSCETTIBILE_DI_LIQUEFAZIONE_RES
                ElseIf Val(Strato2(Strato0).Validita) = 1 Then

                    ' These result variables are reused across iterations. Resetting them when
                    ' effective pressure is zero or the blow count is not positive stops the
                    ' previous depth's values from being repeated in this row.
                    If Pressioneeffettiva <> 0.0# And Strato(Strato0).Numerocolpi > 0 Then

                        GSMethodNSPT.Iwasaki_Alii(Pressioneeffettiva, Pressionetotale,
                                                  Accelerazionemax,
                                          Strato(Strato0).Numerocolpi,
                                          Strato(Strato0).D50,
                                          Magnitudo1,
                                          msf,
                                          FattoreSicurezzaNormativa,
                                          Qpnormativa, SforzoTaglio, Rd, suscettibile, TaoTitoli,
                                          IndiceLiquefazione, RdTitoli, note, QcNorm)
                    Else

                        SforzoTaglio = 0.0#
                        Rd = 0.0#
                        suscettibile = 0.0#
                        IndiceLiquefazione = 0.0#
                        note = ""
                        RdTitoli = ""
                        QcNorm = 0.0#

                    End If
                    Resource_Bind(note, RdTitoli)

                    ' Columns 4 to 10 are written in this fixed order, matching the gr5 headers
                    ' set up in the Load handler.
                    .Item(r0, 4) = VB6_Format(QcNorm, "0.000", "")
                    .Item(r0, 5) = Rd
                    .Item(r0, 6) = VB6_Format(SforzoTaglio, "0.000", "")

                    ' When the shear stress is zero, column 7 is not written and stays blank from
                    ' the clear.
                    If Not SforzoTaglio = 0.0# Then
                        .Item(r0, 7) = VB6_Format(suscettibile, "0.00", "")
                    End If

                    .Item(r0, 8) = note '"SUSCETTIBILITA' AMMESSA ALLA LIQUEFAZIONE(L=Liquefazione, NL=Non liquefazione)"
                    .Item(r0, 9) = VB6_Format(IndiceLiquefazione, "0.00", "")
                    .Item(r0, 10) = RdTitoli ' Titolo coeffic   

                End If
            Next r0
        End With

        ProfonditaRiferimento = 2
        Strato0 = FindStrato(ProfonditaRiferimento)

        ' Copies depth (column 1) and column 7 into grtemp columns 1 and 2; Grafico plots from
        ' grtemp.
        RiempiGrdTempE(Me.gr5, 7) 'colonna 7 di gr_lavoro x riling gr_temp x proced fuzzy
        ' A negative step count means the water table lies below the analysed base; Label39 then
        ' keeps its previous text.
        If Rtot < 0 Then Exit Sub
        Dim Prof(Rtot) As Single
        Dim Ind(Rtot) As Single
        For r0 = 1 To Rtot
            ' Both arrays run from 1 to Rtot. Ind holds the depth of each step and Prof holds that
            ' row's column 7 value.
            Ind(r0) = Profonditafaldagenerale + (r0 * 0.2) 'r0 indcia generico matrice.E r0*0.2 per profo effettiva su falda min.
            Prof(r0) = ValR(gr5.Item(r0, 7))
        Next r0
        'STIMA POTENZIALE LIQUEFAZIONE
        NL = CStr(IndicePotenzialeLiquefazione(Ind, Prof))
        ' The Single result is converted to text for display; PushButtonReport_Click later prints
        ' this label's text.
        Label39.Text = IndicePotenzialeLiquefazione(Ind, Prof)

    End Sub

    ''' <summary>
    ''' Counts the result rows up to the first row whose depth reads as zero, then passes depth,
    ''' pressures, columns 5 to 7 and a derived product to FRM_SISMICA. If no row reads zero,
    ''' NumStrati stays 0 and only the unused index-0 row exists.
    ''' </summary>
    Function SISMICA_CARICADATI()
        Dim r0 As Short, NumStrati As Short
        Dim Matrice(,) As String
        Dim Momento As Single
        NumStrati = 0

        With Me.gr5
            For r0 = 1 To Me.gr5.Rows.Count - 1
                If ValR(gr5(r0, 1)) = 0 Then
                    NumStrati = r0 - 1
                    Exit For
                End If
            Next

            ReDim Matrice(NumStrati, 7)
            For r0 = 1 To NumStrati
                Matrice(r0, 1) = gr5.Item(r0, 1)
                Matrice(r0, 2) = gr5.Item(r0, 2)
                Matrice(r0, 3) = gr5.Item(r0, 3)
                ' The product of column 6 and effective pressure; for example 0.250 and 40.000
                ' give 10.00.
                Momento = (ValR(gr5.Item(r0, 6)) * ValR(gr5.Item(r0, 3)))
                Matrice(r0, 4) = VB6_Format(Momento, "0.00", "")
                Matrice(r0, 5) = gr5.Item(r0, 6)
                Matrice(r0, 6) = gr5.Item(r0, 5)
                Matrice(r0, 7) = gr5.Item(r0, 7)
            Next

            FRM_SISMICA.CaricaDati(Matrice)
        End With
        Return True
    End Function
#End Region


#Region "GRAFICO"
    ''' <summary>
    ''' Draws from grtemp, so it shows data only after Calcolo has filled that grid.
    ''' </summary>
    Private Sub Grafico()

        Fill_Matrix_SE(grtemp, 1, 0, 0, 1, OpzioniGrafici_EtichetteValori)
        canvasVD.Init(VD, True, True)
        Draw_mod(Nothing, canvasVD, "", "")
        Pict_Graph.Visible = True
    End Sub
#End Region

    Private Sub ComboZoom_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComboZoom.SelectedIndexChanged

        ' Only factors strictly between 10 and 200 are applied, so "250" or "5" leaves the zoom
        ' unchanged.
        Dim valoreZoom As Short = ValR(ComboZoom.Text)
        If valoreZoom > 10 And valoreZoom < 200 Then
            TXTextControl1.ZoomFactor = valoreZoom
        End If
    End Sub

#Region "PARTE COMUNE"
    ''' <summary>
    ''' Dispatches on the late-bound Tag of the menu item that raised the event; tags listed with no
    ''' body are ignored.
    ''' </summary>
    Private Sub CommandBars2_Execute(ByVal sender As Object, ByVal e As System.EventArgs)

        Select Case sender.tag
            Case Command.AssegnaTutti 'assegna a tutto flexC1 anche input x nuovo cand
                Flex_AssegnaTutti(gr4)
            Case Command.Stampa  'print1
                Stampa()
            Case Command.taglia 'cut
                Taglia()
            Case Command.Copia 'copy
                Copia()
            Case Command.incolla 'paste
                Incolla()
            Case 132
            Case 133

            Case Command.bold  'grassetto
                TXTextControl1.Selection.Bold = Not TXTextControl1.Selection.Bold
            Case Command.Corsivo  'corsivo
                TXTextControl1.Selection.Italic = Not TXTextControl1.Selection.Italic
            Case Command.AllineaSinistra  'allinea a sinistra
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Left
            Case Command.AlliaenaCentro  'allinea a destra
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right
            Case Command.AllineaDestra ' allinea a centro
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Center
            Case Command.Chiudi
                Chiudi()
            Case Command.Ingrandisci
                Call Zoom("+")
            Case Command.Diminusci
                Call Zoom("-")
            Case Command.Zoomesteso
                Call Zoom("E")
            Case Command.Pan
                Call Pan()
            Case Command.Tutto
                Call Zoom("100")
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
    ''' The visible panel picks the target: report save, bitmap of the graph, or a text file of gr5.
    ''' Error number 2 exits silently; any other error shows its description.
    ''' </summary>
    Sub Esporta()
        'Controllo finestra attivo
        On Error GoTo err1

        Dim Filetesto As New SaveFileDialog ' As SaveDialog
        If Pict_Esporta.Visible = True Then
            Call TextControlSalva()
        ElseIf Pict_Graph.Visible = True Then
            Call GraficoSalva()
        Else
            Filetesto.Filter = "File txt (*.txt)|*.txt"
            Filetesto.ShowDialog()
            ' A cancelled dialog leaves FileName empty, so nothing is written.
            If Filetesto.FileName.Length > 0 Then
                Flex_salvaE(gr5, (Filetesto.FileName))
            End If

        End If
        Exit Sub


err1:
        If Err.Number = 2 Then
            Exit Sub
        Else
            'errore di salvataggio
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        End If
    End Sub

    Sub Stampa()
        'Controllo finestra attivo
        If Pict_Esporta.Visible = True Then
            Call TextControlPrint()
        ElseIf Pict_Graph.Visible = True Then
            Call GraficoStampa()
        Else
            ' Prints gr5 from row 1 and column 1, so the header row and column 0 are not part of
            ' the selection range.
            Flex_PrintSelectionE(gr5, 1, 1, gr5.Rows.Count - 1, gr5.Cols.Count - 1)
        End If

    End Sub
    Sub Copia()
        'Controllo finestra attivo
        If Pict_Esporta.Visible = True Then
            Call TextControlCopy()
        ElseIf Pict_Graph.Visible = True Then
            Call graficoCopia()
        Else
            Flex_Copia_Incolla_Seleziona(gr5, OPERAZIONEFLEX.FLxCOPIA, True)
        End If

    End Sub
    Sub Taglia()
        'Controllo finestra attivo
        If Pict_Esporta.Visible = True Then
            Call TextControlCut()
        ElseIf Pict_Graph.Visible = True Then
            Call GraficoTaglia()
        Else
            Flex_Copia_Incolla_Seleziona(gr5, OPERAZIONEFLEX.FLxtaglia, True)
        End If

    End Sub
    Sub Incolla()
        'Controllo finestra attivo
        If Pict_Esporta.Visible = True Then
            Call TextControlPaste()
        ElseIf Pict_Graph.Visible = True Then
            Call GraficoPaste()
        Else
            Flex_Copia_Incolla_Seleziona(gr5, OPERAZIONEFLEX.flxINCOLLA, True)
        End If

    End Sub

#End Region

#Region "GRAFICO"
    Sub GraficoSalva()
        ' Errors are checked by hand: the method leaves when there is no file name or the dialog
        ' failed, and an export error shows a message.
        On Error Resume Next
        Dim SaveFileDialog1 As New SaveFileDialog
        With SaveFileDialog1
            .Filter = "Bitmap (*.BMP)|*.bmp"
            .ShowDialog()
        End With
        ' Lets the closed dialog repaint before the export starts.
        Application.DoEvents()
        If Len(SaveFileDialog1.FileName) = 0 Then
            Exit Sub
        ElseIf Err.Number <> 0 Then
            Exit Sub
        End If
        canvasVD.ExportImage(SaveFileDialog1.FileName)
        If Err.Number <> 0 Then MsgBox(Err.Description)

    End Sub
    Sub graficoCopia()
        ' The clipboard is emptied before the canvas copy; GraficoTaglia copies without clearing
        ' and removes nothing from the drawing.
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
#End Region

#Region "TEXTCONTROL"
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
#End Region


    Sub GraphicExport()
        If Pict_Graph.Visible Then canvasVD.ExportGraphic()
    End Sub

    Public Sub FRM_SEMPL_IWASAKI_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Lr takes a resource number and a default text, and returns the localized string used for
        ' the info label and captions.
        Dim DescIDati As String = " " & Lr(334, "Dati richiesti") & ": " &
                                  Lr(352, "NSPT") & " " &
                                  Lr(290, "D50 granuli")
        Dim Si, No As Object
        TableLayoutPanel1.Dock = DockStyle.Fill : Pict_Graph.Dock = DockStyle.Fill : Pict_Esporta.Dock = DockStyle.Fill : TXTextControl1.Dock = DockStyle.Fill : VD.Dock = DockStyle.Fill
        Pict_Graph.SendToBack()
        LabelInfo_panel.Text = Lr(368, "Valido per depositi sabbiosi e limosi con diametro D50 dei granuli compreso tra 0,04 mm e 1,5 mm.") & DescIDati
        PushButton1.Text = Lr(142, "Controllo dati")
        PushButtonVerifica.Text = Lr(143, "Calcola")
        PushButtonGrafico.Text = Lr(144, "Grafico")
        PushButtonReport.Text = Lr(145, "Report")
        Label39.Text = Lr(147, "Potenziale liquefazione")
        Label6.Text = Lr(146, "Correzione per la magnitudo") & " (MSF)"
        Imageversione.Visible = False
        LabelVersione.Visible = False
        ' Every row is first set to absolute size: row 0 fits the info label font, row 2 matches
        ' Panel1, and row 1 switches to percent to take the remaining height.
        For Each J As RowStyle In TableLayoutPanel1.RowStyles
            J.SizeType = SizeType.Absolute
        Next
        LabelInfo_panel.Height = LabelInfo_panel.Font.Height + 10
        TableLayoutPanel1.RowStyles(0).Height = LabelInfo_panel.Font.Height + 10
        TableLayoutPanel1.RowStyles(2).Height = Panel1.Height
        TableLayoutPanel1.RowStyles(1).SizeType = SizeType.Percent
        TableLayoutPanel1.Dock = DockStyle.Fill
        gr4.Dock = DockStyle.Fill
        gr5.Dock = DockStyle.Fill

        'grglia1
        Flex_HeaderGriglia(gr4, TextAlignEnum.CenterTop, 80) 'assegnato header
        Flex_Body(gr4, TextAlignEnum.RightTop)
        gr4.Item(0, 0) = Lr(284, "Strato") & vbCrLf & "Nr."
        gr4.Item(0, 1) = Lr(321, "Validità")
        Si = Lr(357, "Valido")
        No = Lr(338, "Non valido")
        ' Cleared first because ListDictionary.Add throws on a duplicate key if this handler runs
        ' again.
        list.Clear()
        list.Add(1, Si)
        list.Add(2, No)

        With gr4.Cols(1)
            ' The cell stores 1 or 2 while the grid shows the mapped label.
            .DataMap = list
        End With

        'Grglia3 empiricha
        Flex_HeaderGriglia(gr5, TextAlignEnum.CenterTop, 80) 'AssEGNATO HEADER
        Flex_Body(gr5, TextAlignEnum.RightTop)
        ' Header texts for columns 0 to 10 define the layout that Calcolo fills and that the
        ' report table copies.
        With gr5
            .Item(0, 0) = VERIFICA_RES
            .Item(0, 1) = PROFONDITA_RES
            .Item(0, 2) = PRESSIONELITOSTATICATOTALE_RES
            .Item(0, 3) = PRESSIONEVERTICALEEFFETTIVA_RES
            .Item(0, 4) = COEFFICIENTERIDUTTIVO_RES
            .Item(0, 5) = RESISTENZALIQUEFAZIONE_RES
            .Item(0, 6) = SFORZOTAGLINORMALIZZATO_RES
            .Item(0, 7) = COEFFICIENTESICUREZZA_RES
            .Item(0, 8) = SUSCETTIBILITALIQUEFAZIONE_RES
            .Item(0, 9) = INDICELIQUEFAZIONE_RES
            .Item(0, 10) = RISCHIO_RES
        End With

        ' Every context menu is wired to CommandBars2_Execute, which acts according to each item's
        ' Tag.
        gr4.ContextMenuStrip = CreateContextMenu(Tipomenu.Assegnatutti, AddressOf Me.CommandBars2_Execute)
        gr5.ContextMenuStrip = CreateContextMenu(Tipomenu.Griglia, AddressOf Me.CommandBars2_Execute)
        TXTextControl1.ContextMenuStrip = CreateContextMenu(Tipomenu.TextControl, AddressOf Me.CommandBars2_Execute)
        VD.ContextMenuStrip = CreateContextMenu(Tipomenu.Vdraw, AddressOf Me.CommandBars2_Execute)

    End Sub

    ''' <summary>
    ''' Makes grtemp as tall as gr, blanks its columns 1 and 2, then copies gr column 1 and column
    ''' Jcol into them row by row.
    ''' </summary>
    Sub RiempiGrdTempE(ByRef gr As C1.Win.C1FlexGrid.C1FlexGrid, ByRef Jcol As Short)
        Dim r0 As Integer

        With Me.grtemp
            grtemp.Rows.Count = gr.Rows.Count
            Dim Mysel As C1.Win.C1FlexGrid.CellRange = New C1.Win.C1FlexGrid.CellRange
            Mysel = Me.grtemp.GetCellRange(1, 1, gr.Rows.Count - 1, 2)
            Me.grtemp.SetData(Mysel, "") ' Svuota griglia
            For r0 = 1 To (gr.Rows.Count - 1)
                .Item(r0, 1) = gr.Item(r0, 1)
                .Item(r0, 2) = gr.Item(r0, Jcol)
            Next r0
            gr.Redraw = True
        End With
    End Sub

#Region "MenuFrame1"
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
        Call graficoCopia()
    End Sub
    Private Sub LbGraFicoEsci_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoEsci.Click
        Pict_Graph.Visible = False
    End Sub
    Private Sub LbGraFicoEsporta_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoEsporta.Click
        Call GraficoSalva()
    End Sub
#End Region

#Region "MenuFrame2"
    Private Sub PushButton1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButton1.Click
        Call VerificaInputE("NSPT", False, gr4)
    End Sub

    Private Sub PushButtonGrafico_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonGrafico.Click
        ' The graph is drawn before the "l" zoom is applied, and DoEvents lets it paint before the
        ' panel is brought to front.
        OpenWindowsOut = True
        Pict_Graph.Visible = True
        Call Grafico()
        canvasVD.Zoom("l", 0, 0, 0, 0)
        Application.DoEvents()
        Pict_Graph.BringToFront()
    End Sub

    Private Sub PushButtonReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonReport.Click
        Pict_Esporta.Visible = True
        Pict_Esporta.SetBounds(0, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height)
        Application.DoEvents()
        OpenWindowsOut = True
        TXTextControl1.Text = ""
        ' The theory document is looked up as Report\<Language>\Iwasaki_<Language>.doc under the
        ' application folder.
        Dim FileReport As String = My.Application.Info.DirectoryPath & "\Report\" & Trim(Language) & "\" & "Iwasaki_" & Language & ".doc"
        Me.Cursor = Cursors.AppStarting

        ' Reset on every report; set to True only when the theory document is appended, and
        ' ReportIwasaki then skips its own title.
        TeoriaInclusa = False
        If FileExists(FileReport) And (ReportOpzioniStampaTeoriaIncludi = 1) Then
            If FileExists(FileReport) Then
                TXTextControl1.Append(FileReport, TXTextControl.StreamType.MSWord, TXTextControl.AppendSettings.KeepImportedSectionFormat)
                TeoriaInclusa = True
            End If
        End If

        ' Scrolls the view to the top of the last page, after the appended theory text if any.
        TXTextControl1.ScrollLocation = New System.Drawing.Point(TXTextControl1.ScrollLocation.X, TXTextControl1.GetPages.Item(TXTextControl1.GetPages.Count).Bounds.Top)

        ' The general-data and stratigraphy sections are each added only when their report option
        ' is nonzero, each followed by a blank line.
        If ReportOpzioniStampaDatigeneraliIncludi <> 0 Then
            DatiGeneraliStampa(TXTextControl1) 'Stampa dati generali
            StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        End If

        If ReportOpzioniStampaStratigrafiaIncludi <> 0 Then
            StratigrafiaStampa(TXTextControl1)
            StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        End If

        ReportIwasaki(TXTextControl1, gr5)

        StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        StampaF(TXTextControl1, (Me.Label39.Text), False, False, 0, 0)

        Me.Cursor = Cursors.Default
    End Sub
    Private Sub PushButtonVerifica_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonVerifica.Click
        Imageversione.Visible = False
        LabelVersione.Visible = False
        Call Calcolo()
    End Sub
#End Region


    ''' <summary>
    ''' Adds a title when no theory document was included, sets tab stops from T (rows and columns 1
    ''' to 2, index 0 unused), prints the MSF line and then the gr5 table.
    ''' </summary>
    Sub ReportIwasaki(ByRef TXTextControl1 As TXTextControl.TextControl, ByRef gr5 As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim L As String
        Dim MSFa As Object, nc As Short
        Dim T(,) As Single

        If TeoriaInclusa = False Then
            L = "Iwasaki et alii (1978; 1984)" & vbCrLf
            StampaF(TXTextControl1, L, True, False, 0, 0)
            StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        End If
        ReDim T(2, 2)
        T(1, 1) = 8.0#
        T(1, 2) = 2.0#
        T(2, 1) = 8.2#
        T(2, 2) = 1.0#
        Manage_TabTx(TXTextControl1, T)
        ' The MSF comes from the label text, so the report shows the two-decimal value set by
        ' Calcolo.
        MSFa = ValR(LabelMSFa.Text)
        L = Lr(146, "Correzione per la magnitudo") & " (MSF)" & vbTab & MSFa & vbCrLf
        StampaF(TXTextControl1, L, False, False, 0, 0)


        nc = Flex_Table_TextControl(gr5, TXTextControl1, Module_Report.ColoreIntestazione1, Module_Report.ReportOpzioniStampaTabelleBordi)
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Returns the number of rows before the first one whose depth reads as zero; for example, rows
    ''' 1 to 50 filled and row 51 blank give 50. If no row reads zero, the function's default value
    ''' 0 is returned.
    ''' </summary>
    Function Numero_Righe_TotaliE(ByRef grx As C1.Win.C1FlexGrid.C1FlexGrid) As Short
        Dim ns As Short
        For ns = 1 To grx.Rows.Count - 1
            If ValR(grx.Item(ns, 1)) = 0 Then
                Numero_Righe_TotaliE = ns - 1
                Exit For
            End If
        Next
    End Function
    Private Sub gr4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gr4.MouseMove
        gr4.Cursor = Cursors.Arrow
    End Sub
    Private Sub TXTextControl1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TXTextControl1.MouseUp
    End Sub

    Private Sub gr4_Click(sender As Object, e As EventArgs) Handles gr4.Click

    End Sub

    Private Sub gr5_MouseUp(sender As Object, e As MouseEventArgs) Handles gr5.MouseUp

    End Sub
    Private Sub gr4_SetupEditor(sender As Object, e As RowColEventArgs) Handles gr4.SetupEditor
        ' A drop-down list style restricts the validity editor to the entries of the data map.
        If e.Col = 1 Then
            Dim Editor As ComboBox = DirectCast(gr4.Editor, ComboBox)
            Editor.DropDownStyle = ComboBoxStyle.DropDownList
            Editor.IntegralHeight = False
            Editor.DropDownHeight = 120
        End If
    End Sub
End Class
