Partial Class MDI
    Inherits C1.Win.C1Ribbon.C1RibbonForm


    Friend WithEvents C1DockingTabPageVerifiche As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents UserControlVerifiche1 As UserControlVerifiche
    Friend WithEvents RibbonSeparator8 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonTextBox1 As C1.Win.C1Ribbon.RibbonTextBox
    Friend WithEvents RibbonButton1 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator9 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonLabelVersione As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator10 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonSeparator11 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents C1SuperTooltip1 As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents RibbonTab2 As C1.Win.C1Ribbon.RibbonTab
    Friend WithEvents RibbonButton4 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator91 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents GsControlWebBrowser1 As Dormeto.WebBrowser.GSControlWebBrowser
    Friend WithEvents RibbonGroup7 As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents RibbonButtonCalcolo As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButtonCopy As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonGroup5 As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents ButtonRegistrazione As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator123 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonButtonVersioneEControllo As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator122 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonButtonSupporto As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator121 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents ButtonHelpInLinea As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator124 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents ButtonInfoProgramma As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonGroup3 As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents RibbonButtonRidisegna As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator51 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonButtonZommT As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButtonZoomW As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator5 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonButtonZoomP As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButtonM As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator6 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonButtonPan As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator511 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonToggleButtonDistanza As C1.Win.C1Ribbon.RibbonToggleButton
    Friend WithEvents RibbonButtonSelectlanguage As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator1241 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonButton5 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents PaneInformazioniVersioneWarning As C1.Win.C1Ribbon.RibbonButton
End Class
