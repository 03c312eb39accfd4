' Collects post-seismic settlement inputs per soil layer in grid Fg2, computes settlement at 0.2 m
' steps below the water table into grid Fg3, and builds a report in a TX Text Control. The shared
' arrays CedimentoPostSismicoStratigrafia and CedimentoPostSismicoCalcolo carry the data: the
' Salva routines copy grids to arrays, the Load routines copy arrays back to grids. The
' liquefaction method picked in ComboBoxAutoreFS fills the safety-factor column of Fg3, which
' Calcolo reads step by step. Calcolo takes layer parameters from the array, so input is saved
' before it runs; export, zoom and clipboard commands act only while Pict_Esporta is shown.
Option Strict Off
Option Explicit On

Imports System.Math
Imports C1.Win.C1FlexGrid

Imports TXTextControl
Imports VectorDraw.Serialize
Imports C1.Util.Win

Friend Partial Class FRM_CEDIMENTIPOSTSISMICI
	Inherits System.Windows.Forms.UserControl
	

Const CLIP_CUT As Short = &H1s
Const CLIP_COPY As Short = &H2s
Const CLIP_PASTE As Short = &H3s
Const CLIP_CLEAR As Short = &H4s
Dim FullPage_Checked As Boolean

Dim BrY As Single

''' <summary>
''' Set to "pan" by GraficoPan and emptied by Zoom.
''' </summary>
Dim XTool As String
Dim Xsposta As Single

Dim Ysposta As Single

Dim VS As Single

''' <summary>
''' Serves as the DataMap of Fg2 column 1, so the cell stores the soil-type key (1, 2 or 3) and
''' shows its translated label. Load clears it before adding, since ListDictionary.Add throws on a
''' key that is already present.
''' </summary>
Dim list As New System.Collections.Specialized.ListDictionary

	
	'-----------------------------------------------------------------------------
	Private Sub ComboBoxAutoreFS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComboBoxAutoreFS.SelectedIndexChanged
		
        ' Copies column 2 of the chosen method's grtemp grid into Fg3 column 4, the safety-factor
        ' column, and numbers each row in column 0. Row 0 of the source is its header and is
        ' skipped, so source row i becomes step i here, and Calcolo later reads that same row as
        ' the factor of safety for step i. An index of -1 or above 10 matches no case and leaves
        ' Fg3 as it is.
        Dim Stile As New System.Windows.Forms.UserControl
        Dim colonna, Riga As Int16
        Select Case ComboBoxAutoreFS.SelectedIndex
            Case 0
                Stile = MdiForm1.FRM_SEMPL_SEED
                colonna = 3
                ' A source grid of 51 rows (header plus 50 steps) fills Fg3 rows 1 to 50.
                For Riga = 1 To MdiForm1.FRM_SEMPL_SEED.grtemp.Rows.Count - 1
                    Fg3(Riga, 0) = Riga
                    Fg3(Riga, 4) = MdiForm1.FRM_SEMPL_SEED.grtemp(Riga, 2)
                Next Riga

            Case 1
                Stile = MdiForm1.FRM_SEMPL_IWASAKI
                colonna = 4

                For Riga = 1 To MdiForm1.FRM_SEMPL_IWASAKI.grtemp.Rows.Count - 1
                    Fg3(Riga, 0) = Riga
                    Fg3(Riga, 4) = MdiForm1.FRM_SEMPL_IWASAKI.grtemp(Riga, 2)
                Next Riga

            Case 2
                Stile = MdiForm1.FRM_SEMPL_TOKI
                For Riga = 1 To MdiForm1.FRM_SEMPL_TOKI.grtemp.Rows.Count - 1
                    Fg3(Riga, 0) = Riga
                    Fg3(Riga, 4) = MdiForm1.FRM_SEMPL_TOKI.grtemp(Riga, 2)
                Next Riga
                colonna = 5
            Case 3
                Stile = MdiForm1.FRM_SEMPL_FINN
                For Riga = 1 To MdiForm1.FRM_SEMPL_FINN.grtemp.Rows.Count - 1
                    Fg3(Riga, 0) = Riga
                    Fg3(Riga, 4) = MdiForm1.FRM_SEMPL_FINN.grtemp(Riga, 2)
                Next Riga
                colonna = 6

            Case 4
                Stile = MdiForm1.FRM_SEMPL_CORTE
                For Riga = 1 To MdiForm1.FRM_SEMPL_CORTE.grtemp.Rows.Count - 1
                    Fg3(Riga, 0) = Riga
                    Fg3(Riga, 4) = MdiForm1.FRM_SEMPL_CORTE.grtemp(Riga, 2)
                Next Riga
                colonna = 7
            Case 5
                Stile = MdiForm1.FRM_SEMPL_ROBERTSON
                For Riga = 1 To MdiForm1.FRM_SEMPL_ROBERTSON.grtemp.Rows.Count - 1
                    Fg3(Riga, 0) = Riga
                    Fg3(Riga, 4) = MdiForm1.FRM_SEMPL_ROBERTSON.grtemp(Riga, 2)
                Next Riga
                colonna = 8
            Case 6
                Stile = MdiForm1.FRM_SEMPL_ANDRUSS
                For Riga = 1 To MdiForm1.FRM_SEMPL_ANDRUSS.grtemp.Rows.Count - 1
                    Fg3(Riga, 0) = Riga
                    Fg3(Riga, 4) = MdiForm1.FRM_SEMPL_ANDRUSS.grtemp(Riga, 2)
                Next Riga
                colonna = 9
            Case 7
                Stile = MdiForm1.FRM_SEMPL_EC8SPT
                For Riga = 1 To MdiForm1.FRM_SEMPL_EC8SPT.grtemp.Rows.Count - 1
                    Fg3(Riga, 0) = Riga
                    Fg3(Riga, 4) = MdiForm1.FRM_SEMPL_EC8SPT.grtemp(Riga, 2)
                Next Riga
                colonna = 10
            Case 8
                Stile = MdiForm1.FRM_SEMPL_EC8CPT
                For Riga = 1 To MdiForm1.FRM_SEMPL_EC8CPT.grtemp.Rows.Count - 1
                    Fg3(Riga, 0) = Riga
                    Fg3(Riga, 4) = MdiForm1.FRM_SEMPL_EC8CPT.grtemp(Riga, 2)
                Next Riga
                colonna = 11
            Case 9
                Stile = MdiForm1.FRM_SEMPL_EC8VS
                For Riga = 1 To MdiForm1.FRM_SEMPL_EC8VS.grtemp.Rows.Count - 1
                    Fg3(Riga, 0) = Riga
                    Fg3(Riga, 4) = MdiForm1.FRM_SEMPL_EC8VS.grtemp(Riga, 2)
                Next Riga
                colonna = 12
            Case 10
                Stile = MdiForm1.FRM_SEMPL_NTC2008
                For Riga = 1 To MdiForm1.FRM_SEMPL_NTC2008.grtemp.Rows.Count - 1
                    Fg3(Riga, 0) = Riga
                    Fg3(Riga, 4) = MdiForm1.FRM_SEMPL_NTC2008.grtemp(Riga, 2)
                Next Riga
                colonna = 13
        End Select
    End Sub
    ''' <summary>
    ''' Lays out the control, translates captions, fills the method list and prepares both grids and
    ''' their context menus.
    ''' </summary>
    Sub FRM_CEDIMENTIPOSTSISMICI_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' A failing step is skipped and the rest of the setup still runs.
        On Error Resume Next

        Pict_Esporta.Dock = DockStyle.Fill

        TableLayoutPanel1.Dock = DockStyle.Fill
        TXTextControl1.Dock = DockStyle.Fill


        Dim MyStyle As New RowStyle
        ' Every row is made absolute first so the heights set below are in pixels; row 2 is then
        ' switched to Percent so the grids take the space left over.
        For Each MyStyle In TableLayoutPanel1.RowStyles
            MyStyle.SizeType = SizeType.Absolute

        Next
        ' Heights follow the font plus padding, so a 13 px font gives a 23 px label.
        Label2_panel.Height = Label2_panel.Font.Height + 10
        ' The total box takes the height of its font too, or a font taller than the scaled box
        ' leaves it blank.
        LabelCedTot.Height = LabelCedTot.Font.Height + 6
        ' So do the buttons, which Mono draws blank below their font.
        PushButtonCalcola.Height = PushButtonCalcola.Font.Height + 10
        PushButtonReport.Height = PushButtonReport.Font.Height + 10

        ' Row 0 holds the title, row 1 the method list, row 2 the grids and row 3 Panel2 with the
        ' buttons.
        TableLayoutPanel1.RowStyles(0).Height = Label2_panel.Font.Height + 10
        TableLayoutPanel1.RowStyles(1).Height = ComboBoxAutoreFS.Height + 10
        TableLayoutPanel1.RowStyles(2).SizeType = SizeType.Percent

        TableLayoutPanel1.RowStyles(3).Height = Panel2.Height
        TableLayoutPanel1.Dock = DockStyle.Fill

        Fg2.Dock = DockStyle.Fill
        Fg3.Dock = DockStyle.Fill

        '*********TRADUZIONE***************
        Label12.Text = LR(492, "Cedimento post sismico")


        Imageversione.Visible = False
        LabelVersione.Visible = False
        ' The item order must match the Case numbers in ComboBoxAutoreFS_SelectedIndexChanged,
        ' from 0 for Seed-Idriss to 10 for NTC.
        With ComboBoxAutoreFS
            .Items.Clear()
            .Items.Add("Seed-Idriss")
            .Items.Add("Iwasaki-Alii")
            .Items.Add("Tokimatsu-Yoshimi")
            .Items.Add("Finn")
            .Items.Add("Cortè")
            .Items.Add("Robertson-Wride-Idriss Boulanger")
            .Items.Add("Andrus-Stokoe")
            .Items.Add("EC8-SPT")
            .Items.Add("EC8-CPT")
            .Items.Add("EC8-VS")
            .Items.Add("NTC")
            ' Setting the index to a new value raises SelectedIndexChanged, which copies that
            ' method's safety factors into Fg3 straight away.
            .SelectedIndex = CedimentiPostSismiciAutoreFS
        End With

        Label2_panel.Text = LR(492, "Cedimenti post sismici")
        'COMANDI**************************
        PushButtonControllaDati.Text = LR(142, "Controllo dati")
        PushButtonCalcola.Text = LR(143, "Calcola")
        PushButtonReport.Text = LR(145, "Report")
        'GRIGLIA***************************
        Call Flex_HeaderGriglia(Fg2, TextAlignEnum.CenterTop, 80)
        Call Flex_Body(Fg2, TextAlignEnum.RightTop)
        Fg2(0, 0) = LR(284, "Strato")
        Fg2(0, 1) = LR(493, "Comportamento geotecnico")
        Fg2(0, 2) = LR(376, "Indice Plasticità") & vbCrLf & "[%]"
        Fg2(0, 3) = LR(480, "Indice Vuoti") & vbCrLf & "[%]"
        Fg2(0, 4) = LR(481, "Indice compressione")
        Fg2(0, 5) = LR(482, "Modulo taglio") & vbCrLf & "[kN/m²]"
        Fg2(0, 6) = LR(399, "Grado consolidazione medio")
        Fg2(0, 7) = LR(496, "Coesione non drenata") & vbCrLf & "[kN/m²]"
        ' Key 1 is cohesionless, 2 cohesive and 3 mixed; Calcolo turns 1 and 3 into engine code 0
        ' and 2 into code 1.
        Dim stg, stc, stg_c As String

        stg = LR(494, "Incoerente")
        stc = LR(495, "Coesivo")
        stg_c = stg & "-" & stc
        list.Clear()
        list.Add(1, stg)
        list.Add(2, stc)
        list.Add(3, stg_c)
        Fg2.Cols(1).DataMap = list
        Call Flex_HeaderGriglia(Fg3, TextAlignEnum.CenterTop, 80)
        Call Flex_Body(Fg3, TextAlignEnum.RightTop)
        ' Fg3 columns: step number, depth, total stress, effective stress, factor of safety,
        ' vertical strain, settlement in mm and pore pressure increase.
        Fg3(0, 0) = VERIFICA_RES
        Fg3(0, 1) = PROFONDITA_RES
        Fg3(0, 2) = PRESSIONELITOSTATICATOTALE_RES
        Fg3(0, 3) = PRESSIONEVERTICALEEFFETTIVA_RES
        Fg3(0, 4) = FATTORESICUREZZA_RES
        Fg3(0, 5) = LR(485, "Deformazione verticale")
        Fg3(0, 6) = LR(486, "Cedimento") & vbCrLf & "[mm]"
        Fg3(0, 7) = LR(487, "Incremento pressione neutra") & vbCrLf & "[kN/m²]"

        '******************MENU CONTESTUALE***************

        Fg2.ContextMenuStrip = CreateContextMenu(Tipomenu.Assegnatutti, New System.EventHandler(AddressOf CommandBars2_Execute))
        TXTextControl1.ContextMenuStrip = CreateContextMenu(Tipomenu.TextControl, New System.EventHandler(AddressOf CommandBars2_Execute))


    End Sub
    ''' <summary>
    ''' Input is saved before output, mirroring LoadDati.
    ''' </summary>
    Public Sub SalvaDati()
        Call SalvaDatiIN()
        Call SalvaDatiOUT()
    End Sub
    Public Sub SalvaDatiIN()

        ReDim Preserve CedimentoPostSismicoStratigrafia(NstratiGenerale)
        On Error Resume Next
        Dim I As Int16
        For I = 1 To NstratiGenerale

            ' The DataMap leaves the key in the cell, so TipoTerreno receives 1, 2 or 3 rather
            ' than the label.
            CedimentoPostSismicoStratigrafia(I).TipoTerreno = ValR(Fg2(I, 1))
            CedimentoPostSismicoStratigrafia(I).IndiceDiPlasticità = ValR(Fg2(I, 2))
            ' Stored as a fraction, so 45 in the grid becomes 0.45, as Calcolo hands it to the
            ' engine. LoadDatiIN multiplies by 100 again.
            CedimentoPostSismicoStratigrafia(I).IndiceVuoti = ValR(Fg2(I, 3)) / 100
            CedimentoPostSismicoStratigrafia(I).IndiceCompressione = ValR(Fg2(I, 4))
            CedimentoPostSismicoStratigrafia(I).ModuloDiTaglio = ValR(Fg2(I, 5))
            CedimentoPostSismicoStratigrafia(I).GradoSovraconsolidazione = ValR(Fg2(I, 6))
            CedimentoPostSismicoStratigrafia(I).Cu = ValR(Fg2(I, 7))

        Next I
    End Sub
    ''' <summary>
    ''' Stores the computed steps, taken as the rows before the first one whose total stress is
    ''' zero. With steps in rows 1 to 40 and row 41 empty, R is 40 and the array gets elements 1 to
    ''' 40. If no row has zero stress, R keeps its initial 0 and no step is stored.
    ''' </summary>
    Public Sub SalvaDatiOUT()
        Dim I As Int16
        Dim R As Int16
        For I = 1 To Fg3.Rows.Count - 1
            If Val(Fg3(I, 2)) = 0 Then
                R = I - 1
                Exit For
            End If
        Next
        ReDim CedimentoPostSismicoCalcolo(R)
        For I = 1 To UBound(CedimentoPostSismicoCalcolo)

            With CedimentoPostSismicoCalcolo(I)
                .ProfonditaMediaStrato = ValR(Fg3(I, 1))
                .TensioneTotale = ValR(Fg3(I, 2))
                .TensioneEffettiva = ValR(Fg3(I, 3))

                .FsLiquefazione = ValR(Fg3(I, 4))
                .DeformazioneVerticale = ValR(Fg3(I, 5))
                .CedimetoStrato = ValR(Fg3(I, 6))
                .IncrementoDiPressione_DU = ValR(Fg3(I, 7))

            End With
        Next

        ' The total is kept in cm, as shown in the label.
        CedimentiPostSismiciWtot = ValR(LabelCedTot.Text)

    End Sub

    ''' <summary>
    ''' Input first, then results, the same order as SalvaDati.
    ''' </summary>
    Public Sub LoadDati()
        Call LoadDatiIN()
        Call LoadDatiOut()
    End Sub
    ''' <summary>
    ''' Fills Fg2 from the stored layers starting at index 1; nothing is loaded when the array is
    ''' absent, and an error stops the loop, leaving later rows as they were.
    ''' </summary>
    Public Sub LoadDatiIN()
        Dim intA As Single
        On Error GoTo errore

        intA = 0
        If CedimentoPostSismicoStratigrafia Is Nothing Then Exit Sub
        For j = 1 To UBound(CedimentoPostSismicoStratigrafia)
            With CedimentoPostSismicoStratigrafia(j)
                Fg2(j, 0) = .DescrizioneStrato
                ' CInt makes the stored value match the integer keys of the DataMap, so the cell
                ' shows the label.
                Fg2.SetData(j, 1, CInt(.TipoTerreno))
                Fg2(j, 2) = Format(.IndiceDiPlasticità, "0.00")
                ' Turns the stored fraction back into the percentage the grid shows, 0.45 becoming
                ' 45.
                Fg2(j, 3) = .IndiceVuoti * 100
                Fg2(j, 4) = Format(.IndiceCompressione, "0.00")
                Fg2(j, 5) = .ModuloDiTaglio
                Fg2(j, 6) = .GradoSovraconsolidazione
                Fg2(j, 7) = .Cu


            End With
        Next

errore:
    End Sub

    ''' <summary>
    ''' Rewrites the saved steps into Fg3 columns 1 to 7 and restores the total; column 0 and the
    ''' safety factors kept in column 4 come back from the array too.
    ''' </summary>
    Public Sub LoadDatiOut()
        Dim intA As Single
        On Error GoTo errore
        If CedimentoPostSismicoCalcolo Is Nothing Then Exit Sub
        intA = 0
        For j = 1 To UBound(CedimentoPostSismicoCalcolo)
            With CedimentoPostSismicoCalcolo(j)

                Fg3(j, 1) = Format(.ProfonditaMediaStrato, "0.00")
                Fg3(j, 2) = Format(.TensioneTotale, "0.00")
                Fg3(j, 3) = Format(.TensioneEffettiva, "0.00")
                Fg3(j, 4) = Format(.FsLiquefazione, "0.00")
                Fg3(j, 5) = VB6_Format(.DeformazioneVerticale, "scientific")
                Fg3(j, 6) = Round(.CedimetoStrato, 4)
                Fg3(j, 7) = Round(.IncrementoDiPressione_DU, 2)
            End With
        Next

        ' Total and captions are shown only when the saved total is positive.
        LabelCedTot.Text = CedimentiPostSismiciWtot
        LabelCedTot.Visible = CedimentiPostSismiciWtot > 0
        Label1.Visible = CedimentiPostSismiciWtot > 0
        Label12.Visible = CedimentiPostSismiciWtot > 0


errore:
    End Sub
    Private Sub FRM_CEDIMENTIPOSTSISMICI_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
    End Sub

    ''' <summary>
    ''' SalvaDatiIN runs first because Calcolo reads layer parameters from
    ''' CedimentoPostSismicoStratigrafia, not from Fg2.
    ''' </summary>
    Private Sub PushButtonCalcola_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonCalcola.Click
        LabelCedTot.Visible = False
        Call SalvaDatiIN()
        Imageversione.Visible = False
        LabelVersione.Visible = False
        'Chiama la funzione di verifica

        Dim Stile As String
        Stile = ""
        Call Calcolo()
    End Sub
#Region "Calcolo"
    ''' <summary>
    ''' Steps down from the water table in 0.2 m increments to the bottom of the last layer, going
    ''' no deeper than 20 m. For each step it finds the layer, gets total and effective stress, and
    ''' passes those with the layer parameters and the factor of safety in Fg3 column 4 to the
    ''' settlement engine, then adds up the settlement.
    ''' </summary>
    Sub Calcolo()

        Dim Accmax, Rd, rr As Single

        Dim sigmastart(), u0start(), DeltaH() As Single 'Sigmav0
        Dim FS_liq As Single
        Dim intA As Single

        Dim Codedf As Int16 'Codice Comportamento Geotecnico

        '=======================
        Dim Totale_deformazione As Object = 0
        Dim RES As Object = 0
        Dim DeformazioneParziale As Single
        Dim DU As Single

        Dim IndiceStrato As Int16
        Dim RD_IND As Single 'RD indipendente




        ' Water table at 2 m and last layer ending at 12 m gives (12 - 2) / 0.2 = 50 steps; a
        ' bottom at 30 m is capped to (20 - 2) / 0.2 = 90. A water table at or below the limit
        ' gives no steps and a zero total.
        If Strato(NstratiGenerale).Qf <= 20 Then
            Rtot = (Strato(NstratiGenerale).Qf - Profonditafaldagenerale) / 0.2
        ElseIf Strato(NstratiGenerale).Qf > 20 Then
            Rtot = (20 - Profonditafaldagenerale) / 0.2
        End If

        ' Per-layer thickness, unit weight and saturated unit weight, indexed 1 to N as CalcPress
        ' expects.
        ReDim sigmastart(NstratiGenerale), u0start(NstratiGenerale), DeltaH(NstratiGenerale)
        On Error GoTo errore
        For i = 1 To NstratiGenerale
            DeltaH(i) = Strato(i).Qf - Strato(i).Qi
            sigmastart(i) = Strato(i).Gamma
            u0start(i) = Strato(i).Gammasaturo
        Next

        ' Scales by 9.81, taking the stored peak acceleration as a fraction of g.
        Accmax = Accelerazionemax * 9.81

        ' Passed to the engine as the step height, the same 0.2 m used for the depths.
        Rd = 0.2 'interval(0.2)
        intA = 0
        For i = 1 To Rtot

            ' Water table at 2 m and i = 3 gives a depth of 2.6 m.
            Profonditastrato = Profonditafaldagenerale + i * 0.2
            Fg3(i, 0) = i
            Fg3(i, 1) = VB6_Format(Profonditastrato, "0.00")

            IndiceStrato = FindStrato(Profonditastrato)
            ' The depth is read back from the formatted cell, so stresses are computed at the
            ' depth rounded to two decimals.
            rr = ValR(Fg3(i, 1))

            ' The two stresses written to columns 2 and 3 come from this call at depth rr.
            Call GSPressure.CalcPress(DatiGenerali_FondazionePoisson, DeltaH, sigmastart, u0start, NstratiGenerale, rr, 0, Profonditafaldagenerale, Pressionetotale, Pressioneeffettiva, 0)
            Fg3(i, 2) = VB6_Format(Pressionetotale, "0.000")
            Fg3(i, 3) = VB6_Format(Pressioneeffettiva, "0.000")

            With CedimentoPostSismicoStratigrafia(IndiceStrato)
                ' An empty safety-factor cell gives 0.
                FS_liq = ValR(Fg3(i, 4))
                RD_IND = .IndiceVuoti
                ' A type outside 1 to 3 leaves Codedf as set by the previous step, or 0 on the
                ' first.
                Select Case .TipoTerreno
                    Case 1
                        Codedf = 0
                    Case 2
                        Codedf = 1
                    Case 3
                        Codedf = 0
                End Select
                ' Returns the vertical strain, the step settlement RES in mm and the pore pressure
                ' increase DU.
                Call GSSeismicSettlement.CalcoloDeformazionePostSismica(Codedf, Rd, RD_IND, .ModuloDiTaglio, Accmax, .IndiceCompressione, FS_liq, Profonditastrato, Strato(IndiceStrato).Gammasaturo, .IndiceDiPlasticità, .GradoSovraconsolidazione, 1, Pressioneeffettiva, DeformazioneParziale, Totale_deformazione, RES, DU)

            End With

            Fg3(i, 5) = VB6_Format(Totale_deformazione, "scientific")
            Fg3(i, 6) = Round(RES, 4)
            Fg3(i, 7) = Round(DU, 4)
            ' Fifty steps of 0.4 mm sum to 20 mm, shown as 2 cm.
            intA = intA + RES
        Next
        LabelCedTot.Visible = intA > 0
        Label1.Visible = intA > 0
        Label12.Visible = intA > 0
        ' The steps are in mm, the total in cm.
        LabelCedTot.Text = Round(intA / 10, 3)
' An error jumps here, so rows already computed stay but the total label is not updated.
errore:

    End Sub
#End Region


    Private Sub PushButtonControllaDati_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonControllaDati.Click
        'OBSOLETO
    End Sub


#Region "Menu Report"
    Public Sub TextControlSalva()
        TXTextControl1.Print("")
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
    End Sub
#End Region

    ''' <summary>
    ''' Shows the report panel over the whole control, then fills it with the optional theory
    ''' document, the input table, the total settlement and the results table.
    ''' </summary>
    Private Sub PushButtonReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonReport.Click
        Dim FileName, Stringa As String

        Dim ret As Short


        ' DoEvents lets the panel paint before the slower table export.
        Pict_Esporta.Visible = True
        Pict_Esporta.SetBounds(0, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height)
        OpenWindowsOut = True
        Application.DoEvents()
        TXTextControl1.Text = ""

        ' The theory file is picked by the current Language value and is appended only when it
        ' exists and the print option asks for theory.
        FileName = My.Application.Info.DirectoryPath & "\Report\Post-seismic-Settlement_" & Language & ".doc"
        TeoriaInclusa = False
        If FileExists(FileName) And ReportOpzioniStampaTeoriaIncludi = 1 Then
            If FileExists(FileName) Then
                TXTextControl1.Append(FileName, StreamType.WordprocessingML, AppendSettings.ShowImporterDialog)
                TeoriaInclusa = True
            End If
        End If

        ret = Flex_Table_TextControl(Fg2, TXTextControl1, ColoreIntestazione1, ReportOpzioniStampaTabelleBordi)


        Application.DoEvents()
        Call StampaF(TXTextControl1, vbCrLf)

        ' The total line is skipped when no settlement was computed.
        If ValR(LabelCedTot.Text) > 0 Then
            Stringa = LR(492, "Cedimento post sismico") & vbTab & LabelCedTot.Text & " cm" & vbCrLf
            Call StampaF(TXTextControl1, (Stringa & vbCrLf))
        End If

        ret = Flex_Table_TextControl(Fg3, TXTextControl1, ColoreIntestazione1, ReportOpzioniStampaTabelleBordi)
        Application.DoEvents()

    End Sub

    'Inserita subroutine Esporta 30/03/10
    Public Sub Esporta()

        ' Does nothing unless the report panel is open.
        If Pict_Esporta.Visible = True Then TextControlSalva()

    End Sub


    Public Sub GraficoPan()
        XTool = "pan"
    End Sub
    Public Sub Pan()
        GraficoPan()
    End Sub
    Public Sub Zoom(ByRef c As String)

        XTool = ""
        ' Leaves pan mode first, then zooms the report only when it is shown.
        If Pict_Esporta.Visible = True Then TextControlZoom(c, TXTextControl1)
    End Sub
    ''' <summary>
    ''' Reverses PushButtonReport: hides the panel and clears OpenWindowsOut.
    ''' </summary>
    Public Sub Chiudi()

        OpenWindowsOut = False
        Pict_Esporta.Visible = False

    End Sub
    ''' <summary>
    ''' Dispatches on the late-bound Tag of the clicked menu item. Clipboard and print commands go
    ''' through wrappers that check the report panel, while the formatting commands act on
    ''' TXTextControl1 directly.
    ''' </summary>
    Public Sub CommandBars2_Execute(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Select Case sender.tag
            Case Command.Stampa
                Stampa()
            Case Command.AssegnaTutti

                Call Flex_AssegnaTutti(Fg2)

            Case Command.taglia
                Taglia()
            Case Command.Copia
                Copia()
            Case Command.incolla
                Incolla()
            Case Command.bold
                TXTextControl1.Selection.Bold = Not TXTextControl1.Selection.Bold
            Case Command.Corsivo
                TXTextControl1.Selection.Italic = Not TXTextControl1.Selection.Italic
            Case Command.AllineaSinistra
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Left
            Case Command.AlliaenaCentro
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right
            Case Command.AllineaDestra
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Center
            Case Command.Chiudi
                Chiudi()

        End Select
    End Sub
    'stampa il testo selezionato nella finestra diimmissione 10/01/2006
    Public Sub Stampa()
        ' The clipboard wrappers below follow the same rule: they work only while the report panel
        ' is visible.
        If Pict_Esporta.Visible = True Then TextControlPrint()

    End Sub
    Public Sub Copia()
        If Pict_Esporta.Visible = True Then TextControlCopy()
    End Sub
    Public Sub Taglia()
        If Pict_Esporta.Visible = True Then TextControlCut()
    End Sub
    Public Sub Incolla()
        If Pict_Esporta.Visible = True Then TextControlPaste()
    End Sub

    Private Sub TXTextControl1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles TXTextControl1.MouseUp

    End Sub

    ''' <summary>
    ''' Column 1 edits through the combo built from its DataMap; DropDownList allows only the three
    ''' labels, and IntegralHeight off keeps the list at the fixed 120 px.
    ''' </summary>
    Private Sub Fg2_SetupEditor(sender As Object, e As RowColEventArgs) Handles Fg2.SetupEditor
        If e.Col = 1 Then
            Dim cmbCbo As System.Windows.Forms.ComboBox = CType(Fg2.Editor, System.Windows.Forms.ComboBox)
            cmbCbo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            cmbCbo.IntegralHeight = False
            cmbCbo.DropDownHeight = 120
        End If

    End Sub

    ''' <summary>
    ''' Sizes Fg2 to one row per layer plus the header and writes each layer's label into column 0,
    ''' so layer 2 described as Sand reads "(2) - Sand". Nothing changes when there are no layers.
    ''' </summary>
    Public Sub SincronizzaFlexStrati()

        Dim intriga As Int16
        Dim intriga_str As String = String.Empty
        Dim Tstringa As String = String.Empty
        If NstratiGenerale = 0 Then Exit Sub

        intriga = NstratiGenerale + 1
        Fg2.Rows.Count = intriga

        For I = 1 To UBound(Liquiter.Strato)
            Tstringa = "(" & I & ") - " & Strato(I).Descrizione
            Fg2.SetData(I, 0, Tstringa)
        Next


    End Sub
End Class
