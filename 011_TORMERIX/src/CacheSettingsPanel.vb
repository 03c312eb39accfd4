' A settings panel that, on load, translates its controls, fills a two-item policy combo and then
' loads settings. Apply saves the settings and updates the ribbon. Close applies first and then
' asks the main form to close the panel.
Partial Friend Class CacheSettingsPanel

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub CacheSettingsPanel_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dormeto.Translation.ClassTranslate.Translate().translateControls(Me.Controls)
        ' The combo is filled first, so index 0 is already selected when LoadSettings runs.
        FillPolicyCombo()
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Only the settings are reloaded; the combo items and translations stay as they were.
    ''' </summary>
    Public Sub RefreshPages()
        LoadSettings()
    End Sub

    Private Sub FillPolicyCombo()
        With PolicyCombo
            .Items.Clear()
            .Items.Add(AppHelper.Translate(100306, ResourceStrings.LookupString(59076)))
            .Items.Add(AppHelper.Translate(100307, ResourceStrings.LookupString(59102)))
        End With
        PolicyCombo.SelectedIndex = 0
    End Sub

    Private Sub ApplyButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ApplyButton.Click
        SaveSettings()
        RibbonHelper.UpdateRibbon()
    End Sub

    Private Sub BrowseButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BrowseButton.Click
        My.Forms.ColorPickerForm.ShowDialog()
    End Sub

    Private Sub ResetButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ResetButton.Click
        AppHelper.ShowHelpTopic(Me, 2008L, "")
    End Sub

    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CloseButton.Click
        ' Passing Nothing works because the handler ignores both arguments, so closing always
        ' saves the settings first.
        ApplyButton_Click(Nothing, Nothing)
        My.Forms.MainForm2.ClosePanel(ResourceStrings.LookupString(59093))
    End Sub

End Class
