' Builds the ribbon's login button, which shows the signed-in user's name and picture and opens
' either a login form or a user panel when clicked. AddLoginButton gets the button from
' CreateLoginButton, appends it to the ribbon's configuration toolbar, optionally adds a text
' label after it, and returns the button so the caller can hide it later. The button subscribes to
' the manager's user-changed event in its constructor, so its text and images follow whichever
' user the SDK manager reports.
Imports C1.Win.C1Ribbon

Friend Module RibbonFactory

    ''' <summary>
    ''' Looked up once, when the module is first used, and shared by every label this module adds.
    ''' </summary>
    Private ReadOnly LoginLabelText As String = ResourceStrings.LookupString(8314)

    Public Function AddLoginButton(manager As GeoDropBoxLogin.ControlsManager, ribbon As C1Ribbon, Optional addLabel As Boolean = True) As RibbonButton
        Dim button As RibbonButton = CreateLoginButton(manager)
        ribbon.ConfigToolBar.Items.Add(button)
        Dim showLabel As Boolean = addLabel
        If (showLabel) Then
            ' Added after the button, so the label comes next in the toolbar's item order.
            ribbon.ConfigToolBar.Items.Add(New RibbonLabel(LoginLabelText))
        End If
        Return button
    End Function  'Public Function AddLoginButton(manager As GeoDropBoxLogin.ControlsManager, ribbon As C1Ribbon, Optional addLabel As Boolean = True) As RibbonButton

    Public Function CreateLoginButton(manager As GeoDropBoxLogin.ControlsManager) As RibbonButton
        Return New LoginButton(manager)
    End Function  'Public Function CreateLoginButton(manager As GeoDropBoxLogin.ControlsManager) As RibbonButton

    Public Class LoginButton
        Inherits RibbonButton
        Private ReadOnly _manager As GeoDropBoxLogin.ControlsManager

        Public Sub New(manager As GeoDropBoxLogin.ControlsManager)
            _manager = manager
            Me.LargeImage = manager.Manager.GetImage()
            Me.SmallImage = Me.LargeImage
            Me.Text = GeoDropBoxLogin.classes.Languages.GetNoUserString()
            AddHandler _manager.Manager.CurrentUserChangedEvent, New EventHandler(Of CyveVel.Model.Utente)(AddressOf OnCurrentUserChanged)
        End Sub  'Public Sub New(manager As GeoDropBoxLogin.ControlsManager)

        Private Sub OnCurrentUserChanged(sender As Object, user As CyveVel.Model.Utente)
            ' The name and image come from the sender, cast to SDKManager; the user argument is
            ' not read, and a sender of another type makes CType throw.
            Me.Text = CType(sender, GeoDropBoxLogin.classes.SDKManager).GetNameSurname().Trim()
            Me.LargeImage = CType(sender, GeoDropBoxLogin.classes.SDKManager).GetImage()
            Me.SmallImage = Me.LargeImage
        End Sub  'Private Sub OnCurrentUserChanged(sender As Object, user As CyveVel.Model.Utente)

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            ' A click with no one logged in only opens the login form; the panel below is shown
            ' only when logged in.
            If (Not _manager.Logged) Then
                _manager.ShowLoginForm()
                Return
            End If

            Dim panelX As Object
            Dim panelY As Object
            ' The panel sits at the ribbon's right edge, 25 pixels down, or 50 when the quick
            ' access toolbar is visible; e.g. a screen point of (100,200) and width 800 give
            ' (900,225), or (900,250) with that toolbar showing.
            Dim location As System.Drawing.Point = MyBase.Ribbon.PointToScreen(MyBase.Ribbon.Location)
            panelX = location.X + MyBase.Ribbon.Width
            Dim offset As Integer = 25
            Dim qatVisible As Boolean = MyBase.Ribbon.Qat.Visible
            If (qatVisible) Then
                offset += 25
            End If
            location = MyBase.Ribbon.PointToScreen(MyBase.Ribbon.Location)
            panelY = location.Y + offset

            _manager.ShowLoggedPanel(CInt(panelX), CInt(panelY))
        End Sub  'Protected Overrides Sub OnClick(e As EventArgs)
    End Class  'Public Class LoginButton
End Module  'Friend Module RibbonFactory
