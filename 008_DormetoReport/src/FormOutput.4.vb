' Runs the report output editor: a ribbon form around a rich text editor, with commands for new,
' open, save, print, formatting, tables, headers and footers, and view. AddItemHandler wires
' ribbon items to ExecuteRibbon, which picks the action from the sender's Name and often forwards
' to the individual click handlers. The _File.Modificato flag is set by TextControl1_Changed and
' cleared by Apri and Save. Nuovo and Apri offer to save while that flag is set, and they stop if
' it is still set after Save; _fileAperto holds the path that Save reuses.
' UpdateCarattereParagrafo, UpdateToggleParagrafo and UpdateVisualizza copy the selection's
' formatting and the view settings back into the ribbon, and Timer1 enables the table commands by
' polling.
Imports System.Drawing.Printing
Imports TXTextControl
Imports System.IO
Imports C1.Win.C1Ribbon


Partial Friend Class FormOutput
    Inherits C1.Win.C1Ribbon.C1RibbonForm
    ''' <summary>
    ''' This code is used to set click handlers for all buttons and other controls that are added at design time.
    ''' </summary>
    Private Sub AddItemHandler(ByRef Items As C1.Win.C1Ribbon.RibbonItemCollection)
        ' The types are compared exactly with Is, so a subclass of a listed ribbon type matches no
        ' branch and gets no handler. Containers that match no branch are not searched either.
        For Each Item As RibbonItem In Items
            If Item.GetType Is GetType(RibbonButton) Then
                ' Every wired item ends up in ExecuteRibbon, which tells the items apart only by
                ' their Name.
                AddHandler DirectCast(Item, RibbonButton).Click, AddressOf ExecuteRibbon
            ElseIf Item.GetType Is GetType(RibbonCheckBox) Then
                AddHandler DirectCast(DirectCast(Item, RibbonCheckBox), RibbonButton).Click, AddressOf ExecuteRibbon
            ElseIf Item.GetType Is GetType(RibbonNumericBox) Then
                ' Numeric boxes report through TextChanged instead of Click, so each edit of the
                ' value runs ExecuteRibbon; this is how the margin and indent boxes reach their
                ' cases there.
                AddHandler DirectCast(Item, RibbonNumericBox).TextChanged, AddressOf ExecuteRibbon
            ElseIf Item.GetType Is GetType(RibbonToolBar) Then
                ' Toolbars hold no action of their own, so only their child items are wired, by
                ' recursion.
                AddItemHandler(DirectCast(Item, RibbonItemContainer).Items)
            ElseIf Item.GetType Is GetType(RibbonSplitButton) Then
                ' A split button gets a handler for its own face and, on the next line, for each
                ' item in its drop-down.
                AddHandler DirectCast(Item, RibbonSplitButton).Click, AddressOf ExecuteRibbon
                AddItemHandler(DirectCast(Item, RibbonDropDownBase).Items)
            ElseIf Item.GetType Is GetType(RibbonMenu) Then
                ' Menus are only searched for their items; the menu itself gets no handler.
                AddItemHandler(DirectCast(Item, RibbonDropDownBase).Items)
            End If
        Next
    End Sub

    Private Sub FormOutput_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

    End Sub

    ''' <summary>
    ''' The node Tag holds a text field ID, and SelectBookmark uses it to find the field. Nodes
    ''' without a Tag are headings and do nothing.
    ''' </summary>
    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        If Not e.Node.Tag Is Nothing Then
            ' The editor takes focus before the selection is made, so the selected field shows in
            ' the focused control. DoEvents then lets pending messages, such as the repaint, run
            ' before the handler returns.
            TextControl1.Focus()
            SelectBookmark(TextControl1, e.Node.Tag)
            System.Windows.Forms.Application.DoEvents()
        End If
    End Sub

    '' DISABLE/ENABLE TXTEXTCONTROL1_CHANGED
    '' USATO NEL MODULO PER EVITARE CHE VENGA SETTATO UN FILE COME MODIFICATO QUANDO SI COPIANO LE IMPOSTAZIONI
    '' DI STAMPE DEFAULT DALL'INIZIALIZZAZIIONE DEL PROGRAMMA
    Public Sub DisableTextControl1_Changed()
        ' Calls must come in pairs with EnableTextControl1_Changed. The Handles clause already
        ' subscribes once, so each Enable that has no Disable before it adds one more
        ' subscription.
        RemoveHandler TextControl1.Changed, AddressOf TextControl1_Changed
    End Sub

    Public Sub EnableTextControl1_Changed()
        AddHandler TextControl1.Changed, AddressOf TextControl1_Changed
    End Sub

    ''' <summary>
    ''' Any edit marks the document as modified. Nuovo and Apri read this flag to decide whether to
    ''' ask about saving.
    ''' </summary>
    Private Sub TextControl1_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextControl1.Changed
        _File.Modificato = True
    End Sub
    Private Sub TextControl1_DocumentLinkClicked(ByVal sender As Object, ByVal e As TXTextControl.DocumentLinkEventArgs) Handles TextControl1.DocumentLinkClicked
        ' Link targets are expected to be named with a field ID. A target name that is not numeric
        ' is ignored.
        Dim idx As Integer
        If Not Integer.TryParse(e.DocumentLink.DocumentTarget.TargetName, idx) Then Exit Sub
        ' The parsed number is used as the field ID, in the same way a tree node's Tag is used.
        SelectBookmark(TextControl1, idx)
    End Sub

    Private Sub TextControl1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextControl1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The point is taken from the mouse event, so it is relative to TextControl1 and not
            ' to the form.
            C1ContextMenu1.ShowContextMenu(TextControl1, New Point(e.X, e.Y))
        End If
    End Sub

    ''' <summary>
    ''' Puts the editor in its starting state: no file name, not modified, starting values for
    ''' _TableID and FieldID, rulers and status bar attached, and Times New Roman 12 as the base
    ''' font.
    ''' </summary>
    Public Sub SetupIniziale()
        _File.FileName = ""
        _File.Modificato = False
        _TableID = 100
        FieldID = 1
        TextControl1.RulerBar = RulerBar1
        TextControl1.VerticalRulerBar = RulerBar2
        TextControl1.StatusBar = StatusBar1
        TextControl1.Font = New System.Drawing.Font("Times New Roman", 12.0F)
        ' In preview mode the editor gets no context menu strip, so right-clicking shows only the
        ' C1 context menu from TextControl1_MouseDown.
        If ClassPrintReport.Previewmode Then
            TextControl1.ContextMenuStrip = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Adds a header that shows the text InP under a top line, and a right-aligned footer that
    ''' reads "Pag. " followed by the page number.
    ''' </summary>
    Public Sub InsertIntestazione(ByVal TXTextControl1 As TXTextControl.TextControl, ByVal InP As String)
        ' Any step that fails is skipped and the next one still runs, so a header or footer can
        ' end up only partly built without any error being reported.
        On Error Resume Next
        ' The two types are combined with Or, so a single Add call asks for both the header and
        ' the footer.
        TXTextControl1.HeadersAndFooters.Add(HeaderFooterType.Header Or HeaderFooterType.Footer)
        Dim NumeroPagina As New PageNumberField()
        NumeroPagina.NumberFormat = NumberFormat.ArabicNumbers
        ' Page numbers are shown as Arabic digits and start at 1 on the first page.
        NumeroPagina.StartNumber = 1
        TextControl1.HeadersAndFooters.GetItem(HeaderFooterType.Header).Selection.ParagraphFormat.Frame = Frame.TopLine
        TextControl1.HeadersAndFooters.GetItem(HeaderFooterType.Header).Selection.Text = InP
        ' Font sizes here are in twentieths of a point, as in ComboFontSize_SelectedIndexChanged,
        ' so 160 gives an 8 point footer.
        TextControl1.HeadersAndFooters.GetItem(HeaderFooterType.Footer).Selection.FontSize = 160
        TextControl1.HeadersAndFooters.GetItem(HeaderFooterType.Footer).Selection.ParagraphFormat.Frame = Frame.TopLine
        TextControl1.HeadersAndFooters.GetItem(HeaderFooterType.Footer).Selection.Text = "Pag. "
        TextControl1.HeadersAndFooters.GetItem(HeaderFooterType.Footer).Selection.ParagraphFormat.Alignment = HorizontalAlignment.Right
        TextControl1.HeadersAndFooters.GetItem(HeaderFooterType.Footer).PageNumberFields.Add(NumeroPagina)
    End Sub

    ''' <summary>
    ''' Looks up a text field by ID and selects and scrolls to it. The loop does not stop at the
    ''' first match, so if several fields share an ID the last one ends up selected. If no field has
    ''' that ID, nothing changes.
    ''' </summary>
    Public Sub SelectBookmark(ByVal Tx As TXTextControl.TextControl, ByVal Id As Integer)
        Dim Campo As TextField
        For Each Campo In Tx.TextFields
            If Campo.ID = Id Then
                ' The selection starts one position before the field's Start value, and its length
                ' is the field's length.
                Tx.Selection.Start = Campo.Start - 1
                Tx.Selection.Length = Campo.Length
                Campo.ScrollTo()
            End If
        Next
    End Sub

    Public Sub Nuovo()
        ' The save prompt is skipped in the DEMO version, so there the current text is cleared
        ' without asking.
        If _File.Modificato And ClassPrintReport.DEMO = False Then
            Dim Risposta As MsgBoxResult = MsgBox("Salvare il file prima di continuare?", MsgBoxStyle.YesNoCancel, System.Windows.Forms.Application.ProductName)
            If Risposta = MsgBoxResult.Cancel Then
                Exit Sub
            End If
            If Risposta = MsgBoxResult.Yes Then
                Save()
                ' Save clears Modificato only when it writes the file. If the flag is still set,
                ' the save dialog was cancelled or the save failed, and the current text is kept.
                If _File.Modificato Then Exit Sub
            End If
        End If
        TextControl1.Text = ""
        ' Clearing the path makes the next Save show the save dialog instead of overwriting the
        ' last file.
        _fileAperto = ""
    End Sub

    Public Sub Apri()
        Dim Risposta As MsgBoxResult
        If _File.Modificato Then
            ' Unlike Nuovo, this prompt appears in every version, DEMO included.
            Risposta = MsgBox("Salvare il file prima di continuare?", MsgBoxStyle.YesNoCancel, System.Windows.Forms.Application.ProductName)
            If Risposta = MsgBoxResult.Cancel Then
                Exit Sub
            End If
            ' Choosing No discards the changes. Choosing Yes saves through Save, which asks for a
            ' name only when there is no current file. If that save dialog is cancelled or the save
            ' fails, opening stops.
            If Risposta = MsgBoxResult.Yes Then
                Save(False, "Rich Text Format (*.rtf)|*.rtf|Microsoft Word (*.docx)|*.docx|Microsoft Word 97-2003 (*.doc)|*.doc|Adobe PDF (*.pdf)|*.pdf")
                If _File.Modificato Then Exit Sub
            End If
        End If
        Dim dlg As New OpenFileDialog()
        dlg.Filter = "Rich Text Format (*.rtf)|*.rtf|Microsoft Word (*.docx)|*.docx|Microsoft Word 97-2003 (*.doc)|*.doc|Adobe PDF (*.pdf)|*.pdf"
        ' The dialog result is stored in a MsgBoxResult variable. OK has the same value in both
        ' enumerations, so the check below matches an accepted dialog.
        Risposta = dlg.ShowDialog()
        If Risposta = MsgBoxResult.Ok Then
            Dim NomeFile As String = dlg.FileName
            ' FilterIndex counts from 1 in the order of the filter string. For example, choosing
            ' "Microsoft Word (*.docx)" gives 2, which loads the file as WordprocessingML. The
            ' type is taken from the chosen filter and not from the file's extension.
            Select Case dlg.FilterIndex
                Case 1
                    TextControl1.Load(NomeFile, StreamType.RichTextFormat)
                Case 2
                    TextControl1.Load(NomeFile, StreamType.WordprocessingML)
                Case 3
                    TextControl1.Load(NomeFile, StreamType.MSWord)
                Case 4
                    TextControl1.Load(NomeFile, StreamType.AdobePDF)
            End Select
            _fileAperto = NomeFile
            ' A document that has just been loaded counts as unmodified, even though the load may
            ' itself have raised Changed.
            _File.Modificato = False
        End If
    End Sub

    ''' <summary>
    ''' Writes the editor content to a file. The save dialog is shown only when there is no current
    ''' path or when ConNome is True; otherwise _fileAperto is overwritten. If the dialog is
    ''' cancelled, nothing changes and Modificato stays set, and Nuovo and Apri use that to stop.
    ''' </summary>
    Public Sub Save(Optional ByVal ConNome As Boolean = False, Optional ByVal filter As String = "Rich Text Format (*.rtf)|*.rtf|Microsoft Word (*.docx)|*.docx|Microsoft Word 97-2003 (*.doc)|*.doc|Adobe PDF (*.pdf)|*.pdf")
        Dim Impostazioni As New SaveSettings()
        ' Images are written as data inside the saved document.
        Impostazioni.ImageSaveMode = ImageSaveMode.SaveAsData
        Try
            Dim Risultato As DialogResult
            Dim dlg As New SaveFileDialog()
            dlg.Filter = filter
            Dim NomeFile As String = ""
            ' Or evaluates both sides. That does no harm here, because both sides are plain
            ' values.
            If _fileAperto.Length = 0 Or ConNome Then
                Risultato = dlg.ShowDialog()
                NomeFile = dlg.FileName
            Else
                Risultato = DialogResult.OK
                NomeFile = _fileAperto
            End If
            If Risultato = DialogResult.OK Then
                ' DOCX has to be tested before DOC, because Contains("DOC") is also true for
                ' ".DOCX". For example, "report.docx" gives ".DOCX", which takes the first branch
                ' and is saved as WordprocessingML, not as the older Word format.
                If Path.GetExtension(NomeFile).ToUpper().Contains("DOCX") Then
                    TextControl1.Save(NomeFile, StreamType.WordprocessingML, Impostazioni)
                ElseIf Path.GetExtension(NomeFile).ToUpper().Contains("DOC") Then
                    TextControl1.Save(NomeFile, StreamType.MSWord, Impostazioni)
                ElseIf Path.GetExtension(NomeFile).ToUpper().Contains("RTF") Then
                    TextControl1.Save(NomeFile, StreamType.RichTextFormat, Impostazioni)
                ElseIf Path.GetExtension(NomeFile).ToUpper().Contains("PDF") Then
                    TextControl1.Save(NomeFile, StreamType.AdobePDF, Impostazioni)
                End If
                ' After a Save As, the chosen name becomes the current file, so the next plain
                ' Save writes to it without asking.
                _fileAperto = NomeFile
                ' This runs only after the save call returns. A save that throws goes to the Catch
                ' and leaves the document marked as modified.
                _File.Modificato = False
            End If
        Catch ex As Exception
            ' Any error from the dialog or from writing is only shown to the user. The caller
            ' learns of it only because Modificato is still set.
            MsgBox(ex.Message, MsgBoxStyle.Critical, System.Windows.Forms.Application.ProductName)
        End Try
    End Sub

    Public Sub Print()
        ' Sends the document to printing, with an empty string as the document name.
        TextControl1.Print("")
    End Sub

    Public Sub Elimina()
        TextControl1.Clear()
    End Sub

    Public Sub Annulla()
        TextControl1.Undo()
    End Sub

    Public Sub Ripeti()
        TextControl1.Redo()
    End Sub

    Public Sub Carattere()
        TextControl1.FontDialog()
    End Sub

    Private Sub ComboFont_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboFont.SelectedIndexChanged
        ' Applies the font name typed or picked in the combo to the current selection.
        TextControl1.Selection.FontName = ComboFont.Text
    End Sub

    Private Sub ToggleBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleBold.Click
        ' The toggle's new Pressed state is written to the selection, so the button shows bold on
        ' or off rather than flipping the selection's current value.
        TextControl1.Selection.Bold = ToggleBold.Pressed
    End Sub

    Private Sub ComboFontSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboFontSize.SelectedIndexChanged
        Dim Dimensione As Double
        ' The combo shows points, while the control uses twentieths of a point. For example,
        ' "10.5" becomes 210. Text that does not parse is ignored.
        If Double.TryParse(ComboFontSize.Text, Dimensione) Then TextControl1.Selection.FontSize = CInt(Dimensione * 20)
    End Sub

    Private Sub ToggleItalic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleItalic.Click
        TextControl1.Selection.Italic = ToggleItalic.Pressed
    End Sub

    Private Sub ToggleUnderline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleUnderline.Click
        If ToggleUnderline.Pressed Then
            ' Only single underline is set here. Any other underline style in the selection is
            ' replaced by Single or None.
            TextControl1.Selection.Underline = FontUnderlineStyle.Single
        Else
            TextControl1.Selection.Underline = FontUnderlineStyle.None
        End If
    End Sub
    Private Sub ColorText_SelectedColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColorText.SelectedColorChanged
        Try
            ' Errors are caught and discarded, so if the color cannot be applied the selection
            ' simply keeps its old color.
            If Not TextControl1.Selection Is Nothing Then TextControl1.Selection.ForeColor = ColorText.Color
        Catch ex As Exception
        End Try

    End Sub

    Private Sub ColorBack_SelectedColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColorBack.SelectedColorChanged
        Try
            If Not TextControl1.Selection Is Nothing Then TextControl1.Selection.TextBackColor = ColorBack.Color
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ColorText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorText.Click
        ' A click on the color button applies the color already chosen, without waiting for a
        ' change of color.
        TextControl1.Selection.ForeColor = ColorText.Color
    End Sub

    Private Sub ColorBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorBack.Click
        TextControl1.Selection.TextBackColor = ColorBack.Color
    End Sub

    ''' <summary>
    ''' Each toggle is pressed only if the selection's alignment equals its own value, so at most
    ''' one of the four shows pressed. If the alignment is none of the four, all four are released.
    ''' </summary>
    Private Sub UpdateToggleParagrafo()
        ToggleTextLeft.Pressed = TextControl1.Selection.ParagraphFormat.Alignment = HorizontalAlignment.Left
        ToggleTextCenter.Pressed = TextControl1.Selection.ParagraphFormat.Alignment = HorizontalAlignment.Center
        ToggletextRight.Pressed = TextControl1.Selection.ParagraphFormat.Alignment = HorizontalAlignment.Right
        ToggleTextGiust.Pressed = TextControl1.Selection.ParagraphFormat.Alignment = HorizontalAlignment.Justify
    End Sub

    Private Sub ToggleTextGiust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleTextGiust.Click
        ' Each alignment handler sets the alignment first and then refreshes all four toggles, so
        ' clicking one also releases the other three.
        TextControl1.Selection.ParagraphFormat.Alignment = HorizontalAlignment.Justify
        UpdateToggleParagrafo()
    End Sub

    Private Sub ToggleTextLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleTextLeft.Click
        TextControl1.Selection.ParagraphFormat.Alignment = HorizontalAlignment.Left
        UpdateToggleParagrafo()
    End Sub

    Private Sub ToggleTextCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleTextCenter.Click
        TextControl1.Selection.ParagraphFormat.Alignment = HorizontalAlignment.Center
        UpdateToggleParagrafo()
    End Sub

    Private Sub ToggletextRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggletextRight.Click
        TextControl1.Selection.ParagraphFormat.Alignment = HorizontalAlignment.Right
        UpdateToggleParagrafo()
    End Sub

    ''' <summary>
    ''' Copies the selection's formatting back into the ribbon controls so they match the text at
    ''' the caret. It is called after a click, after arrow-key moves and when the form is shown.
    ''' </summary>
    Private Sub UpdateCarattereParagrafo()
        ComboFont.Text = TextControl1.Selection.FontName
        ' The size is stored in twentieths of a point, so it is divided by 20 to show points. For
        ' example, 240 is shown as 12.
        ComboFontSize.Text = TextControl1.Selection.FontSize / 20.0
        ColorText.Color = TextControl1.Selection.ForeColor
        ColorBack.Color = TextControl1.Selection.TextBackColor
        ToggleBold.Pressed = TextControl1.Selection.Bold
        ToggleItalic.Pressed = TextControl1.Selection.Italic
        ToggleUnderline.Pressed = TextControl1.Selection.Underline <> FontUnderlineStyle.None
        UpdateToggleParagrafo()
    End Sub

    ''' <summary>
    ''' Only caret moves with the arrow keys refresh the ribbon. Typing or other keys leave the
    ''' ribbon as it was.
    ''' </summary>
    Private Sub TextControl1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextControl1.KeyUp
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Down
                UpdateCarattereParagrafo()
        End Select
    End Sub

    Private Sub trova()
        TextControl1.Find()
    End Sub
    Private Sub ButtonTrova_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTrova.Click
        trova()
    End Sub

    Private Sub ButtonSostituisci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSostituisci.Click
        TextControl1.Replace()
    End Sub

    Private Sub ButtonElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina.Click
        TextControl1.Clear()
    End Sub

    ''' <summary>
    ''' No Handles clause; ExecuteRibbon calls this for the select-all ribbon items.
    ''' </summary>
    Private Sub ButtonSelezionaTutto_Click(sender As System.Object, e As System.EventArgs)
        TextControl1.SelectAll()
    End Sub

    Private Sub Copia()
        TextControl1.Copy()
    End Sub
    Private Sub ButtonCopia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCopia.Click
        Copia()
    End Sub

    Private Sub incolla()
        TextControl1.Paste()
    End Sub
    Private Sub ButtonIncolla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonIncolla.Click
        incolla()
    End Sub

    Private Sub taglia()
        TextControl1.Cut()
    End Sub
    Private Sub ButtonTaglia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTaglia.Click
        taglia()
    End Sub

    Private Sub ButtonAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAnnulla.Click
        TextControl1.Undo()
    End Sub

    Private Sub ButtonRipeti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRipeti.Click
        TextControl1.Redo()
    End Sub

    Private Sub paragrafo()
        TextControl1.ParagraphFormatDialog()
    End Sub
    Private Sub GroupCarattere_DialogLauncherClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupCarattere.DialogLauncherClick
        paragrafo()
    End Sub

    Private Sub RibbonButton2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton2.Click
        ' Inserts a section break, and the new section begins on a new page.
        TextControl1.Sections.Add(SectionBreakKind.BeginAtNewPage)
    End Sub

    Private Sub RibbonButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton1.Click
        Dim img As New Image()
        ' Inserts an image, aligned left, that moves with the text and pushes the surrounding text
        ' aside.
        TextControl1.Images.Add(img, HorizontalAlignment.Left, -1, ImageInsertionMode.MoveWithText Or ImageInsertionMode.DisplaceText)
    End Sub
    ''' <summary>
    ''' Brings the ribbon in line with the editor's view mode and zoom, and applies the grid-line
    ''' toggle to the tables. The slider, the ribbon slider and the percent label are all set from
    ''' the same ZoomFactor, so they always show the same value.
    ''' </summary>
    Private Sub UpdateVisualizza()
        ButtonLayStampa.Pressed = TextControl1.ViewMode = ViewMode.PageView
        ButtonPaginaIntera.Pressed = TextControl1.ViewMode = ViewMode.Normal
        ZoomTracker.Value = TextControl1.ZoomFactor
        RibbonZoomTracker.Value = TextControl1.ZoomFactor
        RibbonLabelZoom.Text = TextControl1.ZoomFactor.ToString + "%"
        If Not TextControl1.Tables Is Nothing Then
            ' Grid lines are driven from ToggleGriglia's Pressed state. Changing that toggle
            ' therefore only needs a call to this method.
            TextControl1.Tables.GridLines = ToggleGriglia.Pressed
        End If
    End Sub
    ''' <summary>
    ''' Handles both the print layout toggle and RibbonLayout.
    ''' </summary>
    Private Sub RibbonToggleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLayStampa.Click, RibbonLayout.Click
        TextControl1.ViewMode = ViewMode.PageView
        UpdateVisualizza()
    End Sub
    ''' <summary>
    ''' Handles both the draft toggle and RibbonBozza, switching to the Normal view.
    ''' </summary>
    Private Sub RibbonButton3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPaginaIntera.Click, RibbonBozza.Click
        TextControl1.ViewMode = ViewMode.Normal
        UpdateVisualizza()
    End Sub
    Private Sub RibbonToggleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UpdateVisualizza()
    End Sub
    ''' <summary>
    ''' Opens the section's header for editing. A first-page header is preferred over the normal
    ''' header; if the section has neither, a normal header is created and set to activate on click.
    ''' Any error is discarded, so the button then does nothing.
    ''' </summary>
    Private Sub ButtonIntestazionePiepagina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonIntestazionePiepagina.Click
        Try
            Dim section As Section = TextControl1.Sections.GetItem()
            Dim header As HeaderFooter = Nothing

            If Not section.HeadersAndFooters.GetItem(HeaderFooterType.FirstPageHeader) Is Nothing Then
                header = section.HeadersAndFooters.GetItem(HeaderFooterType.FirstPageHeader)
            ElseIf Not section.HeadersAndFooters.GetItem(HeaderFooterType.Header) Is Nothing Then
                header = section.HeadersAndFooters.GetItem(HeaderFooterType.Header)
            Else
                section.HeadersAndFooters.Add(HeaderFooterType.Header)
                TextControl1.HeaderFooterActivationStyle = HeaderFooterActivationStyle.ActivateClick
                header = section.HeadersAndFooters.GetItem(HeaderFooterType.Header)
            End If

            header.Activate()

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Same steps as the header button, but for footers: the first-page footer first, then the
    ''' normal footer, creating a normal footer if there is none.
    ''' </summary>
    Private Sub ButtonFooter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFooter.Click
        Try
            Dim section As Section = TextControl1.Sections.GetItem()
            Dim header As HeaderFooter = Nothing

            If Not section.HeadersAndFooters.GetItem(HeaderFooterType.FirstPageFooter) Is Nothing Then
                header = section.HeadersAndFooters.GetItem(HeaderFooterType.FirstPageFooter)
            ElseIf Not section.HeadersAndFooters.GetItem(HeaderFooterType.Footer) Is Nothing Then
                header = section.HeadersAndFooters.GetItem(HeaderFooterType.Footer)
            Else
                section.HeadersAndFooters.Add(HeaderFooterType.Footer)
                TextControl1.HeaderFooterActivationStyle = HeaderFooterActivationStyle.ActivateClick
                header = section.HeadersAndFooters.GetItem(HeaderFooterType.Footer)
            End If

            header.Activate()

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Also handles clicks on C1StatusBar1. It shows the page at the caret and refreshes the
    ''' formatting controls.
    ''' </summary>
    Private Sub TextControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextControl1.Click, C1StatusBar1.Click
        RibbonLabelPage.Text = TextControl1.InputPosition.Page
        UpdateCarattereParagrafo()
    End Sub

    ''' <summary>
    ''' No Handles clause; ExecuteRibbon calls this for the table insert items. Only when the insert
    ''' dialog returns OK is the table tab enabled and brought to the front.
    ''' </summary>
    Private Sub ButtonTable_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim frm As New frmInsertTable()
        frm.Tx = TextControl1
        If (frm.ShowDialog() = DialogResult.OK) Then
            TabTabella_.Enabled = True
            TabTabella_.Selected = True
        End If
    End Sub

    Private Sub ButtonSelTabella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSelTabella.Click
        ' GetItem with no argument gives the table at the current input position, or Nothing when
        ' the caret is outside any table. The Nothing check keeps these buttons from doing
        ' anything outside a table.
        Dim tab As Table = TextControl1.Tables.GetItem()
        If Not tab Is Nothing Then tab.Select()
    End Sub

    Private Sub ButtonSelRiga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSelRiga.Click
        Dim tab As Table = TextControl1.Tables.GetItem()
        If Not tab Is Nothing Then tab.Rows.GetItem().Select()
    End Sub

    Private Sub ButtonSelCella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSelCella.Click
        Dim tab As Table = TextControl1.Tables.GetItem()
        If Not tab Is Nothing Then tab.Cells.GetItem().Select()
    End Sub

    Private Sub ButtonEliminaColonna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminaColonna.Click
        Dim tab As Table = TextControl1.Tables.GetItem()
        If Not tab Is Nothing Then tab.Columns.Remove()
    End Sub

    Private Sub ButtonEliminaTabella_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonEliminaTabella.Click
        ' Removes a table without first checking that the caret is in one.
        TextControl1.Tables.Remove()
    End Sub


    Private Sub ButtonEliminaRiga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextControl1.Tables.GetItem().Rows.Remove()
    End Sub


    Private Sub ButtonInsColonnaSx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInsColonnaSx.Click
        Dim tab As Table = TextControl1.Tables.GetItem()
        If Not tab Is Nothing Then tab.Columns.Add(TableAddPosition.Before)
    End Sub

    Private Sub ButtonInsColonnaDx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInsColonnaDx.Click
        Dim tab As Table = TextControl1.Tables.GetItem()
        If Not tab Is Nothing Then tab.Columns.Add(TableAddPosition.After)
    End Sub

    Private Sub ButtonInsRigaUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInsRigaUP.Click
        Dim tab As Table = TextControl1.Tables.GetItem()
        ' Adds one row above the current row; ButtonInsertRigaDown_Click adds it below instead.
        If Not tab Is Nothing Then tab.Rows.Add(TableAddPosition.Before, 1)
    End Sub

    Private Sub ButtonInsertRigaDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInsertRigaDown.Click
        Dim tab As Table = TextControl1.Tables.GetItem()
        If Not tab Is Nothing Then tab.Rows.Add(TableAddPosition.After, 1)
    End Sub

    Private Sub ButtonEliminaRiga_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminaRiga.Click
        Dim tab As Table = TextControl1.Tables.GetItem()
        If Not tab Is Nothing Then tab.Rows.Remove()
    End Sub

    Private Sub ZoomTracker_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomTracker.ValueChanged
        ' The slider value is used directly as the zoom percentage.
        TextControl1.ZoomFactor = ZoomTracker.Value
        UpdateVisualizza()
    End Sub

    Private Sub ToggleGriglia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleGriglia.Click
        UpdateVisualizza()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Opens the bookmarks window without blocking (Show, not ShowDialog), kept above other
        ' windows near the lower right corner of this form.
        Dim FM As New FormSegnalibri

        FM.StartPosition = FormStartPosition.Manual
        ' With manual placement, Left and Top are screen coordinates, so this form's position is
        ' added to its size.
        FM.Left = Me.Left + Me.Width - FM.Width - 30
        FM.Top = Me.Top + Me.Height - FM.Height
        FM.TopMost = True

        ' FormSegnalibri is shown without an owner, and a new instance opens on each click.
        FM.Show()
    End Sub

    Private Sub TagliaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagliaToolStripMenuItem1.Click
        taglia()
    End Sub

    Private Sub CopiaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopiaToolStripMenuItem1.Click
        Copia()
    End Sub

    Private Sub IncollaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncollaToolStripMenuItem1.Click
        incolla()
    End Sub

    Private Sub ParagrafoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParagrafoToolStripMenuItem1.Click
        paragrafo()
    End Sub

    Private Sub TrovaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrovaToolStripMenuItem1.Click
        trova()
    End Sub
    Private Sub RibbonButton3_Click_3(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonButton3.Click
        TextControl1.TableFormatDialog()
    End Sub

    ''' <summary>
    ''' Double-clicking the application menu closes the form.
    ''' </summary>
    Private Sub RibbonApplicationMenu1_DoubleClick(sender As Object, e As EventArgs) Handles RibbonApplicationMenu1.DoubleClick
        Me.Close()
    End Sub

    Private Sub FormOutput_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    Private Sub FormOutput_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape only sets ClassPrintReport.IsClosed and does not close the form here. The same
        ' check is made in TextControl1_KeyDown, because keys typed in the editor reach its own
        ' KeyDown.
        If e.KeyCode = Keys.Escape Then
            ClassPrintReport.IsClosed = True
        End If
    End Sub

    Private Sub TextControl1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextControl1.KeyDown
        If e.KeyCode = Keys.Escape Then
            ClassPrintReport.IsClosed = True
        End If
    End Sub

    Private Sub RibbonGroup12_DialogLauncherClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonGroup12.DialogLauncherClick

    End Sub

    Private Sub RibbonMarginInf_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonMarginInf.ValueChanged

    End Sub

    Private Sub RibbonGroup13_DialogLauncherClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonGroup13.DialogLauncherClick

    End Sub

    ''' <summary>
    ''' Polls the editor to enable the table commands only where they apply, and to sync the ruler
    ''' and status bar visibility with their ribbon check boxes. Errors are skipped so that a failed
    ''' check does not stop the ticks.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        If Not TextControl1.Tables Is Nothing Then
            RibbonInserisciTabella.Enabled = TextControl1.Tables.CanAdd
            Dim Tabella As Table = TextControl1.Tables.GetItem()
            ' Row and column insertion need both a table at the caret and room for another row or
            ' column. AndAlso skips the CanAdd check when there is no table.
            RibbonInserisciRiga.Enabled = Not Tabella Is Nothing AndAlso Tabella.Rows.CanAdd
            RibbonInserisciColonna.Enabled = Not Tabella Is Nothing AndAlso Tabella.Columns.CanAdd
            RibbonSelezioneTabella.Enabled = Not Tabella Is Nothing
            RibbonCancellaTabella.Enabled = Not Tabella Is Nothing
            RibbonPriprietaTabella.Enabled = Not Tabella Is Nothing
        End If
        RulerBar2.Visible = RibbonRighello.Checked
        RulerBar1.Visible = RibbonRighello.Checked
        StatusBar1.Visible = RibbonBarraDiStato.Checked
        ' The two status bars are kept opposite, so exactly one of them is visible at any time.
        C1StatusBar1.Visible = Not StatusBar1.Visible
    End Sub

    Private Sub RibbonMarginSin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonMarginSin.ValueChanged

    End Sub

    Private Sub ExecuteRibbon(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Command8.Click, C1CommandRight.Click, C1CommandLeft.Click, C1CommandItalic.Click, C1CommandCenter.Click, C1CommandBold.Click, C1CommandControl2.Click, C1CommandControl1.Click
        ' Items are told apart by name; those with a handler of their own are not listed. Saving,
        ' exporting and printing are not available in the DEMO, TRIAL and LITE versions.
        Select Case sender.Name
            Case "RibbonNuovo", "RibbonButtonNuovo"
                Nuovo()
            Case "ButtonApri", "RibbonButtonApri"
                Apri()
            Case "RibbonSalva", "RibbonButtonSalva", "RibbonSplitButtonSalva"
                ' VersioneDiProva gets the notify icon and returns True in the limited versions,
                ' and in that case the command is skipped.
                If Not ClassPrintReport.VersioneDiProva(NotifyIcon1) Then Save()
            Case "RibbonButtonSalvaConNome"
                If Not ClassPrintReport.VersioneDiProva(NotifyIcon1) Then Save(True)
            Case "RibbonWord"
                ' The export items force the dialog and offer only one format, so the Save
                ' method's extension checks pick that format's stream type.
                If Not ClassPrintReport.VersioneDiProva(NotifyIcon1) Then Save(True, "Microsoft Word (*.docx)|*.docx")
            Case "RibbonRTF"
                If Not ClassPrintReport.VersioneDiProva(NotifyIcon1) Then Save(True, "Rich Text Format (*.rtf)|*.rtf")
            Case "RibbonPDF"
                If Not ClassPrintReport.VersioneDiProva(NotifyIcon1) Then Save(True, "Adobe PDF (*.pdf)|*.pdf")
            Case "RibbonStampa", "RibbonButtonStampa"
                If Not ClassPrintReport.VersioneDiProva(NotifyIcon1) Then Print()
            Case "RibbonAnteprima"
                Anteprima()
            Case "MenuButtonTaglia"
                taglia()
            Case "MenuCopia"
                Copia()
            Case "MenuIncolla"
                incolla()
            Case "RibbonSplitButtonSeleziona", "RibbonSelezionaTutto"
                ButtonSelezionaTutto_Click(sender, e)
            Case "RibbonButtonsegnalibro"
                ToolStripMenuItem1_Click(sender, e)
            ' C1Command8 is listed by name because it is also subscribed through the Handles
            ' clause above.
            Case "RibbonButtonElencoPuntato", "MenuElenchiPuntati", "C1Command8"
                TextControl1.Selection.ListFormat = New ListFormat With {.Type = ListType.Bulleted}
            Case "RibbonButtonElencoNumerato"
                TextControl1.Selection.ListFormat = New ListFormat With {.Type = ListType.Numbered}
            Case "C1CommandBold"
                ' Unlike ToggleBold, these commands flip the selection's current value instead of
                ' reading a toggle's state.
                TextControl1.Selection.Bold = Not TextControl1.Selection.Bold
            Case "C1CommandItalic"
                TextControl1.Selection.Italic = Not TextControl1.Selection.Italic
            Case "C1CommandLeft"
                ToggleTextLeft_Click(sender, e)
            Case "C1CommandCenter"
                ToggleTextCenter_Click(sender, e)
            Case "C1CommandRight"
                ToggletextRight_Click(sender, e)
            Case "C1CommandControl2"
                TextControl1.Selection.FontName = ComboBoxFont.Text
            Case "C1CommandControl1"
                ' The text is converted to a whole number before the factor of 20 is applied, so
                ' "10.5" gives 200 (CInt rounds half to even), not 210. Text that is not numeric
                ' makes CInt throw.
                TextControl1.Selection.FontSize = CInt(ComboBoxFontH.Text) * 20
            Case "RibbonSplitButtonTabella", "RibbonInserisciTabella"
                ButtonTable_Click(sender, e)
            Case "RibbonInserisciRiga"
                ButtonInsertRigaDown_Click(sender, e)
            Case "RibbonInserisciColonna"
                ButtonInsColonnaDx_Click(sender, e)
            Case "RibbonSelezioneTabella"
                ButtonSelTabella_Click(sender, e)
            Case "RibbonCancellaTabella"
                ButtonEliminaTabella_Click(sender, e)
            Case "RibbonPriprietaTabella"
                RibbonButton3_Click_3(sender, e)
            Case "RibbonTableGrid"
                ' Flips the grid toggle and then reapplies it to the tables through
                ' UpdateVisualizza.
                ToggleGriglia.Pressed = Not ToggleGriglia.Pressed
                UpdateVisualizza()
            Case "RibbonZoom100", "RibbonZoom"
                TextControl1.ZoomFactor = 100
                UpdateVisualizza()
            Case "RibbonMargini", "RibbonMarginSup", "RibbonMarginInf", "RibbonMarginSin", "RibbonMarginDx"
                ' Any one margin box reads all four boxes again, so changing one also reapplies
                ' the other three before setMargins.
                MargSup = RibbonMarginSup.Value : MargInf = RibbonMarginInf.Value
                MargSin = RibbonMarginSin.Value : MargDes = RibbonMarginDx.Value
                setMargins()
            Case "RibbonRientroSin", "RibbonRientroDx", "RibbonspaziaturaSup", "RibbonspaziaturaInf"
                ' Indents and paragraph spacing are all read again together, as with the margins,
                ' before SetSpaziatura applies them.
                RientroSinistra = RibbonRientroSin.Value : RientroDestra = RibbonRientroDx.Value
                SpaziaturaPrima = RibbonspaziaturaSup.Value : SpaziaturaDopo = RibbonspaziaturaInf.Value
                SetSpaziatura()
        End Select
    End Sub

    Private Sub RibbonZoomTracker_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonZoomTracker.ValueChanged
        ' Mirrors ZoomTracker_ValueChanged for the ribbon's own slider. UpdateVisualizza then
        ' copies the value back to both sliders.
        TextControl1.ZoomFactor = RibbonZoomTracker.Value
        UpdateVisualizza()
    End Sub

    Private Sub FormOutput_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' The editor gets focus first, so the formatting read from its selection matches where the
        ' caret starts.
        TextControl1.Focus()
        UpdateCarattereParagrafo()
    End Sub

    Private Sub RibbonButton4_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonButton4.Click
        ' Shows the product name and version in a message box, with the button's text as the
        ' title.
        MessageBox.Show(Application.ProductName & " " & Application.ProductVersion, RibbonButton4.Text)
    End Sub

End Class
