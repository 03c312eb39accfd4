' Holds three date text boxes and their buttons. Dates are loaded on Load and on Reset, and stored
' back when the extra or close button is clicked. Storing is followed by turning on the report
' grid and refreshing the ribbon, and closing runs that same path before asking the main form to
' close its panel. The help button's handler turns the three project dates into a text block and
' sends it out through late-bound calls.
Partial Class InputFormControl

    Public Sub Reset()
        LoadDates()
    End Sub

    Private Sub ExtraButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtraButton.Click
        StoreDates()
        ReportUtilities.ShowGrid = True
        ' The ribbon is refreshed after ShowGrid is set, so it sees the new value.
        RibbonHelper.UpdateRibbon()
    End Sub

    Private Sub ConfirmButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ConfirmButton.Click
        AppHelper.ShowHelpTopic(Me, 1170L, "")
    End Sub

    Public Sub OnExportClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpButton.Click
        ExportValues()
    End Sub

    Private Sub InputFormControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ButtonPanel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Dormeto.Translation.ClassTranslate.Translate().translateControls(Me.Controls)
        LoadDates()
    End Sub

    Private Sub ExportValues()
        Dim obj As Object
        Dim sa As String()
        Dim i, n As Short
        Dim s As String
        ' Only slots 1 to 5 are filled, and slot 0 stays unused because the joining loop starts at
        ' 1.
        sa = New String(20) {}
        i = 0
        sa(i + 1) = ""
        sa(i + 2) = "" & Format(ReportUtilities.ProjectInfo.bje, "dd/MM/yy") & ""
        sa(i + 3) = "" & Format(ReportUtilities.ProjectInfo.bjf, "dd/MM/yy") & ""
        sa(i + 4) = "" & Format(ReportUtilities.ProjectInfo.bjg, "dd/MM/yy") & ""
        i += 4
        sa(i + 1) = vbCrLf
        i += 1
        ' This trims the upper bound to 5 and keeps the filled slots.
        ReDim Preserve sa(i)
        For n = 1 To UBound(sa)
            ' The first pass joins onto an unset string, which VB treats as empty. The result is a
            ' blank line, then three dd/MM/yy lines, then four line breaks after the last date.
            s = s & sa(n) & vbCrLf
        Next n
        s &= vbCrLf
        CallByName(CallByName(obj, "", CallType.Get), "", CallType.Let, CallByName(CallByName(obj, "", CallType.Get), "", CallType.Get) + s)
        CallByName(obj, "", CallType.Method)
    End Sub

    Private Sub ThirdTextBox_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles ThirdTextBox.Enter
    End Sub

    Private Sub ThirdTextBox_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles ThirdTextBox.Leave
    End Sub

    Private Sub SecondTextBox_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles SecondTextBox.Enter
    End Sub

    Private Sub SecondTextBox_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles SecondTextBox.Leave
    End Sub

    Private Sub FirstTextBox_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles FirstTextBox.Enter
    End Sub

    Private Sub FirstTextBox_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles FirstTextBox.Leave
    End Sub

    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        ' ExtraButton_Click ignores its arguments, so Nothing is safe to pass here, and the dates
        ' are stored before the panel closes.
        ExtraButton_Click(Nothing, Nothing)
        My.Forms.MainForm2.ClosePanel("")
    End Sub

End Class
