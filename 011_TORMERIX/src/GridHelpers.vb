' Helper routines for C1FlexGrid controls: sizing rows and columns, styling headers, selections
' and single cells, and reading cell colours and images. Copy and paste go through the
' module-level CellBuffer array, so CopyGridToBuffer must run before PasteBufferToGrid, and the
' buffer keeps its contents between calls. Column 0 is used as a row-number column. Paste, row
' removal and UpdateRowNumber rewrite it with formatted numbers, and ExportGridData treats an
' empty column 0 as the end of the data. Several style member names come from
' ResourceStrings.LookupString and are applied with late-bound CallByName.
Imports C1.Win.C1FlexGrid

Module GridHelpers

   Public PrimaryGrid As C1.Win.C1FlexGrid.C1FlexGrid
   ''' <summary>
   ''' Filled by CopyGridToBuffer and read by PasteBufferToGrid; its first dimension is one larger
   ''' than the number of copied rows.
   ''' </summary>
   Public CellBuffer(,) As Object
   Public SecondaryGrid As C1.Win.C1FlexGrid.C1FlexGrid


   'impostazione delle proprietà FlexGrid
   Public Enum Stage
      Initial
      Loading
      Ready
      Editing
      Saving
      Closing
      Closed
      Final
      Copy
      Paste
      Add
      Remove
      Clear
      Reset
      Export
      Import
   End Enum

   Public Sub SetRowCount(ByRef grid As C1FlexGrid, ByRef count As Integer)
      grid.Rows.Count = count
   End Sub

   Public Sub SetColCount(ByRef grid As C1FlexGrid, ByRef count As Integer)
      grid.Cols.Count = count
   End Sub

   Public Sub SetFixedRows(ByRef grid As C1FlexGrid, ByRef count As Integer)
      grid.Rows.Fixed = count
   End Sub

   Public Sub SetFixedCols(ByRef grid As C1FlexGrid, ByRef count As Integer)
      grid.Cols.Fixed = count
   End Sub

   Public Sub Placeholder(ByRef grid As C1FlexGrid, ByRef value As String)
   End Sub

   Public Sub PromptSaveFile(ByRef grid As C1.Win.C1FlexGrid.C1FlexGrid)
      Dim dialog As SaveFileDialog
      Dim fileName As String
      dialog = New SaveFileDialog
      dialog.Filter = ResourceStrings.LookupString(64959)

      dialog.ShowDialog()
      fileName = dialog.FileName
   End Sub

   ''' <summary>
   ''' Sets the header row height, turns off sorting, and applies one named style, carrying the
   ''' given alignment, to every cell of row 0.
   ''' </summary>
   Public Sub ApplyHeaderStyle(ByVal grid As C1FlexGrid, ByVal alignment As C1.Win.C1FlexGrid.TextAlignEnum, Optional ByVal height As Integer = 80)

      Dim style As Object
      Dim lastCol As Integer
      Dim col As Integer

      grid.Rows(0).Height = height

      grid.AllowSorting = AllowSortingEnum.None

      style = grid.Styles(ResourceStrings.LookupString(64924))

      ' The property names set on the style are looked up at run time, so these calls are
      ' late-bound and not checked at compile time.
      CallByName(style, ResourceStrings.LookupString(64902), CallType.Let, alignment)
      CallByName(style, ResourceStrings.LookupString(64993), CallType.Let, True)

      lastCol = grid.Cols.Count - 1
      For col = 0 To lastCol
         ' Invoked once per column on row 0, passing the same style object each time.
         CallByName(grid, ResourceStrings.LookupString(64918), CallType.Method, 0, col, style)
      Next

      With grid.Styles.EmptyArea
         .BackColor = Color.FromArgb(156, 189, 232)
      End With
   End Sub

   Public Sub ApplyTextAlign(ByVal grid As C1FlexGrid, ByVal alignment As TextAlignEnum)
      Dim range As CellRange
      ' With no current cell there is no range to align, so nothing changes, including the
      ' grid-wide settings below.
      If grid.Row < 0 Then Exit Sub
      ' The range runs from the cursor to the selection end, so it covers a multi-cell selection
      ' as well as a single cell.
      range = grid.GetCellRange(grid.Row, grid.Col, grid.RowSel, grid.ColSel)
      range.StyleNew.TextAlign = alignment
      grid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
      grid.ExtendLastCol = True
      grid.AllowResizing = AllowResizingEnum.BothUniform
      grid.Styles.EmptyArea.BackColor = Color.FromArgb(156, 189, 232)
   End Sub

   ''' <summary>
   ''' colora la cella se l'immagine non esiste, altrimenti vi inserisce l'immagine
   ''' </summary>
   Public Sub SetCellAppearance(ByRef grid As C1FlexGrid, ByVal row As Integer, ByVal col As Integer, ByVal backColor As Color, ByVal imagePath As String)
      Dim style As CellStyle
      Dim missing As Boolean

      ' The style is named after the cell, e.g. row 3 column 2 gives "3,2", so repeated calls for
      ' one cell reuse one style instead of adding another.
      style = grid.Styles(row.ToString & "," & col.ToString)
      If style Is Nothing Then style = grid.Styles.Add(row.ToString & "," & col.ToString)

      missing = Not System.IO.File.Exists(imagePath)

      ' When the file exists, only the image is set and the cell's style is left as it was.
      If missing Then
         style.BackColor = backColor
         grid.SetCellStyle(row, col, style)
      Else
         grid.SetCellImage(row, col, New Bitmap(imagePath))
      End If
   End Sub

   Public Sub FillCellStyles(ByRef grid As C1FlexGrid, ByVal firstRow As Integer, ByVal firstCol As Integer, ByVal lastRow As Integer, ByVal lastCol As Integer, ByVal backColor As Color)
      Dim style As CellStyle
      Dim row, startRow, endRow As Integer

      ' One style, named after the first row, is shared by every cell in the inclusive rectangle
      ' from (firstRow, firstCol) to (lastRow, lastCol).
      style = grid.Styles.Add(firstRow.ToString)

      style.BackColor = backColor
      startRow = firstRow
      endRow = lastRow
      For row = startRow To endRow
         For col As Integer = firstCol To lastCol
            grid.SetCellStyle(row, col, style)
         Next
      Next
   End Sub

   Public Function GetCellBitmap(ByRef grid As C1FlexGrid, ByVal row As Integer, ByVal col As Integer) As Bitmap

      Dim image As Bitmap

      ' A cell image that is not a Bitmap makes this cast throw InvalidCastException.
      image = CType(grid.GetCellImage(row, col), Bitmap)

      Return image
   End Function

   ''' <summary>
   ''' indica il colore di una cella
   ''' </summary>
   Public Function GetCellBackColor(ByRef grid As C1FlexGrid, ByVal row As Integer, ByVal col As Integer) As Color
      Dim result As Color
      ' Any exception while reading the cell's style yields White as the fallback colour.
      Try
         result = grid.GetCellStyle(row, col).BackColor
      Catch ex As Exception
         result = System.Drawing.Color.White

      End Try
      Return result
   End Function

   Public Sub GetSelectionBounds(ByRef grid As C1FlexGrid, ByRef firstRow As Short, ByRef lastRow As Short)

      ' CShort throws OverflowException when the selection reaches past row 32767.
      firstRow = CShort(grid.Selection.r1)
      lastRow = CShort(grid.Selection.r2)

   End Sub

   Public Sub CopyGridToBuffer(ByRef grid As C1FlexGrid, ByRef firstRow As Short, ByRef lastRow As Short)

      Dim row, col, startRow, endRow As Short

      ' Rows are stored from index 0. For example, firstRow 3 and lastRow 5 give a first bound of
      ' 3 and fill indexes 0 to 2, leaving index 3 empty. Column 0 is never copied.
      ReDim CellBuffer(lastRow - firstRow + 1, grid.Cols.Count - 1)
      startRow = firstRow
      endRow = lastRow
      For row = startRow To endRow
         For col = 1 To grid.Cols.Count - 1
            CellBuffer(row - firstRow, col) = grid(row, col)
         Next
      Next

   End Sub

   ''' <summary>
   ''' incolla nella griglia il copy paste precedente
   ''' </summary>
   Public Sub PasteBufferToGrid(ByRef grid As C1FlexGrid, ByRef firstRow As Short)

      Dim row, offset, col, startRow As Short

      offset = 0
      startRow = firstRow
      ' The loop stops one before UBound, so a buffer taken from rows 3 to 5 (UBound 3) and pasted
      ' at row 10 writes rows 10 to 12.
      For row = startRow To firstRow + UBound(CellBuffer, 1) - 1
         For col = 1 To grid.Cols.Count - 1
            grid(row, col) = CellBuffer(offset, col)
         Next
         ' Column 0 gets a fresh number based on the paste position, not the copied value.
         grid(row, 0) = Format(firstRow + offset, ResourceStrings.LookupString(65009))

         offset = offset + 1
      Next

   End Sub

   ''' <summary>
   ''' prendo i valori da un flexgrid e li metto in una matrice, dopo togliere quelli che non servono
   ''' </summary>
   Public Sub ExportGridData(ByRef grid As C1FlexGrid, ByRef firstRow As Short, Optional ByRef lastRow As Short = -1)

      Dim buffer As Object
      Dim target, count, row, col, lastSourceRow, lastCol As Short
      Dim filled As Boolean

      ' Counts consecutive rows from row 1 whose column 0 is filled, and that count sizes the
      ' buffer's first dimension.
      count = 0
      For row = 1 To grid.Rows.Count - 1
         If CStr(grid(row, 0)) <> "" Then count = count + 1 Else Exit For
      Next

      buffer = New Object(count, grid.Cols.Count - 1) {}

      lastSourceRow = grid.Rows.Count - 1
      For row = 0 To lastSourceRow
         lastCol = grid.Cols.Count - 1
         For col = 0 To lastCol
            ' Copying starts at row 0 and jumps to ClearGrid at the first row whose column 0 is
            ' empty, so rows after a gap are not kept.
            filled = CStr(grid(row, 0)) <> ""
            If filled Then
               buffer(row, col) = grid(row, col)
            Else
               GoTo ClearGrid
            End If
         Next
      Next
ClearGrid:

      ' Every non-header row is blanked before the kept rows are written back, packed together
      ' from row 1.
      For row = 1 To grid.Rows.Count - 1
         For col = 0 To grid.Cols.Count - 1
            grid(row, col) = ""
         Next
      Next

      target = 0
      ' With lastRow left at -1, only firstRow is dropped. For example, five filled rows and
      ' firstRow 2 write rows 1, 3, 4 and 5 to targets 1 to 4, renumbered 1 to 4 in column 0.
      If lastRow = -1 Then
         For row = 1 To UBound(buffer, 1)
            If row <> firstRow Then
               target = target + 1
               For col = 0 To grid.Cols.Count - 1
                  If col = 0 Then
                     grid(target, col) = Format(target, ResourceStrings.LookupString(65015))
                  Else
                     grid(target, col) = buffer(row, col)
                  End If
               Next
            End If
         Next
      Else
         For row = 1 To UBound(buffer, 1)
            ' Otherwise the inclusive block from firstRow to lastRow is dropped; removing rows 2
            ' to 3 of five leaves rows 1, 4 and 5 at targets 1 to 3.
            If row < firstRow Or row > lastRow Then
               target = target + 1
               For col = 0 To grid.Cols.Count - 1
                  If col = 0 Then
                     grid(target, col) = Format(target, ResourceStrings.LookupString(65015))
                  Else
                     grid(target, col) = buffer(row, col)
                  End If
               Next
            End If
         Next
      End If

   End Sub

   ''' <summary>
   ''' numera la riga se la riga precedente è numerata
   ''' </summary>
   Public Sub UpdateRowNumber(ByRef grid As C1FlexGrid, ByVal row As Integer)

      ' Only rows with something in column 1 are numbered, and only when the row above already has
      ' a number, so numbering extends downward without gaps.
      If grid(row, 1) <> "" Then
      Else
         Exit Sub
      End If

      If CStr(grid(row - 1, 0)) <> "" Then
         grid(row, 0) = Format(row, ResourceStrings.LookupString(64962))
      End If

   End Sub

End Module
