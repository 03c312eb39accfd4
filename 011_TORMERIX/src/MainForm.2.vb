' Dialog that shows layer data in a tree and three grids, and stores the user's choices in
' ReportUtilities. Both layer buttons change FrameSolver.Model.Layers first, then rebuild the tree
' from it and refresh the grids, so the view matches the changed model. Confirming stores the grid
' flag and language before closing, so they outlast the form.
Partial Friend Class MainForm
    Inherits Form

#Region "Designer Code..."
    Friend WithEvents NavTree As TreeView
    Friend WithEvents ResultGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents DetailGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents SummaryGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Images As ImageList
    Friend WithEvents FilterBox As ComboBox
    Friend WithEvents OkButton2 As Button
    Friend WithEvents CancelButton2 As Button
#End Region
    Private Sub ConfirmClick(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click
        ReportUtilities.ShowGrid = True
        ' The language is stored as the text of the selected index: the third entry gives "2", and
        ' no selection gives "-1".
        ReportUtilities.Labels.Language = CStr(FilterBox.SelectedIndex)
        Close()
    End Sub
    Private Sub ApplyTemplate(ByVal sender As Object, ByVal e As EventArgs) Handles FirstButton.Click
        RemoveItemAt(FrameSolver.Model.Layers)
        PopulateTree(FrameSolver.Model.Layers)
        RefreshGrids()
    End Sub
    Private Sub ResetLayout(ByVal sender As Object, ByVal e As EventArgs) Handles CancelButton.Click
        ReportUtilities.InitializeLayers()
        PopulateTree(FrameSolver.Model.Layers)
        RefreshGrids()
    End Sub
    Private Sub HandleIdle(ByVal sender As Object, ByVal e As EventArgs) Handles ThirdButton.Click
    End Sub
    Private Sub LoadHeaders()

        ' Column 1 of row 0 gets a column heading, and column 0 of rows 1 to 4 gets row headings.
        With _converter
            .TextMatrix(1, 0) = AppHelper.Translate(484, ResourceStrings.LookupString(26804))
            .TextMatrix(2, 0) = AppHelper.Translate(296, ResourceStrings.LookupString(27004))
            .TextMatrix(3, 0) = AppHelper.Translate(100291, ResourceStrings.LookupString(26810))
            .TextMatrix(0, 1) = AppHelper.Translate(100293, ResourceStrings.LookupString(26971))
            .TextMatrix(4, 0) = AppHelper.Translate(295, ResourceStrings.LookupString(26952))
        End With
    End Sub
End Class
