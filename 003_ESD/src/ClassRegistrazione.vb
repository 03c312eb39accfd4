' Decides which licence level the program runs at and tells the user about it. VersioneGPA_WP asks
' the shared LicenzaGPA_WP activation object for its state and maps that state to an EVersion. The
' two VersioneDiprovaGPA_WP overloads, NascondiInfoLicenza, MostraAbout and the activation-window
' routine all work through that same object, so LicenzaGPA_WP must be assigned before any of them
' is called. The activation routine also updates the shared DEMO flag and stores the licence
' e-mail in the user settings. Private helpers derive an RC2 key from a passphrase to encrypt or
' decrypt text, and build random strings.
Imports System.IO
Imports System.Security.Cryptography
Imports RenbeRel
Imports FossWeb
Imports DormetoLicense
Public Class ClassRegistrazione
    ''' <summary>
    ''' Read once when the class is first initialized, so a later reassignment of DormetoApi.URLGS
    ''' does not change this copy.
    ''' </summary>
    Public Shared URLPATH As String = DormetoApi.URLGS
    ''' <summary>
    ''' The values are distinct powers of two from 64 to 1024. VersioneGPA_WP only ever returns
    ''' FULL, TRIAL or DEMO, so nothing here produces BASIC or LITE.
    ''' </summary>
    Public Enum EVersion As System.Int32
        DEMO = 64 '&H40
        BASIC = 128 '&H80
        FULL = &H100
        TRIAL = 512 '&H200
        LITE = 1024
    End Enum
    ''' <summary>
    ''' Set by MostraFinestraAttivazioneGPA_WP: False once a recheck returns 0, and True when a
    ''' trial has no days left.
    ''' </summary>
    Public Shared DEMO As Boolean
    ''' <summary>
    ''' Shared activation state that every licence method here reads through; it has no initializer,
    ''' so it must be assigned before the first call.
    ''' </summary>
    Public Shared LicenzaGPA_WP As Class_WPActivation
    ''' <summary>
    ''' Returns True and notifies the user when the licence is DEMO or TRIAL, and False for FULL. In
    ''' both cases IT and ENG pick the same text, and any other language code picks the "1" variant.
    ''' When a message box is shown, its Yes/No answer is discarded.
    ''' </summary>
    Public Shared Function VersioneDiprovaGPA_WP(ByVal t As NotifyIcon, ByVal Language As String, Optional ByVal ShowMessageBox As Boolean = False) As Boolean
        VersioneDiprovaGPA_WP = False
        Dim Messaggio As String
        Dim v As ClassRegistrazione.EVersion = VersioneGPA_WP()
        If v = EVersion.DEMO Then
            If Language = "IT" Then
                Messaggio = ClassGAPLanguage.TXT_VersionTrial_Licence
            ElseIf Language = "ENG" Then
                Messaggio = ClassGAPLanguage.TXT_VersionTrial_Licence
            Else
                Messaggio = ClassGAPLanguage.TXT_VersionTrial_Licence1
            End If
            If ShowMessageBox = True Then
                MessageBox.Show(Messaggio, Application.ProductName, _
                                         MessageBoxButtons.YesNo, _
                                         MessageBoxIcon.Question)
            Else
                t.ShowBalloonTip(1000, ClassGAPLanguage.TXT_LicenceStatus, Messaggio, ToolTipIcon.Info)
            End If
            VersioneDiprovaGPA_WP = True
        ElseIf v = EVersion.TRIAL Then
            If Language = "IT" Then
                Messaggio = ClassGAPLanguage.TXT_VersionTrial_Licence
            ElseIf Language = "ENG" Then
                Messaggio = ClassGAPLanguage.TXT_VersionTrial_Licence
            Else
                Messaggio = ClassGAPLanguage.TXT_VersionTrial_Licence1
            End If
            If ShowMessageBox = True Then
                MessageBox.Show(Messaggio, Application.ProductName, _
                                         MessageBoxButtons.YesNo, _
                                         MessageBoxIcon.Question)
            Else
                ' Only this branch creates an icon when none is passed. Because t is ByVal, the
                ' new icon stays local and the caller's variable is unchanged.
                If t Is Nothing Then
                    t = New NotifyIcon()
                    With t
                        .BalloonTipIcon = ToolTipIcon.Info
                        .Icon = SystemIcons.Application
                        .BalloonTipTitle = Application.ProductName
                        .Visible = True
                    End With
                End If
                t.ShowBalloonTip(1000, ClassGAPLanguage.TXT_LicenceStatus, Messaggio, ToolTipIcon.Info)
            End If
            VersioneDiprovaGPA_WP = True
        End If
    End Function
    ''' <summary>
    ''' Always notifies by balloon, because ShowMessageBox is a local fixed at False, and a
    ''' non-empty mes replaces the language text. A new NotifyIcon is created and made visible on
    ''' every call, before the licence is checked.
    ''' </summary>
    Public Shared Function VersioneDiprovaGPA_WP(ByVal mes As String, Optional ByVal LNG As String = "IT") As Boolean
        Dim ShowMessageBox As Boolean = False
        VersioneDiprovaGPA_WP = False
        Dim Titolo As String = ""
        Dim Messaggio As String
        Dim NotifyIconPDF As NotifyIcon
        NotifyIconPDF = New NotifyIcon()
        With NotifyIconPDF
            .BalloonTipIcon = ToolTipIcon.Info
            .Icon = SystemIcons.Application
            ' Titolo is empty, so the title is the product name followed by a single space.
            .BalloonTipTitle = Application.ProductName & " " & Titolo
            .Visible = True
        End With
        Dim v As ClassRegistrazione.EVersion = ClassRegistrazione.VersioneGPA_WP

        If v = ClassRegistrazione.EVersion.DEMO Then
            If LNG = "IT" Then
                ' In the DEMO case this overload shows the full-licence text, while the other
                ' overload shows the trial text.
                Messaggio = ClassGAPLanguage.TXT_VersionFull_Licence
            ElseIf LNG = "ENG" Then
                Messaggio = ClassGAPLanguage.TXT_VersionFull_Licence
            Else
                Messaggio = ClassGAPLanguage.TXT_VersionFull_Licence1
            End If
            If mes.Length > 0 Then
                Messaggio = mes
            End If
            If ShowMessageBox = True Then
                MessageBox.Show(Messaggio, Application.ProductName, _
                                             MessageBoxButtons.YesNo, _
                                             MessageBoxIcon.Question)
            Else
                With NotifyIconPDF
                    .BalloonTipText = Messaggio
                    .ShowBalloonTip(2000)
                End With
            End If
            VersioneDiprovaGPA_WP = True
        ElseIf v = ClassRegistrazione.EVersion.TRIAL Then
            If LNG = "IT" Then
                Messaggio = ClassGAPLanguage.TXT_VersionTrial_Licence
            ElseIf LNG = "ENG" Then
                Messaggio = ClassGAPLanguage.TXT_VersionTrial_Licence
            Else
                Messaggio = ClassGAPLanguage.TXT_VersionTrial_Licence1
            End If
            If mes.Length > 0 Then
                Messaggio = mes
            End If

            If ShowMessageBox = True Then

                MessageBox.Show(Messaggio, Application.ProductName, _
                                             MessageBoxButtons.YesNo, _
                                             MessageBoxIcon.Question)
            Else
                With NotifyIconPDF
                    .BalloonTipText = Messaggio
                    .ShowBalloonTip(2000)
                End With
            End If
            VersioneDiprovaGPA_WP = True
        End If
    End Function
    ''' <summary>
    ''' Refreshes the licence state and maps it: CheckUpdate = 1 gives FULL; otherwise the trial
    ''' flag with days left gives TRIAL, and anything else gives DEMO. For example, trial True with
    ''' CountDown 0 yields DEMO.
    ''' </summary>
    Public Shared Function VersioneGPA_WP() As EVersion
        Dim CheckUpdate As Short
        Dim CheckCor As Boolean, CheckTrial As Boolean
        ' This call sits outside the Try, so an exception here reaches the caller instead of
        ' falling back to TRIAL.
        LicenzaGPA_WP.CheckUpdateUserCor("", CheckUpdate, CheckCor, CheckTrial)
        Try
            If CheckUpdate = 1 Then
                Return ClassRegistrazione.EVersion.FULL
            End If
            ' And does not short-circuit, so CountDown is read even when trial is False.
            If LicenzaGPA_WP.trial And LicenzaGPA_WP.CountDown > 0 Then
                Return ClassRegistrazione.EVersion.TRIAL
            Else
                Return ClassRegistrazione.EVersion.DEMO
            End If
        Catch
            Return ClassRegistrazione.EVersion.TRIAL
        End Try
    End Function
    ''' <summary>
    ''' Reverses CriptDes: the same passphrase, key container and derivation give the same RC2 key
    ''' and IV. The last byte of Dati is skipped because CriptDes appends one extra byte after the
    ''' ciphertext, and the result is decoded as ASCII.
    ''' </summary>
    Private Shared Function DecriptDes(ByVal Dati() As Byte, ByVal Chiave As String) As String
        Dim contenitore As String = "Crypt25"
        Dim cp As New CspParameters(1, contenitore)
        Dim derivatore As PasswordDeriveBytes = New PasswordDeriveBytes(Chiave, Nothing, "Does anyone read this ?", 1, cp)
        ' Eight bytes, the RC2 block size; both methods pass this array to CryptDeriveKey and then
        ' use it as the IV.
        Dim rgbIV() As Byte = New Byte(7) {}
        Dim rgbKey() As Byte = derivatore.CryptDeriveKey("RC2", "SHA1", 0, rgbIV)
        Dim rc2 As RC2CryptoServiceProvider = New RC2CryptoServiceProvider() With {
            .Key = rgbKey,
            .IV = rgbIV
        }
        Dim decryptor As ICryptoTransform = rc2.CreateDecryptor()
        Return System.Text.Encoding.ASCII.GetString(decryptor.TransformFinalBlock(Dati, 0, Dati.Length - 1))
    End Function
    ''' <summary>
    ''' Encrypts the ASCII bytes of Testo with a key derived from Chiave and returns Base64 text;
    ''' characters outside ASCII become '?' before encryption.
    ''' </summary>
    Private Shared Function CriptDes(ByVal Testo As String, ByVal Chiave As String) As String
        Dim contenitore As String = "Crypt25"
        Dim cp As New CspParameters(1, contenitore)
        Dim derivatore As PasswordDeriveBytes = New PasswordDeriveBytes(Chiave, Nothing, "Does anyone read this ?", 1, cp)
        Dim rgbIV() As Byte = New Byte(7) {}
        Dim rgbKey() As Byte = derivatore.CryptDeriveKey("RC2", "SHA1", 0, rgbIV)
        Dim rc2 As RC2CryptoServiceProvider = New RC2CryptoServiceProvider() With {
            .Key = rgbKey,
            .IV = rgbIV
        }
        Dim encryptor As ICryptoTransform = rc2.CreateEncryptor()
        Dim bytesTesto As Byte() = System.Text.Encoding.ASCII.GetBytes(Testo)
        ' Grows the array by one zero byte, which the Length - 1 count in the next call leaves
        ' out, so exactly the original text bytes are encrypted.
        ReDim Preserve bytesTesto(bytesTesto.Length)
        Dim bytesCriptati() As Byte = encryptor.TransformFinalBlock(bytesTesto, 0, bytesTesto.Length - 1)
        ' Appends one zero byte to the ciphertext before Base64 encoding, and DecriptDes drops it
        ' again with its own Length - 1. For example, 5 text bytes encrypt to one 8-byte block,
        ' which is stored as 9 bytes, or 12 Base64 characters.
        ReDim Preserve bytesCriptati(bytesCriptati.Length)
        Return Convert.ToBase64String(bytesCriptati)
    End Function
    ''' <summary>
    ''' Returns the embedded literal after an ASCII round trip, so any non-ASCII character in it
    ''' would come back as '?'.
    ''' </summary>
    Private Shared Function PTNK() As String
        Dim chiave As Byte() = System.Text.Encoding.ASCII.GetBytes("<PTNK-KEY-PLACEHOLDER>")
        Return System.Text.Encoding.ASCII.GetString(chiave)
    End Function
    ''' <summary>
    ''' Builds a string of lunghezza characters chosen with a cryptographic generator; a length of
    ''' zero or less returns an empty string.
    ''' </summary>
    Private Shared Function CreateRandom(ByVal lunghezza As Integer) As String
        Dim stringalfa As String, posizione As Single
        Dim x As Long
        Dim casuale As Byte() = New Byte(3) {}
        Dim bufferlongkey As String
        Dim lunghezzaorgkey As Long
        stringalfa = "1234567890"
        ' UCase leaves digits unchanged, so each digit appears twice in the pool and is drawn more
        ' often than a character that appears only once.
        stringalfa = stringalfa & UCase(stringalfa) & StringResources.GetString(8833)
        bufferlongkey = ""
        lunghezzaorgkey = lunghezza
        Using generatore As New RNGCryptoServiceProvider()
            For x = 1 To lunghezzaorgkey
                generatore.GetBytes(casuale)
                ' A random 32-bit value modulo the pool length, plus one, gives a 1-based position
                ' for Mid. For example, with a 30-character pool and a value of 95, 95 Mod 30 = 5,
                ' so character 6 is taken.
                posizione = CSng(BitConverter.ToUInt32(casuale, 0) Mod CUInt(Len(stringalfa)) + 1)
                bufferlongkey += Mid(stringalfa, CInt(posizione), 1)
            Next
        End Using
        Return bufferlongkey
    End Function
    ''' <summary>
    ''' Returns True only when the licence is full (CheckUpdate = 1) and a file named NOLICENZAINFO
    ''' exists in the startup folder; the callers below then skip their licence dialogs.
    ''' </summary>
    Public Shared Function NascondiInfoLicenza() As Boolean
        Dim CheckUpdate As Short, CheckCor As Boolean, CheckTrial As Boolean
        NascondiInfoLicenza = False
        LicenzaGPA_WP.CheckUpdateUserCor("", CheckUpdate, CheckCor, CheckTrial)
        If CheckUpdate = 1 Then
            Dim ItWorks As Boolean = File.Exists(Application.StartupPath & "\NOLICENZAINFO")
            If ItWorks Then
                NascondiInfoLicenza = True
            End If
        End If
    End Function
    Public Shared Sub MostraAbout()
        If NascondiInfoLicenza() = False Then
            LicenzaGPA_WP.ShowAbout(LicenzaGPA_WP, 1)
        End If
    End Sub
    ''' <summary>
    ''' "SP" selects the alternate message and a resource title, while IT, ENG and any other code
    ''' keep the defaults set on the declaration line.
    ''' </summary>
    Public Shared Sub MostraFinestraAttivazioneGPA_WP(ByVal lng As String)
        Dim Mess As String = ClassGAPLanguage.TXT_LicenceOKTrial, Titolo As String = ClassGAPLanguage.TXT_ActivationStatus
        Dim CheckIN As Short, CheckCor As Boolean, CheckTrial As Boolean
        Select Case lng
            Case "SP"
                Mess = ClassGAPLanguage.TXT_LicenceOKTrial1
                Titolo = StringResources.GetString(1473)
            Case "IT"
                Mess = ClassGAPLanguage.TXT_LicenceOKTrial
                Titolo = ClassGAPLanguage.TXT_ActivationStatus
            Case "ENG"
                Mess = ClassGAPLanguage.TXT_LicenceOKTrial
                Titolo = ClassGAPLanguage.TXT_ActivationStatus
        End Select
        If NascondiInfoLicenza() = False Then
            ' An active trial is cleared and the state is rechecked with CheckIN = -1 before the
            ' activation window opens.
            If LicenzaGPA_WP.trial = True Then
                LicenzaGPA_WP.trial = False
                CheckIN = -1
                LicenzaGPA_WP.CheckUpdateUserCor("", CheckIN, CheckCor, CheckTrial)
            End If
            LicenzaGPA_WP.ShowWindowActivation(Application.ProductName, LicenzaGPA_WP)
            ' CountDown is captured before the recheck. A recheck result of 0 marks the licence as
            ' a trial and clears DEMO.
            Dim DayUse As Integer = LicenzaGPA_WP.CountDown
            LicenzaGPA_WP.CheckUpdateUserCor("", CheckIN, CheckCor, CheckTrial)
            If CheckIN = 0 Then
                LicenzaGPA_WP.trial = True
                DEMO = False
            End If
            If LicenzaGPA_WP.trial = True Then
                If DayUse > 0 Then
                    ' The remaining days are appended as digits; for example, 12 days adds "12"
                    ' after the day-use text, and the whole message is shown in upper case.
                    Mess &= ClassGAPLanguage.TXT_LicenceOKTrial_DayUse & DayUse.ToString
                    MsgBox(Mess.ToUpper, MsgBoxStyle.Information)
                Else
                    ' With no days left, the shared DEMO flag is set and only the upper-cased
                    ' title is shown.
                    DEMO = True
                    MsgBox(Titolo.ToUpper, MsgBoxStyle.Information)
                End If
            End If
            ' Saves the activation e-mail in the current user's VB application settings, even when
            ' no trial message was shown.
            SaveSetting(ClassPub.Aggiornamenti.KeyReg, ClassPub.Aggiornamenti.KeySectionSettings, ClassPub.Aggiornamenti.KeyTrialEmail, LicenzaGPA_WP.Email)
        End If
    End Sub

End Class
''' <summary>
''' Holds the current translation language in a shared field, reachable as
''' Traduzione.ClassTranslate.Translate.CurrentLanguage.
''' </summary>
Public Class Traduzione
    Public Class ClassTranslate
        Public Class Translate
            ''' <summary>
            ''' Starts as lower-case "it", while the licence methods above compare the language
            ''' codes passed to them against upper-case values.
            ''' </summary>
            Public Shared CurrentLanguage As String = "it"
        End Class
    End Class
End Class
