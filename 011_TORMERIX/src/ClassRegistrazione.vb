''' <summary>
''' Wraps a shared activation object, LicenzaGPA_WP, to decide whether the product runs as FULL,
''' TRIAL or DEMO, and to tell the user which. VersioneGPA_WP works out the state from the object's
''' Activated, trial and CountDown properties. Both VersioneDiprovaGPA_WP overloads use that result
''' to show a trial or demo notice. MostraFinestraAttivazioneGPA_WP opens the activation window,
''' then updates the trial flag and the shared DEMO flag from what the window left behind.
''' NascondiInfoLicenza lets activated installs skip the about and activation windows.
''' </summary>
Public Class ClassRegistrazione
    ''' <summary>
    ''' Read once, when the class's shared fields are initialized.
    ''' </summary>
    Public Shared URLPATH As String = DormetoLicense.DormetoApi.URLGS
    ''' <summary>
    ''' Shared activation state that every public method here reads or writes. Nothing in this class
    ''' creates it, so callers assign it before use.
    ''' </summary>
    Public Shared LicenzaGPA_WP As RenbeRel.Class_WPActivation
    ''' <summary>
    ''' Set True by MostraFinestraAttivazioneGPA_WP when a trial has no days left, and reset to
    ''' False when it starts a trial. It is not read within this class.
    ''' </summary>
    Public Shared DEMO As Boolean
    ''' <summary>
    ''' Values are distinct powers of two. VersioneGPA_WP only ever returns FULL, TRIAL or DEMO.
    ''' </summary>
    Public Enum EVersion As Integer
        DEMO = 64
        BASIC = 128
        FULL = 256
        TRIAL = 512
        LITE = 1024
    End Enum

    Private Shared Function Decrypt(ByVal cipherText As Byte(), ByVal Password As String) As String
        Dim DES As System.Security.Cryptography.RC2CryptoServiceProvider ' DES
        Dim CSPParam As System.Security.Cryptography.CspParameters
        Dim hash As System.Security.Cryptography.PasswordDeriveBytes
        Dim PasswordKeyBytes As Byte()
        Dim ProviderName As String = "AUC_SBBDCM92R19M334V"

        ' Provider type 1 with a named key container. This derivation must match EnCrypt exactly,
        ' or text encrypted there cannot be decrypted here.
        CSPParam = New System.Security.Cryptography.CspParameters(1, ProviderName)
        hash = New System.Security.Cryptography.PasswordDeriveBytes(Password, Nothing, "SHA1", 1, CSPParam)

        ' IV used for No Cpher Block 
        Dim iv As Byte() = New Byte(7) {}
        ' A key size of 0 lets the provider pick its default RC2 key length, derived from a SHA1
        ' hash of the password.
        PasswordKeyBytes = hash.CryptDeriveKey("RC2", "SHA1", 0, iv)

        DES = New System.Security.Cryptography.RC2CryptoServiceProvider
        DES.Key = PasswordKeyBytes
        DES.IV = iv

        ' Create a DESDecryptor from the DES instance
        Dim desdencrypt As System.Security.Cryptography.ICryptoTransform
        desdencrypt = DES.CreateDecryptor()

        ' Leaves out the last input byte, matching the extra byte EnCrypt appends to its
        ' ciphertext, so the input should be EnCrypt's output after Base64 decoding.
        Dim buffer As Byte() = desdencrypt.TransformFinalBlock(cipherText, 0, cipherText.Length - 1)
        Return System.Text.Encoding.ASCII.GetString(buffer)
    End Function
    Private Shared Function EnCrypt(ByVal PlainText As String, ByVal Password As String) As String
        Dim DES As System.Security.Cryptography.RC2CryptoServiceProvider ' DES
        Dim CSPParam As System.Security.Cryptography.CspParameters
        Dim hash As System.Security.Cryptography.PasswordDeriveBytes
        Dim PasswordKeyBytes As Byte()
        Dim ProviderName As String = "AUC_SBBDCM92R19M334V"

        CSPParam = New System.Security.Cryptography.CspParameters(1, ProviderName)
        hash = New System.Security.Cryptography.PasswordDeriveBytes(Password, Nothing, "SHA1", 1, CSPParam)

        ' IV used for No Cpher Block 
        Dim iv As Byte() = New Byte(7) {}
        PasswordKeyBytes = hash.CryptDeriveKey("RC2", "SHA1", 0, iv)

        DES = New System.Security.Cryptography.RC2CryptoServiceProvider
        DES.Key = PasswordKeyBytes
        DES.IV = iv

        ' Create a DESEncryptor from the DES instance
        Dim desdencrypt As System.Security.Cryptography.ICryptoTransform
        desdencrypt = DES.CreateEncryptor()

        ' Create byte arrays to hold original and encrypted data.
        Dim fromEncrypt As Byte()
        Dim toEncrypt As Byte()

        ' Convert the original string to a byte array.
        toEncrypt = System.Text.Encoding.ASCII.GetBytes(PlainText)

        ' Grows the array by one byte, but the transform below reads Length - 1 bytes, so only the
        ' original text is encrypted.
        ReDim Preserve toEncrypt(toEncrypt.Length)

        fromEncrypt = desdencrypt.TransformFinalBlock(toEncrypt, 0, toEncrypt.Length - 1)
        ' Appends one extra byte after the ciphertext, which Decrypt drops by reading Length - 1
        ' bytes.
        ReDim Preserve fromEncrypt(fromEncrypt.Length)

        ' Convert the byte array to a string.
        Dim returnstring As String
        returnstring = Convert.ToBase64String(fromEncrypt)

        ' And return it.
        Return returnstring
    End Function
    Private Shared Function generaKey() As String
        Dim key As String
        Dim q() As Byte : Dim x As Integer
        ReDim q(29)
        x = 0
        q(x) = 0
        q(x + 1) = 0
        q(x + 2) = 0
        q(x + 3) = 0
        q(x + 4) = 0
        q(x + 5) = 0
        q(x + 6) = 0
        q(x + 7) = 0
        q(x + 8) = 0
        q(x + 9) = 0
        q(x + 10) = 0
        q(x + 11) = 0
        q(x + 12) = 0
        q(x + 13) = 0
        q(x + 14) = 0
        q(x + 15) = 0
        q(x + 16) = 0
        q(x + 17) = 0
        q(x + 18) = 0
        q(x + 19) = 0
        q(x + 20) = 0
        q(x + 21) = 0
        q(x + 22) = 0
        q(x + 23) = 0
        q(x + 24) = 0
        q(x + 25) = 0
        q(x + 26) = 0
        q(x + 27) = 0
        q(x + 28) = 0
        q(x + 29) = 0
        key = System.Text.Encoding.ASCII.GetString(q)
        Return key
    End Function
    ''' <summary>
    ''' Draws one character per loop from an alphabet made of lowercase letters and digits, an
    ''' upper-cased copy of them (so the digits appear twice) and a looked-up resource string. A
    ''' length of zero or less returns an empty string.
    ''' </summary>
    Private Shared Function generaPasswordrandom(ByVal length As Integer) As String
        Dim rng As System.Security.Cryptography.RandomNumberGenerator = System.Security.Cryptography.RandomNumberGenerator.Create()
        Dim rndBytes As Byte() = New Byte(3) {}
        Dim letters As String = "abcdefghijklmnopqrstuvwxyz0123456789"
        letters = letters & UCase(letters) & ResourceStrings.LookupString(21333)
        Dim psw As String = "" : Dim randomN As Single
        Dim maxborder As Long = length : Dim j As Long = 1
        While j <= maxborder
            rng.GetBytes(rndBytes)
            ' Four random bytes are read as an unsigned integer, reduced modulo the alphabet
            ' length and shifted to Mid's 1-based index. For example, a remainder of 0 gives
            ' position 1, which is 'a'.
            randomN = CSng(BitConverter.ToUInt32(rndBytes, 0) Mod CUInt(Len(letters))) + 1
            psw = psw & Mid(letters, randomN, 1)
            j += 1
        End While
        Return psw
    End Function
    ''' <summary>
    ''' Returns True only when the license is activated and a NoAbout.txt file sits in the
    ''' application's startup folder.
    ''' </summary>
    Public Shared Function NascondiInfoLicenza() As Boolean
        Dim connesso As Boolean = False
        'verifica se gia stato registrato
        Dim B As Boolean = LicenzaGPA_WP.Activated
        If B Then
            If System.IO.File.Exists(Application.StartupPath & "\NoAbout.txt") Then connesso = True
        End If
        Return connesso
    End Function
    Public Shared Sub MostraAbout()
        If NascondiInfoLicenza() Then Exit Sub
        LicenzaGPA_WP.ShowAbout(LicenzaGPA_WP, 1)
    End Sub
    ''' <summary>
    ''' lng picks the message language: 'IT' gives Italian texts, while 'EN', 'PO', the looked-up
    ''' code and any other value keep the English defaults.
    ''' </summary>
    Public Shared Sub MostraFinestraAttivazioneGPA_WP(ByVal lng As String)
        Dim msg As String = "The product is version for testing"
        Dim msg2 As String = "The product is in DEMO commercial version"
        Dim CountDown As Integer : Dim L As String = lng
        Dim registrare As Boolean
        Select Case L
            Case "IT"
                msg = "Il prodotto è in modalità demo " & "Solo per il Tecnico"
                msg2 = "Il prodotto è in versione commerciale DEMO"
            Case "EN"
                msg = "The product is version for testing"
                msg2 = "The product is in DEMO commercial version"
            Case "PO"
                msg = "The product is version for testing"
                msg2 = "The product is in DEMO commercial version"
            Case ResourceStrings.LookupString(19913)
                msg = "The product is version for testing"
                msg2 = "The product is in DEMO commercial version"
        End Select
        ' When license windows are hidden, nothing below runs, including the e-mail save.
        If NascondiInfoLicenza() = True Then Exit Sub
        ' A leftover trial clears both flags before the window opens, so the checks after it
        ' reflect only what the window set.
        If LicenzaGPA_WP.trial = True Then
            LicenzaGPA_WP.trial = False
            LicenzaGPA_WP.Activated = False
        End If
        LicenzaGPA_WP.ShowWindowActivation(Application.ProductName, LicenzaGPA_WP)
        CountDown = LicenzaGPA_WP.CountDown ' giorni di prova rimanenti
        ' Still unactivated after the window means trial mode: trial is forced True and DEMO is
        ' cleared, then DEMO may be set again below.
        registrare = Not LicenzaGPA_WP.Activated
        If registrare Then
            LicenzaGPA_WP.trial = True
            DEMO = False
        End If
        If LicenzaGPA_WP.trial = True Then
            ' Example: CountDown 12 shows the first message with '  12' appended, uppercased.
            ' CountDown 0 or less sets DEMO and shows the second message instead.
            If CountDown > 0 Then
                msg = msg & "  " & CountDown.ToString
                MsgBox(msg.ToUpper(), MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
            Else
                DEMO = True
                MsgBox(msg2.ToUpper(), MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
            End If
        End If
        ' Stores the license e-mail in the registry under the update key and settings section,
        ' whether or not activation succeeded.
        SaveSetting(ClassPub.Aggiornamenti.KeyReg, ClassPub.Aggiornamenti.KeySectionSettings, "Email", LicenzaGPA_WP.Email)
    End Sub
    ''' <summary>
    ''' Returns True for TRIAL or DEMO after notifying the user, and False for FULL with no notice.
    ''' Both cases build the same text from resource strings chosen by Language.
    ''' </summary>
    Public Shared Function VersioneDiprovaGPA_WP(ByVal trayIcon As NotifyIcon, ByVal Language As String, Optional ByVal ShowMessageBox As Boolean = False) As Boolean
        Dim ss As Boolean = False
        Dim S As String
        Select Case VersioneGPA_WP()
            Case EVersion.TRIAL
                If Language = ResourceStrings.LookupString(20637) Then
                    S = ResourceStrings.LookupString(20626)
                ElseIf Language = ResourceStrings.LookupString(20697) Then
                    S = ResourceStrings.LookupString(20702)
                Else
                    S = ResourceStrings.LookupString(20480)
                End If
                If ShowMessageBox Then
                    ' The Yes/No answer is not read, so the dialog only informs.
                    MessageBox.Show(S, Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Else
                    ' A missing icon is replaced by a new visible one. Because trayIcon is passed
                    ' ByVal, the caller's variable stays Nothing.
                    If trayIcon Is Nothing Then
                        trayIcon = New NotifyIcon
                        With trayIcon
                            .BalloonTipIcon = ToolTipIcon.Info
                            .Icon = SystemIcons.Application
                            .BalloonTipTitle = Application.ProductName
                            .Visible = True
                        End With
                    End If
                    ' The timeout is 1000 ms, and the title passed here is shown in the balloon.
                    trayIcon.ShowBalloonTip(1000, ResourceStrings.LookupString(20599), S, ToolTipIcon.Info)
                End If
                ss = True
            Case EVersion.DEMO
                If Language = ResourceStrings.LookupString(20637) Then
                    S = ResourceStrings.LookupString(20626)
                ElseIf Language = ResourceStrings.LookupString(20697) Then
                    S = ResourceStrings.LookupString(20702)
                Else
                    S = ResourceStrings.LookupString(20480)
                End If
                If ShowMessageBox Then
                    MessageBox.Show(S, Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Else
                    If trayIcon Is Nothing Then
                        trayIcon = New NotifyIcon
                        With trayIcon
                            .BalloonTipIcon = ToolTipIcon.Info
                            .Icon = SystemIcons.Application
                            .BalloonTipTitle = Application.ProductName
                            .Visible = True
                        End With
                    End If
                    trayIcon.ShowBalloonTip(1000, ResourceStrings.LookupString(20599), S, ToolTipIcon.Info)
                End If
                ss = True
        End Select
        Return ss
    End Function
    ''' <summary>
    ''' A non-empty mes replaces the built-in language text, and mes must not be Nothing because its
    ''' Length is read. Returns True for TRIAL or DEMO, and False for FULL.
    ''' </summary>
    Public Shared Function VersioneDiprovaGPA_WP(ByVal mes As String, Optional ByVal LNG As String = "IT") As Boolean
        Dim ss As Boolean
        Dim S As String
        Dim VER As Boolean
        VER = False
        ss = False
        S = ""
        ' S is still empty here, so the title is the product name followed by a line break.
        Dim Notifica As New NotifyIcon
        With Notifica
            .BalloonTipIcon = ToolTipIcon.Info
            .Icon = SystemIcons.Application
            .BalloonTipTitle = Application.ProductName + vbCrLf + S
            .Visible = True
        End With
        Select Case VersioneGPA_WP()
            Case EVersion.TRIAL
                ' 'IT' and 'PO' pick the Italian and Portuguese prefixes; anything else gets
                ' English.
                If LNG = "IT" Then
                    S = "La versione in prova scade in "
                ElseIf LNG = "PO" Then
                    S = "A versão de teste expires em "
                Else
                    S = "This will expires in "
                End If
                If mes.Length > 0 Then S = mes
                ' VER never changes from False, so this overload always shows a balloon for 2000
                ' ms.
                If VER = True Then
                    MessageBox.Show(S, Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Else
                    Notifica.BalloonTipText = S
                    Notifica.ShowBalloonTip(2000)
                End If
                ss = True
            Case EVersion.DEMO
                If LNG = "IT" Then
                    S = "La versione in prova scade in "
                ElseIf LNG = "PO" Then
                    S = "A versão de teste expires em "
                Else
                    S = "This will expires in "
                End If
                If mes.Length > 0 Then S = mes
                If VER = True Then
                    MessageBox.Show(S, Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Else
                    Notifica.BalloonTipText = S
                    Notifica.ShowBalloonTip(2000)
                End If
                ss = True
        End Select
        Return ss
    End Function
    ''' <summary>
    ''' Order matters: Activated wins over trial, so an activated copy is FULL even if trial is set.
    ''' Example: trial True with CountDown 5 gives TRIAL, and trial True with CountDown 0 gives
    ''' DEMO.
    ''' </summary>
    Public Shared Function VersioneGPA_WP() As EVersion
        Dim B As Boolean
        Dim VRS As EVersion
        Try
            B = LicenzaGPA_WP.Activated
            If B = True Then ' se ti valida su internet 
                VRS = EVersion.FULL
            ElseIf LicenzaGPA_WP.trial = True And LicenzaGPA_WP.CountDown > 0 Then
                VRS = EVersion.TRIAL
            Else
                VRS = EVersion.DEMO
            End If
        Catch ex As Exception
            VRS = EVersion.TRIAL
        End Try
        Return VRS
    End Function

End Class
