Partial Class MDI
    Inherits C1.Win.C1Ribbon.C1RibbonForm


    Friend WithEvents Canvas1 As Global.Dormeto.xDirectCad.Canvas
    Friend WithEvents C1Ribbon1 As C1.Win.C1Ribbon.C1Ribbon
    Friend WithEvents RibbonApplicationMenu1 As C1.Win.C1Ribbon.RibbonApplicationMenu
    Friend WithEvents RibbonBottomToolBar1 As C1.Win.C1Ribbon.RibbonBottomToolBar
    Friend WithEvents RibbonConfigToolBar1 As C1.Win.C1Ribbon.RibbonConfigToolBar
    Friend WithEvents RibbonQat1 As C1.Win.C1Ribbon.RibbonQat
    Friend WithEvents RibbonTab1 As C1.Win.C1Ribbon.RibbonTab
    Friend WithEvents RibbonGroup1 As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents RibbonTopToolBar1 As C1.Win.C1Ribbon.RibbonTopToolBar
    Friend WithEvents RibbonButtonNewFile As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator1 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonButtonOpen As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator2 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonButtonSave As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator3 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonButtonSaveAs As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonGroup2 As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents RibbonButtonDatiGenerali As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator4 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents RibbonButtonGeometria As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents C1StatusBar1 As C1.Win.C1Ribbon.C1StatusBar
    Friend WithEvents C1DockingTab1 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents UserControlDatiGenerali1 As UserControlLocalizzazione
    Friend WithEvents UserControlGeometria1 As UserControlGeometria
    Friend WithEvents RibbonTextBoxCoordinate As C1.Win.C1Ribbon.RibbonTextBox
    Friend WithEvents RibbonGroup4 As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents RibbonButtonRelazione As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButtonPreview As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator7 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents RibbonButton2 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator41 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents BtnLoacalizza As System.Windows.Forms.Button
    Friend WithEvents C1DockingTabPageLOcalizzazione As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1DockingTabPageDatiGenerali As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1DockingTabPageGeometria As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents UserControlLocalizzazione1 As UserControlLocalizzazione
    Friend WithEvents UserControlGeometria2 As UserControlGeometria
    Friend WithEvents BtnLocalizzazione As System.Windows.Forms.Button
    Friend WithEvents RibbonButton3 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator411 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents UserControlDatiGenerali2 As UserControlDatiGenerali
End Class
