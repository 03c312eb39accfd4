' Fills the main form's result grids with seismic values and spectra, fills the placeholder tags
' of a print template with studio and project data, and adds an optional header and footer to a
' report. It also provides a support-email handler, a button that opens the examples folder, and a
' routine that deletes pages holding a single character. The grid routines read the project held
' in _prj. CreaCopertina and AggiungiHeaderFooter both read studio data from a new
' ClassDatiStudioTecnico, and RemoveEmptyPages works on the same ClassPrintReport's TX Text
' Control document.
Imports System.Data.SqlClient

Imports C1.Win.C1Ribbon
Imports C1.Win.C1Command

Imports TXTextControl
Imports System.ComponentModel
Imports System.IO
Imports Dormeto.Report
Imports C1.Win.C1FlexGrid

Imports CyveVel

Partial Public Class MDI
	Inherits C1RibbonForm

    ''' <summary>
    ''' Fixes the spectrum grid at 5 rows and 15 columns with a taller header row, then copies every
    ''' cell of the string matrix from GetMSpettriV into it, so that matrix must fit within 5 x 15.
    ''' </summary>
    Private Sub toGridSpettriV()
        C1FlexGridRisSpettroV.Rows.Count = 5
        C1FlexGridRisSpettroV.Cols.Count = 15
        C1FlexGridRisSpettroV.Rows(0).Height = 35

        Dim matrice(0, 0) As String
        Dim allineamenti(0, 0) As ClassPrintReport.EnumAlign
        ' The arrays start with bounds (0, 0), and the loops below use the bounds of whatever
        ' matrix GetMSpettriV leaves in them; the alignment matrix is not read here.
        GetMSpettriV(matrice, allineamenti)

        For i As Integer = 0 To UBound(matrice, 1)
            For j As Integer = 0 To UBound(matrice, 2)
                C1FlexGridRisSpettroV(i, j) = matrice(i, j)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Works like toGridSpettriV but on the design-spectrum grid, which is fixed at 9 rows and 15
    ''' columns; the matrix from GetMSpettriProgetto must fit within that.
    ''' </summary>
    Private Sub toGridSpettriProgetto()
        C1FlexGridRisProgetto.Rows.Count = 9
        C1FlexGridRisProgetto.Cols.Count = 15
        C1FlexGridRisProgetto.Rows(0).Height = 35

        Dim matrice(0, 0) As String
        Dim allineamenti(0, 0) As ClassPrintReport.EnumAlign
        GetMSpettriProgetto(matrice, allineamenti)

        For i As Integer = 0 To UBound(matrice, 1)
            For j As Integer = 0 To UBound(matrice, 2)
                C1FlexGridRisProgetto(i, j) = matrice(i, j)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Shows the four limit states (SLO, SLD, SLV, SLC) for the site point and its four
    ''' neighbouring points, one row per state, so it writes rows 1 to 20 and columns 0 to 5, and
    ''' the grid must already have at least 21 rows and 6 columns.
    ''' </summary>
    Private Sub toGrid()
        Dim slo, sld, slv, slc As com.dormeto.www.Nodo
        Dim nomePunto As String
        Dim divisore As Single

        'pulisco la griglia
        For riga As Integer = 1 To C1FlexGrid1.Rows.Count - 1
            ' Column 0 and header row 0 are skipped; the point labels in column 0 are rewritten
            ' only when a seismic point exists.
            For colonna As Integer = 1 To C1FlexGrid1.Cols.Count - 1
                C1FlexGrid1(riga, colonna) = ""
            Next
        Next

        C1FlexGrid1.Rows(0).Height = 35

        ' The divisor is reset inside every branch of the Select, so this starting value is never
        ' used for a row.
        divisore = 1

        If Not _prj.PuntoSismico Is Nothing Then

            ' v = 0 is the site point itself (Case Else); v = 1 to 4 are the neighbouring points.
            For v As Integer = 0 To 4
                nomePunto = "Px"
                Select Case v
                    Case 1
                        nomePunto = "P1"
                        slo = _prj.PuntoSismico.PuntoVicino1.SLO
                        sld = _prj.PuntoSismico.PuntoVicino1.SLD
                        slv = _prj.PuntoSismico.PuntoVicino1.SLV
                        slc = _prj.PuntoSismico.PuntoVicino1.SLC
                        ' For the neighbouring points Ag is divided by 10 before display, so a
                        ' stored 1.234 is shown as 0.123, while the site point's Ag is shown
                        ' unchanged.
                        divisore = 10
                    Case 2
                        nomePunto = "P2"
                        slo = _prj.PuntoSismico.Puntovicino2.SLO
                        sld = _prj.PuntoSismico.Puntovicino2.SLD
                        slv = _prj.PuntoSismico.Puntovicino2.SLV
                        slc = _prj.PuntoSismico.Puntovicino2.SLC
                        divisore = 10
                    Case 3
                        nomePunto = "P3"
                        slo = _prj.PuntoSismico.PuntoVicino3.SLO
                        sld = _prj.PuntoSismico.PuntoVicino3.SLD
                        slv = _prj.PuntoSismico.PuntoVicino3.SLV
                        slc = _prj.PuntoSismico.PuntoVicino3.SLC
                        divisore = 10
                    Case 4
                        nomePunto = "P4"
                        slo = _prj.PuntoSismico.Puntovicino4.SLO
                        sld = _prj.PuntoSismico.Puntovicino4.SLD
                        slv = _prj.PuntoSismico.Puntovicino4.SLV
                        slc = _prj.PuntoSismico.Puntovicino4.SLC
                        divisore = 10
                    Case Else
                        nomePunto = "Px"
                        slo = _prj.PuntoSismico.SLO
                        sld = _prj.PuntoSismico.SLD
                        slv = _prj.PuntoSismico.SLV
                        slc = _prj.PuntoSismico.SLC
                        divisore = 1
                End Select

                ' Each point takes a block of four rows starting at 4 * v + 1; for example P2 (v =
                ' 2) puts SLO in row 9 and SLV in row 11.
                C1FlexGrid1(4 * v + 1, 0) = nomePunto
                C1FlexGrid1(4 * v + 1, 1) = "Operatività (SLO)"
                ' Tr is shown with no decimals and the other three values with three decimals,
                ' using the current culture's separator.
                C1FlexGrid1(4 * v + 1, 2) = slo.Tr.ToString("0")
                C1FlexGrid1(4 * v + 1, 3) = (slo.Ag / divisore).ToString("0.000")
                C1FlexGrid1(4 * v + 1, 4) = slo.F0.ToString("0.000")
                C1FlexGrid1(4 * v + 1, 5) = slo.Tc_star.ToString("0.000")

                C1FlexGrid1(4 * v + 2, 0) = nomePunto
                C1FlexGrid1(4 * v + 2, 1) = "Danno (SLD)"
                C1FlexGrid1(4 * v + 2, 2) = sld.Tr.ToString("0")
                C1FlexGrid1(4 * v + 2, 3) = (sld.Ag / divisore).ToString("0.000")
                C1FlexGrid1(4 * v + 2, 4) = sld.F0.ToString("0.000")
                C1FlexGrid1(4 * v + 2, 5) = sld.Tc_star.ToString("0.000")

                C1FlexGrid1(4 * v + 3, 0) = nomePunto
                C1FlexGrid1(4 * v + 3, 1) = "Salvaguardia vita (SLV)"
                C1FlexGrid1(4 * v + 3, 2) = slv.Tr.ToString("0")
                C1FlexGrid1(4 * v + 3, 3) = (slv.Ag / divisore).ToString("0.000")
                C1FlexGrid1(4 * v + 3, 4) = slv.F0.ToString("0.000")
                C1FlexGrid1(4 * v + 3, 5) = slv.Tc_star.ToString("0.000")

                C1FlexGrid1(4 * v + 4, 0) = nomePunto
                C1FlexGrid1(4 * v + 4, 1) = "Prevenzione collasso (SLC)"
                C1FlexGrid1(4 * v + 4, 2) = slc.Tr.ToString("0")
                C1FlexGrid1(4 * v + 4, 3) = (slc.Ag / divisore).ToString("0.000")
                C1FlexGrid1(4 * v + 4, 4) = slc.F0.ToString("0.000")
                C1FlexGrid1(4 * v + 4, 5) = slc.Tc_star.ToString("0.000")
            Next

            ' The reference period Vr is shown rounded to a whole number.
            C1TextBoxPeriodoRiferimentoAzioneSismica.Value = _prj.PuntoSismico.Vr.ToString("0")

            ' In Spill mode the grid lets long text run over into empty neighbouring cells;
            ' enabling merging on every row and column applies this to the whole grid.
            C1FlexGrid1.AllowMerging = AllowMergingEnum.Spill
            For c As Integer = 0 To C1FlexGrid1.Cols.Count - 1
                C1FlexGrid1.Cols(c).AllowMerging = True
            Next
            For r As Integer = 0 To C1FlexGrid1.Rows.Count - 1
                C1FlexGrid1.Rows(r).AllowMerging = True
            Next
        End If
    End Sub

    'inserisce i dati generali della copertina 
    Public Sub CreaCopertina(ByRef CStampa As ClassPrintReport)


        ' Every studio value used for the tags below is read from this one instance.
        Dim _studio As New ClassDatiStudioTecnico

        Dim _img As Image
        Dim _img_w As Single

        'inserisce il logo
        _img = _studio.Logo

        Try

            If Not _img Is Nothing Then

                Dim _value_h As Single = 0
                Dim _value_w As Single = 0

                Dim _scale As Single
                Dim _s As Single

                ' Both sizing loops step a pixel count _s by 1 and convert it to millimetres at
                ' the image's resolution, stopping once either dimension reaches its limit (here
                ' 160 and 18). With a 200 x 100 image at 96 dpi the scale is 0.5, the width value
                ' first passes 18 at _s = 137 (18.12 mm), and the loop exits with _s = 138.
                _scale = _img.Height / _img.Width
                _s = 1

                While _value_h < 160 And _value_w < 18

                    _value_h = 25.4 * _s / _img.HorizontalResolution
                    _value_w = 25.4 * (_s * _scale) / _img.VerticalResolution

                    _s = _s + 1
                End While


                ' The size is passed as a percentage of the image's pixel width; in the example
                ' above it is 138 / 200 * 100 = 69.
                _img_w = _s / _img.Width * 100
            Else
                ' With no logo a blank white 100 x 100 bitmap replaces the tag, and _img_w is
                ' still 0.
                _img = New Bitmap(100, 100)
                Dim _graphics As Graphics = Graphics.FromImage(_img)
                ' And fill it with a white background.
                _graphics.Clear(Color.White)
                _graphics.Dispose()

            End If

            CStampa.FindAndReplaceImage("<Logo>", _img, _img_w)

        Catch ex As Exception
            ' On any failure while sizing or inserting the logo, the tag is removed as plain text
            ' so it does not appear in the printed report.
            CStampa.FindAndReplace("<Logo>", "")
        End Try


        CStampa.FindAndReplace("<DESCRIPTION>", _studio.DatiIntestazione)
        CStampa.FindAndReplace("<Fiscal Code>", _studio.CodiceFiscale)
        CStampa.FindAndReplace("<VAT>", _studio.PartitaIva)

        CStampa.FindAndReplace("<VIA>", _studio.Via)
        CStampa.FindAndReplace("<VIA>", _studio.Via)

        CStampa.FindAndReplace("<CAP>", _studio.CAP)
        CStampa.FindAndReplace("<CITY>", _studio.Comune)
        CStampa.FindAndReplace("<PROV>", _studio.Provincia)

        CStampa.FindAndReplace("<TELEPHONE1>", _studio.TelefonoFisso)
        CStampa.FindAndReplace("<TELEPHONE2>", _studio.TelefonoCellulatre)
        CStampa.FindAndReplace("<FAX>", _studio.Fax)

        CStampa.FindAndReplace("<EMAIL>", _studio.email)
        CStampa.FindAndReplace("<WEB>", _studio.WEB)

        'Tag Lavoro
        'Tag Committente

        CStampa.FindAndReplace("<WORK DESCRIPTION>", _prj.DatiGenerali.Descrizione)
        ' Month and year are written in the current culture's format.
        CStampa.FindAndReplace("<DATE>", Now.ToString("MMMM yyyy"))
        CStampa.FindAndReplace("<customer>", _prj.DatiGenerali.Committente)

        'inserisci foto
        _img = _prj.DatiGenerali.Foto
        ' Uses the same sizing loop as the logo, but stops at 60 and 100 instead.
        Try

            If Not _img Is Nothing Then

                Dim _value_h As Single = 0
                Dim _value_w As Single = 0

                Dim _scale As Single
                Dim _s As Single

                _scale = _img.Height / _img.Width
                _s = 1

                While _value_h < 60 And _value_w < 100

                    _value_h = 25.4 * _s / _img.HorizontalResolution
                    _value_w = 25.4 * (_s * _scale) / _img.VerticalResolution

                    _s = _s + 1
                End While

                _img_w = _s / _img.Width * 100

                CStampa.FindAndReplaceImage("<PHOTO>", _img, _img_w)
            Else
                'non ho foto devo eliminare il tag foto
                CStampa.FindAndReplace("<PHOTO>", "")
            End If
        Catch ex As Exception
            CStampa.FindAndReplace("<PHOTO>", "")
        End Try


        ' The tag gets "Nr. Lic. " plus the number only when a non-empty license number exists;
        ' otherwise, or on any error, it is cleared.
        Dim licenza As String = ""
        Try
            If Not ClassPub.LicenseNumber Is Nothing Then
                If ClassPub.LicenseNumber.Length > 0 Then
                    licenza = "Nr. Lic. " & ClassPub.LicenseNumber
                End If
            End If
            CStampa.FindAndReplace("<License>", licenza)
        Catch ex As Exception
            CStampa.FindAndReplace("<License>", "")
        End Try

    End Sub

    Private Sub RibbonButtonInvioEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButtonInvioEmail.Click

        ' Runs only when ClassRegistrazione.FunzioneAbilitata returns True for this call.
        If ClassRegistrazione.FunzioneAbilitata(NotifyIcon1, -1) = True Then
            'chiedi se allegare la relazione
            Dim Mess As String = "Allegare il file di lavoro?"
            Dim Attach As Boolean = False

            If System.Windows.Forms.MessageBox.Show(Mess, System.Windows.Forms.Application.ProductName, System.Windows.Forms.MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then
                ' Answering Yes saves the current work first, so the attached file matches the
                ' current state.
                Salva("")
                Attach = True
            End If

            Dim Frm As New DialogSendEmail
            Frm.C1TextBoxDa.Value = ClassRegistrazione.LicenzaGPA_WP.Email
            Frm.C1TextBoxA.Value = "info@softwarehouse.example"
            Frm.C1TextBoxOggetto.Value = "Supporto " & System.Windows.Forms.Application.ProductName & " ver. " & System.Windows.Forms.Application.ProductVersion

            ' The file is attached only when the user said Yes, a file path is set and the file
            ' exists on disk.
            If Attach = True AndAlso _fileAperto.Length > 0 Then
                If File.Exists(_fileAperto) Then
                    Frm.C1TextBoxFile.Value = Path.GetFileName(_fileAperto)
                    Frm.FileName = _fileAperto
                End If
            End If

            Dim debug_str As String = ""
            ' Every recorded exception is added to the message body with its message and stack
            ' trace, separated by blank lines.
            If ClassPub.ElencoErrori.Count > 0 Then


                debug_str = debug_str & vbCrLf & "Errors: " & vbCrLf
                For w As Integer = 0 To ClassPub.ElencoErrori.Count - 1
                    debug_str = debug_str & ClassPub.ElencoErrori(w).Exception.Message & vbCrLf & vbCrLf & ClassPub.ElencoErrori(w).Exception.StackTrace & vbCrLf & vbCrLf & vbCrLf
                Next

            End If

            Frm.C1TextBoxCorpo.Value = vbCrLf & vbCrLf & debug_str

            Frm.C1TextBoxCorpo.Focus()
            Frm.ShowDialog()
            ' The dialog is modal, so it is disposed only after the user closes it.
            Frm.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Does nothing unless RibbonCheckBox1 is checked. It creates normal and first-page headers and
    ''' footers, puts the project description in a one-cell header table with a bottom border, and
    ''' puts the studio footer text in a footer table with a top border. It then adds a centred page
    ''' number and leaves the first-page header and footer empty.
    ''' </summary>
    Private Sub AggiungiHeaderFooter(cStampa As ClassPrintReport)
        'verifico se è attivo header footer
        If RibbonCheckBox1.Checked Then


            cStampa.getTxTextControl().HeadersAndFooters.Add(HeaderFooterType.Header)
            cStampa.getTxTextControl().HeadersAndFooters.Add(HeaderFooterType.FirstPageHeader)
            cStampa.getTxTextControl().HeadersAndFooters.Add(HeaderFooterType.Footer)
            cStampa.getTxTextControl().HeadersAndFooters.Add(HeaderFooterType.FirstPageFooter)

            Dim header As HeaderFooter = cStampa.getTxTextControl().HeadersAndFooters.GetItem(HeaderFooterType.Header)
            Dim headerFirstPage As HeaderFooter = cStampa.getTxTextControl().HeadersAndFooters.GetItem(HeaderFooterType.FirstPageHeader)
            Dim footer As HeaderFooter = cStampa.getTxTextControl().HeadersAndFooters.GetItem(HeaderFooterType.Footer)
            Dim footerFirstPage As HeaderFooter = cStampa.getTxTextControl().HeadersAndFooters.GetItem(HeaderFooterType.FirstPageFooter)

            Dim _studio As New ClassDatiStudioTecnico


            With header.Tables
                .Add(1, 1)
                .GridLines = False

                Dim TableCella = .GetItem(0).Cells.GetItem(1, 1)
                TableCella.Text = _prj.DatiGenerali.Descrizione

                TableCella.CellFormat.BottomBorderWidth = 1

            End With

            With footer.Tables
                ' The footer table has two rows and one column, and only cell (1, 1) receives
                ' text.
                .Add(2, 1)
                .GridLines = False

                Dim TableCella = .GetItem(0).Cells.GetItem(1, 1)


                TableCella.Text = _studio.GetStringFooter

                TableCella.CellFormat.TopBorderWidth = 1

            End With

            ' Move the cursor to the end of the text to position the page number there
            footer.Selection.Start = _studio.GetStringFooter.Length

            ' Center the current paragraph
            footer.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Center

            ' Create a new page number field and configure it
            Dim field As New TXTextControl.PageNumberField(1, TXTextControl.NumberFormat.ArabicNumbers)
            ' The page number field is read-only in the document.
            field.Editable = False
            field.DoubledInputPosition = True

            footer.PageNumberFields.Add(field)

            ' Writing empty text makes the first page show an empty header and footer instead of
            ' the ones above.
            headerFirstPage.Selection.Text = ""
            footerFirstPage.Selection.Text = ""

        End If
    End Sub

    Private Sub RibbonButtonApriCartellaPrincipale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButtonApriCartellaPrincipale.Click
        ' Opens the Examples folder under the application's startup path.
        Apri("", System.Windows.Forms.Application.StartupPath & "\Examples")
    End Sub

    ''' <summary>
    ''' Scans the pages of the report document and deletes the single character on any page whose
    ''' length is 1, which can also remove that page.
    ''' </summary>
    Private Sub RemoveEmptyPages(ByRef cStampa As ClassPrintReport)

        Dim objTXTextControl As TXTextControl.TextControl = cStampa.getTxTextControl()
        Dim _current As Integer
        Dim _pos As Integer = 0


        Dim enumPages As TXTextControl.PageCollection.PageEnumerator

        enumPages = objTXTextControl.GetPages().GetEnumerator()
        ' The first MoveNext puts the enumerator on the first page before the loop reads Current.
        enumPages.MoveNext()

        ' The upper bound is evaluated once, from the page count before any deletion.
        For i As Integer = 0 To objTXTextControl.GetPages().Count - 1

            'i want to extract a specific page
            Dim page As TXTextControl.Page = enumPages.Current

            ' A page of length 1 holds a single character. Page.Start counts from 1 while Select
            ' counts from 0, so Start - 1 selects that character and it is deleted. After a
            ' deletion the pages are read again and the enumerator returns to the same index.
            If page.Length = 1 Then
                _current = page.Start - 1
                objTXTextControl.Select(_current, 1)

                objTXTextControl.Selection.Text = ""

                enumPages = objTXTextControl.GetPages().GetEnumerator()
                ' _pos is the index of the current page, so moving _pos + 1 times on the new
                ' enumerator returns to it; with _pos = 2 it moves three times and lands on the
                ' third page.
                For k As Integer = 0 To _pos
                    enumPages.MoveNext()
                Next

            Else
                enumPages.MoveNext()
                ' _pos advances only when no deletion happened, because after a deletion the next
                ' page has moved into the same index.
                _pos += 1
            End If

        Next

    End Sub


End Class
