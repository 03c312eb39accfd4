<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_SEMPL_ROBERTSON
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
    Public WithEvents ComboZoom As System.Windows.Forms.ComboBox
    Public WithEvents Lbzoom As System.Windows.Forms.Label
    Public WithEvents LbSalva As System.Windows.Forms.Label
    Public WithEvents LbEsci As System.Windows.Forms.Label
    Public WithEvents PictB As System.Windows.Forms.Panel
    Public WithEvents Pict_Esporta As System.Windows.Forms.Panel
    Public WithEvents LbGraFicoEsporta As System.Windows.Forms.Label
    Public WithEvents LbGraFicoStampa As System.Windows.Forms.Label
    Public WithEvents LbGraFicoCopia As System.Windows.Forms.Label
    Public WithEvents LbGraFicoEsci As System.Windows.Forms.Label
    Public WithEvents PictBG As System.Windows.Forms.Panel
    Public WithEvents Pict_Graph As System.Windows.Forms.Panel
    Public WithEvents PushButtonGrafico As System.Windows.Forms.Button
    Public WithEvents PushButtonReport As System.Windows.Forms.Button
    Public WithEvents PushButtonVerifica As System.Windows.Forms.Button
    Public WithEvents PushButton1 As System.Windows.Forms.Button
    Public WithEvents Imageversione As System.Windows.Forms.PictureBox
    Public WithEvents LabelVersione As System.Windows.Forms.Label
    Public WithEvents LabelInfo_panel As System.Windows.Forms.Label
    Public WithEvents LabelMSF2 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label46 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Image2 As System.Windows.Forms.PictureBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_SEMPL_ROBERTSON))
        Me.Pict_Esporta = New System.Windows.Forms.Panel()
        Me.TXTextControl1 = New TXTextControl.TextControl()
        Me.PictB = New System.Windows.Forms.Panel()
        Me.ComboZoom = New System.Windows.Forms.ComboBox()
        Me.Lbzoom = New System.Windows.Forms.Label()
        Me.LbSalva = New System.Windows.Forms.Label()
        Me.LbEsci = New System.Windows.Forms.Label()
        Me.Pict_Graph = New System.Windows.Forms.Panel()
        Me.VD = New VectorDraw.Professional.Control.VectorDrawBaseControl()
        Me.PictBG = New System.Windows.Forms.Panel()
        Me.LbGraFicoEsporta = New System.Windows.Forms.Label()
        Me.LbGraFicoStampa = New System.Windows.Forms.Label()
        Me.LbGraFicoCopia = New System.Windows.Forms.Label()
        Me.LbGraFicoEsci = New System.Windows.Forms.Label()
        Me.PushButtonGrafico = New System.Windows.Forms.Button()
        Me.PushButtonReport = New System.Windows.Forms.Button()
        Me.PushButtonVerifica = New System.Windows.Forms.Button()
        Me.PushButton1 = New System.Windows.Forms.Button()
        Me.Imageversione = New System.Windows.Forms.PictureBox()
        Me.LabelVersione = New System.Windows.Forms.Label()
        Me.LabelInfo_panel = New System.Windows.Forms.Label()
        Me.LabelMSF2 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Image2 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.gr15 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.gr14 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.grtemp = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Pict_Esporta.SuspendLayout()
        Me.PictB.SuspendLayout()
        Me.Pict_Graph.SuspendLayout()
        Me.PictBG.SuspendLayout()
        CType(Me.Imageversione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.gr15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gr14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grtemp, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Pict_Esporta.Location = New System.Drawing.Point(121, 584)
        Me.Pict_Esporta.Name = "Pict_Esporta"
        Me.Pict_Esporta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pict_Esporta.Size = New System.Drawing.Size(496, 476)
        Me.Pict_Esporta.TabIndex = 16
        Me.Pict_Esporta.TabStop = True
        Me.Pict_Esporta.Visible = False
        '
        'TXTextControl1
        '
        Me.TXTextControl1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TXTextControl1.Location = New System.Drawing.Point(148, 161)
        Me.TXTextControl1.Name = "TXTextControl1"
        Me.TXTextControl1.PageMargins.Bottom = 79
        Me.TXTextControl1.PageMargins.Left = 79
        Me.TXTextControl1.PageMargins.Right = 79
        Me.TXTextControl1.PageMargins.Top = 79
        Me.TXTextControl1.Size = New System.Drawing.Size(201, 154)
        Me.TXTextControl1.TabIndex = 18
        Me.TXTextControl1.ViewMode = TXTextControl.ViewMode.PageView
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
        Me.PictB.Size = New System.Drawing.Size(656, 15)
        Me.PictB.TabIndex = 17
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
        Me.ComboZoom.TabIndex = 22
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
        Me.Lbzoom.TabIndex = 20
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
        Me.LbSalva.TabIndex = 19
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
        Me.LbEsci.TabIndex = 18
        Me.LbEsci.Text = "Chiudi"
        '
        'Pict_Graph
        '
        Me.Pict_Graph.BackColor = System.Drawing.SystemColors.Control
        Me.Pict_Graph.Controls.Add(Me.VD)
        Me.Pict_Graph.Controls.Add(Me.PictBG)
        Me.Pict_Graph.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pict_Graph.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pict_Graph.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pict_Graph.Location = New System.Drawing.Point(671, 559)
        Me.Pict_Graph.Name = "Pict_Graph"
        Me.Pict_Graph.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pict_Graph.Size = New System.Drawing.Size(601, 539)
        Me.Pict_Graph.TabIndex = 3
        Me.Pict_Graph.TabStop = True
        Me.Pict_Graph.Visible = False
        '
        'VD
        '
        Me.VD.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.VD.AllowDrop = True
        Me.VD.Cursor = System.Windows.Forms.Cursors.Default
        Me.VD.Location = New System.Drawing.Point(18, 64)
        Me.VD.Name = "VD"
        Me.VD.Size = New System.Drawing.Size(174, 201)
        Me.VD.TabIndex = 29
        '
        'PictBG
        '
        Me.PictBG.BackColor = System.Drawing.SystemColors.Window
        Me.PictBG.Controls.Add(Me.LbGraFicoEsporta)
        Me.PictBG.Controls.Add(Me.LbGraFicoStampa)
        Me.PictBG.Controls.Add(Me.LbGraFicoCopia)
        Me.PictBG.Controls.Add(Me.LbGraFicoEsci)
        Me.PictBG.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictBG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PictBG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PictBG.Location = New System.Drawing.Point(18, 10)
        Me.PictBG.Name = "PictBG"
        Me.PictBG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PictBG.Size = New System.Drawing.Size(501, 15)
        Me.PictBG.TabIndex = 7
        Me.PictBG.TabStop = True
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
        Me.LbGraFicoEsporta.TabIndex = 11
        Me.LbGraFicoEsporta.Text = "Esporta"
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
        Me.LbGraFicoStampa.TabIndex = 10
        Me.LbGraFicoStampa.Text = "Stampa"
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
        Me.LbGraFicoCopia.TabIndex = 9
        Me.LbGraFicoCopia.Text = "Copia"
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
        Me.LbGraFicoEsci.TabIndex = 8
        Me.LbGraFicoEsci.Text = "Esci"
        '
        'PushButtonGrafico
        '
        Me.PushButtonGrafico.BackColor = System.Drawing.SystemColors.Control
        Me.PushButtonGrafico.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButtonGrafico.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PushButtonGrafico.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButtonGrafico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButtonGrafico.Location = New System.Drawing.Point(253, 3)
        Me.PushButtonGrafico.Name = "PushButtonGrafico"
        Me.PushButtonGrafico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButtonGrafico.Size = New System.Drawing.Size(67, 25)
        Me.PushButtonGrafico.TabIndex = 14
        Me.PushButtonGrafico.Text = "Grafico"
        Me.PushButtonGrafico.UseVisualStyleBackColor = False
        '
        'PushButtonReport
        '
        Me.PushButtonReport.BackColor = System.Drawing.SystemColors.Control
        Me.PushButtonReport.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButtonReport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PushButtonReport.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButtonReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButtonReport.Location = New System.Drawing.Point(326, 3)
        Me.PushButtonReport.Name = "PushButtonReport"
        Me.PushButtonReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButtonReport.Size = New System.Drawing.Size(67, 25)
        Me.PushButtonReport.TabIndex = 15
        Me.PushButtonReport.Text = "Report"
        Me.PushButtonReport.UseVisualStyleBackColor = False
        '
        'PushButtonVerifica
        '
        Me.PushButtonVerifica.BackColor = System.Drawing.SystemColors.Control
        Me.PushButtonVerifica.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButtonVerifica.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PushButtonVerifica.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButtonVerifica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButtonVerifica.Location = New System.Drawing.Point(143, 3)
        Me.PushButtonVerifica.Name = "PushButtonVerifica"
        Me.PushButtonVerifica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButtonVerifica.Size = New System.Drawing.Size(104, 25)
        Me.PushButtonVerifica.TabIndex = 13
        Me.PushButtonVerifica.Text = "Calcola"
        Me.PushButtonVerifica.UseVisualStyleBackColor = False
        '
        'PushButton1
        '
        Me.PushButton1.BackColor = System.Drawing.SystemColors.Control
        Me.PushButton1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButton1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PushButton1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButton1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButton1.Location = New System.Drawing.Point(3, 3)
        Me.PushButton1.Name = "PushButton1"
        Me.PushButton1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButton1.Size = New System.Drawing.Size(133, 25)
        Me.PushButton1.TabIndex = 23
        Me.PushButton1.Text = "Controllo dati"
        Me.PushButton1.UseVisualStyleBackColor = False
        '
        'Imageversione
        '
        Me.Imageversione.Cursor = System.Windows.Forms.Cursors.Default
        Me.Imageversione.Image = CType(resources.GetObject("Imageversione.Image"), System.Drawing.Image)
        Me.Imageversione.Location = New System.Drawing.Point(770, 468)
        Me.Imageversione.Name = "Imageversione"
        Me.Imageversione.Size = New System.Drawing.Size(16, 16)
        Me.Imageversione.TabIndex = 24
        Me.Imageversione.TabStop = False
        '
        'LabelVersione
        '
        Me.LabelVersione.BackColor = System.Drawing.SystemColors.Control
        Me.LabelVersione.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelVersione.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVersione.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelVersione.Location = New System.Drawing.Point(802, 468)
        Me.LabelVersione.Name = "LabelVersione"
        Me.LabelVersione.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelVersione.Size = New System.Drawing.Size(221, 16)
        Me.LabelVersione.TabIndex = 28
        Me.LabelVersione.Text = "Label2"
        '
        'LabelInfo_panel
        '
        Me.LabelInfo_panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelInfo_panel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TableLayoutPanel1.SetColumnSpan(Me.LabelInfo_panel, 2)
        Me.LabelInfo_panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelInfo_panel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInfo_panel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelInfo_panel.Location = New System.Drawing.Point(3, 0)
        Me.LabelInfo_panel.Name = "LabelInfo_panel"
        Me.LabelInfo_panel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelInfo_panel.Size = New System.Drawing.Size(898, 22)
        Me.LabelInfo_panel.TabIndex = 27
        Me.LabelInfo_panel.Tag = "169"
        Me.LabelInfo_panel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelMSF2
        '
        Me.LabelMSF2.BackColor = System.Drawing.SystemColors.Window
        Me.LabelMSF2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelMSF2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMSF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMSF2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelMSF2.Location = New System.Drawing.Point(239, 10)
        Me.LabelMSF2.Name = "LabelMSF2"
        Me.LabelMSF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMSF2.Size = New System.Drawing.Size(49, 19)
        Me.LabelMSF2.TabIndex = 26
        Me.LabelMSF2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(3, 11)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(174, 14)
        Me.Label20.TabIndex = 25
        Me.Label20.Text = "Correzione per la magnitudo (MSF)"
        '
        'Label46
        '
        Me.Label46.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(8, 37)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(348, 16)
        Me.Label46.TabIndex = 24
        Me.Label46.Text = "Potenziale Liquefazione"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(3, 294)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(176, 23)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Eurocodice 8 CPT"
        Me.Label1.Visible = False
        '
        'Image2
        '
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
        Me.Image2.Location = New System.Drawing.Point(-4, 319)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(32, 32)
        Me.Image2.TabIndex = 31
        Me.Image2.TabStop = False
        Me.Image2.Visible = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.gr15, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.gr14, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelInfo_panel, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(61, 31)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 227.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(904, 393)
        Me.TableLayoutPanel1.TabIndex = 32
        '
        'gr15
        '
        Me.gr15.ColumnInfo = "12,1,0,0,0,105,Columns:"
        Me.gr15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr15.Location = New System.Drawing.Point(274, 29)
        Me.gr15.Name = "gr15"
        Me.gr15.Rows.Count = 1000
        Me.gr15.Rows.DefaultSize = 21
        Me.gr15.Size = New System.Drawing.Size(240, 150)
        Me.gr15.StyleInfo = resources.GetString("gr15.StyleInfo")
        Me.gr15.TabIndex = 33
        '
        'gr14
        '
        Me.gr14.ColumnInfo = "6,1,0,0,0,105,Columns:1{Width:63;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:67;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:77;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:90;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.gr14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr14.Location = New System.Drawing.Point(3, 29)
        Me.gr14.Name = "gr14"
        Me.gr14.Rows.Count = 1000
        Me.gr14.Rows.DefaultSize = 21
        Me.gr14.Size = New System.Drawing.Size(265, 150)
        Me.gr14.StyleInfo = resources.GetString("gr14.StyleInfo")
        Me.gr14.TabIndex = 33
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanel2, 2)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 256)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(898, 100)
        Me.TableLayoutPanel2.TabIndex = 33
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.Label46)
        Me.Panel2.Controls.Add(Me.LabelMSF2)
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(263, 71)
        Me.Panel2.TabIndex = 34
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.PushButton1)
        Me.Panel1.Controls.Add(Me.PushButtonVerifica)
        Me.Panel1.Controls.Add(Me.PushButtonReport)
        Me.Panel1.Controls.Add(Me.PushButtonGrafico)
        Me.Panel1.Location = New System.Drawing.Point(272, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(623, 94)
        Me.Panel1.TabIndex = 34
        '
        'grtemp
        '
        Me.grtemp.ColumnInfo = "10,1,0,0,0,95,Columns:"
        Me.grtemp.Location = New System.Drawing.Point(1020, 115)
        Me.grtemp.Name = "grtemp"
        Me.grtemp.Rows.DefaultSize = 19
        Me.grtemp.Size = New System.Drawing.Size(240, 150)
        Me.grtemp.TabIndex = 33
        Me.grtemp.Visible = False
        '
        'FRM_SEMPL_ROBERTSON
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.grtemp)
        Me.Controls.Add(Me.Pict_Esporta)
        Me.Controls.Add(Me.Pict_Graph)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Imageversione)
        Me.Controls.Add(Me.LabelVersione)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Image2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "FRM_SEMPL_ROBERTSON"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Size = New System.Drawing.Size(1349, 906)
        Me.Pict_Esporta.ResumeLayout(False)
        Me.PictB.ResumeLayout(False)
        Me.Pict_Graph.ResumeLayout(False)
        Me.PictBG.ResumeLayout(False)
        Me.PictBG.PerformLayout()
        CType(Me.Imageversione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.gr15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gr14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.grtemp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents gr15 As C1.Win.C1FlexGrid.C1FlexGrid
    Private WithEvents gr14 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents grtemp As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents TXTextControl1 As TXTextControl.TextControl
    Friend WithEvents VD As VectorDraw.Professional.Control.VectorDrawBaseControl
End Class
