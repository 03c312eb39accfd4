' Lets the user compose an email in four text boxes and sends it with FileName through
' ClassPub.SenEmail, then reports success or failure in a message box.
Imports System.Windows.Forms

Public Class DialogSendEmail
   ''' <summary>
   ''' The caller sets this before showing the dialog, and it is passed unchanged as the last
   ''' argument to SenEmail.
   ''' </summary>
   Property FileName() As String = ""

   Private Sub C1ButtonAnnulla_Click(sender As Object, e As EventArgs) Handles C1ButtonAnnulla.Click
      Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
      Me.Close()
   End Sub

   ''' <summary>
   ''' Neither outcome closes the dialog or sets DialogResult, so the user can edit the fields and
   ''' send again.
   ''' </summary>
   Private Sub C1ButtonInvia_Click(sender As Object, e As EventArgs) Handles C1ButtonInvia.Click
      Try
         If ClassPub.SenEmail(Me.C1TextBoxDa.Text, Me.C1TextBoxA.Text, Me.C1TextBoxOggetto.Text, Me.C1TextBoxCorpo.Text, Me.FileName) = True Then
            MessageBox.Show("Email inviata correttamente", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
         Else
            MessageBox.Show("Errore nell'invio della email. " & Err.Description, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
         End If
      Catch ex As Exception
         MessageBox.Show("Errore nell'invio della email. " & Err.Description, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
      End Try
   End Sub

    Private Sub DialogSendEmail_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
