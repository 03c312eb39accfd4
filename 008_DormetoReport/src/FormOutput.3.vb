' Runs a report editor form that pairs a TX Text Control document with a C1 ribbon and its rulers.
' On load it translates the controls, fills the font lists, sets zoom to 100 and connects command
' clicks to shared dispatch code. Margins and paragraph spacing come from shared values converted
' into the editor's units. Closing may prompt to save, and normally hides the form instead of
' destroying it, recording the close in ClassPrintReport.IsClosed either way.
Imports TXTextControl
Partial Friend Class FormOutput
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private WithEvents C1ContextMenu1 As C1.Win.C1Command.C1ContextMenu
    Private WithEvents C1ContextMenu2 As C1.Win.C1Command.C1ContextMenu
    Private WithEvents C1Command1 As C1.Win.C1Command.C1CommandControl

    ''' <summary>
    ''' Imposta se la finestra è stata chiusa
    ''' </summary>
    Private Sub FormOutput_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ClassPrintReport.IsClosed = True
    End Sub

    Private Sub setMargins()
        Dim TXSeziodneCorrente As TXTextControl.Section = TextControl1.Sections.GetItem
        ' Multiplying by 0.3937 and then 100 turns centimetres into hundredths of an inch, so a
        ' margin of 2 becomes 78.74; the ribbon spinners keep the unconverted values.
        Dim Mrg As PageMargins = New PageMargins(MargSin * 0.3937 * 100, MargSup * 0.3937 * 100, MargDes * 0.3937 * 100, MargInf * 0.3937 * 100)
        TXSeziodneCorrente.Format.PageMargins = Mrg
        RibbonMarginDx.Value = MargDes
        RibbonMarginSin.Value = MargSin
        RibbonMarginSup.Value = MargSup
        RibbonMarginInf.Value = MargInf



    End Sub
    Private Sub SetSpaziatura()
        ' 567 twips make a centimetre, so dividing by 10 treats each value as millimetres: an
        ' indent of 10 becomes 567 twips.
        TextControl1.ParagraphFormat.LeftIndent = (RientroSinistra * 567 / 10)
        TextControl1.ParagraphFormat.RightIndent = (RientroDestra * 567 / 10)
        TextControl1.ParagraphFormat.TopDistance = (SpaziaturaPrima * 567 / 10)
        TextControl1.ParagraphFormat.BottomDistance = (SpaziaturaDopo * 567 / 10)

    End Sub
    Sub Anteprima()
        TextControl1.PrintPreview("")

    End Sub

    Private Sub FormOutput_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When no save prompt is wanted, the close goes ahead without hiding and the FormClosed
        ' handler still sets IsClosed.
        If ClassPrintReport.NonchiedereSalvataggio = True Then Exit Sub
        If _File.Modificato = True And ClassPrintReport.DEMO = False Then
            Dim mr As MsgBoxResult = MessageBox.Show(ClassTraduzione.lr(128, "Salvare il file prima di continuare?"), Application.ProductName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            ' Cancel keeps the form open; No leaves the handler before the hide below, so the form
            ' really closes.
            If mr = MsgBoxResult.Cancel Then e.Cancel = True
            If mr = MsgBoxResult.Cancel Or mr = MsgBoxResult.No Then Exit Sub

            ' After Yes, or when nothing was modified or in DEMO mode, the form is hidden and the
            ' close cancelled, so the instance stays available for reuse.
            TextControl1.Save()
        End If
        Me.Hide()
        e.Cancel = True
        ClassPrintReport.IsClosed = True
    End Sub

    Private Sub SplitContainer1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer1.Paint
    End Sub

  
 
    Private Sub ButtonClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub FormOutput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Report"
        RibbonZoomTracker.Value = 100
        ZoomTracker.Value = 100

        ClassTraduzione.translateControls(Me.Controls)
        ClassTraduzione.translateContextMenu(ContextMenuStrip1)
        ClassTraduzione.translateContextMenu(ContextMenuStrip2)

        RibbonWord.Text = ClassTraduzione.lr(RibbonWord.Tag, RibbonWord.Text)
        RibbonRTF.Text = ClassTraduzione.lr(RibbonRTF.Tag, RibbonRTF.Text)
        RibbonPDF.Text = ClassTraduzione.lr(RibbonPDF.Tag, RibbonPDF.Text)

        CType(ComboFont, C1.Win.C1Ribbon.RibbonComboBox).Text = "Times New Roman"
        ComboFontSize.Items.Add(8)
        ComboFontSize.Items.Add(9)
        ComboFontSize.Items.Add(10)
        ComboFontSize.Items.Add(12)
        ComboFontSize.Items.Add(14)
        ComboFontSize.Items.Add(16)
        ComboFontSize.Items.Add(18)
        ComboFontSize.Items.Add(20)
        ComboFontSize.Items.Add(22)
        ComboFontSize.Items.Add(24)
        ComboFontSize.Items.Add(26)
        ComboFontSize.Items.Add(28)
        ComboFontSize.Items.Add(36)
        ' Index 3 is the fourth size added, so 12 starts selected.
        ComboFontSize.SelectedIndex = 3

        UpdateToggleParagrafo()
        UpdateVisualizza()
        TextControl1.RulerBar = RulerBar2
        TextControl1.VerticalRulerBar = RulerBar1

        ' The plain combo boxes are cleared and refilled from the ribbon lists' item texts, so the
        ' two lists show the same entries.
        ComboBoxFont.Items.Clear()
        For Each Ribitem As C1.Win.C1Ribbon.RibbonButton In ComboFont.Items
            ComboBoxFont.Items.Add(Ribitem.Text)
        Next
        ComboBoxFontH.Items.Clear()
        For Each Ribitem As C1.Win.C1Ribbon.RibbonButton In ComboFontSize.Items
            ComboBoxFontH.Items.Add(Ribitem.Text)
        Next


        TreeView1.Dock = DockStyle.Fill

        ' Wiring runs on every Load, after the lists are filled; only C1ContextMenu1 is connected
        ' here.
        AddRibbonHandler(Ribbon)
        AddContextHandler(C1ContextMenu1)

       Ribbon.ApplicationMenu.DropDownWidth=400

    End Sub


    Private Sub AddContextHandler(ByRef c1Contexr As C1.Win.C1Command.C1ContextMenu)

        Dim ribbonItem As C1.Win.C1Command.C1CommandLink
        ' Each command link's Click is routed to ExecuteRibbon, so a context menu entry and a
        ' ribbon item can share one dispatcher.
        For Each ribbonItem In c1Contexr.CommandLinks
            AddHandler ribbonItem.Command.Click, AddressOf ExecuteRibbon
        Next

    End Sub
    Private Sub AddRibbonHandler(ByRef ribbon As C1.Win.C1Ribbon.C1Ribbon)

        Dim ribbonTab As C1.Win.C1Ribbon.RibbonTab
        Dim ribbonGroup As C1.Win.C1Ribbon.RibbonGroup

        ' Every group of every tab is visited, then the application menu's left, right and bottom
        ' panes, so items outside the tabs are wired as well.
        For Each ribbonTab In ribbon.Tabs
            For Each ribbonGroup In ribbonTab.Groups
                AddItemHandler(ribbonGroup.Items)
            Next
        Next
        AddItemHandler(ribbon.ApplicationMenu.LeftPaneItems)
        AddItemHandler(ribbon.ApplicationMenu.RightPaneItems)
        AddItemHandler(ribbon.ApplicationMenu.BottomPaneItems)

    End Sub


End Class
