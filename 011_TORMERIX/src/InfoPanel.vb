''' <summary>
''' Shows the model's length, width and height in three text boxes and lets the user copy them as a
''' text block, confirm, or exit. On load the controls are translated, the boxes are filled, and the
''' website button's visibility is set from a stored setting. Confirm calls StoreValues and sets
''' ReportUtilities.ShowGrid. Exit runs the same confirm path before asking the main form to close
''' the panel.
''' </summary>
Friend Class InfoPanel

    Public Sub ReloadValues()
        Me.LoadValues()
    End Sub

    Private Sub OnConfirmClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ConfirmButton.Click
        StoreValues()
        ReportUtilities.ShowGrid = True
    End Sub

    Public Sub OnCopyClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyButton.Click
        Me.CopyValues()
    End Sub

    Private Sub InfoPanel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dormeto.Translation.ClassTranslate.Translate().translateControls(Me.Controls)

        LoadValues()

        ' The button appears only when the stored setting equals the looked-up string; a missing
        ' setting reads as "" and so keeps it hidden.
        WebsiteButton.Visible = GetSetting(TORMERIX.ClassPub.Aggiornamenti.KeyReg, ResourceStrings.LookupString(37600), ResourceStrings.LookupString(37631), "") = ResourceStrings.LookupString(37622)
    End Sub

    Public Sub LoadValues()
        ' The "0.00" format rounds to two decimals, so a length of 3.456 shows as "3.46".
        FirstTextBox.Text = Format(FrameSolver.Model.Length, "0.00")
        SecondTextBox.Text = Format(FrameSolver.Model.Width, "0.00")
        ThirdTextBox.Text = Format(FrameSolver.Model.Height, "0.00")
    End Sub

    Private Sub CopyValues()
        Dim Descrizione As Object
        Dim Desc(20) As String
        Dim i As Object
        Dim j As Short
        Dim Temp As String

        'Proprietà geometriche
        j = 0
        ' Slot 1 holds the heading and slots 2 to 4 hold the three dimensions; slot 0 is never
        ' filled.
        Desc(j + 1) = ResourceStrings.LookupString(37387)
        j = j + 1
        Desc(j + 1) = ResourceStrings.LookupString(37582) & Format(FrameSolver.Model.Length, ResourceStrings.LookupString(37437)) & ResourceStrings.LookupString(37424)
        Desc(j + 2) = ResourceStrings.LookupString(37400) & Format(FrameSolver.Model.Width, ResourceStrings.LookupString(37437)) & ResourceStrings.LookupString(37424)
        Desc(j + 3) = ResourceStrings.LookupString(37449) & Format(FrameSolver.Model.Height, ResourceStrings.LookupString(37437)) & ResourceStrings.LookupString(37424)
        j = j + 3
        ' With j = 4 the array is trimmed to indices 0 to 4, so UBound returns 4 below.
        ReDim Preserve Desc(j)

        ' The loop starts at 1 to skip the unused slot 0 and puts the separator string after every
        ' line.
        For i = 1 To UBound(Desc)
            Temp = Temp & Desc(i) & ResourceStrings.LookupString(36263)
        Next i
        Temp = Temp & ResourceStrings.LookupString(36263)
        CallByName(CallByName(Descrizione, ResourceStrings.LookupString(36260), CallType.Get), ResourceStrings.LookupString(36279), CallType.Let, CallByName(CallByName(Descrizione, ResourceStrings.LookupString(36260), CallType.Get), ResourceStrings.LookupString(36279), CallType.Get) + Temp)
        CallByName(Descrizione, ResourceStrings.LookupString(36234), CallType.Method)
    End Sub

    Private Sub OnHelpClick(sender As Object, e As EventArgs) Handles HelpButton.Click
        AppHelper.ShowHelpTopic(Me, 2003L, "")
    End Sub

    Private Sub OnWebsiteClick(sender As Object, e As EventArgs) Handles WebsiteButton.Click
        System.Diagnostics.Process.Start(ResourceStrings.LookupString(36237))
    End Sub

    Private Sub OnExitClick(sender As Object, e As EventArgs) Handles ExitButton.Click
        ' Confirming first stores the values and sets ShowGrid before the panel is closed.
        OnConfirmClick(Nothing, Nothing)
        My.Forms.MainForm2.ClosePanel(ResourceStrings.LookupString(36325))
    End Sub
End Class
