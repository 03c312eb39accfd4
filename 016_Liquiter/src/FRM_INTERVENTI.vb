' Hosts an input form for sizing drains or gravel piles, plus a TX Text Control report panel
' (Pict_Esporta) that is laid over the form. SalvaDati copies the text boxes into shared
' module-level values, and LoadDati writes them back with defaults. CalcoloDreni reads those
' shared values, works out the equivalent diameter, design magnitude, shaking duration, time
' factor, function F and average degree of consolidation, and shows each on a label. The report
' button opens the panel and ReportInterventi writes the inputs and the label texts into the text
' control, so results appear there only after a calculation has filled the labels. Print,
' clipboard, save and zoom commands reach the text control only while the panel is visible.
Imports TXTextControl
Imports VB = Microsoft.VisualBasic
Imports System.Drawing
Imports System.Math
Imports Dormeto.WebBrowser
Imports System.Windows.Forms
Friend Class FRM_INTERVENTI
	Inherits System.Windows.Forms.UserControl
	Const CLIP_CUT As Short = 1
	Const CLIP_COPY As Short = 2
	Const CLIP_PASTE As Short = 3
	Const CLIP_CLEAR As Short = 4
	Dim FullPage_Checked As Boolean
	Dim BrY As Single
	Dim XTool As String
	Dim Xsposta, Ysposta As Single
	''' <summary>
	''' Only marks panning as the current tool through XTool; Zoom clears it again.
	''' </summary>
	Sub GraficoPan()
		XTool = "pan"
	End Sub
	Sub Pan()
		Call GraficoPan()
	End Sub
	''' <summary>
	''' c carries the menu's zoom command ("+", "-", "E" or "100") to TextControlZoom; while the
	''' graph is showing, a call only clears the pan tool.
	''' </summary>
	Sub Zoom(ByRef c As String)
		XTool = ""
		If Pict_Esporta.Visible Then
			Call TextControlZoom(c, TXTextControl1)
		ElseIf Pict_Graph.Visible Then
		End If
	End Sub
	Private Sub canvas_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles canvas.MouseMove
		
	End Sub
	''' <summary>
	''' Undoes what PushButtonReport_Click set up: hides the panel and clears the shared
	''' OpenWindowsOut flag.
	''' </summary>
	Sub Chiudi()
		Pict_Esporta.Visible = False
		OpenWindowsOut = False
	End Sub
	Private Sub Combodisposizione_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combodisposizione.SelectedIndexChanged
		' The group is shown only for index 1, the only layout for which
		' CalcoloApprossimaInterasseDreni estimates a spacing.
		GroupBox1.Visible = Combodisposizione.SelectedIndex = 1
	End Sub
	Sub CalcoloDreni()
		' Any runtime error skips just the failing statement, so a failed step leaves its label
		' blank and the following steps still run.
		On Error Resume Next
		Dim interasseArrotondato As Single
		Dim durata As Single
		Dim tempofattore As Object
		Dim magnitudo As Single
		Dim adimensionale, relazione As Object
		Dim f, gradoconsolidazione As Object
		Dim de As Single
		
		' Clearing first keeps stale results from showing; ReportInterventi prints its results
		' section only when Labeldiametroequivalente is non-empty.
		Labeldiametroequivalente.Text = ""
		Labelmagnitudo.Text = ""
		Labelduratasisma.Text = ""
		Labelfattoretempo.Text = ""
		Labelfunzionef.Text = ""
		Labelgradoconsolidazione.Text = ""
		Image1.Image = Nothing
		CalcolaDreni = True
		' Equivalent diameter from spacing S: with S = 2, index 0 gives de = 2.1 and index 1 gives
		' de = 2.26.
		If Disposizione = 0 Then
			de = 1.05 * Interasse
			Labeldiametroequivalente.Text = VB6_Format(de, "0.0##", "")
		ElseIf Disposizione = 1 Then
			de = 1.13 * Interasse
			Labeldiametroequivalente.Text = VB6_Format(de, "0.0##", "")
		End If
		If Distanzaepicentrale > 0 Then
			' Natural log times 0.434294482 gives log10, so M = (3.6 + log10 R) / 0.77; R = 12
			' gives (3.6 + 1.079) / 0.77 ≈ 6.08.
			magnitudo = (3.6 + Log(Distanzaepicentrale) * 0.434294482) / 0.77
			Labelmagnitudo.Text = VB6_Format(magnitudo, "0.0###", "")
		End If
		If magnitudo > 0 Then
			' Duration t = 0.055·e^(0.861·M); M ≈ 6.08 gives e^5.23 ≈ 187, so t ≈ 10.3 s. If R is
			' not positive, M stays 0, t stays 0 and the block below is skipped, leaving only de
			' shown.
			durata = 0.055 * 2.718281828 ^ (0.861 * magnitudo)
			Labelduratasisma.Text = VB6_Format(durata, "0.0##", "")
		End If
		If compressibilita > 0 And de > 0 And durata > 0 Then
			' Th = (kh / 9.80665)·t / (mv·de²); kh = 0.01, t ≈ 10.3, mv = 0.1 and de = 2.1 give
			' about 0.0105 / 0.441 ≈ 0.024.
			tempofattore = Permeabilita / 9.80665 * durata / (compressibilita * de ^ 2)
			Labelfattoretempo.Text = VB6_Format(tempofattore, "0.0###", "")
			adimensionale = de / Diametrodreni
			' With n = de/dw = 5: 25/24·ln 5 ≈ 1.677, minus 74/100 = 0.74, gives F ≈ 0.937.
			f = adimensionale ^ 2 / (adimensionale ^ 2 - 1) * Log(adimensionale) - (3 * adimensionale ^ 2 - 1) / (4 * adimensionale ^ 2)
			Labelfunzionef.Text = VB6_Format(f, "0.0###", "")
			relazione = -8 * tempofattore / f
			' Uh = 1 − e^(−8·Th/F); Th = 0.024 and F = 0.937 give 1 − e^(−0.205) ≈ 0.185, shown as
			' 18.5 %.
			gradoconsolidazione = 1 - 2.718281828 ^ relazione
			Labelgradoconsolidazione.Text = VB6_Format(gradoconsolidazione * 100, "0.0##", "")
			If Disposizione = 0 Then
				Image1.Image = ImageQ.Image
			ElseIf Disposizione = 1 Then
				Image1.Image = ImageM.Image
			End If
			' Going through the format string rounds S to the same three decimals used for de
			' before both are printed beside the diagram.
			interasseArrotondato = CSng(VB6_Format(Interasse, "0.0##", ""))
			Dim deFormattato As Object = VB6_Format(de, "0.0##", "")
			Label16.Visible = interasseArrotondato > 0
			' deFormattato is a formatted string held in an Object, so this comparison with 0 is
			' late-bound.
			Label17.Visible = deFormattato > 0
			Label16.Text = "S = " & interasseArrotondato & " m "
			Label17.Text = "de = " & deFormattato & " m "
		End If
	End Sub
	Sub Stampa()
		' Print, copy, cut and paste act only while the report panel is visible; otherwise these
		' calls do nothing.
		If Pict_Esporta.Visible Then Call TextControlPrint()
	End Sub
	Sub Copia()
		If Pict_Esporta.Visible Then Call TextControlCopy()
	End Sub
	Sub Taglia()
		If Pict_Esporta.Visible Then Call TextControlCut()
	End Sub
	Sub Incolla()
		If Pict_Esporta.Visible Then Call TextControlPaste()
	End Sub
	Sub GraphicExport()
		
	End Sub
	
	Public Sub FRM_INTERVENTI_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		LabelVersione.Visible = False
		Imageversione.Visible = False
		
		' Item order matters: index 0 (quincunx) and index 1 (square grid) are the Disposizione
		' codes used by the de factors, the diagram choice and the report text.
		With Combodisposizione
			.Items.Add(Lr(404, "Quinconce"))
			.Items.Add(Lr(405, "Maglia quadrata"))
			.SelectedIndex = 0
		End With
		
		Pict_Esporta.Dock = DockStyle.Fill
		TXTextControl1.Dock = DockStyle.Fill
		' Menu items route to CommandBars2_Execute, which tells them apart by their Tag.
		TXTextControl1.ContextMenuStrip = CreateContextMenu(Tipomenu.TextControl, AddressOf CommandBars2_Execute)
	End Sub
    Private Sub CommandBars2_Execute(sender As Object, e As EventArgs)
        Dim c As String
        ' Tag is read late-bound and converted to an integer to match the Command values; codes
        ' 132 and 133 are accepted but do nothing.
        Select Case CInt(sender.tag)
            Case Command.Stampa
                Call Stampa()
            Case Command.taglia
                Call Taglia()
            Case Command.Copia
                Call Copia()
            Case Command.incolla
                Call Incolla()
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
        End Select
    End Sub
    ''' <summary>
    ''' Must run before CalcoloDreni or any estimate so that the shared values reflect what is
    ''' typed; ValR converts each text box.
    ''' </summary>
    Sub SalvaDati()
        Disposizione = Combodisposizione.SelectedIndex
        Diametrodreni = ValR(Textdiametro.Text)
        Interasse = ValR(Textinterasse.Text)
        Distanzaepicentrale = ValR(Textdistanzaepicentrale.Text)
        Permeabilita = ValR(Textpermeabilita.Text)
        compressibilita = ValR(Textcompressibilita.Text)
        indiceporiiniziale = ValR(Textindiceporiiniziale.Text)
        indiceporifinale = ValR(Textindiceporifinale.Text)
    End Sub
    ''' <summary>
    ''' Fills empty or non-positive inputs with defaults before showing them; the epicentral
    ''' distance is replaced only when it is exactly 0.
    ''' </summary>
    Sub LoadDati()
        If Diametrodreni <= 0 Then Diametrodreni = 2
        If Interasse <= 0 Then Interasse = 2
        If Distanzaepicentrale = 0 Then Distanzaepicentrale = 12
        If Permeabilita <= 0 Then Permeabilita = 0.01
        If compressibilita <= 0 Then compressibilita = 0.1
        Try
            Textdiametro.Text = Diametrodreni
            Textinterasse.Text = Interasse
            Textdistanzaepicentrale.Text = Distanzaepicentrale
            Textpermeabilita.Text = Permeabilita
            Textcompressibilita.Text = compressibilita
            Textindiceporiiniziale.Text = indiceporiiniziale
            Textindiceporifinale.Text = indiceporifinale
            ' The Catch discards any exception from these assignments, so a stored index the combo
            ' rejects leaves its current selection in place.
            If Disposizione <= (Combodisposizione.Items.Count) Then
                Combodisposizione.SelectedIndex = Disposizione
            End If


        Catch e As Exception


        End Try

    End Sub
    ''' <summary>
    ''' Estimates the spacing from the initial and final void ratios, for the square grid only.
    ''' </summary>
    Private Sub CalcoloApprossimaInterasseDreni()
        ' This refreshes every shared input from the form, not just the void ratios.
        SalvaDati()
        If Disposizione = 1 Then
            If indiceporiiniziale > 0 And indiceporifinale > 0 And Diametrodreni > 0 And indiceporiiniziale > indiceporifinale Then
                Dim de As Single
                ' Example: e0 = 0.8 and ef = 0.6 give π·0.2/0.2 ≈ 3.14, so dw = 0.5 gives S ≈
                ' 0.5·1.77 ≈ 0.89. With e0 ≥ 1 the ratio is not positive and the message is shown
                ' instead.
                de = 3.141592654 * (1 - indiceporiiniziale) / (indiceporiiniziale - indiceporifinale)
                If de > 0 Then
                    Interasse = Diametrodreni * de ^ 0.5
                Else
                    MsgBox(Lr(403, "Errore nell'assegnazione dell'indice dei pori iniziale e finale"))
                End If
                ' This also runs after the error message, when it rewrites the spacing that
                ' SalvaDati read.
                Textinterasse.Text = VB6_Format(Interasse, "0.0#", "")

            Else

            End If

        ElseIf Disposizione = 0 Then

        End If

    End Sub
    Private Sub FRM_INTERVENTI_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

    End Sub


    Private Sub LbEsci_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Pict_Esporta.Visible = False
    End Sub

    Private Sub PushButtonReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonReport.Click
        Dim file_theor As String
        Pict_Esporta.Visible = True
        ' The panel covers the whole client area, hiding the input form beneath it.
        Pict_Esporta.SetBounds(0, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height)
        OpenWindowsOut = True
        ' Lets the panel paint before the document is loaded and written.
        Application.DoEvents()
        TXTextControl1.Text = ""
        ' The theory document is chosen by the current Language code.
        file_theor = My.Application.Info.DirectoryPath & "\Report\Intervention-works_" & Language & ".doc"
        TeoriaInclusa = False
        ' The theory file is appended only if it exists and the print option equals 1;
        ' TeoriaInclusa records whether it was added.
        If FileExists(file_theor) And ReportOpzioniStampaTeoriaIncludi = 1 Then
            If FileExists(file_theor) Then
                TXTextControl1.Append(file_theor, StreamType.MSWord, CType(8, AppendSettings))
                TeoriaInclusa = True
            End If
        End If
        ' No SalvaDati call here, so the report uses the values from the last save or calculation.
        Call ReportInterventi()

    End Sub
    ''' <summary>
    ''' Inputs come from the shared values, while results come from the label texts left by
    ''' CalcoloDreni.
    ''' </summary>
    Sub ReportInterventi()
        Dim bookMarkArray(2, 2) As Single
        Dim Testo As String
        ' Only indices 1 and 2 are filled; row and column 0 stay zero when the array is passed to
        ' Manage_TabTx.
        bookMarkArray(1, 1) = 10
        bookMarkArray(1, 2) = 2
        bookMarkArray(2, 1) = 10.2
        bookMarkArray(2, 2) = 1
        
        Call Manage_TabTx(TXTextControl1, bookMarkArray)
        Testo = Lr(386, "Dreni o pali di ghiaia")
        StampaF(TXTextControl1, UCase(Testo), True, False, 0, 0)
        StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        ' Each line is label, tab, value, tab, unit, so the tab settings above line them up in
        ' columns. A code other than 0 or 1 leaves Testo as the title text.
        Select Case Disposizione
            Case 0
                Testo = Lr(387, "Disposizione dei dreni") & vbTab & Lr(404, "Quiconce")
            Case 1
                Testo = Lr(387, "Disposizione dei dreni") & vbTab & Lr(405, "Maglia quadrata")
        End Select
        StampaF(TXTextControl1, Testo & vbCrLf, False, False, 0, 0)
        ' Each input line is printed only when its value is positive.
        If Diametrodreni > 0 Then
            Testo = Lr(388, "Diametro dei dreni dw") & vbTab & Diametrodreni & vbTab & "m"
            StampaF(TXTextControl1, Testo & vbCrLf, False, False, 0, 0)
        End If
        If Interasse > 0 Then
            Testo = Lr(389, "Interasse dei dreni") & " (S)" & vbTab & Interasse & vbTab & "m"
            StampaF(TXTextControl1, Testo & vbCrLf, False, False, 0, 0)
        End If
        If Distanzaepicentrale > 0 Then
            Testo = Lr(390, "Distanza epicentrale") & " (R)" & vbTab & Distanzaepicentrale & vbTab & "km"
            StampaF(TXTextControl1, Testo & vbCrLf, False, False, 0, 0)
        End If

        If Permeabilita > 0 Then
            Testo = Lr(391, "Coefficiente di permeabilità orizzontale") & " (kh)" & vbTab & Permeabilita & vbTab & "m/s"
            StampaF(TXTextControl1, Testo & vbCrLf, False, False, 0, 0)
        End If
        If compressibilita > 0 Then
            Testo = Lr(392, "Coefficiente di compressibilità volumetrica") & " (mv)" & vbTab & compressibilita & vbTab & "mq/KN"
            StampaF(TXTextControl1, Testo & vbCrLf, False, False, 0, 0)
        End If
        ' The results section needs Labeldiametroequivalente filled; the other result labels may
        ' still be blank if the consolidation block did not run.
        If Labeldiametroequivalente.Text <> "" Then
            StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
            Testo = Lr(393, "Risultati")
            StampaF(TXTextControl1, Testo, True, False, 0, 0)
            StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
            Testo = Lr(394, "Diametro equivalente") & " (de)" & vbTab & Labeldiametroequivalente.Text & vbTab & "m"
            StampaF(TXTextControl1, Testo & vbCrLf, False, False, 0, 0)
            Testo = Lr(395, "Magnitudo del sisma di progetto") & " (M)" & vbTab & Labelmagnitudo.Text & vbTab & "Ricther"
            StampaF(TXTextControl1, Testo & vbCrLf, False, False, 0, 0)
            Testo = Lr(396, "Durata del sisma di progetto") & "(t)" & vbTab & Labelduratasisma.Text & vbTab & "s"
            StampaF(TXTextControl1, Testo & vbCrLf, False, False, 0, 0)
            Testo = Lr(397, "Fattore di tempo adimensionale") & " (Th)" & vbTab & Labelfattoretempo.Text
            StampaF(TXTextControl1, Testo & vbCrLf, False, False, 0, 0)
            Testo = Lr(398, "Funzione F") & vbTab & Labelfunzionef.Text
            StampaF(TXTextControl1, Testo & vbCrLf, False, False, 0, 0)
            Testo = Lr(399, "Grado di consolidazione medio") & " (Uh)" & vbTab & Labelgradoconsolidazione.Text & vbTab & "%"
            ' The last line ends without a line break.
            StampaF(TXTextControl1, Testo, False, False, 0, 0)
        End If
    End Sub
    Private Sub PushButtonVerifica_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonVerifica.Click
        ' SalvaDati runs first so that CalcoloDreni works on the current form values.
        SalvaDati()
        Imageversione.Visible = False
        LabelVersione.Visible = False
        CalcoloDreni()
    End Sub

    Private Sub Textindiceporifinale_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Textindiceporifinale.TextChanged
        CalcoloApprossimaInterasseDreni()
        ' Each edit of the final void ratio re-estimates the spacing and bolds the spacing box to
        ' mark it as computed.
        Textinterasse.Font = New Font(Textinterasse.Font, FontStyle.Bold)
    End Sub

    Private Sub Textindiceporiiniziale_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Textindiceporiiniziale.TextChanged
        CalcoloApprossimaInterasseDreni()


    End Sub

    Private Sub LbGraFicoStampa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LbGraFicoStampa.Click

    End Sub

    Private Sub LbSalva_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        TextControlSalva()
    End Sub
   
    ''' <summary>
    ''' Saves the report document; Esporta and LbSalva_Click both go through here.
    ''' </summary>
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
    Sub Esporta()
        If Pict_Esporta.Visible Then TextControlSalva()
    End Sub

    Private Sub TXTextControl1_MouseUp(sender As Object, e As MouseEventArgs) Handles TXTextControl1.MouseUp

    End Sub
End Class
