Option Strict Off
Option Explicit On
''' <summary>
''' User control showing the seismogenic-zone map address in one text box.
''' </summary>
Friend Class FRM_SISMAZONESISMOGENETICHE
	Inherits System.Windows.Forms.UserControl
	
	
	' 13-11-2008
	' Questa form serve per interrogare il servizio online
	' e vedere le zone sismogenetiche
	
	Public Sub FRM_SISMAZONESISMOGENETICHE_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' nell'editbox va scritto indirizzo+parametri
		FlatEdit1.Text = "http://www.seismicmaps.example/geoapp/mappa-sismogenetica.aspx"
		
		If InStr(FlatEdit1.Text, "http", Microsoft.VisualBasic.CompareMethod.Binary) > 0 Then
			
		End If
		
	End Sub
	
	Private Sub FRM_SISMAZONESISMOGENETICHE_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		
		' Only the width follows the panel; the designer's left offset of 7 and height of 21 stay
		' fixed.
		FlatEdit1.Width = Me.ClientRectangle.Width
		
	End Sub
End Class
