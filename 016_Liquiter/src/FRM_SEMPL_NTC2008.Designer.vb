<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_SEMPL_NTC2008
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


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
    Public WithEvents TextDiametroforo As System.Windows.Forms.TextBox
    Public WithEvents Imageversione As System.Windows.Forms.PictureBox
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents LabelMSF4 As System.Windows.Forms.Label
    Public WithEvents Label31 As System.Windows.Forms.Label
    Public WithEvents LabelCb1 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents LabelCe1 As System.Windows.Forms.Label
    Public WithEvents Label48 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Image2 As System.Windows.Forms.PictureBox
    Public WithEvents LABELUM As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_SEMPL_NTC2008))
        Me.Pict_Esporta = New System.Windows.Forms.Panel()
        Me.TXTextControl1 = New TXTextControl.TextControl()
        Me.PictB = New System.Windows.Forms.Panel()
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
        Me.TextDiametroforo = New System.Windows.Forms.TextBox()
        Me.Imageversione = New System.Windows.Forms.PictureBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.LabelMSF4 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.LabelCb1 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.LabelCe1 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Image2 = New System.Windows.Forms.PictureBox()
        Me.LABELUM = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.gr19 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.gr18 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Option2 = New System.Windows.Forms.RadioButton()
        Me.Option1 = New System.Windows.Forms.RadioButton()
        Me.ComboER2 = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PushButton1 = New System.Windows.Forms.Button()
        Me.PushButtonReport = New System.Windows.Forms.Button()
        Me.PushButtonGrafico = New System.Windows.Forms.Button()
        Me.PushButtonVerifica = New System.Windows.Forms.Button()
        Me.LabelInfo_panel = New System.Windows.Forms.Label()
        Me.grtemp = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.LabelVersione = New System.Windows.Forms.Label()
        Me.Pict_Esporta.SuspendLayout()
        Me.PictB.SuspendLayout()
        Me.Pict_Graph.SuspendLayout()
        Me.PictBG.SuspendLayout()
        CType(Me.Imageversione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.gr19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gr18, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Pict_Esporta.Location = New System.Drawing.Point(61, 451)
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
        Me.TXTextControl1.Location = New System.Drawing.Point(33, 49)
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
        Me.Pict_Graph.Location = New System.Drawing.Point(578, 451)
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
        Me.VD.Location = New System.Drawing.Point(18, 39)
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
        'TextDiametroforo
        '
        Me.TextDiametroforo.AcceptsReturn = True
        Me.TextDiametroforo.BackColor = System.Drawing.SystemColors.Window
        Me.TextDiametroforo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextDiametroforo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextDiametroforo.ForeColor = System.Drawing.Color.Black
        Me.TextDiametroforo.Location = New System.Drawing.Point(514, 42)
        Me.TextDiametroforo.MaxLength = 0
        Me.TextDiametroforo.Name = "TextDiametroforo"
        Me.TextDiametroforo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextDiametroforo.Size = New System.Drawing.Size(44, 20)
        Me.TextDiametroforo.TabIndex = 28
        '
        'Imageversione
        '
        Me.Imageversione.Cursor = System.Windows.Forms.Cursors.Default
        Me.Imageversione.Image = CType(resources.GetObject("Imageversione.Image"), System.Drawing.Image)
        Me.Imageversione.Location = New System.Drawing.Point(1261, 61)
        Me.Imageversione.Name = "Imageversione"
        Me.Imageversione.Size = New System.Drawing.Size(16, 16)
        Me.Imageversione.TabIndex = 32
        Me.Imageversione.TabStop = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(189, 12)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(28, 14)
        Me.Label25.TabIndex = 37
        Me.Label25.Text = "MSF"
        '
        'LabelMSF4
        '
        Me.LabelMSF4.BackColor = System.Drawing.SystemColors.Window
        Me.LabelMSF4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelMSF4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMSF4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMSF4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelMSF4.Location = New System.Drawing.Point(232, 11)
        Me.LabelMSF4.Name = "LabelMSF4"
        Me.LabelMSF4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMSF4.Size = New System.Drawing.Size(49, 19)
        Me.LabelMSF4.TabIndex = 36
        Me.LabelMSF4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(103, 12)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(21, 14)
        Me.Label31.TabIndex = 35
        Me.Label31.Text = "CB"
        '
        'LabelCb1
        '
        Me.LabelCb1.BackColor = System.Drawing.SystemColors.Window
        Me.LabelCb1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCb1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCb1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCb1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelCb1.Location = New System.Drawing.Point(136, 11)
        Me.LabelCb1.Name = "LabelCb1"
        Me.LabelCb1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelCb1.Size = New System.Drawing.Size(49, 19)
        Me.LabelCb1.TabIndex = 34
        Me.LabelCb1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(9, 12)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(20, 14)
        Me.Label21.TabIndex = 33
        Me.Label21.Text = "CE"
        '
        'LabelCe1
        '
        Me.LabelCe1.BackColor = System.Drawing.SystemColors.Window
        Me.LabelCe1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCe1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCe1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCe1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelCe1.Location = New System.Drawing.Point(42, 12)
        Me.LabelCe1.Name = "LabelCe1"
        Me.LabelCe1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelCe1.Size = New System.Drawing.Size(49, 19)
        Me.LabelCe1.TabIndex = 32
        Me.LabelCe1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(5, 47)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(121, 14)
        Me.Label48.TabIndex = 25
        Me.Label48.Text = "Potenziale Liquefazione"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(6, 206)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(146, 23)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "NTC 2008 SPT"
        Me.Label1.Visible = False
        '
        'Image2
        '
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
        Me.Image2.Location = New System.Drawing.Point(3, 231)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(32, 32)
        Me.Image2.TabIndex = 43
        Me.Image2.TabStop = False
        Me.Image2.Visible = False
        '
        'LABELUM
        '
        Me.LABELUM.AutoSize = True
        Me.LABELUM.BackColor = System.Drawing.Color.Transparent
        Me.LABELUM.Cursor = System.Windows.Forms.Cursors.Default
        Me.LABELUM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LABELUM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LABELUM.Location = New System.Drawing.Point(628, 777)
        Me.LABELUM.Name = "LABELUM"
        Me.LABELUM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LABELUM.Size = New System.Drawing.Size(23, 14)
        Me.LABELUM.TabIndex = 29
        Me.LABELUM.Text = "mm"
        Me.LABELUM.Visible = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(344, 48)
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
        Me.Label18.Location = New System.Drawing.Point(297, 11)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(92, 14)
        Me.Label18.TabIndex = 24
        Me.Label18.Text = "Energy Ratio (ER)"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.gr19, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.gr18, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelInfo_panel, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(58, 12)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 92.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 174.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1179, 414)
        Me.TableLayoutPanel1.TabIndex = 44
        '
        'gr19
        '
        Me.gr19.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.gr19.ColumnInfo = "15,1,0,0,0,105,Columns:"
        Me.gr19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr19.Location = New System.Drawing.Point(356, 22)
        Me.gr19.Name = "gr19"
        Me.gr19.Rows.Count = 1000
        Me.gr19.Rows.DefaultSize = 21
        Me.gr19.Size = New System.Drawing.Size(240, 150)
        Me.gr19.StyleInfo = resources.GetString("gr19.StyleInfo")
        Me.gr19.TabIndex = 45
        '
        'gr18
        '
        Me.gr18.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.gr18.ColumnInfo = "6,1,0,0,0,105,Columns:1{Width:63;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:64;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:87;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.gr18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr18.Location = New System.Drawing.Point(3, 22)
        Me.gr18.Name = "gr18"
        Me.gr18.Rows.Count = 1000
        Me.gr18.Rows.DefaultSize = 21
        Me.gr18.Size = New System.Drawing.Size(240, 150)
        Me.gr18.StyleInfo = resources.GetString("gr18.StyleInfo")
        Me.gr18.TabIndex = 45
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanel2, 2)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 242)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1173, 133)
        Me.TableLayoutPanel2.TabIndex = 47
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.Option2)
        Me.Panel2.Controls.Add(Me.Option1)
        Me.Panel2.Controls.Add(Me.ComboER2)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.Label48)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.LabelMSF4)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.TextDiametroforo)
        Me.Panel2.Controls.Add(Me.LabelCb1)
        Me.Panel2.Controls.Add(Me.LabelCe1)
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(756, 91)
        Me.Panel2.TabIndex = 46
        '
        'Option2
        '
        Me.Option2.AutoSize = True
        Me.Option2.Location = New System.Drawing.Point(583, 32)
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
        Me.Option1.Location = New System.Drawing.Point(583, 9)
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
        Me.ComboER2.Location = New System.Drawing.Point(417, 8)
        Me.ComboER2.Name = "ComboER2"
        Me.ComboER2.Size = New System.Drawing.Size(141, 21)
        Me.ComboER2.TabIndex = 24
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PushButton1)
        Me.Panel1.Controls.Add(Me.PushButtonReport)
        Me.Panel1.Controls.Add(Me.PushButtonGrafico)
        Me.Panel1.Controls.Add(Me.PushButtonVerifica)
        Me.Panel1.Location = New System.Drawing.Point(765, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(405, 91)
        Me.Panel1.TabIndex = 45
        '
        'PushButton1
        '
        Me.PushButton1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButton1.Location = New System.Drawing.Point(3, 13)
        Me.PushButton1.Name = "PushButton1"
        Me.PushButton1.Size = New System.Drawing.Size(110, 25)
        Me.PushButton1.TabIndex = 4
        Me.PushButton1.Tag = "142"
        Me.PushButton1.Text = "Controllo dati"
        Me.PushButton1.UseVisualStyleBackColor = True
        '
        'PushButtonReport
        '
        Me.PushButtonReport.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButtonReport.Location = New System.Drawing.Point(313, 13)
        Me.PushButtonReport.Name = "PushButtonReport"
        Me.PushButtonReport.Size = New System.Drawing.Size(75, 25)
        Me.PushButtonReport.TabIndex = 3
        Me.PushButtonReport.Text = "Report"
        Me.PushButtonReport.UseVisualStyleBackColor = True
        '
        'PushButtonGrafico
        '
        Me.PushButtonGrafico.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButtonGrafico.Location = New System.Drawing.Point(232, 13)
        Me.PushButtonGrafico.Name = "PushButtonGrafico"
        Me.PushButtonGrafico.Size = New System.Drawing.Size(75, 25)
        Me.PushButtonGrafico.TabIndex = 2
        Me.PushButtonGrafico.Text = "Grafico"
        Me.PushButtonGrafico.UseVisualStyleBackColor = True
        '
        'PushButtonVerifica
        '
        Me.PushButtonVerifica.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButtonVerifica.Location = New System.Drawing.Point(119, 13)
        Me.PushButtonVerifica.Name = "PushButtonVerifica"
        Me.PushButtonVerifica.Size = New System.Drawing.Size(107, 25)
        Me.PushButtonVerifica.TabIndex = 1
        Me.PushButtonVerifica.Text = "Calcolo"
        Me.PushButtonVerifica.UseVisualStyleBackColor = True
        '
        'LabelInfo_panel
        '
        Me.LabelInfo_panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelInfo_panel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TableLayoutPanel1.SetColumnSpan(Me.LabelInfo_panel, 2)
        Me.LabelInfo_panel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInfo_panel.Location = New System.Drawing.Point(3, 0)
        Me.LabelInfo_panel.Name = "LabelInfo_panel"
        Me.LabelInfo_panel.Size = New System.Drawing.Size(1173, 19)
        Me.LabelInfo_panel.TabIndex = 38
        '
        'grtemp
        '
        Me.grtemp.ColumnInfo = "20,1,0,0,0,115,Columns:"
        Me.grtemp.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.grtemp.Location = New System.Drawing.Point(1230, 461)
        Me.grtemp.Name = "grtemp"
        Me.grtemp.Rows.Count = 1000
        Me.grtemp.Rows.DefaultSize = 23
        Me.grtemp.Size = New System.Drawing.Size(240, 150)
        Me.grtemp.StyleInfo = resources.GetString("grtemp.StyleInfo")
        Me.grtemp.TabIndex = 45
        '
        'LabelVersione
        '
        Me.LabelVersione.AutoSize = True
        Me.LabelVersione.Location = New System.Drawing.Point(1316, 61)
        Me.LabelVersione.Name = "LabelVersione"
        Me.LabelVersione.Size = New System.Drawing.Size(38, 13)
        Me.LabelVersione.TabIndex = 46
        Me.LabelVersione.Text = "Label2"
        '
        'FRM_SEMPL_NTC2008
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.LabelVersione)
        Me.Controls.Add(Me.Pict_Graph)
        Me.Controls.Add(Me.Pict_Esporta)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Imageversione)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Image2)
        Me.Controls.Add(Me.LABELUM)
        Me.Controls.Add(Me.grtemp)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "FRM_SEMPL_NTC2008"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Size = New System.Drawing.Size(1764, 906)
        Me.Pict_Esporta.ResumeLayout(False)
        Me.PictB.ResumeLayout(False)
        Me.Pict_Graph.ResumeLayout(False)
        Me.PictBG.ResumeLayout(False)
        Me.PictBG.PerformLayout()
        CType(Me.Imageversione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.gr19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gr18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.grtemp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents gr19 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents gr18 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents grtemp As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents TXTextControl1 As TXTextControl.TextControl
    Friend WithEvents ComboER2 As System.Windows.Forms.ComboBox
    Friend WithEvents PushButtonReport As System.Windows.Forms.Button
    Friend WithEvents PushButtonGrafico As System.Windows.Forms.Button
    Friend WithEvents PushButtonVerifica As System.Windows.Forms.Button
    Friend WithEvents PushButton1 As System.Windows.Forms.Button
    Friend WithEvents Option2 As System.Windows.Forms.RadioButton
    Friend WithEvents Option1 As System.Windows.Forms.RadioButton
    Friend WithEvents LabelVersione As System.Windows.Forms.Label
    Public WithEvents LabelInfo_panel As System.Windows.Forms.Label
    Friend WithEvents VD As VectorDraw.Professional.Control.VectorDrawBaseControl
End Class
