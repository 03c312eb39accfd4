' Wraps a TX Text Control editor so that callers can append formatted text, build tables from
' string matrices, insert images and save the document. Tab stops and the font are held on the
' instance and applied to each paragraph that Write appends. If setTabs has not run before the
' first Write, the tab stops are read from the control at that point. PrintMatrix creates a table
' through AddTable, fills it cell by cell, then styles it when a border is requested. The Image
' overload of AddImage writes a temporary PNG and hands it to the file overload, and Save
' remembers the last path so that later saves skip the dialog.
Imports TXTextControl
Imports System.IO
Public Class Class_TX

    Dim _txControl As TXTextControl.TextControl
    Dim _fileAperto As String = ""
    ''' <summary>
    ''' Counter for table IDs; AddTable increments it before use, so the first table gets ID 101.
    ''' </summary>
    Dim _TableID As Integer = 100
    ''' <summary>
    ''' Tab positions and types shared by every Write call; setTabs fills them, otherwise the first
    ''' Write copies them from the control while they are still Nothing.
    ''' </summary>
    Dim pos() As Integer
    Dim al() As TXTextControl.TabType
    Dim TID As Integer
    Private _fnt As Font = New Font("Times New Roman", 12)
    Public Sub setFont(fnt As System.Drawing.Font)
        _fnt = fnt
    End Sub
    Public Sub New(TxTextControl As TXTextControl.TextControl)

        _txControl = TxTextControl
    End Sub

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Builds a standalone Selection carrying all the formatting, then assigns it to the control,
    ''' which inserts the text at the caret.
    ''' </summary>
    Public Sub Write(Tx As TextControl, Text As String, ByVal Allineamento As EnumAlign,
                     Optional ByVal Bold As Boolean = False, Optional ByVal Italic As Boolean = False, Optional ByVal StyleName As String = "")
        If pos Is Nothing Then
            pos = Tx.ParagraphFormat.TabPositions
            al = Tx.ParagraphFormat.TabTypes
        End If
        Dim sel As New TXTextControl.Selection
        sel.Text = Text
        sel.Italic = Italic
        sel.Bold = Bold
        sel.ParagraphFormat.Alignment = Allineamento
        sel.ParagraphFormat.TabPositions = Me.pos
        sel.ParagraphFormat.TabTypes = Me.al
        sel.FontName = _fnt.Name
        ' The font size is scaled by 20, giving twips from points: 12 pt becomes 240.
        sel.FontSize = 20 * _fnt.Size
        ' Moves the caret to the last character so the text is appended at the end; on an empty
        ' document the caret is left where it is.
        If Tx.Text.Length > 0 Then Tx.Selection.Start = Tx.Text.Length - 1
        ' The style is applied to the current selection before the new text replaces it.
        If StyleName.Length > 0 Then Tx.Selection.FormattingStyle = StyleName
        Tx.Selection = sel
    End Sub
    Public Enum EnumAlign
        Left = 1
        Right = 2
        Center = 3
        Giustified = 4
    End Enum
    Public Enum TabType
        LeftTab = 1
        RightTab = 2
        CenterTab = 3
        DecimalTab = 4
        RightBorderTab = 5
    End Enum
    ''' <summary>
    ''' Table size comes from UBound of each dimension of M, and each cell reads M at its 1-based
    ''' row and column minus one.
    ''' </summary>
    Public Sub PrintMatrix(Tx As TextControl, M(,) As String, Align(,) As EnumAlign, ColorePrimaRiga As Color, ColoreTestoPrimaRiga As Color, ColoreSfondo As Color, ColoreTesto As Color, Bordo As Boolean)
        Dim r As Integer = UBound(M, 1)
        Dim c As Integer = UBound(M, 2)
        Dim TabID As Integer
        TabID = AddTable(Tx, r, c)
        ' -1 from AddTable means no table was inserted, so nothing else is done.
        If TabID = -1 Then Exit Sub
        Dim table1 As TXTextControl.Table = Tx.Tables.GetItem(TabID)
        Dim row As Integer = 0
        Dim column As Integer = 0
        For Each cell As TableCell In table1.Cells
            cell.Text = M(cell.Row - 1, cell.Column - 1)
        Next
        ' Borders, the header background and the alignment are applied only when Bordo is True.
        If Bordo = True Then
            SetCellBorder(table1)
            SetCellColor(table1, ColorePrimaRiga)
            SetCellAlignment(Tx, table1)
        End If
    End Sub
    ''' <summary>
    ''' Puts the caret just before each cell's Start and sets paragraph alignment there: row 1 is
    ''' centred, every other row is right-aligned. Table rows and columns are indexed from 1.
    ''' </summary>
    Public Sub SetCellAlignment(Tx As TXTextControl.TextControl, table As Table)
        Dim numRows As Integer = table.Rows.Count
        For i As Integer = 1 To numRows
            Dim numColumns As Integer = table.Columns.Count
            For w As Integer = 1 To numColumns
                Tx.Selection.Start = table.Cells.GetItem(i, w).Start - 1
                If i = 1 Then
                    Tx.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Center
                Else
                    Tx.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right
                End If
            Next
        Next
    End Sub
    Public Sub SetCellColor(table As TXTextControl.Table, ColorePrimaRiga As Color)
        ' Only row 1, the header row, gets the background colour.
        For i As Integer = 1 To 1
            Dim numColumns As Integer = table.Columns.Count
            For w As Integer = 1 To numColumns
                table.Cells.GetItem(i, w).CellFormat.BackColor = ColorePrimaRiga
            Next
        Next
    End Sub
    Public Sub SetCellBorder(table As TXTextControl.Table)
        Dim numRows As Integer = table.Rows.Count
        For i As Integer = 1 To numRows
            Dim numColumns As Integer = table.Columns.Count
            For w As Integer = 1 To numColumns
                table.Cells.GetItem(i, w).CellFormat.TopBorderWidth = 1
                table.Cells.GetItem(i, w).CellFormat.BottomBorderWidth = 1
                table.Cells.GetItem(i, w).CellFormat.LeftBorderWidth = 1
                table.Cells.GetItem(i, w).CellFormat.RightBorderWidth = 1
            Next
        Next
    End Sub
    ''' <summary>
    ''' The ID is used up even if insertion fails. Success is judged by comparing the table count
    ''' before and after Add, so a CanAdd of False leaves the count unchanged and yields -1.
    ''' </summary>
    Public Function AddTable(tx As TextControl, righe As Integer, Colonne As Integer) As Integer
        Dim TabID As Integer
        Dim Count As Integer
        Dim CountAfter As Integer
        _TableID += 1
        TabID = _TableID
        Count = tx.Tables.Count
        If tx.Tables.CanAdd Then
            tx.Tables.Add(righe, Colonne, TabID)
        End If
        CountAfter = tx.Tables.Count
        If CountAfter = Count Then
            Return -1
        Else
            Return TabID
        End If
    End Function
    ''' <summary>
    ''' Always resizes both arrays to 14 slots (0 to 13), and unused slots stay 0. Position
    ''' therefore holds at most 14 entries, and Align needs at least as many entries as Position.
    ''' Positions are multiplied by 567 before the Integer store: 2.5 gives 1417.5, which is stored
    ''' as 1418.
    ''' </summary>
    Public Sub setTabs(Position() As Double, Align() As TabType)
        Dim i As Integer
        ReDim pos(13)
        ReDim al(13)
        For i = 0 To Position.Length - 1
            pos(i) = Position(i) * 567
            al(i) = Align(i)
        Next
    End Sub
    ''' <summary>
    ''' Shorthand for exactly four tab stops, each left-aligned unless told otherwise.
    ''' </summary>
    Public Sub setTabs(tab1 As Double, tab2 As Double, tab3 As Double, tab4 As Double, Optional align1 As TabType = TabType.LeftTab, Optional ByVal align2 As TabType = TabType.LeftTab, Optional ByVal align3 As TabType = TabType.LeftTab, Optional ByVal align4 As TabType = TabType.LeftTab)
        Dim Position() As Double = {tab1, tab2, tab3, tab4}
        Dim Align() As TabType = {align1, align2, align3, align4}
        setTabs(Position, Align)

    End Sub

    Public Sub AddImage(tx As TextControl, Image_ As System.Drawing.Image, Optional Scala As Single = 100, Optional Align As EnumAlign = EnumAlign.Center, Optional pos As Long = -1)
        If Image_ Is Nothing Then Exit Sub
        ' A Scala of -1 requests automatic fitting against 160 for wide images or 150 for tall
        ' ones. For example, an 800x600 image gives w of about 211.6, so Scala is 160/211.6, about
        ' 0.756, which becomes about 75.6 percent.
        If Scala = -1 Then
            Dim r As Single = CSng(Image_.Width / Image_.Height)
            Dim w As Single = Image_.Width * 0.2645
            Dim h As Single = Image_.Height * 0.2645
            If w > h Then
                Scala = 160 / w
            Else
                Scala = 150 / h
            End If
            Scala = Scala * 100
        End If

        ' Uses a fixed temp file name. The .png extension makes the file overload pick type 4, and
        ' the file is deleted after insertion.
        Dim tempFile As String = Path.GetTempPath() + "temp.png"
        Image_.Save(tempFile, System.Drawing.Imaging.ImageFormat.Png)
        AddImage(tx, tempFile, Scala, Align, pos)
        File.Delete(tempFile)

    End Sub
    Public Sub AddImage(Tx As TextControl, FileName As String, Optional Scala As Single = 100, Optional Align As EnumAlign = EnumAlign.Center, Optional pos As Long = -1)
        Try

            Dim fileInfo As System.IO.FileInfo
            fileInfo = New System.IO.FileInfo(FileName)

            Dim ImgType As Integer = 1

            ' Extensions not listed keep type 1.
            Select Case Path.GetExtension(FileName).ToUpper
                Case ".BMP" : ImgType = 1
                Case ".TIF" : ImgType = 2
                Case ".WMF" : ImgType = 3
                Case ".PNG" : ImgType = 4
                Case ".JPG", ".JPEG" : ImgType = 5
                Case ".GIF" : ImgType = 6
            End Select

            ' Any failure while loading or adding the image is swallowed, so the caller gets no
            ' signal.
            Try
                Dim newImage As New TXTextControl.Image(FileName, ImgType)
                newImage.HorizontalScaling = Scala
                newImage.VerticalScaling = Scala

                Dim ris As Boolean = Tx.Images.Add(newImage, pos)
                ' The alignment is set on the paragraph at the current selection after the image
                ' is added.
                Tx.Selection.ParagraphFormat.Alignment = Align
            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try
    End Sub

    Public Sub Save(TextControl1 As TextControl, Optional ConNome As Boolean = False, Optional ByVal filter As String =
                    "Rich Text Format (*.rtf)|*.rtf|Microsoft Word (*.docx)|*.docx|Microsoft Word 97-2003 (*.doc)|*.doc|Adobe PDF (*.pdf)|*.pdf")
        Dim savSet As New TXTextControl.SaveSettings
        savSet.ImageSaveMode = CType(1, TXTextControl.ImageSaveMode)
        Try
            Dim res As DialogResult
            Dim savFile As New SaveFileDialog
            savFile.Filter = filter
            Dim st As String = ""
            ' The dialog appears when no file has been remembered or when ConNome is set;
            ' otherwise the last path is reused as if OK had been pressed.
            If _fileAperto.Length = 0 Or ConNome Then
                res = savFile.ShowDialog
                st = savFile.FileName
            Else
                res = Windows.Forms.DialogResult.OK
                st = _fileAperto
            End If
            If res = Windows.Forms.DialogResult.OK Then
                ' DOCX is tested before DOC because ".DOCX" also contains "DOC". A path matching
                ' none of the formats is not written, but it is still remembered.
                If Path.GetExtension(st).ToUpper.Contains("DOCX") Then
                    TextControl1.Save(st, StreamType.WordprocessingML, savSet)
                ElseIf Path.GetExtension(st).ToUpper.Contains("DOC") Then
                    TextControl1.Save(st, StreamType.MSWord, savSet)
                ElseIf Path.GetExtension(st).ToUpper.Contains("RTF") Then
                    TextControl1.Save(st, StreamType.RichTextFormat, savSet)
                ElseIf Path.GetExtension(st).ToUpper.Contains("PDF") Then
                    TextControl1.Save(st, StreamType.AdobePDF, savSet)
                End If
                _fileAperto = st
            End If
        Catch ex As Exception
            ' Any save error is reported to the user in a message box instead of being raised.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
