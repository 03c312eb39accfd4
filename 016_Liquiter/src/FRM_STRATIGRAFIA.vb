' A user control for entering, storing and displaying a soil stratigraphy, with one grid row per
' layer. Rows are copied into the shared Strato array by SalvaDati and written back by LoadDati,
' with NstratiGenerale holding the layer count. The same control has three views stacked on top of
' each other: the layer grid, a VectorDraw graph built from Strato, and a TX Text Control report.
' Print, copy, cut, paste and zoom commands check which view is visible and act on that one; the
' graph and report buttons save the grid first and then build their view.
Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid
Imports VectorDraw.Professional.MemoryManagement
Imports VectorDraw.Actions
Imports VectorDraw.Professional.ActionUtilities
Imports VectorDraw.Geometry
Imports TXTextControl

Friend Class FRM_STRATIGRAFIA
	Inherits System.Windows.Forms.UserControl
    ''' <summary>
    ''' Drawing helper bound to the VD control by Grafico; the zoom, copy, print, export and rotate
    ''' commands use it once the graph has been built.
    ''' </summary>
    Private canvasVD As New Class_VD

    Public Sub FRM_STRATIGRAFIA_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim ComboArray() As String = New String(13) {}
        Dim Combo As String = ""

        ' All the views fill the same area, so the one that shows is decided by Visible and
        ' z-order; sending Pict_Graph to the back leaves the grid on top at start.
        gr1.Dock = DockStyle.Fill
		Pict_Esporta.Dock = DockStyle.Fill
		Pict_Graph.Dock = DockStyle.Fill
		TXTextControl1.Dock = DockStyle.Fill
		VD.Dock = DockStyle.Fill

		Pict_Graph.SendToBack()
        ' Every row gets a fixed height, then row 2 is switched to Percent so that the grid row
        ' takes whatever height the fixed rows leave over.
        For Each RowStyle As RowStyle In TableLayoutPanel1.RowStyles
            RowStyle.SizeType = SizeType.Absolute
        Next
        LabelParametri_panel.Height = LabelParametri_panel.Font.Height + 10
        TableLayoutPanel1.RowStyles(0).Height = LabelParametri_panel.Font.Height + 10
        TableLayoutPanel1.RowStyles(1).Height = TextBox_Descrizione.Height + 25
        TableLayoutPanel1.RowStyles(2).SizeType = SizeType.Percent
        TableLayoutPanel1.RowStyles(3).Height = GroupBoxGrafico.Height + 25
        TableLayoutPanel1.Dock = DockStyle.Fill

        Flex_HeaderGriglia(gr1, C1.Win.C1FlexGrid.TextAlignEnum.CenterTop, 80)
		Flex_Body(gr1, C1.Win.C1FlexGrid.TextAlignEnum.RightTop)
		gr1.Rows(0).Height = 80
		Label1.Text = Lr(140, "Importa stratigrafia")
		PushButtonGrafico.Text = Lr(144, "Grafico")
		PushButtonReport.Text = Lr(145, "Report")
		GroupBoxGrafico.Text = PushButtonGrafico.Text
		CheckBoxNspt.Text = Lr(352, "Nspt")
		CheckBoxQc.Text = Lr(353, "Qc")
		CheckBoxVs.Text = Lr(354, "Vs")
		'Parametri geotecnici...
		LabelParametri_panel.Text = Lr(282, "PARAMETRI GEOTECNICI")
        LabeldDescrizione.Text = Lr(283, "Descrizione")

        LabelParametri_panel.Width = Me.Width

        gr1.ExtendLastCol = True

        ' Index 0 is left empty so that soil type n sits at ComboArray(n), giving the 1 to 13 used
        ' by the loop below.
        ComboArray(1) = Lr(296, "Sabbia pulita")
        ComboArray(2) = Lr(297, "Sabbia limosa")
        ComboArray(3) = Lr(298, "Sabbia argillosa")
        ComboArray(4) = Lr(299, "Sabbia limoso-argillosa")
        ComboArray(5) = Lr(300, "Sabbia ghiaiosa")
        ComboArray(6) = Lr(301, "Ghiaia sabbiosa")
        ComboArray(7) = Lr(302, "Ghiaia")
        ComboArray(8) = Lr(303, "Limo")
        ComboArray(9) = Lr(304, "Limo sabbioso")
        ComboArray(10) = Lr(305, "Limo argilloso")
        ComboArray(11) = Lr(306, "Limo sabbioso-argilloso")
        ComboArray(12) = Lr(307, "Argilla")
        ComboArray(13) = Lr(308, "Terreni organici")
        'inserisco tutte le descrizioni dei macroelementi
        gr1.Cols(1).ComboList = ComboArray(1) & "|" & ComboArray(2) & "|" & ComboArray(3) & "|" & ComboArray(4) & "|" & ComboArray(5) & "|" & ComboArray(6) & "|" & ComboArray(7) & "|" & ComboArray(8) & "|" & ComboArray(9) & "|" & ComboArray(10) & "|" & ComboArray(11) & "|" & ComboArray(12) & "|" & ComboArray(13)
        For i = 1 To 13
            Combo = Combo & "#" & i & ";" & ComboArray(i) & "|"
        Next i
        gr1(0, 0) = Lr(284, "Strato") & vbCrLf & "Nr"
        gr1(0, 1) = "DB"
        gr1(0, 2) = Lr(283, "Descrizione")
        gr1(0, 3) = Lr(285, "Quota iniziale") & vbCrLf & "(m)"
        gr1(0, 4) = Lr(286, "Quota finale") & vbCrLf & "(m)"
        gr1(0, 5) = Lr(287, "Peso unità volume") & vbCrLf & "(KN/mc)"
        gr1(0, 6) = Lr(288, "Peso unità volume saturo") & vbCrLf & "(KN/mc)"
        gr1(0, 7) = Lr(289, "Numero colpi medio") & vbCrLf & "(Nspt)"
        gr1(0, 8) = Lr(290, "D50 granuli") & vbCrLf & "(mm)"
        gr1(0, 9) = Lr(291, "Resistenza qc") & vbCrLf & "(KPa)"
        gr1(0, 10) = Lr(292, "Resistenza attrito laterale fs") & vbCrLf & "(KPa)"
        gr1(0, 11) = Lr(293, "Velocità onde di taglio Vs") & vbCrLf & "(m/s)"
        gr1(0, 12) = Lr(294, "Colore")
        gr1(0, 13) = Lr(295, "Retino")
        gr1(0, 14) = "Texture Path"
        ' In C1FlexGrid a ComboList of "..." shows an ellipsis button, so clicking colour and
        ' hatch cells raises gr1_CellButtonClick and does not open a text editor.
        gr1.Cols(12).ComboList = "..."
        gr1.Cols(13).ComboList = "..."
        ' Each context menu sends its item's Tag to CommandBars2_Execute, so grid, graph and
        ' report all share one command handler.
        gr1.ContextMenuStrip = mODULE_Resources.CreateContextMenu(mODULE_Resources.Tipomenu.Griglia, AddressOf CommandBars2_Execute)
        VD.ContextMenuStrip = mODULE_Resources.CreateContextMenu(mODULE_Resources.Tipomenu.Vdraw, AddressOf CommandBars2_Execute)
        TXTextControl1.ContextMenuStrip = mODULE_Resources.CreateContextMenu(mODULE_Resources.Tipomenu.TextControl, AddressOf CommandBars2_Execute)
    End Sub

    ''' <summary>
    ''' Fills the rest of column Col with the last value above it. The first row whose text has one
    ''' character or fewer sets the start, the value of the row above it is copied, and the copy
    ''' goes down to NstratiGenerale. Example: rows 1 to 3 filled, row 4 blank, NstratiGenerale 6,
    ''' so rows 4 to 6 get the value of row 3. If no such row is found, inizio stays 0 and nothing
    ''' is written. Run by Shift+R in gr1_KeyDown.
    ''' </summary>
    Public Sub AssegnaTutti(ByRef Col As Integer)
        Dim ParametroPrecedente As String = String.Empty
        Dim ParametroDaAssegnare As String = String.Empty
        Dim fine As Short
        Dim inizio As Short
        Dim ncella As Short
        Dim i As Short
        On Error Resume Next
        fine = (gr1.Rows.Count - 1)
        For ncella = 1 To fine Step 1
            If Len(gr1(ncella, Col)) > 1 Then
            Else
                ParametroPrecedente = gr1(ncella - 1, Col)
                inizio = ncella
                Exit For
            End If
        Next ncella
        If (inizio > 0) Then
            For i = inizio To NstratiGenerale Step 1
                gr1(i, Col) = ParametroPrecedente
            Next
        End If
    End Sub
    ''' <summary>
    ''' Clears every data cell from row 1 and column 1 onward, leaving column 0 numbers and the
    ''' header row in place. Colour and texture styles are reset separately, because SetData only
    ''' clears cell values.
    ''' </summary>
    Public Sub Nuovo()
        Dim CellRange As C1.Win.C1FlexGrid.CellRange = New C1.Win.C1FlexGrid.CellRange()
        'pongo a blank tutta la tabella
        CellRange = gr1.GetCellRange(1, 1, gr1.Rows.Count - 1, gr1.Cols.Count - 1)
        gr1.SetData(CellRange, "")
        TextBox_Descrizione.Text = ""
        For i = 1 To (gr1.Rows.Count - 1)
            CellRange = gr1.GetCellRange(i, 12, i, 12)
            CellRange.StyleNew.BackColor = Color.White
            CellRange = gr1.GetCellRange(i, 13, i, 13)
            CellRange.StyleNew.BackgroundImage = Nothing
        Next i
    End Sub
    ''' <summary>
    ''' The layer count is the number of rows before the first row whose final depth (column 4)
    ''' reads as 0. Example: rows 1 to 5 have a final depth and row 6 is blank, so the count is 5.
    ''' If every row has a depth, NstratiGenerale keeps its earlier value. An empty grid returns 0
    ''' and leaves the global alone.
    ''' </summary>
    Public Function FindStratiIns() As Short
        Dim Ncelle As Short
        Dim i As Short
        If gr1.Rows.Count <= 0 Then Exit Function
        Ncelle = gr1.Rows.Count - 1
        For i = 1 To Ncelle Step 1
            If ValR(gr1(i, 4)) = 0 Then
                NstratiGenerale = i - 1
                Exit For
            End If
        Next i

        FindStratiIns = NstratiGenerale
    End Function

		''' <summary>
		''' Copies the grid into the global Strato array, one element per layer up to
		''' NstratiGenerale. The graph and the report read that array, so this must run before
		''' Grafico. It also saves the description and the three graph checkbox states.
		''' </summary>
		Public Sub SalvaDati()
			Dim i As Short
			Dim ff As String
		NstratiGenerale = FindStratiIns()
		StratigrafiaDescrizione = Trim(TextBox_Descrizione.Text)
			With gr1


			NstratiGenerale = Me.FindStratiIns
			' Preserve keeps the elements that exist already; the loop below overwrites indexes 1
			' to NstratiGenerale, and index 0 is never filled here.
			ReDim Preserve Strato(NstratiGenerale)

			For i = 1 To NstratiGenerale
				Strato(i).DescrizioneInt = Trim(gr1(i, 1))
				Strato(i).Descrizione = Trim(gr1(i, 2))
				Strato(i).Qi = ValR(gr1(i, 3))
				Strato(i).Qf = ValR(gr1(i, 4))

				Strato(i).Gamma = ValR(gr1(i, 5))
				Strato(i).Gammasaturo = ValR(gr1(i, 6))
				Strato(i).Numerocolpi = ValR(gr1(i, 7))
				Strato(i).D50 = ValR(gr1(i, 8))

				Strato(i).ResistenzaQc = ValR(gr1(i, 9))
				Strato(i).AttritoLaterale = ValR(gr1(i, 10))
				Strato(i).VelocitaVs = ValR(gr1(i, 11))


				ff = Trim(gr1(i, 14))
				' A texture path is stored only if the file still exists; otherwise the layer gets
				' an empty path, so LoadDati will not try to load it.
				If FileExists(ff) <> 0 Then
					Strato(i).PathTexture = gr1(i, 14)
				Else
					Strato(i).PathTexture = ""
				End If


				' The colour is stored as a signed ARGB Integer. LoadDati turns it back into a
				' Color.
				Strato(i).Colore = Flex_Get_Colore(gr1, i, 12).ToArgb

			Next i
		End With
		NumeraPrimaColonna()
			Stratigrafia_VistaQc = CheckBoxQc.CheckState
			Stratigrafia_VistaNSPT = CheckBoxNspt.CheckState
			Stratigrafia_VistaVS = CheckBoxVs.CheckState
	End Sub
	Public Sub NumeraPrimaColonna()
		Dim i As Short

		For i = 1 To NstratiGenerale
			gr1(i, 0) = i
		Next i

	End Sub
	''' <summary>
	''' Reverse of SalvaDati: clears the grid, then writes NstratiGenerale layers from Strato back
	''' into the cells, the texture images and the colour styles.
	''' </summary>
	Public Sub LoadDati()
		Dim i As Short
		TextBox_Descrizione.Text = Trim(StratigrafiaDescrizione)

        Dim CellRange As C1.Win.C1FlexGrid.CellRange = New C1.Win.C1FlexGrid.CellRange

        Call Flex_CancellaTutto(gr1)
        For i = 1 To NstratiGenerale
            gr1(i, 0) = i
            gr1(i, 1) = Strato(i).DescrizioneInt
            gr1(i, 2) = Strato(i).Descrizione
            gr1(i, 3) = Strato(i).Qi
            gr1(i, 4) = Strato(i).Qf
            gr1(i, 5) = Strato(i).Gamma
            gr1(i, 6) = Strato(i).Gammasaturo
            gr1(i, 7) = Strato(i).Numerocolpi
            gr1(i, 8) = Strato(i).D50

            gr1(i, 9) = Strato(i).ResistenzaQc
            gr1(i, 10) = Strato(i).AttritoLaterale
            gr1(i, 11) = Strato(i).VelocitaVs

            If FileExists(Strato(i).PathTexture) <> 0 Then
                ' The image is copied into a new Bitmap so that the cell keeps its own copy after
                ' the image read from the file is disposed at End Using.
                Using img As System.Drawing.Image = System.Drawing.Image.FromFile(Strato(i).PathTexture)
                    gr1.SetCellImage(i, 13, New Bitmap(img))
                End Using
                gr1(i, 14) = Strato(i).PathTexture
            End If

            ' A stored colour of 0 is treated as no colour, and the cell keeps its default style.
            ' ORing with &HFF000000 sets the alpha to 255, so the colour shown is always opaque.
            If Val(Strato(i).Colore) <> 0 Then
                Call Flex_AssegnaColore(gr1, i, 12, Color.FromArgb(Strato(i).Colore Or &HFF000000))
            End If

		Next i

		CheckBoxNspt.CheckState = Stratigrafia_VistaNSPT
		CheckBoxQc.CheckState = Stratigrafia_VistaQc
		CheckBoxVs.CheckState = Stratigrafia_VistaVS

	End Sub
	''' <summary>
	''' Splits the Integer into four bytes with BitConverter. On a little-endian machine byte 3 is
	''' the highest, so &amp;H80FF0000 gives A=&amp;H80, R=&amp;HFF, G=0, B=0.
	''' </summary>
	Function IntegerToColor(ByRef RGB As Integer) As System.Drawing.Color

			Dim bytes() As Byte = System.BitConverter.GetBytes(RGB)
			Dim A As Byte = bytes(3)
			Dim R As Byte = bytes(2)
			Dim G As Byte = bytes(1)
			Dim B As Byte = bytes(0)

			Return System.Drawing.Color.FromArgb(A, R, G, B)
	End Function

	Public Sub Cancella()

		Call Flex_Copia_Incolla_Seleziona(gr1, OPERAZIONEFLEX.flxCANCELLATUTTO, True)
	End Sub

	''' <summary>
	''' A cancelled dialog exports nothing; any error goes to ErrHand, which shows it unless its
	''' number is 2.
	''' </summary>
	Public Sub Esporta()
		On Error GoTo ErrHand
		Dim dlg As New SaveFileDialog
		dlg.Filter = "File txt (*.txt)|*.txt"
		dlg.Title = "Save As"

        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
		call Flex_salvaE(gr1, dlg.FileName)
				Exit Sub
ErrHand:

		Select Case Err.Number
			Case 2


			Case Else
				MsgBox(Err.Description, MsgBoxStyle.Exclamation)
		End Select
	End Sub
	''' <summary>
	''' Throws away grid edits by reloading the last values saved in Strato.
	''' </summary>
	Public Sub Annulla()
		LoadDati
	End Sub
	''' <summary>
	''' Replaces the grid with data read from a text or edp file. If layers already exist, the user
	''' must confirm first. FilterIndex picks the reader: 1 for the first filter and 2 for the
	''' depth/qc/fs/u/Fr format.
	''' </summary>
	Public Sub Importa()


		Dim percorso As String = String.Empty
			Dim testo As String = String.Empty
			Dim descrizione As String = String.Empty

		On Error Resume Next
		Dim dlg As New OpenFileDialog
			dlg.Filter = "File txt; edp(*.txt;*.edp)|*.txt;*.edp|Format: Depht, qc[Mpa], fs[Mpa], us[Mpa], Fr[%] (*.txt)|*txt"
			dlg.ShowDialog()
        percorso = dlg.FileName
        ' The rest runs only when FileExists accepts the chosen path; otherwise Importa does
        ' nothing.
        If FileExists(percorso) Then
            If NstratiGenerale > 0 Then
                testo = Lr(433, "Attenzione i dati correnti saranno persi. Continuare?")
                If MsgBox(testo, MsgBoxStyle.YesNo + MsgBoxStyle.Information) = MsgBoxResult.Yes Then

                    Select Case dlg.FilterIndex
                        Case 1
                            Call Open_Prova_PenetrometricaE(percorso, gr1, descrizione)
                        Case 2
                            Call Open_File_D_Qc_Fs_U2_FrE(percorso, gr1, descrizione)
                    End Select
                Else
                    Exit Sub
                End If
            Else
                Select Case dlg.FilterIndex
                    Case 1
                        Call Open_Prova_PenetrometricaE(percorso, gr1, descrizione)
                    Case 2
                        Call Open_File_D_Qc_Fs_U2_FrE(percorso, gr1, descrizione)
                End Select
            End If
            ' The description box gets whatever descrizione holds after the reader call.
            TextBox_Descrizione.Text = descrizione


        End If
    End Sub
	Private Sub Image1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image1.Click
		Importa
	End Sub
	Private Sub Image2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image2.Click
		Importa

	End Sub
	''' <summary>
	''' Acts on the visible view, report first and then graph, and otherwise prints the grid's data
	''' area. Copia, Taglia and Incolla use the same order.
	''' </summary>
	Public Sub Stampa()
		If Pict_Esporta.Visible Then
			TextControlPrint
		ElseIf Pict_Graph.Visible Then


			GraficoStampa
		Else
				call Flex_PrintSelectionE(gr1, 1,1, gr1.Rows.Count - 1,gr1.Cols.Count - 1)
		End If

	End Sub

	Private Sub Label1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label1.Click

		Importa

	End Sub
	Private Sub LabeldDescrizione_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LabeldDescrizione.Click
		TextBox_Descrizione.Focus()
	End Sub
	Private Sub PushButtonGrafico_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonGrafico.Click
			OpenWindowsOut = True

        ' The order matters: the panel is shown first, then SalvaDati refreshes Strato, and only
        ' then does Grafico draw from it. The "l" zoom and DoEvents run before BringToFront puts
        ' the finished drawing on top of the grid.
        Pict_Graph.Visible = True
			VD.ActiveDocument.Redraw(False)
			SalvaDati()
			Grafico()

        canvasVD.Zoom("l", 0, 0, 0, 0)
        System.Windows.Forms.Application.DoEvents()
        Pict_Graph.BringToFront()

			' The right-click hint is shown only until the saved counter reaches 5, so it appears
			' about five times in all and never again.
			If My.Settings.notifyiconcount < 5 Then
				NotifyTryArea(Lr(519, " Pulsante destro del mouse sul grafico per attivare il menu di scelta rapida"), 2000)
				My.Settings.notifyiconcount = Val(My.Settings.notifyiconcount) + 1
				My.Settings.Save()
			End If

	End Sub
	''' <summary>
	''' Counts the layers that have a positive Nspt, Vs or qc, and turns off any curve that has no
	''' data even if its checkbox was set. Example: Stratigrafia_VistaNSPT = 1 but every Numerocolpi
	''' is 0, so VistaN becomes 0. The data is prepared with Fill_Matrix_SE, the canvas is set up on
	''' VD, and Draw_mod then draws onto it.
	''' </summary>
	Private Sub Grafico()
		Dim VistaVS As Short
		Dim VistaQC As Short
		Dim Conto As Short
		Dim contoQc As Short
		Dim contovs As Short
		Dim VistaN As Short
		Dim i As Short
		For i = 1 To NstratiGenerale

			If Strato(i).Numerocolpi > 0 Then
				Conto = Conto + 1
			End If


			If Strato(i).VelocitaVs > 0 Then
				contovs = contovs + 1
			End If
			If Strato(i).ResistenzaQc > 0 Then
				contoQc = contoQc + 1
			End If
		Next i
		VistaN = Stratigrafia_VistaNSPT 'checkboxnspt.Value
		If VistaN = 1 And Conto = 0 Then VistaN = 0

		VistaVS = Stratigrafia_VistaVS 'checkboxVs.Value
		If VistaVS = 1 And contovs = 0 Then VistaVS = 0


		VistaQC = Stratigrafia_VistaQc 'checkboxQc.Value
		If VistaQC = 1 And contoQc = 0 Then VistaQC = 0
		Call Fill_Matrix_SE(Nothing, 0, VistaVS, VistaQC, VistaN, OpzioniGrafici_EtichetteValori)


		canvasVD.Init(VD, True, True)


		Call Draw_mod(Nothing, canvasVD, "", "")
	End Sub


	''' <summary>
	''' The report text is cleared every time, and is filled again only if the report options
	''' include the stratigraphy; otherwise the report view stays empty.
	''' </summary>
	Private Sub PushButtonReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonReport.Click
		Pict_Esporta.Visible = True
		System.Windows.Forms.Application.DoEvents()
			OpenWindowsOut = True
        TXTextControl1.Text = ""
        If ReportOpzioniStampaStratigrafiaIncludi Then StratigrafiaStampa(TXTextControl1)
    End Sub
    Public Sub Copia()
		If Pict_Esporta.Visible Then
			TextControlCopy
		ElseIf Pict_Graph.Visible Then
			graficoCopia
		Else
				call Flex_Copia_Incolla_Seleziona(gr1, OPERAZIONEFLEX.FLxCOPIA, False)
		End If

	End Sub
	Public Sub Taglia()
		If Pict_Esporta.Visible Then
			TextControlCut
		ElseIf Pict_Graph.Visible Then
			GraficoTaglia
		Else
				call Flex_Copia_Incolla_Seleziona(gr1, OPERAZIONEFLEX.FLxtaglia, True)
		End If

	End Sub
	Public Sub Incolla()
		If Pict_Esporta.Visible Then
			TextControlPaste
		ElseIf Pict_Graph.Visible Then
			GraficoPaste
		Else
				' After a grid paste, column 0 is renumbered down to the first row where the
				' current column is empty, and that row is numbered too. Example: paste into
				' column 3 filling rows 1 to 4, row 5 empty, so rows 1 to 5 are numbered. If no
				' row is empty, every row is numbered.
				call Flex_Copia_Incolla_Seleziona(gr1, OPERAZIONEFLEX.flxINCOLLA, True)

            Dim c As Integer = gr1.Col
            Dim Cellafin As Integer
            Dim NumCelle As Integer
            Cellafin = gr1.Rows.Count - 1
            For NumCelle = 1 To gr1.Rows.Count - 1
                If Len(Trim(gr1(NumCelle, c))) = 0 Then
                    Cellafin = NumCelle
                    Exit For
                End If
            Next NumCelle
            For NumCelle = 1 To Cellafin
                gr1(NumCelle, 0) = CStr(NumCelle)
            Next NumCelle
		End If

	End Sub
	''' <summary>
	''' Errors from the dialog end the method quietly; only an error from ExportImage is shown to
	''' the user.
	''' </summary>
	Public Sub GraficoSalva()

		On Error Resume Next
			Dim dlgSalvaImmagine As New SaveFileDialog

			With dlgSalvaImmagine
				.Filter = "Bitmap (*.BMP)|*.bmp"
				.ShowDialog()
			End With
			System.Windows.Forms.Application.DoEvents()
			If Len(dlgSalvaImmagine.FileName) = 0 Then Exit Sub
			If Err.Number Then Exit Sub

			With dlgSalvaImmagine
				canvasVD.ExportImage(.FileName)
				If Err.Number <> 0 Then MsgBox(Err.Description)
			End With
	End Sub
	Public Sub graficoCopia()

		canvasVD.Copy

	End Sub
	''' <summary>
	''' Calls the same canvasVD.Copy as graficoCopia.
	''' </summary>
	Public Sub GraficoTaglia()

		 canvasVD.Copy

	End Sub

	Public Sub GraficoPaste()
		On Error Resume Next

	End Sub
	Public Sub GraficoStampa()

		 canvasVD.PrintPreview()


	End Sub
	''' <summary>
	''' The suggested file name is the Import label's caption, and the filter names the application
	''' title with a .doc extension.
	''' </summary>
	Public Sub TextControlSalva()

			Dim dlgSalvaReport As New SaveFileDialog

			dlgSalvaReport.FileName = Label1.Text

			dlgSalvaReport.Filter = My.Application.Info.Title & " (*.doc)|*.doc"
			If dlgSalvaReport.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
			If dlgSalvaReport.FileName.Length > 0 Then
                TXTextControl1_Save(dlgSalvaReport.FileName, TXTextControl1)
            End If

	End Sub

	Public Sub TextControlCopy()

		TXTextControl1.Copy

	End Sub


	Public Sub TextControlCut()

		TXTextControl1.Cut

	End Sub

	Public Sub TextControlPaste()

		TXTextControl1.Paste

	End Sub
	Public Sub TextControlPrint()
		TXTextControl1.Print("")
	End Sub
	''' <summary>
	''' Hiding both panels and sending the graph back brings the grid view back. Clearing
	''' OpenWindowsOut undoes what the graph and report buttons set.
	''' </summary>
	Public Sub Chiudi()

			OpenWindowsOut = False

        Pict_Esporta.Visible = False
			Pict_Graph.Visible = False
			Pict_Graph.SendToBack()
	End Sub

	Public Sub Pan()
		GraficoPan
	End Sub
	Public Sub GraficoPan()
		VD.ActiveDocument.CommandAction.Pan()
	End Sub
	''' <summary>
	''' c is a zoom code, such as "+", "-", "E", "100" or "l". In the report view it goes to
	''' TextControlZoom and in the graph view to canvasVD; the grid view ignores it.
	''' </summary>
	Public Sub Zoom(ByRef c As String)

        If Pict_Esporta.Visible Then
            Call TextControlZoom(c, TXTextControl1)
        ElseIf Pict_Graph.Visible Then
            canvasVD.Zoom(c, 0, 0, 0, 0)
        End If

    End Sub
	Private Sub CommandBars2_Execute(ByVal sender As Object, ByVal e As System.EventArgs)
		' The menu item's Tag is matched to Command values. Bold, italic and the three alignment
		' commands fall into empty cases, so they do nothing on this control.
		Select Case CInt(sender.tag)
			Case Command.Stampa 'Stampa
				Stampa()
            Case Command.taglia 'Taglia
                Taglia()
            Case Command.Copia 'Copia
				Copia()
			Case Command.incolla 'Incolla
				Incolla()
			Case Command.bold  'sfuma
			Case Command.Corsivo  'valori
			Case Command.AllineaSinistra  'ritaglia
			Case Command.AlliaenaCentro  'etichette
			Case Command.AllineaDestra  'Sposta
			Case Command.Chiudi ' chiudi
				Chiudi()

			Case Command.Ingrandisci 'Zomm +
                Zoom("+")
            Case Command.Diminusci 'Zomm -
                Zoom("-")
            Case Command.Zoomesteso
                Zoom("E")
            Case Command.Pan
                Pan()

            Case Command.Tutto
                Zoom("100")
        End Select
    End Sub


    Private Sub Container_Renamed_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
    End Sub

    Private Sub Pict_Graph_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Pict_Graph.Paint
    End Sub

    ''' <summary>
    ''' Column 12 opens a colour picker and column 13 opens an image picker. The image's path goes
    ''' into column 14, where SalvaDati reads the texture from.
    ''' </summary>
    Private Sub gr1_CellButtonClick(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gr1.CellButtonClick
		Dim colonna As Object
        Dim riga As Object
        Dim Path As String = ""

		colonna = e.Col
		riga = e.Row
		Dim dlgColor As New System.Windows.Forms.ColorDialog()
		Dim dlgOpen As New System.Windows.Forms.OpenFileDialog()
            Dim rng As C1.Win.C1FlexGrid.CellRange = New C1.Win.C1FlexGrid.CellRange()
        If colonna = 12 Then
            gr1.Col = 12
            gr1.Row = riga
            If dlgColor.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Flex_AssegnaColore(gr1, riga, 12,dlgColor.Color)
            End If
        ElseIf colonna = 13 Then
            dlgOpen.Filter = "Image (*.bmp;*.jpg)|*.bmp;*.jpg"
            dlgOpen.ShowDialog()
            Path = dlgOpen.FileName
            If FileExists(Path) Then
                gr1.Col = 13
                gr1.Row = riga
                gr1.SetCellImage(gr1.Row, gr1.Col, Image.FromFile(Path))
                gr1(gr1.Row, gr1.Col + 1) = Path
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shift+C copies the selection, Delete clears the current cell, and Shift+R fills the column
    ''' down through AssegnaTutti.
    ''' </summary>
    Private Sub gr1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gr1.KeyDown
        Dim rr As Integer
		Dim cc As Integer
		rr = gr1.Row
		cc = gr1.Col

        Dim rng As C1.Win.C1FlexGrid.CellRange = New C1.Win.C1FlexGrid.CellRange()

        If ((e.KeyCode = Keys.C) And (e.Shift = True)) Then
            Call Flex_Copia_Incolla_Seleziona(gr1, OPERAZIONEFLEX.FLxCOPIA, False)
        End If

        If e.KeyCode = Keys.Delete Then
            rng = gr1.GetCellRange(rr, cc, rr, cc)
            gr1.SetData(rng, "")
            If cc = 12 Then
                rng = gr1.GetCellRange(rr, cc, rr, cc)
                rng.StyleNew.BackColor = Color.White
            End If
            ' A texture cell loses its image, and its path in column 14 is cleared too, so that
            ' SalvaDati does not keep the texture.
            If cc = 13 Then
                rng = gr1.GetCellRange(rr, cc, rr, cc)
                rng.StyleNew.BackgroundImage = Nothing
                rng.Clear(ClearFlags.All)
                gr1(rr, 14) = ""
            End If
        End If

        If ((e.KeyCode = Keys.R) And (e.Shift = True)) Then
            AssegnaTutti(cc)
        End If

    End Sub

    ''' <summary>
    ''' Columns 1, 12 and 13 are picked from a list or a button rather than typed, so they show an
    ''' arrow cursor and every other column shows a text cursor.
    ''' </summary>
    Private Sub gr1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gr1.MouseMove
        Select Case gr1.MouseCol
            Case 1, 12, 13
                gr1.Cursor = Cursors.Arrow
            Case Else
                gr1.Cursor = Cursors.IBeam
        End Select

    End Sub
    Private Sub VD_AfterNewDocument(ByVal sender As Object)
    End Sub

    Private Sub VD_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VD.MouseMove
        Dim PosX As Object
        Dim PosY As Object
        Dim X As gPoint = VD.ActiveDocument.CCS_CursorPos

        PosX = X.x
        PosY = X.y
        ' Shows the drawing cursor position in the main form's info box, with two decimals.
        MDIFORM1.TXTINFO.Text = "x=" & Format(PosX, "0.00") & "  y=" & Format(PosY, "0.00")
        System.Windows.Forms.Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Every edit renumbers its row. When the final depth (column 4) is positive and larger than
    ''' the start depth, the next row's start depth is set to the same value, so the layers join up.
    ''' Example: row 2 goes from 3 to 7.5, so row 3 starts at 7.5. A final depth of 0 is not checked
    ''' at all.
    ''' </summary>
    Private Sub Gr1_AfterEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gr1.AfterEdit
        Dim Qi As Single = 0
        Dim Qf As Single = 0
        Dim riga As Integer = 0

        riga = e.Row
        gr1(riga, 0) = riga
        If e.Col = 4 Then
            Qi = ValR(gr1(riga, 3))
            Qf = ValR(gr1(riga, 4))
            If Qf > 0 Then
                If Qf > Qi Then
                    gr1(riga, 0) = riga
                    If riga + 1 < gr1.Rows.Count Then gr1(riga + 1, 3) = Qf
                Else
                    MsgBox(Lr(516, "Errore in assegnazione quote"), MsgBoxStyle.Information) 'errore in assegnazione quote
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Bold text and a hand cursor make the label act like a link, since clicking it runs Importa.
    ''' </summary>
    Private Sub Label1_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Label1.MouseEnter
        Label1.Cursor = Cursors.Hand
        Label1.Font = New Font(Label1.Font, FontStyle.Bold)
    End Sub

    Private Sub Label1_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Label1.MouseLeave
        Label1.Cursor = Cursors.Default
        Label1.Font = New Font(Label1.Font, FontStyle.Regular)
    End Sub
    ''' <summary>
    ''' In the graph view this calls canvasVD.ExportGraphic, and in the grid view it copies the
    ''' selection with the flag set to True; the report view does nothing.
    ''' </summary>
    Public Sub GraphicExport()
        If Pict_Esporta.Visible Then
        ElseIf Pict_Graph.Visible Then
            canvasVD.ExportGraphic()
        Else
            Call Flex_Copia_Incolla_Seleziona(gr1, OPERAZIONEFLEX.FLxCOPIA, True)
        End If
    End Sub
    ''' <summary>
    ''' A double-click on the drawing calls canvasVD.Rotate.
    ''' </summary>
    Private Sub VD_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles VD.DoubleClick
        canvasVD.Rotate()
    End Sub

    Private Sub VD_Load(ByVal sender As Object, ByVal e As EventArgs) Handles VD.Load
    End Sub
    Private Sub gr1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles gr1.Click

    End Sub

End Class
