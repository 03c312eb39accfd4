''' <summary>
''' Shows a localized dialog that asks the user for a suggestion, sends it by e-mail through
''' ClassPub.SenEmail, and remembers in the registry whether the dialog should appear again. The
''' caller sets Language before the form loads; Load fills MatLan through CaricaTesti and copies its
''' entries onto the controls. The shared MostaFinestra reads the same "TIP" registry value, so a
''' caller can decide whether to open the form at all. The inviato flag links the send and OK
''' handlers, because OK will not close while typed text is still unsent.
''' </summary>
Public Class FormSuggerimento

    ''' <summary>
    ''' Holds the interface strings by index and is filled by CaricaTesti; indices 1 to 9 are used,
    ''' with 8 as the window title and header and 9 as the Cancel caption.
    ''' </summary>
    Private MatLan(11) As String
    Private _language As String = "IT"
    ''' <summary>
    ''' Becomes True only after SenEmail reports success, and is read by the OK handler to decide
    ''' whether closing is allowed.
    ''' </summary>
    Private inviato As Boolean = False

    ''' <summary>
    ''' The stored "TIP" value is the "don't show" checkbox state, so it is inverted here; a missing
    ''' key defaults to "False", so on first run this returns True.
    ''' </summary>
    Public Shared Function MostaFinestra() As Boolean
        Return Not CBool(GetSetting(ClassPub.KEY_REG, ClassPub.KEY_SECTION_SETTINGS, "TIP", CStr(False)))
    End Function

    Public Property Language() As String
        Get
            Language = _language
        End Get

        Set(ByVal Value As String)
            _language = Value
        End Set
    End Property

    Public Sub CaricaTesti(ByVal language As String)
        ' A blank or whitespace-only language becomes Italian.
        If Len(Trim(language)) <= 0 Then
            language = "IT"
        End If
        ' Matching is exact and case-sensitive, so "it" or any unlisted code falls through to the
        ' English texts in Case Else.
        Select Case language
            Case "IT" 'Italiano
                MatLan(1) = "Gentile utente possiamo rendere questo prodotto migliore con il tuo contributo. Invia i tuoi suggerimenti, provvederemo nel più breve tempo possibile alla loro integrazione."
                MatLan(2) = "Inserisci qui il tuo suggerimento:"
                MatLan(3) = "Non mostrare questo messaggio in futuro."
                MatLan(4) = "Invia"
                MatLan(5) = "Grazie della collaborazione."
                MatLan(6) = "Messaggio non inviato."
                MatLan(7) = "Upload file"
                MatLan(8) = "Invio suggerimento"
                MatLan(9) = "Annulla"
            Case "EN" 'Inglese
                MatLan(1) = "Dear user, we always want to improve this product and you, our customer, have a very important contribution in this process. Please send us your suggestions for improvements and we will integrate them in the shortest possible time."
                MatLan(2) = "Insert here your suggestion:"
                MatLan(3) = "Don't show this message in the future"
                MatLan(4) = "Send"
                MatLan(5) = "Thank you for your collaboration!"
                MatLan(6) = "Message not sent"
                MatLan(7) = "Upload file"
                MatLan(8) = "Send suggestions"
                MatLan(9) = "Cancel"
            Case "ES" 'Spagnolo
                MatLan(1) = "Estimado usuario, con su participación podremos mejorar este producto. Envíenos sus sugerencias y trataremos de aplicarlas en el menor tiempo posible."
                MatLan(2) = "Escriba aquí sus sugerencias:"
                MatLan(3) = "No volver a mostrar este mensaje."
                MatLan(4) = "Enviar"
                MatLan(5) = "Gracias por su cooperación."
                MatLan(6) = "El mensaje no ha sido enviado."
                MatLan(7) = "Upload file"
                MatLan(8) = "Enviar sugerencias"
                MatLan(9) = "Deshacer"
            Case "RO" 'Romania
                MatLan(1) = "Stimate utilizator, dorim mereu sa imbunatatim acest produs, iar ajutorul tau are un rol foarte important in acest proces. Trimite-ne sugestiile tale si le vom implementa in cel mai scurt timp posibil. "
                MatLan(2) = "Insereaza aici sugestia:"
                MatLan(3) = "Nu afisa acest mesaj pe viitor"
                MatLan(4) = "Trimite"
                MatLan(5) = "Multumim pentru colaborare!"
                MatLan(6) = "Mesaj netrimis"
                MatLan(7) = "Upload file"
                MatLan(8) = "Trimite sugestii"
                MatLan(9) = "Anuleaza"
            ' Brazilian and Portuguese share one set of texts.
            Case "BR", "PT" 'Brasiliano e Portoghese
                MatLan(1) = "Prezado usuário, com suas sugestões podemos sempre melhorar nosso produto. Nos envie suas sugestões e vamos procurar aplica-las no menor tempo possível."
                MatLan(2) = "Escreva aqui suas sugestões:"
                MatLan(3) = "Não mostrar novamente esta mensagem."
                MatLan(4) = "Enviar"
                MatLan(5) = "Obrigado por sua cooperação."
                MatLan(6) = "Mensagem não enviada."
                MatLan(7) = "Upload file"
                MatLan(8) = "Enviar Sugestões"
                MatLan(9) = "Cancelar"
            Case "FR"
                MatLan(1) = "Cher utilisateur, nous voulons toujours améliorer ce produit et vous avez une contribution très importante dans ce processus. S'il vous plaît envoyez-nous vos suggestions d'améliorations et nous les intégrer dans les plus brefs délais."
                MatLan(2) = "Insérez ici votre suggestion:"
                MatLan(3) = "Ne plus afficher ce message dans l'avenir."
                MatLan(4) = "Envoyer"
                MatLan(5) = "Nous vous remercions de votre collaboration!"
                MatLan(6) = "Le message n'est pas envoyé."
                MatLan(7) = "Upload file"
                MatLan(8) = "Envoi suggestion"
                MatLan(9) = "Annuler"
            ' Fallback texts identical to the EN case.
            Case Else
                MatLan(1) = "Dear user, we always want to improve this product and you, our customer, have a very important contribution in this process. Please send us your suggestions for improvements and we will integrate them in the shortest possible time."
                MatLan(2) = "Insert here your suggestion:"
                MatLan(3) = "Don't show this message in the future"
                MatLan(4) = "Send"
                MatLan(5) = "Thank you for your collaboration!"
                MatLan(6) = "Message not sent"
                MatLan(7) = "Upload file"
                MatLan(8) = "Send suggestions"
                MatLan(9) = "Cancel"
        End Select
    End Sub

    Private Sub FormSuggerimento_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Reads _language at load time, so the Language property must be set before the form is
        ' shown; a later change has no effect on the labels.
        CaricaTesti(_language)
        Text = MatLan(8)
        LabelInvio.Text = MatLan(8)
        LabelMessaggio.Text = MatLan(1)
        LabelInserisciQui.Text = MatLan(2)
        CheckBoxNonMostrare.Text = MatLan(3)
        C1ButtonInvia.Text = MatLan(4)
        C1ButtonAnnulla.Text = MatLan(9)

        ' Builds the mail subject from the product name, version and ClassPub.PRODUCTID.
        TextBoxOggetto.Text = Application.ProductName & " " & Application.ProductVersion & " Code:" & ClassPub.PRODUCTID.ToString
        ' A missing "TIP" key yields "False" and leaves the box unchecked; the stored string is
        ' converted to Boolean implicitly.
        Dim MostraFinestra As Boolean = GetSetting(ClassPub.KEY_REG, ClassPub.KEY_SECTION_SETTINGS, "TIP", CStr(False))
        CheckBoxNonMostrare.Checked = MostraFinestra
    End Sub

    Private Sub C1Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles C1ButtonOK.Click
        ' If text was typed but never sent, message 6 is shown and the form stays open without
        ' saving the setting; empty text or a completed send lets OK proceed.
        If inviato = False And Len(TextBoxTesto.Text) > 0 Then
            MsgBox(MatLan(6), MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Saves the checkbox state that MostaFinestra later reads and inverts.
        SaveSetting(ClassPub.KEY_REG, ClassPub.KEY_SECTION_SETTINGS, "TIP", CheckBoxNonMostrare.Checked)
        Me.Close()
    End Sub


    Private Sub TextBoxTesto_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxTesto.TextChanged
        ' The send button is enabled only above five characters; for example, five characters keep
        ' it disabled and six enable it.
        If TextBoxTesto.Text.Length > 5 Then
            C1ButtonInvia.Enabled = True
        Else
            C1ButtonInvia.Enabled = False
        End If

    End Sub

    Private Sub C1ButtonInvia_Click(ByVal sender As Object, ByVal e As EventArgs) Handles C1ButtonInvia.Click
        ' Uses the same address as sender and recipient, TextBoxOggetto as subject and the typed
        ' text as body. When the call returns False, no message appears and inviato stays False,
        ' so OK keeps blocking while text is present.
        If (ClassPub.SenEmail("tips@suggestions.example", "tips@suggestions.example", TextBoxOggetto.Text, TextBoxTesto.Text, "")) Then

            inviato = True
            MessageBox.Show(MatLan(5), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub C1ButtonAnnulla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles C1ButtonAnnulla.Click
        ' Closes without writing the "TIP" setting, so the checkbox state is kept only when the
        ' form is closed with OK.
        Me.Close()
    End Sub

End Class
