' Startup, title and navigation logic for the main ribbon window. BuildRibbonLayout docks the
' controls, translates the form, wires ribbon clicks to OnCommandClicked, loads settings, creates
' the drawing controller and handles licence and demo state. InitializeApplication then opens a
' language-dependent document and refreshes the ribbon, and it relies on RibbonHelper.DrawingHost
' having been created first. OpenUpdateUrl turns the '*'-separated localization key into a URL for
' the embedded browser. In demo mode, OnSplashTick counts elapsed time and closes the window.
Imports C1.Win.C1Ribbon

Partial Friend Class MainForm2
    Inherits System.Windows.Forms.Form

    Public Function GetRibbon() As Object
        Return MainRibbon
    End Function

    ''' <summary>
    ''' Returns the text with every double-quote character (ASCII 34) removed, so a"b"c gives abc.
    ''' Empty text gives an empty result. The length is held in a Short, so the text must be at most
    ''' 32767 characters long.
    ''' </summary>
    Public Function ExtractQuotedText(ByRef text As String) As String
        Dim index As Short
        Dim character As String
        Dim result As String
        Dim length As Short
        Dim isNotQuote As Boolean

        character = ""
        result = ""
        length = Len(text)
        For index = 1 To length
            character = Mid(text, index, 1)
            isNotQuote = Not (Asc(character) = 34)
            If isNotQuote Then result += character
        Next
        Return result
    End Function

    Public Sub SetWindowTitle()
        ' The title is built from a looked-up prefix and the application title. A separator and
        ' the project name are appended only when a project name is set.
        Text = ResourceStrings.LookupString(11244) & My.Application.Info.Title
        If ReportUtilities.ProjectName <> "" Then
            Text = Text & ResourceStrings.LookupString(11250) & ReportUtilities.ProjectName
        End If
    End Sub

    Private Sub ShowUpdateWarning(ByVal sender As Object, ByVal e As System.EventArgs) Handles ThirdRibbonButton2.MouseEnter
        ' The tooltip is shown only when there is warning text, and it is anchored to the status
        ' bar rather than to the button.
        If String.IsNullOrEmpty(TORMERIX.ClassPub.Aggiornamenti.WarningText) Then Return
        _toolTip.ToolTipIcon = ToolTipIcon.Info
        _toolTip.Show(TORMERIX.ClassPub.Aggiornamenti.WarningText, MainStatusBar)
    End Sub

    Private Sub BuildRibbonLayout(ByVal sender As Object, ByVal e As System.EventArgs)
        MainSplitContainer.Dock = DockStyle.Fill
        SecondTabControl.Dock = DockStyle.Fill
        FirstTabControl.Dock = DockStyle.Fill
        DrawingView.Dock = DockStyle.Fill
        SecondTabControl.Dock = DockStyle.Fill
        MainTabPage.Dock = DockStyle.Fill
        WebBrowserControl.Dock = DockStyle.Fill
        WebBrowserControl.SelectedLanguage = Dormeto.Translation.ClassTranslate.Translate().CurrentLanguage
        WebBrowserControl.AbilitaDisabilitaPulsanti()
        MainMenuBar.Visible = False
        MainSplitContainer.Panel2Collapsed = True
        AppHelper.TranslateForm(Me)

        For Each AT As C1.Win.C1Ribbon.RibbonTab In MainRibbon.Tabs
            AT.Text = AT.Text.ToUpper
        Next
        With ComboBox1.Items
            .Clear()
            ' The zoom list runs from 0.1 to 2 in steps of 0.05, each value formatted with a
            ' looked-up format string. Because the loop counter is a Single, the accumulated steps
            ' are not exact decimal values.
            For I As Single = 0.1 To 2 Step 0.05
                .Add(I.ToString(ResourceStrings.LookupString(11248)))
            Next
        End With

        ReportUtilities.Scale = 0.2F
        MenuItem60.Visible = False
        MenuItem08.Visible = False
        MenuItem10.Visible = False
        MenuItem32.Visible = False
        MenuItem34.Visible = False
        MenuItem37.Visible = False
        MenuItem43.Visible = False
        MenuItem52.Visible = False
        MenuItem55.Visible = False
        MenuItem57.Visible = False
        MenuItem59.Visible = False

        ' The window title is set here, after TranslateForm, so the looked-up title text is not
        ' replaced by the form translation pass.
        SetWindowTitle()
        RibbonHelper.ApplyViewMode(1)

        ReportUtilities.Options.ShowBorder = True
        ReportUtilities.Options.Sheet = ReportUtilities.SheetKind.Landscape
        ReportUtilities.Options.Edge = ReportUtilities.PageEdge.Bottom
        ReportUtilities.Summary.BorderColor = RGB(187, 168, 189)
        ReportUtilities.Summary.FillColor = RGB(187, 168, 189)
        ReportUtilities.Summary.AccentColor = RGB(90, 91, 139)
        ReportUtilities.Summary.TextColor = RGB(62, 63, 96)
        ReportUtilities.Summary.HeaderColor = RGB(187, 168, 189)
        ReportUtilities.Summary.TitleColor = RGB(187, 168, 189)
        ReportUtilities.Summary.GridColor = RGB(179, 180, 177)
        ReportUtilities.Summary.LineColor = RGB(101, 102, 100)
        ReportUtilities.Summary.ValueColor = RGB(53, 90, 37)
        ReportUtilities.Summary.HighlightColor = RGB(149, 88, 43)

        ' Recent documents are listed in the application menu's right pane, and choosing one goes
        ' through OnRecentDocumentSelected to HandleFileSelection.
        TORMERIX.RecentDocument.InitializeRecentDocumentList(MainRibbon.ApplicationMenu.RightPaneItems, AddressOf OnRecentDocumentSelected)
        AddRibbonItemHandlers(MainRibbon, AddressOf OnCommandClicked)

        ReportUtilities.LoadSettings(False)
        FrameSolver.InitializePaths()
        ConstantLookup.LoadConstants()

        AddHandler SecondRibbonButton2.Click, AddressOf OnCommandClicked
        AddHandler ThirdRibbonButton2.Click, AddressOf OnCommandClicked
        AddHandler FirstRibbonButton2.Click, AddressOf OnCommandClicked
        AddHandler LastRibbonButton.Click, AddressOf OnCommandClicked

        ' The drawing controller must exist before OpenTab and before InitializeApplication, which
        ' both use RibbonHelper.DrawingHost.
        RibbonHelper.DrawingHost = New DrawingController()
        RibbonHelper.DrawingHost.InitializeDocument(DrawingView, False)
        OpenTab(ResourceStrings.LookupString(11055), AppHelper.Translate(224, ResourceStrings.LookupString(11066)))

        ' The working directory is reset to the executable folder before the splash form is
        ' closed.
        ChDir(My.Application.Info.DirectoryPath)
        My.Forms.FormSplsh.Close()

        With SecondTextBox
            .Text = AppHelper.Translate(100332, ResourceStrings.LookupString(11211))
        End With

        ' The key text joins product name, product version and licence email, with a looked-up
        ' separator between each, and is upper-cased for display on the button.
        Dim appKey As Object = (System.Windows.Forms.Application.ProductName + ResourceStrings.LookupString(11049) + System.Windows.Forms.Application.ProductVersion + ResourceStrings.LookupString(11049) + TORMERIX.ClassRegistrazione.LicenzaGPA_WP.Email).ToUpper
        SecondRibbonButton2.Text = appKey.ToString

        FirstRibbonButton2.Text = Dormeto.Translation.ClassTranslate.Translate().CurrentLanguage.ToUpper

        ' The activation window opens only when the licence reports that it is not activated.
        Dim licenzaAttivata As Boolean = Not TORMERIX.ClassRegistrazione.LicenzaGPA_WP.Activated

        If licenzaAttivata Then TORMERIX.ClassRegistrazione.MostraFinestraAttivazioneGPA_WP(Dormeto.Translation.ClassTranslate.Translate().CurrentLanguage)

        ' In demo mode a one-second timer drives OnSplashTick, which closes the form after about
        ' 20 seconds. Otherwise the timer stays disabled.
        If TORMERIX.ClassRegistrazione.DEMO Then
            _autoSaveTimer.Interval = 1000
            _autoSaveTimer.Start()
            AddHandler _autoSaveTimer.Tick, AddressOf OnSplashTick
        Else
            _autoSaveTimer.Enabled = False
        End If

        TenthRibbonButton.Enabled = False

        ' The update component receives the three buttons and the form. TenthRibbonButton is
        ' disabled beforehand, and ThirdRibbonButton2 is hidden afterwards.
        TORMERIX.ClassPub.Aggiornamenti.Initialize(SecondRibbonButton2, ThirdRibbonButton2, TenthRibbonButton, Dormeto.Translation.ClassTranslate.Translate().CurrentLanguage, Me)

        ThirdRibbonButton2.Visible = False
    End Sub

    Public Sub OpenUpdateUrl()

        Dim server As String = My.Settings.urllocalizzazione
        Dim param, p1, p2, p3 As String
        param = 17

        ' The localization key must hold at least three '*'-separated parts. Otherwise the method
        ' returns without navigating.
        If ReportUtilities.Labels.LocalizationKey Is Nothing Then Exit Sub

        ' ATTENTION: all value must be separated by a '*' character 
        Dim vars() As String = ReportUtilities.Labels.LocalizationKey.Split("*"c)

        If vars Is Nothing Then Return

        If vars.Length < 3 Then
            Exit Sub
        End If

        p1 = vars(0)
        p2 = vars(1)
        p3 = vars(2)

        Try
            Dim NomeProtetto As String
            Dim appURL As String

            ' A first part longer than three characters builds the name from that part alone. For
            ' example, abcd*x*y uses abcd, while ab*x*y joins x and y. When the joined name is
            ' shorter than two characters, a looked-up default name is used instead.
            If Len(p1) > 3 Then
                NomeProtetto = Replace(p1, ResourceStrings.LookupString(11060), ResourceStrings.LookupString(11018), 1, -1)
                NomeProtetto = NomeProtetto + ResourceStrings.LookupString(11015) + param + ResourceStrings.LookupString(11032)
                appURL = server + ResourceStrings.LookupString(11022) + NomeProtetto
            Else
                NomeProtetto = Replace(p2, ResourceStrings.LookupString(11119), ResourceStrings.LookupString(11117), 1, -1) + ResourceStrings.LookupString(11107) + Replace(p3, ResourceStrings.LookupString(11119), ResourceStrings.LookupString(11117), 1, -1)
                If Len(NomeProtetto) < 2 Then NomeProtetto = ResourceStrings.LookupString(11105)
                NomeProtetto = NomeProtetto + ResourceStrings.LookupString(11015) + param + ResourceStrings.LookupString(11125)
                appURL = server + ResourceStrings.LookupString(11076) + NomeProtetto
            End If

            ' The browser tab is selected before navigating, and the final URL is copied to the
            ' text box. Any exception is reported in a message box instead of being passed on.
            SecondTabControl.SelectedTab = MainTabPage
            WebBrowserControl.NavigateUrl(appURL)
            SecondTextBox.Text = appURL

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub OnSplashTick(ByVal sender As Object, ByVal e As System.EventArgs)

        ' _busyDepth holds the elapsed milliseconds. After 5000 ms the label shows 5 and p is 50,
        ' and p stops being positive at 10000 ms.
        _busyDepth += _autoSaveTimer.Interval

        With RibbonLabelMain
            .Text = (_busyDepth / 1000).ToString
            Dim p As Integer = 100 - (_busyDepth / 100)
            If p > 0 Then Me.Opacity = p
            ' The form closes on the first tick after the count passes 20000 ms, which is the 21st
            ' one-second tick.
            If (_busyDepth <= 20000) Then Return
            Me.Close()
        End With

    End Sub

    Public Sub OnRecentDocumentSelected(ByVal path As String, ByVal isProtected As Boolean)
        ' The isProtected flag is ignored, and only the path is passed on.
        HandleFileSelection(path)
    End Sub

    ''' <summary>
    ''' Attaches the handler to the items of every group in every tab, then to the left, right and
    ''' bottom panes of the application menu. SetHandlerCommandButton does the per-item wiring.
    ''' </summary>
    Public Sub AddRibbonItemHandlers(ByRef RibbonMain As C1.Win.C1Ribbon.C1Ribbon, ByVal busyHandler As System.EventHandler)
        For Each AT As RibbonTab In RibbonMain.Tabs
            For Each AG As C1.Win.C1Ribbon.RibbonGroup In AT.Groups

                SetHandlerCommandButton(AG.Items, busyHandler)
            Next AG
        Next AT
        SetHandlerCommandButton(RibbonMain.ApplicationMenu.LeftPaneItems, busyHandler)
        SetHandlerCommandButton(RibbonMain.ApplicationMenu.RightPaneItems, busyHandler)
        SetHandlerCommandButton(RibbonMain.ApplicationMenu.BottomPaneItems, busyHandler)
    End Sub

    Public Sub InitializeApplication()
        Dim lang As Object
        Dim useLocalized As Boolean
        Dim filePath As String

        lang = Dormeto.Translation.ClassTranslate.Translate().CurrentLanguage
        ' Only the two looked-up language codes get a language-specific file path, which includes
        ' the language code. Every other language uses a single default file.
        useLocalized = lang = ResourceStrings.LookupString(11095) Or lang = ResourceStrings.LookupString(11092)

        If useLocalized Then
            filePath = My.Application.Info.DirectoryPath & ResourceStrings.LookupString(10921) & lang & ResourceStrings.LookupString(10940)
        Else
            filePath = My.Application.Info.DirectoryPath & ResourceStrings.LookupString(10934)
        End If

        ' If the document fails to open, the method stops before the title, tab or ribbon state is
        ' changed.
        If Not OpenDocumentFile(filePath, False) Then Return

        My.Forms.MainForm2.SetWindowTitle()

        RibbonHelper.DrawingHost.ExecuteEntityCommand()
        OpenTab(ResourceStrings.LookupString(10898), AppHelper.Translate(224, ResourceStrings.LookupString(10989)))
        RibbonHelper.ApplyViewMode(1)
        ' Pending window messages are processed before the ribbon is refreshed. UpdateRibbonState
        ' runs before UpdateButtonStates.
        System.Windows.Forms.Application.DoEvents()
        RibbonHelper.RefreshRibbon()
        UpdateRibbonState()
        UpdateButtonStates()
        RibbonHelper.DrawingHost.ApplyZoomCommand(ResourceStrings.LookupString(11007), 0, 0, 0, 0)
    End Sub

End Class
