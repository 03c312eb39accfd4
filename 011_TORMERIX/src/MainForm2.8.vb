Partial Friend Class MainForm2
    Inherits Form

    Private Sub RunStartupSequence(sender As Object, e As EventArgs) Handles LastRibbonButton.Click
        OnCommandClicked(sender, e)
    End Sub  'Private Sub RunStartupSequence(sender As Object, e As EventArgs) Handles LastRibbonButton.Click

    Private Sub HandleFormClosing(sender As Object, e As FormClosingEventArgs)

        Dim cancelled As Boolean = e.Cancel
        Dim reason As CloseReason = CType(CInt(e.Cancel), CloseReason)
        cancelled = CBool(ShowConfirmation())
        Dim abort As Boolean = cancelled
        If (abort) Then
            e.Cancel = True
            Return
        End If
        Dim frm As Form
        ' The list is a snapshot, because closing a form removes it from Application.OpenForms
        ' while the loop is running.
        For Each frm In Application.OpenForms.Cast(Of Form)().ToList()
            ' Only MDI children are closed, and any form whose name matches this resource string
            ' is left open.
            If frm.Name <> ResourceStrings.LookupString(8206) Then
                If frm.MdiParent IsNot Nothing Then
                    frm.Close()
                End If
            End If
        Next
        ' The shared context is cleared before the recent-files list is written.
        WeightMath.SharedContext = Nothing
        TORMERIX.RecentDocument.WriteRecentFile()
    End Sub  'Private Sub HandleFormClosing(sender As Object, e As FormClosingEventArgs)

    Private Sub OnKeyPressIgnored(sender As Object, e As KeyPressEventArgs)

    End Sub  'Private Sub OnKeyPressIgnored(sender As Object, e As KeyPressEventArgs)

    Private Sub HandleEnterKeyPress(sender As Object, e As KeyPressEventArgs) Handles SecondTextBox.KeyPress
        ' Enter sends the whole current text to the status-bar handler.
        If (e.KeyChar = ChrW(Keys.Return)) Then
            TORMERIX.ClassPub.BarraNavigazione.BarraStato_TxtInfo_Change(SecondTextBox.[Text])
        End If
    End Sub  'Private Sub HandleEnterKeyPress(sender As Object, e As KeyPressEventArgs) Handles SecondTextBox.KeyPress

    Private Sub HandleInfoTextChanged(sender As Object, e As EventArgs) Handles SecondTextBox.TextChanged
        ' The handler reacts only while the text contains this marker.
        If (SecondTextBox.[Text].Contains(ResourceStrings.LookupString(8197))) Then
            ' If the handler returns an empty string, the text stays as typed.
            If (Not TORMERIX.ClassPub.BarraNavigazione Is Nothing) Then
                Dim newText As String
                newText = TORMERIX.ClassPub.BarraNavigazione.BarraStato_TxtInfo_Change(SecondTextBox.Text)
                If (Len(newText) > 0) Then
                    ' Assigning Text raises TextChanged again, so this handler runs once more on
                    ' the new text.
                    SecondTextBox.[Text] = newText
                End If
                Return
            End If
        End If
    End Sub  'Private Sub HandleInfoTextChanged(sender As Object, e As EventArgs) Handles SecondTextBox.TextChanged

    Private Sub HandleKeyPressFilter(sender As Object, e As KeyPressEventArgs) Handles FirstTextBox.KeyPress
        ' The key character is compared as a one-character string, so it can match only when the
        ' looked-up string has a single character.
        If (CStr(e.KeyChar) = ResourceStrings.LookupString(8219)) Then
            OnCommandClicked(sender, e)
        End If
    End Sub  'Private Sub HandleKeyPressFilter(sender As Object, e As KeyPressEventArgs) Handles FirstTextBox.KeyPress

    Private Sub OpenWebsite(sender As Object, e As EventArgs) Handles FifthRibbonButton2.Click
        System.Diagnostics.Process.Start(ResourceStrings.LookupString(8217))
    End Sub  'Private Sub OpenWebsite(sender As Object, e As EventArgs) Handles FifthRibbonButton2.Click

    Private Sub InitializeRibbon(sender As Object, e As EventArgs)
        Dim currentLanguage As String = Dormeto.Translation.ClassTranslate.Translate().CurrentLanguage
        ' The login UI is English when the upper-cased current language equals this resource
        ' string, and Italian for any other language.
        Controls = New GeoDropBoxLogin.ControlsManager(If((Dormeto.Translation.ClassTranslate.Translate().CurrentLanguage.ToUpper() = ResourceStrings.LookupString(8290)), GeoDropBoxLogin.classes.Languages.LanguageTags.ENG, GeoDropBoxLogin.classes.Languages.LanguageTags.IT))
        Dim loginButton As C1.Win.C1Ribbon.RibbonButton = RibbonFactory.AddLoginButton(Controls, MainRibbon, True)
        ' Files picked in the cloud explorer come back through this event.
        AddHandler Controls.GeoDropBoxOpenEvent, New EventHandler(Of String)(AddressOf OnGeoDropBoxOpen)

        '---------------------------------------------------------------------------
        Dim hideLicenseInfo As Boolean
        hideLicenseInfo = TORMERIX.ClassRegistrazione.NascondiInfoLicenza()
        ' When license info is hidden, both the cloud explorer button and the login button are
        ' hidden.
        If (hideLicenseInfo) Then
            '---------------------------------------------------------------------------
            SixthRibbonButton2.Visible = False
            loginButton.Visible = False
        End If
    End Sub  'Private Sub InitializeRibbon(sender As Object, e As EventArgs)

    Public Sub OnGeoDropBoxOpen(sender As Object, fileName As String)
        ' The file is opened before ProjectName is set to its name.
        HandleFileSelection(fileName)
        ReportUtilities.ProjectName = fileName
    End Sub  'Public Sub OnGeoDropBoxOpen(sender As Object, fileName As String)

    Public Sub OpenExplorer()
        Dim parts As Object
        Dim second As String
        Dim third As String
        Dim first As String
        ' The account string splits on '*' into three fields. For example, "a*b*c" gives "a", "b"
        ' and "c".
        parts = ReportUtilities.Labels.CloudAccount.Split(New Char() {"*"c})
        ' UBound equal to 2 means exactly three fields. Any other count leaves all three fields
        ' empty.
        Dim hasThreeParts As Boolean = UBound(parts) = 2
        If (hasThreeParts) Then
            first = CStr(parts(0))
            second = CStr(parts(1))
            third = CStr(parts(2))

        Else
            third = ""
            first = ""
            second = ""
        End If

        ' Any exception from the explorer is caught and dropped here.
        Try
            Controls.ShowExplorer(ReportUtilities.ProjectName, {ResourceStrings.LookupString(8295)}, second, third, ReportUtilities.Labels.CloudFolder)

        Catch [error] As Exception

        End Try
    End Sub  'Public Sub OpenExplorer()

    Private Sub OnOpenExplorerClick(sender As Object, e As EventArgs) Handles SixthRibbonButton2.Click
        OpenExplorer()
    End Sub  'Private Sub OnOpenExplorerClick(sender As Object, e As EventArgs) Handles SixthRibbonButton2.Click

    Private Sub ShowAbout(sender As Object, e As EventArgs) Handles SecondRibbonButton2.Click
        TORMERIX.ClassRegistrazione.MostraAbout()
    End Sub  'Private Sub ShowAbout(sender As Object, e As EventArgs) Handles SecondRibbonButton2.Click

    Private Sub RunUpdate(sender As Object, e As EventArgs) Handles ThirdRibbonButton2.Click
        TORMERIX.ClassPub.Aggiornamenti.EseguiAggiornamentoGPA_WP()
    End Sub  'Private Sub RunUpdate(sender As Object, e As EventArgs) Handles ThirdRibbonButton2.Click

End Class  'Partial Friend Class MainForm2
