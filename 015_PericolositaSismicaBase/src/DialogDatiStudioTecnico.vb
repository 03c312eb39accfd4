''' <summary>
''' Dialog for editing the technical office's header details (address, phones, email, tax codes,
''' website and logo), held in one ClassDatiStudioTecnico instance. On load, each property of that
''' instance fills its matching control. The save button copies every control back into the same
''' instance, calls SalvaDatiStudioTecnicoRegistro and closes. Other buttons clear the logo, load it
''' from an image file, or close without saving.
''' </summary>
Public Class DialogDatiStudioTecnico
    Dim _datiStudioTecnico As New ClassDatiStudioTecnico
    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Sub SalvaDati()
        ' If an assignment fails, it is skipped and the remaining fields are still copied, and the
        ' save call still runs with whatever was set.
        On Error Resume Next
        With _datiStudioTecnico
            .DatiIntestazione = TxtDatiIntestazione.Text
            .Via = TxtVia.Text
            .Comune = TxtComune.Text
            .Provincia = TxtProvincia.Text
            .CAP = TxtCap.Text
            .TelefonoFisso = TxtTelFisso.Text
            .Fax = TxtFAX.Text
            .TelefonoCellulatre = TxtTelMobile.Text
            .email = TxtEmail.Text
            .CodiceFiscale = TxtCodicefisc.Text
            .PartitaIva = TxtPiva.Text
            .Logo = PictureBox1.Image
            .WEB = TxtWEB.Text
        End With
        _datiStudioTecnico.SalvaDatiStudioTecnicoRegistro()
    End Sub

    Private Sub DialogDatiStudioTecnico_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' A property that fails to read leaves its control empty, and loading goes on with the
        ' next field.
        On Error Resume Next
        With _datiStudioTecnico
            TxtDatiIntestazione.Text = .DatiIntestazione
            TxtVia.Text = .Via
            TxtComune.Text = .Comune
            TxtProvincia.Text = .Provincia
            TxtCap.Text = .CAP
            TxtTelFisso.Text = .TelefonoFisso
            TxtFAX.Text = .Fax
            TxtTelMobile.Text = .TelefonoCellulatre
            TxtEmail.Text = .email
            TxtCodicefisc.Text = .CodiceFiscale
            TxtPiva.Text = .PartitaIva
            TxtWEB.Text = .WEB
            PictureBox1.Image = .Logo
        End With
    End Sub

    Private Sub C1Button3_Click(sender As Object, e As EventArgs) Handles C1Button3.Click
        SalvaDati()
        Me.Close()
    End Sub

    Private Sub C1Button1_Click(sender As Object, e As EventArgs) Handles C1Button1.Click
        ' Only the preview is cleared, and the next save stores Nothing as the logo.
        PictureBox1.Image = Nothing
    End Sub

    Private Sub C1Button2_Click(sender As Object, e As EventArgs) Handles C1Button2.Click
        Dim openFileDialog As System.Windows.Forms.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        openFileDialog.Filter = "File immagine (*.jpeg;*.jpg;*.bmp;*.png)|*.jpeg;*.jpg;*.bmp;*.png"
        If (openFileDialog.ShowDialog = Windows.Forms.DialogResult.OK) Then
            Dim strFileExt As String = System.IO.Path.GetExtension(openFileDialog.FileName).ToUpper
            Dim img As System.Drawing.Image
            Select Case strFileExt
                Case ".JPEG", ".JPG", ".BMP", ".PNG"
            End Select
            ' The picture box gets a clone, so the bitmap read from the file can be disposed
            ' straight away.
            img = New System.Drawing.Bitmap(openFileDialog.FileName)
            PictureBox1.Image = img.Clone
            img.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Closes without calling SalvaDati, so any edits are lost.
    ''' </summary>
    Private Sub C1Button4_Click(sender As Object, e As EventArgs) Handles C1Button4.Click
        Me.Close()
    End Sub
End Class
