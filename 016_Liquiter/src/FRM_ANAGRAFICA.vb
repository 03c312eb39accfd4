''' <summary>
''' Edits the studio or company registry data that lives in the shared AnaGraficaStudio_* variables.
''' On load it maps the current language to a column index, fills the Res translation table and
''' relabels controls. It then copies the shared values into the edit fields. Salva copies the
''' fields back, and the OK and Print buttons call it before closing or before building the
''' tab-separated printout. LrLoc only gives translated text after LoadRes has filled Res and
''' CodLanguage has been set, so Load must run those steps in that order.
''' </summary>
Friend Class FRM_ANAGRAFICA

    ''' <summary>
    ''' Translation table with indices 1 to 23 in use. Each entry is "id*Italian*English*Spanish",
    ''' and index 0 is never filled.
    ''' </summary>
    Dim Res(23) As Object

    ''' <summary>
    ''' Column of a Res entry to read after splitting: 1 for Italian, 2 for English, 3 for Spanish.
    ''' </summary>
    Dim CodLanguage As Short

    Public Sub FRM_ANAGRAFICA_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Language = Dormeto.Translation.ClassTranslate.Translate().CurrentLanguage


        ' Any language other than IT or ES falls back to the English column.
        Select Case Language

            Case "IT"

                CodLanguage = 1

            Case "ES"

                CodLanguage = 3

            Case Else

                CodLanguage = 2

        End Select

        'COLLEGO IL FILE DI RISORSE
        LoadRes()

        '====LINGUA
        Me.Text = LrLoc(CodLanguage, "")

        'load dei Dati Anagarfici

        LoadDati()

    End Sub
    Public Sub LoadDati()

        FlatEditCognomeRagioneSociale.Text = AnaGraficaStudio_CognomeRagioneSociale
        FlatEditNome.Text = AnaGraficaStudio_Nome
        FlatEditTitolo.Text = AnaGraficaStudio_Titolo
        FlatEditPIVA.Text = AnaGraficaStudio_PIVA
        FlatEditIndirizzo.Text = AnaGraficaStudio_Indirizzo
        FlatEditCitta.Text = AnaGraficaStudio_Citta
        FlatEditCAP.Text = AnaGraficaStudio_CAP
        FlatEditPROV.Text = AnaGraficaStudio_PROV
        FlatEditTEL.Text = AnaGraficaStudio_TEL
        FlatEditCell.Text = AnaGraficaStudio_CELL
        FlatEditFax.Text = AnaGraficaStudio_FAX
        FlatEditAlbo.Text = AnaGraficaStudio_Albo
        FlatEditAlbonr.Text = AnaGraficaStudio_AlboNr
        FlatEditAlboCert.Text = AnaGraficaStudio_AlboCert
        FlatEditAlboCertificatoriNr.Text = AnaGraficaStudio_AlboCertNr
        FlatEditEmail.Text = AnaGraficaStudio_Email
        FlatEditSkype.Text = AnaGraficaStudio_Skpe
        FlatEditSito.Text = AnaGraficaStudio_Sito
        FlatEditNote.Text = AnaGraficaStudio_Note
        ' The logo is shown only if the stored path still exists on disk. ImageLogo.Tag keeps that
        ' path, and Salva writes it back from the Tag.
        If FileExists(AnaGraficaStudio_Logo) Then
            ImageLogo.Image = Image.FromFile(AnaGraficaStudio_Logo)
            Me.ToolTip1.SetToolTip(ImageLogo, AnaGraficaStudio_Logo)
            ImageLogo.Tag = AnaGraficaStudio_Logo
        End If
    End Sub
    Public Sub InizializzaDatiDormeto()
    End Sub
    Public Sub Salva()


        AnaGraficaStudio_CognomeRagioneSociale = FlatEditCognomeRagioneSociale.Text
        AnaGraficaStudio_Nome = FlatEditNome.Text
        AnaGraficaStudio_Titolo = FlatEditTitolo.Text
        AnaGraficaStudio_PIVA = FlatEditPIVA.Text
        AnaGraficaStudio_Indirizzo = FlatEditIndirizzo.Text
        AnaGraficaStudio_Citta = FlatEditCitta.Text
        AnaGraficaStudio_CAP = FlatEditCAP.Text
        AnaGraficaStudio_PROV = FlatEditPROV.Text
        ' The logo path is read from the Tag, not from a text field, because the picture box holds
        ' the path chosen in LoadDati or ImageLogo_Click.
        AnaGraficaStudio_Logo = ImageLogo.Tag
        AnaGraficaStudio_TEL = FlatEditTEL.Text
        AnaGraficaStudio_CELL = FlatEditCell.Text
        AnaGraficaStudio_FAX = FlatEditFax.Text
        AnaGraficaStudio_Albo = FlatEditAlbo.Text
        AnaGraficaStudio_AlboNr = FlatEditAlbonr.Text
        AnaGraficaStudio_AlboCert = FlatEditAlboCert.Text
        AnaGraficaStudio_AlboCertNr = FlatEditAlboCertificatoriNr.Text
        AnaGraficaStudio_Email = FlatEditEmail.Text
        AnaGraficaStudio_Skpe = FlatEditSkype.Text
        AnaGraficaStudio_Sito = FlatEditSito.Text
        AnaGraficaStudio_Note = FlatEditNote.Text

    End Sub

    Public Sub LoadRes()
        Res(1) = "8*Anagrafica*Company data*Datos de la Sociedad"
        Res(2) = "9*ANAGRAFICA STUDIO SOCIETA'*PERSONAL INFORMATION*Datos de la Sociedad"
        Res(3) = "10*Cognome Ragione Sociale*Surname/Comany Name*Apellido/Razón Social"
        Res(4) = "11*Nome*Name*Nombre"
        Res(5) = "12*Titolo*Title*Título"
        Res(6) = "13*PIVA*VAT*NIF"
        Res(7) = "14*Indirizzo*Address*Dirección"
        Res(8) = "15*Citta*City*Ciudad"
        Res(9) = "16*CAP*Post Code*Código postal"
        Res(10) = "17*PROV*Province*Prov"
        Res(11) = "18*Telefono*Telephone*Teléfono"
        Res(12) = "19*Cellulare*Mobile*Móbil"
        Res(13) = "20*FAX*FAX*FAX"
        Res(14) = "21*Albo*Register*Inscrpción"
        Res(15) = "22*Numero*Number*Numero"
        Res(16) = "23*Albo Certificatori*Special Register*Certificador"
        Res(17) = "24*Numero*Number*Numero"
        Res(18) = "25*Email*Email*Email"
        Res(19) = "26*Skype*Skype*Skype"
        Res(20) = "27*Sito*Web site*Sitio Web"
        Res(21) = "28*Note*Note*Notas"
        Res(22) = "29*Stampa*Print*Impresión"
        Res(23) = "30*Annulla*Cancel*Anular"

        Dim a
        Dim b
        Dim c As Control

        ' Only the form's direct child controls are visited. Only Labels and PushButtons whose Tag
        ' evaluates above zero are relabelled, and a Tag id missing from Res leaves the current
        ' text in place.
        For Each c In Me.Controls

            b = ValR(c.Tag)
            a = TypeName(c)

            If a = "Label" Or a = "PushButton" Then

                If b > 0 Then

                    c.Text = LrLoc(b, c.Text)

                End If

            End If

        Next c

    End Sub
    ''' <summary>
    ''' Scans Res from index 1 for the entry whose first field equals Id and returns the CodLanguage
    ''' column of it. If no entry matches, it returns a unchanged. For example, Id 11 with
    ''' CodLanguage 3 splits "11*Nome*Name*Nombre" and returns "Nombre".
    ''' </summary>
    Public Function LrLoc(ByRef Id As Object, ByRef a As String) As Object


        Dim ArrayAppoggio As Object
        Dim Count As Short


        ' The loop starts at 1 so that the unset Res(0) is never split.
        For Count = 1 To UBound(Res)

            ArrayAppoggio = Split(Res(Count), "*")

            If Id = CShort(ArrayAppoggio(0)) Then

                LrLoc = ArrayAppoggio(CodLanguage)

                Exit Function

            End If

        Next Count

        LrLoc = a


    End Function
    ''' <summary>
    ''' Builds one line per field for rows 0 to 19. Each line is indented by four spaces, followed
    ''' by the label, a tab, the current shared value and a newline. The array has room for 21 rows,
    ''' but only 20 are written.
    ''' </summary>
    Public Function DatiAnagraficiStampa() As String
        Dim str As String = ""
        Dim prstr(20) As String
        prstr(0) = "Path Logo" & vbTab & AnaGraficaStudio_Logo
        prstr(1) = "Cognome Ragione Sociale" & vbTab & AnaGraficaStudio_CognomeRagioneSociale
        prstr(2) = "Nome     " & vbTab & AnaGraficaStudio_Nome
        prstr(3) = "Titolo   " & vbTab & AnaGraficaStudio_Titolo
        prstr(4) = "PIVA     " & vbTab & AnaGraficaStudio_PIVA
        prstr(5) = "Indirizzo" & vbTab & AnaGraficaStudio_Indirizzo
        prstr(6) = "Citta    " & vbTab & AnaGraficaStudio_Citta
        prstr(7) = "CAP      " & vbTab & AnaGraficaStudio_CAP
        prstr(8) = "PROV     " & vbTab & AnaGraficaStudio_PROV
        prstr(9) = "TEL   " & vbTab & AnaGraficaStudio_TEL
        prstr(10) = "Cell " & vbTab & AnaGraficaStudio_CELL

        prstr(11) = "FAX  " & vbTab & AnaGraficaStudio_FAX
        prstr(12) = "Albo*Register" & vbTab & AnaGraficaStudio_Albo
        prstr(13) = "Albo Numero*Register Number            " & vbTab & AnaGraficaStudio_AlboNr
        prstr(14) = "Albo certificatori  " & vbTab & AnaGraficaStudio_AlboCert
        prstr(15) = "AlboCertificatori Nr" & vbTab & AnaGraficaStudio_AlboCertNr
        prstr(16) = "Email               " & vbTab & AnaGraficaStudio_Email
        prstr(17) = "Skype               " & vbTab & AnaGraficaStudio_Skpe
        prstr(18) = "Sito                " & vbTab & AnaGraficaStudio_Sito
        prstr(19) = "Note                " & vbTab & AnaGraficaStudio_Note

        Dim row As Short
        For row = 0 To 19 Step 1
            str += Space(4) + prstr(row) + vbNewLine
        Next row
        Return str
    End Function


    Private Sub ImageLogo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImageLogo.Click
        ' Any error moves on to the next statement. If the image fails to load, the path is still
        ' stored in the shared variables and in the Tag.
        On Error Resume Next

        Dim FileApri As String
        CommonDialog1Open.Filter = "image (*.bmp;*.jpg)|*.bmp;*.jpg"
        CommonDialog1Open.ShowDialog()
        FileApri = CommonDialog1Open.FileName


        ' If the selected file does not exist, the logo, the Tag and both shared variables stay
        ' unchanged.
        If FileExists(FileApri) Then
            ' The shared logo path is updated at once rather than in Salva, so it stays changed
            ' even if the form is then closed with Annulla.
            AnaGraficaStudio_Logo = CommonDialog1Open.FileName

            Dim fromfile = System.Drawing.Image.FromFile(AnaGraficaStudio_Logo)
            ImageLogo.Image = fromfile
            ImageLogo.Tag = CommonDialog1Open.FileName
            LogoFileName = AnaGraficaStudio_Logo
        End If

    End Sub

    ''' <summary>
    ''' Closes without calling Salva, so edited fields are discarded. A logo already picked in
    ''' ImageLogo_Click is kept, because that handler writes it to the shared variables directly.
    ''' </summary>
    Private Sub PushButtonAnnulla_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonAnnulla.Click

        Me.Close()

    End Sub

    Private Sub PushButtonOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonOk.Click

        Salva()

        Me.Close()

    End Sub


    Private Sub PushButtonStampa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonStampa.Click
        ' Saves first so the printout reflects the values currently shown in the fields.
        Salva()
        FlatEdit1.Text = ""
        FlatEdit1.Text = DatiAnagraficiStampa()
    End Sub

    ''' <summary>
    ''' This is a second handler for PushButtonOk.Click alongside PushButtonOK_Click. Both call
    ''' Salva.
    ''' </summary>
    Private Sub PushButtonOk_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButtonOk.Click
        Salva()
    End Sub
End Class
