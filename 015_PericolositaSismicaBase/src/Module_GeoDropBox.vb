''' <summary>
''' Builds a ribbon button tied to a GeoDropBoxLogin controls manager and places it on a ribbon's
''' configuration toolbar. The button takes its picture and caption from the manager and refreshes
''' them when the current user changes. On click it either opens the logged-in panel beside the
''' ribbon or shows the login form, depending on the manager's Logged flag.
''' </summary>
Module Module_GeoDropBox

    ''' <summary>
    ''' Eight spaces; used as a label's text, they only take up width after the button.
    ''' </summary>
    Private ReadOnly _fakePadding As String = "        "

    ''' <summary>
    ''' Adds the button first and the optional spacer label after it, then returns the button so the
    ''' caller can keep a reference to it.
    ''' </summary>
    Public Function AttachToC1Ribbon(ByVal cMng As GeoDropBoxLogin.ControlsManager, ByVal ribbon As C1.Win.C1Ribbon.C1Ribbon, Optional ByVal addPadding As Boolean = True) As C1.Win.C1Ribbon.RibbonButton
        Dim C1Button = GetC1RibbonButton(cMng)
        ribbon.ConfigToolBar.Items.Add(C1Button)
        If (addPadding) Then ribbon.ConfigToolBar.Items.Add(New C1.Win.C1Ribbon.RibbonLabel(_fakePadding)) ' fake padding in a barbaric way
        Return C1Button
    End Function

    Public Function GetC1RibbonButton(ByVal cMng As GeoDropBoxLogin.ControlsManager) As C1.Win.C1Ribbon.RibbonButton
        Return New CustomC1Button(cMng)
    End Function

    Public Class CustomC1Button
        Inherits C1.Win.C1Ribbon.RibbonButton
        Private ReadOnly cMng As GeoDropBoxLogin.ControlsManager
        Public Sub New(ByVal cMng As GeoDropBoxLogin.ControlsManager)
            Me.cMng = cMng
            Me.LargeImage = cMng.Manager.GetImage()
            Me.SmallImage = Me.LargeImage
            Me.Text = GeoDropBoxLogin.classes.Languages.GetNoUserString()
            ' From here on, the caption and images follow the manager's current user.
            AddHandler Me.cMng.Manager.CurrentUserChangedEvent, AddressOf Manager_CurrentUserChangedEvent
        End Sub

        ''' <summary>
        ''' Reads the name and image from the sender cast to SDKManager, not from the Utente
        ''' argument, and trims spaces from the name.
        ''' </summary>
        Private Sub Manager_CurrentUserChangedEvent(sender As Object, e As CyveVel.Model.Utente)
            Me.Text = DirectCast(sender, GeoDropBoxLogin.classes.SDKManager).GetNameSurname.Trim
            Me.LargeImage = DirectCast(sender, GeoDropBoxLogin.classes.SDKManager).GetImage()
            Me.SmallImage = Me.LargeImage
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            If (cMng.Logged = True) Then
                ' Adds the ribbon width to the screen X, so the panel opens at the ribbon's right
                ' side.
                Dim posX = Me.Ribbon.PointToScreen(Me.Ribbon.Location).X + Me.Ribbon.Width
                Dim HeightOffset = 25 'tabs
                ' The offset is 25 for the tabs alone and becomes 50 when the quick access toolbar
                ' is visible.
                If (Me.Ribbon.Qat.Visible) Then HeightOffset += 25 'header visible
                Dim posY = Me.Ribbon.PointToScreen(Me.Ribbon.Location).Y + HeightOffset
                cMng.ShowLoggedPanel(posX, posY)
            Else
                cMng.ShowLoginForm()
            End If

        End Sub
    End Class

End Module
