' Builds the seismic-hazard report as a word-processor document when either of the two export
' ribbon buttons is clicked. After the licence check it saves the data, sets the ClassPrintReport
' edition flags and opens a report window. It then writes the sections in a fixed order: optional
' cover and template text, seismic history, hazard tables for the grid nodes and the site point,
' site coefficients, elastic spectra and design spectra. Every value is read from the shared
' project object _prj or from chart controls on the form, and helper methods of MDI fill in the
' cover, some table rows, the spectrum tables and the header and footer. Tables are built as
' paired 0-based 2-D arrays of cell text and cell alignment and passed to PrintMatrix with the
' project colours. The bookmarks inserted along the way are turned into the index only after the
' last section is written.
Option Strict Off
Option Explicit On

Imports System.IO
Imports DormetoInternetUtil
Imports Dormeto.Report
Imports CyveVel
Imports DormetoDB
Imports PericolositaSismicaBase.com.dormeto.www
Imports PericolositaSismicaBase.Utility
Partial Public Class MDI
    Inherits C1.Win.C1Ribbon.C1RibbonForm


    ''' <summary>
    ''' Handles both export buttons with one body, so the two buttons always produce the same
    ''' document. The whole report is produced in a single pass, writing at the end of the document,
    ''' so the order of the calls below is the order of the content in the output.
    ''' </summary>
    Private Sub RibbonButtonEsportaRtf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButtonEsportaRtf.Click, RibbonButtonREsportaRtf.Click
        ' Everything is inside this check: when FunzioneAbilitata returns False, nothing is saved
        ' or opened and the cursor is left unchanged.
        If ClassRegistrazione.FunzioneAbilitata(Me.NotifyIcon1, -1) Then
            ' The wait cursor stays on for the whole export and is switched off only as the last
            ' step of this block. DoEvents lets the form repaint before the long synchronous work
            ' starts.
            System.Windows.Forms.Application.UseWaitCursor = True
            System.Windows.Forms.Application.DoEvents()
            ' SalvaDati runs before any value is read from _prj below.
            SalvaDati()
            ' Sets the shared ClassPrintReport flags from the registered edition before the report
            ' object is created. FULL clears DEMO and TRIAL. LITE also sets DEMO. LITE is assigned
            ' only in the LITE branch, and an edition matching no case leaves all flags as they
            ' were.
            Select Case ClassRegistrazione.VersioneGPA_WP()
                Case ClassRegistrazione.EVersion.DEMO
                    ClassPrintReport.DEMO = True
                    ClassPrintReport.TRIAL = False
                Case ClassRegistrazione.EVersion.TRIAL
                    ClassPrintReport.DEMO = False
                    ClassPrintReport.TRIAL = True
                Case ClassRegistrazione.EVersion.FULL
                    ClassPrintReport.DEMO = False
                    ClassPrintReport.TRIAL = False
                Case ClassRegistrazione.EVersion.LITE
                    ClassPrintReport.DEMO = True
                    ClassPrintReport.TRIAL = False
                    ClassPrintReport.LITE = True
            End Select
            ' A new report object is created on every click. Its index list is cleared before the
            ' window is shown, so entries from earlier content do not carry over.
            Dim p As ClassPrintReport = New ClassPrintReport
            p.IndiceClear()
            p.showForm(True)
            System.Windows.Forms.Application.DoEvents()
            ' Maps the numeric use class to a Roman numeral for the text and the placeholders. For
            ' example, ClasseNr 3 gives "III". Any value outside 1–4 keeps the default "I".
            Dim ClasseUso As String = "I"
            Select Case _prj.PuntoSismico.ClasseNr
                Case 1
                    ClasseUso = "I"
                Case 2
                    ClasseUso = "II"
                Case 3
                    ClasseUso = "III"
                Case 4
                    ClasseUso = "IV"
            End Select


            ' The cover template is optional. If copertina.doc is missing from the Report folder
            ' under the program folder, the document starts empty and the rest is written anyway.
            Dim _pathdoc As String = System.Windows.Forms.Application.StartupPath & "\Report\copertina.doc"
            If File.Exists(_pathdoc) Then
                p.LoadDoc(_pathdoc)
            End If
            ' The text control gets focus before the selection below is changed and text is
            ' appended.
            p.getTxTextControl.Focus()

            ' The report template is appended only when the ribbon checkbox is ticked and
            ' relazione.doc exists. Otherwise the else branch only adds a space and a continuous
            ' section break.
            _pathdoc = System.Windows.Forms.Application.StartupPath & "\Report\relazione.doc"
            If RibbonCheckBoxIncludiRelazione.Checked AndAlso File.Exists(_pathdoc) Then
                ' Selects one character just before the end of the current text and replaces it
                ' with nothing. For example, with a text length of 100 the character at position
                ' 98 is removed. This happens before the template is appended in a new section.
                p.getTxTextControl.Selection.Start = p.getTxTextControl.Text.Length - 2
                p.getTxTextControl.Selection.Length = 1
                p.getTxTextControl.Selection.Text = ""
                ' The template is appended in MS Word format and starts a new section, so its page
                ' settings are kept apart from the cover.
                p.getTxTextControl.Append(_pathdoc, TXTextControl.StreamType.MSWord, TXTextControl.AppendSettings.StartWithNewSection)
                ' Fills the template placeholders with project values. Vn is printed with no
                ' decimals. Cu and Vr are passed as they are, and each state-limit placeholder
                ' gets its own return period Tr. Some placeholders are passed to FindAndReplace
                ' more than once.
                p.FindAndReplace("<Vn>", _prj.PuntoSismico.Vn.ToString("0"))
                p.FindAndReplace("<Cu>", _prj.PuntoSismico.Cu)
                p.FindAndReplace("<Vn>", _prj.PuntoSismico.Vn.ToString("0"))
                p.FindAndReplace("<Cu>", _prj.PuntoSismico.Cu)
                p.FindAndReplace("<Vn>", _prj.PuntoSismico.Vn.ToString("0"))
                p.FindAndReplace("<Vr>", _prj.PuntoSismico.Vr)
                p.FindAndReplace("<ClasseUso>", ClasseUso)
                p.FindAndReplace("<Vr>", _prj.PuntoSismico.Vr)
                p.FindAndReplace("<TrSLO>", _prj.PuntoSismico.SLO.Tr)
                p.FindAndReplace("<TrSLD>", _prj.PuntoSismico.SLD.Tr)
                p.FindAndReplace("<TrSLV>", _prj.PuntoSismico.SLV.Tr)
                p.FindAndReplace("<TrSLC>", _prj.PuntoSismico.SLC.Tr)
            Else
                ' Without the template, a justified space and a continuous section break at the
                ' current end give the cover a section boundary, so later content does not run
                ' into it.
                p.Write(" ", ClassPrintReport.EnumAlign.AlignJustify)
                p.getTxTextControl.Sections.Add(TXTextControl.SectionBreakKind.ContinuousBreak, p.getTxTextControl.Text.Length)
            End If

            'copertina 
            CreaCopertina(p)
            ' DoEvents keeps the window responsive after the cover is built by CreaCopertina.
            System.Windows.Forms.Application.DoEvents()
            Dim Testo As String = ""

            ' The seismic-history chapter appears only if at least one of its three parts is
            ' enabled. Each part is then added on its own flag, in this order: seismogenic map,
            ' site hazard, ISPRA.
            If _prj.IncludiISPRA Or _prj.IncludiPerSisSito Or _prj.IncludiSismogeneteicheRelazione Then
                ' UCase is applied to chapter titles. The bookmark text below stays in normal
                ' case.
                Testo = UCase("Storia sismica del sito")
                p.Write(Testo, ClassPrintReport.EnumAlign.AlignCenter, True)
                p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
                ' The second argument of InsertBookMark is 0 for chapter headings and 1 for
                ' subsections throughout this method. The bookmarks become the index built by
                ' StampaIndice at the end.
                p.InsertBookMark("Storia sismica del sito", 0)
                p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)

                ' Each subsection follows the same layout: a bold title, a bookmark, the stored
                ' image, then the stored description followed by two blank lines.
                If _prj.IncludiSismogeneteicheRelazione Then
                    Testo = "Mappa sismogenetica"
                    p.Write(Testo, ClassPrintReport.EnumAlign.AlignJustify, True)
                    p.InsertBookMark("Mappa sismogenetica", 1)
                    p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
                    ' AddImage is given -1 as its second argument for every stored project image
                    ' here. The chart snapshots further down call it with the image only.
                    p.AddImage(_prj.ImageSismogenetiche, -1)
                    p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
                    p.Write(_prj.DescrSismogenetica + vbCrLf + vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
                End If
                If _prj.IncludiPerSisSito Then
                    Testo = "Pericolosità sismica del sito"
                    p.Write(Testo, ClassPrintReport.EnumAlign.AlignJustify, True)
                    p.InsertBookMark("Pericolosità sismica del sito", 1)
                    p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
                    p.AddImage(_prj.ImagePerSismSito, -1)
                    p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
                    p.Write(_prj.DescPerSismSito + vbCrLf + vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
                End If
                If _prj.IncludiISPRA Then
                    ' The title and the bookmark text both keep a trailing space.
                    Testo = "Istituto Superiore per la Protezione e la Ricerca Ambientale "
                    p.Write(Testo, ClassPrintReport.EnumAlign.AlignJustify, True)
                    p.InsertBookMark("Istituto Superiore per la Protezione e la Ricerca Ambientale ", 1)
                    p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
                    p.AddImage(_prj.ImageISPRA, -1)
                    p.Write(vbCrLf + vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
                    p.Write(_prj.DescISPRA + vbCrLf + vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
                End If
            End If

            'pericolosità sismica

            p.InserisciInterruzionePagina()
            ' The page break comes before a leading line break and the centred, upper-case chapter
            ' title.
            Testo = vbCrLf + UCase("Pericolosità sismica")
            p.Write(Testo, ClassPrintReport.EnumAlign.AlignCenter, True)
            p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            ' The bookmark is inserted after the title and a line break, so it lands on the line
            ' that follows the heading.
            p.InsertBookMark("Pericolosità sismica", 0)
            p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)



            'dati generali
            p.setTabs(0.5, 7.0, 7.2, 8.0, TXTextControl.TabType.left, TXTextControl.TabType.right, TXTextControl.TabType.left, TXTextControl.TabType.left)

            ' The tab stops set just above (0.5, 7.0, 7.2, 8.0; left, right, left, left) line up
            ' the "label, tab, value, tab, unit" rows of this section. Each text field is printed
            ' only when non-empty, so an empty field leaves no blank label behind.
            If _prj.DatiGenerali.Descrizione.Length > 0 Then
                p.Write("Descrizione:" & vbTab & _prj.DatiGenerali.Descrizione, ClassPrintReport.EnumAlign.AlignJustify)
                p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            End If
            If _prj.DatiGenerali.Committente.Length > 0 Then
                p.Write("Committente:" & vbTab & _prj.DatiGenerali.Committente, ClassPrintReport.EnumAlign.AlignJustify)
                p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            End If
            If _prj.DatiGenerali.Cantiere.Length > 0 Then
                p.Write("Cantiere:" & vbTab & _prj.DatiGenerali.Cantiere, ClassPrintReport.EnumAlign.AlignJustify)
                p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            End If
            If _prj.DatiGenerali.Localita.Length > 0 Then
                p.Write("Località:" & vbTab & _prj.DatiGenerali.Localita, ClassPrintReport.EnumAlign.AlignJustify)
                p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            End If
            If _prj.DatiGenerali.Operatore.Length > 0 Then
                p.Write("Operatore:" & vbTab & _prj.DatiGenerali.Operatore, ClassPrintReport.EnumAlign.AlignJustify)
                p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            End If
            If _prj.DatiGenerali.Zona.Length > 0 Then
                p.Write("Zona:" & vbTab & _prj.DatiGenerali.Zona, ClassPrintReport.EnumAlign.AlignJustify)
                p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            End If
            ' The date is always printed and uses a fixed day/month/year pattern, whatever the
            ' regional settings are.
            p.Write("Data:" & vbTab & _prj.DatiGenerali.data.ToString("dd/MM/yyyy"), ClassPrintReport.EnumAlign.AlignJustify)
            p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)


            ' The photo and the location image are optional and are skipped when the project holds
            ' Nothing for them.
            If (_prj.DatiGenerali.Foto IsNot Nothing) Then
                p.AddImage(_prj.DatiGenerali.Foto, -1)
                p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
                p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            End If

            If (_prj.ImmagineLocalizzazione IsNot Nothing) Then
                p.AddImage(_prj.ImmagineLocalizzazione, -1)
                p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
                p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            End If
            'dati generali
            p.Write("Vita nominale (Vn):" & vbTab + _prj.PuntoSismico.Vn.ToString & vbTab & "[anni]" & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            ' Uses the Roman numeral worked out at the top. The project holds only the number.
            p.Write("Classe d'uso:" & vbTab & ClasseUso & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)

            p.Write("Coefficiente d'uso (Cu):" & vbTab + _prj.PuntoSismico.Cu.ToString & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)

            ' Vr is printed next to Vn and Cu. It is read from PuntoSismico and is not computed
            ' here.
            p.Write("Periodo di riferimento (Vr):" & vbTab & _prj.PuntoSismico.Vr.ToString & vbTab & "[anni]" & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)

            ' One row for each of the four state limits, in the fixed order SLO, SLD, SLV, SLC.
            ' The same order is used by every table in the report.
            p.Write("Periodo di ritorno (Tr) SLO:" & vbTab & _prj.PuntoSismico.SLO.Tr.ToString & vbTab & "[anni]" & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            p.Write("Periodo di ritorno (Tr) SLD:" & vbTab & _prj.PuntoSismico.SLD.Tr.ToString & vbTab & "[anni]" & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            p.Write("Periodo di ritorno (Tr) SLV:" & vbTab & _prj.PuntoSismico.SLV.Tr.ToString & vbTab & "[anni]" & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            p.Write("Periodo di ritorno (Tr) SLC:" & vbTab & _prj.PuntoSismico.SLC.Tr.ToString & vbTab & "[anni]" & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)

            p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)

            ' TipoInterpolazione 1 is labelled "Superficie rigata" and every other value is
            ' labelled "Media ponderata". The label is left out for an island point.
            Testo = "Media ponderata"
            If _prj.TipoInterpolazione = 1 Then
                Testo = "Superficie rigata"
            End If
            If _isIsola = False Then
                p.Write("Tipo di interpolazione:" & vbTab & Testo & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
                p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            End If


            ' For an island point only the island name and the WGS84 coordinates are printed. On
            ' the mainland the ED50 pair follows the WGS84 pair.
            p.Write("Coordinate geografiche del punto" & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)

            If _isIsola Then
                Dim xIsola As Single, yIsola As Single
                ' The island is looked up by _indexIsola. Only the returned name is printed, and
                ' xIsola and yIsola are not used afterwards here.
                Dim nome As String = GetNomeIsola(_indexIsola, xIsola, yIsola)
                p.Write(nome & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            End If

            ' Coordinates are printed with seven decimals. The grid table below uses six.
            p.Write("Latitudine (WGS84):" + vbTab & _prj.LatitudineWGS84.ToString("0.0000000") & vbTab & "[°]" & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            p.Write("Longitudine (WGS84):" + vbTab & _prj.LongitudineWGS84.ToString("0.0000000") & vbTab & "[°]" & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)

            If _isIsola = False Then
                p.Write("Latitudine (ED50):" + vbTab & _prj.LatitudineED50.ToString("0.0000000") & vbTab & "[°]" & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
                p.Write("Longitudine (ED50):" + vbTab & _prj.LongitudineED50.ToString("0.0000000") & vbTab & "[°]" & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            End If

            p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)

            'indici a base 0
            Dim Str(,) As String
            ' Str holds the cell text and Ali the alignment of each cell. Both are ReDimmed to the
            ' same bounds before every table, because PrintMatrix takes them as a pair. Row 0 is
            ' always the header row.
            Dim Ali(,) As ClassPrintReport.EnumAlign

            ' The grid-cell table of the four surrounding reference nodes is printed only for
            ' mainland points. An island goes straight to its single site table.
            If (_isIsola = False) Then
                Testo = "Coordinate dei punti della maglia elementare del reticolo di riferimento che contiene il sito "
                ' The distance column, and the matching words in the caption, appear only when
                ' TipoInterpolazione is 0. ReDim bounds are upper indices, so (4, 4) gives 5 rows
                ' by 5 columns and (4, 3) gives 5 rows by 4 columns.
                If _prj.TipoInterpolazione = 0 Then
                    Testo += "e valori della distanza rispetto al punto in esame"
                End If
                p.Write(Testo & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
                If _prj.TipoInterpolazione = 0 Then
                    ReDim Str(4, 4)
                    ReDim Ali(4, 4)
                Else
                    ReDim Str(4, 3)
                    ReDim Ali(4, 3)
                End If
                ' This subsection bookmark is inserted only on the mainland path. An island report
                ' has no entry for it in the index.
                p.InsertBookMark("Parametri di pericolosità sismica", 1)
                ' Header cells are centred. Line breaks inside a cell put the unit on its own
                ' line.
                Str(0, 0) = "Punto"
                Ali(0, 0) = ClassPrintReport.EnumAlign.AlignCenter
                Str(0, 1) = "ID"
                Ali(0, 1) = ClassPrintReport.EnumAlign.AlignCenter
                Str(0, 2) = "Latitudine (ED50)" & vbCrLf & "[°]"
                Ali(0, 2) = ClassPrintReport.EnumAlign.AlignCenter
                Str(0, 3) = "Longitudine (ED50)" & vbCrLf & "[°]"
                Ali(0, 3) = ClassPrintReport.EnumAlign.AlignCenter
                ' This column index exists only in the 5-column array, so this guard has to match
                ' the ReDim above. Without it, the 4-column case would go out of bounds.
                If _prj.TipoInterpolazione = 0 Then
                    Str(0, 4) = "Distanza" & vbCrLf & "[m]"
                    Ali(0, 4) = ClassPrintReport.EnumAlign.AlignCenter
                End If
                Str(1, 0) = "1"
                Ali(1, 0) = ClassPrintReport.EnumAlign.AlignCenter
                ' Rows 1–4 are nodes 1–4 in a fixed order. Each row holds the node ID, its ED50
                ' coordinates with six decimals and, for TipoInterpolazione 0, its distance from
                ' the point with two decimals.
                Str(1, 1) = _prj.PuntoSismico.PuntoVicino1.ID.ToString
                Ali(1, 1) = ClassPrintReport.EnumAlign.AlignCenter
                Str(1, 2) = _prj.PuntoSismico.PuntoVicino1.Latitudine.ToString("0.000000")
                Ali(1, 2) = ClassPrintReport.EnumAlign.AlignCenter
                Str(1, 3) = _prj.PuntoSismico.PuntoVicino1.Longitudine.ToString("0.000000")
                Ali(1, 3) = ClassPrintReport.EnumAlign.AlignCenter
                If _prj.TipoInterpolazione = 0 Then
                    Str(1, 4) = _prj.PuntoSismico.PuntoVicino1.Dist_Da_P.ToString("0.00")
                    Ali(1, 4) = ClassPrintReport.EnumAlign.AlignCenter
                End If
                Str(2, 0) = "2"
                Ali(2, 0) = ClassPrintReport.EnumAlign.AlignCenter
                Str(2, 1) = _prj.PuntoSismico.Puntovicino2.ID.ToString
                Ali(2, 1) = ClassPrintReport.EnumAlign.AlignCenter
                Str(2, 2) = _prj.PuntoSismico.Puntovicino2.Latitudine.ToString("0.000000")
                Ali(2, 2) = ClassPrintReport.EnumAlign.AlignCenter
                Str(2, 3) = _prj.PuntoSismico.Puntovicino2.Longitudine.ToString("0.000000")
                Ali(2, 3) = ClassPrintReport.EnumAlign.AlignCenter
                If _prj.TipoInterpolazione = 0 Then
                    Str(2, 4) = _prj.PuntoSismico.Puntovicino2.Dist_Da_P.ToString("0.00")
                    Ali(2, 4) = ClassPrintReport.EnumAlign.AlignCenter
                End If
                Str(3, 0) = "3"
                Ali(3, 0) = ClassPrintReport.EnumAlign.AlignCenter
                Str(3, 1) = _prj.PuntoSismico.PuntoVicino3.ID.ToString
                Ali(3, 1) = ClassPrintReport.EnumAlign.AlignCenter
                Str(3, 2) = _prj.PuntoSismico.PuntoVicino3.Latitudine.ToString("0.000000")
                Ali(3, 2) = ClassPrintReport.EnumAlign.AlignCenter
                Str(3, 3) = _prj.PuntoSismico.PuntoVicino3.Longitudine.ToString("0.000000")
                Ali(3, 3) = ClassPrintReport.EnumAlign.AlignCenter
                If _prj.TipoInterpolazione = 0 Then
                    Str(3, 4) = _prj.PuntoSismico.PuntoVicino3.Dist_Da_P.ToString("0.00")
                    Ali(3, 4) = ClassPrintReport.EnumAlign.AlignCenter
                End If
                Str(4, 0) = "4"
                Ali(4, 0) = ClassPrintReport.EnumAlign.AlignCenter
                Str(4, 1) = _prj.PuntoSismico.Puntovicino4.ID.ToString
                Ali(4, 1) = ClassPrintReport.EnumAlign.AlignCenter
                Str(4, 2) = _prj.PuntoSismico.Puntovicino4.Latitudine.ToString("0.000000")
                Ali(4, 2) = ClassPrintReport.EnumAlign.AlignCenter
                Str(4, 3) = _prj.PuntoSismico.Puntovicino4.Longitudine.ToString("0.000000")
                Ali(4, 3) = ClassPrintReport.EnumAlign.AlignCenter
                If _prj.TipoInterpolazione = 0 Then
                    Str(4, 4) = _prj.PuntoSismico.Puntovicino4.Dist_Da_P.ToString("0.00")
                    Ali(4, 4) = ClassPrintReport.EnumAlign.AlignCenter
                End If
                ' PrintMatrix takes the header colours and the body colours from the project. The
                ' same colours are used for every table in the report.
                p.PrintMatrix(Str, Ali, _prj.ColorePrimaRiga, _prj.ColoreTestoPrimaRiga, _prj.ColoreCorpo, _prj.ColoreTestoCorpo, True)
                p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
                ' This caption belongs to the per-node tables in the loop below, so it is printed
                ' only on the mainland path, where those tables appear.
                Testo = "Parametri di pericolosità sismica per TR diversi da quelli previsti nelle NTC, per i nodi della maglia elementare del reticolo di riferimento"
                p.Write(Testo & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
                p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            End If


            ' Passes 1–4 print one table for each grid node, and pass 5 prints the site-point
            ' table. On an island, passes 1–4 are skipped and only the site table is printed.
            For j As Integer = 1 To 5
                If (_isIsola = True) AndAlso (j < 5) Then Continue For
                ' These locals are declared inside the loop body, so each pass sets its own values
                ' in the Select below.
                Dim n As Integer, Vect() As Integer, nrig As Integer, puntosup As PuntoSondagio, n_Deliminature_supp As Integer
                Dim sloSupp As Nodo, sldSupp As Nodo, slvSupp As Nodo, slcSupp As Nodo
                Testo = "Punto " + j.ToString
                ' The nine fixed return periods, in years, that get their own rows in the node
                ' tables. They also mark the breakpoints between which AggiungiStatoLimiteStampa
                ' is called.
                Vect = {30, 50, 72, 101, 140, 201, 475, 975, 2475}
                ' This is the divisor applied to every ag value in the table. Nodes set it to 10
                ' and the site point to 1. For example, a stored node ag of 1.234 is printed as
                ' 0.123.
                n_Deliminature_supp = 1
                Select Case j
                    Case 1
                        sloSupp = _prj.PuntoSismico.PuntoVicino1.SLO
                        sldSupp = _prj.PuntoSismico.PuntoVicino1.SLD
                        slvSupp = _prj.PuntoSismico.PuntoVicino1.SLV
                        slcSupp = _prj.PuntoSismico.PuntoVicino1.SLC
                        puntosup = _prj.PuntoSismico.PuntoVicino1
                        n_Deliminature_supp = 10
                        ' The row count is 9, for the fixed periods, plus one for each state limit
                        ' whose Tr, converted with CInt, is not among them. Because ReDim uses
                        ' upper bounds, nrig leaves room for the header as well. For example, Tr
                        ' values 30, 50, 475 and 975 all match, so nrig is 9 and the array has 10
                        ' rows. If the SLV Tr were 712, nrig would be 10.
                        nrig = 9
                        ' CInt rounds to the nearest whole number, so a Tr of 29.6 counts as 30
                        ' here and gets no extra row.
                        If Not Vect.Contains(CInt(sloSupp.Tr)) Then nrig += 1
                        If Not Vect.Contains(CInt(sldSupp.Tr)) Then nrig += 1
                        If Not Vect.Contains(CInt(slvSupp.Tr)) Then nrig += 1
                        If Not Vect.Contains(CInt(slcSupp.Tr)) Then nrig += 1
                        ReDim Str(nrig, 4)
                        ReDim Ali(nrig, 4)
                    Case 2

                        sloSupp = _prj.PuntoSismico.Puntovicino2.SLO
                        sldSupp = _prj.PuntoSismico.Puntovicino2.SLD
                        slvSupp = _prj.PuntoSismico.Puntovicino2.SLV
                        slcSupp = _prj.PuntoSismico.Puntovicino2.SLC
                        puntosup = _prj.PuntoSismico.Puntovicino2
                        n_Deliminature_supp = 10

                        nrig = 9
                        If Not Vect.Contains(CInt(sloSupp.Tr)) Then nrig += 1
                        If Not Vect.Contains(CInt(sldSupp.Tr)) Then nrig += 1
                        If Not Vect.Contains(CInt(slvSupp.Tr)) Then nrig += 1
                        If Not Vect.Contains(CInt(slcSupp.Tr)) Then nrig += 1
                        ReDim Str(nrig, 4)
                        ReDim Ali(nrig, 4)
                    Case 3
                        sloSupp = _prj.PuntoSismico.PuntoVicino3.SLO
                        sldSupp = _prj.PuntoSismico.PuntoVicino3.SLD
                        slvSupp = _prj.PuntoSismico.PuntoVicino3.SLV
                        slcSupp = _prj.PuntoSismico.PuntoVicino3.SLC
                        puntosup = _prj.PuntoSismico.PuntoVicino3
                        n_Deliminature_supp = 10

                        nrig = 9
                        If Not Vect.Contains(CInt(sloSupp.Tr)) Then nrig += 1
                        If Not Vect.Contains(CInt(sldSupp.Tr)) Then nrig += 1
                        If Not Vect.Contains(CInt(slvSupp.Tr)) Then nrig += 1
                        If Not Vect.Contains(CInt(slcSupp.Tr)) Then nrig += 1
                        ReDim Str(nrig, 4)
                        ReDim Ali(nrig, 4)

                    Case 4
                        sloSupp = _prj.PuntoSismico.Puntovicino4.SLO
                        sldSupp = _prj.PuntoSismico.Puntovicino4.SLD
                        slvSupp = _prj.PuntoSismico.Puntovicino4.SLV
                        slcSupp = _prj.PuntoSismico.Puntovicino4.SLC
                        puntosup = _prj.PuntoSismico.Puntovicino4
                        n_Deliminature_supp = 10
                        nrig = 9
                        If Not Vect.Contains(CInt(sloSupp.Tr)) Then nrig += 1
                        If Not Vect.Contains(CInt(sldSupp.Tr)) Then nrig += 1
                        If Not Vect.Contains(CInt(slvSupp.Tr)) Then nrig += 1
                        If Not Vect.Contains(CInt(slcSupp.Tr)) Then nrig += 1
                        ReDim Str(nrig, 4)
                        ReDim Ali(nrig, 4)


                    ' Pass 5, the site point, uses the interpolated values of the point itself.
                    ' puntosup is set to Nothing, so the nine fixed-period rows below are skipped.
                    Case Else
                        sloSupp = _prj.PuntoSismico.SLO
                        sldSupp = _prj.PuntoSismico.SLD
                        slvSupp = _prj.PuntoSismico.SLV
                        slcSupp = _prj.PuntoSismico.SLC
                        puntosup = Nothing
                        Testo = "Punto d'indagine"
                        n_Deliminature_supp = 1
                        ' The site table has only the header and the four state-limit rows, so a
                        ' 5-by-5 array is enough.
                        ReDim Str(4, 4)
                        ReDim Ali(4, 4)

                End Select

                ' The title is "Punto" with the node number for passes 1–4 and "Punto d'indagine"
                ' for the site point.
                p.Write(Testo, ClassPrintReport.EnumAlign.AlignJustify, True)
                p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
                Str(0, 0) = "Stato limite"
                Ali(0, 0) = ClassPrintReport.EnumAlign.AlignCenter
                Str(0, 1) = "Tr" + vbCrLf + "[anni]"
                Ali(0, 1) = ClassPrintReport.EnumAlign.AlignCenter
                Str(0, 2) = "ag" + vbCrLf + "[g]"
                Ali(0, 2) = ClassPrintReport.EnumAlign.AlignCenter
                Str(0, 3) = "F0" + vbCrLf + "[-]"
                Ali(0, 3) = ClassPrintReport.EnumAlign.AlignCenter
                Str(0, 4) = "Tc*" + vbCrLf + "[s]"
                Ali(0, 4) = ClassPrintReport.EnumAlign.AlignCenter

                ' Rows 1–4 are filled from the four state limits in every pass. For nodes, the
                ' block that follows overwrites the table again starting from row 1, so these rows
                ' end up in the output only for the site point.
                Str(1, 0) = "SLO"
                Ali(1, 0) = ClassPrintReport.EnumAlign.AlignCenter
                Str(1, 1) = sloSupp.Tr.ToString
                Ali(1, 1) = ClassPrintReport.EnumAlign.AlignCenter
                Str(1, 2) = (sloSupp.Ag / n_Deliminature_supp).ToString("0.000") 'Deliminatura del valore affinchè sia compatibile col foglio.. es. se ho 10 punti su 10 do valore 1
                Ali(1, 2) = ClassPrintReport.EnumAlign.AlignCenter
                Str(1, 3) = sloSupp.F0.ToString("0.000")
                Ali(1, 3) = ClassPrintReport.EnumAlign.AlignCenter
                Str(1, 4) = sloSupp.Tc_star.ToString("0.000")
                Ali(1, 4) = ClassPrintReport.EnumAlign.AlignCenter

                Str(2, 0) = "SLD"
                Ali(2, 0) = ClassPrintReport.EnumAlign.AlignCenter
                Str(2, 1) = sldSupp.Tr.ToString
                Ali(2, 1) = ClassPrintReport.EnumAlign.AlignCenter
                Str(2, 2) = (sldSupp.Ag / n_Deliminature_supp).ToString("0.000")
                Ali(2, 2) = ClassPrintReport.EnumAlign.AlignCenter
                Str(2, 3) = sldSupp.F0.ToString("0.000")
                Ali(2, 3) = ClassPrintReport.EnumAlign.AlignCenter
                Str(2, 4) = sldSupp.Tc_star.ToString("0.000")
                Ali(2, 4) = ClassPrintReport.EnumAlign.AlignCenter

                Str(3, 0) = "SLV"
                Ali(3, 0) = ClassPrintReport.EnumAlign.AlignCenter
                Str(3, 1) = slvSupp.Tr.ToString
                Ali(3, 1) = ClassPrintReport.EnumAlign.AlignCenter
                Str(3, 2) = (slvSupp.Ag / n_Deliminature_supp).ToString("0.000")
                Ali(3, 2) = ClassPrintReport.EnumAlign.AlignCenter
                Str(3, 3) = slvSupp.F0.ToString("0.000")
                Ali(3, 3) = ClassPrintReport.EnumAlign.AlignCenter
                Str(3, 4) = slvSupp.Tc_star.ToString("0.000")
                Ali(3, 4) = ClassPrintReport.EnumAlign.AlignCenter

                Str(4, 0) = "SLC"
                Ali(4, 0) = ClassPrintReport.EnumAlign.AlignCenter
                Str(4, 1) = slcSupp.Tr.ToString
                Ali(4, 1) = ClassPrintReport.EnumAlign.AlignCenter
                Str(4, 2) = (slcSupp.Ag / n_Deliminature_supp).ToString("0.000")
                Ali(4, 2) = ClassPrintReport.EnumAlign.AlignCenter
                Str(4, 3) = slcSupp.F0.ToString("0.000")
                Ali(4, 3) = ClassPrintReport.EnumAlign.AlignCenter
                Str(4, 4) = slcSupp.Tc_star.ToString("0.000")
                Ali(4, 4) = ClassPrintReport.EnumAlign.AlignCenter

                ' Builds the node table with one row per fixed return period, rising from 30 to
                ' 2475. The state-limit rows are added between these breakpoints by
                ' AggiungiStatoLimiteStampa, which is given the table, the current row index, the
                ' divisor, the four state limits and the two bounding periods.
                If puntosup IsNot Nothing Then
                    n = 1
                    ' getDesc labels the row from the four state limits and the period shown in
                    ' it.
                    Str(n, 0) = getDesc(sloSupp, sldSupp, slcSupp, slvSupp, 30)
                    Ali(n, 0) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 1) = "30"
                    Ali(n, 1) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 2) = (puntosup.TR_30_ag / n_Deliminature_supp).ToString("0.000")  'Deliminatura del valore affinchè sia compatibile col foglio.. es. se ho 10 punti su 10 do valore 1
                    Ali(n, 2) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 3) = puntosup.TR_30_F0.ToString("0.000")
                    Ali(n, 3) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 4) = puntosup.TR_30_TC.ToString("0.000")
                    Ali(n, 4) = ClassPrintReport.EnumAlign.AlignCenter

                    ' Each fixed row follows the same pattern: n moves past the row just written,
                    ' then the helper is called for the interval that ends at the next fixed
                    ' period, then the next fixed row is written at n. Only ag is divided by the
                    ' divisor; F0 and Tc* are printed as stored.
                    n += 1
                    ' The helper gets n by value in the call; the next fixed row is written at
                    ' whatever n holds on return.
                    AggiungiStatoLimiteStampa(Str, Ali, n, n_Deliminature_supp, sloSupp, sldSupp, slvSupp, slcSupp, 30, 50)
                    'CALCOLO BOUND 30-50
                    Str(n, 0) = getDesc(sloSupp, sldSupp, slcSupp, slvSupp, 50)
                    Ali(n, 0) = ClassPrintReport.EnumAlign.AlignCenter

                    Str(n, 1) = "50"
                    Ali(n, 1) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 2) = (puntosup.TR_50_ag / n_Deliminature_supp).ToString("0.000")
                    Ali(n, 2) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 3) = puntosup.TR_50_F0.ToString("0.000")
                    Ali(n, 3) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 4) = puntosup.TR_50_TC.ToString("0.000")
                    Ali(n, 4) = ClassPrintReport.EnumAlign.AlignCenter

                    n += 1
                    AggiungiStatoLimiteStampa(Str, Ali, n, n_Deliminature_supp, sloSupp, sldSupp, slvSupp, slcSupp, 50, 72)
                    'CALCOLO BOUND 50-72
                    Str(n, 0) = getDesc(sloSupp, sldSupp, slcSupp, slvSupp, 72)
                    Ali(n, 0) = ClassPrintReport.EnumAlign.AlignCenter

                    Str(n, 1) = "72"
                    Ali(n, 1) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 2) = (puntosup.TR_72_ag / n_Deliminature_supp).ToString("0.000")
                    Ali(n, 2) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 3) = puntosup.TR_72_F0.ToString("0.000")
                    Ali(n, 3) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 4) = puntosup.TR_72_TC.ToString("0.000")
                    Ali(n, 4) = ClassPrintReport.EnumAlign.AlignCenter

                    n += 1
                    AggiungiStatoLimiteStampa(Str, Ali, n, n_Deliminature_supp, sloSupp, sldSupp, slvSupp, slcSupp, 72, 101)
                    'CALCOLO BOUND 72-101
                    Str(n, 0) = getDesc(sloSupp, sldSupp, slcSupp, slvSupp, 101)
                    Ali(n, 0) = ClassPrintReport.EnumAlign.AlignCenter

                    Str(n, 1) = "101"
                    Ali(n, 1) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 2) = (puntosup.TR_101_ag / n_Deliminature_supp).ToString("0.000")
                    Ali(n, 2) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 3) = puntosup.TR_101_F0.ToString("0.000")
                    Ali(n, 3) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 4) = puntosup.TR_101_TC.ToString("0.000")
                    Ali(n, 4) = ClassPrintReport.EnumAlign.AlignCenter


                    n += 1
                    AggiungiStatoLimiteStampa(Str, Ali, n, n_Deliminature_supp, sloSupp, sldSupp, slvSupp, slcSupp, 101, 140)
                    'CALCOLO BOUND 101-140
                    Str(n, 0) = getDesc(sloSupp, sldSupp, slcSupp, slvSupp, 140)
                    Ali(n, 0) = ClassPrintReport.EnumAlign.AlignCenter

                    Str(n, 1) = "140"
                    Ali(n, 1) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 2) = (puntosup.TR_140_ag / n_Deliminature_supp).ToString("0.000")
                    Ali(n, 2) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 3) = puntosup.TR_140_F0.ToString("0.000")
                    Ali(n, 3) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 4) = puntosup.TR_140_TC.ToString("0.000")
                    Ali(n, 4) = ClassPrintReport.EnumAlign.AlignCenter


                    n += 1
                    AggiungiStatoLimiteStampa(Str, Ali, n, n_Deliminature_supp, sloSupp, sldSupp, slvSupp, slcSupp, 140, 201)
                    'CALCOLO BOUND 140-201
                    Str(n, 0) = getDesc(sloSupp, sldSupp, slcSupp, slvSupp, 201)
                    Ali(n, 0) = ClassPrintReport.EnumAlign.AlignCenter

                    Str(n, 1) = "201"
                    Ali(n, 1) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 2) = (puntosup.TR_201_ag / n_Deliminature_supp).ToString("0.000")
                    Ali(n, 2) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 3) = puntosup.TR_201_F0.ToString("0.000")
                    Ali(n, 3) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 4) = puntosup.TR_201_TC.ToString("0.000")
                    Ali(n, 4) = ClassPrintReport.EnumAlign.AlignCenter

                    n += 1
                    AggiungiStatoLimiteStampa(Str, Ali, n, n_Deliminature_supp, sloSupp, sldSupp, slvSupp, slcSupp, 201, 475)
                    'CALCOLO BOUND 201-475
                    Str(n, 0) = getDesc(sloSupp, sldSupp, slcSupp, slvSupp, 475)
                    Ali(n, 0) = ClassPrintReport.EnumAlign.AlignCenter

                    Str(n, 1) = "475"
                    Ali(n, 1) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 2) = (puntosup.TR_475_ag / n_Deliminature_supp).ToString("0.000")
                    Ali(n, 2) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 3) = puntosup.TR_475_F0.ToString("0.000")
                    Ali(n, 3) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 4) = puntosup.TR_475_TC.ToString("0.000")
                    Ali(n, 4) = ClassPrintReport.EnumAlign.AlignCenter


                    n += 1
                    AggiungiStatoLimiteStampa(Str, Ali, n, n_Deliminature_supp, sloSupp, sldSupp, slvSupp, slcSupp, 475, 975)
                    'CALCOLO BOUND 475-975
                    Str(n, 0) = getDesc(sloSupp, sldSupp, slcSupp, slvSupp, 975)
                    Ali(n, 0) = ClassPrintReport.EnumAlign.AlignCenter

                    Str(n, 1) = "975"
                    Ali(n, 1) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 2) = (puntosup.TR_975_ag / n_Deliminature_supp).ToString("0.000")
                    Ali(n, 2) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 3) = puntosup.TR_975_F0.ToString("0.000")
                    Ali(n, 3) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 4) = puntosup.TR_975_TC.ToString("0.000")
                    Ali(n, 4) = ClassPrintReport.EnumAlign.AlignCenter


                    n += 1
                    AggiungiStatoLimiteStampa(Str, Ali, n, n_Deliminature_supp, sloSupp, sldSupp, slvSupp, slcSupp, 975, 2475)
                    'CALCOLO BOUND 975-2475
                    Str(n, 0) = getDesc(sloSupp, sldSupp, slcSupp, slvSupp, 2475)
                    Ali(n, 0) = ClassPrintReport.EnumAlign.AlignCenter

                    Str(n, 1) = "2475"
                    Ali(n, 1) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 2) = (puntosup.TR_2475_ag / n_Deliminature_supp).ToString("0.000")
                    Ali(n, 2) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 3) = puntosup.TR_2475_F0.ToString("0.000")
                    Ali(n, 3) = ClassPrintReport.EnumAlign.AlignCenter
                    Str(n, 4) = puntosup.TR_2475_TC.ToString("0.000")
                    Ali(n, 4) = ClassPrintReport.EnumAlign.AlignCenter

                    ' After the 2475 row, n points one row past the last one written.
                    n += 1
                End If

                ' PrintMatrix prints the whole array, including any rows the code above did not
                ' fill.
                p.PrintMatrix(Str, Ali, _prj.ColorePrimaRiga, _prj.ColoreTestoPrimaRiga, _prj.ColoreCorpo, _prj.ColoreTestoCorpo, True)
                p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            Next

            'pericolosità sismica sito
            p.InserisciInterruzionePagina()
            Testo = UCase("Pericolosità sismica di sito")
            p.Write(Testo, ClassPrintReport.EnumAlign.AlignCenter, True)
            p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            p.InsertBookMark("Pericolosità sismica di sito", 0)
            p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            ' The tab stops are changed for the site section: a right stop at 13.0 aligns the
            ' numbers, followed by left stops for the units.
            p.setTabs(13.0, 13.2, 13.5, 14.0, TXTextControl.TabType.right, TXTextControl.TabType.left, TXTextControl.TabType.left, TXTextControl.TabType.left)
            ' The Greek letters come from the code points held in _Csi and _Eta, passed through
            ' ChrW. The formula shown for Eta is only text, and the number printed next to it is
            ' read from CoefficientiSismici.Eta.
            p.Write("Coefficiente di smorzamento viscoso " & ChrW(_Csi) & ":" & vbTab & _prj.CoefficientiSismici.Smorzamento.ToString("0") & vbTab & "%" & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)

            p.Write("Fattore di alterazione dello spettro elastico " & ChrW(_Eta) & "=[10/(5+" & ChrW(_Csi) & ")]^(1/2):" & vbTab & _prj.CoefficientiSismici.Eta.ToString("0.000") & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)

            ' The soil category indexes its description table from 0 to 6. A value outside that
            ' range leaves Testo holding the chapter title set above.
            Select Case _prj.CoefficientiSismici.CategoriaSottosuolo
                Case 0
                    Testo = _descCatSuolo(0)
                Case 1
                    Testo = _descCatSuolo(1)
                Case 2
                    Testo = _descCatSuolo(2)
                Case 3
                    Testo = _descCatSuolo(3)
                Case 4
                    Testo = _descCatSuolo(4)
                Case 5
                    Testo = _descCatSuolo(5)
                Case 6
                    Testo = _descCatSuolo(6)
            End Select
            p.Write("Categoria sottosuolo: " & Testo & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)

            ' The topographic category works the same way with indices 0–3. Out of range, the soil
            ' description from just above is printed again.
            Select Case _prj.CoefficientiSismici.CategoriaTopografica
                Case 0
                    Testo = _descCatTopografica(0)
                Case 1
                    Testo = _descCatTopografica(1)
                Case 2
                    Testo = _descCatTopografica(2)
                Case 3
                    Testo = _descCatTopografica(3)
            End Select
            ' The topographic description is printed on its own line below its label.
            p.Write("Categoria topografica: " & vbCrLf & Testo & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)


            p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify, True)
            ' A subsection bookmark heads the coefficient tables that follow, one table for each
            ' enabled kind of work.
            p.InsertBookMark("Coefficienti sismici", 1)
            ' Goes through every EOpera value from MuriSostegno to PAratie2018 and prints a table
            ' only for those that CalcoloAbilitato enables.
            For kk As EOpera = EOpera.MuriSostegno To EOpera.PAratie2018
                ' A work type with calculation turned off gets no title and no table.
                If Not _prj.CoefficientiSismici.CalcoloAbilitato(kk) Then Continue For
                Select Case kk
                    Case EOpera.MuriSostegno
                        Testo = "Muri di sostegno NTC 2008"
                    Case EOpera.MuriSostegnoNoSpostamenti
                        Testo = "Muri di sostegno che non sono in grado di subire spostamenti"
                    Case EOpera.PAratie
                        Testo = "Paratie NTC 2008"
                    Case EOpera.StabilitaPendiiFondazioni
                        Testo = "Stabilità di pendii e fondazioni"
                    Case EOpera.MuriSostegno2018
                        Testo = "Muri di sostegno NTC 2018"
                    Case EOpera.FrontiScavoRilevati
                        Testo = "Fronti di scavo e rilevati"
                    Case EOpera.PAratie2018
                        Testo = "Paratie NTC 2018"
                End Select
                p.Write(Testo, ClassPrintReport.EnumAlign.AlignJustify, True)
                p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)


                ' Each table has a header row of state limits and four rows: kh, kv, amax and
                ' Beta. Row labels are justified and numbers are right-aligned.
                ReDim Str(4, 4)
                ReDim Ali(4, 4)

                Str(0, 0) = "Coefficienti"
                Ali(0, 0) = ClassPrintReport.EnumAlign.AlignCenter
                Str(0, 1) = "SLO"
                Ali(0, 1) = ClassPrintReport.EnumAlign.AlignCenter
                Str(0, 2) = "SLD"
                Ali(0, 2) = ClassPrintReport.EnumAlign.AlignCenter
                Str(0, 3) = "SLV"
                Ali(0, 3) = ClassPrintReport.EnumAlign.AlignCenter
                Str(0, 4) = "SLC"
                Ali(0, 4) = ClassPrintReport.EnumAlign.AlignCenter

                ' kh, kv and Beta are read for the current work type kk. FormatValue with a
                ' three-decimal pattern turns each value into text.
                Str(1, 0) = "kh"
                Ali(1, 0) = ClassPrintReport.EnumAlign.AlignJustify
                Str(1, 1) = FormatValue(_prj.CoefficientiSismici.SLO_kh(kk), "0.000")
                Ali(1, 1) = ClassPrintReport.EnumAlign.AlignRight

                Str(1, 2) = FormatValue(_prj.CoefficientiSismici.SLD_kh(kk), "0.000")
                Ali(1, 2) = ClassPrintReport.EnumAlign.AlignRight

                Str(1, 3) = FormatValue(_prj.CoefficientiSismici.SLV_kh(kk), "0.000")
                Ali(1, 3) = ClassPrintReport.EnumAlign.AlignRight
                Str(1, 4) = FormatValue(_prj.CoefficientiSismici.SLC_kh(kk), "0.000")
                Ali(1, 4) = ClassPrintReport.EnumAlign.AlignRight

                Str(2, 0) = "kv"
                Ali(2, 0) = ClassPrintReport.EnumAlign.AlignJustify

                Str(2, 1) = FormatValue(_prj.CoefficientiSismici.SLO_kv(kk), "0.000")
                Ali(2, 1) = ClassPrintReport.EnumAlign.AlignRight
                Str(2, 2) = FormatValue(_prj.CoefficientiSismici.SLD_kv(kk), "0.000")
                Ali(2, 2) = ClassPrintReport.EnumAlign.AlignRight
                Str(2, 3) = FormatValue(_prj.CoefficientiSismici.SLV_kv(kk), "0.000")
                Ali(2, 3) = ClassPrintReport.EnumAlign.AlignRight
                Str(2, 4) = FormatValue(_prj.CoefficientiSismici.SLC_kv(kk), "0.000")
                Ali(2, 4) = ClassPrintReport.EnumAlign.AlignRight


                ' amax is read without the work type, so this row shows the same values in every
                ' coefficient table.
                Str(3, 0) = "amax [m/s²]"
                Ali(3, 0) = ClassPrintReport.EnumAlign.AlignJustify
                Str(3, 1) = FormatValue(_prj.CoefficientiSismici.SLO_Amax, "0.000")
                Ali(3, 1) = ClassPrintReport.EnumAlign.AlignRight
                Str(3, 2) = FormatValue(_prj.CoefficientiSismici.SLD_Amax, "0.000")
                Ali(3, 2) = ClassPrintReport.EnumAlign.AlignRight

                Str(3, 3) = FormatValue(_prj.CoefficientiSismici.SLV_Amax, "0.000")
                Ali(3, 3) = ClassPrintReport.EnumAlign.AlignRight
                Str(3, 4) = FormatValue(_prj.CoefficientiSismici.SLC_Amax, "0.000")
                Ali(3, 4) = ClassPrintReport.EnumAlign.AlignRight

                Str(4, 0) = "Beta"
                Ali(4, 0) = ClassPrintReport.EnumAlign.AlignJustify
                Str(4, 1) = FormatValue(_prj.CoefficientiSismici.SLO_beta(kk), "0.000")
                Ali(4, 1) = ClassPrintReport.EnumAlign.AlignRight
                Str(4, 2) = FormatValue(_prj.CoefficientiSismici.SLD_beta(kk), "0.000")
                Ali(4, 2) = ClassPrintReport.EnumAlign.AlignRight
                Str(4, 3) = FormatValue(_prj.CoefficientiSismici.SLV_beta(kk), "0.000")
                Ali(4, 3) = ClassPrintReport.EnumAlign.AlignRight
                Str(4, 4) = FormatValue(_prj.CoefficientiSismici.SLC_beta(kk), "0.000")
                Ali(4, 4) = ClassPrintReport.EnumAlign.AlignRight
                ' Both sheet-pile types also print the wall height H and the allowed displacement
                ' us above their table.
                If (kk = EOpera.PAratie Or kk = EOpera.PAratie2018) Then
                    p.Write("Altezza paratia (H): " & vbTab & _prj.CoefficientiSismici.H.ToString("0.0") & vbTab & "[m]" & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
                    p.Write("Spostamento ammissibile us: " & vbTab & _prj.CoefficientiSismici.us.ToString("0.000") & vbTab & "[m]" & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)

                End If
                p.PrintMatrix(Str, Ali, _prj.ColorePrimaRiga, _prj.ColoreTestoPrimaRiga, _prj.ColoreCorpo, _prj.ColoreTestoCorpo, True)
                p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            Next


            p.InsertBookMark("Spettro di risposta elastico in accelerazione delle componenti orizzontali", 1)
            p.Write("Spettro di risposta elastico in accelerazione delle componenti orizzontali" & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify, True)
            p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)

            ' The chart background is set to white only while the JPEG snapshot is taken and then
            ' set back to transparent. JPEG cannot store transparency, and the form keeps its
            ' usual look.
            C1WebChartHOR.BackColor = Color.White
            p.AddImage(C1WebChartHOR.GetImage(System.Drawing.Imaging.ImageFormat.Jpeg))
            C1WebChartHOR.BackColor = Color.Transparent
            p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)

            'matrice opera
            ReDim Str(4, 14)
            ReDim Ali(4, 14)
            ' getMSpettriH fills the horizontal spectrum table into 5-by-15 arrays ReDimmed just
            ' above.
            getMSpettriH(Str, Ali)
            'Fine matrice opera
            p.PrintMatrix(Str, Ali, _prj.ColorePrimaRiga, _prj.ColoreTestoPrimaRiga, _prj.ColoreCorpo, _prj.ColoreTestoCorpo, True)
            p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)

            ' The vertical spectrum section prints the damping and Eta lines again before its
            ' chart.
            p.InsertBookMark("Spettro di risposta elastico in accelerazione delle componenti verticali", 1)
            p.Write("Spettro di risposta elastico in accelerazione delle componenti verticali" & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify, True)
            p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)


            p.Write("Coefficiente di smorzamento viscoso " & ChrW(_Csi) & ":" & vbTab & _prj.CoefficientiSismici.Smorzamento.ToString("0") & vbTab & "%" & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            p.Write("Fattore di alterazione dello spettro elastico " & ChrW(_Eta) & "=[10/(5+" & ChrW(_Csi) & ")]^(1/2):" & vbTab & _prj.CoefficientiSismici.Eta.ToString("0.000") & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)

            C1WebChartVER.BackColor = Color.White
            p.AddImage(C1WebChartVER.GetImage(System.Drawing.Imaging.ImageFormat.Jpeg))
            C1WebChartVER.BackColor = Color.Transparent

            p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            ' GetMSpettriV receives Str and Ali as the horizontal table left them, with no ReDim
            ' here.
            GetMSpettriV(Str, Ali)
            p.PrintMatrix(Str, Ali, _prj.ColorePrimaRiga, _prj.ColoreTestoPrimaRiga, _prj.ColoreCorpo, _prj.ColoreTestoCorpo, True)
            p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)


            ' The design spectrum section starts with the structure factors q for both directions
            ' and the fundamental period T, all read from CoefficientiSismici.
            p.InsertBookMark("Spettro di progetto", 1)
            p.Write("Spettro di progetto" & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify, True)
            p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            p.Write("Fattore di struttura spettro orizzontale q:" & vbTab & _prj.CoefficientiSismici.FattoreStrutturaQ_hor.ToString("0.00") & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            p.Write("Fattore di struttura spettro verticale q:" & vbTab & _prj.CoefficientiSismici.FattoreStrutturaQ_ver.ToString("0.00") & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            p.Write("Periodo fondamentale T:" & vbTab & _prj.CoefficientiSismici.PeriodoRiferimento.ToString("0.00") & vbTab & "[s]" & vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)

            p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)


            ' A 3-by-5 table with state-limit columns and one row each for horizontal and
            ' vertical. The top-left cell is never assigned.
            ReDim Str(2, 4)
            ReDim Ali(2, 4)

            ' Header cells for the four state-limit columns, centred. Column 0 of this row is the
            ' unassigned corner.
            Str(0, 1) = "SLO"
            Ali(0, 1) = ClassPrintReport.EnumAlign.AlignCenter
            Str(0, 2) = "SLD"
            Ali(0, 2) = ClassPrintReport.EnumAlign.AlignCenter
            Str(0, 3) = "SLV"
            Ali(0, 3) = ClassPrintReport.EnumAlign.AlignCenter
            Str(0, 4) = "SLC"
            Ali(0, 4) = ClassPrintReport.EnumAlign.AlignCenter

            Str(1, 0) = "khi = Sde(T) Orizzontale [g]"
            Ali(1, 0) = ClassPrintReport.EnumAlign.AlignJustify
            Str(2, 0) = "kv = Sdve(T) Verticale [g]"
            Ali(2, 0) = ClassPrintReport.EnumAlign.AlignJustify

            ' The SLO column reads Khi and Kv with no suffix. The other columns read the _SLD,
            ' _SLV and _SLC properties.
            Str(1, 1) = _prj.CoefficientiSismici.Khi.ToString("0.000")
            Ali(1, 1) = ClassPrintReport.EnumAlign.AlignRight
            Str(2, 1) = _prj.CoefficientiSismici.Kv.ToString("0.000")
            Ali(2, 1) = ClassPrintReport.EnumAlign.AlignRight

            Str(1, 2) = _prj.CoefficientiSismici.Khi_SLD.ToString("0.000")
            Ali(1, 2) = ClassPrintReport.EnumAlign.AlignRight
            Str(2, 2) = _prj.CoefficientiSismici.Kv_SLD.ToString("0.000")
            Ali(2, 2) = ClassPrintReport.EnumAlign.AlignRight

            Str(1, 3) = _prj.CoefficientiSismici.Khi_SLV.ToString("0.000")
            Ali(1, 3) = ClassPrintReport.EnumAlign.AlignRight
            Str(2, 3) = _prj.CoefficientiSismici.Kv_SLV.ToString("0.000")
            Ali(2, 3) = ClassPrintReport.EnumAlign.AlignRight

            Str(1, 4) = _prj.CoefficientiSismici.Khi_SLC.ToString("0.000")
            Ali(1, 4) = ClassPrintReport.EnumAlign.AlignRight
            Str(2, 4) = _prj.CoefficientiSismici.Kv_SLC.ToString("0.000")
            Ali(2, 4) = ClassPrintReport.EnumAlign.AlignRight

            p.PrintMatrix(Str, Ali, _prj.ColorePrimaRiga, _prj.ColoreTestoPrimaRiga, _prj.ColoreCorpo, _prj.ColoreTestoCorpo, True)
            p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)

            p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            ' Same white-background snapshot pattern as the elastic spectra, for the horizontal
            ' and the vertical design charts.
            C1WebChartProgettoH.BackColor = Color.White
            p.AddImage(C1WebChartProgettoH.GetImage(System.Drawing.Imaging.ImageFormat.Jpeg))
            C1WebChartProgettoH.BackColor = Color.Transparent

            p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)


            C1WebChartProgettoV.BackColor = Color.White
            p.AddImage(C1WebChartProgettoV.GetImage(System.Drawing.Imaging.ImageFormat.Jpeg))
            C1WebChartProgettoV.BackColor = Color.Transparent

            p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)

            ' GetMSpettriProgetto receives the 3-by-5 arrays from the table above.
            GetMSpettriProgetto(Str, Ali)
            p.PrintMatrix(Str, Ali, _prj.ColorePrimaRiga, _prj.ColoreTestoPrimaRiga, _prj.ColoreCorpo, _prj.ColoreTestoCorpo, True)
            p.Write(vbCrLf, ClassPrintReport.EnumAlign.AlignJustify)
            ' The header and footer are added once all content is written.
            AggiungiHeaderFooter(p)
            ' The index is built only after the last bookmark has been inserted, so it lists every
            ' section written above.
            p.StampaIndice()
            ' CaricaTV is the last ClassPrintReport call, after the index has been built.
            p.CaricaTV()
            ' The wait cursor set at the start is switched off here, the last step of the export.
            System.Windows.Forms.Application.UseWaitCursor = False
        End If
    End Sub

End Class
