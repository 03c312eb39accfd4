''' <summary>
''' Builds a report inside a TX Text Control document, writing styled paragraphs, tables, images and
''' page breaks, then turns the headings recorded along the way into a table of contents and a
''' bookmark tree. The document lives in an output form, or in a control passed to the constructor;
''' some methods go through ActiveTextControl while others always use the form's own TextControl1.
''' Each heading written through InsertBookMark or NuovaPagina adds a text field with a fresh ID and
''' records its title, page count, indent and ID in the ClassIndice singleton. StampaIndice,
''' StampaIndiceVeloce and CaricaTV later read those entries back in order, and both constructors
''' clear the singleton first. Shared flags for the LITE, TRIAL and DEMO checks, preview mode and
''' language are seen by every instance.
''' </summary>
Public Class ClassPrintReport

    ''' <summary>
    ''' Set only by the second constructor. When it is not Nothing, ActiveTextControl returns it
    ''' instead of the form's control. Methods that use FrmOutput.TextControl1 directly never write
    ''' into it.
    ''' </summary>
    Public mTXTextControl As TXTextControl.TextControl
    ''' <summary>
    ''' Both constructors give it a border width of 1 on all four sides. PrintMatrix2 assigns it to
    ''' every row when Bordo is True.
    ''' </summary>
    Public mCellFormat As New TXTextControl.TableCellFormat

    ''' <summary>
    ''' Write, PrintMatrix, WriteSx, WriteDx and AddImage assign these numbers unchanged to
    ''' ParagraphFormat.Alignment, so what each value means comes from the control's own alignment
    ''' numbering.
    ''' </summary>
    Public Enum EnumAlign
        Left = 1
        Right = 2
        Center = 3
        Giustified = 4
        ' Names the callers use for the same four alignments; vertical centring in table cells
        ' is not told apart.
        ALIGN_LEFT = 1 : leftAlign = 1 : SinistraCentratoVerticalmente = 1
        AlignRight = 2 : rightAlign = 2 : DestraCentratoVerticalmente = 2
        AlignCenter = 3 : ALIGN_CENTER = 3 : centerAlign = 3 : CentroCentratoVerticalmente = 3
        AlignJustify = 4 : ALIGN_JUSTIFY = 4 : Justify = 4
    End Enum

    ''' <summary>
    ''' Created only by the parameterless constructor, or rebuilt by the showForm fallbacks. It
    ''' supplies TextControl1, TreeView1 and SplitContainer1 to the rest of the class.
    ''' </summary>
    Private FrmOutput As FormOutput
    ''' <summary>
    ''' Holds the last text field ID handed out. InsertBookMark increments it before use, so the
    ''' first bookmark of an instance gets ID 1.
    ''' </summary>
    Private FieldID As Integer
    ''' <summary>
    ''' Holds the last table ID handed out by AddTable(righe, Colonne). Because it starts at 10, the
    ''' first generated table gets ID 11.
    ''' </summary>
    Private _TableID As Integer
    ''' <summary>
    ''' VersioneDiProva reads these three flags, which are shared by every instance. DEMO starts as
    ''' True, so by default that check reports the function as unavailable.
    ''' </summary>
    Public Shared DEMO As Boolean = True
    Public Shared TRIAL As Boolean = False
    Public Shared LITE As Boolean = False
    Public Shared ApplicationName As String = ""
    ''' <summary>
    ''' When True, Stampa shows a single placeholder node instead of building the bookmark tree.
    ''' </summary>
    Public Shared Previewmode As Boolean = False
    Public Shared NonchiedereSalvataggio As Boolean
    ''' <summary>
    ''' PrintMatrix and PrintMatrix2 check it before each cell and return at once when it is True,
    ''' leaving the table partly filled. The constructors and the showForm overloads set it back to
    ''' False.
    ''' </summary>
    Public Shared IsClosed As Boolean = False

    Public Enum ELanguage
        IT = 1
        EN = 2
        ES = 3
        FR = 4
        RO = 5
    End Enum

    ''' <summary>
    ''' Shared across instances, with Italian as the default. VersioneDiProva uses it to choose
    ''' Italian or English messages, and SelectedLanguage converts it to and from two-letter codes.
    ''' </summary>
    Protected Friend Shared _selectedLanguage As ELanguage = ELanguage.IT


    ''' <summary>
    ''' Restituisce False nel caso la funzione sia disponibile nella versione corrente
    ''' Restituisce True nel caso funzioni assente
    ''' </summary>
    ''' <param name="nIcon"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function VersioneDiProva(nIcon As NotifyIcon) As Boolean
        If LITE Then
            Dim errorMsg As String
            If _selectedLanguage = ELanguage.IT Then
                errorMsg = "Questa funzione non è disponibile nella versione LITE."
            Else
                errorMsg = "Function is not available in LITE version."
            End If
            nIcon.BalloonTipTitle = "LITE"
            nIcon.BalloonTipText = errorMsg
            nIcon.ShowBalloonTip(10000)
            ' In the LITE branch the result is whatever TRIAL holds, so with TRIAL False the
            ' balloon still appears but the call returns False.
            Return TRIAL
        End If

        If TRIAL And Not DEMO Then
            Dim errorMsg As String
            If _selectedLanguage = ELanguage.IT Then
                errorMsg = "Questa funzione non è disponibile nella versione TRIAL."
            Else
                errorMsg = "Function is not available in TRIAL version."
            End If
            nIcon.BalloonTipTitle = "TRIAL"
            nIcon.BalloonTipText = errorMsg
            nIcon.ShowBalloonTip(10000)
            Return TRIAL

        ElseIf DEMO Then
            Dim errorMsg As String
            If _selectedLanguage = ELanguage.IT Then
                errorMsg = "Questa funzione non è disponibile nella versione TRIAL."
            Else
                errorMsg = "Function is not available in DEMO version."
            End If
            nIcon.BalloonTipTitle = "TRIAL"
            nIcon.BalloonTipText = errorMsg
            nIcon.ShowBalloonTip(10000)
            Return DEMO
        End If
    End Function

    ''' <summary>
    ''' Creates the output form, runs its SetupIniziale and keeps it hidden until showForm is
    ''' called. mTXTextControl stays Nothing, so ActiveTextControl falls back to the form's
    ''' TextControl1. Clearing the ClassIndice singleton wipes the index entries of every other
    ''' instance as well.
    ''' </summary>
    Public Sub New()
        FrmOutput = New FormOutput
        FrmOutput.SetupIniziale()
        FrmOutput.Hide()
        FieldID = 0
        _TableID = 10
        IsClosed = False
        mCellFormat.LeftBorderWidth = 1
        mCellFormat.RightBorderWidth = 1
        mCellFormat.TopBorderWidth = 1
        mCellFormat.BottomBorderWidth = 1
        ClassIndice.getInstance.ClearAll()
    End Sub
    ''' <summary>
    ''' No output form is created here. Only members that go through ActiveTextControl reach the
    ''' given control; members that use FrmOutput directly still expect a form.
    ''' </summary>
    Public Sub New(ByVal TXTextControl As TXTextControl.TextControl)
        mTXTextControl = TXTextControl
        IsClosed = False
        mCellFormat.LeftBorderWidth = 1
        mCellFormat.RightBorderWidth = 1
        mCellFormat.TopBorderWidth = 1
        mCellFormat.BottomBorderWidth = 1
        FieldID = 0
        _TableID = 10
        ClassIndice.getInstance.ClearAll()
    End Sub
    ''' <summary>
    ''' Does nothing when maximized is False. If showing the form throws, a new FormOutput replaces
    ''' it; the new form has not run SetupIniziale and holds none of the earlier document.
    ''' </summary>
    Public Sub showForm(ByVal maximized As Boolean)

        Try
            If maximized Then
                FrmOutput.WindowState = FormWindowState.Maximized
                FrmOutput.StartPosition = FormStartPosition.CenterScreen
                FrmOutput.Show()
                IsClosed = False
            End If
        Catch ex As Exception
            FrmOutput = New FormOutput
            FrmOutput.WindowState = FormWindowState.Maximized
            FrmOutput.Show()
            IsClosed = False
        End Try

    End Sub

    ''' <summary>
    ''' Unlike the first overload, it always shows the form and applies the topmost setting, and
    ''' maximizes only when asked. If showing throws, it falls back to a new, maximized form.
    ''' </summary>
    Public Sub showForm(ByVal maximized As Boolean, topmost As Boolean)
        Try
            If maximized Then
                FrmOutput.WindowState = FormWindowState.Maximized
            End If
            FrmOutput.TopMost = topmost
            FrmOutput.Show()
            IsClosed = False
        Catch ex As Exception
            FrmOutput = New FormOutput
            FrmOutput.WindowState = FormWindowState.Maximized
            FrmOutput.Show()
            IsClosed = False
        End Try

    End Sub
    ''' <summary>
    ''' Shows the form as a normal taskbar window that is not topmost. Any exception is swallowed
    ''' with no fallback, so a failed show leaves nothing visible.
    ''' </summary>
    Public Sub showForm(Optional ByVal WindowState As FormWindowState = FormWindowState.Maximized)
        Try
            FrmOutput.WindowState = WindowState
            FrmOutput.TopMost = False
            FrmOutput.ShowInTaskbar = True
            FrmOutput.Show()
            IsClosed = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Always returns the form's control, even when another control was passed to the constructor.
    ''' </summary>
    Public Function getTxTextControl() As TXTextControl.TextControl
        Return FrmOutput.TextControl1

    End Function

    Public Sub closeForm()
        FrmOutput.Close()

    End Sub

    ''' <summary>
    ''' Rebuilds the navigation tree from the recorded index entries. In preview mode it shows only
    ''' the "Anteprima" node.
    ''' </summary>
    Public Sub Stampa()
        If Previewmode = False Then
            CaricaTV()
        Else
            REM scrivo anteprima non disponibile
            FrmOutput.TreeView1.Nodes.Clear()
            FrmOutput.TreeView1.Nodes.Add("Anteprima")

        End If

    End Sub

    ''' <summary>
    ''' Writes a table of contents as a new section that starts on a new page. On Error Resume Next
    ''' silently skips any statement that fails. Font sizes are in twentieths of a point, so 16 * 20
    ''' gives 16 pt. The heading's own InsertBookMark call runs before CountElenco is read, so the
    ''' "Indice" entry itself appears in the listing.
    ''' </summary>
    Public Sub StampaIndice()
        Dim IdxClass As ClassIndice = ClassIndice.getInstance
        Dim Tx As TXTextControl.TextControl = FrmOutput.TextControl1
        On Error Resume Next
        Dim FieldID As Integer
        Tx.Sections.Add(TXTextControl.SectionBreakKind.BeginAtNewPage)
        Tx.Selection.FontSize = 16 * 20
        FieldID = InsertBookMark(ClassTraduzione.lr(80, "Indice"), True)
        Write(ClassTraduzione.lr(80, "Indice") & vbNewLine, EnumAlign.Center, True, False, , , 0)
        Write(vbNewLine, EnumAlign.Left, False)
        Tx.Selection.FontSize = 12 * 20
        Dim NReg As Integer = IdxClass.CountElenco
        Dim Titolo As String
        Dim Pagina As String
        Dim indent As Integer
        Dim tabpos(13) As Integer
        ' 567 twips make one centimetre, so this right-aligned tab stop sits at 8505 twips, which
        ' is 15 cm.
        tabpos(0) = 15 * 567
        Dim tabAlign(13) As TXTextControl.TabType
        tabAlign(0) = TXTextControl.TabType.Right

        Dim CurPos As Integer = Tx.InputPosition.TextPosition
        Tx.Selection.ParagraphFormat.TabPositions = tabpos
        Tx.Selection.ParagraphFormat.TabTypes = tabAlign

        ' Each entry becomes a DocumentLink whose target comes from the entry's field ID. Its text
        ' is three spaces per indent level, then the title, a tab, a dot and the page. Example:
        ' indent 2, title "Risultati" and page 4 give six spaces, "Risultati", a tab and ".4".
        For cont As Integer = 1 To NReg
            Titolo = IdxClass.GetTitolo(cont)
            Titolo = Titolo.Replace(vbNewLine, "")
            Pagina = IdxClass.GetPagina(cont)
            indent = IdxClass.GetIndent(cont)
            FieldID = IdxClass.GetFieldID(cont)
            Titolo = Space(3 * indent) & Titolo
            Dim LT1 = New TXTextControl.DocumentTarget(FieldID)
            Titolo = Titolo & vbTab & "." & Pagina
            Dim DT1 = New TXTextControl.DocumentLink(Titolo, LT1)
            Tx.DocumentLinks.Add(DT1)
            Write(vbNewLine, EnumAlign.Left, False)
        Next

        ' Visits every DocumentLink in the control, including any added elsewhere in the document.
        ' A link with no tab makes index (1) fail, and that statement is skipped. The title alone
        ' is padded with dots, which are re-measured one at a time until the link is at least
        ' 396.9 twips (0.7 cm) short of the tab stop. The text is then rebuilt as title, tab, that
        ' many dots, then the page part, which already begins with a dot.
        For Each k As TXTextControl.DocumentLink In Tx.DocumentLinks
            Dim Tit As String = Split(k.Text, vbTab)(0)
            Dim Pag As String = Split(k.Text, vbTab)(1)
            k.Text = Tit
            Dim Cont0 As Integer = 0
            While (k.Bounds.Width < tabpos(0) - 396.9)
                k.Text &= "."
                Cont0 += 1
            End While

            Dim RS As String = Tit & vbTab
            For y As Integer = 1 To Cont0
                RS &= "."
            Next
            RS &= Pag
            k.Text = RS

        Next
    End Sub

    ''' <summary>
    ''' Uses the same heading and entries as StampaIndice, but each entry is written as plain text
    ''' through Write, so no link is added for it. The setTabs call replaces the instance tab stops
    ''' that Write applies, and they stay in force for later Write calls. The final loop rebuilds
    ''' existing links from the text around their first tab, dropping anything after a second tab.
    ''' </summary>
    Public Sub StampaIndiceVeloce()
        Dim IdxClass As ClassIndice = ClassIndice.getInstance
        Dim Tx As TXTextControl.TextControl = FrmOutput.TextControl1
        On Error Resume Next
        Dim FieldID As Integer
        Tx.Sections.Add(TXTextControl.SectionBreakKind.BeginAtNewPage)
        Tx.Selection.FontSize = 16 * 20
        FieldID = InsertBookMark(ClassTraduzione.lr(80, "Indice"), True)
        Write(ClassTraduzione.lr(80, "Indice") & vbNewLine, EnumAlign.Center, True, False, , , 0)
        Write(vbNewLine, EnumAlign.Left, False)
        Tx.Selection.FontSize = 12 * 20
        Dim NReg As Integer = IdxClass.CountElenco
        Dim Titolo As String
        Dim Pagina As String
        Dim indent As Integer
        Dim tabpos(13) As Integer
        tabpos(0) = 15 * 567
        Dim tabAlign(13) As TXTextControl.TabType
        tabAlign(0) = TXTextControl.TabType.Right

        Dim CurPos As Integer = Tx.InputPosition.TextPosition
        Tx.Selection.ParagraphFormat.TabPositions = tabpos
        Tx.Selection.ParagraphFormat.TabTypes = tabAlign
        ' 16.0 cm becomes a right tab at 9072 twips. 16.2 cm gives 9185.4, which is stored as 9185
        ' when converted to Integer.
        setTabs(16.0, 16.2, 16.4, 16.6, TXTextControl.TabType.Right, TXTextControl.TabType.Left, TXTextControl.TabType.Left, TXTextControl.TabType.Left)
        For cont As Integer = 1 To NReg
            Titolo = IdxClass.GetTitolo(cont)
            Titolo = Titolo.Replace(vbNewLine, "")
            Pagina = IdxClass.GetPagina(cont)
            indent = IdxClass.GetIndent(cont)
            FieldID = IdxClass.GetFieldID(cont)
            Titolo = Space(3 * indent) & Titolo
            Dim LT1 = New TXTextControl.DocumentTarget(FieldID)
            Titolo = Titolo & vbTab & "." & Pagina
            Dim DT1 = New TXTextControl.DocumentLink(Titolo, LT1)
            Write(Titolo, EnumAlign.Left, False)
            Write(vbNewLine, EnumAlign.Left, False)
        Next
        For Each k As TXTextControl.DocumentLink In Tx.DocumentLinks
            Dim Tit As String = Split(k.Text, vbTab)(0)
            Dim Pag As String = Split(k.Text, vbTab)(1)
            k.Text = Tit

            Dim RS As String = Tit & vbTab
            RS &= Pag
            k.Text = RS

        Next
    End Sub


    ''' <summary>
    ''' Inserts a one-space TextField at the current input position of the active control, with IDs
    ''' running 1, 2, 3 and so on for each instance. Callers use the returned ID as a link target.
    ''' The recorded page is the control's total page count at that moment, which is the heading's
    ''' page only while writing at the end of the document. Entries from this overload always have
    ''' indent 0.
    ''' </summary>
    Public Function InsertBookMark(ByVal TextBookMark As String, Optional ByVal InsertIndex As Boolean = True) As Integer

        Dim Tx As TXTextControl.TextControl = ActiveTextControl()
        Dim IdxClass As ClassIndice = ClassIndice.getInstance

        FieldID += 1
        Dim newFieldID As Integer = FieldID
        Dim tStartField As TXTextControl.TextField
        tStartField = New TXTextControl.TextField
        tStartField.ID = newFieldID
        tStartField.Text = " "
        Tx.TextFields.Add(tStartField)
        If InsertIndex Then
            IdxClass.Add(TextBookMark, Tx.Pages, 0, newFieldID)
        End If
        Return newFieldID
    End Function


    ''' <summary>
    ''' Empties the shared index, which affects every instance.
    ''' </summary>
    Public Sub IndiceClear()
        ClassIndice.getInstance.ClearAll()
    End Sub

    ''' <summary>
    ''' Same as the other overload, but it always records an entry and stores the given indent.
    ''' CaricaTV shows indents 0 to 3, and StampaIndice indents three spaces per level.
    ''' </summary>
    Public Function InsertBookMark(ByVal TextBookMark As String, indent As Integer) As Integer

        Dim Tx As TXTextControl.TextControl = ActiveTextControl()
        Dim IdxClass As ClassIndice = ClassIndice.getInstance

        FieldID += 1
        Dim newFieldID As Integer = FieldID
        Dim tStartField As TXTextControl.TextField
        tStartField = New TXTextControl.TextField
        tStartField.ID = newFieldID
        tStartField.Text = " "
        Tx.TextFields.Add(tStartField)

        IdxClass.Add(TextBookMark, Tx.Pages, indent, newFieldID)

        Return newFieldID
    End Function

    ''' <summary>
    ''' Inserts a form-feed character at the selection. Unlike InserisciInterruzionePagina, it does
    ''' not start a new section.
    ''' </summary>
    Public Sub PageBreak()

        ActiveTextControl.Selection.Text = vbFormFeed

    End Sub


    ''' <summary>
    ''' Loads a Word-format file at the current selection of the active control.
    ''' </summary>
    Public Sub LoadDoc(ByVal FileName As String)


        ActiveTextControl.Selection.Load(FileName, TXTextControl.StreamType.MSWord)

    End Sub

    ''' <summary>
    ''' Replaces only the first match, searching from position 0. A Nothing replacement becomes
    ''' empty, which simply deletes the match. Find returns -1 when there is no match, and any
    ''' exception is swallowed.
    ''' </summary>
    Public Sub FindAndReplace(ByVal SearchString As String, ByVal ReplaceString As String)
        Try
            If ReplaceString Is Nothing Then
                ReplaceString = ""
            End If
            Dim Posizione As Integer
            Posizione = FrmOutput.TextControl1.Find(SearchString, 0, TXTextControl.FindOptions.NoMessageBox)
            If Posizione >= 0 Then
                FrmOutput.TextControl1.Selection.Start = Posizione
                FrmOutput.TextControl1.Selection.Length = SearchString.Length
                FrmOutput.TextControl1.Selection.Text = ""
                FrmOutput.TextControl1.Selection.Text = ReplaceString

            End If

        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Has no Try, so errors reach the caller. A Nothing replacement becomes empty, which deletes
    ''' each match.
    ''' </summary>
    Public Sub FindAndReplace(ByVal SearchString As String, ByVal ReplaceString As String, ByVal FindAll As Boolean)
        If ReplaceString Is Nothing Then
            ReplaceString = ""
        End If
        Dim Posizione As Integer

        Posizione = FrmOutput.TextControl1.Find(SearchString, 0, TXTextControl.FindOptions.NoMessageBox)
        ' The first search starts at position 0. With FindAll True, each later search starts
        ' after the text just inserted.
        While Posizione >= 0
            FrmOutput.TextControl1.Selection.Start = Posizione
            FrmOutput.TextControl1.Selection.Length = SearchString.Length
            FrmOutput.TextControl1.Selection.Text = ""
            FrmOutput.TextControl1.Selection.Text = ReplaceString
            If Not FindAll Then
                Posizione = -1
            Else
                ' Resuming after the inserted text keeps a replacement that contains the search
                ' string from being found again. Example: replacing "{X}" with "a{X}" at position
                ' 10 resumes the search at position 14.
                Posizione = FrmOutput.TextControl1.Find(SearchString, Posizione + ReplaceString.Length, TXTextControl.FindOptions.NoMessageBox)
            End If
        End While
    End Sub


    ''' <summary>
    ''' Deletes the first occurrence of the placeholder and builds the PrintMatrix table at that
    ''' selection. When there is no match, no table is built. Errors are swallowed, which can leave
    ''' the placeholder removed but the table incomplete.
    ''' </summary>
    Public Sub FindAndReplaceTale(ByVal SearchString As String, ByVal M(,) As String, Align(,) As EnumAlign, ByVal ColorePrimaRiga As Color, ByVal ColoreTestoPrimaRiga As Color, ByVal ColoreSfondo As Color, ByVal ColoreTesto As Color, ByVal Bordo As Boolean)
        Try

            Dim Posizione As Integer
            Posizione = FrmOutput.TextControl1.Find(SearchString, 0, TXTextControl.FindOptions.NoMessageBox)
            If Posizione >= 0 Then
                FrmOutput.TextControl1.Selection.Start = Posizione
                FrmOutput.TextControl1.Selection.Length = SearchString.Length
                FrmOutput.TextControl1.Selection.Text = ""
                PrintMatrix(M, Align, ColorePrimaRiga, ColoreTestoPrimaRiga, ColoreSfondo, ColoreTesto, Bordo)
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Nothing changes when the image is Nothing or the text is not found. The default Scala of -1
    ''' makes AddImage fit the image automatically. The image goes in at the text position of the
    ''' removed match.
    ''' </summary>
    Public Sub FindAndReplaceImage(ByVal [String] As String, ByVal Img As System.Drawing.Image, Optional ByVal Scala As Single = -1)
        Dim Posizione As Integer = FrmOutput.TextControl1.Find([String], 0, TXTextControl.FindOptions.NoMessageBox)
        If Not Img Is Nothing And Posizione >= 0 Then

            FrmOutput.TextControl1.Selection.Start = Posizione
            FrmOutput.TextControl1.Selection.Length = [String].Length
            FrmOutput.TextControl1.Selection.Text = ""
            AddImage(Img, Scala, EnumAlign.Center, Posizione)
        End If
    End Sub
    ''' <summary>
    ''' Write takes the font name and size from this field for every call, and setFont replaces it.
    ''' </summary>
    Dim _fnt As Font = New Font("Times New Roman", 12)
    Public Sub setFont(ByVal fnt As Font)
        Me._fnt = fnt
    End Sub

    Public Function ActiveTextControl() As TXTextControl.TextControl
        If mTXTextControl Is Nothing Then
            Return FrmOutput.TextControl1
        Else
            Return mTXTextControl
        End If
    End Function

    ''' <summary>
    ''' Tab stops in twips and their types. Write applies them to every paragraph it writes. They
    ''' are taken from the control on the first Write unless setTabs has filled them already.
    ''' </summary>
    Dim pos() As Integer
    Dim al() As TXTextControl.TabType
    ''' <summary>
    ''' Builds a detached Selection that carries the text and formatting, then assigns it to the
    ''' control's selection, which inserts the text there. Font size is in twentieths of a point: a
    ''' 12 pt font gives 240, and SizeF 14 overrides it with 280. A Color left at Nothing is
    ''' Color.Empty and becomes black.
    ''' </summary>
    Public Sub Write( _
    ByVal Text As String, _
    ByVal Allineamento As EnumAlign, _
    Optional ByVal Bold As Boolean = False, _
    Optional ByVal Italic As Boolean = False, _
    Optional ByVal StyleName As String = "", _
    Optional ByVal Color As Color = Nothing, _
    Optional ByVal SizeF As Integer = 0)
        Dim Tx As TXTextControl.TextControl = ActiveTextControl()

        If Color.IsEmpty Then
            Color = System.Drawing.Color.Black
        End If
        If pos Is Nothing Then
            pos = Tx.ParagraphFormat.TabPositions
            al = Tx.ParagraphFormat.TabTypes
        End If
        Dim l_Selection As TXTextControl.Selection = New TXTextControl.Selection
        l_Selection.Text = Text

        l_Selection.Italic = Italic
        l_Selection.Bold = Bold
        l_Selection.ParagraphFormat.Alignment = Allineamento
        l_Selection.ParagraphFormat.TabPositions = pos
        l_Selection.ParagraphFormat.TabTypes = al
        l_Selection.FontName = Me._fnt.Name
        l_Selection.FontSize = 20 * Me._fnt.Size
        l_Selection.ForeColor = Color
        If SizeF > 0 Then
            l_Selection.FontSize = 20 * SizeF
        End If
        ' Moves the insertion point to just before the last character. On an empty document the
        ' position stays where it is, so the start is never -1.
        If Tx.Text.Length > 0 Then
            Tx.Selection.Start = Tx.Text.Length - 1
        End If
        'aggiunto per traduzione
        If StyleName.Length > 0 Then
            ' The style goes onto the control's current selection before the new text is assigned.
            Tx.Selection.FormattingStyle() = StyleName
        End If

        Tx.Selection() = l_Selection

    End Sub


    ''' <summary>
    ''' Rebuilds the tree from the index, with the field ID in each node's Tag. An entry nests under
    ''' the last node one level up. It is skipped when that parent is missing, and indents above 3
    ''' are ignored. Example: indents 0, 1, 2, 2, 1 give a root, a child, two grandchildren under
    ''' it, and a second child of the same root.
    ''' </summary>
    Public Sub CaricaTV()
        Dim OBJ As ClassIndice = ClassIndice.getInstance()

        Dim _nodo0 As System.Windows.Forms.TreeNode = Nothing
        Dim _nodo1 As System.Windows.Forms.TreeNode = Nothing
        Dim _nodo2 As System.Windows.Forms.TreeNode = Nothing

        FrmOutput.TreeView1.Nodes.Clear()
        Dim cont As Integer
        Dim indentammento As Integer = 0
        For cont = 1 To OBJ.CountElenco

            indentammento = OBJ.GetIndent(cont)
            If indentammento = 0 Then 'nodo principale 

                _nodo0 = FrmOutput.TreeView1.Nodes.Add(OBJ.GetTitolo(cont).Replace(vbNewLine, ""))
                _nodo0.Tag = OBJ.GetFieldID(cont)
                ' Clearing the deeper parents stops later entries from attaching under a branch of
                ' the previous root.
                _nodo1 = Nothing
                _nodo2 = Nothing

            ElseIf indentammento = 1 Then   'nodo2 

                If _nodo0 IsNot Nothing Then
                    _nodo1 = _nodo0.Nodes.Add(OBJ.GetTitolo(cont).Replace(vbNewLine, ""))
                    _nodo1.Tag = OBJ.GetFieldID(cont)
                    _nodo2 = Nothing
                End If

            ElseIf indentammento = 2 Then            'nodo 3

                If _nodo1 IsNot Nothing Then
                    _nodo2 = _nodo1.Nodes.Add(OBJ.GetTitolo(cont).Replace(vbNewLine, ""))
                    _nodo2.Tag = OBJ.GetFieldID(cont)
                End If
                'il  3 nodo tutto a mano
            ElseIf indentammento = 3 Then
                If _nodo2 IsNot Nothing Then
                    Dim _nodo3 As System.Windows.Forms.TreeNode = _nodo2.Nodes.Add(OBJ.GetTitolo(cont).Replace(vbNewLine, ""))
                    _nodo3.Tag = OBJ.GetFieldID(cont)


                End If
            End If
        Next
        FrmOutput.TreeView1.ExpandAll()
    End Sub

    ''' <summary>
    ''' The bookmark panel is visible exactly when Panel2 of the split container is not collapsed.
    ''' </summary>
    Public Property BarraSegnalibriVisibile() As Boolean
        Get
            Return Not FrmOutput.SplitContainer1.Panel2Collapsed
        End Get
        Set(ByVal value As Boolean)
            FrmOutput.SplitContainer1.Panel2Collapsed = Not value
        End Set
    End Property

    ''' <summary>
    ''' The position is computed from the output form's width and height only, not its location. For
    ''' a 1200-pixel-wide form, a 300-pixel-wide bookmark form gets Left 870.
    ''' </summary>
    Private Sub ApriFormSegnalibri()

        Dim frmSegnalibri As New FormSegnalibri
        frmSegnalibri.StartPosition = FormStartPosition.Manual
        frmSegnalibri.Left = Me.FrmOutput.Width - frmSegnalibri.Width - 30
        frmSegnalibri.Top = Me.FrmOutput.Height - frmSegnalibri.Height

        frmSegnalibri.TopMost = True
        frmSegnalibri.Show()

    End Sub

    ''' <summary>
    ''' The section break goes into the Tx passed in, but the bookmark field goes into
    ''' ActiveTextControl, which may be a different control. Passing False avoids a second index
    ''' entry, so the entry recorded here uses the given Indent and Tx's page count. An empty title
    ''' adds only the section.
    ''' </summary>
    Public Sub NuovaPagina(ByVal Tx As TXTextControl.TextControl, Optional ByVal TitoloIndice As String = "", Optional ByVal Indent As Integer = 0)
        Dim IdxClass As ClassIndice = ClassIndice.getInstance

        Tx.Sections.Add(TXTextControl.SectionBreakKind.BeginAtNewPage)
        Try
            Dim fieldId As Integer
            If TitoloIndice.Length > 0 Then
                fieldId = InsertBookMark(TitoloIndice, False)
                IdxClass.Add(TitoloIndice, Tx.Pages, Indent, fieldId)
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' M is read zero-based, so the table has UBound + 1 rows and columns; M(2,3) gives 3 rows and
    ''' 4 columns. Text comes from each cell's 1-based Row and Column. Align is indexed by r and c,
    ''' which advance column by column and wrap after the last column. Row 0 always gets the header
    ''' colours. Other rows change background or text only when the colour differs from white or
    ''' black. DoEvents lets pending window messages run between cells.
    ''' </summary>
    Public Sub PrintMatrix(ByVal M(,) As String, ByVal Align(,) As EnumAlign, ByVal ColorePrimaRiga As Color, ByVal ColoreTestoPrimaRiga As Color, ByVal ColoreSfondo As Color, ByVal ColoreTesto As Color, ByVal Bordo As Boolean, Optional ByRef idt As Integer = Nothing)
        Dim ind_Row_M As Integer = UBound(M, 1)
        Dim ind_Col_M As Integer = UBound(M, 2)
        Dim TableID As Integer = Me.AddTable(ind_Row_M + 1, ind_Col_M + 1)
        Dim Tx As TXTextControl.TextControl = ActiveTextControl()
        Dim l_Table As TXTextControl.Table = Tx.Tables.GetItem(TableID)
        FrmOutput.DisableTextControl1_Changed()
        Dim r As Integer = 0
        Dim c As Integer = 0
        Dim cella As TXTextControl.TableCell
        For Each cella In l_Table.Cells

            If IsClosed Then
                Exit Sub
            End If
            cella.Text = M(cella.Row - 1, cella.Column - 1)
            If r = 0 Then
                cella.CellFormat.BackColor = ColorePrimaRiga
                cella.Select()
                Tx.Selection.ForeColor = ColoreTestoPrimaRiga
            Else
                If Not ColoreSfondo = Color.White Then
                    cella.CellFormat.BackColor = ColoreSfondo
                End If
                cella.Select()
                If Not ColoreTesto = Color.Black Then
                    Tx.Selection.ForeColor = ColoreTesto
                End If
            End If
            Tx.Selection.ParagraphFormat.Alignment = Align(r, c)
            If Bordo Then
                cella.CellFormat.BottomBorderWidth = 1
                cella.CellFormat.LeftBorderWidth = 1
                cella.CellFormat.RightBorderWidth = 1
                cella.CellFormat.TopBorderWidth = 1
            End If
            c = c + 1
            If c > M.GetUpperBound(1) Then
                c = 0
                r = r + 1
            End If
            Application.DoEvents()
        Next
        ' Returns the table's ID through the ByRef idt.
        idt = l_Table.ID
    End Sub



    ''' <summary>
    ''' Changes nothing when the table does not exist. The cell receives a new format whose only set
    ''' property is the background colour.
    ''' </summary>
    Public Sub TableBkColorCell(ByVal ID As Integer, ByVal r As Integer, ByVal c As Long, ByVal ColorBk As Color)

        Dim Tx As TXTextControl.TextControl = ActiveTextControl()
        Dim l_Table As TXTextControl.Table = Tx.Tables.GetItem(ID)
        Dim Cf As New TXTextControl.TableCellFormat

        Cf.BackColor = ColorBk

        If l_Table IsNot Nothing Then
            l_Table.Cells.GetItem(r, c).CellFormat = Cf
        End If

    End Sub

    ''' <summary>
    ''' Treats M as 1-based: row 0 and column 0 are ignored, so M(3,4) gives a 3 by 4 table filled
    ''' from M(1..3, 1..4). It returns when either upper bound is 0. A positive tableID creates the
    ''' table under that ID without advancing the counter, and the ID is written back at the end.
    ''' The whole table is right-aligned, then the first row is centred.
    ''' </summary>
    Public Sub PrintMatrix2(ByVal M(,) As String, ByVal Align(,) As EnumAlign, ByVal ColorePrimaRiga As Color, ByVal ColoreTestoPrimaRiga As Color, ByVal ColoreSfondo As Color, ByVal ColoreTesto As Color, ByVal Bordo As Boolean, Optional ByRef tableID As Integer = Nothing)
        Dim ind_Row_M As Integer = UBound(M, 1)
        Dim ind_Col_M As Integer = UBound(M, 2)
        If ind_Row_M = 0 Or ind_Col_M = 0 Then Exit Sub
        Dim TableID0 As Integer

        If tableID > 0 Then
            AddTable(ind_Row_M, ind_Col_M, tableID)
            TableID0 = tableID
        Else
            TableID0 = AddTable(ind_Row_M, ind_Col_M)
        End If

        Dim Tx As TXTextControl.TextControl = ActiveTextControl()
        Dim l_Table As TXTextControl.Table = Tx.Tables.GetItem(TableID0)

        Dim r As Integer = 1
        ' Puts the selection on the last character and turns bold off before the cells are filled.
        Tx.Selection.Start = Tx.Text.Length - 1
        Tx.Selection.Bold = False
        For Each cella As TXTextControl.TableCell In l_Table.Cells
            If IsClosed Then
                Exit Sub
            End If
            If cella.Row <= ind_Row_M And cella.Column <= ind_Col_M Then
                cella.Text = M(cella.Row, cella.Column)
            End If
            Application.DoEvents()
        Next
        l_Table.Select()
        Tx.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right
        tableID = l_Table.ID

        l_Table.Rows.GetItem(1).Select()
        Tx.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Center

        ' Row 1 gets ColorePrimaRiga and rows 2 onward get ColoreSfondo, each only when the colour
        ' is not white.
        If Bordo Then
            For Each c_row As TXTextControl.TableRow In l_Table.Rows
                c_row.CellFormat = mCellFormat
            Next
        End If
        If Not ColorePrimaRiga = Color.White Then
            l_Table.Rows.GetItem(1).CellFormat.BackColor = ColorePrimaRiga
        End If
        If Not ColoreSfondo = Color.White Then
            Dim rowcount As Integer = l_Table.Rows.Count
            For r = 2 To rowcount
                l_Table.Rows.GetItem(r).CellFormat.BackColor = ColoreSfondo
            Next
        End If

    End Sub
    ''' <summary>
    ''' Creates a one-row, two-column table. WriteSx adds a new row for each row of M before
    ''' writing, so the table ends with one more row than M and its first row stays empty. M needs
    ''' at least two columns: column 0 goes on the left in bold, right-aligned, and column 1 goes on
    ''' the right, left-aligned.
    ''' </summary>
    Public Sub PrintMatrixDati(ByVal M(,) As String)
        Dim ind_Row_M As Integer = UBound(M, 1)
        Dim ind_Col_M As Integer = UBound(M, 2)
        Dim TableID As Integer = AddTable(1, 2)
        For r As Integer = 0 To UBound(M, 1)
            WriteSx(TableID, M(r, 0), EnumAlign.Right, True)
            WriteDx(TableID, M(r, 1), EnumAlign.Left)
        Next
    End Sub

    ''' <summary>
    ''' Always uses the form's control and starts a new section on a new page.
    ''' </summary>
    Public Sub InserisciInterruzionePagina()

        FrmOutput.TextControl1.Sections.Add(TXTextControl.SectionBreakKind.BeginAtNewPage)

    End Sub

    ''' <summary>
    ''' The counter advances even when no table is added. The method returns -1 when CanAdd is False
    ''' or the table count did not change, so callers that look up the ID should check for it.
    ''' </summary>
    Public Function AddTable(ByVal righe As Integer, ByVal Colonne As Integer) As Integer
        _TableID += 1
        Dim TableID As Integer = _TableID

        Dim Tx As TXTextControl.TextControl = ActiveTextControl()
        Dim l_Count As Integer = Tx.Tables.Count


        If Tx.Tables.CanAdd Then
            Tx.Tables.Add(righe, Colonne, TableID)
        End If
        If Tx.Tables.Count <> l_Count Then
            Return TableID
        Else
            Return -1
        End If

    End Function

    ''' <summary>
    ''' Colore is an ARGB integer, and 0 means no colour; for example &amp;HFFFF0000 gives opaque
    ''' red. After writing, the view scrolls to the start of the cell.
    ''' </summary>
    Public Sub TableAssignvalue(ByVal TableId As Integer, ByVal row As Integer, ByVal col As Integer, ByVal v As String, Optional ByVal Colore As Integer = 0)
        Dim Tx As TXTextControl.TextControl = ActiveTextControl()
        Dim l_Table As TXTextControl.Table = Tx.Tables.GetItem(TableId)

        l_Table.Cells.GetItem(row, col).Text = v
        If Colore <> 0 Then
            Dim NewTableCellFormat As New TXTextControl.TableCellFormat
            NewTableCellFormat.BackColor = Color.FromArgb(Colore)
            l_Table.Cells.GetItem(row, col).CellFormat = NewTableCellFormat
        End If
        scrollToTextPosition(l_Table.Cells.GetItem(row, col).Start)
    End Sub

    ''' <summary>
    ''' Scrolls vertically only, always to X 0. It uses the bounds of the character after the
    ''' position, or the top of the last line when the position is at or past the end.
    ''' </summary>
    Private Sub scrollToTextPosition(ByVal textPosition As Integer)


        Dim Tx As TXTextControl.TextControl = ActiveTextControl()

        Dim l_scrollLocation As Point = Tx.ScrollLocation

        ' If the selected text position is in the beginning of the next row, 
        ' then scroll to the top of the next text line. 
        ' (scrolling starts always in a line beginning)
        If (textPosition + 1) <= Tx.TextChars.Count Then

            l_scrollLocation = _
                New Point(0, _
                            Tx.TextChars(textPosition + 1).Bounds.Y)

        Else

            l_scrollLocation = _
                New Point(0, _
                            Tx.Lines(Tx.Lines.Count).TextBounds.Y)

        End If

        Tx.ScrollLocation = l_scrollLocation

    End Sub

    ''' <summary>
    ''' Takes the ID from the caller and leaves the counter unchanged. There is no result to check,
    ''' so the caller must pick an ID that does not clash with existing tables.
    ''' </summary>
    Public Sub AddTable(ByVal righe As Integer, ByVal Colonne As Integer, ByVal TableID As Integer)
        Dim Tx As TXTextControl.TextControl = ActiveTextControl()
        If Tx.Tables.CanAdd Then
            Tx.Tables.Add(righe, Colonne, TableID)

        End If
    End Sub


    ''' <summary>
    ''' A Scala of -1 fits the image into 160 mm of width or 150 mm of height, whichever side is
    ''' longer, at 0.2645 mm per pixel. Example: 800 by 600 pixels is 211.6 by 158.7 mm; 160 / 211.6
    ''' is about 0.756, which gives a scale of about 75.6 percent. The same scale is applied to both
    ''' axes.
    ''' </summary>
    Public Sub AddImage(ByVal Image_ As System.Drawing.Image, Optional ByVal Scala As Single = 100, Optional ByVal Align As EnumAlign = EnumAlign.Center, Optional ByVal pos As Long = -1)
        If Not Image_ Is Nothing Then
            If Scala = -1 Then
                Dim ImageRatio As Single
                ImageRatio = Image_.Width / Image_.Height
                Dim Width100 As Single
                Dim Height100 As Single
                Width100 = Image_.Width * 0.2645 '  FromInchToMillimeters
                Height100 = Image_.Height * 0.2645 '  FromInchToMillimeters

                If Width100 > Height100 Then
                    Scala = 160 / Width100
                Else
                    Scala = 150 / Height100
                End If

                Scala *= 100

            End If

            ' The image goes through a PNG file of its own in the temp folder, because the file
            ' overload does the insertion. The file is deleted afterwards.
            Dim fileTempName As String = System.IO.Path.GetTempPath & System.IO.Path.GetRandomFileName() & ".png"
            Image_.Save(fileTempName, System.Drawing.Imaging.ImageFormat.Png)

            AddImage(fileTempName, Scala, Align, pos)

            ' Runs only after the file overload returns, so the insertion has already read the
            ' file.
            System.IO.File.Delete(fileTempName)
        End If
    End Sub


    ''' <summary>
    ''' Always inserts into the form's control. The format number comes from the extension, compared
    ''' after upper-casing, and any unlisted extension keeps 1. Errors are swallowed at two levels,
    ''' so a missing or unreadable file inserts nothing. The alignment goes to the paragraph of the
    ''' current selection after the insertion.
    ''' </summary>
    Public Sub AddImage(ByVal FileName As String, Optional ByVal Scala As Single = 100, Optional ByVal Align As EnumAlign = EnumAlign.Center, Optional ByVal pos As Long = -1)


        Try
            Dim Tx As TXTextControl.TextControl = FrmOutput.TextControl1
            Dim finfo As New System.IO.FileInfo(FileName)
            Dim txtImage As TXTextControl.Image
            Dim numformat As Integer = 1
            Select Case System.IO.Path.GetExtension(FileName).ToUpper
                Case ".BMP"
                    numformat = 1
                Case ".TIF"
                    numformat = 2
                Case ".WMF"
                    numformat = 3
                Case ".PNG"
                    numformat = 4
                Case ".JPG"
                    numformat = 5
                Case ".JPEG"
                    numformat = 5
                Case ".GIF"
                    numformat = 6

            End Select

            Try
                txtImage = New TXTextControl.Image(FileName, numformat)


                txtImage.HorizontalScaling = Scala
                txtImage.VerticalScaling = Scala
                Tx.Images.Add(txtImage, pos)
                Tx.Selection.ParagraphFormat.Alignment = Align

            Catch ex As Exception

            End Try

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Stampa in Colonna secondaria Splittata 50% 50% Sinistra e DX
    ''' </summary>
    ''' <param name="TableID">Tabella creata da addtable 2 colonne </param>
    ''' <param name="Ss">testo a Sinistra</param>
    ''' <remarks></remarks>
    Public Sub WriteSx(ByVal TableID As Integer, ByVal Ss As String, Optional ByVal Align As EnumAlign = EnumAlign.Right, Optional ByVal Bold As Boolean = True, Optional ByVal Style As String = "")
        Dim Tx As TXTextControl.TextControl = FrmOutput.TextControl1
        NewTableLine(TableID)
        Dim LunghezzaCella As Integer = 2500
        Dim RowCount As Integer = Tx.Tables.GetItem(TableID).Rows.Count
        Dim RightDistance As Integer = 100 ' 0.2 cm
        Dim NewTableCellFormat As New TXTextControl.TableCellFormat
        NewTableCellFormat.RightBorderWidth = 1
        NewTableCellFormat.RightTextDistance = RightDistance
        ' Alignment, style and Bold are applied after selecting the cell.

        With Tx.Tables.GetItem(TableID).Cells.GetItem(RowCount, 1)
            .Width = LunghezzaCella
            .CellFormat = NewTableCellFormat
            .Text = Ss
            .Select()
            Tx.Selection.ParagraphFormat.Alignment = Align
            If Style.Length > 0 Then
                Try
                    Tx.Selection.FormattingStyle = Style
                Catch ex As Exception

                End Try

            End If
            Tx.Selection.Bold = Bold
        End With
    End Sub
    ''' <summary>
    ''' Writes column 2 of the table's last row, 7000 twips wide (about 12.3 cm), with 100 twips of
    ''' left padding and bold off. With Bullet set, a right tab at 360 twips goes on the control's
    ''' ParagraphFormat and a bulleted list on the selection. Without it, any list formatting is
    ''' removed.
    ''' </summary>
    Public Sub WriteDx(ByVal TableID As Integer, ByVal ss As String, Optional ByVal Align As EnumAlign = EnumAlign.Giustified, Optional ByVal Bullet As Boolean = False, Optional ByVal Style As String = "")
        Dim Tx As TXTextControl.TextControl = FrmOutput.TextControl1
        Dim RowCount As Integer = Tx.Tables.GetItem(TableID).Rows.Count
        Dim LeftDistance As Integer = 100
        Dim LunghezzaCella As Integer = 7000
        Dim NewTableCellFormat As New TXTextControl.TableCellFormat
        NewTableCellFormat.LeftTextDistance = LeftDistance
        With Tx.Tables.GetItem(TableID).Cells.GetItem(RowCount, 2)
            .Width = LunghezzaCella
            .CellFormat = NewTableCellFormat
            .Text = ss
            .Select()
            Tx.Selection.Bold = False
            Tx.Selection.ParagraphFormat.Alignment = Align
            If Style.Length > 0 Then
                Try
                    Tx.Selection.FormattingStyle = Style
                Catch ex As Exception

                End Try

            End If
            If Bullet Then

                Dim lf As New TXTextControl.ListFormat
                lf.Type = TXTextControl.ListType.Bulleted


                Dim pos(13) As Integer
                Dim align2(13) As TXTextControl.TabType
                pos(0) = 360
                align2(0) = TXTextControl.TabType.Right
                Tx.ParagraphFormat.TabPositions = pos
                Tx.ParagraphFormat.TabTypes = align2
                Tx.Selection.ListFormat = lf

            Else
                Dim lf = New TXTextControl.ListFormat
                lf.Type = TXTextControl.ListType.None
                Tx.Selection.ListFormat = lf

            End If


        End With

    End Sub


    ''' <summary>
    ''' Moves the input position into the first cell of the last row, then adds one row after it. A
    ''' missing table leaves the document unchanged.
    ''' </summary>
    Public Sub NewTableLine(ByVal TableID As Integer)
        Dim Tx As TXTextControl.TextControl = FrmOutput.TextControl1
        If Not Tx.Tables.GetItem(TableID) Is Nothing Then
            Dim RowCount As Integer = Tx.Tables.GetItem(TableID).Rows.Count
            Tx.InputPosition = New TXTextControl.InputPosition(Tx.Tables.GetItem(TableID).Cells.GetItem(RowCount, 1).Start)
            Tx.Tables.GetItem(TableID).Rows.Add(TXTextControl.TableAddPosition.After, 1)
        End If

    End Sub


    ''' <summary>
    ''' Converts centimetres to twips at 567 per cm and keeps at most 14 stops; unused slots stay at
    ''' 0. Align must have at least as many items as Position, up to 14. Example: 2.5 cm is 1417.5,
    ''' stored as 1418. The arrays replace those that Write applies, from the next call onward.
    ''' </summary>
    Public Sub setTabs(ByVal Position As Double(), ByVal Align As TXTextControl.TabType())
        pos = New Integer(13) {}
        al = New TXTextControl.TabType(13) {}
        Dim len As Integer = Position.Length - 1
        If len > 13 Then len = 13
        For i As Integer = 0 To len
            pos(i) = Position(i) * 567
            al(i) = Align(i)
        Next
    End Sub

    ''' <summary>
    ''' Passes four stops, which are left-aligned by default, to the array overload.
    ''' </summary>
    Public Sub setTabs(ByVal tab1 As Double, ByVal tab2 As Double, ByVal tab3 As Double, ByVal tab4 As Double, Optional ByVal align1 As TXTextControl.TabType = TXTextControl.TabType.Left, Optional ByVal align2 As TXTextControl.TabType = TXTextControl.TabType.Left, Optional ByVal align3 As TXTextControl.TabType = TXTextControl.TabType.Left, Optional ByVal align4 As TXTextControl.TabType = TXTextControl.TabType.Left)

        Dim tab As Double() = {tab1, tab2, tab3, tab4}
        Dim al As TXTextControl.TabType() = {align1, align2, align3, align4}
        setTabs(tab, al)

    End Sub


    ''' <summary>
    ''' Enables or disables the whole output form, with its text control, tree and panels.
    ''' </summary>
    Public Property Enabled() As Boolean
        Get
            Return Me.FrmOutput.Enabled
        End Get
        Set(ByVal value As Boolean)
            Me.FrmOutput.Enabled = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the two-letter code of the shared language. The setter compares codes
    ''' without regard to case and treats Nothing as IT. An unknown code leaves the language
    ''' unchanged. The change applies to every instance.
    ''' </summary>
    Public Property SelectedLanguage() As String
        Get
            Dim l As String = "IT"
            Select Case _selectedLanguage
                Case ELanguage.IT
                    l = "IT"
                Case ELanguage.EN
                    l = "EN"
                Case ELanguage.ES
                    l = "ES"
                Case ELanguage.FR
                    l = "FR"
                Case ELanguage.RO
                    l = "RO"
            End Select

            Return l
        End Get
        Set(ByVal value As String)


            If value Is Nothing Then value = "IT"

            Select Case value.ToUpper()
                Case "IT"
                    _selectedLanguage = ELanguage.IT
                Case "ES"
                    _selectedLanguage = ELanguage.ES
                Case "EN"
                    _selectedLanguage = ELanguage.EN
                Case "FR"
                    _selectedLanguage = ELanguage.FR
                Case "RO"
                    _selectedLanguage = ELanguage.RO
            End Select
        End Set
    End Property
    Public Property MessageSaveNo() As Boolean
        Get

        End Get
        Set(ByVal value As Boolean)
            ' The flag is shared, so setting it here affects every instance.
            NonchiedereSalvataggio = value
        End Set
    End Property
    Public Property DemoVersion() As Boolean
        Get


        End Get
        Set(ByVal value As Boolean)
            ' DEMO is shared, so setting it changes the outcome of VersioneDiProva everywhere.
            DEMO = value
        End Set
    End Property


End Class
