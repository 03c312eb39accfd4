Imports System.Deployment.Application
Imports System.Net

''' <summary>
''' Checks the licence server for a newer version and then either shows a notice (status icon,
''' label, tray balloon and WarningText) or starts an update. The flow is event driven: Initialize
''' starts ClassCheckVersion, and HandleCheckVersion runs when it completes. On a ClickOnce install
''' that can call UpdateApplication, whose manifest result arrives in GetManifestCompleted and whose
''' download result arrives in DownloadApplicationCompleted. A manual update goes through
''' EseguiAggiornamentoGPA_WP instead, which may also launch an external installer on a standalone
''' install.
''' </summary>
Public Class Class_Aggiornamenti

#Region "Costruttore"

  ''' <summary>
  ''' Main application window. It is hidden while a ClickOnce download runs and closed before the
  ''' standalone installer helper is started.
  ''' </summary>
  Private mn_form As Form
  ''' <summary>
  ''' Message table keyed 1 to 18. Every Select branch in Initialize adds all 18 keys, so any later
  ''' Item(n) lookup with n in that range finds an entry whichever branch ran.
  ''' </summary>
  Private _Traduzione As Dictionary(Of Integer, String)


  ''' <summary>
  ''' Declared WithEvents so the Handles clauses below follow whichever manager UpdateApplication
  ''' assigns last. Each call builds a new manager, and the handlers move to it.
  ''' </summary>
  Private WithEvents mp_InPlaceHostingManager As InPlaceHostingManager
  ''' <summary>
  ''' Assigned only when the web check in Initialize succeeds. While it is Nothing,
  ''' EseguiAggiornamentoGPA_WP returns at once.
  ''' </summary>
  Private mq_CheckVersion As ICheckVersion
  ''' <summary>
  ''' These three are typed Object, so Tooltip, Visible, Image and text are resolved at run time; a
  ''' control lacking one of these members throws MissingMemberException when it is used.
  ''' </summary>
  Private mr_Form As Object
  Private ms_pb_icona As Object
  Private mt_txtlbl As Object
  ''' <summary>
  ''' True while the automatic startup manifest request is pending. GetManifestCompleted then only
  ''' notifies instead of downloading, and clears the flag.
  ''' </summary>
  Private mu_Startupdate As Boolean
  ''' <summary>
  ''' Set when the startup manifest check finds a newer ClickOnce deployment.
  ''' EseguiAggiornamentoGPA_WP then skips the licence UpdateAvailable test and uses the
  ''' minor-update wording.
  ''' </summary>
  Private mv_NonSp_aggiorna As Boolean

  Public Property ProductID As Integer
  Public Property KeyReg As String
  Public Property KeySectionSettings As String
  Private Property NomeComando As String

  ''' <summary>
  ''' Built by NotificaAggiornamento. If building the text throws, it holds the exception message
  ''' instead.
  ''' </summary>
  Private mv_Aggsnotifica As String

  Public ReadOnly Property WarningText As String
    Get
      Return mv_Aggsnotifica
    End Get
  End Property


  ''' <summary>
  ''' Both string keys must be non-null and non-empty, otherwise ArgumentException is thrown naming
  ''' the parameter; ProductID is stored without checks.
  ''' </summary>
  Public Sub New(KeyReg As String, KeySectionSettings As String, ProductID As Integer)

    mp_InPlaceHostingManager = Nothing
    mv_Aggsnotifica = ""

    Dim IsMissingKeyReg = String.IsNullOrEmpty(KeyReg)
    If IsMissingKeyReg Then Throw New ArgumentException(String.Format(My.Resources.ProgrammingNullParam, "KeyReg"), "KeyReg")
    If String.IsNullOrEmpty(KeySectionSettings) Then Throw New ArgumentException(String.Format(My.Resources.ProgrammingNullParam, "KeySectionSettings"), "KeySectionSettings")

    Me.ProductID = ProductID
    Me.KeySectionSettings = KeySectionSettings
    Me.KeyReg = KeyReg
  End Sub

#End Region


  ''' <summary>
  ''' Must run before any update can happen, since it fills the message table and starts the version
  ''' check. The four object arguments are checked for Nothing, but NomeComando is not, so a Nothing
  ''' name fails at ToUpper.
  ''' </summary>
  Friend Sub Initialize(ByVal frm As Object, ByVal pb_icona As Object, ByVal lblTXT As Object, ByVal NomeComando As String, ByVal mn_form As Form)

    If frm Is Nothing Then Throw New ArgumentNullException(My.Resources.refFormNotPass)
    If pb_icona Is Nothing Then Throw New ArgumentNullException(My.Resources.refNotificationPass)
    If lblTXT Is Nothing Then Throw New ArgumentNullException(My.Resources.refLblNotificationPass)
    If mn_form Is Nothing Then Throw New ArgumentNullException(My.Resources.refFormMainNotPass)

    mr_Form = frm
    ms_pb_icona = pb_icona
    mt_txtlbl = lblTXT
    Me.mn_form = mn_form
    Me.NomeComando = NomeComando
    _Traduzione = New Dictionary(Of Integer, String)

#Region "Traduzione "
    ' The case labels are compared with the upper-cased name, so a label matches only if its
    ' constant equals that upper-cased text. Only the first branch supplies non-empty texts.
    Select Case NomeComando.ToUpper
      Case ButtonIDGPA_StrucTrun
        Me._Traduzione.Add(16, "Download") '16
        Me._Traduzione.Add(13, "To install") '13
        Me._Traduzione.Add(11, "Monorun ""Hlib"" update received") '11
        Me._Traduzione.Add(7, "Old up-to-date version received") '7
        Me._Traduzione.Add(14, "Strucrun ""Rystf"" update received") '14
        Me._Traduzione.Add(6, "An exception occurred during version checking:") '6
        Me._Traduzione.Add(9, "Monorun ""Hlib"": Genaration of installation package not completed") '9
        Me._Traduzione.Add(10, "Strucrun ""Rystf"": Genaration of installation package not completed") '10
        Me._Traduzione.Add(4, "Monorun ""Hlib"": Active license not valid") '4
        Me._Traduzione.Add(17, "Strucrun ""Rystf"": Active license not valid") '17
        Me._Traduzione.Add(3, "Monorun ""Hlib"": exclusive key device not detected (HaspHL HASP-NetHL_Pro)") '3
        Me._Traduzione.Add(1, "Strucrun ""Rystf"": exclusive key device not detected (HaspHL HASP-NetHL_Pro)") '1
        Me._Traduzione.Add(8, "Monorun ""Hlib"": update available") '8
        Me._Traduzione.Add(5, "Strucrun ""Rystf"": update available") '5
        Me._Traduzione.Add(12, "On server there is no active license for") '12
        Me._Traduzione.Add(15, "Up-to-date version") '15
        Me._Traduzione.Add(2, "Click on the activation button for a new program license download") '2
        Me._Traduzione.Add(18, "Grant 2008 updates") '18

      Case ButtonIDGPA_MONORUN
        Me._Traduzione.Add(15, "")
        Me._Traduzione.Add(10, "")
        Me._Traduzione.Add(1, "")
        Me._Traduzione.Add(12, "")
        Me._Traduzione.Add(6, "")
        Me._Traduzione.Add(4, "")
        Me._Traduzione.Add(8, "")
        Me._Traduzione.Add(16, "")
        Me._Traduzione.Add(18, "")
        Me._Traduzione.Add(14, "")
        Me._Traduzione.Add(9, "")
        Me._Traduzione.Add(17, "")
        Me._Traduzione.Add(11, "")
        Me._Traduzione.Add(2, "")
        Me._Traduzione.Add(13, "")
        Me._Traduzione.Add(5, "")
        Me._Traduzione.Add(3, "")
        Me._Traduzione.Add(7, "")

      Case ""
        Me._Traduzione.Add(6, "")
        Me._Traduzione.Add(8, "")
        Me._Traduzione.Add(9, "")
        Me._Traduzione.Add(5, "")
        Me._Traduzione.Add(4, "")
        Me._Traduzione.Add(2, "")
        Me._Traduzione.Add(14, "")
        Me._Traduzione.Add(7, "")
        Me._Traduzione.Add(10, "")
        Me._Traduzione.Add(3, "")
        Me._Traduzione.Add(11, "")
        Me._Traduzione.Add(18, "")
        Me._Traduzione.Add(16, "")
        Me._Traduzione.Add(17, "")
        Me._Traduzione.Add(12, "")
        Me._Traduzione.Add(15, "")
        Me._Traduzione.Add(13, "")
        Me._Traduzione.Add(1, "")

      Case Else
        Me._Traduzione.Add(1, "")
        Me._Traduzione.Add(2, "")
        Me._Traduzione.Add(3, "")
        Me._Traduzione.Add(4, "")
        Me._Traduzione.Add(5, "")
        Me._Traduzione.Add(6, "")
        Me._Traduzione.Add(7, "")
        Me._Traduzione.Add(8, "")
        Me._Traduzione.Add(9, "")
        Me._Traduzione.Add(10, "")
        Me._Traduzione.Add(11, "")
        Me._Traduzione.Add(12, "")
        Me._Traduzione.Add(13, "")
        Me._Traduzione.Add(14, "")
        Me._Traduzione.Add(15, "")
        Me._Traduzione.Add(16, "")
        Me._Traduzione.Add(17, "")
        Me._Traduzione.Add(18, "")

    End Select

#End Region

    Dim errori As String = ""

    ' When there is no connection no check is started, mq_CheckVersion stays Nothing and a later
    ' manual update does nothing.
    If ClassRegistrazione.LicenzaGPA_WP.IsWebConnected(errori) Then
      Init_ActivationGPA()
    End If

    ' Set on every call, connected or not, from the product name, version and licence e-mail,
    ' upper-cased.
    frm.ToolTip = (Application.ProductName & "" & Application.ProductVersion & "" & ClassRegistrazione.LicenzaGPA_WP.Email).ToUpper

  End Sub

  ''' <summary>
  ''' The complete handler is attached before CheckAsyncUpdates starts, so the completion event
  ''' cannot be raised before anyone listens.
  ''' </summary>
  Private Sub Init_ActivationGPA()

    mq_CheckVersion = New ClassCheckVersion(ClassRegistrazione.LicenzaGPA_WP, Application.ProductVersion)
    AddHandler mq_CheckVersion.complete, AddressOf Me.HandleCheckVersion
    mq_CheckVersion.CheckAsyncUpdates()

  End Sub

  ''' <summary>
  ''' Does nothing for an unactivated licence. When the check reports no update it shows the notice.
  ''' Otherwise it continues only on a ClickOnce (network-deployed) install and requests the
  ''' manifest in startup mode; a standalone install gets no automatic action.
  ''' </summary>
  Private Sub HandleCheckVersion(sender As Object, e As CheckVersionEventArgs)

    If Not ClassRegistrazione.LicenzaGPA_WP.Activated Then Exit Sub

    If Not e.Aggiornabile Then
      NotificaAggiornamento(False)
      Exit Sub
    End If

    Dim isDIstribuited = False
    Try
      ' IsNetworkDeployed can throw InvalidDeploymentException; that case is treated like a
      ' standalone install.
      isDIstribuited = ApplicationDeployment.IsNetworkDeployed
    Catch exIdp As InvalidDeploymentException
      isDIstribuited = False
    End Try

    If Not isDIstribuited Then Exit Sub
    ' Must be set before UpdateApplication so that GetManifestCompleted notifies instead of
    ' downloading.
    mu_Startupdate = True

    UpdateApplication()

  End Sub

  ''' <summary>
  ''' Updates the icon, the label, a tray balloon and WarningText. A True argument jumps to
  ''' ActivationExit with a one-line text. False builds a multi-line text with the current and new
  ''' versions, followed by item 6 or by item 2 plus the licence expiry.
  ''' </summary>
  Private Sub NotificaAggiornamento(Optional ByVal _Aggiornabile As Boolean = False)

    Dim Texto_contr As String = Nothing
    Dim msg As String

    Try

      If _Aggiornabile Then
        ms_pb_icona.Tooltip = "".ToUpper
      Else
        ms_pb_icona.Tooltip = ("" & ClassRegistrazione.LicenzaGPA_WP.UpdateVersion).ToUpper
      End If

      ms_pb_icona.Visible = True
      Try
        ' The icon depends on UserCanUpdate. A failure while setting the image is swallowed so the
        ' rest of the notice still appears.
        ms_pb_icona.Image = If(ClassRegistrazione.LicenzaGPA_WP.UserCanUpdate, My.Resources.NavigationBarIcon01, My.Resources.NavigationBarIcon02)
      Catch ex As Exception
      End Try

      If _Aggiornabile Then
        msg = "Hai già l'ultima versione"
      Else
        msg = String.Format("Aggiorna la licenza del software all'ultima versione ({0})", ClassRegistrazione.LicenzaGPA_WP.UpdateVersion)
      End If

      ' If the label object has no usable text member, msg is replaced with the fallback sentence,
      ' which the label tooltip below then shows.
      Try
        'Controllo nel caso in cui ho un determinato nome del oggetto grafico "lblComando". Nel caso del prospetto non lo trova e genera un errore di  riferimento
        mt_txtlbl.text = msg.ToUpper
      Catch ex As Exception
        msg = "Errore non tradotto"
      End Try

      mt_txtlbl.Visible = True
      mt_txtlbl.Tooltip = msg.ToUpper
      ' A short-lived tray icon that disposes itself when its balloon is closed or clicked; the
      ' lambdas cast the sender back to IDisposable.
      Dim NotifyIcon As New NotifyIcon()
      AddHandler NotifyIcon.BalloonTipClosed, Sub(s, ev) DirectCast(s, IDisposable).Dispose()
      AddHandler NotifyIcon.BalloonTipClicked, Sub(s, ev) DirectCast(s, IDisposable).Dispose()
      NotifyIcon.Icon = Drawing.Icon.ExtractAssociatedIcon(Application.ExecutablePath)
      NotifyIcon.Visible = True
      NotifyIcon.BalloonTipTitle = My.Application.Info.Title
      NotifyIcon.BalloonTipText = Me._Traduzione.Item(1)
      NotifyIcon.BalloonTipIcon = ToolTipIcon.Info
      NotifyIcon.Text = Me._Traduzione.Item(1)
      ' The balloon timeout is given in milliseconds.
      NotifyIcon.ShowBalloonTip(2000)


      If _Aggiornabile Then
        Texto_contr = "Hai già l'ultima versione"
        ' Skips the detailed text below, so WarningText receives only this short sentence.
        GoTo ActivationExit
      End If

      ' Yields four lines: item 1, CKN_Versione plus Version, CKN_Nuovaversione plus
      ' UpdateVersion, then the part added next. That part is item 6 when UserCanUpdate is True,
      ' otherwise item 2 and on its own line CKN_LicScad plus the expiry.
      Texto_contr = Me._Traduzione.Item(1) _
                    & System.Environment.NewLine & CKN_Versione & ClassRegistrazione.LicenzaGPA_WP.Version _
                    & System.Environment.NewLine & CKN_Nuovaversione & ClassRegistrazione.LicenzaGPA_WP.UpdateVersion & System.Environment.NewLine

      If ClassRegistrazione.LicenzaGPA_WP.UserCanUpdate = True Then
        Texto_contr = Texto_contr & Me._Traduzione.Item(6)
      Else
        Texto_contr = Texto_contr _
                      & Me._Traduzione.Item(2) _
                      & System.Environment.NewLine & CKN_LicScad & ClassRegistrazione.LicenzaGPA_WP.ExpirationForuser
      End If

ActivationExit:

      ' Reached only when nothing above threw. Any exception lands in the Catch, and WarningText
      ' then holds its message instead.
      mv_Aggsnotifica = Texto_contr

    Catch generatErr As Exception
      mv_Aggsnotifica = generatErr.Message
    End Try


  End Sub

  ''' <summary>
  ''' Manual update entry point. It passes four gates in order: checker present and initialized,
  ''' update available (unless a ClickOnce update was already found), user allowed to update, and a
  ''' Yes answer. After that it picks the standalone installer or the ClickOnce path.
  ''' </summary>
  Public Sub EseguiAggiornamentoGPA_WP()

    If mq_CheckVersion Is Nothing OrElse Not mq_CheckVersion.IsInizialized Then Exit Sub

    ' When mv_NonSp_aggiorna is True, the server deployment is already known to be newer, so the
    ' licence UpdateAvailable value is not consulted.
    If Not mv_NonSp_aggiorna AndAlso Not ClassRegistrazione.LicenzaGPA_WP.UpdateAvailable Then
      MessageBox.Show(_Traduzione.Item(18), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
      Exit Sub
    End If

    If Not ClassRegistrazione.LicenzaGPA_WP.UserCanUpdate Then
      MessageBox.Show(_Traduzione.Item(2), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
      Exit Sub
    End If

    Dim msg As String
    Dim IsMinorUpdate As Boolean

    IsMinorUpdate = mv_NonSp_aggiorna
    msg = _Traduzione.Item(1) & Environment.NewLine & Environment.NewLine

    ' A minor update shows a fixed line; otherwise the old and new version numbers are listed.
    If IsMinorUpdate Then
      msg &= "Manager" & Environment.NewLine
    Else
      msg &= CKN_Versione & ClassRegistrazione.LicenzaGPA_WP.Version & Environment.NewLine &
             CKN_Nuovaversione & ClassRegistrazione.LicenzaGPA_WP.UpdateVersion & Environment.NewLine
    End If

    msg &= Environment.NewLine & _Traduzione.Item(5) & CKN_Note & _Traduzione.Item(17)

    ' Any answer other than Yes, including closing the box, cancels the update.
    If MessageBox.Show(msg, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub

    'Provo a determinare se il programma è installato mediante "Once-click" oppure se è eseguibile "Standalone"
    Dim IsDistribuited = False

    Try
      IsDistribuited = ApplicationDeployment.IsNetworkDeployed
    Catch ex As InvalidDeploymentException
      IsDistribuited = False
    End Try

    ' On the ClickOnce path with mu_Startupdate False, GetManifestCompleted goes on to compare
    ' versions and download.
    If Not IsDistribuited Then
      AggiornamentoStandalone()
    Else
      UpdateApplication()
    End If

  End Sub

  ''' <summary>
  ''' Probes a URL by requesting it and closing the response without reading the body. Any
  ''' exception, such as a malformed address, network failure or error status, yields False.
  ''' </summary>
  Private Function ControlloWeb_DownloadInst(ByVal myPath_downin As String) As Boolean

    Try
      Dim myWebRequest = WebRequest.Create(myPath_downin)
      Dim myWebResponse = myWebRequest.GetResponse
      myWebResponse.Close()
    Catch generatErr As Exception
      Return False
    End Try

    Return True

  End Function

  Private Sub LanciaInstall_WIN64(ByVal myPath_downin As String)

    Dim TipoInstall As Integer

    ' Exact comparison with the original name, unlike the upper-cased comparison in Initialize.
    ' Any other name gives installer type 2.
    If NomeComando = ButtonIDGPA_StrucTrun Then
      TipoInstall = 1
    Else
      TipoInstall = 2
    End If

    ' The helper program must sit beside the executable. It receives this executable's path, the
    ' download URL and the installer type, joined by SeparatoreArgomenti. The main form is closed
    ' first and the helper started afterwards.
    Dim mypath__x = Application.StartupPath & "\TextConvert.exe"
    If IO.File.Exists(mypath__x) Then
      Dim argomenti = Application.ExecutablePath & SeparatoreArgomenti & myPath_downin & SeparatoreArgomenti & TipoInstall.ToString()
      mn_form.Close()
      Process.Start(mypath__x, argomenti)
      Exit Sub
    End If

    ' Reached only when the helper program is missing.
    MessageBox.Show(Me._Traduzione.Item(7) & "", My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)

  End Sub


  ''' <summary>
  ''' Uses the licence download link, except for a minor update. In that case an address rebuilt
  ''' from the link's folder and file name is probed, and it replaces the link only if it answers.
  ''' </summary>
  Private Sub AggiornamentoStandalone()

    Dim newphisideURL As String = ClassRegistrazione.LicenzaGPA_WP.UpdateLinkExe
    Dim IsMinorUpdate As Boolean = ClassRegistrazione.LicenzaGPA_WP.UpdateMinor

    If IsMinorUpdate Then
      ' Mid is 1-based, so the file name starts one character after posizione and the folder keeps
      ' the posizione-1 characters before it.
      Dim posizione As Integer = InStrRev(newphisideURL, "")
      Dim nomeFile As String = Replace(Mid(newphisideURL, posizione + 1, Len(newphisideURL)), "", "")
      Dim cartella As String = Mid(newphisideURL, 1, posizione - 1) & ""
      Dim urlMinor As String = cartella & nomeFile
      Dim esiste As Boolean = ControlloWeb_DownloadInst(urlMinor)
      If esiste Then newphisideURL = urlMinor
    End If

    LanciaInstall_WIN64(newphisideURL)

  End Sub

  ''' <summary>
  ''' Needs a non-empty download link. The generic installer name is swapped for one built from the
  ''' assembly name: an assembly named Tool gives Tool_update.exe. A manager is then created for
  ''' that address and the manifest is requested asynchronously.
  ''' </summary>
  Private Sub UpdateApplication()

    Dim newphisideURL As String = ""

    If String.IsNullOrEmpty(ClassRegistrazione.LicenzaGPA_WP.UpdateLinkExe) Then
      MessageBox.Show(Me._Traduzione.Item(7) & Me._Traduzione.Item(8) & Environment.NewLine & "")
      Exit Sub
    End If

    newphisideURL = ClassRegistrazione.LicenzaGPA_WP.UpdateLinkExe.Replace("Hlib_update.exe", My.Application.Info.AssemblyName & "_update.exe")

    Dim newversionPath As Uri

    Try

      newversionPath = New Uri(newphisideURL)
      ' False is the launchInHostProcess argument. UriFormatException needs its own Catch because
      ' it derives from FormatException, not ArgumentException; exceptions of any other type
      ' propagate to the caller.
      mp_InPlaceHostingManager = New InPlaceHostingManager(newversionPath, False)

    Catch e As UriFormatException

      'This exception is only thrown when the above call to InPlaceHostingManager has invalid input.
      'It has nothing to do with actually contacting the deployment server.  This type of exception
      'should be caught as it may result from a bad Url passed in through some other means, for example,
      'the query string.  
      MessageBox.Show(Me._Traduzione.Item(7) & Me._Traduzione.Item(8) & Environment.NewLine & My.Resources.ActLetter_CheckEror & e.Message, My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
      Exit Sub

    Catch ex As PlatformNotSupportedException

      MessageBox.Show(Me._Traduzione.Item(7) & Me._Traduzione.Item(9) & Environment.NewLine & My.Resources.ActLetter_CheckEror & ex.Message, My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)

      Exit Sub

    Catch ex As ArgumentException

      MessageBox.Show(Me._Traduzione.Item(7) & Me._Traduzione.Item(8) & Environment.NewLine & My.Resources.ActLetter_CheckEror & ex.Message, My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)

      Exit Sub
    End Try

    ' Reached only after the manager was built; the result arrives in GetManifestCompleted.
    mp_InPlaceHostingManager.GetManifestAsync()

  End Sub

  Private Sub mp_InPlaceHostingManager_GetManifestCompleted(ByVal sender As Object, ByVal e As System.Deployment.Application.GetManifestCompletedEventArgs) Handles mp_InPlaceHostingManager.GetManifestCompleted
    ' Check for errors from the deployment service.
    If (e.Error IsNot Nothing) Then

      MessageBox.Show(Me._Traduzione.Item(10) & Environment.NewLine & My.Resources.ActLetter_CheckEror & e.Error.Message, My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
      Exit Sub
    Else
      Try
        ' True lets the call grant the application the permissions its manifest requests; a
        ' failure stops here.
        mp_InPlaceHostingManager.AssertApplicationRequirements(True)
      Catch ex As Exception
        MessageBox.Show(Me._Traduzione.Item(11) & Environment.NewLine & My.Resources.ActLetter_CheckEror & ex.Message, My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Exit Sub
      End Try

      If mu_Startupdate Then

        ' CurrentDeployment is safe to read here because both callers of UpdateApplication run it
        ' only after IsNetworkDeployed returned True.
        If ApplicationDeployment.CurrentDeployment.CurrentVersion.CompareTo(e.Version) < 0 Then

          mv_NonSp_aggiorna = True

          NotificaAggiornamento(mv_NonSp_aggiorna)

        End If

        ' Cleared whatever the comparison gave, so the next manual request takes the download
        ' branch.
        mu_Startupdate = False

      ElseIf ApplicationDeployment.CurrentDeployment.CurrentVersion.CompareTo(e.Version) >= 0 Then

        ' Item 7 with the product word removed, followed by the running version.
        MessageBox.Show(_Traduzione.Item(7).Replace("Hlib", "") &
                        Environment.NewLine & CKN_Versione &
                        ApplicationDeployment.CurrentDeployment.CurrentVersion.ToString & "" _
                        , My.Application.Info.AssemblyName, MessageBoxButtons.OK,
                        MessageBoxIcon.Error)
        Exit Sub
      Else

        Dim NotifyIcon As New NotifyIcon()
        AddHandler NotifyIcon.BalloonTipClosed, Sub(s, ev) DirectCast(s, IDisposable).Dispose()
        AddHandler NotifyIcon.BalloonTipClicked, Sub(s, ev) DirectCast(s, IDisposable).Dispose()
        NotifyIcon.Icon = Drawing.Icon.ExtractAssociatedIcon(Application.ExecutablePath)
        NotifyIcon.Visible = True
        NotifyIcon.BalloonTipTitle = My.Application.Info.Title & ""
        NotifyIcon.BalloonTipText = Me._Traduzione.Item(16)
        NotifyIcon.BalloonTipIcon = ToolTipIcon.Info
        NotifyIcon.Text = My.Application.Info.Title & "" & Me._Traduzione.Item(16)
        NotifyIcon.ShowBalloonTip(2000)

        ' The window is hidden during the download and shown again only if starting the download
        ' throws at once.
        mn_form.Hide()
        Try

          mp_InPlaceHostingManager.DownloadApplicationAsync()

        Catch ex As Exception


          mn_form.Show()
          MessageBox.Show(Me._Traduzione.Item(12) & Environment.NewLine & My.Resources.ActLetter_CheckEror & ex.Message, My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
          Exit Sub

        End Try

      End If

    End If
  End Sub

  ''' <summary>
  ''' Both outcomes show a message and then End stops the process at once, so the hidden main form
  ''' is not shown again.
  ''' </summary>
  Private Sub mp_InPlaceHostingManager_DownloadApplicationCompleted(ByVal sender As Object, ByVal e As System.Deployment.Application.DownloadApplicationCompletedEventArgs) Handles mp_InPlaceHostingManager.DownloadApplicationCompleted
    ' Check for errors from the deployment service.
    If (e.Error IsNot Nothing) Then
      ' A failed download also ends the application once the box is closed.
      MessageBox.Show(Me._Traduzione.Item(13) & Environment.NewLine & My.Resources.ActLetter_CheckEror & e.Error.Message, My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.Error)

      End

    Else

      ' On success the process ends after this message, and the new version runs only when the
      ' application is started again.
      MessageBox.Show(Me._Traduzione.Item(14), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)

      End

    End If
  End Sub

End Class
