' Command codes the forms' context menus carry in their Tag, one set per family of forms. The codes
' of the items CreateContextMenu builds are its ID_ values (Module_Resources); the others have
' codes of their own.
Public Enum Command
    ''' <summary>
    ''' Each member up to GraficoSalva holds the value of its ID_ constant, and Classnomecomando and
    ''' ControlType reuse the same constants, so a Tag integer names matching items in all three
    ''' enums by value, whatever the member is called.
    ''' </summary>
    Ingrandisci = ID_VISUALIZZA_ZOOMP
    Diminusci = ID_VISUALIZZA_ZOOMM
    Zoomesteso = ID_VISUALIZZA_ZOOMT
    Pan = ID_VISUALIZZA_SPOSTA
    Tutto = ID_VISUALIZZA_ZOOLARG
    AssegnaTutti = ID_ASSEGNA_TUTTI
    Stampa = ID_FILE_STAMPA
    taglia = ID_EDIT_CUT
    Copia = ID_EDIT_COPY
    incolla = ID_EDIT_PASTE
    undo = ID_EDIT_UNDO
    bold = ID_EDITOR_FORMATO_GRASSETTO
    Corsivo = ID_EDITOR_FORMATO_CORSIVO
    AllineaSinistra = ID_EDITOR_FORMATO_ALLINEASINISTRA
    AllineaDestra = ID_EDITOR_FORMATO_ALLINEADESTRA
    AlliaenaCentro = ID_EDITOR_FORMATO_CENTRATO
    Chiudi = ID_CHIUDI
    GraficoSalva = ID_EDIT_GRAPHIEXPORT
    ''' <summary>
    ''' Redo fixes 2201 and each later member takes the previous value plus one, so PrintPreview is
    ''' 2202 and JustifyRight 2210; inserting or reordering a member here shifts every code after
    ''' it.
    ''' </summary>
    Redo = 2201
    PrintPreview
    Vetico
    GraficoCopia
    Grafico
    Zoom
    UnderLine
    JustifyLeft
    JustifyCenter
    JustifyRight
End Enum

Public Enum Classnomecomando
    CmdDocAssegna_tutti = ID_ASSEGNA_TUTTI
    CmdDocStampa = ID_FILE_STAMPA
    CmdDocTaglia = ID_EDIT_CUT
    CmdDocCopia = ID_EDIT_COPY
    CmdDocIncolla = ID_EDIT_PASTE
    CmdDocAnnulla = ID_EDIT_UNDO
    CmdDocGrassetto = ID_EDITOR_FORMATO_GRASSETTO
    CmdDocCorsivo = ID_EDITOR_FORMATO_CORSIVO
    CmdDocAllineaCentrato = ID_EDITOR_FORMATO_ALLINEADESTRA
    CmdDocAllineaCentratoOrizzontale = ID_EDITOR_FORMATO_CENTRATO
    CmdFrmChiudi = ID_CHIUDI
    CmdFrmZoombarrariduci = ID_VISUALIZZA_ZOOMP
    CmdFrmZoomMinus = ID_VISUALIZZA_ZOOMM
    CmdFrmZoomE = ID_VISUALIZZA_ZOOLARG
    CmdFrmPan = ID_VISUALIZZA_SPOSTA
    CmdFrmzoomD = ID_VISUALIZZA_ZOOMT
    ''' <summary>
    ''' CmdDocRipeti is 2301 and CmdDocAllineaGiustificato2 follows as 2302.
    ''' </summary>
    CmdDocRipeti = 2301
    CmdDocAllineaGiustificato2
End Enum

Public Enum ControlType
    VerificaTuttoInputClick = ID_ASSEGNA_TUTTI
    StampaClick = ID_FILE_STAMPA
    TaglioClick = ID_EDIT_CUT
    CopiaClick = ID_EDIT_COPY
    IncollaClick = ID_EDIT_PASTE
    AnnullaNewClick = ID_EDIT_UNDO
    Grassetto = ID_EDITOR_FORMATO_GRASSETTO
    Corsivo = ID_EDITOR_FORMATO_CORSIVO
    Allinea_Sinistra = ID_EDITOR_FORMATO_ALLINEASINISTRA
    Allinea_destra = ID_EDITOR_FORMATO_ALLINEADESTRA
    Allinea_Centro = ID_EDITOR_FORMATO_CENTRATO
    Close = ID_CHIUDI
    Zoomin = ID_VISUALIZZA_ZOOMP
    Zoomout = ID_VISUALIZZA_ZOOMM
    ZoomEstensione = ID_VISUALIZZA_ZOOLARG
    Pan_ = ID_VISUALIZZA_SPOSTA
    Zoom_ = ID_VISUALIZZA_ZOOMT
    Grafico_Salva = ID_EDIT_GRAPHIEXPORT
    ''' <summary>
    ''' InserisciNewClick is 2401 and the ten members run on by one to Distribuzione_Campioni_Rigido
    ''' at 2410, so a new member belongs at the end to keep the existing codes.
    ''' </summary>
    InserisciNewClick = 2401
    GraficoFullScreen
    Grafico_Copia_Incolla
    Grafico_Stampa
    TuttaProfondita
    TuttiStrati
    Posiziona_Secondo_Centro
    Distribuzione_Campioni_Soffice
    Distribuzione_Campioni_Medio
    Distribuzione_Campioni_Rigido
End Enum
