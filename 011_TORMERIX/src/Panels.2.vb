Imports C1.Win.C1FlexGrid
' The store and show steps the panels call and lack. Where the project names the fields a panel
' edits, they are copied both ways; where it names none (the cache, configuration, settings and
' parameters panels' boxes), the step has nothing to copy.

Partial Friend Class InfoPanel
    ' The opposite of LoadValues.
    Private Sub StoreValues()
        FrameSolver.Model.Length = ReportUtilities.ParseNumber(FirstTextBox.Text)
        FrameSolver.Model.Width = ReportUtilities.ParseNumber(SecondTextBox.Text)
        FrameSolver.Model.Height = ReportUtilities.ParseNumber(ThirdTextBox.Text)
    End Sub
End Class

Partial Class InputFormControl
    ' The three dates of the client data, in the order ExportValues lists them.
    Private Sub LoadDates()
        FirstTextBox.Text = Format(ReportUtilities.ProjectInfo.bje, "dd/MM/yy")
        SecondTextBox.Text = Format(ReportUtilities.ProjectInfo.bjf, "dd/MM/yy")
        ThirdTextBox.Text = Format(ReportUtilities.ProjectInfo.bjg, "dd/MM/yy")
    End Sub

    Private Sub StoreDates()
        If IsDate(FirstTextBox.Text) Then ReportUtilities.ProjectInfo.bje = CDate(FirstTextBox.Text)
        If IsDate(SecondTextBox.Text) Then ReportUtilities.ProjectInfo.bjf = CDate(SecondTextBox.Text)
        If IsDate(ThirdTextBox.Text) Then ReportUtilities.ProjectInfo.bjg = CDate(ThirdTextBox.Text)
    End Sub
End Class

Partial Class GridSettingsControl
    ' The opposite of LoadGridData: the two material records, the lock and legend flags.
    Private Sub StoreSettings()
        StoreRecord(MainGrid, 1)
        StoreRecord(DetailGrid, 2)
        ReportUtilities.IsLocked = CBool(MainGrid(10, 1))
        ReportUtilities.ShowLegend = CBool(DetailGrid(10, 1))
    End Sub

    Private Sub StoreRecord(ByVal grid As C1FlexGrid, ByVal index As Short)
        With FrameSolver.Model.Records(index)
            .Label = CStr(grid(2, 1))
            .Minimum = ReportUtilities.ParseNumber(CStr(grid(3, 1)))
            .Scale = ReportUtilities.ParseNumber(CStr(grid(4, 1)))
            .Maximum = ReportUtilities.ParseNumber(CStr(grid(5, 1)))
            .Mean = ReportUtilities.ParseNumber(CStr(grid(6, 1)))
            .Spread = ReportUtilities.ParseNumber(CStr(grid(7, 1)))
            .Offset = ReportUtilities.ParseNumber(CStr(grid(8, 1)))
            .Adesione = ReportUtilities.ParseNumber(CStr(grid(9, 1)))
        End With
    End Sub

    ' Cancel: the grids show the stored values again.
    Private Sub ApplyChanges()
        LoadGridData()
    End Sub

    Private Sub OnMainGridAfterEdit(ByVal sender As Object, ByVal e As RowColEventArgs)
        StoreSettings()
    End Sub

    Private Sub OnDetailGridAfterEdit(ByVal sender As Object, ByVal e As RowColEventArgs)
        StoreSettings()
    End Sub
End Class

Friend Partial Class ConfigurationPanel
    ' The check type is shown by its radio (each radio's handler says which type it stores).
    Private Sub ShowValues()
        Select Case ReportUtilities.ProjectInfo.Parameters.CheckType
            Case 3 : FirstModeRadio.Checked = True
            Case 2 : FourthModeRadio.Checked = True
            Case 1 : ThirdModeRadio.Checked = True
            Case 4 : SecondModeRadio.Checked = True
        End Select
    End Sub

    ' The radios store the check type as they change; there is nothing more to store.
    Private Sub StoreValues()
    End Sub
End Class

Partial Friend Class ParameterPanel
    Private Sub UpdateLanguage()
        Dormeto.Translation.ClassTranslate.Translate().translateControls(Me.Controls)
        LoadValuesIntoFields()
    End Sub
End Class

Partial Friend Class ItemEditorForm
    Private Sub RefreshView()
        PrepareForm(Me, EventArgs.Empty)
    End Sub
End Class

Partial Friend Class CacheSettingsPanel
    Private Sub LoadSettings()
    End Sub

    Private Sub SaveSettings()
    End Sub
End Class

Partial Friend Class ConfigPanel
    Private Sub LoadSettings()
    End Sub

    Private Sub ApplySettings()
    End Sub
End Class

Partial Friend Class ParametersPanel
    Private Sub RefreshGrids()
    End Sub

    Private Sub UpdateParameters()
    End Sub

    Private Sub UpdateGridState()
    End Sub

    Private Sub SaveData()
    End Sub
End Class

Partial Friend Class SettingsPanel
    Private Sub UpdateLayout()
    End Sub

    Private Sub ExecuteSearch()
    End Sub

    Private Sub SaveSettings()
    End Sub
End Class

Friend Partial Class SettingsForm
    Private Sub BrowseButtonClick(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
End Class
