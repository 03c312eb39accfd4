<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_SEMPL_EC8SPT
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
    Public WithEvents ComboER1 As System.Windows.Forms.ComboBox
    Public WithEvents Imageversione As System.Windows.Forms.PictureBox
    Public WithEvents LabelVersione As System.Windows.Forms.Label
    Public WithEvents LabelInfo_panel As System.Windows.Forms.Label
    Public WithEvents Label45 As System.Windows.Forms.Label
    Public WithEvents LabelMSF1 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents LabelCe As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Image2 As System.Windows.Forms.PictureBox
    Public WithEvents Label18 As System.Windows.Forms.Label
    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_SEMPL_EC8SPT))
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
        Me.ComboER1 = New System.Windows.Forms.ComboBox()
        Me.Imageversione = New System.Windows.Forms.PictureBox()
        Me.LabelVersione = New System.Windows.Forms.Label()
        Me.LabelInfo_panel = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.LabelMSF1 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LabelCe = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Image2 = New System.Windows.Forms.PictureBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.gr13 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.gr12 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.grtemp = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Pict_Esporta.SuspendLayout
        Me.PictB.SuspendLayout
        Me.Pict_Graph.SuspendLayout
        Me.PictBG.SuspendLayout
        CType(Me.Imageversione,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Image2,System.ComponentModel.ISupportInitialize).BeginInit
        Me.TableLayoutPanel1.SuspendLayout
        Me.Panel2.SuspendLayout
        CType(Me.gr13,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Panel1.SuspendLayout
        CType(Me.gr12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.grtemp,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'Pict_Esporta
        '
        Me.Pict_Esporta.BackColor = System.Drawing.SystemColors.Control
        Me.Pict_Esporta.Controls.Add(Me.TXTextControl1)
        Me.Pict_Esporta.Controls.Add(Me.PictB)
        Me.Pict_Esporta.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pict_Esporta.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Pict_Esporta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pict_Esporta.Location = New System.Drawing.Point(68, 430)
        Me.Pict_Esporta.Name = "Pict_Esporta"
        Me.Pict_Esporta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pict_Esporta.Size = New System.Drawing.Size(317, 233)
        Me.Pict_Esporta.TabIndex = 16
        Me.Pict_Esporta.TabStop = true
        Me.Pict_Esporta.Visible = false
        '
        'TXTextControl1
        '
        Me.TXTextControl1.Font = New System.Drawing.Font("Arial", 10!)
        Me.TXTextControl1.Location = New System.Drawing.Point(33, 39)
        Me.TXTextControl1.Name = "TXTextControl1"
        Me.TXTextControl1.PageMargins.Bottom = 79
        Me.TXTextControl1.PageMargins.Left = 79
        Me.TXTextControl1.PageMargins.Right = 79
        Me.TXTextControl1.PageMargins.Top = 79
        Me.TXTextControl1.Size = New System.Drawing.Size(230, 165)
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
        Me.PictB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.PictB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PictB.Location = New System.Drawing.Point(5, 10)
        Me.PictB.Name = "PictB"
        Me.PictB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PictB.Size = New System.Drawing.Size(306, 10)
        Me.PictB.TabIndex = 17
        Me.PictB.TabStop = true
        '
        'ComboZoom
        '
        Me.ComboZoom.BackColor = System.Drawing.SystemColors.Window
        Me.ComboZoom.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboZoom.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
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
        Me.Lbzoom.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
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
        Me.LbSalva.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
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
        Me.LbEsci.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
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
        Me.Pict_Graph.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Pict_Graph.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pict_Graph.Location = New System.Drawing.Point(438, 430)
        Me.Pict_Graph.Name = "Pict_Graph"
        Me.Pict_Graph.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pict_Graph.Size = New System.Drawing.Size(419, 233)
        Me.Pict_Graph.TabIndex = 3
        Me.Pict_Graph.TabStop = true
        Me.Pict_Graph.Visible = false
        '
        'VD
        '
        Me.VD.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.VD.AllowDrop = true
        Me.VD.Cursor = System.Windows.Forms.Cursors.Default
        Me.VD.Location = New System.Drawing.Point(18, 56)
        Me.VD.Name = "VD"
        Me.VD.Size = New System.Drawing.Size(169, 124)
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
        Me.PictBG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.PictBG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PictBG.Location = New System.Drawing.Point(18, 10)
        Me.PictBG.Name = "PictBG"
        Me.PictBG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PictBG.Size = New System.Drawing.Size(388, 12)
        Me.PictBG.TabIndex = 7
        Me.PictBG.TabStop = true
        '
        'LbGraFicoEsporta
        '
        Me.LbGraFicoEsporta.AutoSize = true
        Me.LbGraFicoEsporta.BackColor = System.Drawing.Color.Transparent
        Me.LbGraFicoEsporta.Cursor = System.Windows.Forms.Cursors.Default
        Me.LbGraFicoEsporta.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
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
        Me.LbGraFicoStampa.AutoSize = true
        Me.LbGraFicoStampa.BackColor = System.Drawing.Color.Transparent
        Me.LbGraFicoStampa.Cursor = System.Windows.Forms.Cursors.Default
        Me.LbGraFicoStampa.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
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
        Me.LbGraFicoCopia.AutoSize = true
        Me.LbGraFicoCopia.BackColor = System.Drawing.Color.Transparent
        Me.LbGraFicoCopia.Cursor = System.Windows.Forms.Cursors.Default
        Me.LbGraFicoCopia.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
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
        Me.LbGraFicoEsci.AutoSize = true
        Me.LbGraFicoEsci.BackColor = System.Drawing.Color.Transparent
        Me.LbGraFicoEsci.Cursor = System.Windows.Forms.Cursors.Default
        Me.LbGraFicoEsci.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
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
        Me.PushButtonGrafico.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.PushButtonGrafico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButtonGrafico.Location = New System.Drawing.Point(280, 12)
        Me.PushButtonGrafico.Name = "PushButtonGrafico"
        Me.PushButtonGrafico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButtonGrafico.Size = New System.Drawing.Size(67, 25)
        Me.PushButtonGrafico.TabIndex = 14
        Me.PushButtonGrafico.Text = "Grafico"
        Me.PushButtonGrafico.UseVisualStyleBackColor = false
        '
        'PushButtonReport
        '
        Me.PushButtonReport.BackColor = System.Drawing.SystemColors.Control
        Me.PushButtonReport.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButtonReport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PushButtonReport.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.PushButtonReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButtonReport.Location = New System.Drawing.Point(356, 12)
        Me.PushButtonReport.Name = "PushButtonReport"
        Me.PushButtonReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButtonReport.Size = New System.Drawing.Size(67, 25)
        Me.PushButtonReport.TabIndex = 15
        Me.PushButtonReport.Text = "Report"
        Me.PushButtonReport.UseVisualStyleBackColor = false
        '
        'PushButtonVerifica
        '
        Me.PushButtonVerifica.BackColor = System.Drawing.SystemColors.Control
        Me.PushButtonVerifica.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButtonVerifica.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PushButtonVerifica.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.PushButtonVerifica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButtonVerifica.Location = New System.Drawing.Point(154, 12)
        Me.PushButtonVerifica.Name = "PushButtonVerifica"
        Me.PushButtonVerifica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButtonVerifica.Size = New System.Drawing.Size(120, 25)
        Me.PushButtonVerifica.TabIndex = 13
        Me.PushButtonVerifica.Text = "Calcola"
        Me.PushButtonVerifica.UseVisualStyleBackColor = false
        '
        'PushButton1
        '
        Me.PushButton1.BackColor = System.Drawing.SystemColors.Control
        Me.PushButton1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButton1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PushButton1.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.PushButton1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButton1.Location = New System.Drawing.Point(15, 12)
        Me.PushButton1.Name = "PushButton1"
        Me.PushButton1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButton1.Size = New System.Drawing.Size(133, 25)
        Me.PushButton1.TabIndex = 23
        Me.PushButton1.Text = "Controllo dati"
        Me.PushButton1.UseVisualStyleBackColor = false
        '
        'ComboER1
        '
        Me.ComboER1.BackColor = System.Drawing.SystemColors.Window
        Me.ComboER1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboER1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ComboER1.ForeColor = System.Drawing.Color.Black
        Me.ComboER1.Location = New System.Drawing.Point(409, 7)
        Me.ComboER1.Name = "ComboER1"
        Me.ComboER1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboER1.Size = New System.Drawing.Size(62, 21)
        Me.ComboER1.TabIndex = 30
        Me.ComboER1.Text = "ComboBox1"
        '
        'Imageversione
        '
        Me.Imageversione.Cursor = System.Windows.Forms.Cursors.Default
        Me.Imageversione.Image = CType(resources.GetObject("Imageversione.Image"),System.Drawing.Image)
        Me.Imageversione.Location = New System.Drawing.Point(882, 439)
        Me.Imageversione.Name = "Imageversione"
        Me.Imageversione.Size = New System.Drawing.Size(16, 16)
        Me.Imageversione.TabIndex = 31
        Me.Imageversione.TabStop = false
        '
        'LabelVersione
        '
        Me.LabelVersione.BackColor = System.Drawing.SystemColors.Control
        Me.LabelVersione.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelVersione.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelVersione.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelVersione.Location = New System.Drawing.Point(914, 439)
        Me.LabelVersione.Name = "LabelVersione"
        Me.LabelVersione.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelVersione.Size = New System.Drawing.Size(221, 16)
        Me.LabelVersione.TabIndex = 32
        Me.LabelVersione.Text = "Label2"
        '
        'LabelInfo_panel
        '
        Me.LabelInfo_panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.LabelInfo_panel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.TableLayoutPanel1.SetColumnSpan(Me.LabelInfo_panel, 2)
        Me.LabelInfo_panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelInfo_panel.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelInfo_panel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.LabelInfo_panel.Location = New System.Drawing.Point(3, 3)
        Me.LabelInfo_panel.Margin = New System.Windows.Forms.Padding(3)
        Me.LabelInfo_panel.Name = "LabelInfo_panel"
        Me.LabelInfo_panel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelInfo_panel.Size = New System.Drawing.Size(980, 14)
        Me.LabelInfo_panel.TabIndex = 31
        Me.LabelInfo_panel.Tag = "169"
        Me.LabelInfo_panel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.AutoSize = true
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(18, 65)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(119, 13)
        Me.Label45.TabIndex = 29
        Me.Label45.Text = "Potenziale Liquefazione"
        '
        'LabelMSF1
        '
        Me.LabelMSF1.BackColor = System.Drawing.SystemColors.Window
        Me.LabelMSF1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelMSF1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMSF1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelMSF1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelMSF1.Location = New System.Drawing.Point(254, 35)
        Me.LabelMSF1.Name = "LabelMSF1"
        Me.LabelMSF1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMSF1.Size = New System.Drawing.Size(40, 19)
        Me.LabelMSF1.TabIndex = 27
        Me.LabelMSF1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label20
        '
        Me.Label20.AutoSize = true
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(18, 41)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(173, 13)
        Me.Label20.TabIndex = 26
        Me.Label20.Text = "Correzione per la magnitudo (MSF)"
        '
        'LabelCe
        '
        Me.LabelCe.BackColor = System.Drawing.SystemColors.Window
        Me.LabelCe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCe.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelCe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelCe.Location = New System.Drawing.Point(254, 9)
        Me.LabelCe.Name = "LabelCe"
        Me.LabelCe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelCe.Size = New System.Drawing.Size(40, 19)
        Me.LabelCe.TabIndex = 25
        Me.LabelCe.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label22
        '
        Me.Label22.AutoSize = true
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(18, 15)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(118, 13)
        Me.Label22.TabIndex = 24
        Me.Label22.Text = "Correzione per ER (CE)"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(1234, 215)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(165, 23)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Eurocodice 8 SPT"
        Me.Label1.Visible = false
        '
        'Image2
        '
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Image = CType(resources.GetObject("Image2.Image"),System.Drawing.Image)
        Me.Image2.Location = New System.Drawing.Point(1229, 240)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(32, 32)
        Me.Image2.TabIndex = 35
        Me.Image2.TabStop = false
        Me.Image2.Visible = false
        '
        'Label18
        '
        Me.Label18.AutoSize = true
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(310, 15)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(93, 13)
        Me.Label18.TabIndex = 28
        Me.Label18.Text = "Energy Ratio (ER)"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.0566!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.9434!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.gr13, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.gr12, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelInfo_panel, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(17, 12)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 120!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(986, 374)
        Me.TableLayoutPanel1.TabIndex = 36
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.LabelCe)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.LabelMSF1)
        Me.Panel2.Controls.Add(Me.Label45)
        Me.Panel2.Controls.Add(Me.ComboER1)
        Me.Panel2.Location = New System.Drawing.Point(3, 257)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(477, 114)
        Me.Panel2.TabIndex = 38
        '
        'gr13
        '
        Me.gr13.ColumnInfo = "12,1,0,0,0,105,Columns:"
        Me.gr13.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.gr13.Location = New System.Drawing.Point(486, 23)
        Me.gr13.Name = "gr13"
        Me.gr13.Rows.Count = 1000
        Me.gr13.Rows.DefaultSize = 21
        Me.gr13.Size = New System.Drawing.Size(240, 150)
        Me.gr13.StyleInfo = resources.GetString("gr13.StyleInfo")
        Me.gr13.TabIndex = 37
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.PushButton1)
        Me.Panel1.Controls.Add(Me.PushButtonVerifica)
        Me.Panel1.Controls.Add(Me.PushButtonReport)
        Me.Panel1.Controls.Add(Me.PushButtonGrafico)
        Me.Panel1.Location = New System.Drawing.Point(486, 257)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(497, 94)
        Me.Panel1.TabIndex = 38
        '
        'gr12
        '
        Me.gr12.ColumnInfo = "6,1,0,0,0,105,Columns:1{Width:71;}" & vbTab & "2{Width:89;}" & vbTab & "3{Width:92;}" & vbTab
        Me.gr12.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.gr12.Location = New System.Drawing.Point(3, 23)
        Me.gr12.Name = "gr12"
        Me.gr12.Rows.Count = 1000
        Me.gr12.Rows.DefaultSize = 21
        Me.gr12.Size = New System.Drawing.Size(338, 143)
        Me.gr12.StyleInfo = resources.GetString("gr12.StyleInfo")
        Me.gr12.TabIndex = 37
        '
        'grtemp
        '
        Me.grtemp.ColumnInfo = "20,1,0,0,0,115,Columns:"
        Me.grtemp.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.grtemp.Location = New System.Drawing.Point(1194, 32)
        Me.grtemp.Name = "grtemp"
        Me.grtemp.Rows.Count = 1000
        Me.grtemp.Rows.DefaultSize = 23
        Me.grtemp.Size = New System.Drawing.Size(240, 150)
        Me.grtemp.StyleInfo = resources.GetString("grtemp.StyleInfo")
        Me.grtemp.TabIndex = 37
        Me.grtemp.Visible = false
        '
        'FRM_SEMPL_EC8SPT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Pict_Esporta)
        Me.Controls.Add(Me.Pict_Graph)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Imageversione)
        Me.Controls.Add(Me.LabelVersione)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Image2)
        Me.Controls.Add(Me.grtemp)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Name = "FRM_SEMPL_EC8SPT"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Size = New System.Drawing.Size(1471, 744)
        Me.Pict_Esporta.ResumeLayout(false)
        Me.PictB.ResumeLayout(false)
        Me.Pict_Graph.ResumeLayout(false)
        Me.PictBG.ResumeLayout(false)
        Me.PictBG.PerformLayout
        CType(Me.Imageversione,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Image2,System.ComponentModel.ISupportInitialize).EndInit
        Me.TableLayoutPanel1.ResumeLayout(false)
        Me.Panel2.ResumeLayout(false)
        Me.Panel2.PerformLayout
        CType(Me.gr13,System.ComponentModel.ISupportInitialize).EndInit
        Me.Panel1.ResumeLayout(false)
        CType(Me.gr12,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.grtemp,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents gr13 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents gr12 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents grtemp As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents TXTextControl1 As TXTextControl.TextControl
    Friend WithEvents VD As VectorDraw.Professional.Control.VectorDrawBaseControl

End Class
