' Adds a user-profile button to a ribbon's configuration toolbar, optionally followed by a label,
' and returns it. The button shows the login manager's picture and user name, refreshes them on
' its current-user event, and on click opens either the logged-in panel beside the ribbon or the
' login form.
Imports GeoDropBoxLogin
Imports CyveVel.Model

Module Module_GeoDropBox

    Private ReadOnly strGroupName As String = ""

    Public Function AttachToC1Ribbon(ByVal loginControls As GeoDropBoxLogin.ControlsManager, ByVal targetRibbon As C1.Win.C1Ribbon.C1Ribbon, Optional ByVal showGroup As Boolean = True) As C1.Win.C1Ribbon.RibbonButton

        Dim btnUserProfile As C1.Win.C1Ribbon.RibbonButton = GetC1RibbonButton(loginControls)
        targetRibbon.ConfigToolBar.Items.Add(btnUserProfile)
        ' The label's text comes from strGroupName and is added only when showGroup is True, after
        ' the button.
        If showGroup Then targetRibbon.ConfigToolBar.Items.Add(New C1.Win.C1Ribbon.RibbonLabel(strGroupName))

        Return btnUserProfile

    End Function

    Public Function GetC1RibbonButton(ByVal loginControls As GeoDropBoxLogin.ControlsManager) As C1.Win.C1Ribbon.RibbonButton

        Return New CustomC1Button(loginControls)

    End Function

    Public Class CustomC1Button : Inherits C1.Win.C1Ribbon.RibbonButton

        Private ReadOnly _loginControls As GeoDropBoxLogin.ControlsManager

        Public Sub New(ByVal loginControls As GeoDropBoxLogin.ControlsManager)

            MyBase.New()

            Me._loginControls = loginControls
            Me.LargeImage = loginControls.Manager.GetImage()
            Me.SmallImage = Me.LargeImage
            MyBase.Text = GeoDropBoxLogin.classes.Languages.GetNoUserString()

            AddHandler Me._loginControls.Manager.CurrentUserChangedEvent, AddressOf Manager_CurrentUserChangedEvent

        End Sub

        Private Sub Manager_CurrentUserChangedEvent(sender As Object, user As CyveVel.Model.Utente)
            ' The new text and image are read from the sender cast to SDKManager; the user
            ' argument is not used.
            MyBase.Text = CType(sender, GeoDropBoxLogin.classes.SDKManager).GetNameSurname().Trim()
            Me.LargeImage = CType(sender, GeoDropBoxLogin.classes.SDKManager).GetImage()
            Me.SmallImage = Me.LargeImage
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)

            MyBase.OnClick(e)

            If _loginControls.Logged = True Then

                Dim ptBase As Point = MyBase.Ribbon.PointToScreen(MyBase.Ribbon.Location)

                ' The panel is placed at the ribbon's right edge, 25 pixels down, or 50 when the
                ' quick access toolbar is visible: with a screen point of (100,200) and width 800
                ' that gives (900,225) or (900,250).
                Const _TO_DROP_DOWN As Integer = 25
                Dim ptX As Integer = ptBase.X + MyBase.Ribbon.Width
                Dim dropDown As Integer = _TO_DROP_DOWN
                If MyBase.Ribbon.Qat.Visible Then dropDown += _TO_DROP_DOWN
                ptBase = MyBase.Ribbon.PointToScreen(MyBase.Ribbon.Location)
                Dim ptY As Integer = ptBase.Y + dropDown

                _loginControls.ShowLoggedPanel(ptX, ptY)

            Else
                _loginControls.ShowLoginForm()
            End If

        End Sub

    End Class

End Module
