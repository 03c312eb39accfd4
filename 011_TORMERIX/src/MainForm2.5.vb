' Ribbon and menu handlers of the main window open tabs, load a chosen project, build the print
' preview report and switch the 3D view. Loading a project runs a fixed refresh sequence over the
' window title, ribbon tabs, drawing host and button states, then issues two zoom commands. The
' print preview creates a new printer in the shared TextPrinting._printer field and fills its text
' control section by section through ReportPrinter. Header, footer, index and tree view are set on
' that printer only after all content is in place. The 3D handlers pair a View3D command with a
' write to the shared ReportUtilities options.
Partial Friend Class MainForm2
    Inherits System.Windows.Forms.Form

    Public Sub ShowStartupMessage(sender As Object, e As EventArgs)
        OpenTab(ResourceStrings.LookupString(9492), AppHelper.Translate(224, ResourceStrings.LookupString(9575)))
    End Sub

    ''' <summary>
    ''' The method stops at the first failing guard: an invalid file, a confirmation result of -1 or
    ''' a failed load. In each of these cases the refresh steps below never run.
    ''' </summary>
    Private Sub HandleFileSelection(ByRef fileName As String)
        If Not ReportUtilities.IsValidFile(fileName) Then Return
        If ShowConfirmation() = -1 Then Return
        If Not LoadProject(fileName, False) Then Return

        ' The refresh runs only after a successful load, so the title, tabs and drawing host
        ' reflect the newly loaded project.
        My.Forms.MainForm2.SetWindowTitle()
        RibbonHelper.RefreshFirstTab()
        RibbonHelper.DrawingHost.ExecuteEntityCommand()
        OpenTab(ResourceStrings.LookupString(9585), AppHelper.Translate(224, ResourceStrings.LookupString(9548)))
        RibbonHelper.ApplyViewMode(1)
        ' DoEvents processes pending window messages, such as repaints from the view mode switch,
        ' before the tabs are rebuilt.
        Application.DoEvents()
        RibbonHelper.RefreshTabs()
        ' Button and ribbon states are recomputed after the tabs are rebuilt, so they match the
        ' loaded data.
        UpdateButtonStates()
        UpdateRibbonState()
        ' Two zoom commands run in this order after all refreshes: the first with arguments 0, 0,
        ' 5, 5 and the second with all zeros.
        RibbonHelper.DrawingHost.ApplyZoomCommand(ResourceStrings.LookupString(9566), 0, 0, 5, 5)
        RibbonHelper.DrawingHost.ApplyZoomCommand(ResourceStrings.LookupString(9555), 0, 0, 0, 0)
    End Sub

    Public Sub UpdateRibbonState()
        ' Button18 is enabled only while SlopeData.Mode equals 1. Any other value, including 0,
        ' disables it.
        Button18.Enabled = ReportUtilities.SlopeData.Mode = 1
    End Sub

    Public Sub OpenPrintPreview(sender As Object, e As EventArgs)
        Dim textControl As TXTextControl.TextControl = Nothing
        Dim summary As Boolean = False
        Dim metric As Boolean = False
        Dim header As String

        ' The new printer replaces any earlier one in the shared field, and its index is cleared
        ' before the form is shown.
        TextPrinting._printer = New Dormeto.Report.ClassPrintReport()
        TextPrinting._printer.IndiceClear()
        TextPrinting._printer.SelectedLanguage = Dormeto.Translation.ClassTranslate.Translate().CurrentLanguage
        TextPrinting._printer.showForm(FormWindowState.Maximized)
        textControl = TextPrinting._printer.getTxTextControl()
        ' ReadAndSelect lets the preview text be selected but not edited.
        textControl.EditMode = TXTextControl.EditMode.ReadAndSelect
        ' Each DoEvents between sections lets the maximized form repaint and respond while the
        ' report is built on the UI thread.
        Application.DoEvents()
        ReportPrinter.OpenLocalizedDocument(textControl)
        Application.DoEvents()
        ReportPrinter.AddProjectData(textControl)
        Application.DoEvents()

        ' A ReportMode of 1 builds the summary report. Any other value builds the detail table
        ' instead, so exactly one of the two is ever added.
        summary = ReportUtilities.ProjectInfo.ReportMode = 1
        If summary Then
            ReportPrinter.BuildSummaryReport(textControl)
            Application.DoEvents()
        Else
            ReportPrinter.BuildDetailTable(textControl)
            Application.DoEvents()
        End If

        ' These five sections are built in this fixed order for both report modes.
        ReportPrinter.AppendHeaderSection(textControl)
        Application.DoEvents()
        ReportPrinter.AddTotalsSection(textControl)
        Application.DoEvents()
        ReportPrinter.AddItemSection(textControl)
        Application.DoEvents()
        ReportPrinter.FillAdjustmentTable(textControl)
        Application.DoEvents()
        ReportPrinter.BuildCoverPage(textControl)
        Application.DoEvents()

        ' Price rows are added only when UseMetric is true, and the item report only when IsSaved
        ' is true.
        metric = ReportUtilities.UseMetric
        If metric Then
            ReportPrinter.AppendPriceRows(textControl)
            Application.DoEvents()
        End If

        If ReportUtilities.IsSaved Then
            ReportPrinter.PrintItemReport(textControl)
            Application.DoEvents()
        End If

        ReportPrinter.PrintFooter(textControl)

        ' Without activation the header is a single resource string. When activated, it joins
        ' resource strings with the licence Email and ActivationCode in the order prefix, email,
        ' separator, code.
        If Not TORMERIX.ClassRegistrazione.LicenzaGPA_WP.Activated Then
            header = ResourceStrings.LookupString(9553)
        Else
            header = ResourceStrings.LookupString(9378) & TORMERIX.ClassRegistrazione.LicenzaGPA_WP.Email & ResourceStrings.LookupString(9400) & TORMERIX.ClassRegistrazione.LicenzaGPA_WP.ActivationCode
        End If

        ' The header is passed with an empty second text, and the index and tree view are loaded
        ' last, after all content exists.
        TextPrinting.BuildHeaderFooter(TextPrinting._printer, header, "")
        TextPrinting._printer.StampaIndiceVeloce()
        TextPrinting._printer.CaricaTV()
    End Sub

    Public Sub OpenDefaultDocument(sender As Object, e As EventArgs)
        ' This handler and OpenEmptyDocument share the LoadDocument path and differ only in the
        ' name they pass: the project name here, an empty string there.
        LoadDocument(ReportUtilities.ProjectName)
    End Sub

    Public Sub OpenEmptyDocument(sender As Object, e As EventArgs)
        Dim fileName As String = ""
        LoadDocument(fileName)
    End Sub

    Public Sub ShowViewError(sender As Object, e As EventArgs)
        OpenTab(ResourceStrings.LookupString(9432), AppHelper.Translate(442, ResourceStrings.LookupString(9259)))
    End Sub

    Public Sub ShowDependencyWindow(sender As Object, e As EventArgs)
        ' Shows the default instance of MainForm, which is a separate form from MainForm2.
        My.Forms.MainForm.Show()
    End Sub

    Public Sub Apply3DStyleOne(sender As Object, e As EventArgs)
        ' Each numbered 3D handler sends View3D with its own resource string. Styles one to five
        ' and eight record a SheetKind in CurrentSheet, and six, nine and ten record a PageEdge in
        ' CurrentEdge.
        RibbonHelper.DrawingHost.Control.ActiveDocument.CommandAction.View3D(ResourceStrings.LookupString(9270))
        ReportUtilities.Options.CurrentSheet = ReportUtilities.SheetKind.Top
    End Sub

    Public Sub Apply3DStyleTwo(sender As Object, e As EventArgs)
        RibbonHelper.DrawingHost.Control.ActiveDocument.CommandAction.View3D(ResourceStrings.LookupString(9231))
        ReportUtilities.Options.CurrentSheet = ReportUtilities.SheetKind.Bottom
    End Sub

    Public Sub Apply3DStyleThree(sender As Object, e As EventArgs)
        RibbonHelper.DrawingHost.Control.ActiveDocument.CommandAction.View3D(ResourceStrings.LookupString(9217))
        ReportUtilities.Options.CurrentSheet = ReportUtilities.SheetKind.Right
    End Sub

    Public Sub Apply3DStyleFour(sender As Object, e As EventArgs)
        RibbonHelper.DrawingHost.Control.ActiveDocument.CommandAction.View3D(ResourceStrings.LookupString(9241))
        ReportUtilities.Options.CurrentSheet = ReportUtilities.SheetKind.Back
    End Sub

    Public Sub Apply3DStyleFive(sender As Object, e As EventArgs)
        RibbonHelper.DrawingHost.Control.ActiveDocument.CommandAction.View3D(ResourceStrings.LookupString(9244))
        ReportUtilities.Options.CurrentSheet = ReportUtilities.SheetKind.Left
    End Sub

    Public Sub Apply3DStyleSix(sender As Object, e As EventArgs)
        RibbonHelper.DrawingHost.Control.ActiveDocument.CommandAction.View3D(ResourceStrings.LookupString(9239))
        ReportUtilities.Options.CurrentEdge = ReportUtilities.PageEdge.Top
    End Sub

    Public Sub Apply3DStyleSeven(sender As Object, e As EventArgs)
        ' Unlike the other styles, Zone is set before View3D is sent, and neither CurrentSheet nor
        ' CurrentEdge changes.
        ReportUtilities.Zone = ReportUtilities.ZoneKind.Third
        RibbonHelper.DrawingHost.Control.ActiveDocument.CommandAction.View3D(ResourceStrings.LookupString(9320))
    End Sub

    Public Sub Apply3DStyleEight(sender As Object, e As EventArgs)
        RibbonHelper.DrawingHost.Control.ActiveDocument.CommandAction.View3D(ResourceStrings.LookupString(9315))
        ReportUtilities.Options.CurrentSheet = ReportUtilities.SheetKind.Front
    End Sub

    Public Sub Apply3DStyleNine(sender As Object, e As EventArgs)
        RibbonHelper.DrawingHost.Control.ActiveDocument.CommandAction.View3D(ResourceStrings.LookupString(9318))
        ReportUtilities.Options.CurrentEdge = ReportUtilities.PageEdge.Bottom
    End Sub

    Public Sub Apply3DStyleTen(sender As Object, e As EventArgs)
        RibbonHelper.DrawingHost.Control.ActiveDocument.CommandAction.View3D(ResourceStrings.LookupString(9336))
        ReportUtilities.Options.CurrentEdge = ReportUtilities.PageEdge.Left
    End Sub

    Public Sub Apply3DStyleEleven(sender As Object, e As EventArgs)
        DrawingHelpers.ConfigureLight()
        ' No View3D command is sent here, so RedrawView is called to show the new light settings.
        RibbonHelper.DrawingHost.RedrawView()
    End Sub
End Class
