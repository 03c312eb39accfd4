Imports System.IO
Imports System.Linq
Imports PericolositaSismicaBase
Imports Xunit

''' <summary>
''' Every test opens its own main window with NuovaFinestra and ends with Chiudi; handlers for the
''' modal dialogs a click will show are passed to Rispondi before that click, in the order the
''' dialogs appear.
''' </summary>
Public Class LavoriTests

    Private Shared Function Annulla(ByVal d As Form) As Boolean
        ' First throws when the dialog has no button captioned exactly "Cancel".
        Controlli(d).OfType(Of Button)().First(Function(b) b.Text = "Cancel").PerformClick()
        Return True
    End Function

    Private Shared Sub Risposta(ByVal d As Form, ByVal testo As String)
        ' Single requires the dialog to hold exactly one TextBox, and the dialog must have an
        ' AcceptButton set.
        Controlli(d).OfType(Of TextBox)().Single().Text = testo
        d.AcceptButton.PerformClick()
    End Sub

    <Fact>
    Public Sub Job1_Start_NewSaveOpenExitAskingToSave()
        Dim f = NuovaFinestra()
        ' Index 99 is Vn 100 further on, so index i stands for Vn i + 1.
        Assert.Equal(100, f.ComboBoxVitaNominale.Items.Count)
        Assert.Equal(20, f.ComboBoxIsola.Items.Count - 1)
        Assert.False(f.TimerDemo.Enabled)                     ' unlicensed runs as TRIAL, not DEMO
        Assert.True(ClassPub._connessioneAttiva)
        Calcola(f, "41.9", "12.5")
        Dim file As String = Path.Combine(Path.GetTempPath(), "psb-job1.psb")
        If IO.File.Exists(file) Then IO.File.Delete(file)

        f.RibbonButtonSalva.PerformClick()                    ' refused in TRIAL
        ' The open file name stays empty, so the refused save neither wrote nor opened a file.
        Assert.Equal("", CStr(Campo(f, "_fileAperto")))
        f.ControlWebBrowser2.Container.Add(New Bitmap(40, 30))   ' a captured map view with a line drawn on it
        ' The line joins the captured bitmap, so the saved drawing holds two objects, as checked
        ' after reopening.
        f.ControlWebBrowser2.StartLine(1, 1, 2, Color.Red)
        ' Calling Salva with a path skips both the file dialog and the ribbon button's TRIAL
        ' refusal.
        Chiama(f, "Salva", file)
        Assert.True(IO.File.Exists(file))

        f.RibbonButtonNuovo.PerformClick()
        Assert.Null(Progetto(f).PuntoSismico)
        Rispondi(Sub(d) NomeFile(d, file))
        f.RibbonButtonApri.PerformClick()
        ' 475 and, later, 949 match -Vr / ln(1 - 0.10) for Vr 50 and 100: 474.6 and 949.1,
        ' rounded.
        Assert.Equal(475, Progetto(f).PuntoSismico.SLV.Tr)
        Assert.Equal(2, Progetto(f).OggettiDisegno.Count)
        Assert.Contains("psb-job1.psb", f.Text)
        ' A freshly opened project is not marked as modified.
        Assert.False(CBool(Campo(f, "_fileModificato")))

        ' A project file holding a type that a project does not hold is not opened.
        Dim altro As String = Path.Combine(Path.GetTempPath(), "psb-job1-altro.psb")
        ' A System.Version in this list makes the saved file hold a type the loader rejects.
        Progetto(f).OggettiSismogenetiche.Add(New Version(1, 0))
        Chiama(f, "Salva", altro)
        ' Reopening the good file first sets the state that the failed open must leave untouched:
        ' the title and an empty list.
        Chiama(f, "Apri", file, "")
        ' Apri runs through reflection, so its SerializationException arrives wrapped in
        ' TargetInvocationException.
        Dim ex = Assert.Throws(Of Reflection.TargetInvocationException)(Function() Chiama(f, "Apri", altro, ""))
        Assert.IsType(Of Runtime.Serialization.SerializationException)(ex.InnerException)
        Assert.Contains("psb-job1.psb", f.Text)
        Assert.Empty(Progetto(f).OggettiSismogenetiche)

        f.ComboBoxVitaNominale.SelectedIndex = 99             ' Vn 100: the project changes
        Assert.Equal(949, Progetto(f).PuntoSismico.SLV.Tr)
        ' The unsaved change makes closing ask; the handler answers Cancel.
        Rispondi(Sub(d) Annulla(d))
        f.Close()
        Assert.True(f.Visible)                                ' Cancel keeps the program open
        Chiudi(f)
    End Sub

    <Fact>
    Public Sub Job1_DemoSessionClosesAfterTwentySeconds()
        ' DEMO is shared by every window, so Finally restores it to keep the other tests in TRIAL.
        ClassRegistrazione.DEMO = True
        Try
            Dim f = NuovaFinestra()
            Assert.True(f.TimerDemo.Enabled)
            For s As Integer = 1 To 19
                ' Each direct call stands for one tick; nineteen leave the window shown and the
                ' twentieth hides it.
                Chiama(f, "TimerDemo_Tick", f.TimerDemo, EventArgs.Empty)
            Next
            Assert.True(f.Visible)
            Chiama(f, "TimerDemo_Tick", f.TimerDemo, EventArgs.Empty)
            Assert.False(f.Visible)
        Finally
            ClassRegistrazione.DEMO = False
        End Try
    End Sub

    <Fact>
    Public Sub Job2_Site_WGS84_ED50_AndIsland()
        Dim f = NuovaFinestra()
        Calcola(f, "41.9", "12.5")
        Dim p = Progetto(f)
        Assert.Equal(50, p.PuntoSismico.Vr)
        ' The four periods match -50 / ln(1 - P) for P of 81%, 63%, 10% and 5%: 30.1, 50.3, 474.6
        ' and 974.8.
        Assert.Equal({30.0, 50.0, 475.0, 975.0}, {p.PuntoSismico.SLO.Tr, p.PuntoSismico.SLD.Tr, p.PuntoSismico.SLV.Tr, p.PuntoSismico.SLC.Tr})
        ' At this site the ED50 latitude lies 0.0005 to 0.002 degrees from the WGS84 one.
        Assert.InRange(p.LatitudineED50 - 41.9, 0.0005, 0.002)
        Assert.Equal("1.0", f.C1TextBoxCu.Text)
        ' The grid shows the site and the four nodes round it, the nodes' ag in g/10.
        Assert.Equal("P4", f.C1FlexGrid1(17, 0))
        ' Row 3 holds the site's own ag as computed, while node rows show it divided by 10.
        Assert.Equal((p.PuntoSismico.SLV.Ag).ToString("0.000"), f.C1FlexGrid1(3, 3))
        Assert.Equal((p.PuntoSismico.Puntovicino4.SLV.Ag / 10).ToString("0.000"), f.C1FlexGrid1(19, 3))

        ' The same place given in ED50 gives the same hazard.
        Dim ag As Double = p.PuntoSismico.SLV.Ag
        f.ComboBoxDatum.SelectedIndex = 1
        ' Invariant formatting keeps a decimal point whatever the machine's culture, so the text
        ' parses the same way.
        Calcola(f, p.LatitudineED50.ToString(Globalization.CultureInfo.InvariantCulture), p.LongitudineED50.ToString(Globalization.CultureInfo.InvariantCulture))
        ' Entering the ED50 pair with the ED50 datum selected must give the same ag to four
        ' decimals and convert back within 0.0001 of 41.9.
        Assert.Equal(ag, Progetto(f).PuntoSismico.SLV.Ag, 4)
        Assert.InRange(Progetto(f).LatitudineWGS84, 41.8999, 41.9001)

        ' Class IV doubles Cu: Vr 100.
        f.ComboBoxClasseUso.SelectedIndex = 3
        Assert.Equal("2.0", f.C1TextBoxCu.Text)
        Assert.Equal(100, Progetto(f).PuntoSismico.Vr)

        f.RadioButtonIsole.Checked = True
        f.ComboBoxIsola.SelectedIndex = 2
        ' Island index 2 names the point "IsoleEgadi" with no space, while the street box shows
        ' "Isole Egadi".
        Assert.Equal("IsoleEgadi", Progetto(f).PuntoSismico.nome)
        Assert.Equal("Isole Egadi", f.C1TextBoxVia.Text)
        Chiudi(f)
    End Sub

    <Fact>
    Public Sub Job3_SoilTopographyAndWorkCoefficients()
        Dim f = NuovaFinestra()
        Calcola(f, "41.9", "12.5")
        Dim c = Progetto(f).CoefficientiSismici
        f.ComboBoxCategoriaTopografica.SelectedIndex = 1      ' T2
        Assert.Equal(1.2F, c.SLV_St)
        ' St also appears in row 3, column 4 of the coefficients grid with three decimals.
        Assert.Equal("1.200", f.C1FlexGridSsCcSt(3, 4))

        c.CategoriaSottosuolo = 2                             ' a project of soil C, as opened
        f.ComboBoxCategoriaSottosuolo.SelectedIndex = 2
        ' Recomputing with soil C gives Ss = 1.7 - 0.6 F0 ag clamped to [1, 1.5]; for F0 2.5 and
        ' ag 0.15 g that is 1.475, and Cc = 1.05 Tc^-0.33.
        f.AggiornaCategoriaSuolo()
        Dim ag = c.SLV_ag, F0 = c.SLV_F0
        Assert.Equal(Math.Min(Math.Max(1.7 - 0.6 * F0 * ag * 9.80665 / 9.806, 1), 1.5), c.SLV_Ss, 4)
        Assert.Equal(1.05 * c.SLV_Tc ^ -0.33, c.SLV_Cc, 4)

        f.C1DockingTab1.SelectedIndex = 1
        f.C1ButtonVisualizzaSpettri.PerformClick()
        ' Amax = Ss times St times ag in m/s², with St 1.2 from the T2 choice above.
        Assert.Equal(c.SLV_Ss * 1.2 * ag * 9.80665, c.SLV_Amax, 3)
        Assert.Equal(0.24F, c.SLV_beta(EOpera.MuriSostegno))  ' ag in (0.1, 0.2] g, soil other than A
        ' kh = beta Amax / g and kv is half of kh.
        Assert.Equal(0.24 * c.SLV_Amax / 9.806, c.SLV_kh(EOpera.MuriSostegno), 4)
        Assert.Equal(c.SLV_kh(EOpera.MuriSostegno) / 2, c.SLV_kv(EOpera.MuriSostegno), 5)

        f.CheckBoxStabilitaPendiiFondazioni.Checked = False
        Assert.Equal(0.0F, c.SLV_kh(EOpera.StabilitaPendiiFondazioni))
        ' Unchecking the work type zeroes its kh and drops its row from the grid, so no label
        ' there begins "Stabilit".
        Assert.DoesNotContain(Enumerable.Range(1, f.C1FlexGridSsCcSt.Rows.Count - 1).Select(Function(r) CStr(f.C1FlexGridSsCcSt(r, 1))), Function(s) s.StartsWith("Stabilit"))
        Chiudi(f)
    End Sub

    <Fact>
    Public Sub Job4_ElasticAndDesignSpectra_EstimateT_Export()
        Dim f = NuovaFinestra()
        Calcola(f, "41.9", "12.5")
        Dim p = Progetto(f)
        Dim c = p.CoefficientiSismici
        Dim el = p.OutSpettroElastico
        ' TC is Cc times Tc; TB = TC/3 and TD = 4 ag + 1.6, so ag 0.15 g gives TD 2.2 s.
        Dim TC As Double = c.SLV_Cc * c.SLV_Tc
        Assert.Equal(TC / 3, el.SLV_TB_hor, 5)
        Assert.Equal(4 * c.SLV_ag + 1.6, el.SLV_TD_hor, 4)
        Assert.Equal(c.SLV_ag * c.SLV_F0, el.SLV_se_TB_hor, 4)           ' S = 1, eta = 1
        ' The vertical plateau uses Fv = 1.35 F0 sqrt(ag), multiplied by ag.
        Assert.Equal(1.35 * c.SLV_F0 * Math.Sqrt(c.SLV_ag) * c.SLV_ag, el.SLV_se_TB_ver, 4)
        ' Four series, one for each limit state.
        Assert.Equal(4, f.C1WebChartHOR.ChartGroups.Group0.ChartData.SeriesList.Count)
        ' Design spectrum at T = 1 s with q = 1.5: Sd = ag S F0 TC / (q T).
        Assert.Equal(c.SLV_ag * c.SLV_F0 * TC / 1.5, c.Khi_SLV, 4)
        Assert.Equal(c.Khi_SLV.ToString("0.000"), f.C1FlexGridSpettriProgetto(1, 3))

        f.C1DockingTab1.SelectedIndex = 2
        f.C1TextBoxQH.Value = "3"
        f.C1Button1.PerformClick()
        ' With q raised from 1.5 to 3 in the third tab, the same ordinate halves.
        Assert.Equal(c.SLV_ag * c.SLV_F0 * TC / 3, c.Khi_SLV, 4)
        ' Estimate of T from H = 16 m and C1 = 0.05: T1 = C1 H^(3/4) = 0.05 * 8.
        Rispondi(Sub(d) Risposta(d, "16"), Sub(d) Risposta(d, "0.05"))
        f.C1ButtonStimaT.PerformClick()
        Assert.Equal("0.400", f.C1TextBoxPeriodoRiferimento.Text)
        Assert.Equal(0.4F, c.PeriodoRiferimento)

        Dim file As String = Path.Combine(Path.GetTempPath(), "psb-job4.txt")
        If IO.File.Exists(file) Then IO.File.Delete(file)
        ' Two dialogs appear in order: the export options, then the file name.
        Rispondi(Sub(d) CType(d, DialogEsportaSpettro).C1ButtonOK.PerformClick(), Sub(d) NomeFile(d, file))
        f.RibbonButtonEsportaSpettro.PerformClick()
        Dim righe = IO.File.ReadAllLines(file)
        Assert.Equal(202, righe.Length)
        ' The second line starts the spectrum at period 0.00 with the SLO ag, tab-separated, four
        ' decimals.
        Assert.Equal("0.00" & vbTab & c.SLO_ag.ToString("0.0000", Globalization.CultureInfo.InvariantCulture), righe(1))
        Chiudi(f)
    End Sub

    <Fact>
    Public Sub Job5_SeismicHistory_GeneralData()
        Dim f = NuovaFinestra()
        Calcola(f, "41.9", "12.5")
        f.C1DockingTabStoriaSismica.SelectedIndex = 1
        f.C1TextBoxDesc.Value = "Sequenze storiche del sito"
        f.CheckBoxIncludiRelazione.Checked = True
        ' Leaving the tab commits the typed description and check box to the project; returning
        ' shows them again.
        f.C1DockingTabStoriaSismica.SelectedIndex = 0
        Assert.Equal("Sequenze storiche del sito", Progetto(f).DescPerSismSito)
        Assert.True(Progetto(f).IncludiPerSisSito)
        f.C1DockingTabStoriaSismica.SelectedIndex = 1
        Assert.Equal("Sequenze storiche del sito", f.C1TextBoxDesc.Text)

        Rispondi(Sub(d)
                     ' The general data dialog's customer box is found by its control name.
                     Controlli(d).OfType(Of TextBox)().First(Function(t) t.Name = "Committente").Text = "Comune di Prova"
                     d.AcceptButton.PerformClick()
                 End Sub)
        f.RibbonButtonDatiGenerali.PerformClick()
        Assert.Equal("Comune di Prova", Progetto(f).DatiGenerali.Committente)

        Dim aperta As String = ""
        Rispondi(Sub(d)
                     ' Only the dialog's type name is kept, proving which window the button
                     ' opened.
                     aperta = d.GetType().Name
                     d.Close()
                 End Sub)
        f.RibbonButtonDatiStudioTecnico.PerformClick()
        Assert.Equal("DialogDatiStudioTecnico", aperta)
        Chiudi(f)
    End Sub

    <Fact>
    Public Sub Job6_ReportAndEmailRefusedInTrial_Suggestion_ProxyAndConnection()
        Dim f = NuovaFinestra()
        Calcola(f, "41.9", "12.5")
        f.RibbonButtonEsportaRtf.PerformClick()
        f.RibbonButtonInvioEmail.PerformClick()
        ' In TRIAL the report and e-mail buttons open no window, and the tray balloon shows the
        ' TRIAL title.
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(x) x.GetType().Name = "FormOutput")
        Assert.Empty(Application.OpenForms.OfType(Of DialogSendEmail)())
        Assert.Equal("TRIAL", f.NotifyIcon1.BalloonTipTitle)

        ' A suggestion goes to the mail server of the settings.
        Dim posta As String = Path.Combine(Path.GetTempPath(), "psb-job6")
        ' Clearing the folder lets Single below find only this message.
        If Directory.Exists(posta) Then Directory.Delete(posta, True)
        Dim porta As Integer = PortaLibera()
        Dim server = SmtpServer.Program.Start(porta, posta)
        PericolositaSismicaBase.My.MySettings.Default("SmtpPort") = porta
        Dim oggetto As String = "", messaggio As String = ""
        Rispondi(Sub(d)
                     Dim s = CType(d, FormSuggerimento)
                     oggetto = s.TextBoxOggetto.Text
                     s.TextBoxTesto.Text = "Esportare anche in CSV"
                     ' BeginInvoke runs the clicks after this handler returns, so the second
                     ' handler can answer the thank-you box.
                     s.BeginInvoke(Sub()                   ' after this tick: the message comes next
                                       s.C1ButtonInvia.PerformClick()
                                       s.C1ButtonAnnulla.PerformClick()
                                   End Sub)
                 End Sub,
                 Sub(d)
                     ' The message box text is read from the same non-public msgbox_text field
                     ' used elsewhere.
                     messaggio = CStr(d.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(d))
                     d.Close()
                 End Sub)
        f.RibbonButtonSuggerimento.PerformClick()
        server.Stop()
        Assert.Equal("Grazie della collaborazione.", messaggio)
        Dim mail As String = IO.File.ReadAllText(Directory.GetFiles(posta).Single())
        ' The subject sent is the one the form filled in itself.
        Assert.Contains("Subject: " & oggetto, mail)
        Assert.Contains("Esportare anche in CSV", mail)

        Rispondi(Sub(d)
                     CType(d, FormProxy).CheckBoxProxy.Checked = False
                     CType(d, FormProxy).C1Button1.PerformClick()
                 End Sub)
        f.RibbonButtonProxy.PerformClick()
        ' Unchecking the proxy box and confirming clears the window's _useProxy field.
        Assert.False(CBool(Campo(f, "_useProxy")))

        Rispondi(Sub(d) d.Close())
        f.RibbonButtonTestConnessione.PerformClick()
        ' The connection test's result box is closed unread; only the shared flag is checked.
        Assert.True(ClassPub._connessioneAttiva)
        Chiudi(f)
    End Sub

    <Fact>
    Public Sub Job6_TheConfigHoldsTheCloudServiceAddressWithItsDefault()
        ' The section the GeoDropBox login's settings read beside PericolositaSismicaBase.exe, where the user points it elsewhere.
        Dim config = System.Configuration.ConfigurationManager.OpenMappedExeConfiguration(New System.Configuration.ExeConfigurationFileMap With {
            .ExeConfigFilename = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PericolositaSismicaBase.exe.config")}, System.Configuration.ConfigurationUserLevel.None)
        ' The settings type is found by name in the assembly that holds
        ' GeoDropBoxLogin.ControlsManager.
        Dim impostazioni = GetType(GeoDropBoxLogin.ControlsManager).Assembly.GetType("GeoDropBoxLogin.Properties.Settings")
        Dim sezione = CType(config.GetSection("applicationSettings/" & impostazioni.FullName), System.Configuration.ClientSettingsSection)
        Dim predefinito = CType(impostazioni.GetProperty("Default", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), System.Configuration.ApplicationSettingsBase).Properties("Domain").DefaultValue
        ' The ?. chain gives Nothing when the section or setting is missing, so the assert passes
        ' only if the file holds the declared default.
        Assert.Equal(predefinito, sezione?.Settings.Get("Domain")?.Value.ValueXml.InnerText)
    End Sub

    <Fact>
    Public Sub Job7_OutsideGrid_AndOutOfRangeHAndUs()
        Dim f = NuovaFinestra()
        ' The handler closes the box shown for a point outside the grid.
        Rispondi(Sub(d) d.Close())
        Calcola(f, "45.0", "9.0")
        Assert.Contains("esterno al reticolo", f.MDILabelDescrizione.Text)
        Assert.Null(Progetto(f).PuntoSismico)

        Calcola(f, "41.9", "12.5")
        f.C1DockingTab1.SelectedIndex = 1
        Dim errori = CType(Campo(f, "ErrorProvider1"), ErrorProvider)
        f.C1TextBoxHParatia.Value = "60"
        f.C1ButtonVisualizzaSpettri.PerformClick()
        Assert.Equal("Attenzione H deve essere inferiore a 50 m", errori.GetError(f.C1TextBoxHParatia))
        ' H of 60 m, above the 50 m limit, sets the error and leaves kh for bulkheads at zero.
        Assert.Equal(0.0F, Progetto(f).CoefficientiSismici.SLV_kh(EOpera.PAratie))

        f.C1TextBoxHParatia.Value = "10"
        f.C1TextBoxUs.Value = "0.4"
        f.C1ButtonVisualizzaSpettri.PerformClick()
        Assert.Equal("", errori.GetError(f.C1TextBoxHParatia))
        ' A valid H clears its own error while us 0.4, above 0.3, sets another.
        Assert.Equal("Attenzione us deve essere inferiore a 0.3 m", errori.GetError(f.C1TextBoxUs))

        f.C1TextBoxUs.Value = "0.04"
        f.C1ButtonVisualizzaSpettri.PerformClick()
        Assert.Equal("", errori.GetError(f.C1TextBoxUs))
        Assert.Equal(0.5F, Progetto(f).CoefficientiSismici.SLV_beta(EOpera.PAratie))
        Chiudi(f)
    End Sub

    <Fact>
    Public Sub RefusedSoilChange_CalcolaKeepsTheProjectsCategory()
        Dim f = NuovaFinestra()
        Calcola(f, "41.9", "12.5")
        Dim c = Progetto(f).CoefficientiSismici
        Dim Ss = c.SLV_Ss, Cc = c.SLV_Cc
        f.ComboBoxCategoriaSottosuolo.SelectedIndex = 2       ' soil C: refused in TRIAL
        ' In TRIAL the choice of soil C is undone at once.
        Assert.Equal(0, f.ComboBoxCategoriaSottosuolo.SelectedIndex)
        f.C1ButtonCalcola.PerformClick()
        ' Recalculating keeps the project's category 0 and the Ss and Cc computed before.
        Assert.Equal(0, c.CategoriaSottosuolo)
        Assert.Equal(Ss, c.SLV_Ss)
        Assert.Equal(Cc, c.SLV_Cc)
        Chiudi(f)
    End Sub

    <Fact>
    Public Sub SoilCategoryTakenBeforeAnySite()
        Dim f = NuovaFinestra()
        ' With no site computed yet the call must neither throw nor create a point.
        f.AggiornaCategoriaSuolo()                            ' no site computed yet
        Assert.Null(Progetto(f).PuntoSismico)
        Chiudi(f)
    End Sub

    <Fact>
    Public Sub DesignSpectra_SLO_SLD_AreTheElasticOnes()
        Dim f = NuovaFinestra()
        Calcola(f, "41.9", "12.5")
        Dim p = Progetto(f)
        Dim c = p.CoefficientiSismici
        ' For SLO and SLD the design spectrum equals the elastic one, with q 1.
        Assert.Equal(p.OutSpettroElastico.SLO_se_TB_hor, p.OutSpettroProgetto.sd_TB_hor, 6)
        Assert.Equal(p.OutSpettroElastico.SLD_se_TB_ver, p.OutSpettroProgetto.sd_TB_ver_SLD, 6)
        Assert.Equal(1.0, p.OutSpettroProgetto.q_HOR_SLD)
        Assert.Equal(c.SLO_ag * c.SLO_F0 * c.SLO_Cc * c.SLO_Tc, c.Khi, 4)   ' Se(T = 1 s), q not applied
        ' For SLV with S 1, the plateau is ag F0 / q, here q 1.5.
        Assert.Equal(c.SLV_ag * c.SLV_F0 / 1.5, p.OutSpettroProgetto.sd_TB_hor_SLV, 4)
        Chiudi(f)
    End Sub

    <Fact>
    Public Sub WindowsShownFromTheRibbon_AreDisposedWhenTheyClose()
        Dim f = NuovaFinestra()
        Calcola(f, "41.9", "12.5")
        For Each b In {f.RibbonButtonSuggerimento, f.RibbonButtonDatiGenerali, f.RibbonButtonDatiStudioTecnico, f.RibbonButtonProxy, f.RibbonButtonEsportaSpettro}
            Dim finestra As Form = Nothing
            ' The handler records each window and closes it; once the click returns, the window
            ' must already be disposed, and the button's text names any that is not.
            Rispondi(Sub(d)
                         finestra = d
                         d.Close()
                     End Sub)
            b.PerformClick()
            Assert.True(finestra.IsDisposed, b.Text)
        Next
        Chiudi(f)
    End Sub

End Class
