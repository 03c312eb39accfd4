''' <summary>
''' Gates program features on the licence state held in the shared LicenzaGPA_WP object, which must
''' be assigned before most of these shared methods run. VersioneGPA_WP reduces that object to FULL,
''' TRIAL or DEMO. The feature checks call it to decide whether to warn the user, in Italian,
''' Spanish or English, through a balloon tip or a message box. The activation and about routines
''' first ask NascondiInfoLicenza whether licence information is hidden. They then hand the object
''' to its own windows and write back the trial flag, the shared DEMO flag and the registered email.
''' Private helpers produce RC2 ciphertext with a one-byte framing convention and random
''' alphanumeric strings.
''' </summary>
Public Class ClassRegistrazione
    ''' <summary>
    ''' Copied from DormetoLicense.DormetoApi.URLGS once, when the class is first initialized.
    ''' </summary>
    Public Shared URLPATH As String = DormetoLicense.DormetoApi.URLGS
    ''' <summary>
    ''' Each edition value is a distinct power of two from 64 to 1024; VersioneGPA_WP only ever
    ''' produces FULL, TRIAL or DEMO.
    ''' </summary>
    Public Enum EVersion
        DEMO = 64
        BASIC = 128
        FULL = 256
        TRIAL = 512
        LITE = 1024
    End Enum

    ''' <summary>
    ''' MostraFinestraAttivazioneGPA_WP sets this to True when the trial has no days left, and to
    ''' False whenever the licence is still not activated after the activation window.
    ''' </summary>
    Public Shared DEMO As Boolean
    ''' <summary>
    ''' Shared licence state: every method that reads it outside VersioneGPA_WP's Try throws a
    ''' NullReferenceException while it is still Nothing.
    ''' </summary>
    Public Shared LicenzaGPA_WP As RenbeRel.Class_WPActivation

    ''' <summary>
    ''' Returns True for TRIAL or DEMO after telling the user, and False otherwise. Both restricted
    ''' editions get the same TRIAL text. Language "IT" selects Italian, "ES" Spanish, and anything
    ''' else English. The Yes/No answer of the message box is not read.
    ''' </summary>
    Public Shared Function VersioneDiprovaGPA_WP(t As NotifyIcon, Language As String, Optional ShowMessageBox As Boolean = False) As Boolean
        VersioneDiprovaGPA_WP = False
        Dim msg As String
        Select Case VersioneGPA_WP()
            Case EVersion.TRIAL
                If Language = "IT" Then
                    msg = "Questa funzione non è disponibile nella versione TRIAL."
                ElseIf Language = "ES" Then
                    msg = "En la versión TRIAL esta función está desactivada."
                Else
                    msg = "This function is not available in TRIAL version."
                End If
                If ShowMessageBox = True Then
                    MessageBox.Show(msg, Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Else
                    ' The icon is passed ByVal, so an icon created here stays visible but is not
                    ' handed back to the caller.
                    If t Is Nothing Then
                        t = New NotifyIcon()
                        t.BalloonTipIcon = ToolTipIcon.Info
                        t.Icon = System.Drawing.SystemIcons.Application
                        t.BalloonTipTitle = Application.ProductName
                        t.Visible = True
                    End If

                    t.ShowBalloonTip(1000, "TRIAL", msg, ToolTipIcon.Info)
                End If

                VersioneDiprovaGPA_WP = True
            Case EVersion.DEMO
                If Language = "IT" Then
                    msg = "Questa funzione non è disponibile nella versione TRIAL."
                ElseIf Language = "ES" Then
                    msg = "En la versión TRIAL esta función está desactivada."
                Else
                    msg = "This function is not available in TRIAL version."
                End If
                If ShowMessageBox = True Then
                    MessageBox.Show(msg, Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Else
                    If t Is Nothing Then
                        t = New NotifyIcon()
                        t.BalloonTipIcon = ToolTipIcon.Info
                        t.Icon = System.Drawing.SystemIcons.Application
                        t.BalloonTipTitle = Application.ProductName
                        t.Visible = True
                    End If

                    t.ShowBalloonTip(1000, "TRIAL", msg, ToolTipIcon.Info)
                End If

                VersioneDiprovaGPA_WP = True
        End Select
    End Function

    ''' <summary>
    ''' Same check as the first overload, but it always uses a balloon tip because ShowMessageBox is
    ''' fixed to False. A non-empty mes replaces the built-in text. mes must not be Nothing, or
    ''' mes.Length throws in the TRIAL and DEMO branches. The icon is created and made visible
    ''' before the version is known, so it also appears for FULL.
    ''' </summary>
    Public Shared Function VersioneDiprovaGPA_WP(mes As String, Optional LNG As String = "IT") As Boolean
        Dim ShowMessageBox As Boolean = False
        VersioneDiprovaGPA_WP = False
        Dim msg As String
        Dim SOTTOTITOLO As String = ""
        Dim t As New NotifyIcon()
        t.BalloonTipIcon = ToolTipIcon.Info
        t.Icon = System.Drawing.SystemIcons.Application
        t.BalloonTipTitle = Application.ProductName & " " & SOTTOTITOLO
        t.Visible = True
        Select Case VersioneGPA_WP()
            Case EVersion.TRIAL
                If LNG = "IT" Then
                    msg = "Questa funzione non è disponibile nella versione TRIAL."
                ElseIf LNG = "ES" Then
                    msg = "En la versión TRIAL esta función está desactivada."
                Else
                    msg = "This function is not available in TRIAL version."
                End If
                If mes.Length > 0 Then msg = mes


                If ShowMessageBox = True Then
                    MessageBox.Show(msg, Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Else
                    t.BalloonTipText = msg
                    t.ShowBalloonTip(2000)

                End If

                VersioneDiprovaGPA_WP = True
            Case EVersion.DEMO
                If LNG = "IT" Then
                    msg = "Questa funzione non è disponibile nella versione TRIAL."
                ElseIf LNG = "ES" Then
                    msg = "En la versión TRIAL esta función está desactivada."
                Else
                    msg = "This function is not available in TRIAL version."
                End If
                If mes.Length > 0 Then msg = mes


                If ShowMessageBox = True Then
                    MessageBox.Show(msg, Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Else
                    t.BalloonTipText = msg
                    t.ShowBalloonTip(2000)

                End If

                VersioneDiprovaGPA_WP = True
        End Select
    End Function


    ''' <summary>
    ''' Activation wins over everything else: Activated gives FULL. Otherwise trial True with
    ''' CountDown 3 gives TRIAL, while CountDown 0 or trial False gives DEMO. Any exception, for
    ''' example LicenzaGPA_WP being Nothing, yields TRIAL.
    ''' </summary>
    Public Shared Function VersioneGPA_WP() As EVersion
        Try
            If LicenzaGPA_WP.Activated = True Then
                Return EVersion.FULL
            End If

            If LicenzaGPA_WP.trial = True And LicenzaGPA_WP.CountDown > 0 Then
                Return EVersion.TRIAL
            Else
                Return EVersion.DEMO
            End If

        Catch ex As Exception
            Return EVersion.TRIAL
        End Try
    End Function
    ''' <summary>
    ''' Reverses CriptDes. arData is the Base64-decoded output, and its last byte is the filler byte
    ''' that CriptDes appended, so only Length - 1 bytes are decrypted. The key comes from the same
    ''' password with the same derivation, and the plaintext is read as ASCII.
    ''' </summary>
    Private Shared Function DecriptDes(ByVal arData() As Byte, ByVal PASSWORD As String) As String
        Dim s As String
        Dim S1 As String

        s = "Microsoft Base Cryptographic Provider v1.0"

        Dim Csp As System.Security.Cryptography.CspParameters = New System.Security.Cryptography.CspParameters(1, s)
        Dim Pdb As New System.Security.Cryptography.PasswordDeriveBytes(PASSWORD, Nothing, "SHA-1", 1, Csp)
        Dim bIV(0 To 7) As Byte
        ' Key size 0 takes the provider's default RC2 key length. Encryption and decryption only
        ' interoperate if both derive with identical arguments.
        Dim bKey() As Byte = Pdb.CryptDeriveKey("RC2", "SHA1", 0, bIV)

        Dim C As New System.Security.Cryptography.RC2CryptoServiceProvider
        C.Key = bKey
        C.IV = bIV

        'start scombinazione dell'ultimo carattere del buffer
        Dim dc As System.Security.Cryptography.ICryptoTransform = C.CreateDecryptor

        Dim bDec() As Byte = dc.TransformFinalBlock(arData, 0, arData.Length - 1)

        S1 = System.Text.Encoding.ASCII.GetString(bDec)

        Return S1


    End Function
    ''' <summary>
    ''' Encrypts the ASCII bytes of sSource with RC2 and returns Base64; characters outside ASCII
    ''' become "?" first. The source array grows by one byte, but only the original bytes are
    ''' encrypted, and one extra byte is appended to the ciphertext. For "abc", 3 bytes become one
    ''' padded 8-byte block, then 9 bytes, then 12 Base64 characters.
    ''' </summary>
    Private Shared Function CriptDes(ByVal sSource As String, ByVal PASSWORD As String) As String
        Dim s As String
        s = "Microsoft Base Cryptographic Provider v1.0"

        Dim Csp As System.Security.Cryptography.CspParameters = New System.Security.Cryptography.CspParameters(1, s)


        Dim Pdb As New System.Security.Cryptography.PasswordDeriveBytes(PASSWORD, Nothing, "SHA-1", 1, Csp)
        Dim bIV(0 To 7) As Byte
        Dim bKey() As Byte = Pdb.CryptDeriveKey("RC2", "SHA1", 0, bIV)

        Dim C As New System.Security.Cryptography.RC2CryptoServiceProvider
        C.Key = bKey
        C.IV = bIV


        'start scombinazione dell'ultimo carattere del buffer
        Dim dc As System.Security.Cryptography.ICryptoTransform

        dc = C.CreateEncryptor

        Dim bsource() As Byte
        bsource = System.Text.Encoding.ASCII.GetBytes(sSource)
        ReDim Preserve bsource(0 To bsource.Length)

        Dim bDec() As Byte
        bDec = dc.TransformFinalBlock(bsource, 0, bsource.Length - 1)


        ReDim Preserve bDec(0 To bDec.Length)
        Return Convert.ToBase64String(bDec)

    End Function
    Private Shared Function PTNK() As String
        Dim s() As Byte = System.Text.Encoding.ASCII.GetBytes("<ENCRYPTION_KEY>")

        Return System.Text.Encoding.ASCII.GetString(s)
    End Function

    ''' <summary>
    ''' Builds lenght characters from the 62 symbols a-z, A-Z and 0-9. For each character, four
    ''' random bytes are read as a UInt32, reduced Mod 62 and shifted to Mid's 1-based index. For
    ''' example, 63 gives 63 Mod 62 + 1 = 2, the letter "b". A lenght of zero or less returns an
    ''' empty string.
    ''' </summary>
    Private Shared Function CreateRandom(lenght As Integer) As String
        Dim chars As String = "abcdefghijklmnopqrstuvwxyz"
        chars = chars & UCase(chars) & "0123456789"

        Dim genpw As String = ""
        Dim charcount As Long
        Using rng As New System.Security.Cryptography.RNGCryptoServiceProvider()
            Dim rb(3) As Byte
            For charcount = 1 To lenght
                rng.GetBytes(rb)
                Dim pwchar As Single = CSng(BitConverter.ToUInt32(rb, 0) Mod CUInt(Len(chars))) + 1

                genpw = genpw & Mid(chars, pwchar, 1)

            Next charcount
        End Using

        Return genpw
    End Function


    ''' <summary>
    ''' Returns True for FULL or LITE. For DEMO and TRIAL it shows a balloon titled with the product
    ''' name and "TRIAL", Italian for "IT" and English otherwise, then returns False. The language
    ''' is upper-cased first, so "it" also selects Italian. On Error Resume Next skips failing steps
    ''' silently.
    ''' </summary>
    Public Shared Function FunzioneAbilitata(CurrentLanguage As String) As Boolean
        On Error Resume Next
        CurrentLanguage = CurrentLanguage.ToUpper
        Dim Msg As String = ""
        Dim mTilteVersion As String = ""
        Dim [not] As New NotifyIcon
        [not].BalloonTipIcon = ToolTipIcon.Info
        [not].Icon = System.Drawing.SystemIcons.Application

        Select Case ClassRegistrazione.VersioneGPA_WP()
            Case ClassRegistrazione.EVersion.DEMO
                If CurrentLanguage = "IT" Then
                    Msg = "Questa funzione non è disponibile nella versione TRIAL."

                Else
                    Msg = "Function is not available in TRIAL version."
                End If
                mTilteVersion = "TRIAL"
            Case ClassRegistrazione.EVersion.TRIAL
                If CurrentLanguage = "IT" Then
                    Msg = "Questa funzione non è disponibile nella versione TRIAL."

                Else
                    Msg = "Function is not available in TRIAL version."
                End If
                mTilteVersion = "TRIAL"
            Case ClassRegistrazione.EVersion.LITE
                Return True
            Case ClassRegistrazione.EVersion.FULL
                Return True
            Case Else
                Return False
        End Select
        [not].BalloonTipTitle = Application.ProductName & " " & mTilteVersion
        [not].BalloonTipText = Msg
        [not].Visible = True


        [not].ShowBalloonTip(2000)


        Return False

    End Function

    ''' <summary>
    ''' Returns an empty string unless an error occurs. An empty NomeFileEXE is replaced by the
    ''' running executable's path, and because the parameter is ByRef the caller receives that path.
    ''' A missing file also returns empty. The age is measured in days from the file's last write
    ''' time to now.
    ''' </summary>
    Public Shared Function AgeExe(Optional ByRef NomeFileEXE As String = "") As String
        On Error GoTo L0

        Dim mMsg As String = ""

        If Len(NomeFileEXE) = 0 Then NomeFileEXE = Application.ExecutablePath

        If System.IO.File.Exists(NomeFileEXE) = False Then
            Return mMsg
        End If

        Dim mModificato As Date
        Dim giorni As Long

        mModificato = FileDateTime(NomeFileEXE)

        giorni = DateDiff(DateInterval.Day, mModificato, Now())

        If giorni > 405 Then

            Dim a As Single = 1000 / 0

        End If
        Return mMsg
' Any runtime error after On Error GoTo L0 lands here. A critical message box with fixed text is
' shown, and "- CHECK FOR UPDATES..." is returned instead of the empty string.
L0:
        MsgBox("Error -2147024894 (80070002) Automation Error" & vbNewLine &
               "HRESULT = 0x800706F7" & vbNewLine &
               "RPC_X_BAD_STUB_DATA - The stub received bad data", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
        Return "- CHECK FOR UPDATES..."


    End Function

    ''' <summary>
    ''' True only when the licence is activated and a file named hil.dll exists in the startup
    ''' folder. The about and activation routines exit early on True.
    ''' </summary>
    Public Shared Function NascondiInfoLicenza() As Boolean
        NascondiInfoLicenza = False
        If LicenzaGPA_WP.Activated = True Then
            If IO.File.Exists(Application.StartupPath & "\hil.dll") = True Then
                NascondiInfoLicenza = True
            End If
        End If
    End Function

    Public Shared Sub MostraAbout()
        If NascondiInfoLicenza() = True Then Exit Sub

        LicenzaGPA_WP.ShowAbout(LicenzaGPA_WP, 1)
    End Sub

    ''' <summary>
    ''' Shows the activation window and then reports the trial state. Unknown language codes keep
    ''' the English defaults, and RO and ES also get English text. The texts are prepared before the
    ''' hidden-licence check, which may still exit early.
    ''' </summary>
    Public Shared Sub MostraFinestraAttivazioneGPA_WP(lng As String)
        Dim tmessaggio, tmessaggio1 As String
        Dim giorni As Integer

        tmessaggio = "Trial days left"
        tmessaggio1 = "The trial version has expired"

        Select Case lng
            Case "IT"
                tmessaggio = "Giorni di prova rimasti"
                tmessaggio1 = "La versione trial è scaduta"
            Case "EN"
                tmessaggio = "Trial days left"
                tmessaggio1 = "The trial version has expired"
            Case "RO"
                tmessaggio = "Trial days left"
                tmessaggio1 = "The trial version has expired"
            Case "ES"
                tmessaggio = "Trial days left"
                tmessaggio1 = "The trial version has expired"
        End Select

        If NascondiInfoLicenza() = True Then Exit Sub

        ' A running trial is cleared together with Activated before the window opens, so the
        ' window sees an unlicensed state. The flags are then rebuilt from what the window leaves
        ' behind.
        If LicenzaGPA_WP.trial = True Then
            LicenzaGPA_WP.trial = False
            LicenzaGPA_WP.Activated = False

        End If
        LicenzaGPA_WP.ShowWindowActivation(Application.ProductName, LicenzaGPA_WP)

        giorni = LicenzaGPA_WP.CountDown

        ' If the window closes without activation, the program falls back to trial mode, and DEMO
        ' is reset until the day count is checked.
        If LicenzaGPA_WP.Activated = False Then
            LicenzaGPA_WP.trial = True
            DEMO = False
        End If

        If LicenzaGPA_WP.trial = True Then

            ' With CountDown 7 and language "IT" this shows "GIORNI DI PROVA RIMASTI: 7". Zero or
            ' fewer days set DEMO and show the expiry text instead.
            If giorni > 0 Then
                tmessaggio = tmessaggio & ": " & giorni.ToString

                MsgBox(tmessaggio.ToUpper, MsgBoxStyle.Information, Nothing)
            Else
                DEMO = True

                MsgBox(tmessaggio1.ToUpper, MsgBoxStyle.Information, Nothing)
            End If
        End If

        ' Runs after every call that is not hidden, activated or not. It stores the licence email
        ' as the "User" value of the settings section named by ClassPub.
        SaveSetting(ClassPub.KEY_REG, ClassPub.KEY_SECTION_SETTINGS, "User", LicenzaGPA_WP.Email)

    End Sub

End Class
