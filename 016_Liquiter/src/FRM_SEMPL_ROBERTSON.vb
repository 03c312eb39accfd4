Partial Friend Class FRM_SEMPL_ROBERTSON
    Inherits System.Windows.Forms.UserControl
    Friend grtemp As New C1.Win.C1FlexGrid.C1FlexGrid
End Class
