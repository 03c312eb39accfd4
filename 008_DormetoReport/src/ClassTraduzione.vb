''' <summary>
''' Translates Windows Forms and ComponentOne screens from a built-in table of captions keyed by
''' number, with Italian, English, Spanish and Romanian text in its columns. The table is filled
''' lazily on the first call to lr, which returns the text for an ID in the column given by
''' ClassPrintReport._selectedLanguage and otherwise the caller's default. translateForm and
''' translateControls walk a control tree, opening ribbons, input panels, toolbars and tool strips
''' into their items, and hand each element to translateCore, which picks the properties to set by
''' exact runtime type. An element takes its ID either from Tag or from a number written as its own
''' text, and with no matching entry it keeps its current text.
''' </summary>
Public Class ClassTraduzione

    ''' <summary>
    ''' Lookup table shared by every caller: column 0 holds the ID as numeric text, columns 1, 2, 3
    ''' and 5 hold the Italian, English, Spanish and Romanian captions, and column 4 repeats the
    ''' English one. Row 0 is never filled, and M stays Nothing until lr first runs.
    ''' </summary>
    Private Shared M(,) As String

    ''' <summary>
    ''' Turns each source line into one row of M. Every line must split on "*" into at least five
    ''' parts, or reading Y(4) throws; the spaces padding each part are trimmed away.
    ''' </summary>
    Private Shared Sub loadResources()
        ReDim M(100, 5)
        ' Index 0 is left empty, so the lines start at 1, and a line's index need not equal the ID
        ' written inside it.
        Dim X(80) As String
        Dim Z, I As Integer
        Dim Y
        X(1) = "2   *   File    *   File * Archivo * Fisier"
        X(2) = "3   *   Nuovo   *   New *    Nuevo  *   Nou"
        X(3) = "4   *   Apri    *   Open    *   &Abrir...   *   Deschide"
        X(4) = "5   *   Salva con nome  *   Save &As... *   Guardar &como...    *   Salveaza cu nume"
        X(5) = "6   *   Salva * Save * Guardar * Salveaza"
        X(6) = "7   *   Stampa  *   Print   *    Imprimir   *   Tiparire"
        X(7) = "8   *   Esci    *   Exit    *    Salir  *   Iesire"
        X(8) = "9   *   Copia * Copy * Copiar * Copiaza"
        X(9) = "10  *   Documento * Document * Documento * Document"
        X(10) = "11  *   Layout di stampa    *   Print Layout    *    Diseño de impresión    *   Previzualizare tiparire"
        X(11) = "12  *   Bozza   *   Draft   *    Proyecto de    *   Schita"
        X(12) = "13  *   Righello * Ruler * Regla * Rigla"
        X(13) = "14  *   Barra di stato  *   Status Bar  *   Barra de estado *   Bara de stare"
        X(14) = "15  *   Mostra nascondi *   Show Hide   *   Mostrar Ocultar *   Arata ascunde"
        X(15) = "16  *   Trova * Find * Buscar * Cauta"
        X(16) = "17  *   Trova e sostituisci *   Find and Replace    *   Buscar y reemplazar *   Cauta si Inlocuieste"
        X(17) = "18  *   Vai *   Goto    *   Ir a    *   Mergi la"
        X(18) = "19  *   Elenchi puntati *   Bullets *   Viñetas *   Liste cu marcatori"
        X(19) = "20  *   Elenchi numerati    *   Numbering   *   Numeración  *   Liste numerotare"
        X(20) = "21  *   Seleziona   *   Select  *   Seleccionar     *   Selectare"
        X(21) = "22  *   Seleziona tutto *   Select All  *   Seleccionar todo    *   Selectare tot"
        X(22) = "23  *   Colore evidenziato  *   Highlight color *   Destacar el color   *   Culoare evidentiata"
        X(23) = "24  *   Carattere   *   Character   *   Tipo de fuente  *   Caracter"
        X(24) = "25  *   Incolla * Paste * Pegar * Lipeste"
        X(25) = "26  *   Taglia * Cut * Cortar * Taie"
        X(26) = "27  *   Grassetto * Bold * Negrita * Ingrosat"
        X(27) = "28  *   Corsivo * Italic * Cursivo * Italic"
        X(28) = "29  *   Sottolinea * Underline * Subrayar * Subliniat"
        X(29) = "30  *   Font Color  *   Font Color  *   Color de fuente *   Culoare Font"
        X(30) = "31  *   Allinea  sinistra   *   Left Justified  *   Alineación a la izquierda   *   Aliniat la stanga"
        X(31) = "32  *   Centrato * Centred * Centrado * Centrat"
        X(32) = "33  *   Allinea destra  *   Right Justified *   Alineación a la derecha *   Aliniat la dreapta"
        X(33) = "34  *   Tabella * Table * Tabla * Tabel"
        X(34) = "35  *   Inserisci tabella   *   Insert &table   *   Insertar tabla  *   Inserare tabel"
        X(35) = "36  *   Inserisci riga  *   Insert Row  *   Insertar fila   *   Inserare rand"
        X(36) = "37  *   Inserisci colonna   *   Insert &Column  *   Insertar columna    *   Inserare coloana"
        X(37) = "38  *   Selezione tabella   *   &Select Table   *   Seleccionar tabla   *   Selectare tabel"
        X(38) = "39  *   Cancella tabella    *   &Delete Table   *   Borrar tabla    *   Sterge tabel"
        X(39) = "40  *   Visualizza * View * Ver * Vizualizare"
        X(40) = "41  *   Zoom 100%   *   Zoom 100%   *   Zoom 100%   *   Zoom 100%"
        X(41) = "42  *   Zoom        *   Zoom        * Zoom * Zoom"
        X(42) = "43  *   Formato * Format * Format * Format"
        X(43) = "44  *   Modifica * Edit * Editar * Editare"
        X(44) = "45  *   Annulla *   Undo    *   &Deshacer   *   Undo"
        X(45) = "46  *   Ripeti * Redo * Rehacer * Redo"
        X(46) = "47  *   Inserisci * Insert * Insertar * Inserare"
        X(47) = "48  *   Immagine * Image * Imagen * Imagine"
        X(48) = "49  *   Proprietà * Property * Propiedad * Proprietati"
        X(49) = "50  *   Documento di Word Doc/Docx  *   Doc/Docx Word Document  *   Documento de Word Doc/Docx  *   Document Word Doc/Docx"
        X(50) = "51  *   Documento RTF   *   RTF Document    *   Documento RTF   *   Document RTF"
        X(51) = "52  *   Documento PDF   *    PDF Document   *   Documento PDF   *   Document  PDF"
        X(52) = "53  *   Segnalibro * Bookmark * Mostradores * Bookmark"
        X(53) = "54  *   Dynamic Zoom * Dynamic Zoom * Dynamic Zoom * Dynamic Zoom"
        X(54) = "55  *   Layout di pagina   *    Page layout   *   Page layout   *   Aranjare paginã"
        X(55) = "56  *   Imposta pagina * Page setup * Page setup * Setãri paginã"
        X(56) = "57  *   Margini * Margins * Margins * Margini"
        X(57) = "58  *   Superiore * Top    * Top    * Sus"
        X(58) = "59  *   Inferiore * Bottom * Bottom * Jos"
        X(59) = "60  *   Paragrafo * Paragraph  * Paragraph * Paragraf"
        X(60) = "61  *   Rientro  * Indent      * Indent   * Indentare"
        X(61) = "62  *   Sinistra  * Left       * Left      * Stânga"
        X(62) = "63  *   Destra    * Right      * Right     * Dreapta"
        X(63) = "64  *   Spaziatura * Spacing    * Spacing   * Spatiere"
        X(64) = "65  *   Prima      * Before     * Before    * Înainte"
        X(65) = "66  *   Dopo       * After      * After     * Dupã"
        X(66) = "67  *   Sinistra  * Left   * Left   * Stânga"
        X(67) = "68  *   Destra    * Right  * Right  * Dreapta"
        X(67) = "69  *   Aggiorna    * Updates  * Actualización  * Updates"
        X(68) = "68  *   Pagina      * Page number  * Page number  * Page number"
        X(69) = "69  *   Word Count  * Word Count   * Word Count   * Word Count"
        X(70) = "70  *   Lingua      * Language     * Language     * Language"
        X(71) = "71  *   No borders  * No borders   * No borders   * No borders"
        X(72) = "72  *   Layout di stampa  * Print layout   * Print layout   * Print layout"
        X(73) = "73  *   Lettura schermo intero  * Full screen reading   * Print layout   * Print layout"
        X(74) = "74  *   Layout web  * Layout web   * Layout web   * Layout web"
        X(75) = "75  *   Zoom slider  * Zoom slider   * Zoom slider   * Zoom slider"
        X(76) = "76  *   Giustificato  * Justified   * Justificado   * Justificat"
        X(77) = "77  *    Intestazione  *Heading     *Encabezado   *   Antet "
        X(78) = "78  *    Piè di pagina  *Page footer   *Pie de página   *Subsol paginã"
        X(79) = "79  *    Griglia  *Grid   *Cuadrícula   *Grid"
        X(80) = "80  *    Indice  *Index   *Índice   *Index"

        Z = UBound(X)
        ' The earlier ReDim is replaced here: Z is 80, so M becomes 81 rows by 6 columns, sized by
        ' the line array.
        ReDim M(Z, 5)
        For I = 1 To Z
            ' For "6   *   Salva * Save * Guardar * Salveaza" this gives five parts, so the row
            ' gets ID "6", Italian "Salva", English "Save", Spanish "Guardar" and Romanian
            ' "Salveaza".
            Y = Split(X(I), "*")
            ' Int accepts the padded text, so "6   " is stored as "6"; a first part that is not
            ' numeric throws.
            M(I, 0) = Int(Y(0))
            M(I, 1) = Trim(Y(1))
            M(I, 2) = Trim(Y(2))
            M(I, 3) = Trim(Y(3))
            M(I, 5) = Trim(Y(4))
            ' Column 4 gets the English text again, so a language index of 4 shows English
            ' captions.
            M(I, 4) = Trim(Y(2))
        Next I

    End Sub

    ''' <summary>
    ''' Returns the caption for ID in the current language. The scan stops at the first row whose ID
    ''' matches, so where two rows share an ID the lower row wins. An empty cell in the chosen
    ''' column falls back to the Italian column 1, and an ID with no row, or with both cells empty,
    ''' returns Default. Example: ID 6 with _selectedLanguage 3 returns "Guardar".
    ''' </summary>
    Public Shared Function lr(ID As Integer, Optional ByVal [Default] As String = "") As String
        ' Every translation routine reaches the table through this function, so this check is what
        ' loads it on first use.
        If M Is Nothing Then loadResources()
        Dim C, R As String
        R = ""
        ' ID 0 means no translation; an unset Tag or a text with no leading number converts to 0,
        ' so such elements keep their default.
        If ID = 0 Then
            lr = [Default]
            Exit Function
        End If

        For H As Integer = 0 To UBound(M)
            ' M(H, 0) is text and ID an Integer, so the comparison is numeric; the empty row 0
            ' cannot match because ID 0 has already returned.
            If M(H, 0) = ID Then
                ' The language index selects the column directly, so it must lie between 0 and 5
                ' or this line throws.
                C = M(H, ClassPrintReport._selectedLanguage)
                If C.Length <> 0 Then R = C Else R = M(H, 1)
                Exit For
            End If
        Next H
        If R.Length = 0 Then R = [Default]

        Return R
    End Function

    ''' <summary>
    ''' The control tree is translated first, so if the caption line below throws, the controls are
    ''' already translated.
    ''' </summary>
    Public Shared Sub translateForm(ByRef frm As Form)
        translateControls(frm.Controls)
        ' The current caption is the default, so a form whose Tag has no entry keeps its title. A
        ' non-numeric Tag throws here, because this call is outside translateCore's Try.
        frm.Text = lr(frm.Tag, frm.Text)
    End Sub

    ''' <summary>
    ''' Walks a control collection depth first, translating a control's children before the control
    ''' itself. The tests use Is on the exact runtime type, so a class derived from one of these
    ''' four types skips its branch and goes to translateCore, which also matches exact type names.
    ''' </summary>
    Public Shared Sub translateControls(ByRef controls As Control.ControlCollection)
        For Each obj As Control In controls
            If obj.Controls.Count > 0 Then translateControls(obj.Controls)

            ' A ribbon's tabs, groups, items, menus, application menu panes and configuration
            ' toolbar are not child controls, so each is visited explicitly here.
            If obj.GetType Is GetType(C1.Win.C1Ribbon.C1Ribbon) Then
                With CType(obj, C1.Win.C1Ribbon.C1Ribbon)
                    For Each tb As C1.Win.C1Ribbon.RibbonTab In .Tabs
                        translateCore(tb)
                        For Each xgrp As C1.Win.C1Ribbon.RibbonGroup In tb.Groups
                            translateCore(xgrp)
                            For Each x As Object In xgrp.Items
                                translateCore(x)
                                If x.GetType Is GetType(C1.Win.C1Ribbon.RibbonMenu) Then
                                    translateCore(x)
                                    For Each xi In CType(x, C1.Win.C1Ribbon.RibbonMenu).Items
                                        translateCore(xi)
                                    Next
                                End If
                            Next
                        Next
                    Next
                    For Each xi In .ApplicationMenu.LeftPaneItems
                        translateCore(xi)
                    Next
                    For Each xi In .ApplicationMenu.RightPaneItems
                        translateCore(xi)
                    Next
                    For Each xi In .ApplicationMenu.BottomPaneItems
                        translateCore(xi)
                    Next
                    For Each xi In .ConfigToolBar.Items
                        translateCore(xi)
                    Next
                End With
                ' Continue For skips the final translateCore call, so a container handled above
                ' gets no caption from its own Tag.
                Continue For
            End If

            ' Only the top level of the panel's Items is visited.
            If obj.GetType Is GetType(C1.Win.C1InputPanel.C1InputPanel) Then
                With CType(obj, C1.Win.C1InputPanel.C1InputPanel)
                    For Each g As Object In .Items
                        translateCore(g)
                    Next
                End With
                Continue For
            End If

            If obj.GetType Is GetType(C1.Win.C1Command.C1ToolBar) Then
                With CType(obj, C1.Win.C1Command.C1ToolBar)
                    For Each cl As C1.Win.C1Command.C1CommandLink In .CommandLinks
                        translateCore(cl)
                        ' A link whose command is a C1CommandMenu has its own links, which are
                        ' translated one level deep.
                        If cl.Command.GetType Is GetType(C1.Win.C1Command.C1CommandMenu) Then
                            For Each clm As C1.Win.C1Command.C1CommandLink In CType(cl.Command, C1.Win.C1Command.C1CommandMenu).CommandLinks
                                translateCore(clm)
                            Next
                        End If
                    Next
                End With
                Continue For

            End If

            If obj.GetType Is GetType(ToolStrip) Then
                With CType(obj, ToolStrip)
                    For Each itm As Object In .Items
                        translateCore(itm)
                    Next
                End With
                Continue For

            End If
            ' Any other control, such as the Label, Button and TabPage cases in translateCore, is
            ' translated here after its children.
            translateCore(obj)
        Next
    End Sub

    ''' <summary>
    ''' Sets the visible text of one element, choosing the properties by the full name of its exact
    ''' runtime type; a type with no case is left untouched. Properties are reached by late binding,
    ''' and every exception, such as a non-numeric Tag or a missing property, is swallowed, so one
    ''' bad element does not stop the walk.
    ''' </summary>
    Private Shared Sub translateCore(ByVal c As Object)
        Dim X As Integer = -1
        Try
            Select Case c.GetType.ToString
                Case GetType(Label).ToString
                    ' Tag-based cases keep the ID in Tag, so running them again after the language
                    ' changes picks the new text.
                    DirectCast(c, Label).Text = lr(c.Tag, c.Text)

                Case GetType(Button).ToString, GetType(C1.Win.C1Input.C1Button).ToString
                    DirectCast(c, Button).Text = lr(c.Tag, c.Text)

                Case GetType(CheckBox).ToString
                    DirectCast(c, CheckBox).Text = lr(c.Tag, c.Text)

                Case GetType(RadioButton).ToString
                    DirectCast(c, RadioButton).Text = lr(c.Tag, c.Text)

                Case GetType(ComboBox).ToString
                    'NO!!!!

                Case GetType(ToolStripMenuItem).ToString
                    c.Text = lr(c.Tag, c.Text)

                Case GetType(C1.Win.C1Ribbon.RibbonButton).ToString, GetType(C1.Win.C1Ribbon.RibbonTab).ToString, GetType(C1.Win.C1Ribbon.RibbonGroup).ToString, GetType(C1.Win.C1Ribbon.RibbonColorPicker).ToString, GetType(C1.Win.C1Ribbon.RibbonCheckBox).ToString, GetType(C1.Win.C1Ribbon.RibbonLabel).ToString, GetType(C1.Win.C1Ribbon.RibbonToggleButton).ToString, GetType(C1.Win.C1Ribbon.RibbonMenu).ToString
                    c.text = lr(c.Tag, c.Text)
                    ' Text and ToolTip use the same Tag, so with an entry both get the same
                    ' caption: Tag 27 in English sets both to "Bold".
                    c.ToolTip = lr(c.Tag, c.ToolTip)

                Case GetType(C1.Win.C1Ribbon.RibbonNumericBox).ToString
                    ' These boxes expose Label rather than Text, so the caption is set there.
                    c.label = lr(c.Tag, c.Label)
                    c.ToolTip = lr(c.Tag, c.ToolTip)

                Case GetType(C1.Win.C1Ribbon.RibbonSplitButton).ToString
                    ' Sub-items are translated first, each by its own type, then the split
                    ' button's own caption.
                    For Each subItem As Object In CType(c, C1.Win.C1Ribbon.RibbonSplitButton).Items
                        translateCore(subItem)
                    Next
                    c.Text = lr(c.Tag, c.Text)
                    c.ToolTip = lr(c.Tag, c.ToolTip)

                Case GetType(C1.Win.C1Ribbon.RibbonTextBox).ToString
                    c.label = lr(c.Tag, c.Label)

                Case GetType(C1.Win.C1InputPanel.InputGroupHeader).ToString, GetType(C1.Win.C1InputPanel.InputButton).ToString, GetType(C1.Win.C1InputPanel.InputLabel).ToString, GetType(C1.Win.C1InputPanel.InputCheckBox).ToString, GetType(C1.Win.C1InputPanel.InputRadioButton).ToString, GetType(C1.Win.C1Command.C1CommandLink).ToString
                    ' These elements carry the ID as their text: Val reads the leading number, so
                    ' a Text of "35" becomes lr(35, "35"), giving "Insert &table" in English,
                    ' while "Open" gives 0 and stays. Replacing the text removes the number, so
                    ' unlike Tag-based elements these are translated on the first pass only.
                    X = Val(c.Text)
                    If X > 0 Then c.Text = lr(X, c.Text)
                    X = Val(c.ToolTipText)
                    If X > 0 Then c.ToolTipText = lr(X, c.ToolTipText)

                ' The button text comes from Tag, while its tooltip comes from a number written as
                ' the tooltip text.
                Case GetType(ToolStripButton).ToString
                    DirectCast(c, ToolStripButton).Text = lr(c.Tag, c.Text)
                    X = Val(DirectCast(c, ToolStripButton).ToolTipText)
                    If X > 0 Then DirectCast(c, ToolStripButton).ToolTipText = lr(X, c.ToolTipText)

                Case GetType(TabPage).ToString
                    DirectCast(c, TabPage).Text = lr(c.Tag, c.Text)
                    X = Val(DirectCast(c, TabPage).ToolTipText)
                    If X > 0 Then DirectCast(c, TabPage).ToolTipText = lr(X, c.ToolTipText)

                ' Text comes from Tag, while ToolTipText and CaptionText each come from a number
                ' written in their own text.
                Case GetType(C1.Win.C1Command.C1DockingTabPage).ToString
                    DirectCast(c, C1.Win.C1Command.C1DockingTabPage).Text = lr(c.Tag, c.Text)
                    X = Val(DirectCast(c, C1.Win.C1Command.C1DockingTabPage).ToolTipText)
                    If X > 0 Then DirectCast(c, C1.Win.C1Command.C1DockingTabPage).ToolTipText = lr(X, c.ToolTipText)
                    X = Val(DirectCast(c, C1.Win.C1Command.C1DockingTabPage).CaptionText)
                    If X > 0 Then DirectCast(c, C1.Win.C1Command.C1DockingTabPage).CaptionText = lr(X, c.CaptionText)

                Case GetType(C1.Win.C1Input.C1Label).ToString
                    ' C1Label shows its Value, so the caption goes there rather than into Text.
                    DirectCast(c, C1.Win.C1Input.C1Label).Value = lr(c.Tag, c.Value)

            End Select

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Context menus sit outside a form's control tree, so they are translated separately; only the
    ''' direct links are passed, and each C1CommandLink takes its ID from the number in its text.
    ''' </summary>
    Public Shared Sub translateContextMenu(ByVal cMenu As C1.Win.C1Command.C1ContextMenu)

        For c As Integer = 0 To cMenu.CommandLinks.Count - 1
            translateCore(cMenu.CommandLinks(c))
        Next
    End Sub
    ''' <summary>
    ''' Only the top-level items are passed, and a ToolStripMenuItem among them takes its ID from
    ''' Tag.
    ''' </summary>
    Public Shared Sub translateContextMenu(ByVal cMenu As System.Windows.Forms.ContextMenuStrip)
        For c As Integer = 0 To cMenu.Items.Count - 1
            translateCore(cMenu.Items(c))
        Next

    End Sub

End Class
