Partial Friend Class MainForm
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public WithEvents HeaderLabel As System.Windows.Forms.Label
    Public WithEvents PromptLabel As System.Windows.Forms.Label
    Public WithEvents StatusLabel2 As System.Windows.Forms.Label
    Public WithEvents FirstGroup As System.Windows.Forms.GroupBox
    Public WithEvents FirstButton As System.Windows.Forms.Button
    Public WithEvents SecondGroup As System.Windows.Forms.GroupBox
    Public WithEvents SecondButton As System.Windows.Forms.Button
    Public WithEvents ThirdButton As System.Windows.Forms.Button
    Public WithEvents InputBox As System.Windows.Forms.TextBox
    Public WithEvents HintLabel As System.Windows.Forms.Label
#End Region
End Class
