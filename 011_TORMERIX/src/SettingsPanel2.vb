' Edits application settings in a Windows Forms panel, copying values between its controls and the
' shared ReportUtilities.AppSettings and AppOptions objects. LoadSettings fills the controls when
' the panel loads or when ReloadSettings is called, and SaveSettings writes them back. The save,
' cancel and browse buttons all save first, then refresh the ribbon or close the panel. Three text
' boxes are packed into the single OptionValues string.
#Region "Imports"

Imports Dormeto.Translation

#End Region
Partial Friend Class SettingsPanel2

    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

    End Sub

    Public Sub ReloadSettings()
        Call LoadSettings()
    End Sub

    Private Sub SaveButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveButton.Click
        Dim hasOptions As Boolean

        Call SaveSettings()
        RibbonHelper.UpdateRibbon()

        ' Counts asterisk-separated pieces: "a*b" gives 2 and enables Start, while "a" gives 1;
        ' the button is never disabled here.
        hasOptions = ReportUtilities.AppSettings.OptionValues.Split(New Char() {"*"c}).Length >= 2
        If hasOptions Then
            My.Forms.MainForm2.StartButton.Enabled = True
        End If

        ReportUtilities.ShowGrid = True
    End Sub

    Private Sub SettingsPanel2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ContentPanel.BorderStyle = System.Windows.Forms.BorderStyle.None
        ClassTranslate.Translate().translateControls(Me.Controls)
        Call LoadSettings()
    End Sub

    Public Sub SaveSettings()
        ReportUtilities.AppSettings.User = UserTextBox.Text
        ReportUtilities.AppSettings.Port = PortTextBox.Text
        ReportUtilities.AppSettings.Notes = NotesTextBox.Text
        ReportUtilities.AppSettings.Host = HostTextBox.Text
        ' The three boxes are joined with a looked-up separator, and LoadSettings reads them back
        ' by splitting on an asterisk.
        ReportUtilities.AppSettings.OptionValues = FirstTextBox.Text & ResourceStrings.LookupString(57377) & SecondTextBox.Text & ResourceStrings.LookupString(57377) & SuffixTextBox.Text
        ' CheckState is stored as a number: Unchecked 0, Checked 1, Indeterminate 2.
        ReportUtilities.AppOptions.UseDefaults = CShort(UseDefaultsCheck.CheckState)
    End Sub

    Public Sub LoadSettings()
        Dim isMissing As Boolean
        Dim parts As Object
        Dim hasThreeParts As Boolean

        UserTextBox.Text = ReportUtilities.AppSettings.User
        PortTextBox.Text = ReportUtilities.AppSettings.Port
        NotesTextBox.Text = ReportUtilities.AppSettings.Notes
        HostTextBox.Text = ReportUtilities.AppSettings.Host

        ' Only Nothing clears the boxes; an empty string splits into one piece and leaves them as
        ' they were.
        isMissing = ReportUtilities.AppSettings.OptionValues Is Nothing
        If isMissing Then
            FirstTextBox.Text = ""
            SecondTextBox.Text = ""
            SuffixTextBox.Text = ""
        Else
            parts = ReportUtilities.AppSettings.OptionValues.Split(New Char() {"*"c})
            ' UBound 2 means exactly three pieces, as in "a*b*c"; any other count leaves the three
            ' boxes unchanged.
            hasThreeParts = UBound(parts, 1) = 2
            If hasThreeParts Then
                FirstTextBox.Text = parts(0)
                SecondTextBox.Text = parts(1)
                SuffixTextBox.Text = parts(2)
            End If
        End If

        UseDefaultsCheck.CheckState = ReportUtilities.AppOptions.UseDefaults
    End Sub

    Private Sub CancelButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelButton.Click
        ' Cancel still saves, running the full save handler with no sender or arguments before
        ' closing the panel.
        SaveButton_Click(Nothing, Nothing)
        My.Forms.MainForm2.ClosePanel(ResourceStrings.LookupString(57383))
    End Sub

    Private Sub BrowseButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BrowseButton.Click
        Call SaveSettings()
        ' Saves, then refreshes every tab rather than only the ribbon.
        RibbonHelper.UpdateAllTabs()
    End Sub

    Private Sub UseDefaultsCheck_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UseDefaultsCheck.CheckedChanged
    End Sub

    Private Sub ContentPanel_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles ContentPanel.Paint
    End Sub
End Class
