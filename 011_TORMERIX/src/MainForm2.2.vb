' Dispatches command clicks to actions on report, view and tab state, and holds the controls those
' commands use. OnCommandClicked reads an integer ID from the sender through late-bound property
' access and branches on it. Most branches call an existing handler, passing the matching
' MenuItemNN as sender so the command runs the same code as that menu item. Other branches change
' shared state in ReportUtilities and RibbonHelper directly, then refresh the view, button states
' and drawing host zoom. ApplyZoomInput turns the combo-box text into the shared scale, and is
' reached through ID 299 or the Enter key.
Partial Class MainForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are declared WithEvents so Handles clauses can bind their events. They are
    ''' Friend, so any code in the same assembly can reach them.
    ''' </summary>
    Friend WithEvents FirstRibbonButton2 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents SecondRibbonButton2 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents ThirdRibbonButton2 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents FirstRibbonSeparator2 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents SecondRibbonSeparator2 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents ThirdRibbonSeparator2 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents FourthRibbonSeparator2 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents FifthRibbonSeparator2 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonLabelMain As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents SixthRibbonSeparator2 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents SeventhRibbonSeparator2 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents EighthRibbonSeparator2 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents MainTabPage As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Also WithEvents, so event handlers for the embedded browser control can be attached with
    ''' Handles.
    ''' </summary>
    Friend WithEvents WebBrowserControl As Dormeto.WebBrowser.GSControlWebBrowser
    Friend WithEvents FourthRibbonButton2 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents FifthRibbonButton2 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents NinthRibbonSeparator2 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents SixthRibbonButton2 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents TenthRibbonSeparator As C1.Win.C1Ribbon.RibbonSeparator

    ''' <summary>
    ''' Parses ComboBox1.Text into the shared ReportUtilities.Scale as a Single, then redraws.
    ''' Out-of-range input is not rejected; it falls back to a fixed scale instead.
    ''' </summary>
    Private Sub ApplyZoomInput()
        ReportUtilities.Scale = CSng(ReportUtilities.ParseNumber(ComboBox1.Text))
        ' Any value at or below zero, or above 10, becomes 0.2. For example, "15" gives 0.2, "0"
        ' gives 0.2 and "2.5" stays 2.5. The check runs before RefreshView, so the view never
        ' draws with such a scale.
        If ReportUtilities.Scale <= 0.0F Or ReportUtilities.Scale > 10.0F Then
            ReportUtilities.Scale = 0.2F
        End If
        RibbonHelper.RefreshView()
    End Sub

    ''' <summary>
    ''' Only key code 13, the carriage return sent by Enter, applies the zoom. Every other key is
    ''' ignored, and keyAscii is never changed, so ByRef has no effect here.
    ''' </summary>
    Private Sub HandleEnterKey(ByRef keyAscii As Short)
        If keyAscii = 13 Then
            ApplyZoomInput()
        End If
    End Sub

    Public Sub OnCommandClicked(sender As Object, e As EventArgs)
        ' CallByName reads, by name at run time, the property named by the resource string. A
        ' sender without a value there ends the handler before CInt could fail on Nothing. The
        ' property is read again on the next line, so it is evaluated twice.
        If IsNothing(CallByName(sender, ResourceStrings.LookupString(10598), CallType.Get)) Then Return
        Select Case CInt(CallByName(sender, ResourceStrings.LookupString(10598), CallType.Get))
            Case 299
                ApplyZoomInput()
            ' Runs the toolbar handler as if MenuItem02 were clicked, then opens the same tab as
            ' ID 224.
            Case 201
                OnToolbarActionClick(MenuItem02, New EventArgs())
                OpenTab(ResourceStrings.LookupString(10618), AppHelper.Translate(224, ResourceStrings.LookupString(10613)))
            ' IDs 202 and 100348 call the same handler. They differ only in what MenuItem01.Tag
            ' holds beforehand: an empty string here, a looked-up resource string for 100348.
            Case 202
                MenuItem01.Tag = ""
                OnMainMenuActionClick(MenuItem01, New EventArgs())
            Case 100348
                MenuItem01.Tag = ResourceStrings.LookupString(10567)
                OnMainMenuActionClick(MenuItem01, New EventArgs())
            Case 203
                OpenDefaultDocument(MenuItem03, New EventArgs())
            Case 204
                OpenEmptyDocument(MenuItem04, New EventArgs())
            ' Builds the project path from the application directory plus a resource string, and
            ' initialises it with True. The view is refreshed before the title, button states and
            ' zoom command, so those updates see the new project.
            Case 669
                ReportUtilities.ProjectName = My.Application.Info.DirectoryPath & ResourceStrings.LookupString(10582)
                ReportUtilities.InitializeProject(True)
                RibbonHelper.RefreshView()
                SetWindowTitle()
                UpdateButtonStates()
                RibbonHelper.DrawingHost.ApplyZoomCommand(ResourceStrings.LookupString(10401), 0, 0, 0, 0)
            Case 207
            Case 208
            Case 209
            Case 210
            Case 206
                OnExitClick(MenuItem07, New EventArgs())
            Case 255
                If System.Diagnostics.Debugger.IsAttached Then Stop
            Case 213
                OnMenuItem09Click(MenuItem09, New EventArgs())
            Case 216
                RibbonHelper.RefreshView()
            Case 217
                OnExitClick2(MenuItem13, New EventArgs())
            Case 218
                OnZoomClick2(MenuItem12, New EventArgs())
            Case 219
                OnZoomClick(MenuItem15, New EventArgs())
            ' Switches to view mode 1 only when the view is not already in it. A repeat click
            ' therefore neither redraws nor resets the zoom.
            Case 490
                If RibbonHelper.ViewMode <> 1 Then
                    RibbonHelper.ApplyViewMode(1)
                    RibbonHelper.RefreshView()
                    RibbonHelper.DrawingHost.ApplyZoomCommand(ResourceStrings.LookupString(10401), 0, 0, 0, 0)
                End If
            ' Mode 2 is allowed only when SlopeData.Depth is above zero, which sets hasDepth to
            ' -1. With Depth 0 the translated information message is shown and the current mode is
            ' kept.
            Case 491
                If RibbonHelper.ViewMode <> 2 Then
                    Dim hasDepth As Integer
                    If ReportUtilities.SlopeData.Depth > 0 Then hasDepth = -1
                    If hasDepth = -1 Then
                        RibbonHelper.ApplyViewMode(2)
                        RibbonHelper.RefreshView()
                    Else
                        MsgBox(AppHelper.Translate(100333, ResourceStrings.LookupString(10407)), MsgBoxStyle.Information)
                    End If
                End If
            Case 220
                OnPanModeClick(MenuItem14, New EventArgs())
            Case 492
                Apply3DStyleSeven(MenuItem16, New EventArgs())
            Case 493
                OnViewModeClick(MenuItem17, New EventArgs())
            Case 494
                Apply3DStyleEight(MenuItem18, New EventArgs())
            Case 496
                Apply3DStyleFive(MenuItem20, New EventArgs())
            Case 495
                Apply3DStyleFour(MenuItem19, New EventArgs())
            Case 497
                OnView3DClick(MenuItem21, New EventArgs())
            Case 498
                Apply3DStyleThree(MenuItem22, New EventArgs())
            Case 507
                OnView3DModeClick(MenuItem23, New EventArgs())
            Case 499
                Apply3DStyleOne(MenuItem24, New EventArgs())
            Case 500
                Apply3DStyleTwo(MenuItem25, New EventArgs())
            Case 501
                OnViewSettingClick(MenuItem26, New EventArgs())
            Case 502
                Apply3DStyleSix(MenuItem27, New EventArgs())
            Case 503
                Apply3DStyleNine(MenuItem28, New EventArgs())
            Case 504
                Apply3DStyleTen(MenuItem29, New EventArgs())
            Case 505
                OnToggleFlagClick(MenuItem30, New EventArgs())
                RibbonHelper.RefreshView()
            Case 506
                Apply3DStyleEleven(MenuItem31, New EventArgs())
            Case 518
                Controls.ShowLoginForm()
            ' IDs 668, 198 and 199 share one sequence. They first set SectionType (3, 1 or 2),
            ' IsReady (True only for 668) and the ShapeType of 4 (668 only). Then all three clear
            ' UseMetric and IsSaved and run ExecuteEntityCommand.
            Case 668
                ReportUtilities.IsReady = True
                ReportUtilities.ProjectInfo.SectionType = 3
                ReportUtilities.ProjectInfo.Geometry.ShapeType = 4
                ReportUtilities.UseMetric = False
                ReportUtilities.IsSaved = False
                RibbonHelper.DrawingHost.ExecuteEntityCommand()
                ' SectionType is read again after ExecuteEntityCommand. When it is 1, the page
                ' tied to the other section type is removed and this one opened; otherwise the
                ' reverse. With 3 set above, the Else branch runs unless the command changed the
                ' value.
                If ReportUtilities.ProjectInfo.SectionType = 1 Then
                    RemoveTabPage(ResourceStrings.LookupString(10486))
                    OpenTab(ResourceStrings.LookupString(10438), AppHelper.Translate(198, ResourceStrings.LookupString(10282)))
                Else
                    RemoveTabPage(ResourceStrings.LookupString(10438))
                    OpenTab(ResourceStrings.LookupString(10486), AppHelper.Translate(199, ResourceStrings.LookupString(10290)))
                End If
                ' Each section switch ends in view mode 1 with refreshed buttons and a zoom
                ' command, whatever mode was active before.
                RibbonHelper.ApplyViewMode(1)
                RibbonHelper.RefreshView()
                UpdateButtonStates()
                RibbonHelper.DrawingHost.ApplyZoomCommand(ResourceStrings.LookupString(10401), 0, 0, 0, 0)
            Case 198
                ReportUtilities.IsReady = False
                ReportUtilities.ProjectInfo.SectionType = 1
                ReportUtilities.UseMetric = False
                ReportUtilities.IsSaved = False
                RibbonHelper.DrawingHost.ExecuteEntityCommand()
                If ReportUtilities.ProjectInfo.SectionType = 1 Then
                    RemoveTabPage(ResourceStrings.LookupString(10486))
                    OpenTab(ResourceStrings.LookupString(10438), AppHelper.Translate(198, ResourceStrings.LookupString(10282)))
                Else
                    RemoveTabPage(ResourceStrings.LookupString(10438))
                    OpenTab(ResourceStrings.LookupString(10486), AppHelper.Translate(199, ResourceStrings.LookupString(10290)))
                End If
                RibbonHelper.ApplyViewMode(1)
                RibbonHelper.RefreshView()
                UpdateButtonStates()
                RibbonHelper.DrawingHost.ApplyZoomCommand(ResourceStrings.LookupString(10401), 0, 0, 0, 0)
            Case 199
                ReportUtilities.IsReady = False
                ReportUtilities.ProjectInfo.SectionType = 2
                ReportUtilities.UseMetric = False
                ReportUtilities.IsSaved = False
                RibbonHelper.DrawingHost.ExecuteEntityCommand()
                If ReportUtilities.ProjectInfo.SectionType = 1 Then
                    RemoveTabPage(ResourceStrings.LookupString(10486))
                    OpenTab(ResourceStrings.LookupString(10438), AppHelper.Translate(198, ResourceStrings.LookupString(10282)))
                Else
                    RemoveTabPage(ResourceStrings.LookupString(10438))
                    OpenTab(ResourceStrings.LookupString(10486), AppHelper.Translate(199, ResourceStrings.LookupString(10290)))
                End If
                RibbonHelper.ApplyViewMode(1)
                RibbonHelper.RefreshView()
                UpdateButtonStates()
                RibbonHelper.DrawingHost.ApplyZoomCommand(ResourceStrings.LookupString(10401), 0, 0, 0, 0)
            Case 223
                OpenTab(ResourceStrings.LookupString(10246), AppHelper.Translate(223, ResourceStrings.LookupString(10257)))
            Case 224
                OpenTab(ResourceStrings.LookupString(10618), AppHelper.Translate(224, ResourceStrings.LookupString(10613)))
            ' Opens the tab that matches the current SectionType. Unlike 668, 198 and 199, it
            ' neither removes the other tab nor changes any state.
            Case 225
                If ReportUtilities.ProjectInfo.SectionType = 1 Then
                    OpenTab(ResourceStrings.LookupString(10438), AppHelper.Translate(198, ResourceStrings.LookupString(10282)))
                Else
                    OpenTab(ResourceStrings.LookupString(10486), AppHelper.Translate(199, ResourceStrings.LookupString(10290)))
                End If
            Case 1000
                OpenTab(ResourceStrings.LookupString(10339), AppHelper.Translate(1000, ResourceStrings.LookupString(10365)))
            Case 226
                OpenTab(ResourceStrings.LookupString(10318), AppHelper.Translate(226, ResourceStrings.LookupString(10311)))
            Case 227
                ' The translation key here (442) differs from the command ID (227). The same holds
                ' for 228 with key 452.
                OpenTab(ResourceStrings.LookupString(10328), AppHelper.Translate(442, ResourceStrings.LookupString(11179)))
            Case 228
                OpenTab(ResourceStrings.LookupString(11190), AppHelper.Translate(452, ResourceStrings.LookupString(11163)))
            Case 229
                OnCloseWarningClick(MenuItem50, New EventArgs())
            Case 230
                OnAboutMessageClick(MenuItem33, New EventArgs())
            Case 231
                RunShutdownSequence()
            Case 233
                OnShowDeuDialogClick(MenuItem35, New EventArgs())
            Case 234
                ' ItemEditorForm and MainForm open modeless with Show. ParametersForm, under ID
                ' 236, opens with ShowDialog and blocks this handler until it closes.
                My.Forms.ItemEditorForm.Show()
            Case 235
                My.Forms.MainForm.Show()
            Case 236
                My.Forms.ParametersForm.ShowDialog()
            Case 251
                ' Export, print preview (252), save-as (488) and ID 632 each run only when
                ' VersioneDiprovaGPA_WP returns False. The print command under 489 has no such
                ' check.
                If Not TORMERIX.ClassRegistrazione.VersioneDiprovaGPA_WP(_trayIcon, CStr(False), False) Then OnExportDocumentClick(MenuItem39, New EventArgs())
            Case 252
                If Not TORMERIX.ClassRegistrazione.VersioneDiprovaGPA_WP(_trayIcon, CStr(False), False) Then OpenPrintPreview(MenuItem38, New EventArgs())
            Case 488
                If Not TORMERIX.ClassRegistrazione.VersioneDiprovaGPA_WP(_trayIcon, CStr(False), False) Then OnSaveAsClick(MenuItem40, New EventArgs())
            Case 632
                If Not TORMERIX.ClassRegistrazione.VersioneDiprovaGPA_WP(_trayIcon, CStr(False), False) Then OnShowDewClick(MenuItem42, New EventArgs())
            Case 489
                OnPrintClick(MenuItem41, New EventArgs())
            Case 261
            Case 262
            Case 263
            Case 264
            Case 265
            Case 270
                ' Process.Start opens the value of the supporto setting with the shell's default
                ' handler. ID 100301 does the same, and 100309 does so for contatti.
                Process.Start(My.Settings.supporto)
            Case 100309
                Process.Start(My.Settings.contatti)
            Case 268
                OnHelpIndexClick(MenuItem58, New EventArgs())
            Case 269
                TORMERIX.ClassPub.Aggiornamenti.EseguiAggiornamentoGPA_WP()
            Case 100317
                TORMERIX.ClassRegistrazione.MostraAbout()
            Case 266
                ' The language is read before and after the selection form is shown. This form
                ' closes only when the selection actually changed; picking the same language
                ' leaves it open.
                Dim previousLanguage As String = Dormeto.Translation.ClassTranslate.Translate().CurrentLanguage
                Dormeto.Translation.ClassTranslate.Translate().showFormSelectLanguage()
                If previousLanguage <> Dormeto.Translation.ClassTranslate.Translate().CurrentLanguage Then Close()
            Case 271
                TORMERIX.ClassRegistrazione.MostraFinestraAttivazioneGPA_WP(Dormeto.Translation.ClassTranslate.Translate().CurrentLanguage)
            Case 100301
                Process.Start(My.Settings.supporto)
            ' IDs 625 to 629 map to the Copy, Paste, Add, Remove and Clear stages of
            ' GridHelpers.ApplyGridAction on Grid. All five pass False as the third argument.
            Case 625
                GridHelpers.ApplyGridAction(Grid, GridHelpers.Stage.Copy, False)
            Case 626
                GridHelpers.ApplyGridAction(Grid, GridHelpers.Stage.Paste, False)
            Case 627
                GridHelpers.ApplyGridAction(Grid, GridHelpers.Stage.Add, False)
            Case 628
                GridHelpers.ApplyGridAction(Grid, GridHelpers.Stage.Remove, False)
            Case 629
                GridHelpers.ApplyGridAction(Grid, GridHelpers.Stage.Clear, False)
            Case 638
            Case Else
        End Select
    End Sub

    Private Sub OnPlaceholderClick(sender As Object, e As EventArgs)
    End Sub
End Class
