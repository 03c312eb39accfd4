''' <summary>
''' Settings panel that shows the model's profile items and column records from FrameSolver.Model in
''' two editable grids and writes them back. On load it sets up the grid headers, positions the
''' preview image, fills both grids and fills the two scale boxes. RebuildCoefficients reads both
''' grids back into the model arrays, then widens every element's Coefficients array by one slot per
''' profile item and column record. The Close and OK buttons both go through RebuildCoefficients.
''' Right-clicking either grid records it in GridHelpers.PrimaryGrid, and the copy and paste menu
''' items act on that grid.
''' </summary>
Friend Class SettingsControl

    ''' <summary>
    ''' Redraws both grids from the model, which overwrites any grid edits not yet applied.
    ''' </summary>
    Public Sub RefreshGrids()
        FillProfileGrid()
        FillColumnGrid()
    End Sub

    Private Sub UpdateModel()
        RebuildCoefficients()
    End Sub

    Private Sub Frm_continuo_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The arguments are ignored, which is why OkButton_Click can pass Nothing for both.
    ''' </summary>
    Private Sub ApplyChanges(ByVal sender As Object, ByVal e As System.EventArgs)
        RebuildCoefficients()
    End Sub

    Private Sub ProfileGrid_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles ProfileGrid.AfterEdit
        GridHelpers.UpdateRowNumber(ProfileGrid, e.Row)
    End Sub

    Private Sub ProfileGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ProfileGrid.MouseDown
        ' Only a right click continues past this check.
        Dim isRightClick As Boolean = e.Button = MouseButtons.Right
        If Not isRightClick Then
            Exit Sub
        End If
        ' PrimaryGrid is shared by both grids and must be set before the menu opens, because the
        ' Copy and Paste handlers read it rather than their sender.
        GridHelpers.PrimaryGrid = ProfileGrid
        AppHelper.ShowContextMenu(ProfileGrid, GridContextMenu)
    End Sub

    Private Sub ColumnGrid_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles ColumnGrid.AfterEdit
        GridHelpers.UpdateRowNumber(ColumnGrid, e.Row)
    End Sub

    Private Sub ColumnGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ColumnGrid.MouseDown
        Dim isRightClick As Boolean = e.Button = MouseButtons.Right
        If Not isRightClick Then
            Exit Sub
        End If
        GridHelpers.PrimaryGrid = ColumnGrid
        AppHelper.ShowContextMenu(ColumnGrid, GridContextMenu)
    End Sub

    Private Sub SettingsControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim hidePreview As Boolean

        Dormeto.Translation.ClassTranslate.Translate().translateControls(Me.Controls)

        ' After Rows.Add the profile grid has 11 rows, row 0 for headers and rows 1 to 10 for
        ' data. The column grid gets only 10, so it has 9 data rows.
        ProfileGrid.Cols.Count = 7
        ProfileGrid.Rows.Count = 10
        ProfileGrid.Rows.Add()
        ProfileGrid(0, 0) = "N."
        ProfileGrid(0, 1) = AppHelper.Translate(374, "Description")
        ProfileGrid(0, 2) = "Alpha"
        ProfileGrid(0, 3) = "Beta"
        ProfileGrid(0, 4) = "Epsilon"
        ProfileGrid(0, 5) = "Gamma"
        ProfileGrid(0, 6) = "ID BACK"
        GridHelpers.ApplyHeaderStyle(ProfileGrid, C1.Win.C1FlexGrid.TextAlignEnum.CenterTop, 40)

        ColumnGrid.Cols.Count = 3
        ColumnGrid.Rows.Count = 10
        ColumnGrid(0, 0) = "N."
        ColumnGrid(0, 1) = AppHelper.Translate(374, "Description")
        ColumnGrid(0, 2) = "Ratio"
        GridHelpers.ApplyHeaderStyle(ColumnGrid, C1.Win.C1FlexGrid.TextAlignEnum.CenterTop, 40)

        ' DisplayMode 1 hides the preview. Otherwise PreviewImage takes over PreviewImageAlt's
        ' bounds and the alternate image is hidden, so only one image ever shows.
        hidePreview = ReportUtilities.ProjectInfo.DisplayMode = 1
        If hidePreview Then
            PreviewImage.Visible = False
        Else
            PreviewImage.Top = PreviewImageAlt.Top
            PreviewImage.Left = PreviewImageAlt.Left
            PreviewImage.Height = PreviewImageAlt.Height
            PreviewImage.Width = PreviewImageAlt.Width
            PreviewImageAlt.Visible = False
        End If

        FillProfileGrid()
        FillColumnGrid()
        FirstValueBox.Text = CStr(FrameSolver.ElementScaleX)
        SecondValueBox.Text = CStr(FrameSolver.ElementScaleY)
    End Sub

    Private Sub FillProfileGrid()
        Dim row As Short
        Dim lastRow As Short
        Dim col As Short

        ' Writes rows 1 to lastRow only, so the grid must already have that many rows. Rows after
        ' lastRow are cleared.
        lastRow = CShort(UBound(FrameSolver.Model.ProfileItems, 1))
        ' Grid row n shows array element n, so element 0 of ProfileItems is never displayed.
        For row = 1 To lastRow
            With ProfileGrid
                ProfileGrid(row, 0) = FrameSolver.Model.ProfileItems(row).Kind
                ProfileGrid(row, 1) = FrameSolver.Model.ProfileItems(row).Description
                ' Values are shown rounded to two decimals, and ReadProfileGrid parses the text
                ' back. For example, 1.234 is displayed as "1.23" and is stored as 1.23 on the
                ' next apply.
                ProfileGrid(row, 2) = Format(FrameSolver.Model.ProfileItems(row).Alpha, "0.00")
                ProfileGrid(row, 3) = Format(FrameSolver.Model.ProfileItems(row).Beta, "0.00")
                ProfileGrid(row, 4) = Format(FrameSolver.Model.ProfileItems(row).Epsilon, "0.00")
                ProfileGrid(row, 5) = Format(FrameSolver.Model.ProfileItems(row).Gamma, "0.00")
                ' The column headed "ID BACK" holds the Delta field.
                ProfileGrid(row, 6) = Format(FrameSolver.Model.ProfileItems(row).Delta, "0.00")
            End With
        Next

        ' Blanks rows left over from a longer earlier list. When lastRow is the last grid row,
        ' this loop does not run.
        For row = lastRow + 1 To ProfileGrid.Rows.Count - 1
            For col = 0 To 6
                ProfileGrid(row, col) = Nothing
            Next
        Next

        ' The loop variable is used here as a column index for all seven columns.
        For row = 0 To 6
            ProfileGrid.AutoSizeCol(row)
        Next
    End Sub

    Private Sub ReadProfileGrid()
        Dim row As Short
        Dim count As Short
        Dim found As Boolean
        Dim value As Double

        count = 0
        ' Counts only the leading rows whose first column parses to a nonzero number and stops at
        ' the first zero row. For example, if rows 1 and 2 are filled, row 3 is blank and row 4 is
        ' filled, the count is 2 and row 4 is dropped.
        For row = 1 To ProfileGrid.Rows.Count - 1
            value = ReportUtilities.ParseNumber(ProfileGrid(row, 0))
            found = Not (value = 0)
            If found Then
                count = count + 1
            Else
                Exit For
            End If
        Next

        ' ReDim without Preserve discards the old items. The array gets count+1 slots with index 0
        ' unused, and a count of 0 leaves UBound at 0.
        ReDim FrameSolver.Model.ProfileItems(count)
        For row = 1 To count
            FrameSolver.Model.ProfileItems(row).Kind = CShort(ReportUtilities.ParseNumber(ProfileGrid(row, 0)))
            FrameSolver.Model.ProfileItems(row).Description = CStr(ProfileGrid(row, 1))
            FrameSolver.Model.ProfileItems(row).Alpha = ReportUtilities.ParseNumber(ProfileGrid(row, 2))
            FrameSolver.Model.ProfileItems(row).Beta = ReportUtilities.ParseNumber(ProfileGrid(row, 3))
            FrameSolver.Model.ProfileItems(row).Epsilon = ReportUtilities.ParseNumber(ProfileGrid(row, 4))
            FrameSolver.Model.ProfileItems(row).Gamma = ReportUtilities.ParseNumber(ProfileGrid(row, 5))
            FrameSolver.Model.ProfileItems(row).Delta = ReportUtilities.ParseNumber(ProfileGrid(row, 6))
        Next
    End Sub

    Private Sub ReadColumnGrid()
        Dim row As Short
        Dim count As Short
        Dim elementCount As Short
        Dim found As Boolean
        Dim value As Double

        elementCount = CShort(UBound(FrameSolver.Model.Elements, 1))
        count = 0
        ' Uses the same rule as the profile grid: reading stops at the first row whose first
        ' column parses to zero.
        For row = 1 To ColumnGrid.Rows.Count - 1
            value = ReportUtilities.ParseNumber(ColumnGrid(row, 0))
            found = Not (value = 0)
            If found Then
                count = count + 1
            Else
                Exit For
            End If
        Next

        ' Replaces the records completely, so the arrays match the grid exactly after each apply.
        ReDim FrameSolver.Model.ColumnRecords(count)
        For row = 1 To count
            FrameSolver.Model.ColumnRecords(row).Order = CShort(ReportUtilities.ParseNumber(ColumnGrid(row, 0)))
            FrameSolver.Model.ColumnRecords(row).Label = CStr(ColumnGrid(row, 1))
            FrameSolver.Model.ColumnRecords(row).Ratio = ReportUtilities.ParseNumber(ColumnGrid(row, 2))
        Next
    End Sub

    Private Sub RebuildCoefficients()
        Dim element As Short
        Dim index As Short
        Dim lastElement As Short
        Dim extraCount As Short

        ' The grids must be read first, because the extra slot count below comes from the freshly
        ' resized arrays.
        ReadProfileGrid()
        ReadColumnGrid()
        lastElement = CShort(UBound(FrameSolver.Model.Elements, 1))
        ' For example, 3 column records and 2 profile items give 5. Coefficients then becomes
        ' indices 0 to 18, and slots 14 to 18 are set to 1.0.
        extraCount = CShort(UBound(FrameSolver.Model.ColumnRecords, 1) + UBound(FrameSolver.Model.ProfileItems, 1))
        For element = 1 To lastElement
            ' Preserve keeps the first 14 slots (0 to 13), but every slot past 13 is reset to 1.0
            ' on each rebuild. If the lists shrink, the trailing slots are removed.
            ReDim Preserve FrameSolver.Model.Elements(element).Coefficients(13 + extraCount)
            For index = 1 To extraCount
                FrameSolver.Model.Elements(element).Coefficients(13 + index) = 1.0
            Next
        Next
    End Sub

    Private Sub FillColumnGrid()
        Dim row As Short
        Dim lastRow As Short
        Dim col As Short

        lastRow = CShort(UBound(FrameSolver.Model.ColumnRecords, 1))
        For row = 1 To lastRow
            With ColumnGrid
                ColumnGrid(row, 0) = FrameSolver.Model.ColumnRecords(row).Order
                ColumnGrid(row, 1) = FrameSolver.Model.ColumnRecords(row).Label
                ' Ratio is shown with three decimals, so it is rounded to that precision when read
                ' back.
                ColumnGrid(row, 2) = Format(FrameSolver.Model.ColumnRecords(row).Ratio, "0.000")
            End With
        Next

        For row = lastRow + 1 To ColumnGrid.Rows.Count - 1
            For col = 0 To 2
                ColumnGrid(row, col) = Nothing
            Next
        Next

        For row = 0 To 2
            ColumnGrid.AutoSizeCol(row)
        Next
    End Sub

    ''' <summary>
    ''' Applies the grids to the model first, then stores the two scale values as Single, then
    ''' refreshes the ribbon.
    ''' </summary>
    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        RebuildCoefficients()
        FrameSolver.ElementScaleX = CSng(ReportUtilities.ParseNumber(FirstValueBox.Text))
        FrameSolver.ElementScaleY = CSng(ReportUtilities.ParseNumber(SecondValueBox.Text))
        RibbonHelper.RefreshRibbon()
    End Sub

    Private Sub CopyMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyMenuItem.Click
        Dim firstRow As Short
        Dim lastRow As Short

        ' Copies the selected row range of whichever grid was last right-clicked.
        GridHelpers.GetSelectionBounds(GridHelpers.PrimaryGrid, firstRow, lastRow)
        GridHelpers.ExportGridData(GridHelpers.PrimaryGrid, firstRow, lastRow)
    End Sub

    Private Sub PasteMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasteMenuItem.Click
        ' The pasted data stays in the grid only. It reaches the model on the next apply.
        GridHelpers.PasteGridData(GridHelpers.PrimaryGrid, GridHelpers.Stage.Final, False)
    End Sub

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkButton.Click
        ' Unlike Close, this path does not read the two scale boxes before closing the panel.
        ApplyChanges(Nothing, Nothing)
        My.Forms.MainForm2.ClosePanel("...")
    End Sub

    Private Sub ProfileGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ProfileGrid.KeyDown
        ' KeyData includes modifier keys, so only a plain Delete matches. Shift+Delete or
        ' Ctrl+Delete is ignored.
        Dim isDelete As Boolean = e.KeyData = Keys.Delete
        If Not isDelete Then
            Exit Sub
        End If
        GridHelpers.DeleteGridData(ProfileGrid, GridHelpers.Stage.Initial, False)
    End Sub

    Private Sub ColumnGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ColumnGrid.KeyDown
        ' Same plain-Delete rule as the profile grid. The deleted cells reach the model on the
        ' next apply.
        Dim isDelete As Boolean = e.KeyData = Keys.Delete
        If Not isDelete Then
            Exit Sub
        End If
        GridHelpers.DeleteGridData(ColumnGrid, GridHelpers.Stage.Initial, False)
    End Sub
End Class
