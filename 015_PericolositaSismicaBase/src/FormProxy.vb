''' <summary>
''' Lets the user switch proxy use on or off and enter proxy credentials, keeping the three values
''' as application settings through GetSetting and SaveSetting under ClassPub's key and section. On
''' load, the stored values fill the UsaProxy, Username and Password properties, and those
''' properties then set the controls. Confirming copies the controls back into the properties, saves
''' them and closes the form.
''' </summary>
Public Class FormProxy

    Property UsaProxy As Boolean = False
    Property Username As String = ""
    Property Password As String = ""

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick

    End Sub

    Private Sub FormProxy_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' GetSetting returns text, so the stored value (or the default False) is converted to
        ' Boolean on assignment.
        UsaProxy = GetSetting(ClassPub.KEY_REG, ClassPub.KEY_SECTION_SETTINGS, "PROXY", False)
        Username = GetSetting(ClassPub.KEY_REG, ClassPub.KEY_SECTION_SETTINGS, "usernameproxy", "")
        Password = GetSetting(ClassPub.KEY_REG, ClassPub.KEY_SECTION_SETTINGS, "passwordproxy", "")

        CheckBoxProxy.Checked = UsaProxy
        ' If either credential is empty, the box is checked; for example, username "abc" with an
        ' empty password still counts as having no credentials.
        CheckBox1.Checked = Username.Length = 0 Or Password.Length = 0

        ' Checked raises CheckedChanged only when its value changes, so the handler is called
        ' directly to set the text boxes in every case.
        CheckBox1_CheckedChanged(Nothing, Nothing)

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged

        If CheckBox1.Checked Then
            TextBoxProxyUsername.Text = ""
            TextBoxProxyPassword.Text = ""

            TextBoxProxyUsername.Enabled = False
            TextBoxProxyPassword.Enabled = False
        Else
            ' Unchecking restores the values from load, not any text typed before the boxes were
            ' cleared.
            TextBoxProxyUsername.Text = Username
            TextBoxProxyPassword.Text = Password
            TextBoxProxyUsername.Enabled = True
            TextBoxProxyPassword.Enabled = True
        End If

    End Sub

    Private Sub C1Button1_Click(sender As System.Object, e As System.EventArgs) Handles C1Button1.Click

        If CheckBoxProxy.Checked Then
            ' While CheckBox1 is checked, the boxes are empty, so empty credentials are saved.
            Username = TextBoxProxyUsername.Text
            Password = TextBoxProxyPassword.Text

            UsaProxy = True
            SaveSetting(ClassPub.KEY_REG, ClassPub.KEY_SECTION_SETTINGS, "PROXY", UsaProxy)
            SaveSetting(ClassPub.KEY_REG, ClassPub.KEY_SECTION_SETTINGS, "usernameproxy", Username)
            SaveSetting(ClassPub.KEY_REG, ClassPub.KEY_SECTION_SETTINGS, "passwordproxy", Password)
        Else

            Username = ""
            Password = ""


            UsaProxy = False
            SaveSetting(ClassPub.KEY_REG, ClassPub.KEY_SECTION_SETTINGS, "PROXY", UsaProxy)
            SaveSetting(ClassPub.KEY_REG, ClassPub.KEY_SECTION_SETTINGS, "usernameproxy", "")
            SaveSetting(ClassPub.KEY_REG, ClassPub.KEY_SECTION_SETTINGS, "passwordproxy", "")

        End If
        MyBase.Close()

    End Sub

    Private Sub CheckBoxProxy_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBoxProxy.CheckedChanged
        ' Panel1's state follows the proxy box, including the value set during load.
        Panel1.Enabled = CheckBoxProxy.Checked
    End Sub
End Class
