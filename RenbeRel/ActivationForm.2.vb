' The activation window's handlers that its file (011) joins and lacks.
Partial Friend Class ActivationForm

    ' Takes the user and the code typed in and asks the server to activate them.
    Private Sub ActivateButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ActivationService.NameUser = NameTextBox.Text
        ActivationService.Email = EmailTextBox.Text
        ActivationService.ActivationAssembly()
        ApplyActivationState(ActivationService.Activated)

    End Sub

    ' Stores the proxy fields.
    Private Sub ProxyApplyButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ActivationService.ProxySet(CShort(RememberCheckBox.CheckState), ProxyHostTextBox.Text, ProxyPortTextBox.Text, ProxyUserTextBox.Text, ProxyPasswordTextBox.Text)

    End Sub

End Class
