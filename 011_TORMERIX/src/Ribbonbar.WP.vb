' Lets the user view and change the program's activation state, proxy settings and update details,
' working through the ActivationService object that callers must assign before the form loads. On
' load the form copies the user name, email, activation code and proxy values from the service
' into its controls, then calls ApplyActivationState to switch between the activated and trial
' layouts. Event handlers push edits back to the service (ProxySet, NameUser, Email,
' ActivationAssembly, VersioneTrial). The window height switches between 500 and 620 to hide or
' show the proxy panel, and ProxyPanelExpanded tracks which one is in use.
Partial Friend Class ActivationForm

#Region " Dichiarazione Variabili"
    ''' <summary>
    ''' True while the form is at the taller 620 height; every handler that resizes the form keeps
    ''' this flag in step with Me.Height.
    ''' </summary>
    Public ProxyPanelExpanded As Boolean
    Public ActivationService As RenbeRel.Class_WPActivation
    ''' <summary>
    ''' Both the logo and background pictures are moved to this same top/left point, and only one of
    ''' them is made visible at a time.
    ''' </summary>
    Private Const ImageTop As Short = 90
    Private Const ImageLeft As Short = 25
    ''' <summary>
    ''' Chooses which of three resource targets the purchase link opens, and is passed to
    ''' ApplyLocalizedTexts on load.
    ''' </summary>
    Public LinkUrl As String
    Public TrialText As String
    Public ActivationText As String
#End Region

    Public Sub New()
        InitializeComponent()
        ' ActivationForm_Load is wired here rather than with Handles; it reads ActivationService
        ' straight away, so that field must be set before the form is shown.
        AddHandler ActivateButton.Click, AddressOf ActivateButton_Click
        AddHandler ProxyApplyButton.Click, AddressOf ProxyApplyButton_Click
        AddHandler Me.Load, AddressOf ActivationForm_Load
    End Sub

#Region "ResetPictureBox"
    Private Sub ResetPictureBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetPictureBox.Click

        ' Only the service is told to delete its settings; the text boxes on the form keep their
        ' current values until the form is loaded again.
        ActivationService.settingDelete()

    End Sub
#End Region

#Region "RememberCheckBox"
    Private Sub RememberCheckBox_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RememberCheckBox.CheckStateChanged

        Dim proxyState As Short
        Dim proxyServer As String
        Dim proxyPort As String
        Dim proxyUser As String
        Dim proxyPassword As String

        ' A checked box forces the proxy panel open (620); unchecking it collapses the form to 500
        ' even if the toggle button had opened it.
        If RememberCheckBox.CheckState = CheckState.Checked Then
            Me.Height = 620
            ProxyPanelExpanded = True
        Else
            Me.Height = 500
            ProxyPanelExpanded = False
        End If

        ' CheckState converts as Unchecked = 0, Checked = 1, Indeterminate = 2; Load turns the
        ' stored number back into a CheckState with CType.
        proxyState = CShort(RememberCheckBox.CheckState)
        proxyServer = ProxyHostTextBox.Text
        proxyPort = ProxyPortTextBox.Text
        proxyUser = ProxyUserTextBox.Text
        proxyPassword = ProxyPasswordTextBox.Text
        ' Each change to the checkbox saves all four proxy fields along with the state, not just
        ' the checkbox value.
        ActivationService.ProxySet(proxyState, proxyServer, proxyPort, proxyUser, proxyPassword)

    End Sub
#End Region

#Region "HandleMouseEvent"
    Private Sub HandleMouseEvent(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub
#End Region

#Region "CornerPictureBox"
    Private Sub CornerPictureBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CornerPictureBox.Click

        Me.Close()

    End Sub
#End Region

#Region "DetailsButton"
    Private Sub DetailsButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetailsButton.Click

        Dim info As String

        ' The wait cursor stays on only while CheckUpdates runs; the message is built afterwards
        ' from the values the service holds at that point.
        Me.Cursor = Cursors.WaitCursor

        ActivationService.CheckUpdates()

        Me.Cursor = Cursors.Default

        ' Each of the six lines pairs a resource label with a service property and ends with the
        ' same separator string 48996.
        info = ResourceStrings.LookupString(48965) & ActivationService.Activated & ResourceStrings.LookupString(48996)

        info = info & ResourceStrings.LookupString(49017) & ActivationService.UpdateAvailable & ResourceStrings.LookupString(48996)

        info = info & ResourceStrings.LookupString(48875) & ActivationService.UpdateVersion & ResourceStrings.LookupString(48996)

        info = info & ResourceStrings.LookupString(48925) & ActivationService.UserCanUpdate & ResourceStrings.LookupString(48996)

        info = info & ResourceStrings.LookupString(48821) & ActivationService.UpdateVersionForUser & ResourceStrings.LookupString(48996)

        info = info & ResourceStrings.LookupString(48809) & ActivationService.UpdateLinkExe & ResourceStrings.LookupString(48996)

        MsgBox(info)

    End Sub
#End Region

#Region "ExitButton"
    Private Sub ExitButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitButton.Click

        Me.Close()

    End Sub
#End Region

#Region "TrialButton"
    Private Sub TrialButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrialButton.Click

        ActivationCodeTextBox.Text = ResourceStrings.LookupString(48893)

        ' Passing False switches the form to the trial layout, which also calls
        ' SaveRegistrySettings, before the service is told about the trial and the form closes.
        ApplyActivationState(False)

        ActivationService.VersioneTrial(False)

        Me.Close()

    End Sub
#End Region

#Region " Disable & Enable Button Sottofinestra"
    Private Sub ActivationForm_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim proxyState As Short
        Dim proxyServer As String
        Dim proxyPort As String
        Dim proxyUser As String
        Dim proxyPassword As String
        Dim activated As Boolean
        Dim executingAssembly As System.Reflection.Assembly
        Dim versionInfo As System.Diagnostics.FileVersionInfo
        Dim productVersion As String
        Dim versionText As String

        ' The Apply button starts disabled, and ApplyActivationState further down turns it back on
        ' when the product is activated.
        ProxyApplyButton.Enabled = False
        MessageLabel.Text = ""
        BackgroundPictureBox.Visible = False
        LogoPictureBox.Visible = False

        If Len(ActivationService.NameUser) > 0 Then
            NameTextBox.Text = ActivationService.NameUser
        Else
            NameTextBox.Text = ""
        End If

        If Len(ActivationService.Email) > 0 Then
            EmailTextBox.Text = ActivationService.Email
        Else
            EmailTextBox.Text = ""
        End If

        If Len(ActivationService.ActivationCode) > 0 Then
            ActivationCodeTextBox.Text = ActivationService.ActivationCode
        Else
            ActivationCodeTextBox.Text = ""
        End If

        ' Clearing the locals gives each one a defined value whatever ProxyGet leaves in them;
        ' what they hold afterwards fills the proxy fields.
        proxyServer = ""
        proxyPort = ""
        proxyUser = ""
        proxyPassword = ""

        ActivationService.ProxyGet(proxyState, proxyServer, proxyPort, proxyUser, proxyPassword)

        ' Assigning CheckState raises CheckStateChanged when the value changes, so that handler
        ' may run here before the proxy text boxes are filled; the call at the end of Load repeats
        ' it once every field is loaded.
        RememberCheckBox.CheckState = CType(proxyState, CheckState)
        ProxyHostTextBox.Text = proxyServer
        ProxyPortTextBox.Text = proxyPort
        ProxyUserTextBox.Text = proxyUser
        ProxyPasswordTextBox.Text = proxyPassword

        activated = ActivationService.Activated
        ApplyActivationState(activated)

        ' ApplyLocalizedTexts writes a default ExpirationLabel text, which the Duration check
        ' below replaces whenever Duration is above zero.
        ApplyLocalizedTexts(LinkUrl)

        Application.DoEvents()

        If ActivationService.Duration > 0 Then
            ' Example: with Duration 30, the label shows the localized prefix, then 30 between
            ' resource pieces, then the expiration date the service returned.
            ExpirationLabel.Text = ProxyCatalog.dap(15, ResourceStrings.LookupString(48887)) & ResourceStrings.LookupString(48835) & ActivationService.Duration & ResourceStrings.LookupString(48851) & ResourceStrings.LookupString(48849) & ResourceStrings.LookupString(48851) & ResourceStrings.LookupString(48852) & ResourceStrings.LookupString(48685) & ActivationService.ExpirationDateReturnedActivation
        End If

        executingAssembly = System.Reflection.Assembly.GetExecutingAssembly()
        ' The version shown is the ProductVersion from the file metadata of the running assembly,
        ' read from its Location on disk.
        versionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(executingAssembly.Location)
        productVersion = versionInfo.ProductVersion
        versionText = ResourceStrings.LookupString(48675) & productVersion
        VersionLabel.Text = versionText

        ' The form is collapsed first, then the explicit handler call below expands it again when
        ' the proxy checkbox is checked and saves the loaded proxy values.
        Me.Height = 500
        ProxyPanelExpanded = False

        'stato spunta avanzato
        RememberCheckBox_CheckStateChanged(RememberCheckBox, New System.EventArgs)

    End Sub

    ''' <summary>
    ''' Both picture boxes are hidden first so that only the one chosen by isActivated is shown, and
    ''' the settings are saved on every call, whichever branch runs.
    ''' </summary>
    Public Sub ApplyActivationState(ByRef isActivated As Boolean)

        LogoPictureBox.Visible = False
        BackgroundPictureBox.Visible = False

        If isActivated Then
            ' Regolazione Posizione
            LogoPictureBox.Top = ImageTop
            LogoPictureBox.Left = ImageLeft
            LogoPictureBox.Visible = True
            StatusPictureBox.Image = KeyPictureBox.Image
            ActivateButton.Enabled = True
            ' Setting AutoUpdateCheckBox raises CheckedChanged, which sets
            ' ProxyApplyButton.Enabled to the same value as the line after this one.
            AutoUpdateCheckBox.Checked = True
            ProxyApplyButton.Enabled = True
            TrialButton.Visible = False
            ExitButton.Visible = True
        Else
            ' Regolazione Posizione
            BackgroundPictureBox.Top = ImageTop
            BackgroundPictureBox.Left = ImageLeft
            BackgroundPictureBox.Visible = True
            StatusPictureBox.Image = TrialPictureBox.Image
            ActivateButton.Enabled = False
            AutoUpdateCheckBox.Checked = False
            ProxyApplyButton.Enabled = False
            ' The trial and exit buttons swap visibility, and ApplyLocalizedTexts places
            ' ExitButton on TrialButton's spot, so exactly one of them shows in that position.
            TrialButton.Visible = True
            ExitButton.Visible = False
        End If

        ActivationService.SaveRegistrySettings()

    End Sub

    Public Sub ApplyLocalizedTexts(ByRef languageCode As String)

        ' Regolazione Posizione
        ExitButton.Top = TrialButton.Top
        ExitButton.Left = TrialButton.Left

        ' Every label gets its text from ProxyCatalog.dap with a numeric index and a resource
        ' string; languageCode is not read anywhere in this method.
        TitleLabel.Text = ProxyCatalog.dap(10, ResourceStrings.LookupString(48697))
        Me.TrialText = ProxyCatalog.dap(11, ResourceStrings.LookupString(47522))
        Me.ActivationText = ProxyCatalog.dap(12, ResourceStrings.LookupString(47551))
        WelcomeLabel.Text = ProxyCatalog.dap(13, ResourceStrings.LookupString(47496))
        ActivationLabel.Text = ProxyCatalog.dap(14, ResourceStrings.LookupString(47575))
        ExpirationLabel.Text = ProxyCatalog.dap(15, ResourceStrings.LookupString(47554))
        StatusLabel.Text = ProxyCatalog.dap(16, ResourceStrings.LookupString(48695))
        ProxyApplyButton.Text = ProxyCatalog.dap(17, ResourceStrings.LookupString(47582))
        ActivateButton.Text = ProxyCatalog.dap(18, ResourceStrings.LookupString(47604))
        TrialButton.Text = ProxyCatalog.dap(19, ResourceStrings.LookupString(48679))
        ExitButton.Text = ProxyCatalog.dap(20, ResourceStrings.LookupString(47529))
        PurchaseLinkLabel.Text = ProxyCatalog.dap(69, ResourceStrings.LookupString(47492))

    End Sub
#End Region

#Region "ProxyToggleButton"
    Private Sub ProxyToggleButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProxyToggleButton.Click

        ' The first branch flips between collapsed and expanded, and the check after it overrides
        ' that: with the checkbox ticked the form ends at 620 whatever state it was in before.
        If ProxyPanelExpanded Then
            Me.Height = 500
            ProxyPanelExpanded = False
        Else
            Me.Height = 620
            ProxyPanelExpanded = True
        End If

        If RememberCheckBox.CheckState = CheckState.Checked Then
            Me.Height = 620
            ProxyPanelExpanded = True
        End If

    End Sub
#End Region

#Region "ActivationCodeTextBox"
    Private Sub ActivationCodeTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActivationCodeTextBox.Enter

        ActivationCodeTextBox.SelectionStart = 0
        ' Selecting the whole code on entry means the next typed text replaces it instead of being
        ' added to it.
        ActivationCodeTextBox.SelectionLength = Len(ActivationCodeTextBox.Text)

    End Sub

    Private Sub ActivationCodeTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ActivationCodeTextBox.KeyPress

        Dim keyAscii As Short
        Dim activated As Boolean

        keyAscii = CShort(Asc(e.KeyChar))

        ' Activation runs only on Enter (code 13) and only when the trimmed, upper-cased code
        ' equals one of two resource strings; any other key or code does nothing here.
        If keyAscii = 13 Then
            If UCase(Trim(ActivationCodeTextBox.Text)) = ResourceStrings.LookupString(47286) Or UCase(Trim(ActivationCodeTextBox.Text)) = ResourceStrings.LookupString(47247) Then
                ActivationService.NameUser = NameTextBox.Text
                ActivationService.Email = EmailTextBox.Text
                ' Name and email are copied into the service before ActivationAssembly so the
                ' activation uses the current text box values.
                ActivationService.ActivationAssembly()
                activated = ActivationService.Activated
                ApplyActivationState(activated)
                ' ApplyActivationState may have just enabled the Apply button, so it is disabled
                ' again right after activation.
                ProxyApplyButton.Enabled = False
            End If
        End If

        ' The key is written back unchanged, and it is marked handled only when its code is 0, so
        ' normal typing reaches the text box.
        e.KeyChar = Chr(keyAscii)
        If keyAscii = 0 Then
            e.Handled = True
        End If

    End Sub
#End Region

#Region "NameTextBox"
    Private Sub NameTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NameTextBox.Validating

        Dim cancel As Boolean = e.Cancel

        ' The name is stored on every validation, and the cancel flag keeps the value it had when
        ' the event arrived.
        ActivationService.NameUser = NameTextBox.Text

        e.Cancel = cancel

    End Sub
#End Region

#Region "PurchaseLinkLabel"
    Private Sub PurchaseLinkLabel_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles PurchaseLinkLabel.LinkClicked

        Select Case LinkUrl
            Case ResourceStrings.LookupString(47245)
                Process.Start(ResourceStrings.LookupString(47236))
            Case ResourceStrings.LookupString(47234)
                Process.Start(ResourceStrings.LookupString(47303))
            Case ResourceStrings.LookupString(47239)
                Process.Start(ResourceStrings.LookupString(47111))
            ' Any LinkUrl matching none of the three cases opens the fallback target.
            Case Else
                Process.Start(ResourceStrings.LookupString(47175))
        End Select

    End Sub
#End Region

#Region "AutoUpdateCheckBox"
    Private Sub AutoUpdateCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoUpdateCheckBox.CheckedChanged

        ' Tying the Apply button to this checkbox means code that changes Checked also changes
        ' whether Apply can be clicked.
        ProxyApplyButton.Enabled = AutoUpdateCheckBox.Checked

    End Sub
#End Region

#Region "StatusPictureBox"
    Private Sub StatusPictureBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusPictureBox.Click

        ' Unlike TrialButton, this passes True and leaves the form open.
        ActivationService.VersioneTrial(True)

    End Sub
#End Region

End Class
