Imports System.Drawing
Imports System.Linq
Imports System.IO
Imports System.Windows.Forms
Imports Dormeto.Report
Imports Xunit

Public Class ReportTests

    ''' <summary>
    ''' Builds a zero-based alignment grid matching the matrix, with the first column left-aligned
    ''' and the others right-aligned; for example, 2×2 gives Left, Right on each row.
    ''' </summary>
    Private Shared Function Allinea(ByVal righe As Integer, ByVal colonne As Integer) As ClassPrintReport.EnumAlign(,)
        Dim A(righe - 1, colonne - 1) As ClassPrintReport.EnumAlign
        For r As Integer = 0 To righe - 1
            For c As Integer = 0 To colonne - 1
                A(r, c) = If(c = 0, ClassPrintReport.EnumAlign.ALIGN_LEFT, ClassPrintReport.EnumAlign.AlignRight)
            Next
        Next
        Return A
    End Function

    Private Shared Function Editor(ByVal r As ClassPrintReport) As FormOutput
        ' The editor is found as the form that hosts the text control; DirectCast throws if that
        ' form is not a FormOutput.
        Return DirectCast(r.getTxTextControl().FindForm(), FormOutput)
    End Function

    ''' <summary>Answers the modal windows the editor opens next, one action for each window in turn.</summary>
    Private Shared Function Rispondi(ParamArray azioni As Action(Of Form)()) As Timer
        ' A WinForms timer ticks through the message loop that a modal dialog runs, which is how a
        ' dialog opened by a blocking click still gets its answer.
        Dim n As Integer = 0, ultima As Form = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' ultima skips the dialog just answered while it is still closing,
                               ' so no action is spent twice on one window.
                               Dim d = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal AndAlso x.Visible AndAlso x IsNot ultima)
                               If d Is Nothing Then Return
                               ultima = d
                               n += 1
                               ' The timer is disposed as soon as the last action is due, before
                               ' that action runs, so later dialogs are left alone.
                               If n = azioni.Length Then t.Dispose()
                               azioni(n - 1)(d)
                           End Sub
        t.Start()
        Return t
    End Function

    Private Shared Function Controlli(ByVal c As Control) As IEnumerable(Of Control)
        ' Flattens the control tree depth-first, each parent before its children, so nested boxes
        ' and buttons are found.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Controlli(x)))
    End Function

    ''' <summary>Types the name in a file dialog and confirms.</summary>
    Private Shared Sub NomeFile(ByVal d As Form, ByVal nome As String)
        ' The name box of a file dialog is its editable (DropDown) combo box; First throws if
        ' there is none.
        Controlli(d).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = nome
        d.AcceptButton.PerformClick()
    End Sub

    Private Shared Sub Premi(ByVal d As Form, ByVal testo As String)
        ' Removing "&" drops the mnemonic marker, so "&No" matches "No".
        Controlli(d).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = testo).PerformClick()
    End Sub

    <Fact>
    Public Sub Job1_ReportFromCode_TextTablesImagesBookmarksIndex()
        Dim r As New ClassPrintReport()
        r.setFont(New Font("Arial", 14))
        r.InsertBookMark("Capitolo 1")
        r.Write("Titolo" & vbNewLine, ClassPrintReport.EnumAlign.AlignCenter, True)
        ' Tab stops appear to be given in centimetres: the second one, at 6, is read back as 6 ×
        ' 567 twips.
        r.setTabs(2, 6, 10, 14, TXTextControl.TabType.Right)
        r.Write("Peso" & vbTab & "20 kN" & vbNewLine, ClassPrintReport.EnumAlign.Left)
        r.PrintMatrix({{"Strato", "Vs"}, {"1", "180"}}, Allinea(2, 2), Color.LightGray, Color.Black, Color.White, Color.Black, True)
        r.Write("Figura 1" & vbNewLine, ClassPrintReport.EnumAlign.Left)
        r.AddImage(New Bitmap(80, 60))
        r.InserisciInterruzionePagina()
        r.InsertBookMark("Paragrafo 1.1", 1)
        r.Write("Fine" & vbNewLine, ClassPrintReport.EnumAlign.Giustified)
        r.StampaIndice()
        r.Stampa()

        Dim tx = r.getTxTextControl()
        Dim p As Integer = tx.Text.IndexOf("Titolo")
        ' Starting one character into the word selects letters that are certainly part of the bold
        ' title.
        tx.Selection.Start = p + 1 : tx.Selection.Length = 3
        Assert.True(tx.Selection.Bold)
        Assert.Equal(New Font("Arial", 14).Name, tx.Selection.FontName)
        ' 280 is the 14-point size in twentieths of a point (14 × 20).
        Assert.Equal(280, tx.Selection.FontSize)
        Assert.Equal(TXTextControl.HorizontalAlignment.Center, tx.Selection.ParagraphFormat.Alignment)
        tx.Selection.Start = tx.Text.IndexOf("20 kN")
        Assert.Equal(CInt(6 * 567), tx.Selection.ParagraphFormat.TabPositions(1))
        ' Cell (2, 2) is 1-based: the second row and column, which holds "180".
        Assert.Equal("180", tx.Tables.GetItem(11).Cells.GetItem(2, 2).Text)
        Assert.Equal(1, tx.Images.Count)
        ' The page break and the index that follows it make at least three pages.
        Assert.True(tx.Pages >= 3)
        Dim titoli As New List(Of String)
        For Each link As TXTextControl.DocumentLink In tx.DocumentLinks
            ' Each index entry holds its title and then a tab, so only the text before the first
            ' tab is kept.
            titoli.Add(link.Text.Split(ControlChars.Tab)(0).Trim())
        Next
        ' The index's own heading is a link too, coming after the two bookmarks.
        Assert.Equal({"Capitolo 1", "Paragrafo 1.1", "Indice"}, titoli.ToArray())
        Dim albero = Editor(r).TreeView1
        ' A bookmark inserted at level 1 nests under the level-0 bookmark before it in the
        ' editor's tree.
        Assert.Equal("Capitolo 1", albero.Nodes(0).Text)
        Assert.Equal("Paragrafo 1.1", albero.Nodes(0).Nodes(0).Text)
        r.closeForm()
    End Sub

    ''' <summary>True when the parts stand in s one after the other, in this order.</summary>
    Private Shared Function InOrdine(ByVal s As String, ParamArray parti As String()) As Boolean
        ' Each search starts where the previous match ended, so parts that are out of order or
        ' overlapping fail; for example, InOrdine("ab", "b", "a") is False.
        Dim p As Integer = 0
        For Each x In parti
            p = s.IndexOf(x, p, StringComparison.Ordinal)
            If p < 0 Then Return False
            p += x.Length
        Next
        Return True
    End Function

    <Fact>
    Public Sub Job1_ReportKeepsOrderAndEveryCell_InEditorAndSavedRtf()
        Dim r As New ClassPrintReport()
        r.showForm(FormWindowState.Normal)
        r.Write("Relazione" & vbNewLine, ClassPrintReport.EnumAlign.AlignCenter, True)
        r.PrintMatrix({{"Strato", "Vs"}, {"1", "180"}, {"2", "420"}}, Allinea(3, 2), Color.LightGray, Color.Black, Color.White, Color.Black, True)
        r.Write(vbNewLine, ClassPrintReport.EnumAlign.Left)
        Using b As New Bitmap(300, 200)
            r.AddImage(b)
        End Using
        r.Write("Fine" & vbNewLine, ClassPrintReport.EnumAlign.Left)

        Dim tx = r.getTxTextControl(), vista = DirectCast(tx, RichTextBox)
        ' Every cell after the first in a row is preceded by a tab in the document text.
        Dim celle = {"Strato", vbTab & "Vs", "1", vbTab & "180", "2", vbTab & "420"}
        ' In the text-control model the picture stands as U+FFFC between the table and "Fine".
        Assert.True(InOrdine(tx.Text, {"Relazione"}.Concat(celle).Concat({ChrW(&HFFFC), "Fine"}).ToArray()))
        ' The editor shows the document once it is still; a picture stands there as a box.
        Dim fine = Date.Now.AddSeconds(10)
        ' Pumps messages for up to 10 seconds until the view has caught up with the document.
        While Not vista.Text.Contains("Fine") AndAlso Date.Now < fine
            Application.DoEvents()
        End While
        Assert.True(InOrdine(vista.Text, {"Relazione"}.Concat(celle).Concat({ChrW(&H25A1), "Fine"}).ToArray()))
        Dim nome As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".rtf")
        tx.Save(nome, TXTextControl.StreamType.RichTextFormat)
        Dim rtf As String = File.ReadAllText(nome)
        ' In the saved RTF each row opens with \trowd and closes with \row, each cell ends with
        ' \cell, and the picture is stored as PNG at its 300×200 size.
        Assert.True(InOrdine(rtf, "Relazione", "\trowd", " Strato}\cell", " Vs}\cell", " 1}\cell", " 180}\cell", " 2}\cell", " 420}\cell", "\row",
                             "{\pict\pngblip\picw300\pich200", "Fine"))
        File.Delete(nome)
        r.closeForm()
    End Sub

    <Fact>
    Public Sub Job2_TemplateFilledByFindAndReplace()
        Dim modello As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".doc")
        ' The template is RTF text despite the .doc name, and [NOME] appears twice in it.
        File.WriteAllText(modello, "{\rtf1\ansi{\fonttbl{\f0 Times New Roman;}}\f0\fs24 Relazione di [NOME] del [DATA]\par Luogo: [NOME]\par [TABELLA]\par Figura: [IMMAGINE]\par}")
        Dim r As New ClassPrintReport()
        r.LoadDoc(modello)
        ' The assertion below expects both [NOME] places to be filled.
        r.FindAndReplace("[NOME]", "Mario Rossi", True)
        r.FindAndReplace("[DATA]", "1 marzo")
        r.FindAndReplaceTale("[TABELLA]", {{"Strato", "Vs"}, {"1", "180"}}, Allinea(2, 2), Color.LightGray, Color.Black, Color.White, Color.Black, True)
        r.FindAndReplaceImage("[IMMAGINE]", New Bitmap(80, 60))

        Dim tx = r.getTxTextControl()
        ' Paragraph breaks appear as vbLf in the control's text.
        Assert.StartsWith("Relazione di Mario Rossi del 1 marzo" & vbLf & "Luogo: Mario Rossi" & vbLf, tx.Text)
        ' No bracket left means that every placeholder, the table and the image included, was
        ' replaced.
        Assert.DoesNotContain("[", tx.Text)
        Assert.Equal(1, tx.Tables.Count)
        Assert.Equal("180", tx.Tables.GetItem(11).Cells.GetItem(2, 2).Text)
        Assert.Equal(1, tx.Images.Count)
        r.closeForm()
        File.Delete(modello)
    End Sub

    <Fact>
    Public Sub Job2_PlaceholderAtTheVeryStartIsReplaced()
        Dim modello As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".doc")
        ' The placeholder sits at position 0 of the text, the very first character.
        File.WriteAllText(modello, "{\rtf1\ansi{\fonttbl{\f0 Times New Roman;}}\f0\fs24 [TITOLO]\par Relazione\par}")
        Dim r As New ClassPrintReport()
        r.LoadDoc(modello)
        r.FindAndReplace("[TITOLO]", "Rilevato")
        Assert.StartsWith("Rilevato" & vbLf & "Relazione", r.getTxTextControl().Text)
        r.closeForm()
        File.Delete(modello)
    End Sub

    <Fact>
    Public Sub Job3_Editor_SaveNewOpenAndCloseAskingToSave()
        ' DEMO is shared, so it is switched off for saving and printing and switched back on at
        ' the end.
        ClassPrintReport.DEMO = False
        Dim nome As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".rtf")
        Dim r As New ClassPrintReport()
        r.Write("Relazione geotecnica" & vbNewLine, ClassPrintReport.EnumAlign.Left, True)
        r.showForm(FormWindowState.Normal)
        Dim f = Editor(r)
        ' The responder is set up before the click, because the click blocks until its dialog
        ' closes.
        Rispondi(Sub(d) NomeFile(d, nome))
        f.RibbonButtonSalvaConNome.PerformClick()
        Assert.StartsWith("{\rtf", File.ReadAllText(nome))
        Rispondi(Sub(d) NomeFile(d, nome & ".pdf"))
        f.RibbonPDF.PerformClick()
        Assert.StartsWith("%PDF", File.ReadAllText(nome & ".pdf"))
        ' The print dialog is closed without printing.
        Rispondi(Sub(d) d.Close())
        f.RibbonButtonStampa.PerformClick()
        f.RibbonButtonNuovo.PerformClick()
        Assert.Equal("", f.TextControl1.Text.Trim())
        ' Two dialogs in turn: the question about the unsaved document is answered No, then the
        ' open dialog picks the saved file.
        Rispondi(Sub(d) Premi(d, "No"), Sub(d) NomeFile(d, nome))
        f.RibbonButtonApri.PerformClick()
        Assert.StartsWith("Relazione geotecnica", f.TextControl1.Text)
        ' Typing marks the document as changed, so closing it will ask about saving.
        f.TextControl1.Selection.Text = "Bozza: "
        Rispondi(Sub(d) Premi(d, "Cancel"))
        f.Close()
        ' Cancel at the save question keeps the editor open.
        Assert.True(f.Visible)
        Rispondi(Sub(d) Premi(d, "No"))
        f.Close()
        ' IsClosed is a shared flag set when the editor really closes.
        Assert.True(ClassPrintReport.IsClosed)
        File.Delete(nome)
        File.Delete(nome & ".pdf")
        ClassPrintReport.DEMO = True
    End Sub

    <Fact>
    Public Sub Job3_Editor_SaveAfterOpenWritesTheOpenedFile()
        ClassPrintReport.DEMO = False
        Dim primo As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".rtf")
        Dim secondo As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".rtf")
        File.WriteAllText(secondo, "{\rtf1\ansi{\fonttbl{\f0 Times New Roman;}}\f0\fs24 Seconda relazione\par}")
        Dim r As New ClassPrintReport()
        r.Write("Prima relazione" & vbNewLine, ClassPrintReport.EnumAlign.Left)
        r.showForm(FormWindowState.Normal)
        Dim f = Editor(r)
        Rispondi(Sub(d) NomeFile(d, primo))
        f.RibbonButtonSalvaConNome.PerformClick()
        Rispondi(Sub(d) NomeFile(d, secondo))
        f.RibbonButtonApri.PerformClick()
        f.TextControl1.Selection.Text = "Nota: "
        ' Save writes to the file opened last, not to the one saved earlier, as the three reads
        ' below check.
        f.RibbonButtonSalva.PerformClick()
        Assert.Contains("Prima relazione", File.ReadAllText(primo))
        Assert.DoesNotContain("Nota", File.ReadAllText(primo))
        Assert.Contains("Nota", File.ReadAllText(secondo))
        f.Close()
        Assert.True(ClassPrintReport.IsClosed)
        File.Delete(primo)
        File.Delete(secondo)
        ClassPrintReport.DEMO = True
    End Sub

    <Fact>
    Public Sub Job3_Editor_FormatFindInsertBookmarksZoomAndViews()
        Dim r As New ClassPrintReport()
        r.Write("Premessa" & vbNewLine, ClassPrintReport.EnumAlign.Left)
        r.InsertBookMark("Capitolo 1")
        r.Write("Testo di prova" & vbNewLine, ClassPrintReport.EnumAlign.Left)
        r.Stampa()
        r.showForm(FormWindowState.Normal)
        Dim f = Editor(r), tx = f.TextControl1
        ' Selects the first five characters of "Premessa".
        tx.Selection.Start = 0 : tx.Selection.Length = 5
        f.ToggleBold.PerformClick()
        f.ToggleTextCenter.PerformClick()
        tx.Selection.Start = 2
        Assert.True(tx.Selection.Bold)
        Assert.Equal(TXTextControl.HorizontalAlignment.Center, tx.Selection.ParagraphFormat.Alignment)
        f.RibbonMarginSup.Value = 3
        ' 118 fits a 3 cm margin read back in hundredths of an inch (3 / 2.54 ≈ 1.18).
        Assert.Equal(118, CInt(tx.Sections.GetItem().Format.PageMargins.Top))

        ' The confirmation box appears only after Replace all is pressed, so its responder is
        ' started inside this action, before the button is pressed.
        Rispondi(Sub(d)
                     Dim testi = Controlli(d).OfType(Of TextBox)().ToArray()
                     ' The first two text boxes in control order are taken as the find and the
                     ' replace fields.
                     testi(0).Text = "prova" : testi(1).Text = "collaudo"
                     Rispondi(Sub(m) Premi(m, "OK"))
                     Premi(d, "Replace all")
                     Premi(d, "Close")
                 End Sub)
        f.ButtonSostituisci.PerformClick()
        Assert.Contains("Testo di collaudo", tx.Text)
        ' Lets the pending events run before the view is edited directly.
        For i As Integer = 1 To 10 : Application.DoEvents() : Threading.Thread.Sleep(60) : Next
        Dim vista = DirectCast(tx, RichTextBox)
        vista.SelectionStart = tx.Text.IndexOf("collaudo") : vista.SelectedText = "XYZ"
        ' Undo removes the "XYZ" typed into the view, and Redo puts it back in front of
        ' "collaudo".
        f.ButtonAnnulla.PerformClick()
        Assert.Contains("Testo di collaudo", tx.Text)
        f.ButtonRipeti.PerformClick()
        Assert.Contains("Testo di XYZcollaudo", tx.Text)

        Rispondi(Sub(d) d.Close())
        f.ButtonIntestazionePiepagina.PerformClick()
        Assert.NotNull(tx.Sections.GetItem().HeadersAndFooters.GetItem(TXTextControl.HeaderFooterType.Header))
        ' The caret goes to the end so that the table is inserted there.
        tx.Selection.Start = tx.Text.Length - 1
        Rispondi(Sub(d)
                     Dim t = DirectCast(d, frmInsertTable)
                     t.NumericRighe.Value = 3
                     t.ButtonOK.PerformClick()
                 End Sub)
        f.RibbonInserisciTabella.PerformClick()
        Assert.Equal(3, tx.Tables.GetItem(0).Rows.Count)
        Dim figura As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".png")
        Using b As New Bitmap(40, 30)
            b.Save(figura, Imaging.ImageFormat.Png)
        End Using
        ' Cancelling the image dialog must add no image.
        Rispondi(Sub(d) Premi(d, "Cancel"))
        f.RibbonButton1.PerformClick()
        Assert.Equal(0, tx.Images.Count)
        Rispondi(Sub(d) NomeFile(d, figura))
        f.RibbonButton1.PerformClick()
        Assert.Equal(1, tx.Images.Count)
        File.Delete(figura)

        tx.Selection.Start = 0
        f.ToolStripMenuItem1.PerformClick()
        ' The bookmark window is not modal, so it is taken from the open forms instead of through
        ' Rispondi.
        Dim segnalibri = Application.OpenForms.OfType(Of FormSegnalibri)().Single()
        segnalibri.ListBoxSegnalibri.SelectedIndex = 0
        segnalibri.ButtonVai.PerformClick()
        segnalibri.Close()
        ' Going to the bookmark puts the caret one position before its text field.
        Assert.Equal(tx.TextFields.Cast(Of TXTextControl.TextField)().Single().Start - 1, tx.Selection.Start)

        f.RibbonZoomTracker.Value = 150
        Assert.Equal(150, tx.ZoomFactor)
        Assert.Equal("150%", f.RibbonLabelZoom.Text)
        f.RibbonBozza.PerformClick()
        Assert.Equal(TXTextControl.ViewMode.Normal, tx.ViewMode)
        f.RibbonLayout.PerformClick()
        Assert.Equal(TXTextControl.ViewMode.PageView, tx.ViewMode)
        Rispondi(Sub(d) d.Close())
        f.RibbonAnteprima.PerformClick()
        ' The flag lets closeForm close without the save question; it is reset afterwards because
        ' it is shared.
        ClassPrintReport.NonchiedereSalvataggio = True
        r.closeForm()
        ClassPrintReport.NonchiedereSalvataggio = False
    End Sub

    <Fact>
    Public Sub Job4_DemoVersionNeitherSavesNorPrintsNorAsksToSave()
        ClassPrintReport.DEMO = True
        Dim r As New ClassPrintReport()
        r.Write("Relazione" & vbNewLine, ClassPrintReport.EnumAlign.Left)
        r.showForm(FormWindowState.Normal)
        Dim f = Editor(r)
        Dim aperte As Integer = 0
        ' Counts any modal window that opens; Using disposes the timer at the end.
        Using t = Rispondi(Sub(d)
                               aperte += 1
                               d.Close()
                           End Sub)
            f.RibbonButtonSalva.PerformClick()
            f.RibbonPDF.PerformClick()
            f.RibbonButtonStampa.PerformClick()
            ' In demo mode the editor signals the limit with a "TRIAL" balloon instead of a
            ' dialog.
            Assert.Equal("TRIAL", f.NotifyIcon1.BalloonTipTitle)
            f.Close()
            Application.DoEvents()
        End Using
        ' No dialog at all means that saving, PDF export, printing and closing all ran without
        ' asking anything.
        Assert.Equal(0, aperte)
        Assert.False(f.Visible)
        Assert.True(ClassPrintReport.IsClosed)
    End Sub

End Class
