' Handles menu, toolbar and ribbon clicks for the main window, mostly by routing each click to the
' shared drawing host, to OpenTab with a looked-up resource string and a translated caption, or to
' another form. New-document and project-reset actions first pass ShowConfirmation, then clear
' entities and refresh the ribbon and button state in a fixed order. Save-as and export share
' ExportFileDialog and both stop early when the registration check returns True. The pan handler
' keeps ReportUtilities.Zone in step with the drawing host's pan and cancel commands.
Partial Friend Class MainForm2
    Inherits System.Windows.Forms.Form

    'msg ID del menu
    Public Sub OnMainMenuActionClick(sender As Object, e As System.EventArgs)

        ' A return value of 1 from ShowConfirmation cancels the action before anything is changed.
        If ShowConfirmation() = 1 Then Exit Sub

        ' The sender's property named by one resource string is read late-bound and compared with
        ' another resource string; the resulting Boolean goes to NewDocument, and a False result
        ' stops the sequence.
        If Not NewDocument("", CallByName(sender, ResourceStrings.LookupString(11005), CallType.Get) = ResourceStrings.LookupString(10993)) Then Exit Sub

        RibbonHelper.RefreshFirstTab()
        RibbonHelper.DrawingHost.ExecuteEntityCommand()
        OpenTab(ResourceStrings.LookupString(10950), AppHelper.Translate(224, ResourceStrings.LookupString(10961)))
        RibbonHelper.ApplyViewMode(1)
        ' Lets queued window messages run after the view mode is applied and before the ribbon and
        ' button states are refreshed.
        Application.DoEvents()
        RibbonHelper.RefreshRibbon()
        UpdateRibbonState()
        UpdateButtonStates()
        RibbonHelper.DrawingHost.ApplyZoomCommand(ResourceStrings.LookupString(10944), 0, 0, 0, 0)

    End Sub

    Public Sub OnMessageActionClick(sender As Object, e As System.EventArgs)

        OpenTab(ResourceStrings.LookupString(10787), AppHelper.Translate(349, ResourceStrings.LookupString(10800)))

    End Sub

    Public Sub OnSaveAsClick(sender As Object, e As System.EventArgs)

        Dim accepted As Boolean

        ' A True result from the registration check ends the handler before the dialog opens.
        If TORMERIX.ClassRegistrazione.VersioneDiprovaGPA_WP(_trayIcon, CStr(False), False) Then Exit Sub

        ' The dialog is shared with OnExportDocumentClick, so clearing the name keeps a previous
        ' file name from being offered again.
        ExportFileDialog.FileName = ""
        ExportFileDialog.Filter = ResourceStrings.LookupString(10777)
        ExportFileDialog.OverwritePrompt = True
        accepted = ExportFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK

        If Not accepted Then Exit Sub

        Dim fileName As String = ExportFileDialog.FileName
        ' Len returns 0 for both an empty string and Nothing, so neither reaches SaveDocumentAs.
        If Len(fileName) > 0 Then
            RibbonHelper.DrawingHost.SaveDocumentAs(fileName)
        End If

    End Sub

    Public Sub OnStatusClick(sender As Object, e As System.EventArgs)

        ' Only Mode 1 opens the first tab pair; every other Mode value opens the second.
        If ReportUtilities.ProjectInfo.Mode = 1 Then
            OpenTab(ResourceStrings.LookupString(10863), AppHelper.Translate(198, ResourceStrings.LookupString(10867)))
        Else
            OpenTab(ResourceStrings.LookupString(10843), AppHelper.Translate(199, ResourceStrings.LookupString(9643)))
        End If

    End Sub

    Public Sub OnClearClick(sender As Object, e As System.EventArgs)

        RibbonHelper.DrawingHost.ExecuteEntityCommand()

    End Sub

    Public Sub OnShowDeuDialogClick(sender As Object, e As System.EventArgs)

        ' Shown modally, so this handler returns only after the settings form closes.
        My.Forms.SettingsForm.ShowDialog()

    End Sub

    Public Sub OnAboutMessageClick(sender As Object, e As System.EventArgs)

        OpenTab(ResourceStrings.LookupString(9663), AppHelper.Translate(230, ResourceStrings.LookupString(9610)))

    End Sub

    Private Sub RunStartupSequence()

        OpenTab(ResourceStrings.LookupString(9604), AppHelper.Translate(223, ResourceStrings.LookupString(9623)))

    End Sub

    Private Sub RunShutdownSequence()

        OpenTab(ResourceStrings.LookupString(9697), ResourceStrings.LookupString(9725))

    End Sub

    Public Sub OnExportDocumentClick(sender As Object, e As System.EventArgs)

        Dim fileName As String
        Dim hasName As Boolean

        If TORMERIX.ClassRegistrazione.VersioneDiprovaGPA_WP(_trayIcon, CStr(False), False) Then Exit Sub

        ExportFileDialog.Filter = ResourceStrings.LookupString(9672)
        ExportFileDialog.OverwritePrompt = True
        DialogHelper.CancelError = True
        If ExportFileDialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        fileName = ExportFileDialog.FileName
        hasName = Len(fileName) > 0

        If Not hasName Then Exit Sub

        ' Exports through DrawingView.ActiveDocument, not through RibbonHelper.DrawingHost as
        ' save-as does.
        DrawingView.ActiveDocument.ExportToFile(fileName)

    End Sub

    Public Sub OnShowDeyClick(sender As Object, e As System.EventArgs)

        ' Shown modeless, so the editor stays open while the main window remains usable.
        My.Forms.ItemEditorForm.Show()

    End Sub

    Public Sub OnExitClick(sender As Object, e As System.EventArgs)

        Close()

    End Sub

    Public Sub OnShowDewClick(sender As Object, e As System.EventArgs)

        My.Forms.ReportForm.ShowDialog()

    End Sub

    Public Sub OnHelpAboutClick(sender As Object, e As System.EventArgs)

        OpenTab(ResourceStrings.LookupString(9694), AppHelper.Translate(226, ResourceStrings.LookupString(9687)))

    End Sub

    Public Sub OnOptionsClick(sender As Object, e As System.EventArgs)

        OpenTab(ResourceStrings.LookupString(9512), AppHelper.Translate(223, ResourceStrings.LookupString(9531)))

    End Sub

    Public Sub OnHelpIndexClick(sender As Object, e As System.EventArgs)

        ' An empty keyword opens the help file's index without a preselected entry.
        Help.ShowHelp(Me, TORMERIX.ClassPub.HelpFile, HelpNavigator.Index, "")

    End Sub

    Public Sub OnToggleFlagClick(sender As Object, e As System.EventArgs)

        ' The flag is flipped in the stored options first, so SetRibbonEnabled receives the new
        ' value.
        ReportUtilities.Options.RibbonEnabled = Not ReportUtilities.Options.RibbonEnabled
        RibbonHelper.SetRibbonEnabled(ReportUtilities.Options.RibbonEnabled)

    End Sub

    Public Sub OnToolbarActionClick(sender As Object, e As System.EventArgs)

        Dim resetAll As Boolean

        ' Same confirmation gate as OnMainMenuActionClick, but the project is reinitialised with
        ' False instead of creating a new document.
        If ShowConfirmation() = 1 Then Exit Sub

        RibbonHelper.RefreshFirstTab()
        RibbonHelper.DrawingHost.ExecuteEntityCommand()
        resetAll = False
        ReportUtilities.InitializeProject(resetAll)
        UpdateRibbonState()
        ' ConstantLookup is rebuilt after the project is reset, and before the title and buttons
        ' are refreshed.
        ConstantLookup.Initialize()
        SetWindowTitle()
        UpdateButtonStates()

    End Sub

    Public Sub OnPanModeClick(sender As Object, e As System.EventArgs)

        Dim isPanning As Boolean

        ' Pan is requested on the active document before Zone is checked, so every branch below
        ' runs after it.
        RibbonHelper.DrawingHost.Control.ActiveDocument.CommandAction.Pan()
        isPanning = ReportUtilities.Zone = ReportUtilities.ZoneKind.Pan

        ' Example: with Zone at Pan, Zone becomes None and PanView runs; with any other non-None
        ' zone, the command is cancelled; with None, Pan is set only while PanView runs.
        If isPanning Then
            ReportUtilities.Zone = ReportUtilities.ZoneKind.None
            RibbonHelper.DrawingHost.PanView()
        ElseIf ReportUtilities.Zone <> ReportUtilities.ZoneKind.None Then
            RibbonHelper.DrawingHost.CancelCommand()
            ReportUtilities.Zone = ReportUtilities.ZoneKind.None
        Else
            ReportUtilities.Zone = ReportUtilities.ZoneKind.Pan
            RibbonHelper.DrawingHost.PanView()
            ReportUtilities.Zone = ReportUtilities.ZoneKind.None
        End If

    End Sub

    Public Sub OnCloseWarningClick(sender As Object, e As System.EventArgs)

        OpenTab(ResourceStrings.LookupString(9525), AppHelper.Translate(466, ResourceStrings.LookupString(9478)))

    End Sub

    Public Sub OnZoomClick(sender As Object, e As System.EventArgs)

        ' Nothing is passed for both trailing arguments, leaving them to the control's own
        ' handling.
        RibbonHelper.DrawingHost.Control.ActiveDocument.CommandAction.Zoom(ResourceStrings.LookupString(9494), Nothing, Nothing)

    End Sub

    Public Sub OnPrintClick(sender As Object, e As System.EventArgs)

        RibbonHelper.DrawingHost.ShowPrintPreview()

    End Sub

End Class
