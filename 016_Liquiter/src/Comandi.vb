' Command codes the forms' context menus and toolbars carry in their Tag, one set per family of forms.
Public Enum Command
    Ingrandisci = 1
    Diminusci
    Zoomesteso
    Pan
    Tutto
    AssegnaTutti
    Stampa
    taglia
    Copia
    incolla
    undo
    Redo
    bold
    Corsivo
    AllineaSinistra
    AllineaDestra
    AlliaenaCentro
    Chiudi
    PrintPreview
    Vetico
    GraficoSalva
    GraficoCopia
    Grafico
    Zoom
    UnderLine
    JustifyLeft
    JustifyCenter
    JustifyRight
End Enum

Public Enum Classnomecomando
    CmdDocAssegna_tutti = 1
    CmdDocStampa
    CmdDocTaglia
    CmdDocCopia
    CmdDocIncolla
    CmdDocAnnulla
    CmdDocRipeti
    CmdDocGrassetto
    CmdDocCorsivo
    CmdDocAllineaGiustificato
    CmdDocAllineaGiustificato2
    CmdDocAllineaCentrato
    CmdDocAllineaCentratoOrizzontale
    CmdFrmChiudi
    CmdFrmPan
    CmdFrmZoomE
    CmdFrmZoomMinus
    CmdFrmZoombarrariduci
    CmdFrmzoomD
End Enum

Public Enum ControlType
    VerificaTuttoInputClick = 1
    StampaClick
    TaglioClick
    CopiaClick
    IncollaClick
    AnnullaNewClick
    InserisciNewClick
    Grassetto
    Corsivo
    Allinea_Sinistra
    Allinea_destra
    Allinea_Centro
    Close
    Pan_
    Zoom_
    Zoomin
    Zoomout
    ZoomEstensione
    GraficoFullScreen
    Grafico_Copia_Incolla
    Grafico_Salva
    Grafico_Stampa
    TuttaProfondita
    TuttiStrati
    Posiziona_Secondo_Centro
    Distribuzione_Campioni_Soffice
    Distribuzione_Campioni_Medio
    Distribuzione_Campioni_Rigido
End Enum
