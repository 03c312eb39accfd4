' Declares the translation contract: set-up through Init, string lookup by numeric ID with a
' fallback default through Lr, and members that apply translations to forms, control collections
' and both WinForms and C1 context menus, plus a changed event and language properties.
Imports C1.Win.C1Command

Public Interface ITranslate
	Sub Init(ProductID As Integer, BasePath As String, Optional sep As String = ";", Optional ReplaceNewLine As Boolean = False)
	Function Lr(ID As Integer, Optional [Default] As String = "") As String
	Sub translateForm(frm As Windows.Forms.Form)
	Sub translateControls(controls As System.Windows.Forms.Control.ControlCollection)
	Sub translateContextMenu(cMenu As C1ContextMenu)
	Sub translateContextMenu(cMenu As Windows.Forms.ContextMenuStrip)
	Event changed(sender As Object, e As TranslateEventArgs)
	Sub showFormSelectLanguage()

	Property DebugMode() As Boolean
	Property CurrentLanguage() As String
	ReadOnly Property getLanguages() As String()
	Property CheckTranslate() As Boolean
	Property CheckID() As Boolean
End Interface
