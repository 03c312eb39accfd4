' A settings panel whose controls are translated and then filled by LoadSettings when the form
' loads. The Apply button writes the settings back, refreshes the ribbon and sets
' ReportUtilities.ShowGrid. The main button does the same and then closes the panel through the
' main form. The export button formats stored project values as text and appends it to an editor's
' text.
Partial Friend Class ConfigPanel

    ''' <summary>
    ''' Public entry point that repopulates the controls through the same LoadSettings call the Load
    ''' handler uses, for callers outside the form.
    ''' </summary>
    Public Sub RefreshData()
        Call LoadSettings()
    End Sub

    Private Sub anteprimaPreferenze()

    End Sub

    Private Sub ApplyButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ApplyButton.Click
        ' ApplySettings runs first, and the ribbon update and ShowGrid flag follow it in that
        ' order.
        Call ApplySettings()
        Call RibbonHelper.UpdateRibbon()
        ReportUtilities.ShowGrid = True
    End Sub

    Private Sub SecondaryButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SecondaryButton.Click
        AppHelper.ShowHelpTopic(Me, 2001L, "")
    End Sub

    ''' <summary>
    ''' Public and tied to ExportButton, so outside callers can raise the same export the button
    ''' performs.
    ''' </summary>
    Public Sub OnExportClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExportButton.Click
        Call btnSectionSave()
    End Sub

    Private Sub ConfigPanel_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Control captions are translated before LoadSettings fills in the values.
        Dormeto.Translation.ClassTranslate.Translate().translateControls(Me.Controls)

        Call LoadSettings()
    End Sub

    Private Sub btnSectionSave()
        Dim target As Object
        Dim str() As String
        Dim i As Short, t As Short
        Dim s As String
        Dim upper As Short

        ' Slots run from 0 to 20, but only 1 to 11 are filled: 1 and 2 are empty, 3 to 5 hold
        ' three values, 6 holds a line break, 7 is empty and 8 to 11 hold four values, leaving i
        ' at 11.
        str = New String(20) {}
        i = 0
        str(i + 1) = ""
        i = i + 1
        str(i + 1) = ""
        i = i + 1
        ' The "#0.00" format always shows two decimals and at least one integer digit, so 3.14159
        ' becomes "3.14" and 0.5 becomes "0.50".
        str(i + 1) = "" & Format(ReportUtilities.ProjectInfo.bja.bhn, "#0.00") & ""
        str(i + 2) = "" & Format(ReportUtilities.ProjectInfo.bja.bhm, "#0.00") & ""
        str(i + 3) = "" & Format(ReportUtilities.ProjectInfo.bja.bhl, "#0.00") & ""
        i = i + 3
        str(i + 1) = vbCrLf
        i = i + 1
        str(i + 1) = ""
        i = i + 1
        str(i + 1) = "" & Format(ReportUtilities.ProjectInfo.bja.bhq, "#0.00") & ""
        str(i + 2) = "" & Format(ReportUtilities.ProjectInfo.bja.bhq, "#0.00") & ""
        str(i + 3) = "" & Format(ReportUtilities.ProjectInfo.bja.bhr, "#0.00") & ""
        str(i + 4) = "" & Format(ReportUtilities.ProjectInfo.bja.bhs, "#0.00") & ""
        i = i + 4
        ' Preserve keeps the filled slots and trims the array to 0..11, so UBound returns 11.
        ReDim Preserve str(i)

        upper = CShort(UBound(str, 1))
        ' The loop starts at 1 because slot 0 is never written, and each slot is followed by a
        ' line break, so slot 6 yields a blank line.
        For t = 1 To upper
            s = s + str(t) & vbCrLf
        Next t
        ' The extra trailing line break leaves an empty line after each block, which separates
        ' exports appended one after another.
        s = s & vbCrLf

        ' The new text is appended to the editor's existing text rather than replacing it.
        target.Editor.Text = target.Editor.Text + s
        target.Show()
    End Sub

    Private Sub SecondGroupSecondBox_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SecondGroupSecondBox.Enter

    End Sub

    Private Sub SecondGroupSecondBox_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SecondGroupSecondBox.Leave

    End Sub

    Private Sub SecondGroupValueBox_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SecondGroupValueBox.Enter

    End Sub

    Private Sub SecondGroupValueBox_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SecondGroupValueBox.Leave

    End Sub

    Private Sub FirstGroupValueBox_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FirstGroupValueBox.Enter

    End Sub

    Private Sub FirstGroupValueBox_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FirstGroupValueBox.Leave

    End Sub

    Private Sub FirstGroupSecondBox_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FirstGroupSecondBox.Enter

    End Sub

    Private Sub FirstGroupSecondBox_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FirstGroupSecondBox.Leave

    End Sub

    Private Sub FirstGroupThirdBox_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FirstGroupThirdBox.Enter

    End Sub

    Private Sub FirstGroupThirdBox_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FirstGroupThirdBox.Leave

    End Sub

    Private Sub SecondGroupFourthBox_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SecondGroupFourthBox.Enter

    End Sub

    Private Sub SecondGroupFourthBox_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SecondGroupFourthBox.Leave

    End Sub

    Private Sub SecondGroupThirdBox_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SecondGroupThirdBox.Enter

    End Sub

    Private Sub SecondGroupThirdBox_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SecondGroupThirdBox.Leave

    End Sub

    Private Sub MainButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MainButton.Click
        ' ApplyButton_Click does not read its arguments, so Nothing is passed for both before the
        ' panel is closed.
        Call ApplyButton_Click(Nothing, Nothing)
        My.Forms.MainForm2.ClosePanel("")
    End Sub

End Class
