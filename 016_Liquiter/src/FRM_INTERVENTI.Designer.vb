<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FRM_INTERVENTI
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
	Public WithEvents VS As System.Windows.Forms.VScrollBar
	Public WithEvents canvas As System.Windows.Forms.PictureBox
	Public WithEvents HS As System.Windows.Forms.HScrollBar
	Public WithEvents Container_Renamed As System.Windows.Forms.Panel
	Public WithEvents LbGraFicoEsporta As System.Windows.Forms.Label
	Public WithEvents LbGraFicoStampa As System.Windows.Forms.Label
	Public WithEvents LbGraFicoCopia As System.Windows.Forms.Label
	Public WithEvents LbGraFicoEsci As System.Windows.Forms.Label
	Public WithEvents PictBG As System.Windows.Forms.Panel
	Public WithEvents Pict_Graph As System.Windows.Forms.Panel
	Public WithEvents Pict_Esporta As System.Windows.Forms.Panel
	Public WithEvents Textindiceporiiniziale As System.Windows.Forms.TextBox
	Public WithEvents Textindiceporifinale As System.Windows.Forms.TextBox
	Public WithEvents Label20 As System.Windows.Forms.Label
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Public WithEvents Combodisposizione As System.Windows.Forms.ComboBox
	Public WithEvents Textdiametro As System.Windows.Forms.TextBox
	Public WithEvents Textinterasse As System.Windows.Forms.TextBox
	Public WithEvents Textdistanzaepicentrale As System.Windows.Forms.TextBox
	Public WithEvents Textpermeabilita As System.Windows.Forms.TextBox
	Public WithEvents Textcompressibilita As System.Windows.Forms.TextBox
	Public WithEvents Labeldiametroequivalente As System.Windows.Forms.TextBox
	Public WithEvents Labelmagnitudo As System.Windows.Forms.TextBox
	Public WithEvents Labelduratasisma As System.Windows.Forms.TextBox
	Public WithEvents Labelfattoretempo As System.Windows.Forms.TextBox
	Public WithEvents Labelfunzionef As System.Windows.Forms.TextBox
	Public WithEvents Labelgradoconsolidazione As System.Windows.Forms.TextBox
	Public WithEvents PushButtonReport As System.Windows.Forms.Button
	Public WithEvents PushButtonVerifica As System.Windows.Forms.Button
	Public CmDialog1Open As System.Windows.Forms.OpenFileDialog
	Public CmDialog1Save As System.Windows.Forms.SaveFileDialog
	Public CmDialog1Print As System.Windows.Forms.PrintDialog
	Public WithEvents LabelVersione As System.Windows.Forms.Label
	Public WithEvents Imageversione As System.Windows.Forms.PictureBox
	Public WithEvents ImageM As System.Windows.Forms.PictureBox
	Public WithEvents ImageQ As System.Windows.Forms.PictureBox
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents Label42_panel As System.Windows.Forms.Label
	Public WithEvents Label39 As System.Windows.Forms.Label
	Public WithEvents Label38 As System.Windows.Forms.Label
	Public WithEvents Label37 As System.Windows.Forms.Label
	Public WithEvents Label36 As System.Windows.Forms.Label
	Public WithEvents Label35 As System.Windows.Forms.Label
	Public WithEvents Label34 As System.Windows.Forms.Label
	Public WithEvents Label33 As System.Windows.Forms.Label
	Public WithEvents Label32 As System.Windows.Forms.Label
	Public WithEvents Label31 As System.Windows.Forms.Label
	Public WithEvents Label30 As System.Windows.Forms.Label
	Public WithEvents Label29 As System.Windows.Forms.Label
	Public WithEvents Label28 As System.Windows.Forms.Label
	Public WithEvents Label27 As System.Windows.Forms.Label
	Public WithEvents Label26 As System.Windows.Forms.Label
	Public WithEvents Label25 As System.Windows.Forms.Label
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents Label23_panel As System.Windows.Forms.Label
	Public WithEvents Label18 As System.Windows.Forms.Label
	Public WithEvents LabelInterasse As System.Windows.Forms.Label
	Public WithEvents LabelDistanzaEpicentrale As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Image2 As System.Windows.Forms.PictureBox
#End Region
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_INTERVENTI))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Pict_Graph = New System.Windows.Forms.Panel()
		Me.Container_Renamed = New System.Windows.Forms.Panel()
		Me.VS = New System.Windows.Forms.VScrollBar()
		Me.canvas = New System.Windows.Forms.PictureBox()
		Me.HS = New System.Windows.Forms.HScrollBar()
		Me.PictBG = New System.Windows.Forms.Panel()
		Me.LbGraFicoEsporta = New System.Windows.Forms.Label()
		Me.LbGraFicoStampa = New System.Windows.Forms.Label()
		Me.LbGraFicoCopia = New System.Windows.Forms.Label()
		Me.LbGraFicoEsci = New System.Windows.Forms.Label()
		Me.Pict_Esporta = New System.Windows.Forms.Panel()
		Me.TXTextControl1 = New TXTextControl.TextControl()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.Textindiceporiiniziale = New System.Windows.Forms.TextBox()
		Me.Textindiceporifinale = New System.Windows.Forms.TextBox()
		Me.Label20 = New System.Windows.Forms.Label()
		Me.Label19 = New System.Windows.Forms.Label()
		Me.Combodisposizione = New System.Windows.Forms.ComboBox()
		Me.Textdiametro = New System.Windows.Forms.TextBox()
		Me.Textinterasse = New System.Windows.Forms.TextBox()
		Me.Textdistanzaepicentrale = New System.Windows.Forms.TextBox()
		Me.Textpermeabilita = New System.Windows.Forms.TextBox()
		Me.Textcompressibilita = New System.Windows.Forms.TextBox()
		Me.Labeldiametroequivalente = New System.Windows.Forms.TextBox()
		Me.Labelmagnitudo = New System.Windows.Forms.TextBox()
		Me.Labelduratasisma = New System.Windows.Forms.TextBox()
		Me.Labelfattoretempo = New System.Windows.Forms.TextBox()
		Me.Labelfunzionef = New System.Windows.Forms.TextBox()
		Me.Labelgradoconsolidazione = New System.Windows.Forms.TextBox()
		Me.PushButtonReport = New System.Windows.Forms.Button()
		Me.PushButtonVerifica = New System.Windows.Forms.Button()
		Me.CmDialog1Open = New System.Windows.Forms.OpenFileDialog()
		Me.CmDialog1Save = New System.Windows.Forms.SaveFileDialog()
		Me.CmDialog1Print = New System.Windows.Forms.PrintDialog()
		Me.LabelVersione = New System.Windows.Forms.Label()
		Me.Imageversione = New System.Windows.Forms.PictureBox()
		Me.ImageM = New System.Windows.Forms.PictureBox()
		Me.ImageQ = New System.Windows.Forms.PictureBox()
		Me.Label14 = New System.Windows.Forms.Label()
		Me.Label42_panel = New System.Windows.Forms.Label()
		Me.Label39 = New System.Windows.Forms.Label()
		Me.Label38 = New System.Windows.Forms.Label()
		Me.Label37 = New System.Windows.Forms.Label()
		Me.Label36 = New System.Windows.Forms.Label()
		Me.Label35 = New System.Windows.Forms.Label()
		Me.Label34 = New System.Windows.Forms.Label()
		Me.Label33 = New System.Windows.Forms.Label()
		Me.Label32 = New System.Windows.Forms.Label()
		Me.Label31 = New System.Windows.Forms.Label()
		Me.Label30 = New System.Windows.Forms.Label()
		Me.Label29 = New System.Windows.Forms.Label()
		Me.Label28 = New System.Windows.Forms.Label()
		Me.Label27 = New System.Windows.Forms.Label()
		Me.Label26 = New System.Windows.Forms.Label()
		Me.Label25 = New System.Windows.Forms.Label()
		Me.Image1 = New System.Windows.Forms.PictureBox()
		Me.Label16 = New System.Windows.Forms.Label()
		Me.Label17 = New System.Windows.Forms.Label()
		Me.Label23_panel = New System.Windows.Forms.Label()
		Me.Label18 = New System.Windows.Forms.Label()
		Me.LabelInterasse = New System.Windows.Forms.Label()
		Me.LabelDistanzaEpicentrale = New System.Windows.Forms.Label()
		Me.Label15 = New System.Windows.Forms.Label()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Image2 = New System.Windows.Forms.PictureBox()
		Me.Pict_Graph.SuspendLayout()
		Me.Container_Renamed.SuspendLayout()
		CType(Me.canvas, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.PictBG.SuspendLayout()
		Me.Pict_Esporta.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		CType(Me.Imageversione, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImageM, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImageQ, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Pict_Graph
		'
		Me.Pict_Graph.BackColor = System.Drawing.SystemColors.Control
		Me.Pict_Graph.Controls.Add(Me.Container_Renamed)
		Me.Pict_Graph.Controls.Add(Me.PictBG)
		Me.Pict_Graph.Cursor = System.Windows.Forms.Cursors.Default
		Me.Pict_Graph.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Pict_Graph.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Pict_Graph.Location = New System.Drawing.Point(630, 663)
		Me.Pict_Graph.Name = "Pict_Graph"
		Me.Pict_Graph.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Pict_Graph.Size = New System.Drawing.Size(601, 539)
		Me.Pict_Graph.TabIndex = 62
		Me.Pict_Graph.TabStop = True
		Me.Pict_Graph.Visible = False
		'
		'Container_Renamed
		'
		Me.Container_Renamed.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Container_Renamed.Controls.Add(Me.VS)
		Me.Container_Renamed.Controls.Add(Me.canvas)
		Me.Container_Renamed.Controls.Add(Me.HS)
		Me.Container_Renamed.Cursor = System.Windows.Forms.Cursors.Default
		Me.Container_Renamed.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Container_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Container_Renamed.Location = New System.Drawing.Point(55, 80)
		Me.Container_Renamed.Name = "Container_Renamed"
		Me.Container_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Container_Renamed.Size = New System.Drawing.Size(401, 276)
		Me.Container_Renamed.TabIndex = 68
		Me.Container_Renamed.TabStop = True
		'
		'VS
		'
		Me.VS.Cursor = System.Windows.Forms.Cursors.Default
		Me.VS.LargeChange = 1
		Me.VS.Location = New System.Drawing.Point(305, 73)
		Me.VS.Maximum = 32767
		Me.VS.Name = "VS"
		Me.VS.Size = New System.Drawing.Size(13, 73)
		Me.VS.TabIndex = 71
		Me.VS.TabStop = True
		'
		'canvas
		'
		Me.canvas.BackColor = System.Drawing.SystemColors.Window
		Me.canvas.Cursor = System.Windows.Forms.Cursors.Cross
		Me.canvas.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.canvas.ForeColor = System.Drawing.SystemColors.WindowText
		Me.canvas.Location = New System.Drawing.Point(105, 60)
		Me.canvas.Name = "canvas"
		Me.canvas.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.canvas.Size = New System.Drawing.Size(181, 125)
		Me.canvas.TabIndex = 70
		Me.canvas.TabStop = False
		'
		'HS
		'
		Me.HS.Cursor = System.Windows.Forms.Cursors.Default
		Me.HS.LargeChange = 1
		Me.HS.Location = New System.Drawing.Point(181, 174)
		Me.HS.Maximum = 32767
		Me.HS.Name = "HS"
		Me.HS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HS.Size = New System.Drawing.Size(53, 13)
		Me.HS.TabIndex = 69
		Me.HS.TabStop = True
		Me.HS.Visible = False
		'
		'PictBG
		'
		Me.PictBG.BackColor = System.Drawing.SystemColors.Window
		Me.PictBG.Controls.Add(Me.LbGraFicoEsporta)
		Me.PictBG.Controls.Add(Me.LbGraFicoStampa)
		Me.PictBG.Controls.Add(Me.LbGraFicoCopia)
		Me.PictBG.Controls.Add(Me.LbGraFicoEsci)
		Me.PictBG.Cursor = System.Windows.Forms.Cursors.Default
		Me.PictBG.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PictBG.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PictBG.Location = New System.Drawing.Point(36, 12)
		Me.PictBG.Name = "PictBG"
		Me.PictBG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PictBG.Size = New System.Drawing.Size(501, 17)
		Me.PictBG.TabIndex = 63
		Me.PictBG.TabStop = True
		'
		'LbGraFicoEsporta
		'
		Me.LbGraFicoEsporta.AutoSize = True
		Me.LbGraFicoEsporta.BackColor = System.Drawing.Color.Transparent
		Me.LbGraFicoEsporta.Cursor = System.Windows.Forms.Cursors.Default
		Me.LbGraFicoEsporta.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbGraFicoEsporta.ForeColor = System.Drawing.Color.White
		Me.LbGraFicoEsporta.Location = New System.Drawing.Point(148, 28)
		Me.LbGraFicoEsporta.Name = "LbGraFicoEsporta"
		Me.LbGraFicoEsporta.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LbGraFicoEsporta.Size = New System.Drawing.Size(54, 14)
		Me.LbGraFicoEsporta.TabIndex = 67
		Me.LbGraFicoEsporta.Text = "Esporta"
		'
		'LbGraFicoStampa
		'
		Me.LbGraFicoStampa.AutoSize = True
		Me.LbGraFicoStampa.BackColor = System.Drawing.Color.Transparent
		Me.LbGraFicoStampa.Cursor = System.Windows.Forms.Cursors.Default
		Me.LbGraFicoStampa.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbGraFicoStampa.ForeColor = System.Drawing.Color.White
		Me.LbGraFicoStampa.Location = New System.Drawing.Point(82, 28)
		Me.LbGraFicoStampa.Name = "LbGraFicoStampa"
		Me.LbGraFicoStampa.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LbGraFicoStampa.Size = New System.Drawing.Size(54, 14)
		Me.LbGraFicoStampa.TabIndex = 66
		Me.LbGraFicoStampa.Text = "Stampa"
		'
		'LbGraFicoCopia
		'
		Me.LbGraFicoCopia.AutoSize = True
		Me.LbGraFicoCopia.BackColor = System.Drawing.Color.Transparent
		Me.LbGraFicoCopia.Cursor = System.Windows.Forms.Cursors.Default
		Me.LbGraFicoCopia.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbGraFicoCopia.ForeColor = System.Drawing.Color.White
		Me.LbGraFicoCopia.Location = New System.Drawing.Point(32, 28)
		Me.LbGraFicoCopia.Name = "LbGraFicoCopia"
		Me.LbGraFicoCopia.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LbGraFicoCopia.Size = New System.Drawing.Size(41, 14)
		Me.LbGraFicoCopia.TabIndex = 65
		Me.LbGraFicoCopia.Text = "Copia"
		'
		'LbGraFicoEsci
		'
		Me.LbGraFicoEsci.AutoSize = True
		Me.LbGraFicoEsci.BackColor = System.Drawing.Color.Transparent
		Me.LbGraFicoEsci.Cursor = System.Windows.Forms.Cursors.Default
		Me.LbGraFicoEsci.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbGraFicoEsci.ForeColor = System.Drawing.Color.White
		Me.LbGraFicoEsci.Location = New System.Drawing.Point(213, 28)
		Me.LbGraFicoEsci.Name = "LbGraFicoEsci"
		Me.LbGraFicoEsci.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LbGraFicoEsci.Size = New System.Drawing.Size(45, 14)
		Me.LbGraFicoEsci.TabIndex = 64
		Me.LbGraFicoEsci.Text = "Chiudi"
		'
		'Pict_Esporta
		'
		Me.Pict_Esporta.BackColor = System.Drawing.SystemColors.Control
		Me.Pict_Esporta.Controls.Add(Me.TXTextControl1)
		Me.Pict_Esporta.Cursor = System.Windows.Forms.Cursors.Default
		Me.Pict_Esporta.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Pict_Esporta.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Pict_Esporta.Location = New System.Drawing.Point(118, 639)
		Me.Pict_Esporta.Name = "Pict_Esporta"
		Me.Pict_Esporta.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Pict_Esporta.Size = New System.Drawing.Size(496, 476)
		Me.Pict_Esporta.TabIndex = 54
		Me.Pict_Esporta.TabStop = True
		Me.Pict_Esporta.Visible = False
		'
		'TXTextControl1
		'
		Me.TXTextControl1.Font = New System.Drawing.Font("Arial", 10.0!)
		Me.TXTextControl1.Location = New System.Drawing.Point(127, 96)
		Me.TXTextControl1.Name = "TXTextControl1"
		Me.TXTextControl1.PageMargins.Bottom = 79
		Me.TXTextControl1.PageMargins.Left = 79
		Me.TXTextControl1.PageMargins.Right = 79
		Me.TXTextControl1.PageMargins.Top = 79
		Me.TXTextControl1.Size = New System.Drawing.Size(201, 154)
		Me.TXTextControl1.TabIndex = 57
		Me.TXTextControl1.ViewMode = TXTextControl.ViewMode.Normal
		'
		'GroupBox1
		'
		Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox1.Controls.Add(Me.Textindiceporiiniziale)
		Me.GroupBox1.Controls.Add(Me.Textindiceporifinale)
		Me.GroupBox1.Controls.Add(Me.Label20)
		Me.GroupBox1.Controls.Add(Me.Label19)
		Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox1.Location = New System.Drawing.Point(516, 42)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0)
		Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox1.Size = New System.Drawing.Size(437, 101)
		Me.GroupBox1.TabIndex = 27
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Tag = "400"
		Me.GroupBox1.Text = "Calcolo approssimato dell'interasse dei dreni disposti a maglia quadrata"
		'
		'Textindiceporiiniziale
		'
		Me.Textindiceporiiniziale.AcceptsReturn = True
		Me.Textindiceporiiniziale.BackColor = System.Drawing.SystemColors.Window
		Me.Textindiceporiiniziale.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Textindiceporiiniziale.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Textindiceporiiniziale.ForeColor = System.Drawing.Color.Black
		Me.Textindiceporiiniziale.Location = New System.Drawing.Point(211, 23)
		Me.Textindiceporiiniziale.MaxLength = 0
		Me.Textindiceporiiniziale.Name = "Textindiceporiiniziale"
		Me.Textindiceporiiniziale.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Textindiceporiiniziale.Size = New System.Drawing.Size(51, 21)
		Me.Textindiceporiiniziale.TabIndex = 2
		Me.Textindiceporiiniziale.Text = "0.3"
		Me.Textindiceporiiniziale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Textindiceporifinale
		'
		Me.Textindiceporifinale.AcceptsReturn = True
		Me.Textindiceporifinale.BackColor = System.Drawing.SystemColors.Window
		Me.Textindiceporifinale.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Textindiceporifinale.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Textindiceporifinale.ForeColor = System.Drawing.Color.Black
		Me.Textindiceporifinale.Location = New System.Drawing.Point(211, 53)
		Me.Textindiceporifinale.MaxLength = 0
		Me.Textindiceporifinale.Name = "Textindiceporifinale"
		Me.Textindiceporifinale.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Textindiceporifinale.Size = New System.Drawing.Size(51, 21)
		Me.Textindiceporifinale.TabIndex = 3
		Me.Textindiceporifinale.Text = "0.2"
		Me.Textindiceporifinale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label20
		'
		Me.Label20.AutoSize = True
		Me.Label20.BackColor = System.Drawing.Color.Transparent
		Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label20.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.InfoText
		Me.Label20.Location = New System.Drawing.Point(21, 61)
		Me.Label20.Name = "Label20"
		Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label20.Size = New System.Drawing.Size(116, 14)
		Me.Label20.TabIndex = 29
		Me.Label20.Tag = "402"
		Me.Label20.Text = "Indice dei pori finale"
		'
		'Label19
		'
		Me.Label19.AutoSize = True
		Me.Label19.BackColor = System.Drawing.Color.Transparent
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Location = New System.Drawing.Point(21, 31)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.Size = New System.Drawing.Size(121, 14)
		Me.Label19.TabIndex = 28
		Me.Label19.Tag = "401"
		Me.Label19.Text = "Indice dei pori iniziale"
		'
		'Combodisposizione
		'
		Me.Combodisposizione.BackColor = System.Drawing.SystemColors.Window
		Me.Combodisposizione.Cursor = System.Windows.Forms.Cursors.Default
		Me.Combodisposizione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combodisposizione.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Combodisposizione.ForeColor = System.Drawing.Color.Black
		Me.Combodisposizione.Location = New System.Drawing.Point(323, 41)
		Me.Combodisposizione.Name = "Combodisposizione"
		Me.Combodisposizione.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Combodisposizione.Size = New System.Drawing.Size(123, 22)
		Me.Combodisposizione.TabIndex = 9
		'
		'Textdiametro
		'
		Me.Textdiametro.AcceptsReturn = True
		Me.Textdiametro.BackColor = System.Drawing.SystemColors.Window
		Me.Textdiametro.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Textdiametro.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Textdiametro.ForeColor = System.Drawing.Color.Black
		Me.Textdiametro.Location = New System.Drawing.Point(395, 70)
		Me.Textdiametro.MaxLength = 0
		Me.Textdiametro.Name = "Textdiametro"
		Me.Textdiametro.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Textdiametro.Size = New System.Drawing.Size(51, 22)
		Me.Textdiametro.TabIndex = 11
		Me.Textdiametro.Text = "2"
		Me.Textdiametro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Textinterasse
		'
		Me.Textinterasse.AcceptsReturn = True
		Me.Textinterasse.BackColor = System.Drawing.SystemColors.Window
		Me.Textinterasse.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Textinterasse.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Textinterasse.ForeColor = System.Drawing.Color.Black
		Me.Textinterasse.Location = New System.Drawing.Point(395, 97)
		Me.Textinterasse.MaxLength = 0
		Me.Textinterasse.Name = "Textinterasse"
		Me.Textinterasse.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Textinterasse.Size = New System.Drawing.Size(51, 22)
		Me.Textinterasse.TabIndex = 13
		Me.Textinterasse.Text = "2"
		Me.Textinterasse.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Textdistanzaepicentrale
		'
		Me.Textdistanzaepicentrale.AcceptsReturn = True
		Me.Textdistanzaepicentrale.BackColor = System.Drawing.SystemColors.Window
		Me.Textdistanzaepicentrale.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Textdistanzaepicentrale.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Textdistanzaepicentrale.ForeColor = System.Drawing.Color.Black
		Me.Textdistanzaepicentrale.Location = New System.Drawing.Point(395, 124)
		Me.Textdistanzaepicentrale.MaxLength = 0
		Me.Textdistanzaepicentrale.Name = "Textdistanzaepicentrale"
		Me.Textdistanzaepicentrale.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Textdistanzaepicentrale.Size = New System.Drawing.Size(51, 22)
		Me.Textdistanzaepicentrale.TabIndex = 15
		Me.Textdistanzaepicentrale.Text = "12"
		Me.Textdistanzaepicentrale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Textpermeabilita
		'
		Me.Textpermeabilita.AcceptsReturn = True
		Me.Textpermeabilita.BackColor = System.Drawing.SystemColors.Window
		Me.Textpermeabilita.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Textpermeabilita.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Textpermeabilita.ForeColor = System.Drawing.Color.Black
		Me.Textpermeabilita.Location = New System.Drawing.Point(395, 151)
		Me.Textpermeabilita.MaxLength = 0
		Me.Textpermeabilita.Name = "Textpermeabilita"
		Me.Textpermeabilita.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Textpermeabilita.Size = New System.Drawing.Size(51, 22)
		Me.Textpermeabilita.TabIndex = 17
		Me.Textpermeabilita.Text = "0.01"
		Me.Textpermeabilita.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Textcompressibilita
		'
		Me.Textcompressibilita.AcceptsReturn = True
		Me.Textcompressibilita.BackColor = System.Drawing.SystemColors.Window
		Me.Textcompressibilita.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Textcompressibilita.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Textcompressibilita.ForeColor = System.Drawing.Color.Black
		Me.Textcompressibilita.Location = New System.Drawing.Point(395, 178)
		Me.Textcompressibilita.MaxLength = 0
		Me.Textcompressibilita.Name = "Textcompressibilita"
		Me.Textcompressibilita.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Textcompressibilita.Size = New System.Drawing.Size(51, 22)
		Me.Textcompressibilita.TabIndex = 19
		Me.Textcompressibilita.Text = "0.1"
		Me.Textcompressibilita.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Labeldiametroequivalente
		'
		Me.Labeldiametroequivalente.AcceptsReturn = True
		Me.Labeldiametroequivalente.BackColor = System.Drawing.SystemColors.Window
		Me.Labeldiametroequivalente.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Labeldiametroequivalente.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Labeldiametroequivalente.ForeColor = System.Drawing.Color.Black
		Me.Labeldiametroequivalente.Location = New System.Drawing.Point(395, 248)
		Me.Labeldiametroequivalente.MaxLength = 0
		Me.Labeldiametroequivalente.Name = "Labeldiametroequivalente"
		Me.Labeldiametroequivalente.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Labeldiametroequivalente.Size = New System.Drawing.Size(51, 22)
		Me.Labeldiametroequivalente.TabIndex = 20
		Me.Labeldiametroequivalente.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Labelmagnitudo
		'
		Me.Labelmagnitudo.AcceptsReturn = True
		Me.Labelmagnitudo.BackColor = System.Drawing.SystemColors.Window
		Me.Labelmagnitudo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Labelmagnitudo.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Labelmagnitudo.ForeColor = System.Drawing.Color.Black
		Me.Labelmagnitudo.Location = New System.Drawing.Point(395, 274)
		Me.Labelmagnitudo.MaxLength = 0
		Me.Labelmagnitudo.Name = "Labelmagnitudo"
		Me.Labelmagnitudo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Labelmagnitudo.Size = New System.Drawing.Size(51, 22)
		Me.Labelmagnitudo.TabIndex = 48
		Me.Labelmagnitudo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Labelduratasisma
		'
		Me.Labelduratasisma.AcceptsReturn = True
		Me.Labelduratasisma.BackColor = System.Drawing.SystemColors.Window
		Me.Labelduratasisma.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Labelduratasisma.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Labelduratasisma.ForeColor = System.Drawing.Color.Black
		Me.Labelduratasisma.Location = New System.Drawing.Point(395, 300)
		Me.Labelduratasisma.MaxLength = 0
		Me.Labelduratasisma.Name = "Labelduratasisma"
		Me.Labelduratasisma.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Labelduratasisma.Size = New System.Drawing.Size(51, 22)
		Me.Labelduratasisma.TabIndex = 49
		Me.Labelduratasisma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Labelfattoretempo
		'
		Me.Labelfattoretempo.AcceptsReturn = True
		Me.Labelfattoretempo.BackColor = System.Drawing.SystemColors.Window
		Me.Labelfattoretempo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Labelfattoretempo.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Labelfattoretempo.ForeColor = System.Drawing.Color.Black
		Me.Labelfattoretempo.Location = New System.Drawing.Point(395, 328)
		Me.Labelfattoretempo.MaxLength = 0
		Me.Labelfattoretempo.Name = "Labelfattoretempo"
		Me.Labelfattoretempo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Labelfattoretempo.Size = New System.Drawing.Size(51, 22)
		Me.Labelfattoretempo.TabIndex = 50
		Me.Labelfattoretempo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Labelfunzionef
		'
		Me.Labelfunzionef.AcceptsReturn = True
		Me.Labelfunzionef.BackColor = System.Drawing.SystemColors.Window
		Me.Labelfunzionef.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Labelfunzionef.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Labelfunzionef.ForeColor = System.Drawing.Color.Black
		Me.Labelfunzionef.Location = New System.Drawing.Point(395, 354)
		Me.Labelfunzionef.MaxLength = 0
		Me.Labelfunzionef.Name = "Labelfunzionef"
		Me.Labelfunzionef.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Labelfunzionef.Size = New System.Drawing.Size(51, 22)
		Me.Labelfunzionef.TabIndex = 51
		Me.Labelfunzionef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Labelgradoconsolidazione
		'
		Me.Labelgradoconsolidazione.AcceptsReturn = True
		Me.Labelgradoconsolidazione.BackColor = System.Drawing.SystemColors.Window
		Me.Labelgradoconsolidazione.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Labelgradoconsolidazione.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Labelgradoconsolidazione.ForeColor = System.Drawing.Color.Black
		Me.Labelgradoconsolidazione.Location = New System.Drawing.Point(395, 381)
		Me.Labelgradoconsolidazione.MaxLength = 0
		Me.Labelgradoconsolidazione.Name = "Labelgradoconsolidazione"
		Me.Labelgradoconsolidazione.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Labelgradoconsolidazione.Size = New System.Drawing.Size(51, 22)
		Me.Labelgradoconsolidazione.TabIndex = 52
		Me.Labelgradoconsolidazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'PushButtonReport
		'
		Me.PushButtonReport.BackColor = System.Drawing.SystemColors.Control
		Me.PushButtonReport.Cursor = System.Windows.Forms.Cursors.Default
		Me.PushButtonReport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PushButtonReport.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PushButtonReport.Location = New System.Drawing.Point(379, 421)
		Me.PushButtonReport.Name = "PushButtonReport"
		Me.PushButtonReport.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PushButtonReport.Size = New System.Drawing.Size(67, 25)
		Me.PushButtonReport.TabIndex = 55
		Me.PushButtonReport.Tag = "145"
		Me.PushButtonReport.Text = "Report"
		Me.PushButtonReport.UseVisualStyleBackColor = False
		'
		'PushButtonVerifica
		'
		Me.PushButtonVerifica.BackColor = System.Drawing.SystemColors.Control
		Me.PushButtonVerifica.Cursor = System.Windows.Forms.Cursors.Default
		Me.PushButtonVerifica.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PushButtonVerifica.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PushButtonVerifica.Location = New System.Drawing.Point(266, 421)
		Me.PushButtonVerifica.Name = "PushButtonVerifica"
		Me.PushButtonVerifica.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PushButtonVerifica.Size = New System.Drawing.Size(105, 25)
		Me.PushButtonVerifica.TabIndex = 53
		Me.PushButtonVerifica.Tag = "143"
		Me.PushButtonVerifica.Text = "Calcola"
		Me.PushButtonVerifica.UseVisualStyleBackColor = False
		'
		'LabelVersione
		'
		Me.LabelVersione.BackColor = System.Drawing.SystemColors.Control
		Me.LabelVersione.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelVersione.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelVersione.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LabelVersione.Location = New System.Drawing.Point(492, 425)
		Me.LabelVersione.Name = "LabelVersione"
		Me.LabelVersione.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelVersione.Size = New System.Drawing.Size(221, 16)
		Me.LabelVersione.TabIndex = 73
		Me.LabelVersione.Text = "Label2"
		'
		'Imageversione
		'
		Me.Imageversione.Cursor = System.Windows.Forms.Cursors.Default
		Me.Imageversione.Image = CType(resources.GetObject("Imageversione.Image"), System.Drawing.Image)
		Me.Imageversione.Location = New System.Drawing.Point(460, 425)
		Me.Imageversione.Name = "Imageversione"
		Me.Imageversione.Size = New System.Drawing.Size(16, 16)
		Me.Imageversione.TabIndex = 74
		Me.Imageversione.TabStop = False
		'
		'ImageM
		'
		Me.ImageM.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImageM.Image = CType(resources.GetObject("ImageM.Image"), System.Drawing.Image)
		Me.ImageM.Location = New System.Drawing.Point(842, 341)
		Me.ImageM.Name = "ImageM"
		Me.ImageM.Size = New System.Drawing.Size(297, 203)
		Me.ImageM.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.ImageM.TabIndex = 75
		Me.ImageM.TabStop = False
		Me.ImageM.Visible = False
		'
		'ImageQ
		'
		Me.ImageQ.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImageQ.Image = CType(resources.GetObject("ImageQ.Image"), System.Drawing.Image)
		Me.ImageQ.Location = New System.Drawing.Point(1077, 427)
		Me.ImageQ.Name = "ImageQ"
		Me.ImageQ.Size = New System.Drawing.Size(297, 203)
		Me.ImageQ.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.ImageQ.TabIndex = 76
		Me.ImageQ.TabStop = False
		Me.ImageQ.Visible = False
		'
		'Label14
		'
		Me.Label14.BackColor = System.Drawing.Color.Transparent
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(138, 601)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(687, 15)
		Me.Label14.TabIndex = 72
		Me.Label14.Tag = "406"
		Me.Label14.Text = "Sono delle colonne di ghiaia usate per mitigare il rischio liquefazione in quanto" & _
	" capace di ridurre l’eccesso di pressione acqua generata durante l’evento sismic" & _
	"o"
		Me.Label14.Visible = False
		'
		'Label42_panel
		'
		Me.Label42_panel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Label42_panel.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label42_panel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label42_panel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Label42_panel.Location = New System.Drawing.Point(7, 209)
		Me.Label42_panel.Name = "Label42_panel"
		Me.Label42_panel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label42_panel.Size = New System.Drawing.Size(2000, 24)
		Me.Label42_panel.TabIndex = 47
		Me.Label42_panel.Tag = "393"
		Me.Label42_panel.Text = "RISULTATI"
		'
		'Label39
		'
		Me.Label39.AutoSize = True
		Me.Label39.BackColor = System.Drawing.Color.Transparent
		Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label39.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label39.Location = New System.Drawing.Point(372, 389)
		Me.Label39.Name = "Label39"
		Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label39.Size = New System.Drawing.Size(20, 14)
		Me.Label39.TabIndex = 46
		Me.Label39.Text = "Uh"
		'
		'Label38
		'
		Me.Label38.AutoSize = True
		Me.Label38.BackColor = System.Drawing.Color.Transparent
		Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label38.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label38.Location = New System.Drawing.Point(451, 389)
		Me.Label38.Name = "Label38"
		Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label38.Size = New System.Drawing.Size(19, 14)
		Me.Label38.TabIndex = 45
		Me.Label38.Text = "%"
		'
		'Label37
		'
		Me.Label37.AutoSize = True
		Me.Label37.BackColor = System.Drawing.Color.Transparent
		Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label37.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label37.Location = New System.Drawing.Point(372, 256)
		Me.Label37.Name = "Label37"
		Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label37.Size = New System.Drawing.Size(19, 14)
		Me.Label37.TabIndex = 44
		Me.Label37.Text = "de"
		'
		'Label36
		'
		Me.Label36.AutoSize = True
		Me.Label36.BackColor = System.Drawing.Color.Transparent
		Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label36.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label36.Location = New System.Drawing.Point(372, 282)
		Me.Label36.Name = "Label36"
		Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label36.Size = New System.Drawing.Size(25, 14)
		Me.Label36.TabIndex = 43
		Me.Label36.Text = "Mw"
		'
		'Label35
		'
		Me.Label35.AutoSize = True
		Me.Label35.BackColor = System.Drawing.Color.Transparent
		Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label35.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label35.Location = New System.Drawing.Point(372, 308)
		Me.Label35.Name = "Label35"
		Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label35.Size = New System.Drawing.Size(10, 14)
		Me.Label35.TabIndex = 42
		Me.Label35.Text = "t"
		'
		'Label34
		'
		Me.Label34.AutoSize = True
		Me.Label34.BackColor = System.Drawing.Color.Transparent
		Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label34.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label34.Location = New System.Drawing.Point(372, 336)
		Me.Label34.Name = "Label34"
		Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label34.Size = New System.Drawing.Size(19, 14)
		Me.Label34.TabIndex = 41
		Me.Label34.Text = "Th"
		'
		'Label33
		'
		Me.Label33.AutoSize = True
		Me.Label33.BackColor = System.Drawing.Color.Transparent
		Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label33.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label33.Location = New System.Drawing.Point(451, 308)
		Me.Label33.Name = "Label33"
		Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label33.Size = New System.Drawing.Size(12, 14)
		Me.Label33.TabIndex = 40
		Me.Label33.Text = "s"
		'
		'Label32
		'
		Me.Label32.AutoSize = True
		Me.Label32.BackColor = System.Drawing.Color.Transparent
		Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label32.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label32.Location = New System.Drawing.Point(451, 282)
		Me.Label32.Name = "Label32"
		Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label32.Size = New System.Drawing.Size(45, 14)
		Me.Label32.TabIndex = 39
		Me.Label32.Text = "Richter"
		'
		'Label31
		'
		Me.Label31.AutoSize = True
		Me.Label31.BackColor = System.Drawing.Color.Transparent
		Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label31.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label31.Location = New System.Drawing.Point(451, 251)
		Me.Label31.Name = "Label31"
		Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label31.Size = New System.Drawing.Size(17, 14)
		Me.Label31.TabIndex = 38
		Me.Label31.Text = "m"
		'
		'Label30
		'
		Me.Label30.AutoSize = True
		Me.Label30.BackColor = System.Drawing.Color.Transparent
		Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label30.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label30.Location = New System.Drawing.Point(43, 256)
		Me.Label30.Name = "Label30"
		Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label30.Size = New System.Drawing.Size(123, 14)
		Me.Label30.TabIndex = 37
		Me.Label30.Tag = "394"
		Me.Label30.Text = "Diametro equivalente"
		'
		'Label29
		'
		Me.Label29.AutoSize = True
		Me.Label29.BackColor = System.Drawing.Color.Transparent
		Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label29.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label29.Location = New System.Drawing.Point(43, 282)
		Me.Label29.Name = "Label29"
		Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label29.Size = New System.Drawing.Size(182, 14)
		Me.Label29.TabIndex = 36
		Me.Label29.Tag = "395"
		Me.Label29.Text = "Magnitudo del sisma di progetto"
		'
		'Label28
		'
		Me.Label28.AutoSize = True
		Me.Label28.BackColor = System.Drawing.Color.Transparent
		Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label28.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label28.Location = New System.Drawing.Point(43, 308)
		Me.Label28.Name = "Label28"
		Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label28.Size = New System.Drawing.Size(165, 14)
		Me.Label28.TabIndex = 35
		Me.Label28.Tag = "396"
		Me.Label28.Text = "Durata del sisma di progetto "
		'
		'Label27
		'
		Me.Label27.AutoSize = True
		Me.Label27.BackColor = System.Drawing.Color.Transparent
		Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label27.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label27.Location = New System.Drawing.Point(43, 336)
		Me.Label27.Name = "Label27"
		Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label27.Size = New System.Drawing.Size(179, 14)
		Me.Label27.TabIndex = 34
		Me.Label27.Tag = "397"
		Me.Label27.Text = "Fattore di tempo adimensionale"
		'
		'Label26
		'
		Me.Label26.AutoSize = True
		Me.Label26.BackColor = System.Drawing.Color.Transparent
		Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label26.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label26.Location = New System.Drawing.Point(43, 362)
		Me.Label26.Name = "Label26"
		Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label26.Size = New System.Drawing.Size(65, 14)
		Me.Label26.TabIndex = 33
		Me.Label26.Tag = "398"
		Me.Label26.Text = "Funzione F"
		'
		'Label25
		'
		Me.Label25.AutoSize = True
		Me.Label25.BackColor = System.Drawing.Color.Transparent
		Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label25.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.Location = New System.Drawing.Point(43, 389)
		Me.Label25.Name = "Label25"
		Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label25.Size = New System.Drawing.Size(170, 14)
		Me.Label25.TabIndex = 32
		Me.Label25.Tag = "399"
		Me.Label25.Text = "Grado di consolidazione medio"
		'
		'Image1
		'
		Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image1.Location = New System.Drawing.Point(516, 248)
		Me.Image1.Name = "Image1"
		Me.Image1.Size = New System.Drawing.Size(211, 137)
		Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.Image1.TabIndex = 79
		Me.Image1.TabStop = False
		'
		'Label16
		'
		Me.Label16.BackColor = System.Drawing.Color.Transparent
		Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label16.Location = New System.Drawing.Point(741, 246)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(67, 19)
		Me.Label16.TabIndex = 31
		Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label16.Visible = False
		'
		'Label17
		'
		Me.Label17.BackColor = System.Drawing.Color.Transparent
		Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label17.Location = New System.Drawing.Point(741, 274)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.Size = New System.Drawing.Size(67, 19)
		Me.Label17.TabIndex = 30
		Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label17.Visible = False
		'
		'Label23_panel
		'
		Me.Label23_panel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Label23_panel.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label23_panel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23_panel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Label23_panel.Location = New System.Drawing.Point(7, 7)
		Me.Label23_panel.Name = "Label23_panel"
		Me.Label23_panel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label23_panel.Size = New System.Drawing.Size(2000, 24)
		Me.Label23_panel.TabIndex = 26
		Me.Label23_panel.Tag = "386"
		Me.Label23_panel.Text = "DRENI O PALI DI GHIAIA"
		'
		'Label18
		'
		Me.Label18.AutoSize = True
		Me.Label18.BackColor = System.Drawing.Color.Transparent
		Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label18.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label18.Location = New System.Drawing.Point(372, 78)
		Me.Label18.Name = "Label18"
		Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label18.Size = New System.Drawing.Size(24, 14)
		Me.Label18.TabIndex = 25
		Me.Label18.Text = "dw"
		'
		'LabelInterasse
		'
		Me.LabelInterasse.AutoSize = True
		Me.LabelInterasse.BackColor = System.Drawing.Color.Transparent
		Me.LabelInterasse.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelInterasse.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelInterasse.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LabelInterasse.Location = New System.Drawing.Point(372, 105)
		Me.LabelInterasse.Name = "LabelInterasse"
		Me.LabelInterasse.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelInterasse.Size = New System.Drawing.Size(14, 14)
		Me.LabelInterasse.TabIndex = 24
		Me.LabelInterasse.Text = "S"
		'
		'LabelDistanzaEpicentrale
		'
		Me.LabelDistanzaEpicentrale.AutoSize = True
		Me.LabelDistanzaEpicentrale.BackColor = System.Drawing.Color.Transparent
		Me.LabelDistanzaEpicentrale.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelDistanzaEpicentrale.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelDistanzaEpicentrale.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LabelDistanzaEpicentrale.Location = New System.Drawing.Point(372, 132)
		Me.LabelDistanzaEpicentrale.Name = "LabelDistanzaEpicentrale"
		Me.LabelDistanzaEpicentrale.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelDistanzaEpicentrale.Size = New System.Drawing.Size(14, 14)
		Me.LabelDistanzaEpicentrale.TabIndex = 23
		Me.LabelDistanzaEpicentrale.Text = "R"
		'
		'Label15
		'
		Me.Label15.AutoSize = True
		Me.Label15.BackColor = System.Drawing.Color.Transparent
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(372, 159)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.Size = New System.Drawing.Size(20, 14)
		Me.Label15.TabIndex = 22
		Me.Label15.Text = "kh"
		'
		'Label13
		'
		Me.Label13.AutoSize = True
		Me.Label13.BackColor = System.Drawing.Color.Transparent
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(372, 186)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(23, 14)
		Me.Label13.TabIndex = 21
		Me.Label13.Text = "mv"
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.BackColor = System.Drawing.Color.Transparent
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(451, 185)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(44, 14)
		Me.Label12.TabIndex = 18
		Me.Label12.Text = "mq/KN"
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.BackColor = System.Drawing.Color.Transparent
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(451, 77)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(17, 14)
		Me.Label11.TabIndex = 16
		Me.Label11.Text = "m"
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.BackColor = System.Drawing.Color.Transparent
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(451, 104)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(17, 14)
		Me.Label10.TabIndex = 14
		Me.Label10.Text = "m"
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.Color.Transparent
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(451, 131)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(24, 14)
		Me.Label9.TabIndex = 12
		Me.Label9.Text = "Km"
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.Color.Transparent
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(451, 158)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(27, 14)
		Me.Label8.TabIndex = 10
		Me.Label8.Text = "m/s"
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.Color.Transparent
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(43, 159)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(215, 14)
		Me.Label7.TabIndex = 8
		Me.Label7.Tag = "391"
		Me.Label7.Text = "Coefficiente di permeabilità orizzontale"
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(43, 132)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(119, 14)
		Me.Label5.TabIndex = 7
		Me.Label5.Tag = "390"
		Me.Label5.Text = "Distanza epicentrale "
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(43, 49)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(122, 14)
		Me.Label4.TabIndex = 6
		Me.Label4.Tag = "387"
		Me.Label4.Text = "Disposizione dei dreni"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(43, 105)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(112, 14)
		Me.Label3.TabIndex = 5
		Me.Label3.Tag = "389"
		Me.Label3.Text = "Interasse dei dreni "
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(43, 78)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(107, 14)
		Me.Label2.TabIndex = 4
		Me.Label2.Tag = "388"
		Me.Label2.Text = "Diametro dei dreni"
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(43, 186)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(232, 14)
		Me.Label6.TabIndex = 1
		Me.Label6.Tag = "392"
		Me.Label6.Text = "Coefficiente di compressibilità volumetrica"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label1.Location = New System.Drawing.Point(138, 573)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(277, 23)
		Me.Label1.TabIndex = 0
		Me.Label1.Tag = "385"
		Me.Label1.Text = "Interventi di stabilizzazione"
		Me.Label1.Visible = False
		'
		'Image2
		'
		Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
		Me.Image2.Location = New System.Drawing.Point(89, 573)
		Me.Image2.Name = "Image2"
		Me.Image2.Size = New System.Drawing.Size(32, 32)
		Me.Image2.TabIndex = 80
		Me.Image2.TabStop = False
		Me.Image2.Visible = False
		'
		'FRM_INTERVENTI
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.White
		Me.Controls.Add(Me.Pict_Graph)
		Me.Controls.Add(Me.Pict_Esporta)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.Combodisposizione)
		Me.Controls.Add(Me.Textdiametro)
		Me.Controls.Add(Me.Textinterasse)
		Me.Controls.Add(Me.Textdistanzaepicentrale)
		Me.Controls.Add(Me.Textpermeabilita)
		Me.Controls.Add(Me.Textcompressibilita)
		Me.Controls.Add(Me.Labeldiametroequivalente)
		Me.Controls.Add(Me.Labelmagnitudo)
		Me.Controls.Add(Me.Labelduratasisma)
		Me.Controls.Add(Me.Labelfattoretempo)
		Me.Controls.Add(Me.Labelfunzionef)
		Me.Controls.Add(Me.Labelgradoconsolidazione)
		Me.Controls.Add(Me.PushButtonReport)
		Me.Controls.Add(Me.PushButtonVerifica)
		Me.Controls.Add(Me.LabelVersione)
		Me.Controls.Add(Me.Imageversione)
		Me.Controls.Add(Me.ImageM)
		Me.Controls.Add(Me.ImageQ)
		Me.Controls.Add(Me.Label14)
		Me.Controls.Add(Me.Label42_panel)
		Me.Controls.Add(Me.Label39)
		Me.Controls.Add(Me.Label38)
		Me.Controls.Add(Me.Label37)
		Me.Controls.Add(Me.Label36)
		Me.Controls.Add(Me.Label35)
		Me.Controls.Add(Me.Label34)
		Me.Controls.Add(Me.Label33)
		Me.Controls.Add(Me.Label32)
		Me.Controls.Add(Me.Label31)
		Me.Controls.Add(Me.Label30)
		Me.Controls.Add(Me.Label29)
		Me.Controls.Add(Me.Label28)
		Me.Controls.Add(Me.Label27)
		Me.Controls.Add(Me.Label26)
		Me.Controls.Add(Me.Label25)
		Me.Controls.Add(Me.Image1)
		Me.Controls.Add(Me.Label16)
		Me.Controls.Add(Me.Label17)
		Me.Controls.Add(Me.Label23_panel)
		Me.Controls.Add(Me.Label18)
		Me.Controls.Add(Me.LabelInterasse)
		Me.Controls.Add(Me.LabelDistanzaEpicentrale)
		Me.Controls.Add(Me.Label15)
		Me.Controls.Add(Me.Label13)
		Me.Controls.Add(Me.Label12)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Image2)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Name = "FRM_INTERVENTI"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Size = New System.Drawing.Size(1341, 926)
		Me.Pict_Graph.ResumeLayout(False)
		Me.Container_Renamed.ResumeLayout(False)
		CType(Me.canvas, System.ComponentModel.ISupportInitialize).EndInit()
		Me.PictBG.ResumeLayout(False)
		Me.PictBG.PerformLayout()
		Me.Pict_Esporta.ResumeLayout(False)
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		CType(Me.Imageversione, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImageM, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImageQ, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents TXTextControl1 As TXTextControl.TextControl
End Class
