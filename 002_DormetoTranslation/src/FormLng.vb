''' <summary>
''' Lets the user pick a language: on load the combo is filled from the shared
''' ClassTranslate.Translate() language list with the current language preselected, and the button
''' writes the chosen text back as CurrentLanguage and closes the form.
''' </summary>
Public Class FormLng
	Dim _descrIT As String
	Dim _descrEN As String
	Public ReadOnly Selected As Integer

	Private Sub C1Button1_Click(sender As Object, e As EventArgs) Handles C1Button1.Click
		ClassTranslate.Translate().CurrentLanguage = C1Combo1.Text
		Me.Close()
	End Sub

	Private Sub FormLng_Load(sender As Object, e As EventArgs) Handles Me.Load
		_descrIT = "Contatta il nostro staff per avere informazioni su ulteriori linguaggi disponibili"
		_descrEN = "Contact the staff DormeTo to have further languages"
		Dim lngs As String() = ClassTranslate.Translate.getLanguages
		Me.C1Combo1.ClearItems()
		Dim selIndex As Integer
		Dim SelectedTXT As String = ClassTranslate.Translate().CurrentLanguage
		For n As Integer = 0 To UBound(lngs)
			' If the current language is missing from the list, selIndex keeps its default 0, so
			' the first entry is selected.
			If SelectedTXT = lngs(n) Then selIndex = n
			Me.C1Combo1.AddItem(lngs(n))
		Next
		If selIndex = 0 Then selIndex = 0
		Me.C1Combo1.SelectedIndex = selIndex
		setMessage()
	End Sub
	Private Sub setMessage()
		' Only the exact text IT shows the Italian hint; every other choice shows the English one.
		If Me.C1Combo1.Text = "IT" Then
			Me.Label1.Text = _descrIT
		Else
			Me.Label1.Text = _descrEN
		End If
	End Sub
	Private Sub C1Combo1_TextChanged(sender As Object, e As EventArgs) Handles C1Combo1.TextChanged
		setMessage()
	End Sub

	Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

	End Sub
End Class
