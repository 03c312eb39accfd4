' Partial form class that shows licence-activation texts and passes its activation object to the
' new windows it opens. LoadTexts fills the text fields from ProxyCatalog.dap and ResourceStrings.
' The Load handler calls it, then copies four of those texts into controls and adds a header, the
' product version and panel positions. Every Activated event reloads the fields and moves the
' status panel back. ShowLicenseForm opens a fresh window, either modal or modeless, and
' CloseButton only hides the window.
Imports System.Reflection

Partial Friend Class ActivationWindow

    ''' <summary>
    ''' These hold whatever dap returns. The Load handler turns the alert, status, message and help
    ''' values into text with CStr.
    ''' </summary>
    Dim _alertText As Object
    Dim _statusText As Object
    Dim _extraText1 As Object
    Dim _extraText2 As Object
    Dim _extraText3 As Object
    Dim _extraText4 As Object
    Dim _extraText5 As Object
    Dim _extraText6 As Object
    Dim _extraText7 As Object
    Dim _extraText8 As Object
    Dim _extraText9 As Object
    Dim _extraText10 As Object
    Dim _extraText11 As Object
    Dim _extraText12 As Object
    Dim _messageText As Object
    Dim _helpText As Object
    Dim _extraText13 As Object
    Dim _extraText14 As Object
    ''' <summary>
    ''' This is set by the constructor and set again by ShowLicenseForm on the instance it is called
    ''' on.
    ''' </summary>
    Private _activation As RenbeRel.Class_WPActivation

    <DebuggerNonUserCode()> _
    Public Sub New(ByRef licenseWp As RenbeRel.Class_WPActivation)

        'Esegue la chiamata necessaria alla finestra di progettazione.
        InitializeComponent()

        'Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        _activation = licenseWp

        ' Activated fires each time the window gains focus, after Load on first display, so the
        ' fields are reloaded repeatedly. The labels are only set in Load, though.
        AddHandler Me.Activated, AddressOf ActivationWindow_Activated

    End Sub

    Public Sub ShowLicenseForm(ByRef licenseWP As RenbeRel.Class_WPActivation, ByRef tipo As Object)
        Dim nuovo As ActivationWindow

        _activation = licenseWP
        ' Out-of-range values are forced to 1, so tipo 5 becomes modal. Because tipo is ByRef, the
        ' caller's variable is rewritten too. Values from 0 up to just under 1, such as 0.5, fall
        ' to the modeless branch.
        If tipo > 1 Or tipo < 0 Then
            tipo = 1
        End If
        If tipo = 1 Then
            nuovo = New ActivationWindow(licenseWP)
            ' ShowDialog blocks until the new window is hidden or closed.
            nuovo.ShowDialog()

        Else
            nuovo = New ActivationWindow(licenseWP)
            nuovo.Show()
        End If

    End Sub

    Private Sub ActivationWindow_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This undoes any move of StatusPanel each time focus returns.
        Me.StatusPanel.Left = 590
        Call LoadTexts()
    End Sub

    Private Sub ActivationWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadTexts()

        Me.StatusPanel.Left = 590
        Me.HelpPanel.Top = 400
        Me.AlertPanel.Left = 590



        Dim myAssembly As Assembly = Assembly.GetExecutingAssembly()
        ' The version comes from the file metadata of the running assembly's location, not from
        ' its AssemblyName.
        Dim ass As FileVersionInfo = FileVersionInfo.GetVersionInfo(myAssembly.Location)
        Dim _assemblyVersion As String = ass.ProductVersion

        Me.AlertMessageLabel.Text = CStr(_alertText)
        Me.StatusLabel.Text = CStr(_statusText)
        ' The header text gets the current calendar year appended, so it changes each year.
        Me.HeaderLabel.Text = ResourceStrings.LookupString(47630) & CStr(Year(Now))
        Me.HelpLabel.Text = CStr(_helpText)
        Me.MessageTextBox.Text = CStr(_messageText)


        Me.VersionLabel.Text = ResourceStrings.LookupString(47665) & _assemblyVersion
        Me.VersionLabel.Font = New Font(ResourceStrings.LookupString(47669), 8.75F, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    ''' <summary>
    ''' This is public, so callers can refresh the fields. Each field gets dap's result for a fixed
    ''' index and a resource lookup.
    ''' </summary>
    Public Sub LoadTexts()

        _extraText6 = ProxyCatalog.dap(53, ResourceStrings.LookupString(47640))
        _extraText7 = ProxyCatalog.dap(51, ResourceStrings.LookupString(46497))

        _extraText2 = ProxyCatalog.dap(62, ResourceStrings.LookupString(46525))
        _statusText = ProxyCatalog.dap(64, ResourceStrings.LookupString(46471))
        _messageText = ProxyCatalog.dap(61, ResourceStrings.LookupString(46571))
        _extraText1 = ProxyCatalog.dap(57, ResourceStrings.LookupString(46558))
        _extraText12 = ProxyCatalog.dap(60, ResourceStrings.LookupString(46390))
        _extraText5 = ProxyCatalog.dap(55, ResourceStrings.LookupString(46363))
        _extraText10 = ProxyCatalog.dap(58, ResourceStrings.LookupString(46446))
        _helpText = ProxyCatalog.dap(63, ResourceStrings.LookupString(46437))
        _extraText14 = ProxyCatalog.dap(66, ResourceStrings.LookupString(46403))
        _alertText = ProxyCatalog.dap(65, ResourceStrings.LookupString(46421))


        _extraText4 = ProxyCatalog.dap(50, ResourceStrings.LookupString(46261))
        _extraText11 = ProxyCatalog.dap(59, ResourceStrings.LookupString(46209))
        _extraText9 = ProxyCatalog.dap(54, ResourceStrings.LookupString(46310))
        _extraText8 = ProxyCatalog.dap(52, ResourceStrings.LookupString(46324))
        _extraText3 = ProxyCatalog.dap(56, ResourceStrings.LookupString(46278))

    End Sub

    Private Sub HeaderLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeaderLogo.Click
        Dim link As String
        link = ProxyCatalog.dap(31, ResourceStrings.LookupString(47760))
        ' Process.Start hands the returned string to the shell.
        Process.Start(link)
    End Sub

    Private Sub ActivationWindow_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
    End Sub

    Private Sub HelpLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpLabel.Click
        MsgBox(ProxyCatalog.dap(67, ResourceStrings.LookupString(46081)), MsgBoxStyle.Information)
    End Sub

    Private Sub HelpLabel_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HelpLabel.MouseMove
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        ' Hide keeps the instance alive for reuse. For a window opened by ShowDialog, hiding it
        ' also ends the modal wait in ShowLicenseForm.
        Me.Hide()
    End Sub

End Class
