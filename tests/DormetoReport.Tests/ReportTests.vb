Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports Dormeto.Report
Imports Xunit

Public Class ReportTests

    Private Shared Function Allinea(ByVal righe As Integer, ByVal colonne As Integer) As ClassPrintReport.EnumAlign(,)
        Dim A(righe - 1, colonne - 1) As ClassPrintReport.EnumAlign
        For r As Integer = 0 To righe - 1
            For c As Integer = 0 To colonne - 1
                A(r, c) = If(c = 0, ClassPrintReport.EnumAlign.ALIGN_LEFT, ClassPrintReport.EnumAlign.AlignRight)
            Next
        Next
        Return A
    End Function

    Private Shared Function Editor(ByVal r As ClassPrintReport) As FormOutput
        Return DirectCast(r.getTxTextControl().FindForm(), FormOutput)
    End Function

    <Fact>
    Public Sub Job1_ReportFromCode_TextTablesImagesBookmarksIndex()
        Dim r As New ClassPrintReport()
        r.setFont(New Font("Arial", 14))
        r.InsertBookMark("Capitolo 1")
        r.Write("Titolo" & vbNewLine, ClassPrintReport.EnumAlign.AlignCenter, True)
        r.setTabs(2, 6, 10, 14, TXTextControl.TabType.Right)
        r.Write("Peso" & vbTab & "20 kN" & vbNewLine, ClassPrintReport.EnumAlign.Left)
        r.PrintMatrix({{"Strato", "Vs"}, {"1", "180"}}, Allinea(2, 2), Color.LightGray, Color.Black, Color.White, Color.Black, True)
        r.Write("Figura 1" & vbNewLine, ClassPrintReport.EnumAlign.Left)
        r.AddImage(New Bitmap(80, 60))
        r.InserisciInterruzionePagina()
        r.InsertBookMark("Paragrafo 1.1", 1)
        r.Write("Fine" & vbNewLine, ClassPrintReport.EnumAlign.Giustified)
        r.StampaIndice()
        r.Stampa()

        Dim tx = r.getTxTextControl()
        Dim p As Integer = tx.Text.IndexOf("Titolo")
        tx.Selection.Start = p + 1 : tx.Selection.Length = 3
        Assert.True(tx.Selection.Bold)
        Assert.Equal(New Font("Arial", 14).Name, tx.Selection.FontName)
        Assert.Equal(280, tx.Selection.FontSize)
        Assert.Equal(TXTextControl.HorizontalAlignment.Center, tx.Selection.ParagraphFormat.Alignment)
        tx.Selection.Start = tx.Text.IndexOf("20 kN")
        Assert.Equal(CInt(6 * 567), tx.Selection.ParagraphFormat.TabPositions(1))
        Assert.Equal("180", tx.Tables.GetItem(11).Cells.GetItem(2, 2).Text)
        Assert.Equal(1, tx.Images.Count)
        Assert.True(tx.Pages >= 3)
        Dim titoli As New List(Of String)
        For Each link As TXTextControl.DocumentLink In tx.DocumentLinks
            titoli.Add(link.Text.Split(ControlChars.Tab)(0).Trim())
        Next
        Assert.Equal({"Capitolo 1", "Paragrafo 1.1", "Indice"}, titoli.ToArray())
        Dim albero = Editor(r).TreeView1
        Assert.Equal("Capitolo 1", albero.Nodes(0).Text)
        Assert.Equal("Paragrafo 1.1", albero.Nodes(0).Nodes(0).Text)
        r.closeForm()
    End Sub

End Class
