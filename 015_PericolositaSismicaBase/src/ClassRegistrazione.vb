' Decides which license level the program runs at and gates features on it. VersioneGPA_WP reads
' the shared LicenzaGPA_WP activation object and maps it to an EVersion value.
' VersioneDiprovaGPA_WP and FunzioneAbilitata use that value to warn the user in the current
' language, through a message box or a tray balloon. MostraAbout and
' MostraFinestraAttivazioneGPA_WP show the license object's windows unless NascondiInfoLicenza
' hides them, and the activation path then updates the shared TRIAL and DEMO flags. LicenzaGPA_WP
' must be assigned before NascondiInfoLicenza or the windows are used, while VersioneGPA_WP turns
' that failure into TRIAL.
Imports System
Imports System.Text
Imports System.IO
Imports System.Security.Cryptography
Imports Dormeto.Translation

Public Class ClassRegistrazione
    ''' <summary>
    ''' Shared activation object read by all license checks here, either directly or through
    ''' VersioneGPA_WP.
    ''' </summary>
    Public Shared LicenzaGPA_WP As RenbeRel.Class_WPActivation
    ''' <summary>
    ''' Set by MostraFinestraAttivazioneGPA_WP: False when the window leaves the license
    ''' unactivated, and True whenever TRIAL holds and the countdown is zero or less.
    ''' </summary>
    Public Shared DEMO As Boolean
    Public Shared URLPATH As String = DormetoLicense.DormetoApi.URLGS
    Public Enum EVersion
        DEMO = &H40
        BASIC = &H80
        FULL = &H100
        TRIAL = &H200
        LITE = &H400
    End Enum
    ''' <summary>
    ''' Returns True when the feature must be blocked, which happens for DEMO and TRIAL. In that
    ''' case the same TRIAL notice is shown in Italian, Spanish or English, as a message box if
    ''' ShowMessageBox is set, otherwise as a balloon on t with a 1000 ms timeout. FULL, BASIC and
    ''' LITE return False with no message.
    ''' </summary>
    Shared Function VersioneDiprovaGPA_WP(ByVal t As NotifyIcon, Optional ByVal ShowMessageBox As Boolean = False) As Boolean
        Dim lng As String = ClassTranslate.Translate().CurrentLanguage
        Dim mess As String = ""
        Dim bRet As Boolean = False

        '*********** DEMO
        Select Case VersioneGPA_WP()
            Case ClassRegistrazione.EVersion.DEMO
                If lng = "IT" Then
                    mess = "Questa funzione non è disponibile nella versione TRIAL."
                ElseIf lng = "ES" Then
                    mess = "En la versión TRIAL esta función está desactivada."
                Else
                    mess = "This function is not available in TRIAL version."
                End If


                If ShowMessageBox Then
                    MessageBox.Show(mess, Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Else
                    t.ShowBalloonTip(1000, "TRIAL", mess, ToolTipIcon.Info)
                End If
                bRet = True

                '************ TRIAL
            Case ClassRegistrazione.EVersion.TRIAL
                If lng = "IT" Then
                    mess = "Questa funzione non è disponibile nella versione TRIAL."
                ElseIf lng = "ES" Then
                    mess = "En la versión TRIAL esta función está desactivada."
                Else
                    mess = "This function is not available in TRIAL version."
                End If


                If ShowMessageBox Then
                    MessageBox.Show(mess, Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Else
                    t.ShowBalloonTip(1000, "TRIAL", mess, ToolTipIcon.Info)
                End If
                bRet = True
        End Select


        Return bRet

    End Function

    ''' <summary>
    ''' Activated gives FULL; otherwise the And test is false and DEMO is returned. Any exception,
    ''' such as LicenzaGPA_WP still being Nothing, gives TRIAL, which the callers here treat as
    ''' blocked.
    ''' </summary>
    Shared Function VersioneGPA_WP() As EVersion
        Try
            If LicenzaGPA_WP.Activated = True Then Return EVersion.FULL
            If LicenzaGPA_WP.Activated = True And LicenzaGPA_WP.CountDown > 0 Then
                Return EVersion.TRIAL
            Else
                Return EVersion.DEMO
            End If
        Catch ex As Exception
            Return EVersion.TRIAL
        End Try
    End Function
    ''' <summary>
    ''' Decripta un array di byte
    ''' </summary>
    ''' <param name="arData">dati criptati</param>
    ''' <param name="PASSWORD">Chiave segreta</param>
    ''' <returns>stringa decriptata</returns>
    Private Shared Function DecriptDes(ByVal arData() As Byte, ByVal PASSWORD As String) As String

        Dim sCSP As String = "Microsoft Base Cryptographic Provider v1.0"
        Dim cspParams As CspParameters
        cspParams = New CspParameters(1, sCSP)

        Dim salt(7) As Byte
        Dim pdb As PasswordDeriveBytes
        pdb = New PasswordDeriveBytes(PASSWORD, rgbSalt:=Nothing, strHashName:="SHA-1", iterations:=1, _
                                       cspParams:=cspParams)
        Dim key() As Byte = pdb.CryptDeriveKey("RC2", _
                                      "SHA1", _
                                      0, _
                                      salt)

        Dim rc2 As New RC2CryptoServiceProvider
        Dim encryptor As ICryptoTransform
        rc2.Key = key
        rc2.IV = salt
        encryptor = rc2.CreateDecryptor
        Dim bDest() As Byte = encryptor.TransformFinalBlock(arData, 0, arData.Length - 1)

        Return System.Text.Encoding.ASCII.GetString(bDest)

    End Function


    ''' <summary>
    ''' Encripta una stringa
    ''' </summary>
    ''' <param name="sSource">stringa da encriptare</param>
    ''' <param name="PASSWORD">Chiave segreta</param>
    ''' <returns>stringa criptata</returns>
    ''' <remarks>Uso: sVar = CriptDes(sVar, PASSWORD)</remarks>
    Private Shared Function CriptDes(ByVal sSource As String, ByVal PASSWORD As String) As String

        'The Crypto Service Provider to use
        Dim SCSP As String = "Microsoft Base Cryptographic Provider v1.0"

        'Create an instance of the CSP
        Dim cspParams As CspParameters
        cspParams = New CspParameters(1, SCSP)

        'Create an instance of the key we will use
        Dim pdb As PasswordDeriveBytes
        pdb = New PasswordDeriveBytes(PASSWORD, Nothing, "SHA-1", 1, cspParams)

        Dim salt(7) As Byte

        'Create an instance of the encyptor
        Dim rc2CSP As RC2CryptoServiceProvider = New RC2CryptoServiceProvider()
        Dim encryptor As ICryptoTransform
        Dim key() As Byte = pdb.CryptDeriveKey("RC2", "SHA1", 0, salt)
        rc2CSP.Key = key
        rc2CSP.IV = salt
        encryptor = rc2CSP.CreateEncryptor()

        Dim PText() As Byte = System.Text.Encoding.ASCII.GetBytes(sSource)
        ReDim Preserve PText(UBound(PText) + 1)

        Dim arrRetVal() As Byte = encryptor.TransformFinalBlock(PText, 0, PText.Length - 1)

        ReDim Preserve arrRetVal(UBound(arrRetVal) + 1)

        Return System.Convert.ToBase64String(arrRetVal)

    End Function
    Private Shared Function PTNK() As String
        Dim buf() As Byte = System.Text.Encoding.ASCII.GetBytes("YOUR_KEY_HERE")
        Return System.Text.Encoding.ASCII.GetString(buf)
    End Function
    ''' <summary>
    ''' Builds lenght characters from a 62-character alphabet. Int(Rnd * 62 + 1) yields 1 to 62
    ''' because Rnd stays below 1; for example, Rnd 0.999 gives 62, the last character "9".
    ''' Randomize reseeds from the timer on each call.
    ''' </summary>
    Private Shared Function CreateRandom(ByVal lenght As Integer) As String
        Dim Characters, Ps As String
        Dim CharLen, Rand, i As Long
        Randomize()
        Characters = "abcdefghijklmnopqrstuvwxyz"
        Characters = Characters & UCase(Characters) & "0123456789"
        CharLen = Len(Characters)
        Ps = ""
        For i = 1 To lenght
            Rand = Int(Rnd * CharLen + 1)
            Ps = Ps & Mid(Characters, Rand, 1)
        Next i
        Return Ps
    End Function

    ''' <summary>
    ''' Returns True only for FULL and LITE. DEMO and TRIAL set a TRIAL balloon in Italian or
    ''' English on nIcon, shown for 10000 ms, and return False. Any other level, such as BASIC,
    ''' returns False without a message.
    ''' </summary>
    Public Shared Function FunzioneAbilitata(ByVal nIcon As NotifyIcon, Optional ByVal IDModule As Integer = -1) As Boolean
        ' A failing call is skipped here, and the final Return False still runs.
        On Error Resume Next
        Dim t As String = "", t1 As String = ""
        Select Case VersioneGPA_WP()
            Case ClassRegistrazione.EVersion.DEMO
                If ClassTranslate.Translate().CurrentLanguage = "IT" Then
                    t = "Questa funzione non è disponibile nella versione TRIAL."
                Else
                    t = "Function is not available in TRIAL version."
                End If


                t1 = "TRIAL"
            Case ClassRegistrazione.EVersion.TRIAL
                If ClassTranslate.Translate().CurrentLanguage = "IT" Then
                    t = "Questa funzione non è disponibile nella versione TRIAL."
                Else
                    t = "Function is not available in TRIAL version."
                End If

                t1 = "TRIAL"
            Case ClassRegistrazione.EVersion.LITE
                Return True
            Case ClassRegistrazione.EVersion.FULL
                Return True
            Case Else
                Return False
        End Select


        nIcon.BalloonTipTitle = t1
        nIcon.BalloonTipText = t
        nIcon.ShowBalloonTip(10000)

        Return False
    End Function

    ''' <summary>
    ''' True only when the license is activated and hil.dll is in the startup folder; both windows
    ''' below then return without showing anything. With no error handler, a LicenzaGPA_WP of
    ''' Nothing throws here.
    ''' </summary>
    Public Shared Function NascondiInfoLicenza() As Boolean
        Dim O As Boolean = False
        If LicenzaGPA_WP.Activated = True Then
            If System.IO.File.Exists(Application.StartupPath + "\hil.dll") Then O = True
        End If
        Return O
    End Function

    Shared Sub MostraAbout()
        If NascondiInfoLicenza() = True Then Exit Sub
        LicenzaGPA_WP.ShowAbout(LicenzaGPA_WP, 1)
    End Sub
    Shared Sub MostraFinestraAttivazioneGPA_WP()
        If NascondiInfoLicenza() = True Then Exit Sub
        ' A trial license is reset to unactivated before the window opens, so afterwards it counts
        ' as activated only if the window activates it.
        If LicenzaGPA_WP.TRIAL = True Then
            LicenzaGPA_WP.TRIAL = False
            LicenzaGPA_WP.Activated = False
        End If

        Dim w As Int16 = "0"
        LicenzaGPA_WP.ShowWindowActivation(Application.ProductName, LicenzaGPA_WP)
        ' CountDown is read after the window, so it reflects any activation made there. With TRIAL
        ' set, 12 shows the remaining-days message with 12, while 0 or less sets DEMO and shows
        ' the end-of-trial notice.
        w = LicenzaGPA_WP.CountDown

        If LicenzaGPA_WP.Activated = False Then
            LicenzaGPA_WP.TRIAL = True
            DEMO = False
        End If


        If LicenzaGPA_WP.TRIAL = True Then
            If w > 0 Then
                MsgBox(("Giorni di prova rimasti: " & w.ToString).ToUpper(), MsgBoxStyle.Information)
            Else
                DEMO = True
                MsgBox("La versione trial è terminata il software verra' chiuso in 20 sec.".ToUpper(), MsgBoxStyle.Information)

            End If
        End If

        ' Stores the license e-mail as User under the application's settings key, whatever the
        ' outcome of the window.
        SaveSetting(ClassPub.KEY_REG, ClassPub.KEY_SECTION_SETTINGS, "User", LicenzaGPA_WP.Email)

    End Sub
End Class
