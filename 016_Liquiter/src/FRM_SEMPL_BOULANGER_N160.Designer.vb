<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_SEMPL_BOULANGER_N160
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
    Public ToolTip1 As System.Windows.Forms.ToolTip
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
    Public CmDialog1Open As System.Windows.Forms.OpenFileDialog
    Public CmDialog1Save As System.Windows.Forms.SaveFileDialog
    Public CmDialog1Print As System.Windows.Forms.PrintDialog
    Public WithEvents LabelInfo_panel As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Image2 As System.Windows.Forms.PictureBox
    Public WithEvents LabelMSF As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents gr2 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents gr3 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents grtemp As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents TXTextControl1 As TXTextControl.TextControl
    Friend WithEvents VD As VectorDraw.Professional.Control.VectorDrawBaseControl

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_SEMPL_BOULANGER_N160))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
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
        Me.CmDialog1Open = New System.Windows.Forms.OpenFileDialog()
        Me.CmDialog1Save = New System.Windows.Forms.SaveFileDialog()
        Me.CmDialog1Print = New System.Windows.Forms.PrintDialog()
        Me.LabelInfo_panel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Image2 = New System.Windows.Forms.PictureBox()
        Me.LabelMSF = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.gr3 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.gr2 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.grtemp = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Pict_Esporta.SuspendLayout()
        Me.PictB.SuspendLayout()
        Me.Pict_Graph.SuspendLayout()
        Me.PictBG.SuspendLayout()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.gr3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gr2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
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
        Me.Pict_Esporta.Location = New System.Drawing.Point(115, 578)
        Me.Pict_Esporta.Name = "Pict_Esporta"
        Me.Pict_Esporta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pict_Esporta.Size = New System.Drawing.Size(501, 564)
        Me.Pict_Esporta.TabIndex = 18
        Me.Pict_Esporta.TabStop = True
        Me.Pict_Esporta.Visible = False
        '
        'TXTextControl1
        '
        Me.TXTextControl1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TXTextControl1.Location = New System.Drawing.Point(150, 205)
        Me.TXTextControl1.Name = "TXTextControl1"
        Me.TXTextControl1.PageMargins.Bottom = 79
        Me.TXTextControl1.PageMargins.Left = 79
        Me.TXTextControl1.PageMargins.Right = 79
        Me.TXTextControl1.PageMargins.Top = 79
        Me.TXTextControl1.Size = New System.Drawing.Size(201, 154)
        Me.TXTextControl1.TabIndex = 20
        Me.TXTextControl1.ViewMode = CType(256, TXTextControl.ViewMode)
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
        'Pict_Graph
        '
        Me.Pict_Graph.BackColor = System.Drawing.SystemColors.Control
        Me.Pict_Graph.Controls.Add(Me.VD)
        Me.Pict_Graph.Controls.Add(Me.PictBG)
        Me.Pict_Graph.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pict_Graph.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pict_Graph.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pict_Graph.Location = New System.Drawing.Point(740, 600)
        Me.Pict_Graph.Name = "Pict_Graph"
        Me.Pict_Graph.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pict_Graph.Size = New System.Drawing.Size(601, 539)
        Me.Pict_Graph.TabIndex = 6
        Me.Pict_Graph.TabStop = True
        Me.Pict_Graph.Visible = False
        '
        'VD
        '
        Me.VD.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.VD.AllowDrop = True
        Me.VD.Cursor = System.Windows.Forms.Cursors.Default
        Me.VD.Location = New System.Drawing.Point(45, 39)
        Me.VD.Name = "VD"
        Me.VD.Size = New System.Drawing.Size(312, 236)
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
        Me.PictBG.TabIndex = 10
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
        Me.LbGraFicoEsporta.TabIndex = 14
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
        Me.LbGraFicoStampa.TabIndex = 13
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
        Me.LbGraFicoCopia.TabIndex = 12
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
        Me.LbGraFicoEsci.TabIndex = 11
        Me.LbGraFicoEsci.Text = "Esci"
        '
        'PushButtonGrafico
        '
        Me.PushButtonGrafico.BackColor = System.Drawing.SystemColors.Control
        Me.PushButtonGrafico.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButtonGrafico.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PushButtonGrafico.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButtonGrafico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButtonGrafico.Location = New System.Drawing.Point(255, 3)
        Me.PushButtonGrafico.Name = "PushButtonGrafico"
        Me.PushButtonGrafico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButtonGrafico.Size = New System.Drawing.Size(67, 25)
        Me.PushButtonGrafico.TabIndex = 16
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
        Me.PushButtonReport.Location = New System.Drawing.Point(328, 3)
        Me.PushButtonReport.Name = "PushButtonReport"
        Me.PushButtonReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButtonReport.Size = New System.Drawing.Size(67, 25)
        Me.PushButtonReport.TabIndex = 17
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
        Me.PushButtonVerifica.Location = New System.Drawing.Point(142, 3)
        Me.PushButtonVerifica.Name = "PushButtonVerifica"
        Me.PushButtonVerifica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButtonVerifica.Size = New System.Drawing.Size(107, 25)
        Me.PushButtonVerifica.TabIndex = 15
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
        Me.PushButton1.TabIndex = 25
        Me.PushButton1.Text = "Controllo dati"
        Me.PushButton1.UseVisualStyleBackColor = False
        '
        'LabelInfo_panel
        '
        Me.LabelInfo_panel.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelInfo_panel.AutoSize = True
        Me.LabelInfo_panel.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.TableLayoutPanel1.SetColumnSpan(Me.LabelInfo_panel, 2)
        Me.LabelInfo_panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelInfo_panel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInfo_panel.ForeColor = System.Drawing.Color.FromArgb(128, 128, 128)
        Me.LabelInfo_panel.Location = New System.Drawing.Point(3, 7)
        Me.LabelInfo_panel.Name = "LabelInfo_panel"
        Me.LabelInfo_panel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelInfo_panel.Size = New System.Drawing.Size(813, 14)
        Me.LabelInfo_panel.TabIndex = 27
        Me.LabelInfo_panel.Tag = "169"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(52, 71)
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
        Me.Image2.Location = New System.Drawing.Point(5, 81)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(32, 32)
        Me.Image2.TabIndex = 30
        Me.Image2.TabStop = False
        Me.Image2.Visible = False
        '
        'LabelMSF
        '
        Me.LabelMSF.BackColor = System.Drawing.SystemColors.Window
        Me.LabelMSF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelMSF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMSF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMSF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelMSF.Location = New System.Drawing.Point(199, 5)
        Me.LabelMSF.Name = "LabelMSF"
        Me.LabelMSF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMSF.Size = New System.Drawing.Size(40, 19)
        Me.LabelMSF.TabIndex = 4
        Me.LabelMSF.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(142, 14)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Correzione per la magnitudo"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(9, 26)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(121, 14)
        Me.Label38.TabIndex = 2
        Me.Label38.Text = "Potenziale Liquefazione"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.LabelMSF)
        Me.Panel2.Controls.Add(Me.Label38)
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(229, 59)
        Me.Panel2.TabIndex = 33
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.gr3, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.gr2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelInfo_panel, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 2)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(100, 45)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.529411!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 91.47059!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(819, 450)
        Me.TableLayoutPanel1.TabIndex = 34
        '
        'gr3
        '
        Me.gr3.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.gr3.ColumnInfo = "11,1,0,0,0,105,Columns:"
        Me.gr3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr3.Location = New System.Drawing.Point(248, 32)
        Me.gr3.Name = "gr3"
        Me.gr3.Rows.Count = 1000
        Me.gr3.Rows.DefaultSize = 21
        Me.gr3.Size = New System.Drawing.Size(295, 265)
        Me.gr3.StyleInfo = resources.GetString("gr3.StyleInfo")
        Me.gr3.TabIndex = 35
        '
        'gr2
        '
        Me.gr2.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.gr2.ColumnInfo = "3,1,0,0,0,105,Columns:"
        Me.gr2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr2.Location = New System.Drawing.Point(3, 32)
        Me.gr2.Name = "gr2"
        Me.gr2.Rows.DefaultSize = 21
        Me.gr2.Size = New System.Drawing.Size(196, 265)
        Me.gr2.StyleInfo = resources.GetString("gr2.StyleInfo")
        Me.gr2.TabIndex = 35
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanel2, 2)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 352)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(813, 77)
        Me.TableLayoutPanel2.TabIndex = 35
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PushButton1)
        Me.Panel1.Controls.Add(Me.PushButtonVerifica)
        Me.Panel1.Controls.Add(Me.PushButtonReport)
        Me.Panel1.Controls.Add(Me.PushButtonGrafico)
        Me.Panel1.Location = New System.Drawing.Point(246, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(487, 60)
        Me.Panel1.TabIndex = 35
        '
        'grtemp
        '
        Me.grtemp.ColumnInfo = "11,1,0,0,0,115,Columns:"
        Me.grtemp.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.grtemp.Location = New System.Drawing.Point(962, 385)
        Me.grtemp.Name = "grtemp"
        Me.grtemp.Rows.Count = 1000
        Me.grtemp.Rows.DefaultSize = 23
        Me.grtemp.Size = New System.Drawing.Size(297, 174)
        Me.grtemp.StyleInfo = resources.GetString("grtemp.StyleInfo")
        Me.grtemp.TabIndex = 35
        '
        'FRM_SEMPL_BOULANGER_N160
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Pict_Esporta)
        Me.Controls.Add(Me.Pict_Graph)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Image2)
        Me.Controls.Add(Me.grtemp)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "FRM_SEMPL_BOULANGER_N160"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Size = New System.Drawing.Size(1349, 906)
        Me.Pict_Esporta.ResumeLayout(False)
        Me.PictB.ResumeLayout(False)
        Me.Pict_Graph.ResumeLayout(False)
        Me.PictBG.ResumeLayout(False)
        Me.PictBG.PerformLayout()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.gr3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gr2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.grtemp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
