<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_SISMICA
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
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
	Public WithEvents Picture1 As System.Windows.Forms.PictureBox
	Public WithEvents Picture2 As System.Windows.Forms.PictureBox
	Public WithEvents Picture3 As System.Windows.Forms.PictureBox
	Public WithEvents PusChiudi As System.Windows.Forms.Button
    Public WithEvents PusCreaFile As System.Windows.Forms.Button
    Public WithEvents Pus As System.Windows.Forms.Button
    Public WithEvents PusValidazione As System.Windows.Forms.Button
    Public CommonDialog1Save As System.Windows.Forms.SaveFileDialog
    Public WithEvents lblESSENZIALE As System.Windows.Forms.Label
    Public WithEvents lblDefinizioneDelle As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_SISMICA))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.Picture2 = New System.Windows.Forms.PictureBox()
        Me.Picture3 = New System.Windows.Forms.PictureBox()
        Me.PusChiudi = New System.Windows.Forms.Button()
        Me.PusCreaFile = New System.Windows.Forms.Button()
        Me.Pus = New System.Windows.Forms.Button()
        Me.PusValidazione = New System.Windows.Forms.Button()
        Me.CommonDialog1Save = New System.Windows.Forms.SaveFileDialog()
        Me.lblESSENZIALE = New System.Windows.Forms.Label()
        Me.lblDefinizioneDelle = New System.Windows.Forms.Label()
        Me.fg2 = New C1.Win.C1FlexGrid.C1FlexGrid()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fg2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture1.Location = New System.Drawing.Point(35, 425)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(26, 21)
        Me.Picture1.TabIndex = 2
        Me.Picture1.TabStop = False
        Me.Picture1.Visible = False
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.SystemColors.Window
        Me.Picture2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture2.Image = CType(resources.GetObject("Picture2.Image"), System.Drawing.Image)
        Me.Picture2.Location = New System.Drawing.Point(260, 435)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture2.Size = New System.Drawing.Size(14, 14)
        Me.Picture2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture2.TabIndex = 1
        Me.Picture2.TabStop = False
        Me.Picture2.Visible = False
        '
        'Picture3
        '
        Me.Picture3.BackColor = System.Drawing.SystemColors.Window
        Me.Picture3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture3.Image = CType(resources.GetObject("Picture3.Image"), System.Drawing.Image)
        Me.Picture3.Location = New System.Drawing.Point(280, 435)
        Me.Picture3.Name = "Picture3"
        Me.Picture3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture3.Size = New System.Drawing.Size(14, 13)
        Me.Picture3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture3.TabIndex = 0
        Me.Picture3.TabStop = False
        Me.Picture3.Visible = False
        '
        'PusChiudi
        '
        Me.PusChiudi.BackColor = System.Drawing.SystemColors.Control
        Me.PusChiudi.Cursor = System.Windows.Forms.Cursors.Default
        Me.PusChiudi.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PusChiudi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PusChiudi.Location = New System.Drawing.Point(815, 410)
        Me.PusChiudi.Name = "PusChiudi"
        Me.PusChiudi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PusChiudi.Size = New System.Drawing.Size(61, 24)
        Me.PusChiudi.TabIndex = 4
        Me.PusChiudi.Tag = "358"
        Me.PusChiudi.Text = "Chiudi"
        Me.PusChiudi.UseVisualStyleBackColor = False
        '
        'PusCreaFile
        '
        Me.PusCreaFile.BackColor = System.Drawing.SystemColors.Control
        Me.PusCreaFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.PusCreaFile.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PusCreaFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PusCreaFile.Location = New System.Drawing.Point(635, 410)
        Me.PusCreaFile.Name = "PusCreaFile"
        Me.PusCreaFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PusCreaFile.Size = New System.Drawing.Size(86, 24)
        Me.PusCreaFile.TabIndex = 5
        Me.PusCreaFile.Tag = "357"
        Me.PusCreaFile.Text = "Crea file csv"
        Me.PusCreaFile.UseVisualStyleBackColor = False
        '
        'Pus
        '
        Me.Pus.BackColor = System.Drawing.SystemColors.Control
        Me.Pus.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pus.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Pus.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pus.Location = New System.Drawing.Point(880, 410)
        Me.Pus.Name = "Pus"
        Me.Pus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pus.Size = New System.Drawing.Size(41, 24)
        Me.Pus.TabIndex = 6
        Me.Pus.Tag = "358"
        Me.Pus.Text = "?"
        Me.Pus.UseVisualStyleBackColor = False
        '
        'PusValidazione
        '
        Me.PusValidazione.BackColor = System.Drawing.SystemColors.Control
        Me.PusValidazione.Cursor = System.Windows.Forms.Cursors.Default
        Me.PusValidazione.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PusValidazione.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PusValidazione.Location = New System.Drawing.Point(725, 410)
        Me.PusValidazione.Name = "PusValidazione"
        Me.PusValidazione.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PusValidazione.Size = New System.Drawing.Size(86, 24)
        Me.PusValidazione.TabIndex = 7
        Me.PusValidazione.Tag = "357"
        Me.PusValidazione.Text = "Validazione"
        Me.PusValidazione.UseVisualStyleBackColor = False
        '
        'lblESSENZIALE
        '
        Me.lblESSENZIALE.BackColor = System.Drawing.SystemColors.Control
        Me.lblESSENZIALE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblESSENZIALE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblESSENZIALE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblESSENZIALE.Location = New System.Drawing.Point(75, 430)
        Me.lblESSENZIALE.Name = "lblESSENZIALE"
        Me.lblESSENZIALE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblESSENZIALE.Size = New System.Drawing.Size(91, 16)
        Me.lblESSENZIALE.TabIndex = 9
        Me.lblESSENZIALE.Text = "ESSENZIALE"
        Me.lblESSENZIALE.Visible = False
        '
        'lblDefinizioneDelle
        '
        Me.lblDefinizioneDelle.BackColor = System.Drawing.SystemColors.Control
        Me.lblDefinizioneDelle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDefinizioneDelle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefinizioneDelle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDefinizioneDelle.Location = New System.Drawing.Point(35, 405)
        Me.lblDefinizioneDelle.Name = "lblDefinizioneDelle"
        Me.lblDefinizioneDelle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDefinizioneDelle.Size = New System.Drawing.Size(551, 16)
        Me.lblDefinizioneDelle.TabIndex = 8
        Me.lblDefinizioneDelle.Text = "LIQUEFAZIONE (F1_GEO_LIQ)"
        '
        'fg2
        '
        Me.fg2.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.fg2.ColumnInfo = "9,1,0,0,0,95,Columns:"
        Me.fg2.Location = New System.Drawing.Point(12, 12)
        Me.fg2.Name = "fg2"
        Me.fg2.Rows.DefaultSize = 19
        Me.fg2.Size = New System.Drawing.Size(918, 390)
        Me.fg2.TabIndex = 10
        '
        'FRM_SISMICA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.Pus
        Me.ClientSize = New System.Drawing.Size(942, 449)
        Me.Controls.Add(Me.fg2)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Picture2)
        Me.Controls.Add(Me.Picture3)
        Me.Controls.Add(Me.PusChiudi)
        Me.Controls.Add(Me.PusCreaFile)
        Me.Controls.Add(Me.Pus)
        Me.Controls.Add(Me.PusValidazione)
        Me.Controls.Add(Me.lblESSENZIALE)
        Me.Controls.Add(Me.lblDefinizioneDelle)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 25)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRM_SISMICA"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SISMI.CA: LIQUEFAZIONE (F1_GEO_LIQ)"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fg2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

    Friend WithEvents fg2 As C1.Win.C1FlexGrid.C1FlexGrid
End Class
