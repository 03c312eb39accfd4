' Binds this panel's text boxes and radio buttons to the shared ReportUtilities.SlopeData values
' and one ProjectInfo.Section coefficient. On load it translates the controls, sets the compute
' tooltip and fills the fields from the model. SaveFieldsToModel parses every box back into the
' model and keeps the ribbon's view cube item in step with the mode radios. Reset and Close both
' commit the fields before redrawing the view, and ComputeRoughness derives the InputBoxE value
' from SafetyFactor.
Imports C1.Win.C1FlexGrid

Partial Friend Class ParameterPanel
#Region "Dichiarazione variabili"
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

#Region "Gestione Evento"
    Private Sub ParameterPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Translation runs before the fields are filled, so only the control captions are affected
        ' and the loaded numbers are not overwritten.
        Dormeto.Translation.ClassTranslate.Translate().translateControls(Me.Controls)
        _toolTip.SetToolTip(ComputeButton, AppHelper.Translate(100334, ""))
        LoadValuesIntoFields()
    End Sub

    Public Sub OnLanguageChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UpdateLanguage()
    End Sub

    Private Sub InputBoxD_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim inputText As String
        inputText = InputBoxD.Text
        ' The model is updated on every text change, before recomputing, because ComputeRoughness
        ' reads SafetyFactor from the model rather than from the box.
        ReportUtilities.SlopeData.SafetyFactor = ReportUtilities.ParseNumber(inputText)
        ComputeRoughness()
    End Sub
#End Region

#Region "Configurazione Impostazione"
    Public Sub RefreshDisplay()
        LoadValuesIntoFields()
    End Sub

    Private Sub SaveValues()
        SaveFieldsToModel()
    End Sub

    Public Sub LoadValuesIntoFields()
        ' Format with an empty pattern gives the value's default string form, the same as CStr
        ' here.
        InputBoxD.Text = CStr(ReportUtilities.SlopeData.SafetyFactor)
        InputBoxC.Text = Format(ReportUtilities.SlopeData.SlopeAngle, "")
        InputBoxB.Text = Format(ReportUtilities.SlopeData.CenterY, "")
        InputBoxH.Text = Format(ReportUtilities.SlopeData.CenterX, "")
        InputBoxA.Text = Format(ReportUtilities.SlopeData.SoilWeight, "")
        InputBoxG.Text = Format(ReportUtilities.SlopeData.CriticalRadius, "")
        InputBoxF.Text = Format(ReportUtilities.SlopeData.WaterLevel, "")
        InputBoxE.Text = Format(ReportUtilities.SlopeData.SliceWidth, "")
        OutputBoxC.Text = Format(ReportUtilities.SlopeData.SliceCount, "")
        OutputBoxB.Text = Format(ReportUtilities.SlopeData.ShearStrength, "")
        OutputBoxA.Text = Format(ReportUtilities.SlopeData.NormalStress, "")
        OutputBoxD.Text = Format(ReportUtilities.SlopeData.Tolerance, "")
        OutputBoxE.Text = Format(ReportUtilities.SlopeData.Damping, "")
        ValueTextBox.Text = Format(ReportUtilities.ProjectInfo.Section.Coefficient15, "")
        ' Any nonzero flag selects ModeRadioB, but saving writes back only 0 or 1, so a stored 2
        ' becomes 1 after a load and save round trip.
        If ReportUtilities.SlopeData.ConvergenceFlag <> 0 Then
            ModeRadioB.Checked = True
        Else
            ModeRadioA.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors LoadValuesIntoFields box for box. The output boxes are parsed back as well, so edits
    ''' made there persist in the model.
    ''' </summary>
    Public Sub SaveFieldsToModel()
        Dim inputText As String
        inputText = InputBoxD.Text
        ReportUtilities.SlopeData.SafetyFactor = ReportUtilities.ParseNumber(inputText)
        inputText = InputBoxC.Text
        ReportUtilities.SlopeData.SlopeAngle = ReportUtilities.ParseNumber(inputText)
        inputText = InputBoxB.Text
        ReportUtilities.SlopeData.CenterY = ReportUtilities.ParseNumber(inputText)
        inputText = InputBoxH.Text
        ReportUtilities.SlopeData.CenterX = ReportUtilities.ParseNumber(inputText)
        inputText = InputBoxA.Text
        ReportUtilities.SlopeData.SoilWeight = ReportUtilities.ParseNumber(inputText)
        inputText = InputBoxG.Text
        ReportUtilities.SlopeData.CriticalRadius = ReportUtilities.ParseNumber(inputText)
        inputText = InputBoxF.Text
        ReportUtilities.SlopeData.WaterLevel = ReportUtilities.ParseNumber(inputText)
        inputText = InputBoxE.Text
        ReportUtilities.SlopeData.SliceWidth = ReportUtilities.ParseNumber(inputText)
        inputText = OutputBoxC.Text
        ReportUtilities.SlopeData.SliceCount = ReportUtilities.ParseNumber(inputText)
        inputText = OutputBoxB.Text
        ReportUtilities.SlopeData.ShearStrength = ReportUtilities.ParseNumber(inputText)
        inputText = OutputBoxA.Text
        ReportUtilities.SlopeData.NormalStress = ReportUtilities.ParseNumber(inputText)
        inputText = OutputBoxD.Text
        ReportUtilities.SlopeData.Tolerance = ReportUtilities.ParseNumber(inputText)
        inputText = OutputBoxE.Text
        ReportUtilities.SlopeData.Damping = ReportUtilities.ParseNumber(inputText)
        inputText = ValueTextBox.Text
        ReportUtilities.ProjectInfo.Section.Coefficient15 = ReportUtilities.ParseNumber(inputText)
        ' Besides storing the flag, each branch moves the ribbon's view cube item to the matching
        ' index.
        If ModeRadioA.Checked Then
            ReportUtilities.SlopeData.ConvergenceFlag = 0
            RibbonHelper.UpdateViewCubeItem(0)
        Else
            ReportUtilities.SlopeData.ConvergenceFlag = 1
            RibbonHelper.UpdateViewCubeItem(1)
        End If
    End Sub
#End Region

#Region "Controlli in Pagina"
    Private Sub ResetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetButton.Click
        ' Fields are committed first so the tab refresh and redraw work from the values currently
        ' on screen.
        SaveFieldsToModel()
        ReportUtilities.ShowGrid = True
        RibbonHelper.UpdateAllTabs()
        RibbonHelper.DrawingHost.RedrawView()
        ' The zoom call passes an empty command and zero coordinates after the redraw.
        RibbonHelper.DrawingHost.ApplyZoomCommand("", 0, 0, 0, 0)
    End Sub

    Private Sub InfoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoButton.Click
        AppHelper.ShowHelpTopic(Me, 1130L, "")
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        ' Passing Nothing is harmless because the reset handler ignores its arguments. Closing
        ' therefore always commits, redraws and zooms before the panel is closed.
        ResetButton_Click(Nothing, Nothing)
        My.Forms.MainForm2.ClosePanel("")
    End Sub

    Private Sub ComputeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComputeButton.Click
        ComputeRoughness()
    End Sub

    Private Sub SetFirstMode()
        ReportUtilities.ProjectInfo.CalculationMode = 1
    End Sub

    Private Sub SetSecondMode()
        ReportUtilities.ProjectInfo.CalculationMode = 2
    End Sub
#End Region

#Region "Utility"
    Private Sub ComputeRoughness()
        Dim diameter As Single
        Dim roughness As Single
        ' SafetyFactor is already numeric, and ParseNumber normalises it to a Single. For example,
        ' 64 passes the check below and gives 0.0385 × 64^(1/6) = 0.0385 × 2 = 0.077.
        diameter = CSng(ReportUtilities.ParseNumber(ReportUtilities.SlopeData.SafetyFactor))
        If diameter > 0.0F Then
            ' In VB, 1 / 6 is floating division (about 0.1667), not integer division that would
            ' give 0.
            roughness = CSng(0.0385 * Math.Pow(diameter, 1 / 6))
            InputBoxE.Text = Format(roughness, "")
        Else
            ' Zero or negative input only shows the translated message, and InputBoxE keeps its
            ' previous text.
            MsgBox(AppHelper.Translate(100320, ""), MsgBoxStyle.Information, My.Application.Info.Title)
        End If
    End Sub
#End Region
End Class
