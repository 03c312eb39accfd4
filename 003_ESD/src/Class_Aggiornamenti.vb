' Checks for newer versions of the running application and installs them, showing results on
' ribbon buttons and in message boxes. Start fills a table of localized texts keyed 1 to 20. When
' the LicenzaGPA_WP object reports a web connection, Start also begins an asynchronous version
' check. That check either marks an update on the buttons or, for network-deployed installs,
' fetches the ClickOnce manifest only to detect a newer version. EseguiAggiornamentoGPA_WP is the
' user-triggered path: it tests license state, asks for confirmation, then either downloads
' through InPlaceHostingManager or launches an external updater executable. The _inUpdate and
' _updateFound flags carry state between the manifest callback and later calls, and Start must run
' first because it stores the form and buttons and fills the message table.
Imports System.IO
Imports System.Deployment.Application
Imports System.Net


Imports ESD.Traduzione


Public Class Class_Aggiornamenti
    ''' <summary>
    ''' Form passed to Start; StartUpdate closes it before launching the external updater, and the
    ''' manifest callback hides it before downloading.
    ''' </summary>
    Dim _form As System.Windows.Forms.Form
    ''' <summary>
    ''' Localized texts keyed 1 to 20, filled by Start. Every language branch adds the same keys, so
    ''' lookups after Start find a value, but before Start this is Nothing and any lookup throws.
    ''' </summary>
    Dim Messaggio_update As Dictionary(Of Integer, String)


#Region "GestionaleElettronico.NET"
    ''' <summary>
    ''' Declared WithEvents so the two Handles methods below receive its manifest and download
    ''' completion events; AggiornamentoClickOnce creates a new instance on each call.
    ''' </summary>
    Dim WithEvents iphm As InPlaceHostingManager = Nothing
    ''' <summary>
    ''' Set only by StartAutoAggiornamento; it stays Nothing when Start found no web connection, and
    ''' then EseguiAggiornamentoGPA_WP does nothing.
    ''' </summary>
    Private check As ICheckVersion
    ''' <summary>
    ''' The ribbon objects are held as Object and used late-bound (.Text, .LargeImage, .Enabled), so
    ''' a control lacking one of those members fails only at run time.
    ''' </summary>
    Dim ContestoBtnRibbon As Object
    Dim BtnDettagli As Object
    Dim BtnReleaseNote As Object

    ''' <summary>
    ''' True while a background manifest fetch is meant only to detect a newer version; the manifest
    ''' callback then notifies instead of downloading, and resets it to False on each of its exits
    ''' while it is set.
    ''' </summary>
    Dim _inUpdate As Boolean
    ''' <summary>
    ''' Set once the ClickOnce manifest shows a newer version; it lets EseguiAggiornamentoGPA_WP
    ''' skip the license-side availability test and changes the confirmation text.
    ''' </summary>
    Dim _updateFound As Boolean

    Property ProductID As Integer
    Property KeyReg As String
    Property KeySectionSettings As String
    Property KeyTrialEmail As String = "Email"
    'Proprietà che indica quale configurazione delle traduzioni caricare
    Private Property Language As String
    ''' <summary>
    ''' Read-only auto property; NotificaUpdate writes it through its backing field _WarningText,
    ''' and it keeps its initial value until an update notification builds a text.
    ''' </summary>
    Public ReadOnly Property WarningText As String = ""
    ''' <summary>
    ''' Both keys must be non-empty or an ArgumentException naming the parameter is thrown before
    ''' any field is set; ProductID is stored without checks.
    ''' </summary>
    Public Sub New(KeyReg As String, KeySectionSettings As String, ProductID As Integer)
        If String.IsNullOrEmpty(KeyReg) Then
            Throw New ArgumentException(String.Format(globalModule.KeyParameterValueNeededText, "KeyReg"), "KeyReg")
        End If
        If String.IsNullOrEmpty(KeySectionSettings) Then
            Throw New ArgumentException(String.Format(globalModule.KeyParameterValueNeededText, "KeySectionSettings"), "KeySectionSettings")
        End If
        Me.KeyReg = KeyReg
        Me.KeySectionSettings = KeySectionSettings
        Me.ProductID = ProductID
    End Sub

    ''' <summary>
    ''' Inizializza gli aggiornamenti.
    ''' </summary>
    ''' <param name="contesto"></param>
    ''' <param name="btnDettagli"></param>
    ''' <param name="btnReleaseNote"></param>
    ''' <param name="Language"></param>
    ''' <param name="frm"></param>
    ''' <remarks></remarks>
    Friend Sub Start(ByVal contesto As Object, ByVal btnDettagli As Object, ByVal btnReleaseNote As Object, ByVal Language As String, ByVal frm As System.Windows.Forms.Form)
        ' All four objects are required up front because later callbacks use them late-bound
        ' without null checks. Language is upper-cased, so "it" and "IT" select the same table.
        If contesto Is Nothing Then Throw New ArgumentNullException("contesto")
        If btnDettagli Is Nothing Then Throw New ArgumentNullException("btnDettagli")
        If btnReleaseNote Is Nothing Then Throw New ArgumentNullException("btnReleaseNote")
        If frm Is Nothing Then Throw New ArgumentNullException("frm")
        Me.ContestoBtnRibbon = contesto
        Me.BtnDettagli = btnDettagli
        Me.BtnReleaseNote = btnReleaseNote
        Me._form = frm
        Me.Language = Language.ToUpper()
        Messaggio_update = New Dictionary(Of Integer, String)
        ' "ID" and "IT" load nearly identical Italian texts, "EN" loads English, and any
        ' unrecognised code falls back to the same English texts.
        Select Case Me.Language
            Case "ID"
                Messaggio_update.Add(1, "Note di aggiornamento GPA)")
                Messaggio_update.Add(2, "ATTENZIONE: non sono state inserite tutte le licenze d'uso necessarie per scaricare l'aggiornamento. Contattare il proprio concessionario anche al seguente link: http://www.vendor.example/assistenza/")
                Messaggio_update.Add(3, "(Dettagli GPA)")
                Messaggio_update.Add(4, "(Release note GPA)")
                Messaggio_update.Add(5, "L'aggiornamento verrà eseguito adesso e la procedura installerà una versione superiore a quella attuale." & vbCrLf & "Prima di installare l'aggiornamento, copiare i file presenti sul disco remoto nella cartella locale." & vbCrLf)
                Messaggio_update.Add(6, "L'aggiornamento automatico non è disponibile poichè non sono state inserite licenze d'uso valide. Per procedere manualmente collegarsi al seguente link: http://www.vendor.example/aggiornamento-manuale. Saranno a disposizione i file per effettuare l'aggiornamento manuale.")
                Messaggio_update.Add(7, "Aggiornamento software")
                Messaggio_update.Add(8, "link non valido (GPA)")
                Messaggio_update.Add(9, "link non valido (GPA_Ink)")
                Messaggio_update.Add(10, "link non valido (GPA-kML)")
                Messaggio_update.Add(11, "errore manifest (GPA)")
                Messaggio_update.Add(12, "integrità manifest (GPA)")
                Messaggio_update.Add(13, "download GPA")
                Messaggio_update.Add(14, "L'aggiornamento è terminato correttamente. Al riavvio del programma, sarà disponibile la nuova versione. ")
                Messaggio_update.Add(15, "Link aggiornamento (GPA): ")
                Messaggio_update.Add(16, "Aggiornamento completato")
                Messaggio_update.Add(17, "Eseguire l'aggiornamento?")
                Messaggio_update.Add(18, "Il server non è raggiungibile. Verificare e riprovare.")
                Messaggio_update.Add(19, "Il nuovo aggiornamento è una release major")
                Messaggio_update.Add(20, "Errore durante l'aggiornamento automatico")

            Case "IT"
                Messaggio_update.Add(1, "Note di aggiornamento GPA)")
                Messaggio_update.Add(2, "ATTENZIONE: non sono state inserite tutte le licenze d'uso necessarie per scaricare l'aggiornamento. Contattare il proprio concessionario")
                Messaggio_update.Add(3, "(Dettagli GPA)")
                Messaggio_update.Add(4, "(Release note GPA)")
                Messaggio_update.Add(5, "L'aggiornamento verrà eseguito adesso e la procedura installerà una versione superiore a quella attuale." & vbCrLf & "Prima di installare l'aggiornamento, copiare i file presenti sul disco remoto nella cartella locale." & vbCrLf)
                Messaggio_update.Add(6, "L'aggiornamento automatico non è disponibile poichè non sono state inserite licenze d'uso valide. Per procedere manualmente collegarsi al seguente link: http://www.vendor.example/aggiornamento-manuale. Saranno a disposizione i file per effettuare l'aggiornamento manuale.")
                Messaggio_update.Add(7, "Aggiornamento software")
                Messaggio_update.Add(8, "link non valido (GPA)")
                Messaggio_update.Add(9, "link non valido (GPA_Ink)")
                Messaggio_update.Add(10, "link non valido (GPA-kML)")
                Messaggio_update.Add(11, "errore manifest (GPA)")
                Messaggio_update.Add(12, "integrità manifest (GPA)")
                Messaggio_update.Add(13, "download GPA")
                Messaggio_update.Add(14, "L'aggiornamento è terminato correttamente. Al riavvio del programma, sarà disponibile la nuova versione. ")
                Messaggio_update.Add(15, "Link aggiornamento (GPA): ")
                Messaggio_update.Add(16, "Aggiornamento completato")
                Messaggio_update.Add(17, "Eseguire l'aggiornamento?")
                'gestione della falta connessione su aggiornamento automatico in GPAWP
                Messaggio_update.Add(18, "Il server non è raggiungibile. Verificare e riprovare.")
                Messaggio_update.Add(19, "Il nuovo aggiornamento è una release major")
                Messaggio_update.Add(20, "Errore durante l'aggiornamento automatico")

            Case "EN"
                Messaggio_update.Add(1, "Release note of GPA")
                Messaggio_update.Add(2, "ATTENTION: not all the licenses needed to update has been purchased. Contact your own trade representative.")
                Messaggio_update.Add(3, "(GPA details)")
                Messaggio_update.Add(4, "(GPA release note)")
                Messaggio_update.Add(5, "The update will be installed now. The version you will install is newer than the one you are using." & vbCrLf & "Before installing the update, copy the files from the remote directory to the local directory." & vbCrLf)
                Messaggio_update.Add(6, "The automatic update is not available because no license has been purchased yet. Proceed manually following this link http://www.vendor.example/aggiornamento-manuale. You can find the manual update attached files")
                Messaggio_update.Add(7, "GPA updating")
                Messaggio_update.Add(8, "GPA link not valid")
                Messaggio_update.Add(9, "GPA_Ink link not valid")
                Messaggio_update.Add(10, "GPA-kML link not valid")
                Messaggio_update.Add(11, "GPA manifest error")
                Messaggio_update.Add(12, "GPA manifest integrity")
                Messaggio_update.Add(13, "GPA download")
                Messaggio_update.Add(14, "The update is successfully completed. At next restart, the version updated will be available. ")
                Messaggio_update.Add(15, "Download link (GPA)): ")
                Messaggio_update.Add(16, "Update completed")
                Messaggio_update.Add(17, "Do you want to update now?")
                'gestion no network access
                Messaggio_update.Add(18, "The server is not reachable. Try again.")
                Messaggio_update.Add(19, "New version is a major release")
                Messaggio_update.Add(20, "Error while trying to autoupdate")

            Case Else
                Messaggio_update.Add(1, "Release note of GPA")
                Messaggio_update.Add(2, "ATTENTION: not all the licenses needed to update has been purchased. Contact your own trade representative.")
                Messaggio_update.Add(3, "(GPA details)")
                Messaggio_update.Add(4, "(GPA release note)")
                Messaggio_update.Add(5, "The update will be installed now. The version you will install is newer than the one you are using." & vbCrLf & "Before installing the update, copy the files from the remote directory to the local directory." & vbCrLf)
                Messaggio_update.Add(6, "The automatic update is not available because no license has been purchased yet. Proceed manually following this link http://www.vendor.example/aggiornamento-manuale. You can find the manual update attached files")
                Messaggio_update.Add(7, "GPA updating")
                Messaggio_update.Add(8, "GPA link not valid")
                Messaggio_update.Add(9, "GPA_Ink link not valid")
                Messaggio_update.Add(10, "GPA-kML link not valid")
                Messaggio_update.Add(11, "GPA manifest error")
                Messaggio_update.Add(12, "GPA manifest integrity")
                Messaggio_update.Add(13, "GPA download")
                Messaggio_update.Add(14, "The update is successfully completed. At next restart, the version updated will be available. ")
                Messaggio_update.Add(15, "Download link (GPA)): ")
                Messaggio_update.Add(16, "Update completed")
                Messaggio_update.Add(17, "Do you want to update now?")
                'gestion no network access
                Messaggio_update.Add(18, "The server is not reachable. Try again.")
                Messaggio_update.Add(19, "New version is a major release")
                Messaggio_update.Add(20, "Error while trying to autoupdate")

        End Select

        ' The automatic check starts only when IsWebConnected returns True; otherwise check stays
        ' Nothing and the manual update entry point does nothing. The reply text in resp is not
        ' used here.
        Dim Lic As RenbeRel.Class_WPActivation = ClassRegistrazione.LicenzaGPA_WP
        Dim resp As String = ""
        If Lic.IsWebConnected(resp) Then StartAutoAggiornamento()

        ' The ribbon context caption shows product name, version and license email, upper-cased;
        ' it is set whether or not a connection was found.
        contesto.Text = (Application.ProductName & " - " & Application.ProductVersion & " - " & ClassRegistrazione.LicenzaGPA_WP.Email).ToUpper()

    End Sub

    ''' <summary>
    ''' The complete handler is attached before the asynchronous check is started.
    ''' </summary>
    Private Sub StartAutoAggiornamento()
        check = New ClassCheckVersion(ClassRegistrazione.LicenzaGPA_WP, Application.ProductVersion)
        AddHandler check.complete, AddressOf check_complete
        check.CheckAsyncUpdates()
    End Sub

    ''' <summary>
    ''' Processing continues only when exVersion is 0 after CheckUpdateUserCor; any other value ends
    ''' silently. When the event reports Aggiornabile, only the buttons are updated. Otherwise a
    ''' network-deployed install starts a manifest fetch with _inUpdate set, so the fetch only
    ''' detects a newer version and does not download.
    ''' </summary>
    Private Sub check_complete(sender As Object, e As CheckVersionEventArgs)
        Dim exVersion As Short
        Dim exInfo As Boolean
        Dim exsub As Boolean

        ClassRegistrazione.LicenzaGPA_WP.CheckUpdateUserCor("", exVersion, exInfo, exsub)

        If exVersion = 0 Then
            If e.Aggiornabile Then
                NotificaUpdate(False)
                Exit Sub
            End If
            Dim inst As Boolean = False

            ' IsNetworkDeployed is read inside Try and an InvalidDeploymentException counts as not
            ' deployed, so a plain local install never reaches the manifest code.
            Try
                inst = ApplicationDeployment.IsNetworkDeployed
            Catch ex As InvalidDeploymentException
                inst = False
            End Try


            If inst Then
                _inUpdate = True
                AggiornamentoClickOnce()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sub_Update True means the ClickOnce manifest found a newer version; False means the license
    ''' check reported one, and then the buttons and texts show UpdateVersion. The whole body sits
    ''' in a Try that swallows every error, so failing late-bound button members or missing license
    ''' data never reach the caller; WarningText then keeps its previous value.
    ''' </summary>
    Private Sub NotificaUpdate(Optional Sub_Update As Boolean = False)
        Try
            If Sub_Update Then
                BtnDettagli.Text = UpdateVersionActionText.ToUpper()
            Else
                BtnDettagli.Text = String.Concat(ClassTranslate.Gestionale_SetupBase.Gestionale_SetupBase_XRibbonPage1_Group77_btnVersioneCorrente_Text, ClassRegistrazione.LicenzaGPA_WP.UpdateVersion).ToUpper()
            End If
            BtnDettagli.ImageIndex = True


            ' The image follows UserCanUpdate; a failure here is swallowed separately so the texts
            ' below are still set.
            Try
                If ClassRegistrazione.LicenzaGPA_WP.UserCanUpdate Then
                    BtnDettagli.LargeImage = My.Resources.aggiornamentoDisponibile

                Else
                    BtnDettagli.LargeImage = My.Resources.aggiornamentoNegato
                End If

            Catch

            End Try

            Dim Testo_Ricerca_Aggiornamenti As String
            If Sub_Update Then
                Testo_Ricerca_Aggiornamenti = "Ricerca in corso..."
            Else
                Testo_Ricerca_Aggiornamenti = String.Concat("update ", ClassRegistrazione.LicenzaGPA_WP.UpdateVersion, " available")
            End If

            Try
                BtnReleaseNote.Text = Testo_Ricerca_Aggiornamenti.ToUpper()
            Catch
                Testo_Ricerca_Aggiornamenti = "Ricerca in corso..."
            End Try

            BtnReleaseNote.Enabled = True
            BtnReleaseNote.Text = Testo_Ricerca_Aggiornamenti.ToUpper()

            ' The tray icon is created, shown with a two-second balloon hint, and disposed in
            ' Finally even when extracting the icon throws.
            Dim MyBallon As New NotifyIcon()
            Try
                MyBallon.Icon = System.Drawing.Icon.ExtractAssociatedIcon(Application.ExecutablePath)
                With MyBallon
                    .Visible = True
                    .BalloonTipTitle = My.Application.Info.Title
                    .BalloonTipText = Messaggio_update(1)
                    .BalloonTipIcon = ToolTipIcon.Info
                    .Text = Messaggio_update(1)
                    .ShowBalloonTip(2000)
                End With

            Finally
                If (MyBallon IsNot Nothing) Then
                    MyBallon.Dispose()
                End If
            End Try

            ' With Sub_Update the warning is just the searching text. Otherwise it joins message
            ' 1, the installed version, the update version and a license-dependent tail, and when
            ' UserCanUpdate is False the expiration value is appended.
            Dim testoUpdatePerInfo As String
            If Sub_Update Then
                testoUpdatePerInfo = "Ricerca in corso..."
            Else
                testoUpdatePerInfo = Messaggio_update(1) + Environment.NewLine + ClassTranslate.Gestionale_SetupBase.Gestionale_SetupBase_XRibbonPage1_Group77_btnDataVersioneCorrente_Text + ClassRegistrazione.LicenzaGPA_WP.version + Environment.NewLine + "Versione dell'aggiornamento = " + ClassRegistrazione.LicenzaGPA_WP.UpdateVersion + Environment.NewLine
                If ClassRegistrazione.LicenzaGPA_WP.UserCanUpdate Then
                    testoUpdatePerInfo = testoUpdatePerInfo + Messaggio_update(6)
                Else
                    testoUpdatePerInfo = testoUpdatePerInfo + Messaggio_update(2) + Environment.NewLine + "Scadenza=" + CStr(ClassRegistrazione.LicenzaGPA_WP.ExpirationForuser)
                End If
            End If
            _WarningText = testoUpdatePerInfo
        Catch
            'non fa nulla lascia il testo update nel menu contestuale
        End Try

    End Sub

    ''' <summary>
    ''' User-triggered update; it requires check to exist and be initialized. Unless the manifest
    ''' already found a version, LicenzaGPA_WP.UpdateAvailable must be True, or message 18 is shown.
    ''' A user who cannot update gets message 2. Otherwise a confirmation text is built, and on Yes
    ''' the ClickOnce or classic path runs.
    ''' </summary>
    Public Sub EseguiAggiornamentoGPA_WP()

        If Not check Is Nothing Then
            If check.IsInizialized Then
                If Not Me._updateFound Then
                    If Not ClassRegistrazione.LicenzaGPA_WP.UpdateAvailable Then
                        MessageBox.Show(Messaggio_update(18), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If
                If Not ClassRegistrazione.LicenzaGPA_WP.UserCanUpdate Then
                    MessageBox.Show(Messaggio_update(2), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.[Error])
                Else

                    Dim msgresult As String = Messaggio_update(1) + Environment.NewLine + Environment.NewLine
                    If _updateFound Then
                        msgresult = msgresult + Aggiornamenti_Inizia.TextAggiorna_lanciato_dal_processo + Environment.NewLine
                    Else
                        msgresult = msgresult + ClassTranslate.Aggiornamento_Software_Setting1.MSG_Aggiornamento_Software_version + ClassRegistrazione.LicenzaGPA_WP.version + Environment.NewLine + ClassTranslate.Aggiornamento_Software_Setting1.MSG_Aggiornamento_Software_Update_version + ClassRegistrazione.LicenzaGPA_WP.UpdateVersion + Environment.NewLine
                    End If
                    msgresult = msgresult + Environment.NewLine
                    Dim MajorUpdate As Boolean
                    Dim NetApplication As Boolean
                    ' CheckMajorUpdate indexes the first two dot-separated parts, so a version
                    ' string with fewer than two parts throws here and is reported with message 20
                    ' before any confirmation is asked.
                    Try
                        MajorUpdate = CheckMajorUpdate(ClassRegistrazione.LicenzaGPA_WP.UpdateVersion, ClassRegistrazione.LicenzaGPA_WP.version)
                        If MajorUpdate Then msgresult = msgresult + Messaggio_update(19) + Environment.NewLine
                    Catch ex As Exception
                        MessageBox.Show(Messaggio_update(20), My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try

                    msgresult = msgresult + Messaggio_update(5) + Compila_Letter_Paragraph.Letter_ParagraphText_Sel_Menu_Click + Messaggio_update(17)

                    If MessageBox.Show(msgresult, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.[Question]) = DialogResult.Yes Then
                        ' A major update first calls DeActivate on the license; if it returns
                        ' False the update stops with message 18 and nothing is installed.
                        If MajorUpdate Then
                            If Not ClassRegistrazione.LicenzaGPA_WP.DeActivate() Then
                                MessageBox.Show(Messaggio_update(18), My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.[Error])
                                Exit Sub
                            End If
                        End If
                        ' Same deployment test as check_complete: network-deployed installs update
                        ' in place through the manifest, and others launch the external updater.
                        NetApplication = False
                        Try
                            NetApplication = ApplicationDeployment.IsNetworkDeployed
                        Catch ex As InvalidDeploymentException
                            NetApplication = False
                        End Try
                        If NetApplication Then
                            AggiornamentoClickOnce()
                        Else
                            AggiornamentoClassico()
                        End If
                    End If


                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Parses a version part and accepts a decimal comma: "1,5" becomes "1.5" and Val returns 1.5.
    ''' Val reads only the leading number, so "12abc" gives 12 and "abc" gives 0, and any exception
    ''' also yields 0.
    ''' </summary>
    Public Shared Function Valr(ByVal value As String) As Double

        Try
            If value Is DBNull.Value Then
                Valr = 0
            Else

                Valr = Val(Replace(value, ",", "."))
            End If

        Catch
            Valr = 0
        End Try

    End Function
    Private Function CheckMajorUpdate(newVersion As String, currentVersion As String) As Boolean

        Dim MajorUpdate As Boolean
        Dim newParts As String() = newVersion.Split(New [Char]() {"."c})

        Dim currentParts As String() = currentVersion.Split(New [Char]() {"."c})

        If Valr(newParts(0)) > Valr(currentParts(0)) Then
            MajorUpdate = True
        ElseIf Valr(newParts(1)) > Valr(currentParts(1)) Then
            MajorUpdate = True
        Else
            MajorUpdate = False
        End If
        Return MajorUpdate
    End Function
    ''' <summary>
    ''' Probes a URL by requesting it and closing the response at once; any exception, such as a
    ''' malformed address, an unreachable host or an error status, yields False.
    ''' </summary>
    Private Function CheckAddress(address As String) As Boolean

        Try
            Dim _wr As WebRequest = WebRequest.Create(address)
            _wr.GetResponse().Close()

        Catch
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' The updater receives one argument: executable path, update link and a language code joined
    ''' by semicolons. The code is 1 only for "IT" and 2 for every other language, including "ID".
    ''' </summary>
    Private Sub StartUpdate(link As String)
        Dim Sub_Update As Integer

        Select Case Language
            Case "IT"
                Sub_Update = 1
            Case Else
                Sub_Update = 2
        End Select

        Dim fileSummary As String = Application.StartupPath & "\pgSummaryGPA.exe"
        ' When the updater file is missing from the startup folder, an error is shown and the form
        ' stays open.
        If Not File.Exists(fileSummary) Then
            MessageBox.Show(Messaggio_update(7) + Traduzione.ClassTranslate.Gestionale_SetupBase.Gestionale_SetupBase_XRibbonPage1_Group72_btnEsci_Text, My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.[Error])
            Exit Sub
        Else
            Dim strExe As String = Application.ExecutablePath & ";" & link & ";" & Sub_Update.ToString()
            ' The form closes before the updater is launched, and only when the updater file is there.
            _form.Close()
            System.Diagnostics.Process.Start(fileSummary, strExe)
        End If


    End Sub
    ''' <summary>
    ''' Estraggo Url e eseguibile dalla stringa ricevuta
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AggiornamentoClassico()
        ' With UpdateMinor set, the text after the last slash of UpdateLinkExe is appended to the
        ' same folder plus the updater file name to form a candidate link. The candidate replaces
        ' the original only if CheckAddress can reach it; otherwise the original link goes to
        ' StartUpdate.
        Dim aCodeExe As String
        Dim linkexe As String

        Dim Update As String = ClassRegistrazione.LicenzaGPA_WP.UpdateLinkExe
        If ClassRegistrazione.LicenzaGPA_WP.UpdateMinor Then
            Dim pos As Integer = InStrRev(Update, "/")
            aCodeExe = Replace(Mid(Update, pos + 1, Len(Update)), "", "")
            linkexe = String.Concat(Mid(Update, 1, pos - 1) & "/pgSummaryGPA.exe", aCodeExe)

            If CheckAddress(linkexe) Then Update = linkexe
        End If
        Me.StartUpdate(Update)

    End Sub

#Region "Aggiornamento ClickOnce"
    ''' <summary>
    ''' Needs a non-empty UpdateLinkExe and inserts the assembly name before each ".application" in
    ''' it. Creating the hosting manager can throw on a malformed URI, an unsupported platform or a
    ''' bad argument; each is reported and ends the attempt. On success the manifest is requested
    ''' asynchronously and handled by iphm_GetManifestCompleted.
    ''' </summary>
    Private Sub AggiornamentoClickOnce()

        Dim strLinkExe As String = ""

        If String.IsNullOrEmpty(ClassRegistrazione.LicenzaGPA_WP.UpdateLinkExe) Then
            'non è possibile autenticare l'utente
            MessageBox.Show(Messaggio_update(7) + Messaggio_update(8) + Environment.NewLine + "Link aggiornamento (GPA): ")
            Exit Sub
        End If
        strLinkExe = ClassRegistrazione.LicenzaGPA_WP.UpdateLinkExe.Replace(".application", My.Application.Info.AssemblyName + ".application")

        Try

            Dim uri As Uri
            uri = New Uri(strLinkExe)

            iphm = New InPlaceHostingManager(uri, False)

        Catch exurl As UriFormatException

            MessageBox.Show(Messaggio_update(7) + Messaggio_update(8) + Environment.NewLine + Compila_Paragraph.ParagraphText_Sel_Menu_Click + exurl.Message, My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        Catch expar As PlatformNotSupportedException

            MessageBox.Show(Messaggio_update(7) + Messaggio_update(9) + Environment.NewLine + Compila_Paragraph.ParagraphText_Sel_Menu_Click + expar.Message, My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub

        Catch exarg As ArgumentException

            MessageBox.Show(Messaggio_update(7) + Messaggio_update(8) + Environment.NewLine + Compila_Paragraph.ParagraphText_Sel_Menu_Click + exarg.Message, My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        End Try
        iphm.GetManifestAsync()

    End Sub
    ''' <summary>
    ''' Serves both flows. A fetch error or a failed requirements check shows a message, resets
    ''' _inUpdate and stops. In detection mode it only compares versions and notifies. In the user
    ''' flow an equal or newer installed version is reported; otherwise the form hides and the
    ''' download starts.
    ''' </summary>
    Private Sub iphm_GetManifestCompleted(sender As Object, e As GetManifestCompletedEventArgs) Handles iphm.GetManifestCompleted
        If Not e.Error Is Nothing Then

            MessageBox.Show(Messaggio_update(10) + Environment.NewLine + Compila_Letter_Paragraph.Letter_ParagraphText_Sel_Menu_Click + e.Error.Message, My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me._inUpdate = False
            Exit Sub

        End If

        Try
            ' Passing True grants the permissions the application manifest requests; an exception
            ' means the application cannot be installed from this manifest.
            iphm.AssertApplicationRequirements(True)
        Catch ex As Exception
            MessageBox.Show(Messaggio_update(11) + Environment.NewLine + Compila_Letter_Paragraph.Letter_ParagraphText_Sel_Menu_Click + ex.Message, My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me._inUpdate = False
            Exit Sub
        End Try

        If Me._inUpdate Then
            If ApplicationDeployment.CurrentDeployment.CurrentVersion.CompareTo(e.Version) < 0 Then
                Me._updateFound = True
                NotificaUpdate(Me._updateFound)
            End If
            Me._inUpdate = False
            Exit Sub
        End If

        ' An installed version equal to or newer than the server one ends the user flow with a
        ' message that shows the installed version.
        If ApplicationDeployment.CurrentDeployment.CurrentVersion.CompareTo(e.Version) >= 0 Then
            MessageBox.Show(Messaggio_update(7).Replace(" v. ", "v.") + Environment.NewLine + ClassTranslate.Aggiornamento_Software_Setting1.Aggiornamento_Software_Setting1_Lbl_Dettagli_Versione_Installata_Text + ApplicationDeployment.CurrentDeployment.CurrentVersion.ToString() + ".", My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Using MyBallon As New NotifyIcon()
            MyBallon.Icon = System.Drawing.Icon.ExtractAssociatedIcon(Application.ExecutablePath)
            With MyBallon
                .Visible = True
                .BalloonTipTitle = My.Application.Info.Title & " " & "Vers."
                .BalloonTipText = Messaggio_update(16)
                .BalloonTipIcon = ToolTipIcon.Info
                .Text = My.Application.Info.Title & " " & "Vers." & ":" & Messaggio_update(16)
                .ShowBalloonTip(2000)

            End With
        End Using
        ' The form is hidden, not closed; the process stays alive until the download completion
        ' handler ends it.
        Me._form.Hide()
        Try
            iphm.DownloadApplicationAsync()

        Catch ex As Exception
            MessageBox.Show(Messaggio_update(12) + Environment.NewLine + Compila_Letter_Paragraph.Letter_ParagraphText_Sel_Menu_Click + ex.Message, My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Both outcomes end the process with the End statement after a message, so the new version
    ''' runs only when the program is started again; a failed download is first reported with
    ''' message 13.
    ''' </summary>
    Private Sub iphm_DownloadApplicationCompleted(sender As Object, e As DownloadApplicationCompletedEventArgs) Handles iphm.DownloadApplicationCompleted
        If Not e.Error Is Nothing Then

            MessageBox.Show(Messaggio_update(13) + Environment.NewLine + Compila_letter_MostraEditor.Letter_MostraEditorText_Sel_Menu_Click + e.Error.Message, My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If

        MessageBox.Show(Messaggio_update(14), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End

    End Sub

#End Region



#End Region


End Class
