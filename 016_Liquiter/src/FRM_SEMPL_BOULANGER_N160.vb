' Runs a liquefaction check by the Boulanger and Idriss NSPT method at fixed depth steps below the
' water table and shows the results as a grid, a chart and a report. Per-layer fines content and
' validity are edited in gr2 and copied into the shared Strato12 array. Calcolo then fills gr3
' with one row per 0.2 depth step and copies depth and safety factor into grtemp for the chart.
' The chart, report and potential index all read what Calcolo last produced, so it must run before
' them. Clipboard, print, zoom and save commands go to the report panel when it is visible, else
' to the chart panel, else to gr3.
Imports System.IO
Imports System.Collections.Specialized
Imports System.ComponentModel
Imports Microsoft.VisualBasic
Imports System.Drawing
Imports C1.Win.C1FlexGrid

Imports Liquiter.LiquiterCore
Imports Liquiter.LiquiterCore.CMethodNSPT
Imports Liquiter.LiquiterCore.CMethodFC
Imports Liquiter.LiquiterCore.CMethodCPT
Imports Liquiter.LiquiterCore.CMethodVS
Imports Liquiter.LiquiterCore.cMSF
Imports Liquiter.LiquiterCore.cPressure
Imports Liquiter.LiquiterCore.ValiditaMetodoSeedIdriss
Imports Liquiter.mODULE_Resources


Partial Friend Class FRM_SEMPL_BOULANGER_N160
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Drawing helper that Grafico binds to the VD control; zoom, copy, export and print preview of
    ''' the chart all go through it, so they act on the last chart drawn.
    ''' </summary>
    Private canvasVD As New Class_VD

    ''' <summary>
    ''' Key-to-label map for the validity column of gr2: key 1 shows the "valid" text and key 2 the
    ''' "not valid" text. Load fills it and assigns it as that column's DataMap.
    ''' </summary>
    Private list As New ListDictionary

    ''' <summary>
    ''' Switches the drawing control into interactive pan mode; Pan is the name the context menu
    ''' calls.
    ''' </summary>
    Public Sub GraficoPan()
        VD.ActiveDocument.CommandAction.Pan()
    End Sub
    Public Sub Pan()
        GraficoPan()
    End Sub
    ''' <summary>
    ''' Sends the zoom code or percentage to whichever output is visible: the report text first,
    ''' then the chart. With neither panel shown the call does nothing.
    ''' </summary>
    Public Sub Zoom(ByRef c As String)
        If Pict_Esporta.Visible = True Then
            TextControlZoom(c, TXTextControl1)
        ElseIf Pict_Graph.Visible = True Then
            canvasVD.Zoom(c, 0, 0, 0, 0)
        End If
    End Sub
    ''' <summary>
    ''' Sets gr2 to one header row plus one row per layer and rewrites only the label column,
    ''' leaving the FC and validity cells as they are; with no layers nothing changes.
    ''' </summary>
    Public Sub SincronizzaFlexStrati()
        Dim Jcol As Short
        Dim sTitolo As String = String.Empty
        Dim STipoTerreno As String = String.Empty

        If NstratiGenerale = 0 Then Exit Sub
        Jcol = NstratiGenerale + 1
        'gr2
        gr2.Rows.Count = Jcol
        'STRATI
        For j As Integer = 1 To UBound(Strato)
            ' Example: layer 2 described as "sand" from 3 to 5 gives the label "(2) - sand (3-5)".
            STipoTerreno = "(" & j & ")" & " - " & Strato(j).Descrizione & " (" & Strato(j).Qi & "-" & Strato(j).Qf & ")"
            gr2(j, 0) = STipoTerreno
        Next j
    End Sub
    ''' <summary>
    ''' Copies the stored FC and validity of each layer from Strato12 into gr2. Because of On Error
    ''' Resume Next, a failing cell is skipped and the loop goes on.
    ''' </summary>
    Public Sub LoadDati()
        On Error Resume Next
        Dim n As Short

        ' Grows the grid only when it lacks a row for every layer. Row 0 is the header, so layer n
        ' sits on row n.
        If NstratiGenerale >= gr2.Rows.Count Then gr2.Rows.Count = NstratiGenerale + 1
        For n = 1 To NstratiGenerale
            gr2(n, 0) = n & "-" & Trim(Strato(n).Descrizione) & " (" & Strato(n).Qi & "-" & Strato(n).Qf & ")"
            gr2(n, 1) = Strato12(n).Frazionefine
            ' An empty validity becomes 1, the "valid" key, so the Integer.Parse below always has
            ' a number to read.
            If Strato12(n).Validita.Length = 0 Then
                Strato12(n).Validita = 1
            End If
            ' Stored as an integer so the cell matches the integer keys of list and displays the
            ' mapped label.
            gr2.SetData(n, 2, Integer.Parse(Strato12(n).Validita))
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds Strato12 from gr2. ReDim without Preserve drops the old entries, so every layer's
    ''' FC and validity comes fresh from the grid.
    ''' </summary>
    Public Sub SalvaDati()
        ReDim Strato12(NstratiGenerale)


        ' Forces exactly one grid row per layer so the read loop below finds a row for each layer.
        gr2.Rows.Count = NstratiGenerale + 1
        For r0 = 1 To NstratiGenerale
            Strato12(r0).Frazionefine = ValR(gr2(r0, 1))
            Strato12(r0).Validita = Convert.ToString(gr2(r0, 2))
        Next

    End Sub
    ''' <summary>
    ''' Passes the filled rows of gr3 to FRM_SISMICA. Index counts the rows before the first one
    ''' whose depth column reads as zero: if row 4 is that row, rows 1 to 3 are sent. If no such row
    ''' exists, Index stays 0 and an empty table is passed.
    ''' </summary>
    Public Function SISMICA_CARICADATI()

        Dim r As Short
        Dim Index As Short = 0
        Dim Wi As Single
        Dim Dati0(,) As String

        For r = 1 To gr3.Rows.Count() - 1
            If ValR(gr3(r, 1)) = 0 Then
                Index = r - 1
                Exit For
            End If
        Next r

        ' Row 0 and column 0 of Dati0 stay unused; data starts at index 1, as in the grid.
        ReDim Dati0(Index, 7)

        For r = 1 To Index

            Dati0(r, 1) = gr3(r, 1)
            Dati0(r, 2) = gr3(r, 2)
            Dati0(r, 3) = gr3(r, 3)
            ' Column 4 of the output is the product of gr3 columns 8 and 3, kept to two decimals.
            ' Columns 5 to 7 take gr3 columns 8, 7 and 9, in that order.
            Wi = ValR(gr3(r, 8)) * ValR(gr3(r, 3))
            Dati0(r, 4) = VB6_Format(Wi, "0.00", "")
            Dati0(r, 5) = gr3(r, 8)
            Dati0(r, 6) = gr3(r, 7)
            Dati0(r, 7) = gr3(r, 9)

        Next r
        FRM_SISMICA.CaricaDati(Dati0)
        Return True
    End Function
    ''' <summary>
    ''' Runs the whole check. It saves gr2 into Strato12, clears gr3 and picks the number of 0.2
    ''' steps below the water table. At each step it finds the layer and the pressures and, for
    ''' valid layers with blow counts, runs the method; at the end it turns the safety factors into
    ''' the index shown in Label38. With On Error Resume Next, a failing step leaves its cells as
    ''' they are and execution moves on.
    ''' </summary>
    Public Sub Calcolo()
        On Error Resume Next
        'stratigrafia
        SalvaDati()
        CalcolaSeed = True

        Dim msg As String
        Dim fail As Boolean
        Dim strato_ As Short
        Dim Fc As Single
        Dim RG As New CellRange
        Dim ValiditaVS As ValiditaMetodoSeedIdriss
        Dim N160C As Single
        Dim Rd As Single
        Dim stress11 As Single
        Dim stress1 As Single
        Dim RDD1 As Single

        With gr3
            'modulo per togliere l'ultima riga
            RG = .GetCellRange(1, 0, .Rows.Count - 1, .Cols.Count - 1)
            .SetData(RG, "")
        End With
        With gr2
            ReDim Preserve Strato1(NstratiGenerale)
            fail = False

            For j As Integer = 1 To NstratiGenerale
                Strato12(j).Frazionefine = ValR(gr2(j, 1))
                ' Reads the validity again, this time trimmed, over the value SalvaDati just
                ' stored.
                Strato12(j).Validita = Trim(gr2(j, 2))
            Next

        End With

        Dim Rrr As Integer
        ' The scan ends at 20 or at the base of the last layer, whichever is shallower. Example:
        ' water at 2 and a last base at 12 give (12-2)/0.2 = 50 steps; a base at 30 is capped to
        ' (20-2)/0.2 = 90. If the water lies below the base, Rtot is negative and the loop does
        ' not run.
        If Strato(NstratiGenerale).Qf <= 20 Then
            Rrr = (Strato(NstratiGenerale).Qf - Profonditafaldagenerale) / 0.2
            Rtot = Rrr
        ElseIf Strato(NstratiGenerale).Qf > 20 Then
            Rrr = (20 - Profonditafaldagenerale) / 0.2
            Rtot = Rrr
        End If
        Dim Wi As Single
        'cap_rigidezza
        With gr3
            msg = ""
            'dichiarzione variabili
            Dim H(NstratiGenerale) As Single
            Dim gamma(NstratiGenerale) As Single
            Dim gammasaturo(NstratiGenerale) As Single
            'riempimento matrici
            For j = 1 To NstratiGenerale
                H(j) = Strato(j).Qf - Strato(j).Qi
                gamma(j) = Strato(j).Gamma
                gammasaturo(j) = Strato(j).Gammasaturo
            Next j
            ' Sets up the foundation surcharge once, before the loop, passing the stored
            ' stress-method choice plus one.
            GSPressure.PressureInizializzaSovraccarico(DatiGenerali_FondazioneBase, DatiGenerali_FondazioneLunghezza, DatiGenerali_FondazioneMetodoStatoTensionale + 1, DatiGenerali_FondazionePoisson, DatiGenerali_FondazioneCarico)


            Dim Magnitudo4 As Single
            ' The magnitude factor is computed once, shown in LabelMSF and used at every depth;
            ' the report later reads it back from that label.
            Magnitudo4 = GSMSF.MSFCalcolo(Module_DATIGENERALI.Magnitudo1, Module_Variabili.OpzAnalisi_MSFAssegnato, Module_Variabili.OpzAnalisi_MSFAssegnato_Valore, Module_Variabili.OpzAnalisi_MSFSelezionaMetodoAuto, Module_Variabili.OpzAnalisi_MSFIdriss, Module_Variabili.OpzAnalisi_MSFBoulanger, Module_Variabili.OpzAnalisi_MSFAndruss, MSFMETODI.MSF_IDRISS1990)
            Me.LabelMSF.Text = VB6_Format(Magnitudo4, "0.00", "")

            For j = 1 To Rtot
                'CALCOLO
                Profonditastrato = Profonditafaldagenerale + (j * 0.2)
                .Item(j, 0) = j
                .Item(j, 1) = VB6_Format(Profonditastrato, "0.00", "")
                strato_ = FindStrato(Profonditastrato)


                ' Fc holds the depth read back from column 1 after two-decimal formatting, and
                ' that number is what CalcPress and Boulanger_Idriss receive in its place.
                Fc = ValR(.Item(j, 1))
                GSPressure.CalcPress(DatiGenerali_FondazionePoisson, H, gamma, gammasaturo, NstratiGenerale, Fc, 0, Profonditafaldagenerale, Pressionetotale, Pressioneeffettiva, 0)



                .Item(j, 2) = VB6_Format(Pressionetotale, "0.000", "")
                .Item(j, 3) = VB6_Format(Pressioneeffettiva, "0.000", "")
                ' Validity 1 picks the clean-sand case and 2 the not-valid case. ValiditaVS is
                ' declared outside the loop, so any other value keeps the case of the previous
                ' depth.
                If ValR(Strato12(strato_).Validita) = 1 Then
                    ValiditaVS = ValiditaMetodoSeedIdriss.Valido_per_sabbie_pulite
                ElseIf ValR(Strato12(strato_).Validita) = 2 Then
                    ValiditaVS = ValiditaMetodoSeedIdriss.Non_Valido1
                End If
                ' A not-valid layer gets only the not-susceptible text and jumps to label 55, the
                ' loop's Next, so columns 4 to 9 stay blank on that row.
                If ValiditaVS = ValiditaMetodoSeedIdriss.Non_Valido1 Then
                    .Item(j, 10) = TERRENO_NON_SUSCETTIBILE_DI_LIQUEFAZIONE_RES
                    GoTo 55
                End If

                ' The method runs only when effective pressure is non-zero and the layer has a
                ' positive blow count. Otherwise the stresses and the safety factor are set to
                ' zero, while N160C, N160 and Rd keep the values of the last depth computed.
                If Pressioneeffettiva <> 0 And Strato(strato_).Numerocolpi > 0 Then
                    GSMethodNSPT.Boulanger_Idriss(Pressionetotale, Pressioneeffettiva, Strato(strato_).Numerocolpi, Strato12(strato_).Frazionefine, Accelerazionemax, Magnitudo1, ValiditaVS, Fc, Magnitudo4, N160C, N160, Rd, stress11, stress1, RDD1)

                Else

                    stress11 = 0
                    stress1 = 0
                    RDD1 = 0

                End If

                .Item(j, 4) = VB6_Format(N160C, "0.000", "")
                .Item(j, 5) = VB6_Format(N160, "0.000", "")
                .Item(j, 6) = VB6_Format(Rd, "0.000", "")
                .Item(j, 7) = VB6_Format(stress11, "0.000", "")
                .Item(j, 8) = VB6_Format(stress1, "0.000", "")
                .Item(j, 9) = FormatValue0(RDD1, "0.00")
                ' Equality counts as susceptible. A factor of zero from the branch above is
                ' therefore flagged whenever the normative factor is zero or more.
                If RDD1 <= FattoreSicurezzaNormativa Then
                    .Item(j, 10) = TERRENO_SUSCETTIBILE_DI_LIQUEFAZIONE_RES
                Else
                    .Item(j, 10) = TERRENO_NON_SUSCETTIBILE_DI_LIQUEFAZIONE_RES
                End If
55:         Next j
            Dim Prof0 As Single = 2
            strato_ = FindStrato(Prof0)



        End With
        'RIEMPIMENTO GRIGLIA TEMPORANEA PER EDITOR
        Call RiempiGrdTempE(gr3, 9)
        ' LE SEGUENTI VARIABILI DEVONO ESSERE UGUALE ALLE ALTRE CHIAMATAE NSPT,CPT,VS
        If Rtot < 0 Then Exit Sub
        ' Depth and safety-factor arrays are rebuilt on the same 0.2 step from column 9, so the
        ' index uses exactly the values shown; index 0 of each stays zero.
        Dim Prof(Rtot) As Single
        Dim RDD(Rtot) As Single
        For j = 1 To Rtot
            Prof(j) = Profonditafaldagenerale + (j * 0.2)
            RDD(j) = ValR(gr3.Item(j, 9))
        Next
        Label38.Text = IndicePotenzialeLiquefazione(Prof, RDD)
    End Sub

    ''' <summary>
    ''' Hands grtemp, which Calcolo fills with depth and safety factor, to Fill_Matrix_SE, then
    ''' binds canvasVD to VD and draws the chart.
    ''' </summary>
    Private Sub Grafico()
        Call Fill_Matrix_SE(Me.grtemp, 1, 0, 0, 1, OpzioniGrafici_EtichetteValori)

        Call canvasVD.Init(VD, True, True)

        Call Draw_mod(Nothing, Me.canvasVD, "", "")

    End Sub

    Private Sub ComboZoom_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComboZoom.SelectedIndexChanged
        Dim i As Short
        i = ValR(ComboZoom.Text)
        ' Only zoom values strictly between 10 and 200 are applied; 150 sets the report zoom,
        ' while 250 or 5 leave it unchanged.
        If i > 10 And i < 200 Then
            TXTextControl1.ZoomFactor = i
        End If
    End Sub
    ''' <summary>
    ''' Saves whichever output is visible. With neither panel shown, gr3 is written as a text file
    ''' chosen through the save dialog, with Label1's text as the proposed name.
    ''' </summary>
    Public Sub Esporta()
        On Error GoTo L0
        If Pict_Esporta.Visible = True Then
            TextControlSalva()

        ElseIf Pict_Graph.Visible = True Then
            GraficoSalva()
        Else
            CmDialog1Open.FileName = Label1.Text
            CmDialog1Save.FileName = Label1.Text
            CmDialog1Open.Filter = "File txt (*.txt)|*.txt"
            CmDialog1Save.Filter = "File txt (*.txt)|*.txt"
            CmDialog1Open.Title = "Save As"
            CmDialog1Save.Title = "Save As"
            CmDialog1Save.OverwritePrompt = True
            CmDialog1Open.ShowReadOnly = False
            If CmDialog1Save.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            ' The open dialog only carries the chosen path on to Flex_salvaE.
            CmDialog1Open.FileName = CmDialog1Save.FileName
            Flex_salvaE(gr3, CmDialog1Open.FileName)
        End If
        Exit Sub
L0:
        ' Error number 2 is treated as a cancel and ends quietly; any other error is shown in a
        ' message box.
        If Err.Number = 2 Then ' User hit Cancel button
            Exit Sub
        Else
            MsgBox(Err.Description)
            Exit Sub
        End If
    End Sub
    Public Sub Stampa()
        If Pict_Esporta.Visible = True Then
            TextControlPrint()
        ElseIf Pict_Graph.Visible = True Then
            GraficoStampa()
        Else
            Flex_PrintSelectionE(gr3, 1, 1, gr3.Rows.Count - 1, gr3.Cols.Count - 1)
        End If
    End Sub
    ''' <summary>
    ''' Hides both output panels, sends the chart behind the grids and clears the shared
    ''' OpenWindowsOut flag.
    ''' </summary>
    Public Sub Chiudi()
        Pict_Esporta.Visible = False
        Pict_Graph.Visible = False
        Pict_Graph.SendToBack()
        OpenWindowsOut = False
    End Sub
    ''' <summary>
    ''' Copy, cut and paste follow the same order as Zoom: report text, then chart, then the current
    ''' selection of gr3.
    ''' </summary>
    Public Sub Copia()
        If Pict_Esporta.Visible = True Then
            TextControlCopy()
        ElseIf Pict_Graph.Visible = True Then
            graficoCopia()
        Else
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
        On Error Resume Next
        Dim dlg2 As New SaveFileDialog
        With dlg2
            .Filter = "Bitmap (*.BMP)|*.bmp"

            .ShowDialog()
            System.Windows.Forms.Application.DoEvents()
            ' A cancelled dialog leaves FileName empty and ends here, before any export is tried.
            If Len(.FileName) = 0 Then Exit Sub
            If Err.Number <> 0 Then Exit Sub
            canvasVD.ExportImage(.FileName)
            If Err.Number <> 0 Then MsgBox(Err.Description)
        End With
    End Sub
    Public Sub graficoCopia()
        ' The clipboard is emptied first, so only the chart that canvasVD copies is left in it.
        My.Computer.Clipboard.Clear()
        canvasVD.Copy()
    End Sub
    ''' <summary>
    ''' Cut on the chart only copies it; the drawing itself is not removed.
    ''' </summary>
    Public Sub GraficoTaglia()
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
    Public Sub GraphicExport()
        If Pict_Graph.Visible = True Then
            canvasVD.ExportGraphic()
        End If
    End Sub
    ''' <summary>
    ''' Sets the panels to fill the control, writes the captions through Lr, sizes the table rows
    ''' and headers of gr2 and gr3, and fits each grid, the report and the drawing with a context
    ''' menu routed to CommandBars2_Execute.
    ''' </summary>
    Public Sub FRM_SEMPL_BOULANGER_N160_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Pict_Graph.Dock = DockStyle.Fill
        TableLayoutPanel1.Dock = DockStyle.Fill
        TXTextControl1.Dock = DockStyle.Fill
        Panel1.Dock = DockStyle.Fill
        Panel2.Dock = DockStyle.Fill
        VD.Dock = DockStyle.Fill
        Pict_Graph.SendToBack()
        Pict_Esporta.Dock = DockStyle.Fill

        Dim Sos As Object = ""
        Dim Label2_ As Object = ""
        Dim ldo As Object = ""
        Dim Label2b As String = ""
        Dim r As String = " "

        ' The leading space separates this text from the method name it is appended to below.
        Label2_ = r & Lr(334, "Dati richiesti") & ": NSPT, " & Lr(0, "FC")
        LabelInfo_panel.Text = "Boulanger e Idriss, 2014" & Label2_
        PushButton1.Text = Lr(142, "Controllo dati")
        PushButtonVerifica.Text = Lr(143, "Calcola")
        PushButtonGrafico.Text = Lr(144, "Grafico")
        PushButtonReport.Text = Lr(145, "Report")
        Label6.Text = Lr(146, "Correzione per la magnitudo") & " (MSF)"
        Label38.Text = Lr(147, "Potenziale liquefazione")

        Dim RowStyl As RowStyle
        ' All rows become fixed height; row 1 is switched to percent further down, so it takes
        ' whatever height remains.
        For Each RowStyl In TableLayoutPanel1.RowStyles
            RowStyl.SizeType = SizeType.Absolute
        Next
        LabelInfo_panel.Height = LabelInfo_panel.Font.Height + 10
        TableLayoutPanel1.RowStyles(0).Height = LabelInfo_panel.Font.Height + 10
        If TableLayoutPanel1.RowStyles(0).Height > LabelInfo_panel.Top Then
            LabelInfo_panel.Top = (TableLayoutPanel1.RowStyles(0).Height - LabelInfo_panel.Top) * 0.5
        End If
        TableLayoutPanel1.RowStyles(2).Height = Panel1.Height
        TableLayoutPanel1.RowStyles(1).SizeType = SizeType.Percent
        TableLayoutPanel1.Dock = DockStyle.Fill
        gr2.Dock = DockStyle.Fill
        Me.gr3.Dock = DockStyle.Fill
        Flex_HeaderGriglia(gr2, TextAlignEnum.CenterTop, 80)
        Flex_Body(gr2, TextAlignEnum.RightTop)
        With gr2
            .ExtendLastCol = True
            .AllowResizing = CType(6, AllowResizingEnum)
            .Rows(0).Height = 80
            .Item(0, 0) = Lr(284, "Strato") & vbNewLine & "Nr."
            .Item(0, 1) = "FC" & vbNewLine & "(%)"
            .Item(0, 2) = Lr(321, "Validità")

            Dim Stringa As String
            Dim Stringa1 As String
            ldo = Lr(357, "Valido")
            Sos = Lr(338, "Non valido")
            ' Cleared before adding, because ListDictionary.Add throws on a duplicate key when the
            ' control loads again.
            list.Clear()
            list.Add(1, ldo)
            list.Add(2, Sos)
            ' The validity column shows "valid" or "not valid" while the cell value stays 1 or 2,
            ' the codes Calcolo tests.
            .Cols(2).DataMap = list


        End With
        Flex_HeaderGriglia(gr3, TextAlignEnum.CenterTop, 80)
        Flex_Body(gr3, TextAlignEnum.RightTop)
        With gr3
            .ExtendLastCol = True
            .AllowResizing = CType(6, AllowResizingEnum)
            .Rows(0).Height = 80
            gr3.Item(0, 0) = VERIFICA_RES
            gr3.Item(0, 1) = PROFONDITA_RES
            gr3.Item(0, 2) = PRESSIONELITOSTATICATOTALE_RES
            gr3.Item(0, 3) = PRESSIONEVERTICALEEFFETTIVA_RES
            gr3.Item(0, 4) = CORREZIONEPRESSIONELITOSTATICA_RES
            gr3.Item(0, 5) = NUMEROCOLPICORRETTO_RES
            gr3.Item(0, 6) = COEFFICIENTERIDUTTIVO_RES
            gr3.Item(0, 7) = RESISTENZALIQUEFAZIONE_RES
            gr3.Item(0, 8) = SFORZOTAGLINORMALIZZATO_RES
            gr3.Item(0, 9) = COEFFICIENTESICUREZZA_RES
            gr3.Item(0, 10) = SUSCETTIBILITALIQUEFAZIONE_RES

        End With
        gr2.ContextMenuStrip = CreateContextMenu(Tipomenu.Assegnatutti, AddressOf CommandBars2_Execute)
        gr3.ContextMenuStrip = CreateContextMenu(Tipomenu.Griglia, AddressOf CommandBars2_Execute)
        TXTextControl1.ContextMenuStrip = CreateContextMenu(Tipomenu.TextControl, AddressOf CommandBars2_Execute)
        VD.ContextMenuStrip = CreateContextMenu(Tipomenu.Vdraw, AddressOf CommandBars2_Execute)

    End Sub

    ''' <summary>
    ''' Blanks columns 1 and 2 of grtemp and fills them row for row with column 1 and column Jcol of
    ''' gr. Calcolo passes 9, so grtemp ends up holding depth and safety factor.
    ''' </summary>
    Public Sub RiempiGrdTempE(ByRef gr As C1.Win.C1FlexGrid.C1FlexGrid, ByRef Jcol As Short)
        Dim r As Integer
        Dim RG As New CellRange
        grtemp.Rows.Count = gr.Rows.Count
        RG = grtemp.GetCellRange(1, 1, gr.Rows.Count - 1, 2)
        grtemp.SetData(RG, "")
        For r = 1 To gr.Rows.Count() - 1
            grtemp.Item(r, 1) = gr.Item(r, 1)
            grtemp.Item(r, 2) = gr.Item(r, Jcol)
        Next r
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

        VerificaInputE("NSPT", True, gr2)
    End Sub


    ''' <summary>
    ''' Shows the chart panel, copies the Label1 and Label38 texts into the shared ShortCodeAutore
    ''' and ShortCodeVerifica, draws from grtemp and brings the panel to the front. Calcolo must run
    ''' first for the chart to show current results.
    ''' </summary>
    Private Sub PushButtonGrafico_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonGrafico.Click
        OpenWindowsOut = True
        ShortCodeAutore = Label1.Text
        ShortCodeVerifica = Label38.Text
        Pict_Graph.Visible = True
        Me.VD.ActiveDocument.Redraw(False)
        Call Grafico()
        Call canvasVD.Zoom("l", 0, 0, 0, 0)

        System.Windows.Forms.Application.DoEvents()

        Pict_Graph.BringToFront()

    End Sub

    ''' <summary>
    ''' Builds the report in this order: the optional theory document for the current Language,
    ''' general data, stratigraphy, then the method tables and the index text.
    ''' </summary>
    Private Sub PushButtonReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonReport.Click
        Pict_Esporta.Visible = True
        Pict_Esporta.SetBounds(0, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height)
        OpenWindowsOut = True
        System.Windows.Forms.Application.DoEvents()
        TXTextControl1.Text = ""
        Me.Cursor = System.Windows.Forms.Cursors.AppStarting


        Dim strfilename As String
        strfilename = My.Application.Info.DirectoryPath & "\Report\" & Trim(Language) & "\Boulanger-Idriss-NSPT_" & Language & ".doc"
        TeoriaInclusa = False
        ' TeoriaInclusa records whether the theory document was appended, so that ReportSeedIdriss
        ' prints its short reference only when it was not.
        If FileExists(strfilename) And (ReportOpzioniStampaTeoriaIncludi = 1) Then
            If FileExists(strfilename) Then
                TXTextControl1.Append(strfilename, TXTextControl.StreamType.MSWord, CType(8, TXTextControl.AppendSettings))
                TeoriaInclusa = True
            End If
        End If
        ' Scrolls to the top of the last page, so the sections that follow appear in view as they
        ' are appended.
        TXTextControl1.ScrollLocation = New System.Drawing.Point(TXTextControl1.ScrollLocation.X, TXTextControl1.GetPages(TXTextControl1.GetPages.Count).Bounds.Top)
        System.Windows.Forms.Application.DoEvents()
        If ReportOpzioniStampaDatigeneraliIncludi Then
            DatiGeneraliStampa(TXTextControl1)
            StampaF(TXTextControl1, ControlChars.CrLf, False, False, 0, 0)
        End If
        System.Windows.Forms.Application.DoEvents()
        If ReportOpzioniStampaStratigrafiaIncludi Then
            StratigrafiaStampa(TXTextControl1)
            StampaF(TXTextControl1, ControlChars.CrLf, False, False, 0, 0)
        End If
        System.Windows.Forms.Application.DoEvents()
        ReportSeedIdriss(TXTextControl1, gr2, gr3)
        StampaF(TXTextControl1, ControlChars.CrLf, False, False, 0, 0)
        StampaF(TXTextControl1, Label38.Text, False, False, 0, 0)


        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub PushButtonVerifica_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonVerifica.Click

        Calcolo()
    End Sub
    ''' <summary>
    ''' Writes the reference line when needed, the gr2 layer table, the magnitude factor and then
    ''' the gr3 result table into the given text control.
    ''' </summary>
    Public Sub ReportSeedIdriss(ByRef TXTextControl1 As TXTextControl.TextControl, ByRef gr2 As C1.Win.C1FlexGrid.C1FlexGrid, ByRef gr3 As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim S As String
        If Not TeoriaInclusa Then
            S = "Seed H. B. Idriss I. M. (1982)" & vbCrLf
            StampaF(TXTextControl1, S, True, False, 0, 0)
            StampaF(TXTextControl1, ControlChars.CrLf, False, False, 0, 0)
        End If
        Dim k As Short = 0
        k = Flex_Table_TextControl(gr2, TXTextControl1, ColoreIntestazione1, ReportOpzioniStampaTabelleBordi)
        System.Windows.Forms.Application.DoEvents()

        ' The magnitude factor is read back from LabelMSF, so the report shows the value from the
        ' last Calcolo.
        Dim Magn4 As Object = ValR(LabelMSF.Text)
        S = Lr(146, "Correzione per la magnitudo") & "" & "(MSF)" & vbTab & Magn4 & vbCrLf
        StampaF(TXTextControl1, S, False, False, 0, 0)
        StampaF(TXTextControl1, ControlChars.CrLf, False, False, 0, 0)

        k = Flex_Table_TextControl(gr3, TXTextControl1, ColoreIntestazione1, ReportOpzioniStampaTabelleBordi)
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Returns the count of rows before the first one whose column 1 reads as zero, for example 2
    ''' when row 3 is that row. When no such row exists, the function ends without Return and yields
    ''' 0.
    ''' </summary>
    Public Function Numero_Righe_TotaliE(ByRef grx As C1.Win.C1FlexGrid.C1FlexGrid) As Short
        Dim B1 As Short
        Dim B2 As Short
        For B1 = 1 To grx.Rows.Count() - 1
            If ValR(grx.Item(B1, 1)) = 0 Then
                B2 = B1 - 1

                Return B2
            End If
        Next B1
    End Function
    Private Sub gr2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gr2.MouseMove
        gr2.Cursor = Cursors.Arrow
        ' The text cursor appears over column 1 only, the FC column typed by hand; validity is
        ' picked from a list.
        If gr2.MouseCol = 1 Then
            gr2.Cursor = Cursors.IBeam
        Else
            gr2.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub CommandBars2_Execute(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Menu items carry their command id in Tag. Ids with empty cases are accepted and do
        ' nothing, and unknown ids leave at Case Else.
        Select Case CInt(sender.tag)
            Case Is = Options.Assegna_tutti
                Call Flex_AssegnaTutti(gr2)
            Case Is = stampa_Schema
                Call Stampa()

            Case Is = ComandoFlex.Taglia
                Call Taglia()
            Case Is = ComandoFlex.copia
                Call Copia()
            Case Is = ComandoFlex.incolla
                Call Incolla()
            Case Is = stampa_Anteprima
            Case Is = stampa_pagina_setup
            Case Is = stampa_grassetto
                TXTextControl1.Selection.Bold = Not TXTextControl1.Selection.Bold
            Case Is = stampa_corsivo
                TXTextControl1.Selection.Italic = Not TXTextControl1.Selection.Italic

            Case Is = stampa_allineasinistra
                TXTextControl1.Selection.ParagraphFormat.Alignment = 1

            Case Is = stampa_allineadestra
                TXTextControl1.Selection.ParagraphFormat.Alignment = 3

            Case Is = stampa_allineacentro
                TXTextControl1.Selection.ParagraphFormat.Alignment = 2

            Case Is = ChiudiFinestra
                Me.Chiudi()
            Case Is = ComandoVd.ZoomPiu
                Call Zoom("+")
            Case Is = ComandoVd.ZoomMeno
                Call Zoom("-")
            Case Is = ComandoVd.ZoomE
                Call Zoom("E")
            Case Is = ComandoVd.Pan
                Call Pan()
            Case Is = ComandoVd.ZoomT
                Call Zoom("100")
            Case Is = Grafico_Mostra_Coordinate
            Case Is = Grafico_Snap
            Case Is = zoomRealtime
            Case Is = Grafico_copia
            Case Is = Grafico_taglia
            Case Is = Grafico_incolla
            Case Else
                Exit Sub
        End Select
    End Sub

    Private Sub TXTextControl1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TXTextControl1.MouseUp
    End Sub

    Private Sub gr2_SetupEditor(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gr2.SetupEditor
        ' The validity editor is a list that cannot be typed into, so only the two mapped codes
        ' can be entered; its drop-down height is fixed at 120.
        If e.Col = 2 Then
            Dim Icombo As ComboBox = DirectCast(gr2.Editor, ComboBox)
            Icombo.DropDownStyle = ComboBoxStyle.DropDownList
            Icombo.IntegralHeight = False
            Icombo.DropDownHeight = 120

        End If
    End Sub

    Private Sub gr3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gr3.MouseUp

    End Sub
End Class
