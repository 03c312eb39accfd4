Partial Class FormOutput
  Inherits C1.Win.C1Ribbon.C1RibbonForm


  Friend WithEvents ToggleTextGiust As C1.Win.C1Ribbon.RibbonToggleButton
  Friend WithEvents GruopInserisci As C1.Win.C1Ribbon.RibbonGroup
  Friend WithEvents RibbonButton1 As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents RibbonButton2 As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents RibbonGroup1 As C1.Win.C1Ribbon.RibbonGroup
  Friend WithEvents ButtonLayStampa As C1.Win.C1Ribbon.RibbonToggleButton
  Friend WithEvents RibbonSeparator4 As C1.Win.C1Ribbon.RibbonSeparator
  Friend WithEvents RibbonSeparator5 As C1.Win.C1Ribbon.RibbonSeparator
  Friend WithEvents ButtonPaginaIntera As C1.Win.C1Ribbon.RibbonToggleButton
  Friend WithEvents ButtonIntestazionePiepagina As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents ButtonFooter As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents ButtonClose As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents ButtonApri As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents RibbonSeparator6 As C1.Win.C1Ribbon.RibbonSeparator
  Friend WithEvents RibbonSeparator7 As C1.Win.C1Ribbon.RibbonSeparator
  Friend WithEvents RibbonAnteprima As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents RibbonStampa As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents RibbonGroup2 As C1.Win.C1Ribbon.RibbonGroup
  Friend WithEvents ButtonSelTabella As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents ButtonSelRiga As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents ButtonSelCella As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents RibbonGroup3 As C1.Win.C1Ribbon.RibbonGroup
  Friend WithEvents ButtonEliminaTabella As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents ButtonEliminaRiga As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents ButtonEliminaColonna As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents RibbonGroup4 As C1.Win.C1Ribbon.RibbonGroup
  Friend WithEvents ButtonInsColonnaSx As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents ButtonInsColonnaDx As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents ButtonInsRigaUP As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents ButtonInsertRigaDown As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents RibbonGroup5 As C1.Win.C1Ribbon.RibbonGroup
  Friend WithEvents ToggleGriglia As C1.Win.C1Ribbon.RibbonToggleButton
  Friend WithEvents RibbonGroup6 As C1.Win.C1Ribbon.RibbonGroup
  Friend WithEvents RibbonButton3 As C1.Win.C1Ribbon.RibbonButton
  Public Sub New()
    MyBase.New()
    Me.FieldID = 0
    Me._TableID = 1

    Me.MargSup = 2.0!
    Me.MargInf = 2.0!
    Me.MargSin = 2.0!
    Me.MargDes = 2.0!
    Me.RientroSinistra = 0.0!
    Me.RientroDestra = 0.0!
    Me.SpaziaturaPrima = 0.0!
    Me.SpaziaturaDopo = 0.0!
    Me._fileAperto = ""
    InitializeComponent()
  End Sub

  Friend WithEvents RibbonNuovo As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents RibbonSalva As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents RibbonMenu1 As C1.Win.C1Ribbon.RibbonMenu
  Friend WithEvents RibbonWord As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents RibbonRTF As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents RibbonPDF As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents RibbonButtonNuovo As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents RibbonSplitButtonSalva As C1.Win.C1Ribbon.RibbonSplitButton
  Friend WithEvents RibbonButtonSalva As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents RibbonButtonSalvaConNome As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents RibbonButtonApri As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents RibbonSeparator9 As C1.Win.C1Ribbon.RibbonSeparator
  Friend WithEvents RibbonSeparator10 As C1.Win.C1Ribbon.RibbonSeparator
  Friend WithEvents RibbonButtonStampa As C1.Win.C1Ribbon.RibbonButton
  Friend WithEvents RibbonGroup7 As C1.Win.C1Ribbon.RibbonGroup
  Friend WithEvents RibbonSeparator11 As C1.Win.C1Ribbon.RibbonSeparator
  Friend WithEvents RibbonGroup8 As C1.Win.C1Ribbon.RibbonGroup
End Class
