''' <summary>
''' Moves a set of numeric project settings between this form's text boxes and shared fields on
''' ReportUtilities.ProjectInfo and ReportUtilities. LoadSettings formats the shared values into the
''' boxes, and SaveSettings parses the boxes back. The primary and top values are shown as
''' percentages, so they are multiplied by 100 on load and divided by 100 on save. On load the form
''' is translated and then filled. The save button writes the boxes back, and only when
''' HydraulicSolver.ValidateInput succeeds does it run the calculation and refill the boxes.
''' BuildSummary builds multi-line text from the same shared values.
''' </summary>
Friend Class SettingsForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Browse clicks are attached here with an explicit handler rather than a Handles clause.
        AddHandler BrowseButton.Click, AddressOf BrowseButtonClick
    End Sub

    ''' <summary>
    ''' Each box's text goes through ReportUtilities.ParseNumber into one ProjectInfo field. The
    ''' box-to-field pairing does not follow factor numbering, so it must stay matched with
    ''' LoadSettings. The primary box is a percent: entering 25 stores 0.25 in Factor15.
    ''' </summary>
    Public Sub SaveSettings()
        Dim hasThreshold As Boolean
        Dim value As String

        value = PrimaryBox.Text
        ReportUtilities.ProjectInfo.Factor15 = ReportUtilities.ParseNumber(value) / 100
        value = FactorBox.Text
        ReportUtilities.ProjectInfo.Factor05 = ReportUtilities.ParseNumber(value)
        value = PercentBox.Text
        ReportUtilities.ProjectInfo.Factor04 = ReportUtilities.ParseNumber(value)
        value = OffsetBox.Text
        ReportUtilities.ProjectInfo.Factor06 = ReportUtilities.ParseNumber(value)
        value = CoefficientBox.Text
        ReportUtilities.ProjectInfo.Factor13 = ReportUtilities.ParseNumber(value)
        value = MinLevelBox.Text
        ReportUtilities.ProjectInfo.Factor14 = ReportUtilities.ParseNumber(value)
        value = MaxLevelBox.Text
        ReportUtilities.ProjectInfo.Factor09 = ReportUtilities.ParseNumber(value)
        value = ScaleBox.Text
        ReportUtilities.ProjectInfo.Factor07 = ReportUtilities.ParseNumber(value)
        value = LimitBox.Text
        ReportUtilities.ProjectInfo.Factor08 = ReportUtilities.ParseNumber(value)
        value = RatioBox.Text
        ReportUtilities.ProjectInfo.Factor12 = ReportUtilities.ParseNumber(value)
        value = RateBox.Text
        ReportUtilities.ProjectInfo.Factor11 = ReportUtilities.ParseNumber(value)
        value = NetValueBox.Text
        ReportUtilities.ProjectInfo.Factor10 = ReportUtilities.ParseNumber(value)

        ' An empty threshold box stores -999 as an unset marker. LoadSettings shows the
        ' placeholder for any Precision that is not above zero. Non-empty text is converted with
        ' CShort, which rounds half to even (2.5 becomes 2) and throws OverflowException outside
        ' the Short range. When the call comes from SaveButtonClick, that error reaches its
        ' message box.
        hasThreshold = ThresholdBox.Text <> ""
        If hasThreshold Then
            value = ThresholdBox.Text
            ReportUtilities.Precision = CShort(ReportUtilities.ParseNumber(value))
        Else
            ReportUtilities.Precision = -999
        End If

        ' The top box counts as unset when it equals a resource string rather than when it is
        ' empty; that case stores -999. Otherwise the text is a percent, so 12.5 becomes 0.125 as
        ' a Single.
        If TopValueBox.Text <> ResourceStrings.LookupString(6649) Then
            value = TopValueBox.Text
            ReportUtilities.Spacing = CSng(ReportUtilities.ParseNumber(value) / 100)
        Else
            ReportUtilities.Spacing = -999.0F
        End If
    End Sub

    ''' <summary>
    ''' Reverses SaveSettings. Fractions are shown as percents, so a Factor15 of 0.25 is displayed
    ''' as 25 using format string 6654; the other fields use format 6602.
    ''' </summary>
    Public Sub LoadSettings()
        Dim hasPrecision As Boolean
        Dim noCoefficient As Boolean

        PrimaryBox.Text = Format(ReportUtilities.ProjectInfo.Factor15 * 100, ResourceStrings.LookupString(6654))
        ' Only a positive Precision is shown as a number. Zero and the -999 marker both show the
        ' placeholder string.
        hasPrecision = ReportUtilities.Precision > 0
        If hasPrecision Then
            ThresholdBox.Text = Format(ReportUtilities.Precision, ResourceStrings.LookupString(6647))
        Else
            ThresholdBox.Text = ResourceStrings.LookupString(6645)
        End If
        If ReportUtilities.Spacing > 0 Then
            TopValueBox.Text = Format(ReportUtilities.Spacing * 100, ResourceStrings.LookupString(6654))
        Else
            TopValueBox.Text = ResourceStrings.LookupString(6645)
        End If
        PercentBox.Text = Format(ReportUtilities.ProjectInfo.Factor04, ResourceStrings.LookupString(6602))
        FactorBox.Text = Format(ReportUtilities.ProjectInfo.Factor05, ResourceStrings.LookupString(6602))
        OffsetBox.Text = Format(ReportUtilities.ProjectInfo.Factor06, ResourceStrings.LookupString(6602))
        ScaleBox.Text = Format(ReportUtilities.ProjectInfo.Factor07, ResourceStrings.LookupString(6602))
        ' A coefficient of zero or below is shown as the placeholder instead of a number.
        noCoefficient = ReportUtilities.ProjectInfo.Factor13 <= 0
        If noCoefficient Then
            CoefficientBox.Text = ResourceStrings.LookupString(6645)
        Else
            CoefficientBox.Text = Format(ReportUtilities.ProjectInfo.Factor13, ResourceStrings.LookupString(6602))
        End If
        MinLevelBox.Text = Format(ReportUtilities.ProjectInfo.Factor14, ResourceStrings.LookupString(6602))
        MaxLevelBox.Text = Format(ReportUtilities.ProjectInfo.Factor09, ResourceStrings.LookupString(6602))
        LimitBox.Text = Format(ReportUtilities.ProjectInfo.Factor08, ResourceStrings.LookupString(6602))
        RatioBox.Text = Format(ReportUtilities.ProjectInfo.Factor12, ResourceStrings.LookupString(6602))
        RateBox.Text = Format(ReportUtilities.ProjectInfo.Factor11, ResourceStrings.LookupString(6602))
        NetValueBox.Text = Format(ReportUtilities.ProjectInfo.Factor10, ResourceStrings.LookupString(6602))
    End Sub

    ''' <summary>
    ''' SaveSettings runs first so that validation sees the edited values. On success the boxes are
    ''' reloaded after Calculate, so they show whatever the calculation left in the shared fields,
    ''' and ShowGrid and UseMetric are switched on. The ribbon update and the zoom command run
    ''' whether or not validation passed. Any exception from these steps is shown in a message box.
    ''' </summary>
    Private Sub SaveButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles SaveButton.Click
        Try
            SaveSettings()
            Dim valid As Boolean
            valid = HydraulicSolver.ValidateInput()
            If valid Then
                HydraulicSolver.Calculate()
                LoadSettings()
                ReportUtilities.ShowGrid = True
                ReportUtilities.UseMetric = True
            End If
            RibbonHelper.UpdateRibbon()
            RibbonHelper.DrawingHost.ApplyZoomCommand(ResourceStrings.LookupString(6605), 0, 0, 0, 0)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub HelpButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles HelpButton.Click
        AppHelper.ShowHelpTopic(Me, 2005L, "")
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only when attached to an event elsewhere.
    ''' </summary>
    Public Sub SummaryButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        BuildSummary()
    End Sub

    Private Sub SettingsFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' LoadSettings runs after translation, so the values it writes into the boxes are not
        ' replaced by the translation step.
        AppHelper.TranslateForm(Me)
        HintProvider.SetToolTip(BrowseButton, AppHelper.Translate(100287, ResourceStrings.LookupString(6595)))
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Builds a 1-based array of lines, leaving index 0 unused. A heading goes in slot 1 and twelve
    ''' label, value and suffix lines go in slots 2 to 13. The lines are then joined, with resource
    ''' string 6402 after each one and once more at the end.
    ''' </summary>
    Private Function BuildSummary() As String
        Dim index As Integer
        Dim lines() As String
        Dim offset As Short
        Dim result As String

        ' Twenty slots give headroom; the array is trimmed to the slots actually filled once
        ' offset reaches 13.
        ReDim lines(20)
        offset = 0
        lines(offset + 1) = ResourceStrings.LookupString(7074)
        offset = offset + 1
        lines(offset + 1) = ResourceStrings.LookupString(6268) & Format(ReportUtilities.ProjectInfo.Factor15 * 100, ResourceStrings.LookupString(6503)) & ResourceStrings.LookupString(6232)
        lines(offset + 2) = ResourceStrings.LookupString(6178) & Format(ReportUtilities.ProjectInfo.Factor04, ResourceStrings.LookupString(6503)) & ResourceStrings.LookupString(6521)
        lines(offset + 3) = ResourceStrings.LookupString(6144) & Format(ReportUtilities.ProjectInfo.Factor05, ResourceStrings.LookupString(6503)) & ResourceStrings.LookupString(6521)
        lines(offset + 4) = ResourceStrings.LookupString(6227) & Format(ReportUtilities.ProjectInfo.Factor06, ResourceStrings.LookupString(6503)) & ResourceStrings.LookupString(6521)
        lines(offset + 5) = ResourceStrings.LookupString(6166) & Format(ReportUtilities.ProjectInfo.Factor07, ResourceStrings.LookupString(6503)) & ResourceStrings.LookupString(6521)
        lines(offset + 6) = ResourceStrings.LookupString(6524) & Format(ReportUtilities.ProjectInfo.Factor08, ResourceStrings.LookupString(6503)) & ResourceStrings.LookupString(6521)
        lines(offset + 7) = ResourceStrings.LookupString(6368) & Format(ReportUtilities.ProjectInfo.Factor11, ResourceStrings.LookupString(6503)) & ResourceStrings.LookupString(6521)
        lines(offset + 8) = ResourceStrings.LookupString(6336) & Format(ReportUtilities.ProjectInfo.Factor14, ResourceStrings.LookupString(6503)) & ResourceStrings.LookupString(6521)
        lines(offset + 9) = ResourceStrings.LookupString(6407) & Format(ReportUtilities.ProjectInfo.Factor09, ResourceStrings.LookupString(6503)) & ResourceStrings.LookupString(6521)
        lines(offset + 10) = ResourceStrings.LookupString(6329) & Format(ReportUtilities.ProjectInfo.Factor09, ResourceStrings.LookupString(6503)) & ResourceStrings.LookupString(6521)
        lines(offset + 11) = ResourceStrings.LookupString(6279) & Format(ReportUtilities.ProjectInfo.Factor13, ResourceStrings.LookupString(6503)) & ResourceStrings.LookupString(6521)
        lines(offset + 12) = ResourceStrings.LookupString(6489) & Format(ReportUtilities.ProjectInfo.Factor13, ResourceStrings.LookupString(6503)) & ResourceStrings.LookupString(6521)
        offset = offset + 12
        ' Preserve keeps slots 0 to 13 and drops the unused tail, so UBound gives 13 for the
        ' joining loop.
        ReDim Preserve lines(offset)

        result = ""
        ' Starting at 1 skips slot 0, which is never assigned.
        For index = 1 To UBound(lines)
            result = result & lines(index) & ResourceStrings.LookupString(6402)
        Next
        result = result & ResourceStrings.LookupString(6402)
        Return result
    End Function
End Class
