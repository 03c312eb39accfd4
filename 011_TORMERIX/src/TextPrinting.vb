''' <summary>
''' Routes report output through the shared `_printer` report object, which must be assigned before
''' any of these routines runs. It covers centred text, bookmarks and tab stops, and renders string
''' matrices as tables with per-cell alignment and colours. `GridToMatrix` feeds `PrintMatrix` from
''' a flex grid, and `BuildHeaderFooter` sets up header and footer tables with a page-number field
''' on the report's text control. Several routines accept a text-control argument but write only
''' through `_printer`.
''' </summary>
Module TextPrinting

#Region "TEXT CONTROL"
    ''' <summary>
    ''' Shared by every routine in the module except `BuildHeaderFooter`, which uses the report
    ''' passed to it.
    ''' </summary>
    Public _printer As Dormeto.Report.ClassPrintReport

    Public Sub WriteAligned(ByRef textControl As TXTextControl.TextControl, ByRef text As String, newLine As Boolean, ByRef flag As Boolean, ByRef tag As Object, ByRef value As Integer)
        ' Only `text` and `newLine` are used, and the output is always centred; the flag, tag and
        ' value arguments have no effect.
        _printer.Write(text, Dormeto.Report.ClassPrintReport.EnumAlign.centerAlign, newLine, False, "", Nothing, 0)
    End Sub

    Public Sub InsertBookmark(ByRef textControl As TXTextControl.TextControl, ByRef name As String, Optional position As Integer = 0)
        _printer.InsertBookMark(name, position)
    End Sub

    ''' <summary>
    ''' `tabs` is read from row 1 upward: column 1 gives the position and column 2 a numeric tab
    ''' type cast to the enum.
    ''' </summary>
    Public Sub ApplyTabStops(ByRef target As Object, ByRef tabs As Single(,))
        Dim count As Integer
        Dim positions As Double()
        Dim tabTypes As TXTextControl.TabType()
        Dim index As Integer
        count = UBound(tabs, 1)
        ' The arrays are sized to the upper bound, so index 0 is never filled by the loop and
        ' keeps its default value.
        ReDim positions(count)
        ReDim tabTypes(count)
        For index = 1 To UBound(tabs, 1)
            positions(index) = tabs(index, 1)
            tabTypes(index) = CType(CInt(tabs(index, 2)), TXTextControl.TabType)
        Next index
        ' Imposta Tab
        _printer.setTabs(positions, tabTypes)
    End Sub

    Public Sub PrintMatrix(ByVal textControl As TXTextControl.TextControl, ByVal matrix As String(,), ByVal backColorArgb As Long, ByVal borders As Boolean, Optional ByRef position As Integer = 0, Optional ByVal centerAll As Boolean = False)
        Dim lastRow, lastCol As Integer
        lastRow = UBound(matrix, 1)
        lastCol = UBound(matrix, 2)
        Dim alignments As Dormeto.Report.ClassPrintReport.EnumAlign(,)

        ReDim alignments(lastRow, lastCol)
        Dim backColor As System.Drawing.Color
        Try
            ' A value outside the Integer range makes `CInt` throw, and the fallback then uses
            ' white.
            backColor = System.Drawing.Color.FromArgb(CInt(backColorArgb))
        Catch ex As Exception
            backColor = System.Drawing.Color.White
        End Try
        ' Black is swapped for white, so a zero-RGB colour never becomes the cell background.
        If backColor = System.Drawing.Color.Black Then backColor = System.Drawing.Color.White
        Dim row, col As Integer
        If centerAll Then
            ' Alignments start at index 1, matching the matrix rows and columns the printer is
            ' expected to read.
            For row = 1 To lastRow
                For col = 1 To lastCol
                    alignments(row, col) = Dormeto.Report.ClassPrintReport.EnumAlign.centerAlign
                Next col
            Next row
        Else
            For row = 1 To lastRow
                For col = 1 To lastCol
                    ' Without `centerAll`, row 1 is left-aligned and every later row is
                    ' right-aligned, for example a text header above numeric rows.
                    If row = 1 Then
                        alignments(row, col) = Dormeto.Report.ClassPrintReport.EnumAlign.leftAlign
                    Else
                        alignments(row, col) = Dormeto.Report.ClassPrintReport.EnumAlign.rightAlign
                    End If
                Next col
            Next row
        End If
        Try
            ' Any exception raised by the printer is swallowed, so a failed table produces no
            ' output and no error.
            If matrix IsNot Nothing Then _printer.PrintMatrix2(matrix, alignments, backColor, System.Drawing.Color.Black, System.Drawing.Color.White, System.Drawing.Color.Black, borders, position)
        Catch ex As Exception
        End Try
    End Sub

    Public Function GridToMatrix(ByRef grid As C1.Win.C1FlexGrid.C1FlexGrid, ByRef textControl As TXTextControl.TextControl) As Short
        Dim row, lastDataRow, col As Short
        Dim matrix(,) As String
        Dim cell As C1.Win.C1FlexGrid.CellRange
        Dim lastCol As Integer
        Dim isEmptyRow As Boolean
        Dim isChecked As Boolean

        lastDataRow = grid.Rows.Count - 1
        ' Data ends at the first row whose columns 1 and 2 are both empty; for example, if row 4
        ' is the first such row, `lastDataRow` becomes 3 and rows 0 to 3 are copied. With no empty
        ' row, every row is used.
        For row = 1 To grid.Rows.Count - 1
            isEmptyRow = Len(grid(row, 1)) = 0 And Len(grid(row, 2)) = 0
            If isEmptyRow Then
                lastDataRow = row - 1
                Exit For
            End If
        Next row

        lastCol = grid.Cols.Count - 1
        ' The matrix is one larger than needed in each dimension, so its last row and column stay
        ' Nothing.
        ReDim matrix(lastDataRow + 1, lastCol + 1)
        cell = Nothing
        For row = 0 To lastDataRow
            For col = 1 To lastCol
                cell = grid.GetCellRange(row, col, row, col)
                ' Checkbox cells become localized strings for checked and unchecked, and other
                ' cells take their data as text.
                isChecked = cell.Checkbox = C1.Win.C1FlexGrid.CheckEnum.Checked
                If isChecked Then
                    matrix(row, col) = ResourceStrings.LookupString(64556)
                ElseIf cell.Checkbox = C1.Win.C1FlexGrid.CheckEnum.Unchecked Then
                    matrix(row, col) = ResourceStrings.LookupString(64544)
                Else
                    matrix(row, col) = CStr(cell.Data)
                End If
            Next col
        Next row
        ' `DoEvents` lets the UI process pending messages before and after the potentially long
        ' print.
        System.Windows.Forms.Application.DoEvents()
        ' The colour values are passed through as ARGB integers, with green as the background.
        Call PrintMatrix(textControl, matrix, System.Drawing.Color.Green.ToArgb(), System.Drawing.Color.Black.ToArgb())

        System.Windows.Forms.Application.DoEvents()
    End Function
#End Region

    Public Sub BuildHeaderFooter(ByVal report As Dormeto.Report.ClassPrintReport, ByVal headerText As String, ByVal footerText As String)
        Dim header As TXTextControl.HeaderFooter
        Dim firstPageHeader As TXTextControl.HeaderFooter
        Dim footer As TXTextControl.HeaderFooter
        Dim firstPageFooter As TXTextControl.HeaderFooter
        Dim tables As TXTextControl.TableCollection
        Dim table As TXTextControl.Table
        Dim cells As TXTextControl.TableCellCollection
        Dim cell As TXTextControl.TableCell
        Dim pageNumber As TXTextControl.PageNumberField

        ' Four header/footer kinds are added by enum value and then fetched back into the matching
        ' variables.
        report.getTxTextControl().HeadersAndFooters.Add(CType(1, TXTextControl.HeaderFooterType))
        report.getTxTextControl().HeadersAndFooters.Add(CType(2, TXTextControl.HeaderFooterType))
        report.getTxTextControl().HeadersAndFooters.Add(CType(4, TXTextControl.HeaderFooterType))
        report.getTxTextControl().HeadersAndFooters.Add(CType(8, TXTextControl.HeaderFooterType))

        header = report.getTxTextControl().HeadersAndFooters.GetItem(CType(1, TXTextControl.HeaderFooterType))
        firstPageHeader = report.getTxTextControl().HeadersAndFooters.GetItem(CType(2, TXTextControl.HeaderFooterType))
        footer = report.getTxTextControl().HeadersAndFooters.GetItem(CType(4, TXTextControl.HeaderFooterType))
        firstPageFooter = report.getTxTextControl().HeadersAndFooters.GetItem(CType(8, TXTextControl.HeaderFooterType))

        tables = header.Tables
        ' The header gets a one-cell table without grid lines, whose bottom border separates it
        ' from the body.
        tables.Add(1, 1)
        tables.GridLines = False
        table = tables.GetItem(0)
        cells = table.Cells
        cell = cells.GetItem(1, 1)
        cell.Text = headerText
        cell.CellFormat.BottomBorderWidth = 1

        tables = footer.Tables
        ' The footer table holds the footer text in its first cell, with a top border above it.
        tables.Add(2, 1)
        tables.GridLines = False
        table = tables.GetItem(0)
        cells = table.Cells
        cell = cells.GetItem(1, 1)
        cell.Text = footerText
        cell.CellFormat.TopBorderWidth = 1

        ' The caret moves past the footer text, a localized string is inserted, and the caret is
        ' then placed five characters before the end of the selection text. That position is where
        ' the right-aligned page-number field goes.
        footer.Selection.Start = footerText.Length
        footer.Selection.Text = ResourceStrings.LookupString(64549)
        footer.Selection.Start = footer.Selection.Text.Length - 5
        footer.Selection.ParagraphFormat.Alignment = CType(3, TXTextControl.HorizontalAlignment)
        pageNumber = New TXTextControl.PageNumberField(1, CType(3, TXTextControl.NumberFormat))
        ' The field cannot be edited by the user.
        pageNumber.Editable = False
        pageNumber.DoubledInputPosition = True
        footer.PageNumberFields.Add(pageNumber)
        ' Clearing the first-page header and footer leaves the first page without them.
        firstPageHeader.Selection.Text = ""
        firstPageFooter.Selection.Text = ""
    End Sub
End Module
