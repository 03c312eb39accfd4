<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_SEMPL_SEED
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer
    Public WithEvents ComboZoom As System.Windows.Forms.ComboBox
    Public WithEvents Lbzoom As System.Windows.Forms.Label
    Public WithEvents LbSalva As System.Windows.Forms.Label
    Public WithEvents LbEsci As System.Windows.Forms.Label
    Public WithEvents PictB As System.Windows.Forms.Panel
    Public WithEvents Pict_Esporta As System.Windows.Forms.Panel
    Public WithEvents PushButtonGrafico As System.Windows.Forms.Button
    Public WithEvents PushButtonReport As System.Windows.Forms.Button
    Public WithEvents PushButtonVerifica As System.Windows.Forms.Button
    Public WithEvents PushButton1 As System.Windows.Forms.Button
    Public WithEvents LabelInfo_panel As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Image2 As System.Windows.Forms.PictureBox
    ' Requirido da progettazione si possono modificare utilizzando Progettazione di Windows
    ' Non utilizzare il Codice di modifica
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_SEMPL_SEED))
        Me.Pict_Esporta = New System.Windows.Forms.Panel()
        Me.TXTextControl1 = New TXTextControl.TextControl()
        Me.PictB = New System.Windows.Forms.Panel()
        Me.ComboZoom = New System.Windows.Forms.ComboBox()
        Me.Lbzoom = New System.Windows.Forms.Label()
        Me.LbSalva = New System.Windows.Forms.Label()
        Me.LbEsci = New System.Windows.Forms.Label()
        Me.PushButtonGrafico = New System.Windows.Forms.Button()
        Me.PushButtonReport = New System.Windows.Forms.Button()
        Me.PushButtonVerifica = New System.Windows.Forms.Button()
        Me.PushButton1 = New System.Windows.Forms.Button()
        Me.LabelInfo_panel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Image2 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.LabelCS = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Option2 = New System.Windows.Forms.RadioButton()
        Me.Option1 = New System.Windows.Forms.RadioButton()
        Me.ComboER2 = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextDiametroforo = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.LabelCb1 = New System.Windows.Forms.Label()
        Me.LabelCe1 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LabelMSF = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.gr3 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.gr2 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.grtemp = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.VD = New VectorDraw.Professional.Control.VectorDrawBaseControl()
        Me.Pict_Graph = New System.Windows.Forms.Panel()
        Me.PictBG = New System.Windows.Forms.Panel()
        Me.LbGraFicoEsci = New System.Windows.Forms.Label()
        Me.LbGraFicoCopia = New System.Windows.Forms.Label()
        Me.LbGraFicoStampa = New System.Windows.Forms.Label()
        Me.LbGraFicoEsporta = New System.Windows.Forms.Label()
        Me.Pict_Esporta.SuspendLayout()
        Me.PictB.SuspendLayout()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.gr3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gr2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grtemp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pict_Graph.SuspendLayout()
        Me.PictBG.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pict_Esporta
        '
        Me.Pict_Esporta.BackColor = System.Drawing.SystemColors.Control
        Me.Pict_Esporta.Controls.Add(Me.TXTextControl1)
        Me.Pict_Esporta.Controls.Add(Me.PictB)
        Me.Pict_Esporta.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pict_Esporta.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pict_Esporta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pict_Esporta.Location = New System.Drawing.Point(92, 530)
        Me.Pict_Esporta.Name = "Pict_Esporta"
        Me.Pict_Esporta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pict_Esporta.Size = New System.Drawing.Size(492, 240)
        Me.Pict_Esporta.TabIndex = 18
        Me.Pict_Esporta.TabStop = True
        Me.Pict_Esporta.Visible = False
        '
        'TXTextControl1
        '
        Me.TXTextControl1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TXTextControl1.Location = New System.Drawing.Point(48, 39)
        Me.TXTextControl1.Name = "TXTextControl1"
        Me.TXTextControl1.PageMargins.Bottom = 79
        Me.TXTextControl1.PageMargins.Left = 79
        Me.TXTextControl1.PageMargins.Right = 79
        Me.TXTextControl1.PageMargins.Top = 79
        Me.TXTextControl1.Size = New System.Drawing.Size(201, 154)
        Me.TXTextControl1.TabIndex = 20
        Me.TXTextControl1.ViewMode = TXTextControl.ViewMode.PrintLayout
        '
        'PictB
        '
        Me.PictB.BackColor = System.Drawing.SystemColors.Window
        Me.PictB.Controls.Add(Me.ComboZoom)
        Me.PictB.Controls.Add(Me.Lbzoom)
        Me.PictB.Controls.Add(Me.LbSalva)
        Me.PictB.Controls.Add(Me.LbEsci)
        Me.PictB.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PictB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PictB.Location = New System.Drawing.Point(5, 10)
        Me.PictB.Name = "PictB"
        Me.PictB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PictB.Size = New System.Drawing.Size(469, 23)
        Me.PictB.TabIndex = 19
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
        Me.ComboZoom.TabIndex = 24
        Me.ComboZoom.Text = "ComboBox1"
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
        Me.Lbzoom.TabIndex = 22
        Me.Lbzoom.Text = "Zoom"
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
        Me.LbSalva.TabIndex = 21
        Me.LbSalva.Text = "Salva"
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
        Me.LbEsci.TabIndex = 20
        Me.LbEsci.Text = "Chiudi"
        '
        'PushButtonGrafico
        '
        Me.PushButtonGrafico.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PushButtonGrafico.AutoSize = True
        Me.PushButtonGrafico.BackColor = System.Drawing.SystemColors.Control
        Me.PushButtonGrafico.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButtonGrafico.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PushButtonGrafico.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButtonGrafico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButtonGrafico.Location = New System.Drawing.Point(533, 9)
        Me.PushButtonGrafico.Name = "PushButtonGrafico"
        Me.PushButtonGrafico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButtonGrafico.Size = New System.Drawing.Size(67, 25)
        Me.PushButtonGrafico.TabIndex = 16
        Me.PushButtonGrafico.Text = "Grafico"
        Me.PushButtonGrafico.UseVisualStyleBackColor = True
        '
        'PushButtonReport
        '
        Me.PushButtonReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PushButtonReport.AutoSize = True
        Me.PushButtonReport.BackColor = System.Drawing.SystemColors.Control
        Me.PushButtonReport.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButtonReport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PushButtonReport.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButtonReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButtonReport.Location = New System.Drawing.Point(606, 9)
        Me.PushButtonReport.Name = "PushButtonReport"
        Me.PushButtonReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButtonReport.Size = New System.Drawing.Size(67, 25)
        Me.PushButtonReport.TabIndex = 17
        Me.PushButtonReport.Text = "Report"
        Me.PushButtonReport.UseVisualStyleBackColor = True
        '
        'PushButtonVerifica
        '
        Me.PushButtonVerifica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PushButtonVerifica.AutoSize = True
        Me.PushButtonVerifica.BackColor = System.Drawing.SystemColors.Control
        Me.PushButtonVerifica.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButtonVerifica.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PushButtonVerifica.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButtonVerifica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButtonVerifica.Location = New System.Drawing.Point(416, 9)
        Me.PushButtonVerifica.Name = "PushButtonVerifica"
        Me.PushButtonVerifica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButtonVerifica.Size = New System.Drawing.Size(111, 25)
        Me.PushButtonVerifica.TabIndex = 15
        Me.PushButtonVerifica.Text = "Calcola"
        Me.PushButtonVerifica.UseVisualStyleBackColor = True
        '
        'PushButton1
        '
        Me.PushButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PushButton1.AutoSize = True
        Me.PushButton1.BackColor = System.Drawing.SystemColors.Control
        Me.PushButton1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButton1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PushButton1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButton1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButton1.Location = New System.Drawing.Point(288, 9)
        Me.PushButton1.Name = "PushButton1"
        Me.PushButton1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButton1.Size = New System.Drawing.Size(122, 25)
        Me.PushButton1.TabIndex = 25
        Me.PushButton1.Text = "Controllo dati"
        Me.PushButton1.UseVisualStyleBackColor = True
        '
        'LabelInfo_panel
        '
        Me.LabelInfo_panel.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelInfo_panel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TableLayoutPanel1.SetColumnSpan(Me.LabelInfo_panel, 2)
        Me.LabelInfo_panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelInfo_panel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInfo_panel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelInfo_panel.Location = New System.Drawing.Point(3, 13)
        Me.LabelInfo_panel.Margin = New System.Windows.Forms.Padding(3)
        Me.LabelInfo_panel.Name = "LabelInfo_panel"
        Me.LabelInfo_panel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelInfo_panel.Size = New System.Drawing.Size(1180, 23)
        Me.LabelInfo_panel.TabIndex = 27
        Me.LabelInfo_panel.Tag = "169"
        Me.LabelInfo_panel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(47, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(291, 23)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Seed H. B. Idriss I. M. (1982)"
        Me.Label1.Visible = False
        '
        'Image2
        '
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
        Me.Image2.Location = New System.Drawing.Point(0, 19)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(32, 32)
        Me.Image2.TabIndex = 30
        Me.Image2.TabStop = False
        Me.Image2.Visible = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanel2, 2)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.52542!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 58.47458!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel3, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 287)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1180, 118)
        Me.TableLayoutPanel2.TabIndex = 34
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.Controls.Add(Me.LabelCS)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Option2)
        Me.Panel3.Controls.Add(Me.Option1)
        Me.Panel3.Controls.Add(Me.ComboER2)
        Me.Panel3.Controls.Add(Me.Label24)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.TextDiametroforo)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.LabelCb1)
        Me.Panel3.Controls.Add(Me.LabelCe1)
        Me.Panel3.Controls.Add(Me.Label31)
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(483, 106)
        Me.Panel3.TabIndex = 47
        '
        'LabelCS
        '
        Me.LabelCS.BackColor = System.Drawing.SystemColors.Window
        Me.LabelCS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelCS.Location = New System.Drawing.Point(428, 43)
        Me.LabelCS.Name = "LabelCS"
        Me.LabelCS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelCS.Size = New System.Drawing.Size(40, 19)
        Me.LabelCS.TabIndex = 40
        Me.LabelCS.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(401, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(21, 14)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "CS"
        '
        'Option2
        '
        Me.Option2.AutoSize = True
        Me.Option2.Location = New System.Drawing.Point(192, 76)
        Me.Option2.Name = "Option2"
        Me.Option2.Size = New System.Drawing.Size(192, 17)
        Me.Option2.TabIndex = 39
        Me.Option2.TabStop = True
        Me.Option2.Text = "Tipo di campionatore non-standard"
        Me.Option2.UseVisualStyleBackColor = True
        '
        'Option1
        '
        Me.Option1.AutoSize = True
        Me.Option1.Location = New System.Drawing.Point(11, 76)
        Me.Option1.Name = "Option1"
        Me.Option1.Size = New System.Drawing.Size(170, 17)
        Me.Option1.TabIndex = 38
        Me.Option1.TabStop = True
        Me.Option1.Text = "Tipo di campionatore standard"
        Me.Option1.UseVisualStyleBackColor = True
        '
        'ComboER2
        '
        Me.ComboER2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboER2.FormattingEnabled = True
        Me.ComboER2.Location = New System.Drawing.Point(120, 16)
        Me.ComboER2.Name = "ComboER2"
        Me.ComboER2.Size = New System.Drawing.Size(88, 21)
        Me.ComboER2.TabIndex = 24
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(11, 49)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(125, 14)
        Me.Label24.TabIndex = 27
        Me.Label24.Text = "Diametro foro sondaggio"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(11, 21)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(92, 14)
        Me.Label18.TabIndex = 24
        Me.Label18.Text = "Energy Ratio (ER)"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextDiametroforo
        '
        Me.TextDiametroforo.AcceptsReturn = True
        Me.TextDiametroforo.BackColor = System.Drawing.SystemColors.Window
        Me.TextDiametroforo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextDiametroforo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextDiametroforo.ForeColor = System.Drawing.Color.Black
        Me.TextDiametroforo.Location = New System.Drawing.Point(164, 43)
        Me.TextDiametroforo.MaxLength = 0
        Me.TextDiametroforo.Name = "TextDiametroforo"
        Me.TextDiametroforo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextDiametroforo.Size = New System.Drawing.Size(44, 20)
        Me.TextDiametroforo.TabIndex = 28
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(402, 21)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(20, 14)
        Me.Label21.TabIndex = 33
        Me.Label21.Text = "CE"
        '
        'LabelCb1
        '
        Me.LabelCb1.BackColor = System.Drawing.SystemColors.Window
        Me.LabelCb1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCb1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCb1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCb1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelCb1.Location = New System.Drawing.Point(428, 73)
        Me.LabelCb1.Name = "LabelCb1"
        Me.LabelCb1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelCb1.Size = New System.Drawing.Size(40, 19)
        Me.LabelCb1.TabIndex = 34
        Me.LabelCb1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelCe1
        '
        Me.LabelCe1.BackColor = System.Drawing.SystemColors.Window
        Me.LabelCe1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCe1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCe1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCe1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelCe1.Location = New System.Drawing.Point(428, 16)
        Me.LabelCe1.Name = "LabelCe1"
        Me.LabelCe1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelCe1.Size = New System.Drawing.Size(40, 19)
        Me.LabelCe1.TabIndex = 32
        Me.LabelCe1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(401, 78)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(21, 14)
        Me.Label31.TabIndex = 35
        Me.Label31.Text = "CB"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PushButton1)
        Me.Panel1.Controls.Add(Me.PushButtonVerifica)
        Me.Panel1.Controls.Add(Me.PushButtonReport)
        Me.Panel1.Controls.Add(Me.PushButtonGrafico)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(492, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(685, 46)
        Me.Panel1.TabIndex = 34
        '
        'LabelMSF
        '
        Me.LabelMSF.BackColor = System.Drawing.SystemColors.Window
        Me.LabelMSF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelMSF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMSF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMSF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelMSF.Location = New System.Drawing.Point(49, 0)
        Me.LabelMSF.Name = "LabelMSF"
        Me.LabelMSF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMSF.Size = New System.Drawing.Size(40, 19)
        Me.LabelMSF.TabIndex = 36
        Me.LabelMSF.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(15, 5)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(28, 14)
        Me.Label25.TabIndex = 37
        Me.Label25.Text = "MSF"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(119, 5)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(121, 14)
        Me.Label38.TabIndex = 25
        Me.Label38.Text = "Potenziale Liquefazione"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 492.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.gr3, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.gr2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelInfo_panel, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 2)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(92, 41)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.30769!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 82.69231!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 126.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1186, 470)
        Me.TableLayoutPanel1.TabIndex = 35
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.LabelMSF)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.Label38)
        Me.Panel2.Location = New System.Drawing.Point(3, 412)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(303, 28)
        Me.Panel2.TabIndex = 41
        '
        'gr3
        '
        Me.gr3.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.gr3.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gr3.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.gr3.ColumnInfo = "11,1,0,0,0,125,Columns:"
        Me.gr3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.gr3.Location = New System.Drawing.Point(495, 52)
        Me.gr3.Name = "gr3"
        Me.gr3.Rows.Count = 2000
        Me.gr3.Rows.DefaultSize = 25
        Me.gr3.Size = New System.Drawing.Size(620, 188)
        Me.gr3.StyleInfo = resources.GetString("gr3.StyleInfo")
        Me.gr3.TabIndex = 37
        '
        'gr2
        '
        Me.gr2.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.gr2.ColumnInfo = "3,1,0,0,0,125,Columns:"
        Me.gr2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.gr2.Location = New System.Drawing.Point(3, 52)
        Me.gr2.Name = "gr2"
        Me.gr2.Rows.DefaultSize = 25
        Me.gr2.Size = New System.Drawing.Size(179, 188)
        Me.gr2.StyleInfo = resources.GetString("gr2.StyleInfo")
        Me.gr2.TabIndex = 36
        '
        'grtemp
        '
        Me.grtemp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grtemp.ColumnInfo = "16,1,0,0,0,125,Columns:"
        Me.grtemp.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.grtemp.Location = New System.Drawing.Point(921, 555)
        Me.grtemp.Name = "grtemp"
        Me.grtemp.Rows.DefaultSize = 25
        Me.grtemp.Size = New System.Drawing.Size(233, 203)
        Me.grtemp.StyleInfo = resources.GetString("grtemp.StyleInfo")
        Me.grtemp.TabIndex = 38
        '
        'VD
        '
        Me.VD.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.VD.AllowDrop = True
        Me.VD.Cursor = System.Windows.Forms.Cursors.Default
        Me.VD.Location = New System.Drawing.Point(79, 80)
        Me.VD.Name = "VD"
        Me.VD.Size = New System.Drawing.Size(119, 114)
        Me.VD.TabIndex = 28
        '
        'Pict_Graph
        '
        Me.Pict_Graph.BackColor = System.Drawing.SystemColors.Control
        Me.Pict_Graph.Controls.Add(Me.VD)
        Me.Pict_Graph.Controls.Add(Me.PictBG)
        Me.Pict_Graph.Location = New System.Drawing.Point(646, 540)
        Me.Pict_Graph.Name = "Pict_Graph"
        Me.Pict_Graph.Size = New System.Drawing.Size(269, 259)
        Me.Pict_Graph.TabIndex = 40
        Me.Pict_Graph.Visible = False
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
        Me.PictBG.Location = New System.Drawing.Point(24, 13)
        Me.PictBG.Name = "PictBG"
        Me.PictBG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PictBG.Size = New System.Drawing.Size(216, 15)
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
        'FRM_SEMPL_SEED
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Pict_Graph)
        Me.Controls.Add(Me.Pict_Esporta)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Image2)
        Me.Controls.Add(Me.grtemp)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "FRM_SEMPL_SEED"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Size = New System.Drawing.Size(1349, 906)
        Me.Pict_Esporta.ResumeLayout(False)
        Me.PictB.ResumeLayout(False)
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.gr3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gr2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grtemp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pict_Graph.ResumeLayout(False)
        Me.PictBG.ResumeLayout(False)
        Me.PictBG.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents gr3 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents gr2 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents grtemp As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents TXTextControl1 As TXTextControl.TextControl
    Friend WithEvents VD As VectorDraw.Professional.Control.VectorDrawBaseControl
    Friend WithEvents Pict_Graph As System.Windows.Forms.Panel
    Public WithEvents PictBG As System.Windows.Forms.Panel
    Public WithEvents LbGraFicoEsci As System.Windows.Forms.Label
    Public WithEvents LbGraFicoCopia As System.Windows.Forms.Label
    Public WithEvents LbGraFicoStampa As System.Windows.Forms.Label
    Public WithEvents LbGraFicoEsporta As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Option2 As System.Windows.Forms.RadioButton
    Friend WithEvents Option1 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboER2 As System.Windows.Forms.ComboBox
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label38 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents LabelMSF As System.Windows.Forms.Label
    Public WithEvents Label31 As System.Windows.Forms.Label
    Public WithEvents TextDiametroforo As System.Windows.Forms.TextBox
    Public WithEvents LabelCb1 As System.Windows.Forms.Label
    Public WithEvents LabelCe1 As System.Windows.Forms.Label
    Public WithEvents LabelCS As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
