''' <summary>
''' User control whose load handler fills the FlatEdit1 box with a fixed web page address, so the
''' field starts already populated.
''' </summary>
Friend Class FRM_SISMAPARAMETRI
	Inherits System.Windows.Forms.UserControl
	
	Private Sub FRM_SISMAPARAMETRI_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' The address is hard-coded, so pointing the control at another page means editing this
		' literal.
		FlatEdit1.Text = "http://www.seismic-parameters.example/geoapp/ParametriSismici.aspx"
		If InStr(FlatEdit1.Text, "http") > 0 Then
		End If
	End Sub
	
	
	Private Sub FRM_SISMAPARAMETRI_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
	End Sub
End Class
