' Runs the reservoir checks on the current project and shows each result in the verification
' controls, coloured green or red against the project's safety coefficients. It also builds the
' calculation report in a rich-text report window from two string arrays the project fills. The
' remaining ribbon handlers switch tabs, open, save or reset the project, redraw or export the CAD
' canvas, and open licensing and help windows. All of them share `_currentProject`, which is
' replaced when a new project is started. Most handlers first call `SalvaDati` so that form edits
' reach the project. They then call `DrawAll` or `CaricaDati` to bring the canvas or the form back
' in line with the project.
Imports System.Drawing.Printing
Imports System.Threading
Imports Dormeto.Report
Imports Dormeto.xDirectCad
Imports TXTextControl

Partial Public Class MDI
    Inherits C1.Win.C1Ribbon.C1RibbonForm


#Region "PROGETTO"


#End Region

#Region "dichiarazione Variabili "


    'localizzazione

#End Region

    ''' <summary>
    ''' Runs four checks in turn: full reservoir, empty reservoir, rapid drawdown and hydraulic.
    ''' Each check is given the project's own result object, and its fields are then read back into
    ''' text boxes with two decimals. A safety factor counts as passing when it is greater than or
    ''' equal to its required coefficient, so a factor of 1.30 against a coefficient of 1.30 turns
    ''' green.
    ''' </summary>
    Public Sub Calcola()

        ' All four result boxes start white; each check below sets its own box to green or red
        ' once its factor is read.
        Me.UserControlVerifiche1.TBOutFSIdraulica.BackColor = Color.White

        Me.UserControlVerifiche1.TBOutEtaRapVuoto.BackColor = Color.White
        Me.UserControlVerifiche1.TBOutEtaVuoto.BackColor = Color.White
        Me.UserControlVerifiche1.TBOutEtaPieno.BackColor = Color.White

        ' Full-reservoir check; it is the only one that also shows the inertial action Fs and the
        ' hydrostatic thrust S.
        _currentProject.VerificaSerbatoioPieno(_currentProject.FullReservoirResult)
        With _currentProject.FullReservoirResult
            Me.UserControlVerifiche1.TBOutFoPieno.Text = .AzioneSismicaorizzontraleFo.ToString("0.00")
            Me.UserControlVerifiche1.TBOutFvPieno.Text = .AzioneSismicaVerticaleFV.ToString("0.00")
            Me.UserControlVerifiche1.TBOutFsPieno.Text = .AzioneInerzialeFs.ToString("0.00")
            Me.UserControlVerifiche1.TBOutSPieno.Text = .SpintaIdrostaticaS.ToString("0.00")
            Me.UserControlVerifiche1.TBOutFtPieno.Text = .SpintaTerrapienoFt.ToString("0.00")
            Me.UserControlVerifiche1.TBOutTvPieno.Text = .SforzoTotaleTv.ToString("0.00")
            Me.UserControlVerifiche1.TBOutRvPieno.Text = .ResistenzaAmmassoRv.ToString("0.00")
            ' The threshold comes from the full-reservoir coefficient; the text box is coloured
            ' first and filled afterwards, the reverse of the empty-reservoir block.
            If .FattoreSicurezzaScorrimentoEta >= _currentProject.DatiGenerali.CoeffSicurezza.SerbatoioPieno Then
                Me.UserControlVerifiche1.TBOutEtaPieno.BackColor = Color.Green
            Else
                Me.UserControlVerifiche1.TBOutEtaPieno.BackColor = Color.Red
            End If
            Me.UserControlVerifiche1.TBOutEtaPieno.Text = .FattoreSicurezzaScorrimentoEta.ToString("0.00")
        End With


        ' Empty-reservoir check, shown with its own `_vuoto` fields and compared against the
        ' empty-reservoir coefficient.
        _currentProject.VerificaSerbatoiovuoto(_currentProject.EmptyReservoirResult)
        With _currentProject.EmptyReservoirResult
            Me.UserControlVerifiche1.TBOutFoVuoto.Text = .AzioneSismicaorizzontraleFo_vuoto.ToString("0.00")
            Me.UserControlVerifiche1.TBOutFvVuoto.Text = .AzioneSismicaVerticaleFV_vuoto.ToString("0.00")
            Me.UserControlVerifiche1.TBOutFtVuoto.Text = .SpintaTerapienoFt_vuoto.ToString("0.00")
            Me.UserControlVerifiche1.TBOutTvVuoto.Text = .SforzoTotaleTm.ToString("0.00")
            Me.UserControlVerifiche1.TBOutRvVuoto.Text = .ResistenzaAmmassoRm.ToString("0.00")
            Me.UserControlVerifiche1.TBOutEtaVuoto.Text = .FattoreSicurezzaScorrimentoEta_vuoto.ToString("0.00")
            If .FattoreSicurezzaScorrimentoEta_vuoto >= _currentProject.DatiGenerali.CoeffSicurezza.SerbatoioVuoto Then
                Me.UserControlVerifiche1.TBOutEtaVuoto.BackColor = Color.Green
            Else
                Me.UserControlVerifiche1.TBOutEtaVuoto.BackColor = Color.Red
            End If
        End With


        ' Rapid-drawdown check; only the total stress, the resistance and the factor are shown for
        ' this case.
        _currentProject.VerificaSerbatoiorapidamentesvuotato(_currentProject.RapidDrawdownResult)
        With _currentProject.RapidDrawdownResult
            Me.UserControlVerifiche1.TBOutTvRapVuoto.Text = .SforzoTotaleTm_rapvuoto.ToString("0.00")
            Me.UserControlVerifiche1.TBOutRvRapVuoto.Text = .ResistenzaAmmassoRm_rapvuoto.ToString("0.00")

            Me.UserControlVerifiche1.TBOutEtaRapVuoto.Text = .FattoreSicurezzaScorrimentoEta_rapvuoto.ToString("0.00")
            If .FattoreSicurezzaScorrimentoEta_rapvuoto >= _currentProject.DatiGenerali.CoeffSicurezza.SerbatoioRapidamenteSvuotato Then
                Me.UserControlVerifiche1.TBOutEtaRapVuoto.BackColor = Color.Green
            Else
                Me.UserControlVerifiche1.TBOutEtaRapVuoto.BackColor = Color.Red
            End If
        End With

        _currentProject.VerificaIdraulica(_currentProject.HydraulicResult)
        With _currentProject.HydraulicResult
            ' The flow uses scientific notation instead of two decimals, so a flow of 0.000123
            ' shows as "1.23E-04".
            Me.UserControlVerifiche1.TBOutQIdraulica.Text = .PortataFiltrazione_Q.ToString("0.00E+00")
            Me.UserControlVerifiche1.TBOutLfIdraulica.Text = .LunghezzaMediaFiltrazione_Lf.ToString("0.00")
            Me.UserControlVerifiche1.TBOutFSIdraulica.Text = .FattoreSicurezzaSifonamento.ToString("0.00")
            ' The siphoning factor is compared against its own coefficient, independent of the
            ' three sliding checks above.
            If .FattoreSicurezzaSifonamento >= _currentProject.DatiGenerali.CoeffSicurezza.Sifonamento Then
                Me.UserControlVerifiche1.TBOutFSIdraulica.BackColor = Color.Green
            Else
                Me.UserControlVerifiche1.TBOutFSIdraulica.BackColor = Color.Red
            End If
        End With

    End Sub


#Region "Click Function"

    Private Sub RibbonButtonM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Zooms the active CAD document with ZoomAll, whereas the ZommT button further down uses
        ' Extents.
        Canvas1.ActiveDocument.Zoom(DormeToCad.DirectCAD.CmdViewing.ZoomAll)

    End Sub

#End Region

    ''' <summary>
    ''' Pushes the form values into the project and then redraws; the geometry-change event and the
    ''' redraw button run the same pair.
    ''' </summary>
    Private Sub BtnApplicaGeometria_Click(sender As Object, e As EventArgs)

        SalvaDati()
        DrawAll()

    End Sub

    Private Sub RibbonButtonOpen_Click(sender As Object, e As EventArgs) Handles RibbonButtonOpen.Click

        ' After opening, the window title takes the project's file name and `CaricaDati` refills
        ' the form from the loaded project.
        _currentProject.Open("")

        Me.Text = _currentProject.FileName

        Me.CaricaDati()

    End Sub

    ''' <summary>
    ''' Builds the report in order. It saves the form data and opens the report window maximised in
    ''' the UI language. It then appends the optional steering RTF, adds a section and tab stops,
    ''' and writes the localisation lines, the optional location image and the main printout. The
    ''' index and tree come last.
    ''' </summary>
    Private Sub RibbonButtonRelazione_Click(sender As Object, e As EventArgs) Handles RibbonButtonRelazione.Click


        SalvaDati()

        System.Windows.Forms.Application.DoEvents()

        SalvaDati()

        Dim tempClassReport As ClassPrintReport

        Dim NameExe As String
        Dim Lingua As String

        tempClassReport = New ClassPrintReport()

        ' For an executable "X.exe" and UI culture "it-IT", the language becomes "IT-IT" and the
        ' steering file looked for is StartupPath\Steering\X_S_IT-IT.rtf.
        NameExe = System.IO.Path.GetFileNameWithoutExtension(System.Windows.Forms.Application.ExecutablePath)
        Lingua = System.Threading.Thread.CurrentThread.CurrentUICulture.Name.ToUpper

        ClassPrintReport.DEMO = False
        tempClassReport.SelectedLanguage = Lingua
        tempClassReport.IndiceClear()
        tempClassReport.showForm(FormWindowState.Maximized)
        tempClassReport.BarraSegnalibriVisibile = True

        System.Windows.Forms.Application.DoEvents()

        Dim pathsteering As String = Application.StartupPath + "\Steering\" + NameExe + "_S_" + Lingua + ".rtf"

        ' The steering document is optional; without it the report starts straight from the
        ' section added below.
        If System.IO.File.Exists(pathsteering) Then
            Dim load As New LoadSettings()
            tempClassReport.getTxTextControl().Append(pathsteering, CType(64, TXTextControl.StreamType), CType(8, TXTextControl.AppendSettings))
        End If

        System.Windows.Forms.Application.DoEvents()

        tempClassReport.getTxTextControl().Focus()

        ' Add another section
        tempClassReport.getTxTextControl().Sections.Add(CType(512, SectionBreakKind))

        tempClassReport.setTabs(11.0, 11.5, 12.0, 13.0, CType(2, TXTextControl.TabType), CType(1, TXTextControl.TabType), CType(1, TXTextControl.TabType), CType(1, TXTextControl.TabType))


        Dim sArrayLocalizzazione() As String


        ' `StampaLocalizzazione` fills the array and the loop starts at index 1, so element 0 is
        ' never written. Entries that are Nothing are skipped, and the first character chooses the
        ' layout.
        _currentProject.StampaLocalizzazione(sArrayLocalizzazione)
        Dim li, ls As Integer
        ls = UBound(sArrayLocalizzazione)
        For li = 1 To ls

            If sArrayLocalizzazione(li) IsNot Nothing Then
                ' A "#" line loses its prefix and is written centred with the first flag set, then
                ' bookmarked, so "#Title" writes and bookmarks "Title". A "_" line is written
                ' left-aligned and bookmarked. Any other line is written unchanged with no
                ' bookmark.
                If sArrayLocalizzazione(li).Substring(0, 1) = "#" Then

                    tempClassReport.Write(sArrayLocalizzazione(li).Substring(1) & vbLf, ClassPrintReport.EnumAlign.Center, True, False, "", Nothing, 0)
                    tempClassReport.InsertBookMark(sArrayLocalizzazione(li).Substring(1), True)

                ElseIf sArrayLocalizzazione(li).Substring(0, 1) = "_" Then

                    tempClassReport.Write(sArrayLocalizzazione(li).Substring(1) & vbLf, ClassPrintReport.EnumAlign.Left, False, False, "", Nothing, 0)
                    tempClassReport.InsertBookMark(sArrayLocalizzazione(li).Substring(1), 1)

                Else

                    tempClassReport.Write(sArrayLocalizzazione(li) & vbLf, ClassPrintReport.EnumAlign.Left, False, False, "", Nothing, 0)

                End If
            End If
        Next

        ' The image is added only when the byte array's upper bound is above 0, that is, when it
        ' holds at least two bytes.
        If UBound(_currentProject.Localizzazione.ImageByte) > 0 Then

            tempClassReport.Write(vbLf, ClassPrintReport.EnumAlign.Left, False, False, "", Nothing, 0)

            System.Windows.Forms.Application.DoEvents()

            ' The bytes are converted twice: one image is kept in `LocalizzazioneImage` for the
            ' report, and a separate conversion is handed to the browser control.
            LocalizzazioneImage = ConvertByteToImage(_currentProject.Localizzazione.ImageByte)

            GsControlWebBrowser1.setImage(ConvertByteToImage(_currentProject.Localizzazione.ImageByte))

            tempClassReport.AddImage(LocalizzazioneImage, 40, ClassPrintReport.EnumAlign.Center, -1)

            tempClassReport.Write(vbLf, ClassPrintReport.EnumAlign.Left, False, False, "", Nothing, 0)

        End If

        Dim sArray() As String
        ' The main printout uses the same prefix rules as the localisation loop: "#" for centred
        ' bookmarked headings, "_" for left bookmarked lines, anything else as plain text.
        _currentProject.Stampa(sArray)

        Dim l, s As Integer
        s = UBound(sArray)
        For l = 1 To s

            If sArray(l) IsNot Nothing Then
                If sArray(l).Substring(0, 1) = "#" Then

                    tempClassReport.Write(sArray(l).Substring(1) & vbLf, ClassPrintReport.EnumAlign.Center, True, False, "", Nothing, 0)
                    tempClassReport.InsertBookMark(sArray(l).Substring(1), True)

                ElseIf sArray(l).Substring(0, 1) = "_" Then

                    tempClassReport.Write(sArray(l).Substring(1) & vbLf, ClassPrintReport.EnumAlign.Left, False, False, "", Nothing, 0)
                    tempClassReport.InsertBookMark(sArray(l).Substring(1), 1)

                Else

                    tempClassReport.Write(sArray(l) & vbLf, ClassPrintReport.EnumAlign.Left, False, False, "", Nothing, 0)

                End If
            End If

        Next

        ' The index and the tree are built only after all report text has been written.
        tempClassReport.StampaIndiceVeloce()
        tempClassReport.CaricaTV()


    End Sub

    Private Sub RibbonButtonPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButtonPreview.Click


        ' The print preview dialog receives the active CAD document and the upper-cased UI culture
        ' name, in the same form used for the report language.
        Dim frm As New GCadPrint(Canvas1.ActiveDocument, Thread.CurrentThread.CurrentUICulture.Name.ToUpper)
        frm.ShowDialog()

    End Sub


#Region "STAMPA GEOMETRIA"

    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' The canvas image is drawn at the fixed offset -10,-10 and scaled to 1100 by 600,
        ' whatever the page size; `QueryPageSettings` makes every page landscape.
        e.Graphics.DrawImage(Canvas1.ActiveDocument.getImage, -10, -10, 1100, 600)

    End Sub

#End Region

    Private Sub RibbonButtonCopy_Click(sender As Object, e As EventArgs)

        ' The clipboard is cleared before the canvas image is placed on it.
        Clipboard.Clear()

        Clipboard.SetImage(Canvas1.ActiveDocument.getImage) 'mi salvo l'immagine della canvas in cad

    End Sub

    Private Sub PrintDocument1_QueryPageSettings(sender As Object, e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles PrintDocument1.QueryPageSettings

        e.PageSettings.Landscape = True

    End Sub

    Private Sub RibbonButton2_Click_1(sender As System.Object, e As System.EventArgs) Handles RibbonButton2.Click
        ' Selects tab index 2, the same tab that the Geometria button selects.
        C1DockingTab1.SelectedIndex = 2
    End Sub

    Private Sub RibbonButtonGeometria_Click(sender As System.Object, e As System.EventArgs) Handles RibbonButtonGeometria.Click
        C1DockingTab1.SelectedIndex = 2
    End Sub

    Private Sub RibbonButtonSaveAs_Click(sender As System.Object, e As System.EventArgs) Handles RibbonButtonSaveAs.Click
        SalvaDati()
        ' The string returned by `Save` becomes the window title; the Save As path passes True,
        ' while the plain Save button passes False.
        Me.Text = _currentProject.Save(True)
    End Sub

    Private Sub BtnLocalizzazione_Click(sender As System.Object, e As System.EventArgs) Handles BtnLocalizzazione.Click
        SalvaDati()

        ' A zone description longer than four characters is navigated to as it is. Otherwise the
        ' coordinates are used, but only when both latitude and longitude differ from Nothing, the
        ' default value of their type.
        If Len(_currentProject.Localizzazione.DescrizioneZona) > 4 Then

            GsControlWebBrowser1.Navigate(_currentProject.Localizzazione.DescrizioneZona, True, Nothing, False)

        ElseIf Not _currentProject.Localizzazione.Latitudine = Nothing And Not _currentProject.Localizzazione.Longitudine = Nothing Then

            ' Decimal commas from the current culture are replaced with dots, so "41,123" becomes
            ' "41.123". Latitude and longitude both use the default format.
            GsControlWebBrowser1.Navigate(_currentProject.Localizzazione.Latitudine.ToString.Replace(",", "."), _currentProject.Localizzazione.Longitudine.ToString.Replace(",", "."), True, Nothing, False)

        End If

    End Sub

    Private Sub RibbonButtonDatiGenerali_Click(sender As System.Object, e As System.EventArgs) Handles RibbonButtonDatiGenerali.Click
        C1DockingTab1.SelectedIndex = 1
    End Sub

    Private Sub RibbonButton3_Click(sender As System.Object, e As System.EventArgs) Handles RibbonButton3.Click
        C1DockingTab1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Starting a new project clears both state flags, replaces `_currentProject` with a fresh
    ''' instance, clears the browser and reloads the form from the empty project.
    ''' </summary>
    Private Sub RibbonButtonNewFile_Click(sender As System.Object, e As System.EventArgs) Handles RibbonButtonNewFile.Click
        C1DockingTab1.SelectedIndex = 0

        _hasUnsavedChanges = False
        _isLoaded = False
        _currentProject = New ClassProgetto
        GsControlWebBrowser1.NavigateUrl("")

        Me.CaricaDati()

    End Sub

#Region "Canvas Event"

    ''' <summary>
    ''' Any geometry edit saves the form values and redraws the canvas at once, in the same way as
    ''' the Applica and Ridisegna buttons.
    ''' </summary>
    Private Sub UserControlGeometria2_ValoriCambiati(sender As System.Object, e As System.EventArgs) Handles UserControlGeometria2.ValoriCambiati
        SalvaDati()
        DrawAll()
    End Sub

#End Region

    Private Sub RibbonButtonSave_Click(sender As System.Object, e As System.EventArgs) Handles RibbonButtonSave.Click
        SalvaDati()
        ' Saves with False; the returned string becomes the window title.
        Me.Text = _currentProject.Save(False)
    End Sub

    Private Sub RibbonButtonAggiornamento_click(sender As System.Object, e As System.EventArgs)
        ' Delegates to the VersioneEControllo handler, so both buttons run the same update
        ' routine.
        RibbonButtonVersioneEControllo_Click(sender, e)
    End Sub

    Private Sub RibbonButtonVersioneEControllo_Click(sender As Object, e As EventArgs) Handles RibbonButtonVersioneEControllo.Click
        ClassPub.Aggiornamenti.EseguiAggiornamentoGPA_WP()
    End Sub

#Region "Controllo Registrazione/Aggiornamenti"
    Private Sub ButtonRegistrazione_Click(sender As Object, e As EventArgs) Handles ButtonRegistrazione.Click


        ' The wait cursor stays on while the activation window is shown and the DEMO setting is
        ' written.
        System.Windows.Forms.Application.UseWaitCursor = True

        ClassRegistrazione.LicenzaGPA_WP.ShowWindowActivation(Application.ProductName, ClassRegistrazione.LicenzaGPA_WP)

        'imposto testo setting
        If ClassRegistrazione.VersioneGPA_WP() = ClassRegistrazione.EVersion.FULL _
            Or ClassRegistrazione.VersioneGPA_WP() = ClassRegistrazione.EVersion.LITE Then
            ' A FULL or LITE version stores an empty DEMO setting; any other version stores
            ' "DEMO".
            SaveSetting(ClassPub.Aggiornamenti.KeyReg, ClassPub.Aggiornamenti.KeySectionSettings, "DEMO", "")
        Else
            SaveSetting(ClassPub.Aggiornamenti.KeyReg, ClassPub.Aggiornamenti.KeySectionSettings, "DEMO", "DEMO") 'Lo imposto anche come demo
        End If

        System.Windows.Forms.Application.UseWaitCursor = False

    End Sub
#End Region

    ''' <summary>
    ''' Asks whether to save. Yes saves the project without a dialog and returns Yes, No returns No
    ''' without saving, and Cancel returns Cancel so the caller can stop the close.
    ''' </summary>
    Private Function ShowMsgSaveBeforeClose() As DialogResult

        Dim result As DialogResult = MessageBox.Show(MLString.ml_string(187, "Do you want to save changes?"), Application.ProductName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

        Select Case result

            Case DialogResult.Cancel
                Return DialogResult.Cancel

            Case DialogResult.Yes
                _currentProject.Save(False)

        End Select

        Return result

    End Function

    Private Sub RibbonButton5_Click(sender As Object, e As EventArgs)

        ClassPub.Aggiornamenti.EseguiAggiornamentoGPA_WP()

    End Sub

    Private Sub RibbonButtonSupporto_Click(sender As System.Object, e As System.EventArgs) Handles RibbonButtonSupporto.Click
        System.Diagnostics.Process.Start("http://www.dormeto.it/gwp/supporto.asp")
    End Sub

    Private Sub ButtonHelpInLinea_Click(sender As Object, e As EventArgs)
        ClassPub.ShowHelp(Me)
    End Sub

    Private Sub RibbonButton1_Click(sender As Object, e As EventArgs) Handles RibbonButton1.Click
        ' The errata corrige of the report is part of the program's guide.
        ClassPub.ShowHelp(Me)
    End Sub

    Private Sub ButtonInfoProgramma_Click(sender As System.Object, e As System.EventArgs) Handles ButtonInfoProgramma.Click
        ClassRegistrazione.LicenzaGPA_WP.ShowAbout(ClassRegistrazione.LicenzaGPA_WP, 1)
    End Sub

    Private Sub RibbonButton4_Click(sender As System.Object, e As System.EventArgs) Handles RibbonButton4.Click
        ' Exports the current canvas drawing as DXF.
        Canvas1.DXFExport()
    End Sub
#Region "GESTIONE MOUSE CAD"

    Private Sub Canvas1_MouseUp(sender As Object, e As MouseEventArgs) Handles Canvas1.MouseUp
        Dim buttons As MouseButtons = e.Button

    End Sub

#End Region
    Private Sub RibbonButtonCopy_Click_1(sender As System.Object, e As System.EventArgs) Handles RibbonButtonCopy.Click

        Clipboard.Clear()

        ' Copies the canvas image to the clipboard, as `RibbonButtonCopy_Click` does; this is the
        ' handler wired to the copy button.
        Clipboard.SetImage(Canvas1.ActiveDocument.getImage) 'mi salvo l'immagine della canvas in cad

    End Sub

    Private Sub RibbonButtonZommT_Click_1(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub RibbonButtonRidisegna_Click_1(sender As System.Object, e As System.EventArgs) Handles RibbonButtonRidisegna.Click
        SalvaDati()
        DrawAll()
    End Sub

    Private Sub RibbonButtonZommT_Click_2(sender As System.Object, e As System.EventArgs) Handles RibbonButtonZommT.Click
        ' Zooms the active CAD document to its extents.
        Canvas1.ActiveDocument.Zoom(DormeToCad.DirectCAD.CmdViewing.Extents)
    End Sub

End Class
