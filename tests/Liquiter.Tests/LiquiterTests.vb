Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports C1.Win.C1FlexGrid
Imports System.Windows.Forms
Imports Liquiter
Imports Xunit

''' <summary>The program's jobs through its main form, pages and engine, on one small stratigraphy.</summary>
<Collection("Liquiter")>
Public Class LiquiterTests

    ''' <summary>One sand layer 0-10 m (18/20 kN/m3, NSPT 10) typed into the stratigraphy page; site data as a project gives them.</summary>
    Friend Shared Function Programma() As MDIFORM1
        ' The VB default instance stays the same form across tests, so each test types the
        ' stratigraphy again; the collection attribute keeps these tests from running in parallel
        ' over the shared module globals.
        Dim mdi = Liquiter.My.MyProject.Forms.MDIFORM1
        mdi.Show()
        ' The stratigraphy page is opened so its grid is ready before cells are written.
        mdi.Comando("STRATIGRAFIA")
        Dim s = mdi.FRM_STRATIGRAFIA
        s.gr1(1, 2) = "Sabbia" : s.gr1(1, 3) = "0" : s.gr1(1, 4) = "10"
        s.gr1(1, 5) = "18" : s.gr1(1, 6) = "20" : s.gr1(1, 7) = "10"
        s.gr1(1, 9) = "3000" : s.gr1(1, 10) = "30" : s.gr1(1, 11) = "120"
        ' An empty bottom depth ends the layer list, so row 2, which may hold data from an earlier
        ' test on the same form, is ignored.
        s.gr1(2, 4) = ""
        ' These module globals are read directly by the engines; setting them here skips the
        ' general data page.
        Profonditafaldagenerale = 1.0 : Accelerazionemax = 0.25 : Magnitudo1 = 6.5 : FattoreSicurezzaNormativa = 1.25
        DatiGenerali_AccelerazioneBedRock = 0.25
        Return mdi
    End Function

    <Fact>
    Public Sub SeedIdriss_FattoreDiSicurezza_ComeACalcoloAMano()
        Dim mdi = Programma()
        mdi.Comando("SEED")
        Dim f = mdi.FRM_SEMPL_SEED
        ' The figures below are for the first computed depth, 1.2 m, with the water table at 1 m.
        f.gr2(1, 1) = "0" : f.gr2(1, 2) = 1
        f.PushButtonVerifica.PerformClick()

        ' z = 1.2 m: sv = 18*1 + 20*0.2 = 22 kPa, u = 9.81*0.2, s'v = 20.038 kPa, CN = 1.7 (cap),
        ' (N1)60 = 17, CRR = 1/17 + 17/135 + 50/215^2 - 1/200, rd = 1 - 0.00765*1.2,
        ' CSR = 0.65*0.25*22/20.038*rd, MSF = 10^2.24/6.5^2.56, FS = CRR*MSF/CSR = 1.475
        Dim sve = 22 - 9.81 * 0.2
        ' 0.05882 + 0.12593 + 0.00108 - 0.005 = 0.1808.
        Dim crr = 1 / 17 + 17 / 135 + 50 / 215 ^ 2 - 1 / 200
        ' rd = 0.9908, so CSR = 3.575 / 20.038 * 0.9908 = 0.1768.
        Dim csr = 0.65 * 0.25 * 22 / sve * (1 - 0.00765 * 1.2)
        ' MSF = 173.8 / 120.5 = 1.442, so FS = 0.1808 * 1.442 / 0.1768 = 1.475.
        Dim fs = crr * (10 ^ 2.24 / 6.5 ^ 2.56) / csr
        ' Layers are numbered from 1, so an upper bound of 1 means the single sand layer.
        Assert.Equal(1, Strato.GetUpperBound(0))
        ' In the results grid, column 2 is total stress, column 3 effective stress and column 9
        ' the safety factor.
        Assert.Equal(22.0, CDbl(f.gr3(1, 2)), 3)
        Assert.Equal(sve, CDbl(f.gr3(1, 3)), 3)
        Assert.Equal(fs, CDbl(f.gr3(1, 9)), 2)
        ' 45 steps of 0.2 m run from 1.2 m to 1.2 + 44 * 0.2 = 10 m, the layer's base.
        Assert.Equal(45, Rtot)
        ' The first row's verdict is the non-susceptible text; its factor of 1.475 is above the
        ' 1.25 set in Programma.
        Assert.Equal(TERRENO_NON_SUSCETTIBILE_DI_LIQUEFAZIONE_RES, f.gr3(1, 10))
    End Sub

    ''' <summary>A control or grid of a page, whatever its access.</summary>
    Private Shared Function Membro(ByVal f As Object, ByVal nome As String) As Object
        ' A property is tried first, then a field; if neither exists, GetField returns Nothing and
        ' the call throws.
        Const b = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance
        Dim p = f.GetType().GetProperty(nome, b)
        Return If(p IsNot Nothing, p.GetValue(f), f.GetType().GetField(nome, b).GetValue(f))
    End Function

    Private Shared Function Pagina(ByVal mdi As MDIFORM1) As Control
        ' This is the first visible child of the page host, meaning the page the last Comando
        ' showed; First throws if none is visible.
        Return mdi.Pagina.Controls.Cast(Of Control)().First(Function(c) c.Visible)
    End Function

    <Fact>
    Public Sub OgniMetodo_DaIlFattoreDiSicurezzaAlPrimoPasso()
        Dim mdi = Programma()
        ' Each command opens a method page computed on the same single layer.
        For Each m In {"SEED", "BOULANGER", "IWASAKI", "TOKI", "FINN", "CORTE", "NTC2008", "EC8SPT", "EC8CPT", "ROBERTSON", "EC8VS", "ANDRUS"}
            mdi.Comando(m)
            Dim f = Pagina(mdi)
            CType(Membro(f, "PushButtonVerifica"), Button).PerformClick()
            Dim t = CType(Membro(f, "grtemp"), C1FlexGrid)
            ' Every method's first row is the 1.20 m depth with two decimals, and m names the
            ' method in a failing message.
            Assert.Equal("1.20", CStr(t(1, 1)))
            Assert.True(ValR(CStr(t(1, 2))) > 0, m)
        Next
    End Sub

    <Fact>
    Public Sub Report_SeedIdriss_SalvatoInRtf()
        Dim mdi = Programma()
        mdi.Comando("SEED")
        Dim f = mdi.FRM_SEMPL_SEED
        f.PushButtonVerifica.PerformClick()
        f.PushButtonReport.PerformClick()
        Dim nome = Path.Combine(Path.GetTempPath(), "liquiter-report.rtf")
        ' The report is saved to a fixed temp name and deleted once read.
        TXTextControl1_Save(nome, f.TXTextControl1)
        Dim rtf = File.ReadAllText(nome)
        File.Delete(nome)
        ' An RTF file always opens with this control word.
        Assert.StartsWith("{\rtf", rtf)
        Assert.Contains("Seed", rtf)
    End Sub

    <Fact>
    Public Sub Report_Boulanger_RiportaIlFattoreDiScalaDellaMagnitudo()
        Dim mdi = Programma()
        mdi.Comando("BOULANGER")
        Dim f = mdi.FRM_SEMPL_BOULANGER_N160
        f.PushButtonVerifica.PerformClick()
        f.PushButtonReport.PerformClick()
        ' The report line is the label "(MSF)", a tab and the value shown on the page.
        Assert.Contains("(MSF)" & vbTab & ValR(f.LabelMSF.Text), f.TXTextControl1.Text)
    End Sub

    <Fact>
    Public Sub ControlloDati_SenzaStrati_MostraIlMessaggio()
        Dim mdi = Programma()
        ' Emptying row 1's bottom depth leaves no layers, so the data check raises its message
        ' box.
        mdi.FRM_STRATIGRAFIA.gr1(1, 4) = ""
        mdi.Comando("SEED")
        Dim titolo As String = Nothing
        ' WinForms timers still tick inside the modal loop PerformClick enters, so this timer can
        ' read and close the box; it stops at the first dialog.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim d = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Modal)
                               If d Is Nothing Then Return
                               t.Stop()
                               titolo = d.Text
                               d.Close()
                           End Sub
        t.Start()
        CType(Membro(mdi.FRM_SEMPL_SEED, "PushButton1"), Button).PerformClick()
        ' The timer is disposed only after the click returns, which happens once the box is
        ' closed.
        t.Dispose()
        Assert.Equal(0, NstratiGenerale)
        Assert.Equal(Liquiter.My.MyProject.Application.Info.Title, titolo)
    End Sub

    ''' <summary>Closes the next modal window after reading it with leggi.</summary>
    Private Shared Function AlProssimoDialogo(ByVal leggi As Action(Of Form)) As Timer
        ' leggi runs before Close, while the dialog's controls still hold their values; the
        ' caller's Using disposes the timer.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim d = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Modal)
                               If d Is Nothing Then Return
                               t.Stop()
                               leggi(d)
                               d.Close()
                           End Sub
        t.Start()
        Return t
    End Function

    <Fact>
    Public Sub PostSisma_CedimentiEControlliSismica()
        Dim mdi = Programma()
        mdi.Comando("SEED")
        mdi.FRM_SEMPL_SEED.PushButtonVerifica.PerformClick()
        Dim esito As String = Nothing
        ' The SISMICA command opens a modal window, and row 1, column 8 of its fg2 grid holds the
        ' outcome read before it closes.
        Using AlProssimoDialogo(Sub(d) esito = CStr(CType(Membro(d, "fg2"), C1FlexGrid)(1, 8)))
            mdi.Comando("SISMICA")
        End Using
        Assert.Equal("Ok", esito)

        mdi.Comando("CEDIMENTI")
        Dim c = Pagina(mdi)
        Dim fg2 = CType(Membro(c, "Fg2"), C1FlexGrid)
        ' Column 3 of the input grid is the void index in %, so 60 here and 30 below.
        fg2.SetData(1, 1, 1) : fg2(1, 3) = "60"
        CType(Membro(c, "ComboBoxAutoreFS"), ComboBox).SelectedIndex = 0
        CType(Membro(c, "PushButtonCalcola"), Button).PerformClick()
        Dim fg3 = CType(Membro(c, "Fg3"), C1FlexGrid)
        ' Column 4 repeats the Seed factor of 1.475 at 1.2 m, rounded to 1.48.
        Assert.Equal("1.48", CStr(fg3(1, 4)))
        ' A step's settlement in mm (strain over 0.2 m), the total in cm in its box, which is tall
        ' enough for its font to show.
        Assert.True(ValR(CStr(fg3(1, 6))) > 0)
        ' A 0.2 m step is 200 mm, so a strain of 0.01 gives 2 mm.
        Assert.Equal(ValR(CStr(fg3(1, 5))) * 200, ValR(CStr(fg3(1, 6))), 2)
        Dim totale = CType(Membro(c, "LabelCedTot"), Label)
        ' The steps' millimetres are summed and divided by 10 to give the total in centimetres.
        Assert.Equal(Enumerable.Range(1, Rtot).Sum(Function(i) ValR(CStr(fg3(i, 6)))) / 10, ValR(totale.Text), 2)
        Assert.True(totale.Visible And totale.ClientSize.Height >= totale.Font.Height)
        ' A denser soil (void index 30 %) settles less, and the total is again the sum of its steps.
        Dim primo = ValR(totale.Text)
        fg2(1, 3) = "30"
        CType(Membro(c, "PushButtonCalcola"), Button).PerformClick()
        ' The new total must be positive and at most 90% of the looser soil's total.
        Assert.InRange(ValR(totale.Text), 0.01, primo * 0.9)
        Assert.Equal(Enumerable.Range(1, Rtot).Sum(Function(i) ValR(CStr(fg3(i, 6)))) / 10, ValR(totale.Text), 2)
    End Sub

    <Fact>
    Public Sub Granulometria_CurvaPassante()
        Dim mdi = Programma()
        mdi.Comando("GRANULOMETRIA")
        Dim g = Pagina(mdi)
        Dim grid = CType(Membro(g, "VSFlexGrid1"), C1FlexGrid)
        ' Column 2 holds cumulative retained grams on each sieve (mm) for the 100 g sample, so
        ' passing is 100 - 10 = 90, 100 - 60 = 40 and 100 - 90 = 10%.
        grid(1, 1) = "2" : grid(1, 2) = "10"
        grid(2, 1) = "0.5" : grid(2, 2) = "60"
        grid(3, 1) = "0.075" : grid(3, 2) = "90"
        CType(Membro(g, "TbPesoCampione"), TextBox).Text = "100"
        CType(Membro(g, "PushButton1"), Button).PerformClick()
        Assert.Equal({90.0F, 40.0F, 10.0F}, PassanteCumulativo)
        ' The 0.5 mm sieve retains 60 - 10 g, and D60 lies between the 2 and 0.5 mm sieves, whose
        ' passing falls from 90 to 40 %.
        Assert.Equal(50.0, CDbl(TrattenutoParziale(1)), 3)
        ' Linear interpolation gives 0.5 + (60 - 40) / (90 - 40) * (2 - 0.5) = 0.5 + 0.4 * 1.5 =
        ' 1.1 mm.
        Assert.Equal(1.1, CDbl(Membro(g, "D60")), 3)
    End Sub

    <Fact>
    Public Sub LateralSpreading_D50ScrittoConLaVirgola()
        Dim mdi = Programma()
        mdi.Comando("LATERAL")
        Dim p = Pagina(mdi)
        Dim valori = {"Tb_magnitudo", "7", "Tb_DistanzaEpicentrale", "15", "Tb_RapportoHL", "32", "Tb_Spessore", "1",
                      "Tb_ContenutoMedioFini", "5", "Tb_DimensioneGrani", "0,3", "Tb_PendenzaTerreno", "0"}
        For i = 0 To valori.Length - 1 Step 2
            CType(Membro(p, valori(i)), TextBox).Text = valori(i + 1)
        Next
        CType(Membro(p, "PushButtonVerifica"), Button).PerformClick()
        ' Free-face model: log DL = -8.1198 - 0.9275 log 15 - 0.0133*15 + 0.6572 log 32
        ' + 4.527 log 95 - 0.9224*0.3 = 0.2555.
        Assert.Equal(1.801, ValR(CType(Membro(p, "Tb_Spostamentolaterale"), TextBox).Text), 3)
    End Sub

    <Fact>
    Public Sub Grafico_SeedIdriss_EsportatoInDxfEImmagine()
        Dim mdi = Programma()
        mdi.Comando("SEED")
        Dim f = mdi.FRM_SEMPL_SEED
        f.PushButtonVerifica.PerformClick()
        f.PushButtonGrafico.PerformClick()
        Dim vd = CType(Membro(f, "canvasVD"), Class_VD)
        Dim png = Path.Combine(Path.GetTempPath(), "liquiter-grafico.png")
        Dim dxf = Path.ChangeExtension(png, ".dxf")
        ' The same call writes both files, whose names differ only in their extension.
        vd.ExportImage(png)
        vd.ExportImage(dxf)
        Dim testa = File.ReadAllBytes(png).Take(4).ToArray()
        Dim testo = File.ReadAllText(dxf)
        File.Delete(png) : File.Delete(dxf)
        ' Only the four header bytes are compared, so the test does not depend on the image's
        ' content.
        Assert.Equal(New Byte() {&H89, &H50, &H4E, &H47}, testa)
        Assert.Contains("ENTITIES", testo)
    End Sub

    <Fact>
    Public Sub Motore_SovraccaricoEMsfERegoleLimite()
        ' A 2 x 2 m footing with 100 kPa adds 4 * 0.1752 * 100 kPa (Newmark chart, m = n = 1) at
        ' 1 m under its centre; the stresses of one dry 18 kN/m3 layer come on top.
        Dim p As New LiquiterCore.cPressure
        ' With a 100 kPa load, the chart factor gives 4 * 0.1752 * 100 = 70.08 kPa at 1 m depth.
        p.PressureInizializzaSovraccarico(2, 2, 1, 0.3, 100)
        Dim sv, sve As Single
        p.CalcPress(0.3, {0.0F, 10}, {0.0F, 18}, {0.0F, 20}, 1, 1, 0, 5, sv, sve)
        ' Adding the 18 kPa of one metre of dry soil gives 88.08; the effective stress equals it,
        ' as there is no pore pressure.
        Assert.Equal(18 + 70.08, sv, 1)
        Assert.Equal(sv, sve)
        ' An assigned MSF wins over the methods; dense sand ((N1)60cs 30 on) has no CRR.
        Assert.Equal(1.2F, New LiquiterCore.cMSF().MSFCalcolo(6.5, True, 1.2, 1, True, False, False, LiquiterCore.MSFMETODI.MSF_IDRISS1990))
        Assert.Equal(0.0F, LiquiterCore.CMethodFC.CRR75(30))
    End Sub

    <Fact>
    Public Sub Stratigrafia_ImportaProvaPenetrometrica()
        Dim mdi = Programma()
        Dim nome = Path.Combine(Path.GetTempPath(), "liquiter-prova.txt")
        ' The file holds quoted key/value pairs: the test type, the layer count, then five keys
        ' for each layer.
        File.WriteAllLines(nome, {"""FILE"",""DYNAMIC""", """NUMERO DEGLI STRATI"",""2""",
                                  """SPESSORE DELLO STRATO"",""3""", """NSPT"",""8""", """GAMMA"",""18""", """GAMMA SATURO"",""19""", """DESCRIZIONE DELLO STRATO"",""Limo""",
                                  """SPESSORE DELLO STRATO"",""5""", """NSPT"",""15""", """GAMMA"",""19""", """GAMMA SATURO"",""20""", """DESCRIZIONE DELLO STRATO"",""Sabbia"""})
        Dim tipo As String = ""
        ' tipo is passed ByRef and receives the test type from the first line.
        Open_Prova_PenetrometricaE(nome, mdi.FRM_STRATIGRAFIA.gr1, tipo)
        File.Delete(nome)
        ' SalvaDati copies the grid into the layer globals read by the asserts.
        mdi.FRM_STRATIGRAFIA.SalvaDati()
        Assert.Equal("DYNAMIC", tipo)
        Assert.Equal(2, NstratiGenerale)
        Assert.Equal(8.0F, Strato(2).Qf)
        Assert.Equal(15.0F, Strato(2).Numerocolpi)
        Assert.Equal("1", Strato1(2).Validita)
    End Sub

    <Fact>
    Public Sub Progetto_SalvatoERiaperto_RiportaLaStratigrafia()
        Dim mdi = Programma()
        mdi.Comando("DATIGENERALI")
        Dim nome = Path.Combine(Path.GetTempPath(), "liquiter-test.liq")
        SalvaProgetto(nome)
        NuovoProgetto()
        ' The globals are zeroed so the values asserted after opening can only come from the file.
        Profonditafaldagenerale = 0 : Accelerazionemax = 0
        Assert.Equal(0, NstratiGenerale)
        ApriProgetto(nome, False)
        Assert.Equal(1, NstratiGenerale)
        Assert.Equal(10.0F, Strato(1).Numerocolpi)
        Assert.Equal(0.25F, Accelerazionemax)
        Assert.Equal(1.0, CDbl(Profonditafaldagenerale))
        File.Delete(nome)
        ' The layer's texture path, saved empty, reads back empty: the chart draws at once.
        mdi.Comando("SEED")
        mdi.FRM_SEMPL_SEED.PushButtonVerifica.PerformClick()
        mdi.FRM_SEMPL_SEED.PushButtonGrafico.PerformClick()
        Dim testi = CType(Membro(mdi.FRM_SEMPL_SEED, "canvasVD"), Class_VD).ActivedocumentP.ActiveLayOut.Entities.OfType(Of VectorDraw.Professional.vdFigures.vdText)()
        ' There are two " (10.00)" labels, one at the foot of each diagram.
        Assert.Equal(2, testi.Count(Function(t) t.TextString = " (10.00)"))
    End Sub

    <Fact>
    Public Sub Progetto_ApertoDopoUnoConCedimentiPostSismici_NonNeTieneNulla()
        ' x is saved before any settlement work and y after, so opening x after y must clear what
        ' y loaded.
        Dim y = Path.Combine(Path.GetTempPath(), "liquiter-y.liq"), x = Path.Combine(Path.GetTempPath(), "liquiter-x.liq")
        NuovoProgetto()
        Dim mdi = Programma()
        mdi.Comando("SEED")
        mdi.FRM_SEMPL_SEED.PushButtonVerifica.PerformClick()
        SalvaProgetto(x)
        mdi.Comando("CEDIMENTI")
        Dim fg2 = CType(Membro(Pagina(mdi), "Fg2"), C1FlexGrid)
        ' Two rows: the header and the single layer.
        Assert.Equal(2, fg2.Rows.Count)
        Assert.Equal("(1) - Sabbia", fg2(1, 0))
        fg2.SetData(1, 1, 1) : fg2(1, 3) = "80"
        CType(Membro(Pagina(mdi), "PushButtonCalcola"), Button).PerformClick()
        SalvaProgetto(y)
        Dim totale = CedimentiPostSismiciWtot
        Assert.True(totale > 0)
        ApriProgetto(y, False)
        ' Reopening y restores the total shown on the settlement page.
        Assert.Equal(totale, ValR(CType(Membro(Pagina(mdi), "LabelCedTot"), Label).Text))

        ApriProgetto(x, False)
        Dim c = Pagina(mdi)
        ' The void index input and the per-step settlement of x's page come back empty.
        Assert.Null(CType(Membro(c, "Fg2"), C1FlexGrid)(1, 3))
        Assert.Null(CType(Membro(c, "Fg3"), C1FlexGrid)(1, 6))
        SalvaProgetto(x)
        ' Saving x again must find the settlement globals at zero, with only index 0 in the
        ' results array.
        Assert.Equal(0, CedimentiPostSismiciWtot)
        Assert.Equal(0, CedimentoPostSismicoCalcolo.GetUpperBound(0))
        Assert.All(CedimentoPostSismicoStratigrafia, Sub(s) Assert.True(s.TipoTerreno = 0 And s.IndiceVuoti = 0))
        File.Delete(x) : File.Delete(y)
    End Sub

    <Fact>
    Public Sub DatiGenerali_VersioneDiProva_NonSalvaIDati()
        Dim mdi = Programma()
        mdi.Comando("DATIGENERALI")
        ' The 0.4 typed here must not reach Accelerazionemax when the page is left; it stays at
        ' Programma's 0.25.
        mdi.FRM_DATIGENERALI.TextBox_PGA.Text = "0.4"
        mdi.Comando("STRATIGRAFIA")
        Assert.Equal(0.25F, Accelerazionemax)
    End Sub

    <Fact>
    Public Sub DatiGenerali_ProgettoSenzaPga_MostraLAccelerazioneSuRocciaSalvata()
        Dim mdi = Programma()
        ' With no PGA in the project, the page shows the saved bedrock value with two decimals.
        Accelerazionemax = 0 : DatiGenerali_AccelerazioneBedRock = 0.15F
        mdi.Comando("DATIGENERALI")
        Assert.Equal("0.15", mdi.FRM_DATIGENERALI.Combo_AccelerazioneBedRock.Text)
    End Sub

    <Fact>
    Public Sub Lingua_IlNastroMostraITestiDelFileDellaLinguaScelta()
        Dim t = Dormeto.Translation.ClassTranslate.Translate()
        ' The translator reads the language files from the Language folder next to the test
        ' binaries.
        t.Init(ClassPub.PRODUCTID, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Language"), ";", True)
        Dim prima = t.CurrentLanguage
        t.CurrentLanguage = "EN"
        Try
            ' A new form is built after the language switch, so its ribbon tabs are created with
            ' the English texts.
            Using f As New MDIFORM1
                Dim schede = f.Ribbon.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab)().Select(Function(x) x.Text).ToList()
                Assert.Equal({"Project", "Methods", "Post-earthquake"}, schede)
            End Using
        Finally
            ' The earlier language is restored so later tests start as before.
            t.CurrentLanguage = prima
        End Try
    End Sub

    <Fact>
    Public Sub Grafico_SeedIdriss_LaProfonditaCresceVersoIlBasso()
        Dim mdi = Programma()
        mdi.Comando("SEED")
        Dim f = mdi.FRM_SEMPL_SEED
        f.PushButtonVerifica.PerformClick()
        f.PushButtonGrafico.PerformClick()
        ' The drawing's y grows upward: each diagram's 10 m label lies far below its scale at the
        ' top, and the diagrams (N SPT, then safety factor) follow each other left to right.
        Dim testi = CType(Membro(f, "canvasVD"), Class_VD).ActivedocumentP.ActiveLayOut.Entities.OfType(Of VectorDraw.Professional.vdFigures.vdText)().ToList()
        Dim fondi = testi.Where(Function(t) t.TextString = " (10.00)").Select(Function(t) t.InsertionPoint).ToList()
        Dim scala = testi.First(Function(t) t.TextString = "0").InsertionPoint
        Assert.Equal(2, fondi.Count)
        ' A label more than 10 units under the "0" scale text shows depth drawn downward.
        Assert.True(fondi(0).y < scala.y - 10)
        Assert.True(fondi(0).x < fondi(1).x)
        ' The stratigraphic column writes the layer's thickness (10 m) along its strip.
        Assert.Contains("10", testi.OfType(Of VectorDraw.Professional.vdFigures.vdMText)().Where(Function(t) t.Rotation = 90).Select(Function(t) t.TextString))
        ' The only layer's N SPT (10) is a bar from the diagram's zero, though no layer follows it.
        Dim barre = CType(Membro(f, "canvasVD"), Class_VD).ActivedocumentP.ActiveLayOut.Entities.OfType(Of VectorDraw.Professional.vdFigures.vdRect)()
        ' A bar whose left edge is within 0.001 of the scale's zero and whose width is positive.
        Assert.Contains(barre, Function(r) Math.Abs(r.InsertionPoint.x - scala.x) < 0.001 And r.Width > 0)
    End Sub

    ''' <summary>
    ''' A lazy, depth-first walk over every nested control.
    ''' </summary>
    Private Shared Iterator Function Controlli(ByVal c As Control) As IEnumerable(Of Control)
        For Each x As Control In c.Controls
            Yield x
            For Each y In Controlli(x)
                Yield y
            Next
        Next
    End Function

    <Fact>
    Public Sub GrigliaRisultati_EsportataInTestoEStampata()
        Dim mdi = Programma()
        mdi.Comando("SEED")
        Dim f = mdi.FRM_SEMPL_SEED
        f.PushButtonVerifica.PerformClick()
        ' Esporta: the name typed in the save dialog receives the grid as tab-separated text.
        Dim nome = Path.Combine(Path.GetTempPath(), "liquiter-seed.txt")
        Using AlProssimoDialogo(Sub(d)
                                    ' The file-name box is the combo holding the default name from
                                    ' Label1; it is overwritten, and the dialog's accept button
                                    ' saves.
                                    Controlli(d).OfType(Of ComboBox)().First(Function(x) x.Text = f.Label1.Text).Text = nome
                                    CType(d.AcceptButton, Button).PerformClick()
                                End Sub)
            f.Esporta()
        End Using
        Dim righe = File.ReadAllLines(nome)
        File.Delete(nome)
        ' One header line, then one line per result row.
        Assert.Equal(1 + Rtot, righe.Length)
        ' The last line's tenth field matches the grid's safety factor for the last row.
        Assert.Equal(CStr(f.gr3(Rtot, 9)), righe(Rtot).Split(CChar(vbTab))(9))

        ' Stampa: the document of the print dialog (the owner of Mono's dialog window), drawn on
        ' sheets with room for a few rows, runs over some pages and ends with the table.
        Dim pagine As Integer = 0, segni As Boolean
        Using AlProssimoDialogo(Sub(d)
                                    ' Mono keeps the PrintDialog in the dialog window's private
                                    ' owner field, and its Document is what would be printed.
                                    Dim doc = CType(d.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(d), PrintDialog).Document
                                    Dim e As Drawing.Printing.PrintPageEventArgs
                                    Do
                                        Using foglio As New Drawing.Bitmap(850, 400)
                                            Using g = Drawing.Graphics.FromImage(foglio)
                                                g.Clear(Drawing.Color.White)
                                                ' A 750 x 300 margin area on an 850 x 400 sheet fits
                                                ' only a few rows, so the table must run over
                                                ' several pages.
                                                e = New Drawing.Printing.PrintPageEventArgs(g, New Drawing.Rectangle(50, 50, 750, 300), New Drawing.Rectangle(0, 0, 850, 400), New Drawing.Printing.PageSettings())
                                                ' OnPrintPage is invoked directly, so each page is
                                                ' drawn on the bitmap with no printer.
                                                GetType(Drawing.Printing.PrintDocument).GetMethod("OnPrintPage", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(doc, {e})
                                            End Using
                                            ' The table's left border on the first sheet.
                                            If pagine = 0 Then segni = foglio.GetPixel(50, 60).ToArgb() = Drawing.Color.Black.ToArgb()
                                        End Using
                                        ' The 50-page cap ends the loop even if HasMorePages never
                                        ' turns false.
                                        pagine += 1
                                    Loop While e.HasMorePages And pagine < 50
                                End Sub)
            f.Stampa()
        End Using
        Assert.True(segni)
        ' The table must need more than one page but no more than ten.
        Assert.InRange(pagine, 2, 10)
    End Sub

    <Fact>
    Public Sub ServizioSismico_IlClienteTrovaLEndpointNelConfigDelProgramma()
        ' The test's .config is the program's App.config (the project's AppConfig), so the client,
        ' made as the general data page makes it, finds the endpoint the program ships; it is then
        ' pointed at the stand-in on a free port.
        Dim x As New com.dormeto.www.ServiceSoapClient
        ' The endpoint read from the program's config uses port 8015.
        Assert.Equal("http://127.0.0.1:8015/Service.asmx", x.Endpoint.Address.Uri.ToString())
        Dim sonda As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        sonda.Start()
        Dim porta = CType(sonda.LocalEndpoint, Net.IPEndPoint).Port
        sonda.Stop()
        Dim servizio = SeismicService.Server.Start(porta)
        Try
            ' UriBuilder changes only the port, keeping the host and the service path.
            x.Endpoint.Address = New ServiceModel.EndpointAddress(New UriBuilder(x.Endpoint.Address.Uri) With {.Port = porta}.Uri)
            Dim latitude As Single = 42.190367, longitude As Single = 12.773768, lat, lon As Single
            ' The WGS84 coordinates are converted to ED50 into lat and lon, which are passed
            ' ByRef.
            x.CovertiCoordinate(latitude, longitude, "WGS84", "ED50", lat, lon)
            Dim r = x.CalcolaParametriSismiciExtendedD(lat, lon, "ED50", 1 + 1, 50, 0, lat, lon, latitude, longitude)
            ' Only plausible ranges are checked, so the test does not depend on the exact values
            ' the server returns.
            Assert.InRange(r.SLV.Ag, 0.01, 1)
            Assert.InRange(r.SLV.F0, 1.5, 4)
        Finally
            servizio.Stop()
        End Try
    End Sub
End Class
