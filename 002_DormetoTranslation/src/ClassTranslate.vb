Imports System.IO
Imports C1.Win.C1Command

''' <summary>
''' The translator every program reaches through ClassTranslate.Translate(). Init reads the
''' language files of a product from BasePath: one file a language, named ProductID_LANG.txt,
''' each line "ID" sep "text". Controls and ribbon items carry their string ID in Tag, menu
''' commands at the start of their Text.
''' </summary>
Public Class ClassTranslate
    Implements ITranslate

    ''' <summary>
    ''' The one shared instance that Translate() creates on first use and returns from then on.
    ''' </summary>
    Private Shared _translate As ClassTranslate
    Private _productID As Integer
    ''' <summary>
    ''' Stays empty until Init sets it; with an empty path Carica loads nothing, so every lookup
    ''' falls back to its default.
    ''' </summary>
    Private _basePath As String = ""
    ''' <summary>
    ''' The text between the ID and its text on each line of a language file. Carica takes only the
    ''' first occurrence, so the text itself may contain the separator.
    ''' </summary>
    Private _sep As String = ";"
    Private _replaceNewLine As Boolean
    ''' <summary>
    ''' Stays Nothing until Init or the CurrentLanguage setter fills it; CurrentLanguage then reads
    ''' it as "IT".
    ''' </summary>
    Private _language As String
    ''' <summary>
    ''' The strings of the current language by ID, refilled by Carica on each load. A duplicate ID
    ''' in a file keeps the line read last.
    ''' </summary>
    Private _strings As New Dictionary(Of Integer, String)

    Public Event changed(sender As Object, e As TranslateEventArgs) Implements ITranslate.changed

    ''' <summary>
    ''' Every caller gets the same instance, so a language set through any one of them holds for all
    ''' of them.
    ''' </summary>
    Public Shared Function Translate() As ITranslate
        If _translate Is Nothing Then _translate = New ClassTranslate
        Return _translate
    End Function

    Public Sub Init(ProductID As Integer, BasePath As String, Optional sep As String = ";", Optional ReplaceNewLine As Boolean = False) Implements ITranslate.Init
        _productID = ProductID
        _basePath = BasePath
        _sep = sep
        _replaceNewLine = ReplaceNewLine
        ' The saved choice wins over any earlier one; with nothing saved, the language already set
        ' (or "IT") stays. Init loads the file but does not raise changed.
        _language = GetSetting("Dormeto", "Translation" & ProductID, "Language", If(_language, "IT"))
        Carica()
    End Sub

    Private Function FileLingua(lingua As String) As String
        Return Path.Combine(_basePath, _productID & "_" & lingua & ".txt")
    End Function

    ''' <summary>Reads the current language's file; a missing file leaves every default in place.</summary>
    Private Sub Carica()
        _strings.Clear()
        If _basePath = "" OrElse Not File.Exists(FileLingua(CurrentLanguage)) Then Exit Sub
        For Each riga As String In File.ReadAllLines(FileLingua(CurrentLanguage))
            ' For example, "12;Apri" gives p = 2, id 12 and text "Apri". The text is not trimmed,
            ' so a space after the separator stays part of it.
            Dim p As Integer = riga.IndexOf(_sep)
            Dim id As Integer
            ' p > 0 skips lines with no separator or an empty ID, and any line whose ID is not a
            ' whole number.
            If p > 0 AndAlso Integer.TryParse(riga.Substring(0, p).Trim, id) Then
                Dim testo As String = riga.Substring(p + _sep.Length)
                ' A literal backslash followed by n in the file becomes a real line break.
                If _replaceNewLine Then testo = testo.Replace("\n", vbCrLf)
                _strings(id) = testo
            End If
        Next
    End Sub

    Public Function Lr(ID As Integer, Optional [Default] As String = "") As String Implements ITranslate.Lr
        Dim testo As String = Nothing
        If Not _strings.TryGetValue(ID, testo) Then testo = [Default]
        ' In debug mode every text shows its ID: ID 5 with default "Open" shows "[5] Open".
        If DebugMode Then testo = "[" & ID & "] " & testo
        Return testo
    End Function

    ''' <summary>The text of an item whose Tag holds a string ID; other items keep theirs.</summary>
    Private Function TestoDi(tag As Object, testo As String) As String
        Dim id As Integer
        ' A Tag of 12 gives Lr(12, current text). The Tag is left in place, so translating the
        ' same item again still finds its ID.
        If tag IsNot Nothing AndAlso Integer.TryParse(tag.ToString, id) Then Return Lr(id, testo)
        Return testo
    End Function

    ''' <summary>A menu command written "ID text" shows the string of that ID, or the text after it.</summary>
    Private Function TestoMenu(testo As String) As String
        Dim p As Integer = testo.IndexOf(" "c)
        Dim id As Integer
        ' "12 Save" gives Lr(12, "Save"). The translated text replaces the ID prefix, so a second
        ' call finds no ID, unless that text itself begins with a number and a space.
        If p > 0 AndAlso Integer.TryParse(testo.Substring(0, p), id) Then Return Lr(id, testo.Substring(p + 1))
        Return testo
    End Function

    Public Sub translateForm(frm As Windows.Forms.Form) Implements ITranslate.translateForm
        frm.Text = TestoDi(frm.Tag, frm.Text)
        translateControls(frm.Controls)
        If frm.ContextMenuStrip IsNot Nothing Then translateContextMenu(frm.ContextMenuStrip)
    End Sub

    Public Sub translateControls(controls As System.Windows.Forms.Control.ControlCollection) Implements ITranslate.translateControls
        For Each c As Windows.Forms.Control In controls
            Dim testo As String = TestoDi(c.Tag, c.Text)
            ' Text is assigned only when it changes, so untranslated controls are left untouched.
            If testo <> c.Text Then c.Text = testo
            If TypeOf c Is C1.Win.C1Ribbon.C1Ribbon Then translateRibbon(c)
            If TypeOf c Is Windows.Forms.ToolStrip Then translateItems(CType(c, Windows.Forms.ToolStrip).Items)
            If c.ContextMenuStrip IsNot Nothing Then translateContextMenu(c.ContextMenuStrip)
            ' Recurses into child controls, so nested containers and their contents are translated
            ' too.
            translateControls(c.Controls)
        Next
    End Sub

    Private Sub translateRibbon(rib As C1.Win.C1Ribbon.C1Ribbon)
        For Each tab As C1.Win.C1Ribbon.RibbonTab In rib.Tabs
            tab.Text = TestoDi(tab.Tag, tab.Text)
            For Each grp As C1.Win.C1Ribbon.RibbonGroup In tab.Groups
                grp.Text = TestoDi(grp.Tag, grp.Text)
                ' Only each group's direct items are visited.
                For Each item As C1.Win.C1Ribbon.RibbonItem In grp.Items
                    item.Text = TestoDi(item.Tag, item.Text)
                Next
            Next
        Next
    End Sub

    Private Sub translateItems(items As Windows.Forms.ToolStripItemCollection)
        For Each item As Windows.Forms.ToolStripItem In items
            item.Text = TestoDi(item.Tag, item.Text)
            ' Drop-down items recurse into their sub-items, so menus are translated at every
            ' depth.
            If TypeOf item Is Windows.Forms.ToolStripDropDownItem Then translateItems(CType(item, Windows.Forms.ToolStripDropDownItem).DropDownItems)
        Next
    End Sub

    Public Sub translateContextMenu(cMenu As C1ContextMenu) Implements ITranslate.translateContextMenu
        For Each link As C1CommandLink In cMenu.CommandLinks
            link.Text = TestoMenu(link.Text)
            ' The link's own text and its command's text are each translated through the "ID text"
            ' form.
            If link.Command IsNot Nothing Then link.Command.Text = TestoMenu(link.Command.Text)
        Next
    End Sub

    Public Sub translateContextMenu(cMenu As Windows.Forms.ContextMenuStrip) Implements ITranslate.translateContextMenu
        translateItems(cMenu.Items)
    End Sub

    Public Sub showFormSelectLanguage() Implements ITranslate.showFormSelectLanguage
        Using f As New FormLng
            f.ShowDialog()
        End Using
    End Sub

    Public Property DebugMode As Boolean Implements ITranslate.DebugMode

    ''' <summary>Setting another language keeps the choice, reads its file and raises changed.</summary>
    Public Property CurrentLanguage As String Implements ITranslate.CurrentLanguage
        Get
            Return If(_language, "IT")
        End Get
        Set(value As String)
            ' An empty value or the language already in use does nothing: nothing is saved,
            ' reloaded or raised.
            If String.IsNullOrEmpty(value) OrElse value = CurrentLanguage Then Exit Property
            _language = value
            ' Saved per product, so Init restores this choice the next time it runs.
            SaveSetting("Dormeto", "Translation" & _productID, "Language", value)
            Carica()
            RaiseEvent changed(Me, New TranslateEventArgs(value))
        End Set
    End Property

    ''' <summary>The languages whose file stands beside the current one's; the current one at least.</summary>
    Public ReadOnly Property getLanguages As String() Implements ITranslate.getLanguages
        Get
            Dim lingue As New List(Of String)
            If Directory.Exists(_basePath) Then
                For Each f As String In Directory.GetFiles(_basePath, _productID & "_*.txt")
                    ' For product 7, the file "7_EN.txt" gives "EN". The pattern needs the
                    ' underscore, so files of product 70 are not matched.
                    lingue.Add(Path.GetFileNameWithoutExtension(f).Substring((_productID & "_").Length))
                Next
            End If
            ' The current language is put first when it has no file, including when BasePath is
            ' empty or missing.
            If Not lingue.Contains(CurrentLanguage) Then lingue.Insert(0, CurrentLanguage)
            Return lingue.ToArray
        End Get
    End Property

    Public Property CheckTranslate As Boolean Implements ITranslate.CheckTranslate
    Public Property CheckID As Boolean Implements ITranslate.CheckID
End Class
