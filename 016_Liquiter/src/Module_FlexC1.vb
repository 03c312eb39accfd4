' Helpers for C1FlexGrid grids: export the table to a text control, a text file or a printer;
' colour headers, cells and textures; and run clipboard and selection operations picked by
' OPERAZIONEFLEX. The text control, file and print exports all stop at the row FineTabella finds,
' so any row whose columns 1 and 2 are both empty ends the data for each of them. The colouring
' routines add named CellStyles to the grid's style collection. Texture bitmaps made by
' Flex_Set_RetinoColore carry a shared tag, so only those images are disposed when replaced.
' Clearing and select-all start at row 1, column 1, which leaves row 0 and column 0 untouched.
Imports Microsoft.VisualBasic
Imports System
Imports System.IO
Imports C1.Win.C1FlexGrid


Module Module_FlexC1
    ''' <summary>
    ''' These values are passed to Flex_Copia_Incolla_Seleziona to pick which operation it runs.
    ''' </summary>
    Public Enum OPERAZIONEFLEX
        FLxCANCELLASELEZIONE = 0
        flxCANCELLATUTTO = 1
        FLxCOPIA = 2
        flxINCOLLA = 3
        flxSELEZIONATUTTO = 4
        FLxtaglia = 5

    End Enum


    ''' <summary>
    ''' The last row of the table: the table ends at the first row from 1 on whose columns 1 and 2
    ''' are both empty. For example, with rows 0-9 and row 4 empty there, rows 0-3 are the table. If
    ''' no row is empty, all rows are.
    ''' </summary>
    Private Function FineTabella(ByVal Fg As C1.Win.C1FlexGrid.C1FlexGrid) As Integer
        For nriga As Integer = 1 To Fg.Rows.Count - 1
            ' In Visual Basic, Len of Nothing is 0, so cells that hold no value count as empty.
            ' Row 0 is never tested, so if row 1 is empty the result is 0 and only the header row
            ' remains.
            If Len(Fg(nriga, 1)) = 0 And Len(Fg(nriga, 2)) = 0 Then Return nriga - 1
        Next
        Return Fg.Rows.Count - 1
    End Function

    Public Function Flex_Table_TextControl(ByRef Fg As C1.Win.C1FlexGrid.C1FlexGrid, ByRef tx As TXTextControl.TextControl, ByVal ColorI As Long, ByVal Bordo As Long) As Short

        Dim nc As Short
        Dim Trov As Short
        Dim nriga As Short
        Dim iColFin As Short

        ' Ricerca della fine della tabella
        ' Row indexes are Short, so the grid is limited to 32767 rows.
        Trov = FineTabella(Fg)

        iColFin = Fg.Cols.Count - 1

        ' Visual Basic array bounds are upper bounds, so m has one spare row and one spare column
        ' that stay Nothing. For example, Trov 3 and iColFin 4 give m(4, 5): 30 slots, of which
        ' the 20 cells of rows 0 to 3 and columns 0 to 4 are filled.
        Dim m(Trov + 1, iColFin + 1) As String
        Dim r As CellRange

        For nriga = 0 To Trov
            Dim jrip As Integer
            jrip = nriga
            For nc = 0 To iColFin
                r = Fg.GetCellRange(nriga, nc, nriga, nc)
                ' Checkbox cells are exported as yes/no. Other cells export their displayed text,
                ' with CRLF or a lone LF turned into a space so each cell stays on one line.
                If r.Checkbox = CheckEnum.Checked Then
                    m(jrip, nc) = "yes"
                ElseIf r.Checkbox = CheckEnum.Unchecked Then
                    m(jrip, nc) = "no"
                Else
                    m(jrip, nc) = r.DataDisplay.Replace(Chr(13) & Chr(10), " ").Replace(Chr(10), " ")
                End If

            Next
        Next


        ' The parentheses around tx pass the control as a value expression, so the ByRef argument
        ' cannot be replaced by the callee.
        Module_PubTX.TxInserisciTabella((tx), m, ColorI, Bordo)

        ' Pending window messages are processed before the function ends.
        System.Windows.Forms.Application.DoEvents()


    End Function

    Public Sub Flex_AssegnaTutti(ByRef gr18 As C1.Win.C1FlexGrid.C1FlexGrid)
        ' Errors are ignored and execution goes on, for example when the current cell's value
        ' can't be compared with 0.
        On Error Resume Next
        Dim nc As Short
        Dim nr As Short
        Dim Col As Short
        Dim Riga As Short
        Dim RigaFin As Short

        Col = gr18.Col
        Riga = gr18.Row
        RigaFin = gr18.RowSel
        Dim s As Object
        s = gr18.GetData(Riga, Col)
        ' The current cell's value is copied down its column to every row of the selection, but
        ' only when the value is above 0. For example, 5 at row 2 with RowSel 6 fills rows 2 to 6
        ' with 5. If RowSel is above Row, nothing is copied.
        If s > 0 Then
            For nr = Riga To RigaFin
                gr18.SetData(nr, Col, s)
            Next
        End If

    End Sub

    Public Sub Flex_SetRows(ByRef Grid As C1.Win.C1FlexGrid.C1FlexGrid, ByRef Rows As Integer)
        Grid.Rows.Count = Rows
    End Sub
    Public Sub Flex_SetCols(ByRef Grid As C1.Win.C1FlexGrid.C1FlexGrid, ByRef Cols As Integer)
        Grid.Cols.Count = Cols
    End Sub
    Public Sub Flex_SetFixedRows(ByRef Grid As C1.Win.C1FlexGrid.C1FlexGrid, ByRef Rows As Integer)
        Grid.Rows.Fixed = Rows
    End Sub
    Public Sub Flex_SetFixedCols(ByRef Grid As C1.Win.C1FlexGrid.C1FlexGrid, ByRef Cols As Integer)
        Grid.Cols.Fixed = Cols
    End Sub

    ''' <summary>
    ''' Writes the grid to a tab-separated text file, one line a row with the header row first,
    ''' each cell as shown (line breaks as spaces), down to the end of the table (FineTabella). An
    ''' empty name (a cancelled dialog) raises the error the callers drop.
    ''' </summary>
    Public Sub Flex_salvaE(ByRef FgE As C1.Win.C1FlexGrid.C1FlexGrid, ByRef NomefileGrid As String)
        Dim righe As New List(Of String)
        For nriga As Integer = 0 To FineTabella(FgE)
            ' Only CRLF pairs are replaced here. A lone LF inside a cell is written as it is.
            righe.Add(FgE.GetCellRange(nriga, 0, nriga, FgE.Cols.Count - 1).Clip.Replace(Chr(13) & Chr(10), " "))
        Next
        File.WriteAllLines(NomefileGrid, righe)
    End Sub

    Public Sub Flex_SaveGrid(ByRef Grid As C1FlexGrid)
        Dim NomefileGrid As String
        Dim f As New SaveFileDialog()
        f.Filter = "TXT File (*.txt) | *.txt"
        f.ShowDialog()
        NomefileGrid = f.FileName
        Flex_salvaE(Grid, NomefileGrid)


    End Sub
    Public Sub Flex_LoadGrid()

    End Sub


    ''' <summary>
    ''' Prints the cells from Row1, col1 to Row2, col2, under the header row, to the printer chosen
    ''' in the print dialog: a table of the cells as shown, the header row on each page, down to
    ''' the end of the table (FineTabella).
    ''' </summary>
    Public Sub Flex_PrintSelection(ByRef Fg As C1.Win.C1FlexGrid.C1FlexGrid, ByRef Row1 As Integer, ByRef col1 As Integer, ByRef Row2 As Integer, ByRef col2 As Integer)
        Dim sel As CellRange = Fg.GetCellRange(Row1, col1, Row2, col2)
        Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = Fg
        Dim nriga As Integer = sel.TopRow
        ' fine is an exclusive bound. For example, a table ending at row 9 and a selection of rows
        ' 2 to 20 give fine = 10, so rows 2 to 9 print. nriga lives outside the handler, so each
        ' PrintPage call continues from where the previous page stopped.
        Dim fine As Integer = Math.Min(FineTabella(Fg), sel.BottomRow) + 1
        Dim doc As New System.Drawing.Printing.PrintDocument
        doc.DocumentName = Fg.Name
        AddHandler doc.PrintPage,
            Sub(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
                ' Columns share the margin width equally. For example, 600 units across 4 columns
                ' gives 150 each.
                Dim w As Single = e.MarginBounds.Width / (sel.RightCol - sel.LeftCol + 1)
                Dim h As Single = grid.Font.GetHeight(e.Graphics) + 4
                Dim y As Single = e.MarginBounds.Top
                ' riga draws one row of bordered cells at the current y and then moves y down by
                ' the row height. Every row, header included, goes through it.
                Dim riga = Sub(r As Integer, hr As Single)
                               For c As Integer = sel.LeftCol To sel.RightCol
                                   Dim cella As New RectangleF(e.MarginBounds.Left + (c - sel.LeftCol) * w, y, w, hr)
                                   e.Graphics.DrawRectangle(Pens.Black, cella.X, cella.Y, cella.Width, cella.Height)
                                   e.Graphics.DrawString(grid.GetCellRange(r, c).DataDisplay, grid.Font, Brushes.Black, cella)
                               Next
                               y += hr
                           End Sub
                ' The header row grows to fit header text wrapped at the column width. Data rows
                ' keep the single-line height h.
                Dim hTesta As Single = h
                For c As Integer = sel.LeftCol To sel.RightCol
                    hTesta = Math.Max(hTesta, e.Graphics.MeasureString(grid.GetCellRange(0, c).DataDisplay, grid.Font, CInt(w)).Height + 4)
                Next
                ' The header is drawn again at the top of every page.
                riga(0, hTesta)
                ' A data row is drawn only if it fits fully above the bottom margin. The remaining
                ' rows go to the next page.
                Do While nriga < fine AndAlso y + h <= e.MarginBounds.Bottom
                    riga(nriga, h)
                    nriga += 1
                Loop
                ' Setting HasMorePages to True makes the document raise PrintPage again for the
                ' next page.
                e.HasMorePages = nriga < fine
            End Sub
        Using dlg As New PrintDialog
            dlg.Document = doc
            dlg.UseEXDialog = True
            If dlg.ShowDialog() = DialogResult.OK Then doc.Print()
        End Using
    End Sub

    Public Sub Flex_HeaderGriglia(ByVal Gr As C1FlexGrid, Optional ByVal al As TextAlignEnum = TextAlignEnum.CenterCenter, Optional ByVal H As Integer = 80)
        Dim st As Object
        Gr.Rows(0).Height = H
        Gr.AllowSorting = AllowSortingEnum.None
        ' st is the grid's named Fixed style. It is set to wrap and align, then assigned to every
        ' cell of row 0.
        st = Gr.Styles("Fixed")
        st.TextAlign = al
        st.WordWrap = True
        For r As Integer = 0 To Gr.Cols.Count - 1
            Gr.SetCellStyle(0, r, st)
        Next


        Gr.Styles.EmptyArea.BackColor = System.Drawing.Color.FromArgb(CType(156, Byte), CType(189, Byte), CType(232, Byte))

    End Sub
    Public Sub Flex_Body(ByVal Gr As C1FlexGrid, Optional ByVal al As TextAlignEnum = TextAlignEnum.CenterCenter)
        ' Row is negative when the grid has no current cell, so there is no range to style.
        If Gr.Row < 0 Then Exit Sub
        Dim c1r As CellRange
        c1r = Gr.GetCellRange(Gr.Row, Gr.Col, Gr.RowSel, Gr.ColSel)
        c1r.StyleNew.TextAlign = al
        c1r.StyleNew.WordWrap = True
        ' The grid's look is also reset here, not just the selected cells: border, last column
        ' stretched to the edge, and empty-area colour.
        Gr.BorderStyle = CType(3, C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum)
        Gr.ExtendLastCol = True
        Gr.Styles.EmptyArea.BackColor = System.Drawing.Color.FromArgb(CType(156, Byte), CType(189, Byte), CType(232, Byte))
    End Sub

    ''' <summary>
    ''' This shared marker object is compared by reference to tell texture bitmaps made here from
    ''' images set elsewhere.
    ''' </summary>
    Private ReadOnly RetinoTag As New Object()

    Public Sub Flex_Set_RetinoColore(ByRef FG As C1.Win.C1FlexGrid.C1FlexGrid, ByVal r As Integer, ByVal c As Integer, ByVal Col As System.Drawing.Color, Optional texture As String = "")
        Dim Style As CellStyle

        ' The style name comes from the position. For example, row 3, column 5 gives "3 5".
        Style = FG.Styles.Add(r.ToString & " " & c.ToString)

        ' A path that doesn't exist, the empty default included, removes the cell image and
        ' applies only the background colour.
        If Not (IO.File.Exists(texture)) Then
            FG.SetCellImage(r, c, Nothing)
            Style.BackColor = Col
            FG.SetCellStyle(r, c, Style)
        Else
            Dim vecchia As System.Drawing.Image = FG.GetCellImage(r, c)
            FG.SetCellImage(r, c, Nothing)
            ' Only images tagged with RetinoTag are disposed. Images set through
            ' Flex_AssegnaRetino are left to their owner.
            If vecchia IsNot Nothing AndAlso vecchia.Tag Is RetinoTag Then vecchia.Dispose()
            ' The image is copied from the file, so the file is not kept locked.
            Dim bmp As Bitmap
            Using src As New Bitmap(texture)
                bmp = New Bitmap(src)
            End Using
            bmp.Tag = RetinoTag
            FG.SetCellImage(r, c, bmp)
            Style.BackColor = Col
            FG.SetCellStyle(r, c, Style)
        End If

    End Sub

    Public Sub Flex_CancellaTutto(ByVal fg2 As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim r As Integer
        Dim c As Integer
        Dim rg2 As CellRange
        Dim Style As CellStyle
        ' The range starts at row 1, column 1, so row 0 and column 0 keep their data and style.
        rg2 = fg2.GetCellRange(1, 1, fg2.Rows.Count - 1, fg2.Cols.Count - 1)
        rg2.Data = ("")
        ' Create a new CellStyle, named "NewStyle1".
        Style = fg2.Styles.Add("NewStyle1")
        Style.BackColor = Color.White
        Style.ForeColor = Color.Black

        ' Every data cell gets the same white-on-black style and loses its image, so per-cell
        ' colours and textures are cleared along with the text.
        For r = 1 To fg2.Rows.Count - 1
            For c = 1 To fg2.Cols.Count - 1
                fg2.SetCellStyle(r, c, Style)
                fg2.SetCellImage(r, c, Nothing)
            Next
        Next

    End Sub
    ''' <summary>
    ''' This overload clears all data the same way, but resets background colour and image only for
    ''' column col.
    ''' </summary>
    Public Sub Flex_CancellaTutto(ByVal fg2 As C1.Win.C1FlexGrid.C1FlexGrid, ByVal col As Integer)

        Dim rg2 As CellRange


        rg2 = fg2.GetCellRange(1, 1, fg2.Rows.Count - 1, fg2.Cols.Count - 1)
        rg2.Data = ("")


        fg2.Cols(col).StyleNew.BackColor = Color.White
        fg2.Cols(col).StyleNew.BackgroundImage = Nothing

    End Sub

    Public Sub Flex_AssegnaColore(ByRef FG As C1.Win.C1FlexGrid.C1FlexGrid, ByVal r As Integer, ByVal c As Integer, ByVal col As System.Drawing.Color)
        Dim Style As CellStyle = FG.Styles.Add(r.ToString & " " & c.ToString)
        Style.BackColor = col
        FG.SetCellStyle(r, c, Style)
    End Sub


    Public Sub Flex_AssegnaColore(ByRef FG As C1.Win.C1FlexGrid.C1FlexGrid, ByVal r As Integer, ByVal c As Integer, ByVal r1 As Integer, ByVal c1 As Integer, ByVal col As System.Drawing.Color)
        Dim rf As Integer
        Dim cf As Integer
        Dim r2 As Integer
        Dim c2 As Integer
        Dim Style As CellStyle

        ' The style is named by the start row alone, for example "3". The range r to r1 and c to
        ' c1 is inclusive.
        Style = FG.Styles.Add(r.ToString)
        Style.BackColor = col
        Try

            For rf = r To r1
                For cf = c To c1
                    FG.SetCellStyle(rf, cf, Style)
                Next
            Next
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' This overload sets a text colour too and has no error handler, so an out-of-range cell
    ''' raises an error to the caller.
    ''' </summary>
    Public Sub Flex_AssegnaColore(ByRef FG As C1.Win.C1FlexGrid.C1FlexGrid, ByVal r As Integer, ByVal c As Integer, ByVal r1 As Integer, ByVal c1 As Integer, ByVal ColBk As System.Drawing.Color, ByVal ColFor As System.Drawing.Color)
        Dim rf As Integer
        Dim cf As Integer
        Dim Style As CellStyle

        Style = FG.Styles.Add(r.ToString)
        Style.BackColor = ColBk
        Style.ForeColor = ColFor
        For rf = r To r1
            For cf = c To c1
                FG.SetCellStyle(rf, cf, Style)
            Next
        Next


    End Sub
    Public Sub Flex_AssegnaRetino(ByRef FG As C1.Win.C1FlexGrid.C1FlexGrid, ByVal r As Integer, ByVal c As Integer, ByVal img As System.Drawing.Image)
        FG.SetCellImage(r, c, img)
    End Sub

    Public Function Flex_Get_Immagine(ByRef FG As C1.Win.C1FlexGrid.C1FlexGrid, ByVal r As Integer, ByVal c As Integer) As Bitmap
        Return FG.GetCellImage(r, c)
    End Function
    Public Function Flex_Get_Colore(ByRef FG As C1FlexGrid, ByVal r As Integer, ByVal c As Integer) As System.Drawing.Color
        Try
            ' White stands in both when the cell has no style and when reading the style fails.
            If FG.GetCellStyle(r, c) Is Nothing Then Return Color.White
            Return FG.GetCellStyle(r, c).BackColor
        Catch ex As Exception
            Return Color.White
        End Try

    End Function

    Public Sub Flex_Copia_Incolla_Seleziona(ByRef Gr1x As C1FlexGrid, ByRef op As OPERAZIONEFLEX, Optional ByRef Intestazione As Boolean = False)

        ' Errors in any operation are ignored and execution continues.
        On Error Resume Next
        If Gr1x Is Nothing Then Exit Sub
        Dim g As String
        Dim i As Short
        Dim c1r As CellRange
        Dim testo As String = ""

        With Gr1x
            Select Case op

                Case OPERAZIONEFLEX.FLxCANCELLASELEZIONE
                    c1r = .GetCellRange(.Row, .Col, .RowSel, .ColSel)
                    c1r.Data = ("")
                Case OPERAZIONEFLEX.flxCANCELLATUTTO
                    c1r = .GetCellRange(1, 1, .Rows.Count - 1, .Cols.Count - 1)
                    c1r.Data = ("")
                Case OPERAZIONEFLEX.FLxCOPIA
                    ' With Intestazione, a header line built from row 0, columns 1 to last, comes
                    ' first. For example, headers A, B, C give "A<tab>B<tab>C" and a newline, and
                    ' the selection's Clip text follows.
                    If Intestazione = True Then
                        g = ""
                        My.Computer.Clipboard.Clear()
                        For i = 1 To .Cols.Count - 1
                            If i <> .Cols.Count - 1 Then
                                g &= Replace(Gr1x.Item(0, i), Chr(13) & Chr(10), " ") & vbTab
                            Else
                                g &= Replace(Gr1x.Item(0, i), Chr(13) & Chr(10), " ") & vbNewLine
                            End If
                        Next
                        My.Computer.Clipboard.SetText(g & Gr1x.Selection.Clip)
                    Else
                        My.Computer.Clipboard.Clear()
                        ' Without the header, each selected cell is followed by a tab, so every
                        ' line ends with a tab before its newline. For example, a 2x2 selection
                        ' gives "a<tab>b<tab>", a newline, "c<tab>d<tab>", and a newline.
                        For r As Integer = .Row To Gr1x.RowSel
                            For c As Integer = .Col To .ColSel


                                testo = testo & Gr1x.Item(r, c) & vbTab
                            Next
                            testo &= vbNewLine
                        Next
                        ' False means the text is not kept on the clipboard after the application
                        ' exits.
                        System.Windows.Forms.Clipboard.SetDataObject(testo, False)
                    End If

                Case OPERAZIONEFLEX.FLxtaglia
                    Gr1x.Cut()
                Case OPERAZIONEFLEX.flxINCOLLA

                    Gr1x.Paste()
                Case OPERAZIONEFLEX.flxSELEZIONATUTTO
                    ' The selection covers every data cell but leaves out row 0 and column 0.
                    c1r = .GetCellRange(1, 1, .Rows.Count - 1, .Cols.Count - 1)
                    .Select(c1r)
            End Select
        End With

    End Sub


End Module
