Imports C1.Win.C1FlexGrid

Partial Module GridHelpers

   ''' <summary>
   ''' The grid commands of the ribbon and the context menus: copy and paste of the selected rows,
   ''' a row added or the selected rows removed, the grid cleared, saved to or read from a text
   ''' file with one line a row and the cells separated by tabs.
   ''' </summary>
   Public Sub ApplyGridAction(ByVal grid As C1FlexGrid, ByVal action As Stage, ByVal flag As Boolean)
      Dim firstRow, lastRow As Short
      Dim row, col As Integer
      If grid Is Nothing Then Exit Sub
      GetSelectionBounds(grid, firstRow, lastRow)
      If firstRow > lastRow Then
         Dim swap As Short = firstRow : firstRow = lastRow : lastRow = swap
      End If
      Select Case action
         Case Stage.Copy
            If firstRow >= grid.Rows.Fixed Then CopyGridToBuffer(grid, firstRow, lastRow)
         Case Stage.Paste
            PasteGridData(grid, action, flag)
         Case Stage.Add
            grid.Rows.Count = grid.Rows.Count + 1
         Case Stage.Remove
            If firstRow >= grid.Rows.Fixed Then ExportGridData(grid, firstRow, lastRow)
         Case Stage.Clear, Stage.Reset
            For row = grid.Rows.Fixed To grid.Rows.Count - 1
               For col = 0 To grid.Cols.Count - 1
                  grid(row, col) = ""
               Next
            Next
         Case Stage.Export
            Dim dialog As New SaveFileDialog
            dialog.Filter = ResourceStrings.LookupString(64959)
            If dialog.ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim lines As New List(Of String)
            For row = grid.Rows.Fixed To grid.Rows.Count - 1
               Dim cells(grid.Cols.Count - 1) As String
               For col = 0 To grid.Cols.Count - 1
                  cells(col) = CStr(grid(row, col))
               Next
               lines.Add(String.Join(vbTab, cells))
            Next
            System.IO.File.WriteAllLines(dialog.FileName, lines)
         Case Stage.Import
            Dim dialog As New OpenFileDialog
            dialog.Filter = ResourceStrings.LookupString(64959)
            If dialog.ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim lines() As String = System.IO.File.ReadAllLines(dialog.FileName)
            If grid.Rows.Count < grid.Rows.Fixed + lines.Length Then grid.Rows.Count = grid.Rows.Fixed + lines.Length
            For row = 0 To lines.Length - 1
               Dim cells() As String = lines(row).Split(CChar(vbTab))
               For col = 0 To Math.Min(cells.Length, grid.Cols.Count) - 1
                  grid(grid.Rows.Fixed + row, col) = cells(col)
               Next
            Next
      End Select
   End Sub

   ''' <summary>
   ''' The Delete key: the selected cells are emptied, the row numbers in column 0 stay.
   ''' </summary>
   Public Sub DeleteGridData(ByVal grid As Object, ByVal action As Stage, ByVal flag As Boolean)
      Dim target As C1FlexGrid = TryCast(grid, C1FlexGrid)
      If target Is Nothing Then Exit Sub
      Dim range As CellRange = target.Selection
      For row As Integer = Math.Max(range.TopRow, target.Rows.Fixed) To range.BottomRow
         For col As Integer = Math.Max(range.LeftCol, 1) To range.RightCol
            target(row, col) = ""
         Next
      Next
   End Sub

   ''' <summary>
   ''' The rows copied last go in from the selected row down.
   ''' </summary>
   Public Sub PasteGridData(ByVal grid As C1FlexGrid, ByVal action As Stage, ByVal flag As Boolean)
      If grid Is Nothing OrElse CellBuffer Is Nothing Then Exit Sub
      Dim firstRow As Short = CShort(Math.Max(grid.Selection.TopRow, grid.Rows.Fixed))
      If grid.Rows.Count < firstRow + UBound(CellBuffer, 1) Then grid.Rows.Count = firstRow + UBound(CellBuffer, 1)
      PasteBufferToGrid(grid, firstRow)
   End Sub

End Module
