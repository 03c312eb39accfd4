Imports TXTextControl
''' <summary>
''' Report writing on the text control: text appended at the end with its format, tables from
''' string matrices, tab stops, zoom, saving and images.
''' </summary>
Module Module_PubTX
    ''' <summary>Appends testo at the end of the document, bold/italic as asked; allineamento 1 left, 2 right, 3 centre.</summary>
    Public Sub StampaF(ByRef tx As TextControl, ByVal testo As String, Optional ByVal grassetto As Boolean = False, Optional ByVal corsivo As Boolean = False, Optional ByVal allineamento As Short = 0, Optional ByVal rientro As Integer = 0)
        tx.Select(tx.Text.Length, 0)
        tx.Selection.Bold = grassetto
        tx.Selection.Italic = corsivo
        If allineamento > 0 Then tx.Selection.ParagraphFormat.Alignment = CType(allineamento, HorizontalAlignment)
        If rientro > 0 Then tx.Selection.ParagraphFormat.LeftIndent = rientro
        tx.Selection.Text = testo
    End Sub

    ''' <summary>
    ''' Adds at the end a table holding the filled part of m (row 0 is the header, coloured with
    ''' ColorI, an OLE colour) with borders Bordo wide.
    ''' </summary>
    Public Sub TxInserisciTabella(ByVal tx As TextControl, ByVal m(,) As String, ByVal ColorI As Long, ByVal Bordo As Long)
        Dim nr As Integer = -1, nc As Integer = -1
        For r = 0 To UBound(m, 1)
            For c = 0 To UBound(m, 2)
                If m(r, c) IsNot Nothing Then
                    If r > nr Then nr = r
                    If c > nc Then nc = c
                End If
            Next
        Next
        If nr < 0 Then Exit Sub
        tx.Select(tx.Text.Length, 0)
        tx.Selection.Text = vbCrLf
        tx.Select(tx.Text.Length, 0)
        Dim id As Integer = tx.Tables.Count + 100
        tx.Tables.Add(nr + 1, nc + 1, id)
        Dim t = tx.Tables.GetItem(id)
        If t Is Nothing Then Exit Sub
        For r = 0 To nr
            For c = 0 To nc
                Dim cell = t.Cells.GetItem(r + 1, c + 1)
                cell.Text = If(m(r, c), "")
                Dim f = cell.CellFormat
                f.LeftBorderWidth = Bordo : f.RightBorderWidth = Bordo : f.TopBorderWidth = Bordo : f.BottomBorderWidth = Bordo
                If r = 0 Then f.BackColor = ColorTranslator.FromOle(CInt(ColorI))
            Next
        Next
        tx.Select(tx.Text.Length, 0)
    End Sub

    ''' <summary>Tab stops of the paragraph at the end: row i of m holds the position (cm) and the type (1 left, 2 right, 3 centre, 4 decimal).</summary>
    Public Sub Manage_TabTx(ByRef tx As TextControl, ByVal m(,) As Single)
        Dim pos(13) As Integer, tipi(13) As TabType
        For i = 1 To Math.Min(UBound(m, 1), 14)
            pos(i - 1) = CInt(m(i, 1) * 567)
            tipi(i - 1) = CType(Math.Max(1, CInt(m(i, 2))), TabType)
        Next
        tx.Select(tx.Text.Length, 0)
        tx.Selection.ParagraphFormat.TabPositions = pos
        tx.Selection.ParagraphFormat.TabTypes = tipi
    End Sub

    ''' <summary>"+" and "-" zoom by 10%, a number sets the zoom percent.</summary>
    Public Sub TextControlZoom(ByVal c As String, ByRef tx As TextControl)
        Select Case c
            Case "+" : tx.ZoomFactor = Math.Min(400, tx.ZoomFactor + 10)
            Case "-" : tx.ZoomFactor = Math.Max(10, tx.ZoomFactor - 10)
            Case Else
                If Val(c) > 0 Then tx.ZoomFactor = CInt(Val(c))
        End Select
    End Sub

    ''' <summary>Saves the report in the format its extension names (rtf, htm, txt, pdf; doc and others as RTF).</summary>
    Public Sub TXTextControl1_Save(ByVal FileName As String, ByRef tx As TextControl)
        If Len(FileName) = 0 Then Exit Sub
        Dim tipo As StreamType
        Select Case LCase(System.IO.Path.GetExtension(FileName))
            Case ".htm", ".html" : tipo = StreamType.HTMLFormat
            Case ".txt" : tipo = StreamType.PlainText
            Case ".pdf" : tipo = StreamType.AdobePDF
            Case Else : tipo = StreamType.RichTextFormat
        End Select
        tx.Save(FileName, tipo)
    End Sub

    Public Sub TXTextControl1_ImageInsert(ByVal FileName As String, ByRef tx As TextControl)
        If Not System.IO.File.Exists(FileName) Then Exit Sub
        Dim img As New TXTextControl.Image(System.Drawing.Image.FromFile(FileName))
        tx.Images.Add(img, tx.Text.Length)
    End Sub
End Module
