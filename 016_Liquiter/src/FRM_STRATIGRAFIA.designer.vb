<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_STRATIGRAFIA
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
	Public WithEvents LbGraFicoEsci As System.Windows.Forms.Label
	Public WithEvents LbGraFicoCopia As System.Windows.Forms.Label
	Public WithEvents LbGraFicoStampa As System.Windows.Forms.Label
	Public WithEvents LbGraFicoEsporta As System.Windows.Forms.Label
	Public WithEvents PictBG As System.Windows.Forms.Panel
	Public WithEvents Pict_Graph As System.Windows.Forms.Panel
	Public WithEvents ComboZoom As System.Windows.Forms.ComboBox
	Public WithEvents LbEsci As System.Windows.Forms.Label
	Public WithEvents LbSalva As System.Windows.Forms.Label
	Public WithEvents Lbzoom As System.Windows.Forms.Label
	Public WithEvents PictB As System.Windows.Forms.Panel
	Public WithEvents Pict_Esporta As System.Windows.Forms.Panel
	Public WithEvents TextBox_Descrizione As System.Windows.Forms.TextBox
	Public WithEvents PushButtonReport As System.Windows.Forms.Button
	Public WithEvents CheckBoxNspt As System.Windows.Forms.CheckBox
	Public WithEvents CheckBoxQc As System.Windows.Forms.CheckBox
	Public WithEvents CheckBoxVs As System.Windows.Forms.CheckBox
	Public WithEvents GroupBoxGrafico As System.Windows.Forms.GroupBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Image2 As System.Windows.Forms.PictureBox
	Public WithEvents LabelParametri_panel As System.Windows.Forms.Label
	Public WithEvents LabeldDescrizione As System.Windows.Forms.Label
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_STRATIGRAFIA))
		Me.Pict_Graph = New System.Windows.Forms.Panel()
		Me.VD = New VectorDraw.Professional.Control.VectorDrawBaseControl()
		Me.PictBG = New System.Windows.Forms.Panel()
		Me.LbGraFicoEsci = New System.Windows.Forms.Label()
		Me.LbGraFicoCopia = New System.Windows.Forms.Label()
		Me.LbGraFicoStampa = New System.Windows.Forms.Label()
		Me.LbGraFicoEsporta = New System.Windows.Forms.Label()
		Me.Pict_Esporta = New System.Windows.Forms.Panel()
		Me.TXTextControl1 = New TXTextControl.TextControl()
		Me.PictB = New System.Windows.Forms.Panel()
		Me.ComboZoom = New System.Windows.Forms.ComboBox()
		Me.LbEsci = New System.Windows.Forms.Label()
		Me.LbSalva = New System.Windows.Forms.Label()
		Me.Lbzoom = New System.Windows.Forms.Label()
		Me.TextBox_Descrizione = New System.Windows.Forms.TextBox()
		Me.PushButtonReport = New System.Windows.Forms.Button()
		Me.GroupBoxGrafico = New System.Windows.Forms.GroupBox()
		Me.CheckBoxNspt = New System.Windows.Forms.CheckBox()
		Me.CheckBoxQc = New System.Windows.Forms.CheckBox()
		Me.CheckBoxVs = New System.Windows.Forms.CheckBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Image2 = New System.Windows.Forms.PictureBox()
		Me.LabelParametri_panel = New System.Windows.Forms.Label()
		Me.LabeldDescrizione = New System.Windows.Forms.Label()
		Me.Image1 = New System.Windows.Forms.PictureBox()
		Me.PushButtonGrafico = New System.Windows.Forms.Button()
		Me.gr1 = New C1.Win.C1FlexGrid.C1FlexGrid()
		Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
		Me.Panel2 = New System.Windows.Forms.Panel()
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.Pict_Graph.SuspendLayout()
		Me.PictBG.SuspendLayout()
		Me.Pict_Esporta.SuspendLayout()
		Me.PictB.SuspendLayout()
		Me.GroupBoxGrafico.SuspendLayout()
		CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.gr1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TableLayoutPanel1.SuspendLayout()
		Me.Panel2.SuspendLayout()
		Me.Panel1.SuspendLayout()
		Me.SuspendLayout()
		'
		'Pict_Graph
		'
		Me.Pict_Graph.BackColor = System.Drawing.SystemColors.Control
		Me.Pict_Graph.Controls.Add(Me.VD)
		Me.Pict_Graph.Controls.Add(Me.PictBG)
		Me.Pict_Graph.Cursor = System.Windows.Forms.Cursors.Default
		Me.Pict_Graph.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Pict_Graph.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Pict_Graph.Location = New System.Drawing.Point(555, 533)
		Me.Pict_Graph.Name = "Pict_Graph"
		Me.Pict_Graph.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Pict_Graph.Size = New System.Drawing.Size(433, 340)
		Me.Pict_Graph.TabIndex = 12
		Me.Pict_Graph.TabStop = True
		Me.Pict_Graph.Visible = False
		'
		'VD
		'
		Me.VD.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
		Me.VD.AllowDrop = True
		Me.VD.Cursor = System.Windows.Forms.Cursors.Default
		Me.VD.Location = New System.Drawing.Point(52, 34)
		Me.VD.Name = "VD"
		Me.VD.Size = New System.Drawing.Size(163, 161)
		Me.VD.TabIndex = 32
		'
		'PictBG
		'
		Me.PictBG.BackColor = System.Drawing.SystemColors.Window
		Me.PictBG.Controls.Add(Me.LbGraFicoEsci)
		Me.PictBG.Controls.Add(Me.LbGraFicoCopia)
		Me.PictBG.Controls.Add(Me.LbGraFicoStampa)
		Me.PictBG.Controls.Add(Me.LbGraFicoEsporta)
		Me.PictBG.Cursor = System.Windows.Forms.Cursors.Default
		Me.PictBG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PictBG.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PictBG.Location = New System.Drawing.Point(18, 10)
		Me.PictBG.Name = "PictBG"
		Me.PictBG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PictBG.Size = New System.Drawing.Size(333, 15)
		Me.PictBG.TabIndex = 13
		Me.PictBG.TabStop = True
		Me.PictBG.Visible = False
		'
		'LbGraFicoEsci
		'
		Me.LbGraFicoEsci.AutoSize = True
		Me.LbGraFicoEsci.BackColor = System.Drawing.Color.Transparent
		Me.LbGraFicoEsci.Cursor = System.Windows.Forms.Cursors.Default
		Me.LbGraFicoEsci.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbGraFicoEsci.ForeColor = System.Drawing.Color.White
		Me.LbGraFicoEsci.Location = New System.Drawing.Point(212, 29)
		Me.LbGraFicoEsci.Name = "LbGraFicoEsci"
		Me.LbGraFicoEsci.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LbGraFicoEsci.Size = New System.Drawing.Size(29, 14)
		Me.LbGraFicoEsci.TabIndex = 17
		Me.LbGraFicoEsci.Text = "Esci"
		'
		'LbGraFicoCopia
		'
		Me.LbGraFicoCopia.AutoSize = True
		Me.LbGraFicoCopia.BackColor = System.Drawing.Color.Transparent
		Me.LbGraFicoCopia.Cursor = System.Windows.Forms.Cursors.Default
		Me.LbGraFicoCopia.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbGraFicoCopia.ForeColor = System.Drawing.Color.White
		Me.LbGraFicoCopia.Location = New System.Drawing.Point(31, 29)
		Me.LbGraFicoCopia.Name = "LbGraFicoCopia"
		Me.LbGraFicoCopia.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LbGraFicoCopia.Size = New System.Drawing.Size(41, 14)
		Me.LbGraFicoCopia.TabIndex = 16
		Me.LbGraFicoCopia.Text = "Copia"
		'
		'LbGraFicoStampa
		'
		Me.LbGraFicoStampa.AutoSize = True
		Me.LbGraFicoStampa.BackColor = System.Drawing.Color.Transparent
		Me.LbGraFicoStampa.Cursor = System.Windows.Forms.Cursors.Default
		Me.LbGraFicoStampa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbGraFicoStampa.ForeColor = System.Drawing.Color.White
		Me.LbGraFicoStampa.Location = New System.Drawing.Point(81, 29)
		Me.LbGraFicoStampa.Name = "LbGraFicoStampa"
		Me.LbGraFicoStampa.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LbGraFicoStampa.Size = New System.Drawing.Size(54, 14)
		Me.LbGraFicoStampa.TabIndex = 15
		Me.LbGraFicoStampa.Text = "Stampa"
		'
		'LbGraFicoEsporta
		'
		Me.LbGraFicoEsporta.AutoSize = True
		Me.LbGraFicoEsporta.BackColor = System.Drawing.Color.Transparent
		Me.LbGraFicoEsporta.Cursor = System.Windows.Forms.Cursors.Default
		Me.LbGraFicoEsporta.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbGraFicoEsporta.ForeColor = System.Drawing.Color.White
		Me.LbGraFicoEsporta.Location = New System.Drawing.Point(147, 29)
		Me.LbGraFicoEsporta.Name = "LbGraFicoEsporta"
		Me.LbGraFicoEsporta.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LbGraFicoEsporta.Size = New System.Drawing.Size(54, 14)
		Me.LbGraFicoEsporta.TabIndex = 14
		Me.LbGraFicoEsporta.Text = "Esporta"
		'
		'Pict_Esporta
		'
		Me.Pict_Esporta.BackColor = System.Drawing.SystemColors.Control
		Me.Pict_Esporta.Controls.Add(Me.TXTextControl1)
		Me.Pict_Esporta.Controls.Add(Me.PictB)
		Me.Pict_Esporta.Cursor = System.Windows.Forms.Cursors.Default
		Me.Pict_Esporta.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Pict_Esporta.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Pict_Esporta.Location = New System.Drawing.Point(36, 533)
		Me.Pict_Esporta.Name = "Pict_Esporta"
		Me.Pict_Esporta.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Pict_Esporta.Size = New System.Drawing.Size(487, 340)
		Me.Pict_Esporta.TabIndex = 5
		Me.Pict_Esporta.TabStop = True
		Me.Pict_Esporta.Visible = False
		'
		'TXTextControl1
		'
		Me.TXTextControl1.Font = New System.Drawing.Font("Arial", 10.0!)
		Me.TXTextControl1.Location = New System.Drawing.Point(8, 34)
		Me.TXTextControl1.Name = "TXTextControl1"
		Me.TXTextControl1.PageMargins.Bottom = 79
		Me.TXTextControl1.PageMargins.Left = 79
		Me.TXTextControl1.PageMargins.Right = 79
		Me.TXTextControl1.PageMargins.Top = 79
		Me.TXTextControl1.Size = New System.Drawing.Size(255, 211)
		Me.TXTextControl1.TabIndex = 13
		Me.TXTextControl1.ViewMode = TXTextControl.ViewMode.PrintLayout
		'
		'PictB
		'
		Me.PictB.BackColor = System.Drawing.SystemColors.Window
		Me.PictB.Controls.Add(Me.ComboZoom)
		Me.PictB.Controls.Add(Me.LbEsci)
		Me.PictB.Controls.Add(Me.LbSalva)
		Me.PictB.Controls.Add(Me.Lbzoom)
		Me.PictB.Cursor = System.Windows.Forms.Cursors.Default
		Me.PictB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PictB.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PictB.Location = New System.Drawing.Point(5, 10)
		Me.PictB.Name = "PictB"
		Me.PictB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PictB.Size = New System.Drawing.Size(479, 15)
		Me.PictB.TabIndex = 6
		Me.PictB.TabStop = True
		'
		'ComboZoom
		'
		Me.ComboZoom.BackColor = System.Drawing.SystemColors.Window
		Me.ComboZoom.Cursor = System.Windows.Forms.Cursors.Default
		Me.ComboZoom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ComboZoom.ForeColor = System.Drawing.Color.Black
		Me.ComboZoom.Location = New System.Drawing.Point(125, 24)
		Me.ComboZoom.Name = "ComboZoom"
		Me.ComboZoom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ComboZoom.Size = New System.Drawing.Size(99, 22)
		Me.ComboZoom.TabIndex = 7
		Me.ComboZoom.Text = "ComboBox1"
		'
		'LbEsci
		'
		Me.LbEsci.BackColor = System.Drawing.Color.Transparent
		Me.LbEsci.Cursor = System.Windows.Forms.Cursors.Default
		Me.LbEsci.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbEsci.ForeColor = System.Drawing.Color.White
		Me.LbEsci.Location = New System.Drawing.Point(250, 29)
		Me.LbEsci.Name = "LbEsci"
		Me.LbEsci.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LbEsci.Size = New System.Drawing.Size(46, 16)
		Me.LbEsci.TabIndex = 10
		Me.LbEsci.Text = "Chiudi"
		'
		'LbSalva
		'
		Me.LbSalva.BackColor = System.Drawing.Color.Transparent
		Me.LbSalva.Cursor = System.Windows.Forms.Cursors.Default
		Me.LbSalva.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbSalva.ForeColor = System.Drawing.Color.White
		Me.LbSalva.Location = New System.Drawing.Point(25, 29)
		Me.LbSalva.Name = "LbSalva"
		Me.LbSalva.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LbSalva.Size = New System.Drawing.Size(31, 16)
		Me.LbSalva.TabIndex = 9
		Me.LbSalva.Text = "Salva"
		'
		'Lbzoom
		'
		Me.Lbzoom.BackColor = System.Drawing.Color.Transparent
		Me.Lbzoom.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbzoom.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lbzoom.ForeColor = System.Drawing.Color.White
		Me.Lbzoom.Location = New System.Drawing.Point(70, 29)
		Me.Lbzoom.Name = "Lbzoom"
		Me.Lbzoom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbzoom.Size = New System.Drawing.Size(36, 16)
		Me.Lbzoom.TabIndex = 8
		Me.Lbzoom.Text = "Zoom"
		'
		'TextBox_Descrizione
		'
		Me.TextBox_Descrizione.AcceptsReturn = True
		Me.TextBox_Descrizione.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.TextBox_Descrizione.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox_Descrizione.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox_Descrizione.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TextBox_Descrizione.ForeColor = System.Drawing.Color.Black
		Me.TextBox_Descrizione.Location = New System.Drawing.Point(122, 8)
		Me.TextBox_Descrizione.MaxLength = 0
		Me.TextBox_Descrizione.Name = "TextBox_Descrizione"
		Me.TextBox_Descrizione.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox_Descrizione.Size = New System.Drawing.Size(378, 22)
		Me.TextBox_Descrizione.TabIndex = 1
		'
		'PushButtonReport
		'
		Me.PushButtonReport.BackColor = System.Drawing.SystemColors.Control
		Me.PushButtonReport.Cursor = System.Windows.Forms.Cursors.Default
		Me.PushButtonReport.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.PushButtonReport.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PushButtonReport.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PushButtonReport.Location = New System.Drawing.Point(398, 18)
		Me.PushButtonReport.Name = "PushButtonReport"
		Me.PushButtonReport.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PushButtonReport.Size = New System.Drawing.Size(123, 25)
		Me.PushButtonReport.TabIndex = 19
		Me.PushButtonReport.Text = "Report"
		Me.PushButtonReport.UseVisualStyleBackColor = False
		'
		'GroupBoxGrafico
		'
		Me.GroupBoxGrafico.BackColor = System.Drawing.Color.Transparent
		Me.GroupBoxGrafico.Controls.Add(Me.CheckBoxNspt)
		Me.GroupBoxGrafico.Controls.Add(Me.CheckBoxQc)
		Me.GroupBoxGrafico.Controls.Add(Me.CheckBoxVs)
		Me.GroupBoxGrafico.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBoxGrafico.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBoxGrafico.Location = New System.Drawing.Point(3, 3)
		Me.GroupBoxGrafico.Name = "GroupBoxGrafico"
		Me.GroupBoxGrafico.Padding = New System.Windows.Forms.Padding(0)
		Me.GroupBoxGrafico.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBoxGrafico.Size = New System.Drawing.Size(285, 57)
		Me.GroupBoxGrafico.TabIndex = 20
		Me.GroupBoxGrafico.TabStop = False
		Me.GroupBoxGrafico.Text = "Grafico"
		'
		'CheckBoxNspt
		'
		Me.CheckBoxNspt.AutoSize = True
		Me.CheckBoxNspt.BackColor = System.Drawing.Color.Transparent
		Me.CheckBoxNspt.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBoxNspt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBoxNspt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBoxNspt.Location = New System.Drawing.Point(42, 18)
		Me.CheckBoxNspt.Name = "CheckBoxNspt"
		Me.CheckBoxNspt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBoxNspt.Size = New System.Drawing.Size(56, 18)
		Me.CheckBoxNspt.TabIndex = 21
		Me.CheckBoxNspt.Text = "NSPT"
		Me.CheckBoxNspt.UseVisualStyleBackColor = False
		'
		'CheckBoxQc
		'
		Me.CheckBoxQc.AutoSize = True
		Me.CheckBoxQc.BackColor = System.Drawing.Color.Transparent
		Me.CheckBoxQc.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBoxQc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBoxQc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBoxQc.Location = New System.Drawing.Point(122, 18)
		Me.CheckBoxQc.Name = "CheckBoxQc"
		Me.CheckBoxQc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBoxQc.Size = New System.Drawing.Size(41, 18)
		Me.CheckBoxQc.TabIndex = 22
		Me.CheckBoxQc.Text = "Qc"
		Me.CheckBoxQc.UseVisualStyleBackColor = False
		'
		'CheckBoxVs
		'
		Me.CheckBoxVs.AutoSize = True
		Me.CheckBoxVs.BackColor = System.Drawing.Color.Transparent
		Me.CheckBoxVs.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBoxVs.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBoxVs.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBoxVs.Location = New System.Drawing.Point(192, 18)
		Me.CheckBoxVs.Name = "CheckBoxVs"
		Me.CheckBoxVs.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBoxVs.Size = New System.Drawing.Size(39, 18)
		Me.CheckBoxVs.TabIndex = 23
		Me.CheckBoxVs.Text = "Vs"
		Me.CheckBoxVs.UseVisualStyleBackColor = False
		'
		'Label1
		'
		Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(536, 11)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(110, 14)
		Me.Label1.TabIndex = 24
		Me.Label1.Text = "Importa stratigrafia"
		'
		'Image2
		'
		Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
		Me.Image2.Location = New System.Drawing.Point(506, 9)
		Me.Image2.Name = "Image2"
		Me.Image2.Size = New System.Drawing.Size(24, 26)
		Me.Image2.TabIndex = 27
		Me.Image2.TabStop = False
		'
		'LabelParametri_panel
		'
		Me.LabelParametri_panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.LabelParametri_panel.AutoSize = True
		Me.LabelParametri_panel.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
		Me.LabelParametri_panel.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelParametri_panel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelParametri_panel.ForeColor = System.Drawing.Color.FromArgb(128, 128, 128)
		Me.LabelParametri_panel.Location = New System.Drawing.Point(4, 3)
		Me.LabelParametri_panel.Margin = New System.Windows.Forms.Padding(4, 3, 3, 3)
		Me.LabelParametri_panel.Name = "LabelParametri_panel"
		Me.LabelParametri_panel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelParametri_panel.Size = New System.Drawing.Size(787, 14)
		Me.LabelParametri_panel.TabIndex = 3
		Me.LabelParametri_panel.Tag = "282"
		Me.LabelParametri_panel.Text = "PARAMETRI GEOTECNICI"
		Me.LabelParametri_panel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'LabeldDescrizione
		'
		Me.LabeldDescrizione.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.LabeldDescrizione.AutoSize = True
		Me.LabeldDescrizione.BackColor = System.Drawing.Color.Transparent
		Me.LabeldDescrizione.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabeldDescrizione.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabeldDescrizione.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LabeldDescrizione.Location = New System.Drawing.Point(49, 11)
		Me.LabeldDescrizione.Name = "LabeldDescrizione"
		Me.LabeldDescrizione.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabeldDescrizione.Size = New System.Drawing.Size(67, 14)
		Me.LabeldDescrizione.TabIndex = 2
		Me.LabeldDescrizione.Tag = "283"
		Me.LabeldDescrizione.Text = "Descrizione"
		'
		'Image1
		'
		Me.Image1.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
		Me.Image1.Location = New System.Drawing.Point(3, 3)
		Me.Image1.Name = "Image1"
		Me.Image1.Size = New System.Drawing.Size(40, 36)
		Me.Image1.TabIndex = 28
		Me.Image1.TabStop = False
		'
		'PushButtonGrafico
		'
		Me.PushButtonGrafico.BackColor = System.Drawing.SystemColors.Control
		Me.PushButtonGrafico.Cursor = System.Windows.Forms.Cursors.Default
		Me.PushButtonGrafico.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.PushButtonGrafico.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PushButtonGrafico.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PushButtonGrafico.Location = New System.Drawing.Point(294, 18)
		Me.PushButtonGrafico.Name = "PushButtonGrafico"
		Me.PushButtonGrafico.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PushButtonGrafico.Size = New System.Drawing.Size(98, 25)
		Me.PushButtonGrafico.TabIndex = 29
		Me.PushButtonGrafico.Text = "Grafico"
		Me.PushButtonGrafico.UseVisualStyleBackColor = False
		'
		'gr1
		'
		Me.gr1.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Both
		Me.gr1.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
		Me.gr1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
		Me.gr1.ColumnInfo = "15,1,0,0,0,125,Columns:"
		Me.gr1.Font = New System.Drawing.Font("Tahoma", 9.0!)
		Me.gr1.Location = New System.Drawing.Point(3, 89)
		Me.gr1.Name = "gr1"
		Me.gr1.Rows.Count = 2000
		Me.gr1.Rows.DefaultSize = 25
		Me.gr1.Size = New System.Drawing.Size(490, 207)
		Me.gr1.StyleInfo = resources.GetString("gr1.StyleInfo")
		Me.gr1.TabIndex = 30
		'
		'TableLayoutPanel1
		'
		Me.TableLayoutPanel1.ColumnCount = 1
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
		Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
		Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 3)
		Me.TableLayoutPanel1.Controls.Add(Me.LabelParametri_panel, 0, 0)
		Me.TableLayoutPanel1.Controls.Add(Me.gr1, 0, 2)
		Me.TableLayoutPanel1.Location = New System.Drawing.Point(30, 12)
		Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
		Me.TableLayoutPanel1.RowCount = 4
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 24.75248!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.24753!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 319.0!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
		Me.TableLayoutPanel1.Size = New System.Drawing.Size(794, 476)
		Me.TableLayoutPanel1.TabIndex = 31
		'
		'Panel2
		'
		Me.Panel2.Controls.Add(Me.Label1)
		Me.Panel2.Controls.Add(Me.TextBox_Descrizione)
		Me.Panel2.Controls.Add(Me.Image2)
		Me.Panel2.Controls.Add(Me.Image1)
		Me.Panel2.Controls.Add(Me.LabeldDescrizione)
		Me.Panel2.Location = New System.Drawing.Point(3, 24)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Size = New System.Drawing.Size(683, 47)
		Me.Panel2.TabIndex = 32
		'
		'Panel1
		'
		Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Panel1.Controls.Add(Me.GroupBoxGrafico)
		Me.Panel1.Controls.Add(Me.PushButtonGrafico)
		Me.Panel1.Controls.Add(Me.PushButtonReport)
		Me.Panel1.Location = New System.Drawing.Point(3, 408)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(788, 63)
		Me.Panel1.TabIndex = 32
		'
		'FRM_STRATIGRAFIA
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.White
		Me.Controls.Add(Me.Pict_Graph)
		Me.Controls.Add(Me.Pict_Esporta)
		Me.Controls.Add(Me.TableLayoutPanel1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Name = "FRM_STRATIGRAFIA"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Size = New System.Drawing.Size(1760, 895)
		Me.Pict_Graph.ResumeLayout(False)
		Me.PictBG.ResumeLayout(False)
		Me.PictBG.PerformLayout()
		Me.Pict_Esporta.ResumeLayout(False)
		Me.PictB.ResumeLayout(False)
		Me.GroupBoxGrafico.ResumeLayout(False)
		Me.GroupBoxGrafico.PerformLayout()
		CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.gr1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TableLayoutPanel1.ResumeLayout(False)
		Me.TableLayoutPanel1.PerformLayout()
		Me.Panel2.ResumeLayout(False)
		Me.Panel2.PerformLayout()
		Me.Panel1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents PushButtonGrafico As System.Windows.Forms.Button
	Friend WithEvents gr1 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents TXTextControl1 As TXTextControl.TextControl
    Friend WithEvents VD As VectorDraw.Professional.Control.VectorDrawBaseControl
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
#End Region 
End Class
