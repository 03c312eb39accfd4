' Puts a user/login button on a C1Ribbon configuration toolbar. AttachToC1Ribbon builds it through
' GetC1RibbonButton and can add a blank label after it as spacing. The button copies its image and
' caption from the ControlsManager's Manager, and refreshes them whenever the current user
' changes. On click it opens the logged panel beside the ribbon or the login form.
Imports C1.Win.C1Ribbon
Imports CyveVel
Imports CyveVel.Model
Imports GeoDropBoxLogin
Imports GeoDropBoxLogin.classes

Module Module_GeoDropBox
    ''' <summary>
    ''' Eight spaces shown in a label, so the button does not sit against the next toolbar item.
    ''' </summary>
    Private ReadOnly _fakePadding As String = "        "

    Public Function AttachToC1Ribbon(cMng As ControlsManager, ribbon As C1Ribbon, Optional addPadding As Boolean =
        True) As RibbonButton
        Dim btn As RibbonButton = GetC1RibbonButton(cMng)
        ribbon.ConfigToolBar.Items.Add(btn)
        If addPadding Then ribbon.ConfigToolBar.Items.Add(New RibbonLabel(_fakePadding))
        Return btn
    End Function

    Public Function GetC1RibbonButton(cMng As ControlsManager) As RibbonButton
        Return New CustomC1Button(cMng)
    End Function

    Public Class CustomC1Button
        Inherits RibbonButton
        Private ReadOnly cMng As ControlsManager

        Public Sub New(cMng As ControlsManager)
            Me.cMng = cMng
            LargeImage = cMng.Manager.GetImage()
            SmallImage = LargeImage
            Text = Languages.GetNoUserString()
            AddHandler Me.cMng.Manager.CurrentUserChangedEvent, AddressOf Manager_CurrentUserChangedEvent
        End Sub

        Private Sub Manager_CurrentUserChangedEvent(sender As Object, e As Utente)
            ' The sender must be an SDKManager, or this cast throws.
            Text = DirectCast(sender, SDKManager).GetNameSurname.Trim()
            LargeImage = DirectCast(sender, SDKManager).GetImage()
            SmallImage = LargeImage
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            Const loggedState As Boolean = True
            MyBase.OnClick(e)

            ' A Boolean matched against True, so Case Else handles every not-logged state.
            Select Case cMng.Logged
                Case loggedState
                    ' Example: ribbon at screen x 100 and 800 wide gives x = 900. y sits 25 pixels
                    ' lower, or 50 when the Qat is visible.
                    Dim x As Object = (Ribbon.PointToScreen(Ribbon.Location).X + Ribbon.Width)
                    Dim delta As Integer = 25
                    If Ribbon.Qat.Visible Then delta += 25
                    Dim y As Object = (Ribbon.PointToScreen(Ribbon.Location).Y + delta)
                    cMng.ShowLoggedPanel(CInt(x), CInt(y))
                Case Else
                    cMng.ShowLoginForm()
            End Select
        End Sub
    End Class
End Module
