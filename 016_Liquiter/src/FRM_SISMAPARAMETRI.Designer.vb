<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_SISMAPARAMETRI
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'UserControl overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents FlatEdit1 As System.Windows.Forms.TextBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FRM_SISMAPARAMETRI))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.FlatEdit1 = New System.Windows.Forms.TextBox()
		Me.SuspendLayout()
		Me.ToolTip1.Active = True
		Me.BackColor = System.Drawing.SystemColors.Window
		Me.Text = "Form1"
		Me.ClientSize = New System.Drawing.Size(562, 440)
		Me.Location = New System.Drawing.Point(0, 0)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Enabled = True
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Name = "FRM_SISMAPARAMETRI"
		FlatEdit1.AutoSize = False
		FlatEdit1.ForeColor = System.Drawing.Color.Black
		FlatEdit1.Size = New System.Drawing.Size(245, 21)
		FlatEdit1.Location = New System.Drawing.Point(0, 0)
		FlatEdit1.TabIndex = 0
		FlatEdit1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		FlatEdit1.AcceptsReturn = True
		FlatEdit1.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		FlatEdit1.BackColor = System.Drawing.SystemColors.Window
		FlatEdit1.CausesValidation = True
		FlatEdit1.Enabled = True
		FlatEdit1.HideSelection = True
		FlatEdit1.ReadOnly = False
		FlatEdit1.MaxLength = 0
		FlatEdit1.Cursor = System.Windows.Forms.Cursors.IBeam
		FlatEdit1.Multiline = False
		FlatEdit1.RightToLeft = System.Windows.Forms.RightToLeft.No
		FlatEdit1.ScrollBars = System.Windows.Forms.ScrollBars.None
		FlatEdit1.TabStop = True
		FlatEdit1.Visible = True
		FlatEdit1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		FlatEdit1.Name = "FlatEdit1"
		Me.Controls.Add(FlatEdit1)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
