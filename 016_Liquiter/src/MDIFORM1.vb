Imports C1.Win.C1Ribbon
''' <summary>
''' Main window: the ribbon with the program's commands, the page area where the data, method
''' and output forms are shown one at a time, and the status-bar command box TXTINFO.
''' </summary>
Public Class MDIFORM1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Ribbon As New C1Ribbon
    Friend WithEvents TXTINFO As New TextBox
    ''' <summary>
    ''' Hosts every page; each page fills it and only the one held in Attiva is visible.
    ''' </summary>
    Friend Pagina As New Panel
    ''' <summary>
    ''' Holds the page last shown by Mostra. It is Nothing before the first Mostra and while
    ''' RinnovaPagine rebuilds the pages.
    ''' </summary>
    Private Attiva As Control
    ''' <summary>
    ''' Page cache keyed by the type's short Name, so each page type has one instance until
    ''' RinnovaPagine disposes the pages and clears the cache.
    ''' </summary>
    Private ReadOnly Pagine As New Dictionary(Of String, Control)

    ''' <summary>
    ''' Each page property goes through Pagina_, so the first read creates the page hidden inside
    ''' Pagina and later reads return that same instance.
    ''' </summary>
    Friend ReadOnly Property FRM_DATIGENERALI As FRM_DATIGENERALI
        Get
            Return Pagina_(Of FRM_DATIGENERALI)()
        End Get
    End Property
    Friend ReadOnly Property FRM_STRATIGRAFIA As FRM_STRATIGRAFIA
        Get
            Return Pagina_(Of FRM_STRATIGRAFIA)()
        End Get
    End Property
    Friend ReadOnly Property FRM_SEMPL_SEED As FRM_SEMPL_SEED
        Get
            Return Pagina_(Of FRM_SEMPL_SEED)()
        End Get
    End Property
    Friend ReadOnly Property FRM_SEMPL_BOULANGER_N160 As FRM_SEMPL_BOULANGER_N160
        Get
            Return Pagina_(Of FRM_SEMPL_BOULANGER_N160)()
        End Get
    End Property
    Friend ReadOnly Property FRM_SEMPL_IWASAKI As FRM_SEMPL_IWASAKI
        Get
            Return Pagina_(Of FRM_SEMPL_IWASAKI)()
        End Get
    End Property
    Friend ReadOnly Property FRM_SEMPL_TOKI As FRM_SEMPL_TOKI
        Get
            Return Pagina_(Of FRM_SEMPL_TOKI)()
        End Get
    End Property
    Friend ReadOnly Property FRM_SEMPL_FINN As FRM_SEMPL_FINN
        Get
            Return Pagina_(Of FRM_SEMPL_FINN)()
        End Get
    End Property
    Friend ReadOnly Property FRM_SEMPL_CORTE As FRM_SEMPL_CORTE
        Get
            Return Pagina_(Of FRM_SEMPL_CORTE)()
        End Get
    End Property
    Friend ReadOnly Property FRM_SEMPL_NTC2008 As FRM_SEMPL_NTC2008
        Get
            Return Pagina_(Of FRM_SEMPL_NTC2008)()
        End Get
    End Property
    Friend ReadOnly Property FRM_SEMPL_EC8SPT As FRM_SEMPL_EC8SPT
        Get
            Return Pagina_(Of FRM_SEMPL_EC8SPT)()
        End Get
    End Property
    Friend ReadOnly Property FRM_SEMPL_EC8CPT As FRM_SEMPL_EC8CPT
        Get
            Return Pagina_(Of FRM_SEMPL_EC8CPT)()
        End Get
    End Property
    Friend ReadOnly Property FRM_SEMPL_EC8VS As FRM_Sempl_EC8VS
        Get
            Return Pagina_(Of FRM_Sempl_EC8VS)()
        End Get
    End Property
    Friend ReadOnly Property FRM_SEMPL_ANDRUSS As FRM_SEMPL_ANDRUSS
        Get
            Return Pagina_(Of FRM_SEMPL_ANDRUSS)()
        End Get
    End Property
    Friend ReadOnly Property FRM_SEMPL_ROBERTSON As FRM_SEMPL_ROBERTSON
        Get
            Return Pagina_(Of FRM_SEMPL_ROBERTSON)()
        End Get
    End Property

    ''' <summary>The one instance of page type T, made on first use.</summary>
    Public Function Pagina_(Of T As {Control, New})() As T
        Dim c As Control = Nothing
        ' A new page starts docked to fill and hidden, so creating it, as NuovoProgetto does, does
        ' not change what is on screen.
        If Not Pagine.TryGetValue(GetType(T).Name, c) Then
            c = New T
            c.Dock = DockStyle.Fill
            c.Visible = False
            Pagina.Controls.Add(c)
            Pagine(GetType(T).Name) = c
        End If
        Return CType(c, T)
    End Function

    ''' <summary>Shows page p: the page left saves its data, p loads them.</summary>
    Public Sub Mostra(ByVal p As Control)
        ' The page being left saves its data before it is hidden. Showing the page that is already
        ' active skips the save and only reloads it.
        If Attiva IsNot Nothing AndAlso Attiva IsNot p Then
            Esegui(Attiva, "SalvaDati")
            Attiva.Visible = False
        End If
        Attiva = p
        p.Visible = True
        p.BringToFront()
        DimensionaStrati()
        ' The layer grid takes one row a layer before LoadDati fills it, and the layer names after.
        Esegui(p, "SincronizzaFlexStrati")
        Esegui(p, "LoadDati")
        Esegui(p, "SincronizzaFlexStrati")
    End Sub

    ''' <summary>Starts every page afresh for another project; the page shown is shown again, new.</summary>
    Public Sub RinnovaPagine()
        ' The type is read before the pages are disposed. Attiva is cleared so the Mostra below
        ' does not run SalvaDati on a disposed page, which means the page left is not saved.
        Dim tipo = Attiva?.GetType()
        Attiva = Nothing
        For Each c In Pagine.Values
            c.Dispose()
        Next
        Pagine.Clear()
        ' Pagina_ is generic, so reflection builds Pagina_(Of tipo) to make a fresh page of the
        ' same type; Mostra then loads it from the current data.
        If tipo IsNot Nothing Then Mostra(CType(GetType(MDIFORM1).GetMethod("Pagina_").MakeGenericMethod(tipo).Invoke(Me, Nothing), Control))
    End Sub

    Public Sub SalvaPaginaAttiva()
        If Attiva IsNot Nothing Then Esegui(Attiva, "SalvaDati")
    End Sub

    Public Sub CaricaPaginaAttiva()
        If Attiva IsNot Nothing Then Esegui(Attiva, "LoadDati")
    End Sub

    Public Shared Sub Esegui(ByVal o As Object, ByVal metodo As String)
        ' Only a public method with no parameters is found, and a page without one is skipped
        ' silently. Pages therefore take part in SalvaDati, LoadDati, Nuovo, Stampa and the other
        ' calls just by declaring them. An exception raised inside arrives wrapped in a
        ' TargetInvocationException.
        Dim m = o.GetType().GetMethod(metodo, Type.EmptyTypes)
        If m IsNot Nothing Then m.Invoke(o, Nothing)
    End Sub

    Public Sub New()
        Text = Application.ProductName
        Size = New Size(1200, 800)
        Pagina.Dock = DockStyle.Fill
        TXTINFO.Dock = DockStyle.Bottom
        ' Pagina (Fill) is added before the bars. Later-added controls dock first, so the ribbon
        ' and the status box claim their edges and the page area gets only the space left between
        ' them.
        Controls.Add(Pagina)
        Controls.Add(TXTINFO)
        Controls.Add(Ribbon)
        Ribbon.Dock = DockStyle.Top
        Dim home = Scheda(Lr(9010, "Progetto"))
        Gruppo(home, Lr(9011, "File"), "NUOVO|" & Lr(9012, "Nuovo"), "APRI|" & Lr(9013, "Apri"), "SALVA|" & Lr(9014, "Salva"))
        Gruppo(home, Lr(9015, "Dati"), "DATIGENERALI|" & Lr(9016, "Dati generali"), "STRATIGRAFIA|" & Lr(9017, "Stratigrafia"),
               "GRANULOMETRIA|" & Lr(9018, "Granulometria"), "OPZIONIANALISI|" & Lr(9019, "Opzioni analisi"), "OPZIONI|" & Lr(9020, "Opzioni grafici"),
               "ANAGRAFICA|" & Lr(9021, "Dati studio"))
        Gruppo(home, Lr(9030, "Uscita"), "Stampa|" & Lr(9031, "Stampa"), "Esporta|" & Lr(9032, "Esporta"), "Copia|" & Lr(9033, "Copia"))
        Dim metodi = Scheda(Lr(9024, "Metodi"))
        Gruppo(metodi, "NSPT", "SEED|Seed-Idriss", "BOULANGER|Idriss-Boulanger", "IWASAKI|Iwasaki", "TOKI|Tokimatsu-Yoshimi",
               "FINN|Finn", "CORTE|Cortè", "NTC2008|NTC2008", "EC8SPT|EC8 SPT")
        Gruppo(metodi, "CPT - Vs", "EC8CPT|EC8 CPT", "ROBERTSON|Robertson-Wride", "EC8VS|EC8 Vs", "ANDRUS|Andrus-Stokoe")
        Dim post = Scheda(Lr(9025, "Post sisma"))
        Gruppo(post, Lr(9025, "Post sisma"), "CEDIMENTI|" & Lr(492, "Cedimenti post sismici"), "LATERAL|Lateral spreading",
               "INTERVENTI|" & Lr(9026, "Interventi"), "SISMICA|" & Lr(9027, "Sismica"))
        Gruppo(post, Lr(9027, "Sismica"), "PARAMETRISISMICI|" & Lr(9028, "Parametri sismici"), "ZONESISMOGENETICHE|" & Lr(9029, "Zone sismogenetiche"))
        Gruppo(post, "?", "LINGUA|" & Lr(9022, "Lingua"), "HELP|Help", "AGGIORNA|" & Lr(9023, "Aggiornamenti"))
        ' Choosing a recent file in the application menu opens it through ApriProgetto.
        RecentDocument.InitializeRecentDocumentList(Ribbon.ApplicationMenu.RightPaneItems, AddressOf ApriProgetto)
    End Sub

    Private Function Scheda(ByVal testo As String) As RibbonTab
        Dim t As New RibbonTab With {.Text = testo}
        Ribbon.Tabs.Add(t)
        Return t
    End Function

    Private Sub Gruppo(ByVal t As RibbonTab, ByVal testo As String, ParamArray comandi() As String)
        Dim g As New RibbonGroup With {.Text = testo}
        For Each c In comandi
            ' Each command string must contain a '|'. The text before it becomes the Tag that
            ' Comando matches; the text after it becomes the button caption.
            Dim b As New RibbonButton(c.Split("|"c)(1)) With {.Tag = c.Split("|"c)(0)}
            AddHandler b.Click, AddressOf Comando_Click
            g.Items.Add(b)
        Next
        t.Groups.Add(g)
    End Sub

    Private Sub Comando_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Every ribbon button shares this handler, and the command name travels in the button's
        ' Tag.
        Comando(CStr(CType(sender, RibbonItem).Tag))
    End Sub

    ''' <summary>Runs a ribbon command by its name.</summary>
    Public Sub Comando(ByVal nome As String)
        ' A name with no matching case does nothing.
        Select Case nome
            Case "NUOVO" : NuovoProgetto()
            Case "APRI"
                Using d As New OpenFileDialog With {.Filter = "Liquiter (*.liq)|*.liq"}
                    ' ApriProgetto reads every data field from the file and then rebuilds the
                    ' pages, so the page shown reloads the opened data.
                    If d.ShowDialog(Me) = DialogResult.OK Then ApriProgetto(d.FileName, False)
                End Using
            Case "SALVA"
                ' The dialog proposes the current project name, which is empty for a project that
                ' was never saved or opened.
                Using d As New SaveFileDialog With {.Filter = "Liquiter (*.liq)|*.liq", .FileName = NomeProgetto}
                    If d.ShowDialog(Me) = DialogResult.OK Then SalvaProgetto(d.FileName)
                End Using
            Case "DATIGENERALI" : Mostra(FRM_DATIGENERALI)
            Case "STRATIGRAFIA" : Mostra(FRM_STRATIGRAFIA)
            ' Pages without their own property come straight from the cache, so each call returns
            ' the same instance.
            Case "GRANULOMETRIA" : Mostra(Pagina_(Of FRM_GRANULOMETRICA)())
            Case "OPZIONIANALISI" : Mostra(Pagina_(Of FRM_OPZIONI_ANALISI)())
            Case "OPZIONI" : Mostra(Pagina_(Of FRM_OPZIONI)())
            Case "PARAMETRISISMICI" : Mostra(Pagina_(Of FRM_SISMAPARAMETRI)())
            Case "ZONESISMOGENETICHE" : Mostra(Pagina_(Of FRM_SISMAZONESISMOGENETICHE)())
            Case "ANAGRAFICA"
                ' This form is a modal dialog disposed on closing and is kept outside the page
                ' cache, so Mostra never saves or loads it.
                Using f As New FRM_ANAGRAFICA
                    f.ShowDialog(Me)
                End Using
            Case "LINGUA" : Dormeto.Translation.ClassTranslate.Translate().showFormSelectLanguage()
            Case "HELP" : ClassPub.ShowHelp(Me)
            Case "AGGIORNA"
                Dim check As New ClassCheckVersion(ClassRegistrazione.LicenzaGPA_WP, Application.ProductVersion)
                ' The handler runs when the background check completes and hands the checker to
                ' the update routine without testing the result.
                AddHandler check.Complete, Sub(s, ev) ClassPub.EseguiAggiornamentoGPA_WP(check)
                check.CheckAsyncUpdates()
            Case "Stampa", "Esporta", "Copia"
                ' The page shown prints, exports or copies what it shows (report, chart or grid).
                If Attiva IsNot Nothing Then Esegui(Attiva, nome)
            Case "SEED" : Mostra(FRM_SEMPL_SEED)
            Case "BOULANGER" : Mostra(FRM_SEMPL_BOULANGER_N160)
            Case "IWASAKI" : Mostra(FRM_SEMPL_IWASAKI)
            Case "TOKI" : Mostra(FRM_SEMPL_TOKI)
            Case "FINN" : Mostra(FRM_SEMPL_FINN)
            Case "CORTE" : Mostra(FRM_SEMPL_CORTE)
            Case "NTC2008" : Mostra(FRM_SEMPL_NTC2008)
            Case "EC8SPT" : Mostra(FRM_SEMPL_EC8SPT)
            Case "EC8CPT" : Mostra(FRM_SEMPL_EC8CPT)
            Case "ROBERTSON" : Mostra(FRM_SEMPL_ROBERTSON)
            Case "EC8VS" : Mostra(FRM_SEMPL_EC8VS)
            Case "ANDRUS" : Mostra(FRM_SEMPL_ANDRUSS)
            Case "CEDIMENTI" : Mostra(Pagina_(Of FRM_CEDIMENTIPOSTSISMICI)())
            Case "LATERAL" : Mostra(Pagina_(Of FRM_LATERALSPREADING)())
            Case "INTERVENTI" : Mostra(Pagina_(Of FRM_INTERVENTI)())
            Case "SISMICA"
                ' The method page shown hands its results to the check form; otherwise it opens empty.
                If Attiva IsNot Nothing AndAlso Attiva.GetType().GetMethod("SISMICA_CARICADATI") IsNot Nothing Then
                    Esegui(Attiva, "SISMICA_CARICADATI")
                Else
                    ' Shows the default instance of the check form modally, with no results handed
                    ' over.
                    My.Forms.FRM_SISMICA.ShowDialog(Me)
                End If
        End Select
    End Sub

    Private Sub TXTINFO_KeyDown(sender As Object, e As KeyEventArgs) Handles TXTINFO.KeyDown
        If e.KeyCode = Keys.Enter Then
            BarraStato_TxtInfo_KeyPress(TXTINFO.Text)
            ' Enter passes the typed command to BarraStato_TxtInfo_KeyPress; suppressing the key
            ' keeps it out of the text box.
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub MDIFORM1_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The first NuovoProgetto call stores the field values as they are at start-up, and every
        ' later new project returns to them. It therefore runs here, before any page or opened
        ' file changes the data.
        ShortCodeInit()
        NuovoProgetto()
    End Sub

    Private Sub MDIFORM1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The recent-file list is written and the end of use is registered whenever the main
        ' window closes.
        RecentDocument.WriteRecentFile()
        ClassPub.RegisterUseEnd()
    End Sub
End Class
