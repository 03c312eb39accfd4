''' <summary>
''' Holds the command and menu ID constants, a set of display-string fields, and three routines that
''' use them. Resource_LoadRecurrent fills the string fields from Lr calls, and Resource_Bind swaps
''' placeholder names such as "BASSO_RES" for those loaded values. Resource_LoadRecurrent must
''' therefore run first, because an unassigned String field is Nothing and Bind would copy Nothing
''' into the caller's variable. CreateContextMenu builds a ContextMenuStrip for one Tipomenu kind
''' and sends every item's click to a single caller-supplied handler. Each item's Tag holds the ID
''' constant that identifies the chosen command.
''' </summary>
Module mODULE_Resources

    ''' <summary>
    ''' Picks which set of items CreateContextMenu builds: Assegnatutti and Vdraw each return their
    ''' own fixed list, while Griglia and TextControl share cut/copy/paste and TextControl adds
    ''' formatting and print items.
    ''' </summary>
    Public Enum Tipomenu
        Assegnatutti
        Griglia
        TextControl
        Vdraw
    End Enum
    ''' <summary>
    ''' Four clipboard operation codes numbered 1 to 4, kept apart from the much larger menu IDs
    ''' below.
    ''' </summary>
    Public Const CLIP_CUT As Short = 1
    Public Const CLIP_COPY As Short = 2
    Public Const CLIP_PASTE As Short = 3
    Public Const CLIP_CLEAR As Short = 4

    ''' <summary>
    ''' Display strings start as Nothing and hold text only after Resource_LoadRecurrent assigns
    ''' them. Any code that reads them earlier, including Resource_Bind, gets Nothing.
    ''' </summary>
    Public TERRENO_NON_SUSCETTIBILE_DI_LIQUEFAZIONE_RES As String
    Public TERRENO_SUSCETTIBILE_DI_LIQUEFAZIONE_RES As String
    Public COLONNASTRATIGRAFICA_RES As String
    Public NSPT_RES As String
    Public QC_RES As String
    Public VS_RES As String
    Public FATTORESICUREZZA_RES As String
    Public FS_RES As String
    Public MOLTOBASSO_RES As String
    Public BASSO_RES As String
    Public MOLTOALTO_RES As String
    Public ALTO_RES As String
    Public RISCHIO_RES As String
    Public MODERATO_RES As String
    Public NONASSEGNATO_RES As String
    Public NONCONSENTITOVERSIONEBASIC As String
    Public SUSCETTIBILITALIQUEFAZIONE_RES As String
    Public SFORZOTAGLINORMALIZZATO_RES As String
    Public COEFFICIENTERIDUTTIVO_RES As String
    Public CORREZIONEPRESSIONELITOSTATICA_RES As String
    Public PRESSIONELITOSTATICATOTALE_RES As String
    Public VERIFICA_RES As String
    Public PROFONDITA_RES As String
    Public PRESSIONEVERTICALEEFFETTIVA_RES As String
    Public NUMEROCOLPICORRETTO_RES As String
    Public RESISTENZALIQUEFAZIONE_RES As String
    Public COEFFICIENTESICUREZZA_RES As String
    Public INDICELIQUEFAZIONE_RES As String
    ''' <summary>
    ''' Menu IDs double as the first argument to Lr for item captions, so one number names both the
    ''' command and its label text. Values are not unique across the module: for example
    ''' ID_ASSEGNA_TUTTI and ID_CALCOLO_VERIFICA are both 163. A handler that switches on Tag cannot
    ''' tell such items apart.
    ''' </summary>
    Public Const ID_ASSEGNA_TUTTI As Short = 163
    Public Const ID_FILE As Short = 100
    Public Const ID_FILE_NEW As Short = 101
    Public Const ID_FILE_OPEN As Short = 102
    Public Const ID_FILE_SAVE As Short = 103
    Public Const ID_FILE_SAVEAS As Short = 104
    Public Const ID_FILE_EXIT As Short = 107
    Public Const ID_FILE_OPEN_MAINFOLDER As Short = 465
    Public Const ID_MODIFICA As Short = 120
    Public Const ID_EDIT_COPY As Short = 121
    Public Const ID_EDIT_PASTE As Short = 122
    Public Const ID_EDIT_CUT As Short = 123
    Public Const ID_EDIT_DELETE As Short = 139
    Public Const ID_EDIT_SALVA_ELABORATO As Short = 109
    Public Const ID_EDIT_UNDO As Short = 138
    Public Const ID_EDIT_GRAPHIEXPORT As Short = 517

    Public Const ID_DATI As Short = 134
    Public Const ID_DATI_GENERALI As Short = 135
    Public Const ID_OPZIONIANALISI As Short = 136
    Public Const ID_DATI_ANAGRAFICASTUDIO As Short = 141
    Public Const ID_LOCALIZZAZIONE As Short = 518

    ''' <summary>
    ''' These four values repeat ones used above. ID_FORMATO equals ID_EDIT_PASTE (122) and
    ''' ID_FORMATO_GESTIONETESTI equals ID_EDIT_CUT (123), so a Tag of 122 or 123 matches both
    ''' names.
    ''' </summary>
    Public Const ID_FORMATO As Short = 122
    Public Const ID_FORMATO_GESTIONETESTI As Short = 123
    Public Const ID_CARATTERE As Short = 124
    Public Const ID_COMBOFONT_SIZE As Short = 125

    Public Const ID_OPZIONIGRAFICI As Short = 428

    ''' <summary>
    ''' Five consecutive IDs, 95 to 99, one for each slot in the recent-files list.
    ''' </summary>
    Public Const ID_FILE_RECENTI1 As Short = 95
    Public Const ID_FILE_RECENTI2 As Short = 96
    Public Const ID_FILE_RECENTI3 As Short = 97
    Public Const ID_FILE_RECENTI4 As Short = 98
    Public Const ID_FILE_RECENTI5 As Short = 99

    Public Const ID_FILE_STAMPA As Short = 108
    Public Const ID_VIEW_TOOLBAR_STANDARD As Short = 1090
    Public Const ID_VIEW_TOOLBAR_THEMES As Short = 1150
    Public Const ID_VIEW_STATUSBAR As Short = 1100
    Public Const ID_VIEW_OPTIONS As Short = 1110


    Public Const ID_TASKPANEL_ANIMATION As Short = 1340

    Public Const ID_HELP_ABOUT As Short = 419
    Public Const ID_HELP_HELP As Short = 420
    Public Const ID_HELP_DORMETOONLINE As Short = 421
    Public Const ID_HELP_REGISTRAZIONE As Short = 422
    Public Const ID_HELP_FAQ As Short = 423
    Public Const ID_HELP_CERCA_AGGIORNAMENTI As Short = 424
    Public Const ID_HELP_INDICE As Short = 425
    Public Const ID_HELP_CONTATTACI As Short = 426

    Public Const ID_OPTIONS As Short = 427
    Public Const ID_OPZIONI_GRAFICI_REPORT As Short = 470

    Public Const ID_HELP_LANGUAGE As Short = 444

    Public Const ID_FILE_RECENT As Short = 105
    Public Const ID_PREFERENZE_OPZIONI As Short = 1140
    Public Const ID_PREFERENZE_VISUALIZZATASKPANEL As Short = 1150

    Public Const ID_CHIUDI As Short = 110
    Public Const ID_ULTIMAPOSIZIONE As Short = 117
    Public Const ID_MOSTRASCONDITASKPANEL As Short = 25
    Public Const ID_STRATIGRAFIA As Short = 137
    Public Const ID_STRATIGRAFIA_IMPORTA As Short = 140
    Public Const ID_VISUALIZZA As Short = 111
    Public Const ID_VISUALIZZA_ZOOMP As Short = 112

    Public Const ID_VISUALIZZA_ZOOMM As Short = 113

    Public Const ID_VISUALIZZA_ZOOMT As Short = 114

    Public Const ID_VISUALIZZA_SPOSTA As Short = 115

    Public Const ID_VISUALIZZA_ZOOLARG As Short = 116

    Public Const ID_VISUALIZZA_ZOOMW As Short = 514


    Public Const ID_VIEW_SEARCH As Short = 3000


    Public Const ID_THEME_OFFICE2000 As Short = 1400
    Public Const ID_THEME_OFFICE2003 As Short = 1410
    Public Const ID_THEME_NATIVE As Short = 1420

    Public Const ID_THEME_OFFICE2000_PLAIN As Short = 1430
    Public Const ID_THEME_OFFICEXP_PLAIN As Short = 1440
    Public Const ID_THEME_OFFICE2003_PLAIN As Short = 1450
    Public Const ID_THEME_NATIVE_PLAIN As Short = 1460

    ''' <summary>
    ''' These editor IDs carry the same numbers as ID_EDIT_CUT, ID_EDIT_COPY and ID_EDIT_PASTE (123,
    ''' 121, 122), so editor and general edit commands arrive with the same Tag.
    ''' </summary>
    Public Const ID_EDITOR_MODIFICA_TAGLIA As Short = 123
    Public Const ID_EDITOR_MODIFICA_COPIA As Short = 121
    Public Const ID_EDITOR_MODIFICA_INCOLLA As Short = 122
    Public Const ID_FONT_FACE As Short = 132
    Public Const ID_COMBOSIZE As Short = 133

    Public Const ID_EDITOR_FORMATO_GRASSETTO As Short = 129
    Public Const ID_EDITOR_FORMATO_CORSIVO As Short = 124
    Public Const ID_EDITOR_FORMATO_ALLINEASINISTRA As Short = 125
    Public Const ID_EDITOR_FORMATO_CENTRATO As Short = 127
    Public Const ID_EDITOR_FORMATO_ALLINEADESTRA As Short = 126
    Public Const ID_EDITOR_ELENCHIPUNTATI As Short = 128

    ''' <summary>
    ''' Calculation method IDs run from 151 to 167.
    ''' ID_CALCOLO_METODI_SEMPLIFICATI_ROBERTSON_WRIDE_MOD and ID_CALCOLO_REPORT share 165.
    ''' </summary>
    Public Const ID_CALCOLO As Short = 150
    Public Const ID_CALCOLO_METODI_SEMPLIFICATI As Short = 151
    Public Const ID_CALCOLO_METODI_SEMPLIFICATI_SEED_IDRISS As Short = 152
    Public Const ID_CALCOLO_METODI_SEMPLIFICATI_Iwasaki_alii As Short = 153
    Public Const ID_CALCOLO_METODI_SEMPLIFICATI_Tokimatsu_Yoshimi As Short = 154
    Public Const ID_CALCOLO_METODI_SEMPLIFICATI_Finn As Short = 155
    Public Const ID_CALCOLO_METODI_SEMPLIFICATI_CortE As Short = 156
    Public Const ID_CALCOLO_METODI_SEMPLIFICATI_ROBERTSON_WRIDE As Short = 157
    Public Const ID_CALCOLO_METODI_SEMPLIFICATI_Andrus_Stokoe As Short = 158
    Public Const ID_CALCOLO_METODI_SEMPLIFICATI_EC8SPT As Short = 159
    Public Const ID_CALCOLO_METODI_SEMPLIFICATI_EC8CPT As Short = 160
    Public Const ID_CALCOLO_METODI_SEMPLIFICATI_EC8VS As Short = 161
    Public Const ID_CALCOLO_METODI_SEMPLIFICATI_NTC2008 As Short = 162
    Public Const ID_CALCOLO_METODI_SEMPLIFICATI_ROBERTSON_WRIDE_MOD As Short = 165
    Public Const ID_CALCOLO_METODI_SEMPLIFICATI_IDRISSBOULANGER As Short = 166
    Public Const ID_CALCOLO_CURVA_GRANULOMETRICA As Short = 149
    Public Const ID_CALCOLO_INTERVENTI As Short = 429
    Public Const ID_CALCOLO_LATERALSPREADING As Short = 434
    Public Const ID_CALCOLO_CEDIMENTOPOSTSISMICO As Short = 492
    Public Const ID_CALCOLO_METODI_SEMPLIFICATI_BOULANGER_IDRISS As Short = 167

    Public Const ID_CALCOLO_SISMICA As Short = 512
    Public Const ID_CALCOLO_VERIFICA As Short = 163
    Public Const ID_CALCOLO_GRAFICO As Short = 164
    Public Const ID_CALCOLO_REPORT As Short = 165

    ''' <summary>
    ''' Many task-panel IDs reuse the calculation values, for example ID_TASKITEM_SEMPLIFICATI_SEED
    ''' and ID_CALCOLO_METODI_SEMPLIFICATI_SEED_IDRISS are both 152. ID_TASKITEM_EMPIRICI_CINESE and
    ''' ID_TASKITEM_PUBLISH are both 5.
    ''' </summary>
    Public Const ID_TASKITEM_DATIGENERALI As Short = 135
    Public Const ID_TASKITEM_TEMPLATE_COMMENTO As Short = 100
    Public Const ID_TASKITEM_EMPIRICI_CINESE As Short = 5
    Public Const ID_TASKITEM_EMPIRICI_FRANCESE As Short = 200
    Public Const ID_TASKITEM_EMPIRICI_YOUD As Short = 201
    Public Const ID_TASKITEM_EMPIRICI_DISTANZAEPICENTRALE As Short = 203
    Public Const ID_TASKITEM_SEMPLIFICATI_SEED As Short = 152
    Public Const ID_TASKITEM_SEMPLIFICATI_IWASAKI As Short = 153
    Public Const ID_TASKITEM_SEMPLIFICATI_TOKIMATSU As Short = 154
    Public Const ID_TASKITEM_EMPIRICI_FINN As Short = 155
    Public Const ID_TASKITEM_SEMPLIFICATI_BOULANGER As Short = 167
    Public Const ID_TASKITEM_SEMPLIFICATI_CORTE As Short = 156
    Public Const ID_TASKITEM_SEMPLIFICATI_ROBERTSON As Short = 157
    Public Const ID_TASKITEM_SEMPLIFICATI_ANDRUS As Short = 158
    Public Const ID_TASKITEM_SEMPLIFICATI_EC8SPT As Short = 159
    Public Const ID_TASKITEM_SEMPLIFICATI_EC8CPT As Short = 160
    Public Const ID_TASKITEM_SEMPLIFICATI_EC8VS As Short = 161
    Public Const ID_TASKITEM_SEMPLIFICATI_NTC As Short = 162
    Public Const ID_TASKITEM_GRANULOMETRIA As Short = 149
    Public Const ID_TASKITEM_STABILIZZAZIONE_DRENI As Short = 429
    Public Const ID_TASKITEM_STABILIZZAZIONE_HEAVY As Short = 401
    Public Const ID_TASKITEM_ZONESISMOGENETICHE As Short = 402
    Public Const ID_TASKITEM_PARAMETRISISMICI As Short = 403
    Public Const ID_TASKITEM_ADDORREMOVE As Short = 2
    Public Const ID_TASKITEM_SEARCH As Short = 3
    Public Const ID_TASKITEM_NEWFOLDER As Short = 4
    Public Const ID_TASKITEM_PUBLISH As Short = 5
    Public Const ID_TASKITEM_SHARE As Short = 6
    Public Const ID_TASKITEM_MYCOMPUTER As Short = 7
    Public Const ID_TASKITEM_MYDOCUMENTS As Short = 8
    Public Const ID_TASKITEM_SHAREDDOCUMENTS As Short = 9
    Public Const ID_TASKITEM_MYNETWORKPLACES As Short = 10


    ''' <summary>
    ''' Rewrites both arguments in place through ByRef. Each argument that exactly matches one of
    ''' the listed field names is replaced by that field's current text. Any other value comes back
    ''' unchanged, including an empty string and "MODERATO_RES", which has no case here. For
    ''' example, RISCHIO = "ALTO_RES" becomes whatever Lr(367, "Alto") returned when the strings
    ''' were loaded.
    ''' </summary>
    Public Sub Resource_Bind(ByRef Suscett As String, ByRef RISCHIO As String)

        ' Only the two susceptibility names are recognised. A Suscett that has already been
        ' translated matches neither case and is left as it is, so calling this twice is harmless.
        Select Case Suscett
            Case "TERRENO_NON_SUSCETTIBILE_DI_LIQUEFAZIONE_RES"
                Suscett = TERRENO_NON_SUSCETTIBILE_DI_LIQUEFAZIONE_RES
            Case "TERRENO_SUSCETTIBILE_DI_LIQUEFAZIONE_RES"
                Suscett = TERRENO_SUSCETTIBILE_DI_LIQUEFAZIONE_RES
        End Select
        ' Len returns 0 for both Nothing and "", so an unset risk value skips the lookup and stays
        ' exactly as passed.
        If Len(RISCHIO) > 0 Then
            Select Case RISCHIO
                Case "MOLTOBASSO_RES"
                    RISCHIO = MOLTOBASSO_RES
                Case "BASSO_RES"
                    RISCHIO = BASSO_RES
                Case "ALTO_RES"
                    RISCHIO = ALTO_RES
                Case "MOLTOALTO_RES"
                    RISCHIO = MOLTOALTO_RES
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Assigns every display-string field by calling Lr with a numeric ID and an Italian default
    ''' text. Running it again overwrites all fields, so it can be repeated to refresh them.
    ''' </summary>
    Public Sub Resource_LoadRecurrent()
        TERRENO_SUSCETTIBILE_DI_LIQUEFAZIONE_RES = Lr(340, "Terreno suscettibile di liquefazione")
        TERRENO_NON_SUSCETTIBILE_DI_LIQUEFAZIONE_RES = Lr(339, "Terreno non suscettibile di liquefazione")
        COLONNASTRATIGRAFICA_RES = Lr(351, "Colonna stratigrafica")
        MOLTOBASSO_RES = Lr(364, "Molto basso")

        BASSO_RES = Lr(365, "Basso")
        MOLTOALTO_RES = Lr(366, "Molto alto")

        ALTO_RES = Lr(367, "Alto")
        NSPT_RES = Lr(352, "Nspt")
        QC_RES = Lr(353, "Qc")
        VS_RES = Lr(354, "Vs")
        FS_RES = Lr(356, "Fs")
        ' Joins two Lr results with a space. This field and FS_RES both use ID 356, so they share
        ' that text.
        FATTORESICUREZZA_RES = Lr(355, "Fattore di sicurezza ") & " " & Lr(356, "Fs")
        RISCHIO_RES = Lr(363, "Rischio")
        MODERATO_RES = Lr(371, "Moderato")

        ' The only field set to a fixed literal; it does not go through Lr.
        VERIFICA_RES = "Nr."
        ' Column-header strings put the label on one line and the unit on a second line through
        ' vbCrLf. For example, this one gives the depth label, a line break, then "(m)".
        PROFONDITA_RES = Lr(324, "Profondità dal p.c.") & vbCrLf & "(m)"
        PRESSIONELITOSTATICATOTALE_RES = Lr(325, "Pressione litostatica totale") & vbCrLf & "(KPa)"
        PRESSIONEVERTICALEEFFETTIVA_RES = Lr(326, "Pressione verticale effettiva") & vbCrLf & "(KPa)"
        CORREZIONEPRESSIONELITOSTATICA_RES = Lr(327, "Correzione per la pressione litostatica efficace") & vbCrLf & "(CN)"
        NUMEROCOLPICORRETTO_RES = Lr(328, "Numero colpi corretto") & vbCrLf & "(N1,60)"

        COEFFICIENTERIDUTTIVO_RES = Lr(329, "Coefficiente riduttivo") & vbCrLf & "(rd)"
        RESISTENZALIQUEFAZIONE_RES = Lr(330, "Resistenza alla liquefazione") & vbCrLf & "(CRR)"
        SFORZOTAGLINORMALIZZATO_RES = Lr(331, "Sforzo di taglio normalizzato") & vbCrLf & "(CSR)"

        ' Here the second line comes from a second Lr call (ID 356) instead of a literal unit.
        COEFFICIENTESICUREZZA_RES = Lr(332, "Coefficiente di sicurezza") & vbCrLf & Lr(356, "Fs")
        SUSCETTIBILITALIQUEFAZIONE_RES = Lr(333, "Suscettibilità di liquefazione")
        INDICELIQUEFAZIONE_RES = Lr(359, "Indice di liquefazione")

        NONASSEGNATO_RES = Lr(409, "Non assegnato")

        NONCONSENTITOVERSIONEBASIC = Lr(497, "Non consentito nella versione BASIC")

    End Sub

    ''' <summary>
    ''' Returns a new ContextMenuStrip on every call, and the caller owns it. Every item gets its ID
    ''' constant in Tag, and its Click is wired to CommandBars2_Execute. That one handler must read
    ''' the sender's Tag to know which item was chosen. Icons come from ToBitmap on project
    ''' resources, which makes a new bitmap for each call.
    ''' </summary>
    Public Function CreateContextMenu(ByVal Tipo As Tipomenu, ByVal CommandBars2_Execute As EventHandler) As ContextMenuStrip
        Dim c As New ContextMenuStrip()
        Dim tt As ToolStripMenuItem
        ' The "assign all" menu holds a single Ctrl+A item and returns at once, so it gets no
        ' Close item.
        If Tipo = Tipomenu.Assegnatutti Then
            ' An empty default is passed, so the caption is whatever Lr returns for ID 163.
            tt = New ToolStripMenuItem(Lr(ID_ASSEGNA_TUTTI, ""))
            tt.Tag = ID_ASSEGNA_TUTTI
            tt.ShortcutKeys = Keys.Control Or Keys.A
            c.Items.Add(tt)
            AddHandler tt.Click, CommandBars2_Execute
            Return c
        End If

        ' The drawing-view menu has seven items and no shortcut keys: three zoom commands,
        ' ID_VISUALIZZA_SPOSTA, zoom-to-width, copy, and close. It returns early, so its Close
        ' item uses the CloseDocument icon rather than the shared one at the end.
        If Tipo = Tipomenu.Vdraw Then
            tt = New ToolStripMenuItem(Lr(ID_VISUALIZZA_ZOOMP, ""), My.Resources.ZoomIn16.ToBitmap())
            tt.Tag = ID_VISUALIZZA_ZOOMP

            AddHandler tt.Click, CommandBars2_Execute
            c.Items.Add(tt)

            tt = New ToolStripMenuItem(Lr(ID_VISUALIZZA_ZOOMM, ""), My.Resources.ZoomOut16.ToBitmap())
            tt.Tag = ID_VISUALIZZA_ZOOMM

            AddHandler tt.Click, CommandBars2_Execute
            c.Items.Add(tt)


            tt = New ToolStripMenuItem(Lr(ID_VISUALIZZA_ZOOMT, ""), My.Resources.ZoomCurrent100_16.ToBitmap())
            tt.Tag = ID_VISUALIZZA_ZOOMT

            AddHandler tt.Click, CommandBars2_Execute
            c.Items.Add(tt)

            tt = New ToolStripMenuItem(Lr(ID_VISUALIZZA_SPOSTA, ""), My.Resources.Breakpoint.ToBitmap())
            tt.Tag = ID_VISUALIZZA_SPOSTA

            AddHandler tt.Click, CommandBars2_Execute
            c.Items.Add(tt)

            tt = New ToolStripMenuItem(Lr(ID_VISUALIZZA_ZOOLARG, ""), My.Resources.ZoomPageWidth.ToBitmap())
            tt.Tag = ID_VISUALIZZA_ZOOLARG


            AddHandler tt.Click, CommandBars2_Execute
            c.Items.Add(tt)

            tt = New ToolStripMenuItem(Lr(ID_EDIT_COPY, ""), My.Resources.Copy16.ToBitmap())
            tt.Tag = ID_EDIT_COPY

            AddHandler tt.Click, CommandBars2_Execute
            c.Items.Add(tt)

            tt = New ToolStripMenuItem(Lr(ID_CHIUDI, ""), My.Resources.CloseDocument.ToBitmap())
            tt.Tag = ID_CHIUDI

            AddHandler tt.Click, CommandBars2_Execute
            c.Items.Add(tt)
            Return c
        End If

        ' Grid and text-control menus both start with cut, copy and paste, using Ctrl+X, Ctrl+C
        ' and Ctrl+V. A grid menu then goes straight to the shared Close item, giving four items
        ' in all.
        If Tipo = Tipomenu.Griglia Or Tipo = Tipomenu.TextControl Then

            tt = New ToolStripMenuItem(Lr(ID_EDIT_CUT, ""), My.Resources.Cut.ToBitmap())
            tt.Tag = ID_EDIT_CUT
            tt.ShortcutKeys = Keys.Control Or Keys.X
            AddHandler tt.Click, CommandBars2_Execute
            c.Items.Add(tt)

            tt = New ToolStripMenuItem(Lr(ID_EDIT_COPY, ""), My.Resources.Copy16.ToBitmap())
            tt.Tag = ID_EDIT_COPY

            tt.ShortcutKeys = Keys.Control Or Keys.C
            AddHandler tt.Click, CommandBars2_Execute
            c.Items.Add(tt)

            tt = New ToolStripMenuItem(Lr(ID_EDIT_PASTE, ""), My.Resources.Paste16.ToBitmap())
            tt.Tag = ID_EDIT_PASTE
            tt.ShortcutKeys = Keys.Control Or Keys.V
            AddHandler tt.Click, CommandBars2_Execute
            c.Items.Add(tt)


        End If

        ' Text controls also get a separator, then bold (Ctrl+B), italic (Ctrl+I), left, right and
        ' center alignment, and print (Ctrl+P). With Close that makes ten entries, counting the
        ' separator.
        If Tipo = Tipomenu.TextControl Then
            c.Items.Add(New ToolStripSeparator())

            tt = New ToolStripMenuItem(Lr(ID_EDITOR_FORMATO_GRASSETTO, ""))
            tt.Tag = ID_EDITOR_FORMATO_GRASSETTO
            tt.ShortcutKeys = Keys.Control Or Keys.B
            c.Items.Add(tt)
            AddHandler tt.Click, CommandBars2_Execute


            tt = New ToolStripMenuItem(Lr(ID_EDITOR_FORMATO_CORSIVO, ""))
            tt.Tag = ID_EDITOR_FORMATO_CORSIVO
            tt.ShortcutKeys = Keys.Control Or Keys.I
            c.Items.Add(tt)
            AddHandler tt.Click, CommandBars2_Execute


            tt = New ToolStripMenuItem(Lr(ID_EDITOR_FORMATO_ALLINEASINISTRA, ""), My.Resources.AlignLeft.ToBitmap())
            tt.Tag = ID_EDITOR_FORMATO_ALLINEASINISTRA
            c.Items.Add(tt)
            AddHandler tt.Click, CommandBars2_Execute


            tt = New ToolStripMenuItem(Lr(ID_EDITOR_FORMATO_ALLINEADESTRA, ""), My.Resources.AlignRight.ToBitmap())
            tt.Tag = ID_EDITOR_FORMATO_ALLINEADESTRA
            c.Items.Add(tt)
            AddHandler tt.Click, CommandBars2_Execute


            tt = New ToolStripMenuItem(Lr(ID_EDITOR_FORMATO_CENTRATO, ""), My.Resources.AlignCenter.ToBitmap())
            tt.Tag = ID_EDITOR_FORMATO_CENTRATO
            c.Items.Add(tt)
            AddHandler tt.Click, CommandBars2_Execute

            tt = New ToolStripMenuItem(Lr(ID_FILE_STAMPA, ""), My.Resources.PrintAttach.ToBitmap())
            tt.Tag = ID_FILE_STAMPA
            tt.ShortcutKeys = Keys.Control Or Keys.P
            c.Items.Add(tt)
            AddHandler tt.Click, CommandBars2_Execute
        End If


        ' Reached only by Griglia and TextControl, because the other two kinds return earlier. It
        ' adds a Close item bound to Ctrl+E.
        tt = New ToolStripMenuItem(Lr(ID_CHIUDI, ""), My.Resources._Exit.ToBitmap())
        tt.Tag = ID_CHIUDI
        tt.ShortcutKeys = Keys.Control Or Keys.E
        AddHandler tt.Click, CommandBars2_Execute
        c.Items.Add(tt)
        Return c
    End Function
End Module
