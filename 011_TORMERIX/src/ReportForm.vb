' Lets the user produce a report and choose its page scope: the two radio buttons store the choice
' in ReportUtilities.PageWidth (0 for single page, 1 for all pages), while Save and Browse both
' run CreateRelazioneHTML. Reset and Cancel both simply close the form. Load checks the all-pages
' radio before translating the form.
Partial Friend Class ReportForm

    Private Sub ResetButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ResetButton.Click
        Call CancelButton_Click(CancelButton, New System.EventArgs)
    End Sub
    Private Sub SaveButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveButton.Click
        Dim path_Out As String = ""
        ' The path starts empty, and whatever it holds after the call is not read here.
        CreateRelazioneHTML(path_Out)
    End Sub
    Private Sub ReportForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        AllPagesRadio.Checked = True
        AppHelper.TranslateForm(Me)
    End Sub

    Private Sub CancelButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub SinglePageRadio_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SinglePageRadio.CheckedChanged
        ' Read late-bound from the sender. A switch raises this event on both radios, so the one
        ' being unchecked exits and PageWidth is written once.
        Dim Eventsender3 As Boolean = eventSender.checked
        Dim Cancel As Integer = 0
        If Eventsender3 = False Then
            Cancel = 1
        End If
        If Cancel <> 0 Then Exit Sub
        ReportUtilities.PageWidth = 0

    End Sub
    Private Sub AllPagesRadio_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AllPagesRadio.CheckedChanged
        Dim Eventsender3 As Boolean = eventSender.checked
        Dim Cancel As Integer = 0
        If Eventsender3 = False Then
            Cancel = 1
        End If
        If Cancel <> 0 Then Exit Sub
        ReportUtilities.PageWidth = 1

    End Sub
    Private Sub BrowseButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BrowseButton.Click
        ' Browse behaves exactly like Save.
        Call SaveButton_Click(SaveButton, New System.EventArgs)
    End Sub
    Private Sub HelpButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HelpButton.Click
        AppHelper.ShowHelpTopic(Me, 2007, "")
    End Sub

End Class
