Imports Dormeto.Translation

Partial Friend Class SettingsPanel

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub RefreshLayout()
        UpdateLayout()
    End Sub

    ''' <summary>
    ''' Runs the search first, then sets the shared ShowGrid flag, so the ribbon refresh that
    ''' follows reflects the grid being shown.
    ''' </summary>
    Public Sub HandleSearch(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThirdButton.Click
        ExecuteSearch()
        ReportUtilities.ShowGrid = True
        RibbonHelper.RefreshRibbon()
    End Sub

    Private Sub SecondaryButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SecondaryButton.Click
        AppHelper.ShowHelpTopic(Me, 1150L, "")
    End Sub

    Public Sub HandleSaveClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrimaryButton.Click
        SaveSettings()
    End Sub

    Private Sub SettingsPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Control texts are translated before UpdateLayout runs, so the layout is computed on the
        ' translated captions.
        ClassTranslate.Translate().translateControls(Me.Controls)
        LogoPictureBox.BackColor = Color.White
        UpdateLayout()
    End Sub

    Private Sub FourthButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FourthButton.Click
        ' Passing Nothing is harmless because HandleSearch ignores both arguments, so the search,
        ' grid flag and ribbon refresh all finish before the main form closes this panel.
        HandleSearch(Nothing, Nothing)
        My.Forms.MainForm2.ClosePanel(ResourceStrings.LookupString(61563))
    End Sub

End Class
