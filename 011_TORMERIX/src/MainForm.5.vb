' Button handlers close the form, forward to OnConfirmClick or open a PDF beside the executable;
' ComputeRatio divides ReportUtilities.MaxDepth by Tolerance after calling CaptureInputValues.
Partial Friend Class MainForm
    Inherits Form

    Private Function ComputeRatio() As Object

        CaptureInputValues()

        If (ReportUtilities.Tolerance) <> 0 Then

            Return (ReportUtilities.MaxDepth / ReportUtilities.Tolerance)

        Else
            ' -999 is returned for a zero Tolerance instead of dividing by zero.
            Return -999
        End If

    End Function
    Private Sub CloseForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkButton.Click

        Me.Close()

    End Sub
    Private Sub ForwardEventArgs(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkButton2.Click


        ' Passes a fresh EventArgs rather than the click's own e.
        OnConfirmClick(sender, New EventArgs)


    End Sub
    Private Sub OpenStartupFolder(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton2.Click
        Process.Start(Application.StartupPath() & "\Manuale_italiano.pdf")
    End Sub

End Class
