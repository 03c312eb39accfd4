<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControlGeometria
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TBPianoCampagna = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TBRS = New System.Windows.Forms.TextBox()
        Me.LblUdrauliche = New System.Windows.Forms.Label()
        Me.LblGeotech = New System.Windows.Forms.Label()
        Me.Lblgeometria = New System.Windows.Forms.Label()
        Me.PnlGeotecniche = New System.Windows.Forms.Panel()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.TBPUVAsciutto = New System.Windows.Forms.TextBox()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.TBFiCD = New System.Windows.Forms.TextBox()
        Me.TBCoesioneCD = New System.Windows.Forms.TextBox()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.TBPUVSaturo = New System.Windows.Forms.TextBox()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.TBPUVAcqua = New System.Windows.Forms.TextBox()
        Me.TBCoesioneCU = New System.Windows.Forms.TextBox()
        Me.TBFiCU = New System.Windows.Forms.TextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PnlIdrauliche = New System.Windows.Forms.Panel()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TBCostanteBling = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TBPermeabilitaVert = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TBPermeabilitaOrizz = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.PnlGeometria = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TBb1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TBAngoloMonte = New System.Windows.Forms.TextBox()
        Me.TBAngoloValle = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TBFranco = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TBH = New System.Windows.Forms.TextBox()
        Me.PanelInfo = New System.Windows.Forms.Panel()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PnlGeotecniche.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlIdrauliche.SuspendLayout()
        Me.PnlGeometria.SuspendLayout()
        Me.PanelInfo.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label11.Location = New System.Drawing.Point(344, 472)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(21, 13)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "cm²"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label12.Location = New System.Drawing.Point(35, 476)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(150, 13)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "Sezione aggiuntiva esterna:"
        '
        'TBPianoCampagna
        '
        Me.TBPianoCampagna.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TBPianoCampagna.Location = New System.Drawing.Point(288, 469)
        Me.TBPianoCampagna.Name = "TBPianoCampagna"
        Me.TBPianoCampagna.Size = New System.Drawing.Size(50, 20)
        Me.TBPianoCampagna.TabIndex = 22
        Me.TBPianoCampagna.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label13.Location = New System.Drawing.Point(344, 498)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(21, 13)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "cm²"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label14.Location = New System.Drawing.Point(35, 502)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(141, 13)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "Sezione aggiuntiva interna:"
        '
        'TBRS
        '
        Me.TBRS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TBRS.Location = New System.Drawing.Point(288, 495)
        Me.TBRS.Name = "TBRS"
        Me.TBRS.Size = New System.Drawing.Size(50, 20)
        Me.TBRS.TabIndex = 25
        Me.TBRS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblUdrauliche
        '
        Me.LblUdrauliche.BackColor = System.Drawing.Color.DarkGray
        Me.LblUdrauliche.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblUdrauliche.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LblUdrauliche.ForeColor = System.Drawing.Color.White
        Me.LblUdrauliche.Location = New System.Drawing.Point(0, -3)
        Me.LblUdrauliche.Name = "LblUdrauliche"
        Me.LblUdrauliche.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.LblUdrauliche.Size = New System.Drawing.Size(387, 19)
        Me.LblUdrauliche.TabIndex = 94
        Me.LblUdrauliche.Text = "CARATTERISTICHE IDRAULICHE DEI TERRENI"
        '
        'LblGeotech
        '
        Me.LblGeotech.BackColor = System.Drawing.Color.DarkGray
        Me.LblGeotech.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblGeotech.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LblGeotech.ForeColor = System.Drawing.Color.White
        Me.LblGeotech.Location = New System.Drawing.Point(3, 0)
        Me.LblGeotech.Name = "LblGeotech"
        Me.LblGeotech.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.LblGeotech.Size = New System.Drawing.Size(387, 19)
        Me.LblGeotech.TabIndex = 95
        Me.LblGeotech.Text = "CARATTERISTICHE GEOTECNICHE DEI TERRENI"
        '
        'Lblgeometria
        '
        Me.Lblgeometria.BackColor = System.Drawing.Color.DarkGray
        Me.Lblgeometria.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lblgeometria.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Lblgeometria.ForeColor = System.Drawing.Color.White
        Me.Lblgeometria.Location = New System.Drawing.Point(0, 0)
        Me.Lblgeometria.Name = "Lblgeometria"
        Me.Lblgeometria.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Lblgeometria.Size = New System.Drawing.Size(387, 19)
        Me.Lblgeometria.TabIndex = 96
        Me.Lblgeometria.Text = "GEOMETRIA DEL TIRANTE"
        '
        'PnlGeotecniche
        '
        Me.PnlGeotecniche.Controls.Add(Me.Label116)
        Me.PnlGeotecniche.Controls.Add(Me.LblGeotech)
        Me.PnlGeotecniche.Controls.Add(Me.Label119)
        Me.PnlGeotecniche.Controls.Add(Me.Label117)
        Me.PnlGeotecniche.Controls.Add(Me.Label122)
        Me.PnlGeotecniche.Controls.Add(Me.TBCoesioneCU)
        Me.PnlGeotecniche.Controls.Add(Me.Label123)
        Me.PnlGeotecniche.Controls.Add(Me.Label124)
        Me.PnlGeotecniche.Controls.Add(Me.TBPUVAsciutto)
        Me.PnlGeotecniche.Controls.Add(Me.Label125)
        Me.PnlGeotecniche.Controls.Add(Me.Label126)
        Me.PnlGeotecniche.Controls.Add(Me.Label128)
        Me.PnlGeotecniche.Controls.Add(Me.TBFiCD)
        Me.PnlGeotecniche.Controls.Add(Me.TBCoesioneCD)
        Me.PnlGeotecniche.Controls.Add(Me.Label129)
        Me.PnlGeotecniche.Controls.Add(Me.Label130)
        Me.PnlGeotecniche.Controls.Add(Me.Label131)
        Me.PnlGeotecniche.Controls.Add(Me.Label132)
        Me.PnlGeotecniche.Controls.Add(Me.Label133)
        Me.PnlGeotecniche.Controls.Add(Me.TBPUVSaturo)
        Me.PnlGeotecniche.Controls.Add(Me.Label134)
        Me.PnlGeotecniche.Controls.Add(Me.Label135)
        Me.PnlGeotecniche.Controls.Add(Me.TBPUVAcqua)
        Me.PnlGeotecniche.Location = New System.Drawing.Point(13, 182)
        Me.PnlGeotecniche.Name = "PnlGeotecniche"
        Me.PnlGeotecniche.Size = New System.Drawing.Size(387, 163)
        Me.PnlGeotecniche.TabIndex = 71
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label116.Location = New System.Drawing.Point(251, 84)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(12, 13)
        Me.Label116.TabIndex = 147
        Me.Label116.Text = "°"
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label119.Location = New System.Drawing.Point(254, 112)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(13, 13)
        Me.Label119.TabIndex = 145
        Me.Label119.Text = "°"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label117.Location = New System.Drawing.Point(251, 61)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(12, 13)
        Me.Label117.TabIndex = 146
        Me.Label117.Text = "°"
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(261, 84)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(13, 13)
        Me.Label122.TabIndex = 142
        Me.Label122.Text = "γ"
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(332, 84)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(46, 13)
        Me.Label123.TabIndex = 141
        Me.Label123.Text = "t/mc"
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(12, 88)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(181, 13)
        Me.Label124.TabIndex = 139
        Me.Label124.Tag = "4"
        Me.Label124.Text = "Angolo di attrito terreno asciutto:"
        '
        'TBPUVAsciutto
        '
        Me.TBPUVAsciutto.Location = New System.Drawing.Point(276, 81)
        Me.TBPUVAsciutto.Name = "TBPUVAsciutto"
        Me.TBPUVAsciutto.Size = New System.Drawing.Size(50, 20)
        Me.TBPUVAsciutto.TabIndex = 140
        Me.TBPUVAsciutto.Text = "0"
        Me.TBPUVAsciutto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label125
        '
        Me.Label125.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label125.AutoSize = True
        Me.Label125.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label125.Location = New System.Drawing.Point(251, 33)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(12, 13)
        Me.Label125.TabIndex = 138
        Me.Label125.Text = "°"
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(261, 40)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(12, 13)
        Me.Label126.TabIndex = 137
        Me.Label126.Text = "γ"
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(331, 61)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(46, 13)
        Me.Label128.TabIndex = 136
        Me.Label128.Text = "t/mc"
        '
        'TBFiCD
        '
        Me.TBFiCD.Location = New System.Drawing.Point(275, 109)
        Me.TBFiCD.Name = "TBFiCD"
        Me.TBFiCD.Size = New System.Drawing.Size(50, 20)
        Me.TBFiCD.TabIndex = 135
        Me.TBFiCD.Text = "30"
        Me.TBFiCD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBCoesioneCD
        '
        Me.TBCoesioneCD.Location = New System.Drawing.Point(224, 136)
        Me.TBCoesioneCD.Name = "TBCoesioneCD"
        Me.TBCoesioneCD.Size = New System.Drawing.Size(50, 20)
        Me.TBCoesioneCD.TabIndex = 134
        Me.TBCoesioneCD.Text = "0"
        Me.TBCoesioneCD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(331, 139)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(46, 13)
        Me.Label129.TabIndex = 133
        Me.Label129.Text = "t/mq"
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(12, 112)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(141, 13)
        Me.Label130.TabIndex = 128
        Me.Label130.Tag = "4"
        Me.Label130.Text = "Angolo d'attrito a drenato:"
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(187, 139)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(31, 13)
        Me.Label131.TabIndex = 132
        Me.Label131.Text = "c', ="
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Location = New System.Drawing.Point(12, 136)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(51, 13)
        Me.Label132.TabIndex = 130
        Me.Label132.Tag = "4"
        Me.Label132.Text = "Coesioni:"
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(12, 40)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(137, 13)
        Me.Label133.TabIndex = 123
        Me.Label133.Tag = "4"
        Me.Label133.Text = "Peso unità di volume saturo:"
        '
        'TBPUVSaturo
        '
        Me.TBPUVSaturo.Location = New System.Drawing.Point(275, 33)
        Me.TBPUVSaturo.Name = "TBPUVSaturo"
        Me.TBPUVSaturo.Size = New System.Drawing.Size(50, 20)
        Me.TBPUVSaturo.TabIndex = 124
        Me.TBPUVSaturo.Text = "2.1"
        Me.TBPUVSaturo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(331, 109)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(17, 13)
        Me.Label134.TabIndex = 129
        Me.Label134.Text = "ql"
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(12, 64)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(141, 13)
        Me.Label135.TabIndex = 125
        Me.Label135.Tag = "4"
        Me.Label135.Text = "Peso unità di volume acqua ="
        '
        'TBPUVAcqua
        '
        Me.TBPUVAcqua.Location = New System.Drawing.Point(275, 57)
        Me.TBPUVAcqua.Name = "TBPUVAcqua"
        Me.TBPUVAcqua.Size = New System.Drawing.Size(50, 20)
        Me.TBPUVAcqua.TabIndex = 126
        Me.TBPUVAcqua.Text = "0.97"
        Me.TBPUVAcqua.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBCoesioneCU
        '
        Me.TBCoesioneCU.Location = New System.Drawing.Point(276, 136)
        Me.TBCoesioneCU.Name = "TBCoesioneCU"
        Me.TBCoesioneCU.Size = New System.Drawing.Size(50, 20)
        Me.TBCoesioneCU.TabIndex = 131
        Me.TBCoesioneCU.Text = "0"
        Me.TBCoesioneCU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBFiCU
        '
        Me.TBFiCU.Location = New System.Drawing.Point(310, 648)
        Me.TBFiCU.Name = "TBFiCU"
        Me.TBFiCU.Size = New System.Drawing.Size(50, 20)
        Me.TBFiCU.TabIndex = 127
        Me.TBFiCU.Text = "0"
        Me.TBFiCU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBFiCU.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.ESD.My.Resources.Resources.Pencil_Tip_161
        Me.PictureBox2.Location = New System.Drawing.Point(362, 129)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 148
        Me.PictureBox2.TabStop = False
        '
        'PnlIdrauliche
        '
        Me.PnlIdrauliche.Controls.Add(Me.Label51)
        Me.PnlIdrauliche.Controls.Add(Me.LblUdrauliche)
        Me.PnlIdrauliche.Controls.Add(Me.Label52)
        Me.PnlIdrauliche.Controls.Add(Me.Label53)
        Me.PnlIdrauliche.Controls.Add(Me.TBCostanteBling)
        Me.PnlIdrauliche.Controls.Add(Me.Label25)
        Me.PnlIdrauliche.Controls.Add(Me.Label38)
        Me.PnlIdrauliche.Controls.Add(Me.Label31)
        Me.PnlIdrauliche.Controls.Add(Me.TBPermeabilitaVert)
        Me.PnlIdrauliche.Controls.Add(Me.Label37)
        Me.PnlIdrauliche.Controls.Add(Me.Label40)
        Me.PnlIdrauliche.Controls.Add(Me.TBPermeabilitaOrizz)
        Me.PnlIdrauliche.Controls.Add(Me.Label39)
        Me.PnlIdrauliche.Location = New System.Drawing.Point(13, 351)
        Me.PnlIdrauliche.Name = "PnlIdrauliche"
        Me.PnlIdrauliche.Size = New System.Drawing.Size(387, 103)
        Me.PnlIdrauliche.TabIndex = 72
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(11, 76)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(162, 13)
        Me.Label51.TabIndex = 101
        Me.Label51.Tag = "4"
        Me.Label51.Text = "Costante di Blench-Altovskij α ="
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(251, 77)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(14, 13)
        Me.Label52.TabIndex = 104
        Me.Label52.Text = "m²"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(331, 77)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(16, 13)
        Me.Label53.TabIndex = 103
        Me.Label53.Text = "/s"
        '
        'TBCostanteBling
        '
        Me.TBCostanteBling.Location = New System.Drawing.Point(275, 71)
        Me.TBCostanteBling.Name = "TBCostanteBling"
        Me.TBCostanteBling.Size = New System.Drawing.Size(50, 20)
        Me.TBCostanteBling.TabIndex = 102
        Me.TBCostanteBling.Text = "0.97"
        Me.TBCostanteBling.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(251, 28)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(19, 13)
        Me.Label25.TabIndex = 100
        Me.Label25.Text = "cm"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(11, 52)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(117, 13)
        Me.Label38.TabIndex = 94
        Me.Label38.Tag = "4"
        Me.Label38.Text = "Permeabilità Verticale:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(251, 52)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(19, 13)
        Me.Label31.TabIndex = 99
        Me.Label31.Text = "cm"
        '
        'TBPermeabilitaVert
        '
        Me.TBPermeabilitaVert.Location = New System.Drawing.Point(275, 23)
        Me.TBPermeabilitaVert.Name = "TBPermeabilitaVert"
        Me.TBPermeabilitaVert.Size = New System.Drawing.Size(50, 20)
        Me.TBPermeabilitaVert.TabIndex = 95
        Me.TBPermeabilitaVert.Text = "0.001"
        Me.TBPermeabilitaVert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(331, 52)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(31, 13)
        Me.Label37.TabIndex = 98
        Me.Label37.Text = "t/mc"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(11, 28)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(107, 13)
        Me.Label40.TabIndex = 93
        Me.Label40.Tag = "4"
        Me.Label40.Text = "Permeabilità Orizz.:"
        '
        'TBPermeabilitaOrizz
        '
        Me.TBPermeabilitaOrizz.Location = New System.Drawing.Point(275, 47)
        Me.TBPermeabilitaOrizz.Name = "TBPermeabilitaOrizz"
        Me.TBPermeabilitaOrizz.Size = New System.Drawing.Size(50, 20)
        Me.TBPermeabilitaOrizz.TabIndex = 96
        Me.TBPermeabilitaOrizz.Text = "0.001"
        Me.TBPermeabilitaOrizz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(331, 28)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(31, 13)
        Me.Label39.TabIndex = 97
        Me.Label39.Text = "t/mc"
        '
        'PnlGeometria
        '
        Me.PnlGeometria.Controls.Add(Me.PictureBox2)
        Me.PnlGeometria.Controls.Add(Me.Label16)
        Me.PnlGeometria.Controls.Add(Me.Lblgeometria)
        Me.PnlGeometria.Controls.Add(Me.Label1)
        Me.PnlGeometria.Controls.Add(Me.TBb1)
        Me.PnlGeometria.Controls.Add(Me.Label2)
        Me.PnlGeometria.Controls.Add(Me.Label10)
        Me.PnlGeometria.Controls.Add(Me.Label9)
        Me.PnlGeometria.Controls.Add(Me.Label8)
        Me.PnlGeometria.Controls.Add(Me.Label7)
        Me.PnlGeometria.Controls.Add(Me.Label6)
        Me.PnlGeometria.Controls.Add(Me.Label5)
        Me.PnlGeometria.Controls.Add(Me.Label4)
        Me.PnlGeometria.Controls.Add(Me.Label3)
        Me.PnlGeometria.Controls.Add(Me.TBAngoloMonte)
        Me.PnlGeometria.Controls.Add(Me.TBAngoloValle)
        Me.PnlGeometria.Controls.Add(Me.Label15)
        Me.PnlGeometria.Controls.Add(Me.TBFranco)
        Me.PnlGeometria.Controls.Add(Me.Label17)
        Me.PnlGeometria.Controls.Add(Me.Label89)
        Me.PnlGeometria.Controls.Add(Me.Label23)
        Me.PnlGeometria.Controls.Add(Me.TBH)
        Me.PnlGeometria.Location = New System.Drawing.Point(13, 13)
        Me.PnlGeometria.Name = "PnlGeometria"
        Me.PnlGeometria.Size = New System.Drawing.Size(387, 163)
        Me.PnlGeometria.TabIndex = 97
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(331, 132)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 13)
        Me.Label16.TabIndex = 100
        Me.Label16.Text = "cm²"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(254, 132)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(19, 13)
        Me.Label1.TabIndex = 99
        Me.Label1.Text = "m²"
        '
        'TBb1
        '
        Me.TBb1.Location = New System.Drawing.Point(275, 129)
        Me.TBb1.Name = "TBb1"
        Me.TBb1.Size = New System.Drawing.Size(50, 20)
        Me.TBb1.TabIndex = 98
        Me.TBb1.Text = "0.4"
        Me.TBb1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 13)
        Me.Label2.TabIndex = 97
        Me.Label2.Tag = "4"
        Me.Label2.Text = "Interasse orizzontale b₁:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(254, 37)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(15, 13)
        Me.Label10.TabIndex = 96
        Me.Label10.Text = "H1"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(254, 61)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(10, 13)
        Me.Label9.TabIndex = 95
        Me.Label9.Text = "T"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(331, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 13)
        Me.Label8.TabIndex = 94
        Me.Label8.Text = "ql"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(331, 109)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(17, 13)
        Me.Label7.TabIndex = 93
        Me.Label7.Text = "ql"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(331, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(21, 13)
        Me.Label6.TabIndex = 92
        Me.Label6.Text = "cm²"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label5.Location = New System.Drawing.Point(254, 84)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(14, 13)
        Me.Label5.TabIndex = 91
        Me.Label5.Text = "γ"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label4.Location = New System.Drawing.Point(254, 109)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(14, 13)
        Me.Label4.TabIndex = 90
        Me.Label4.Text = "μ"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(221, 13)
        Me.Label3.TabIndex = 89
        Me.Label3.Tag = "4"
        Me.Label3.Text = "Dist. tra le flange delle travi doppie a monte:"
        '
        'TBAngoloMonte
        '
        Me.TBAngoloMonte.Location = New System.Drawing.Point(275, 81)
        Me.TBAngoloMonte.Name = "TBAngoloMonte"
        Me.TBAngoloMonte.Size = New System.Drawing.Size(50, 20)
        Me.TBAngoloMonte.TabIndex = 87
        Me.TBAngoloMonte.Text = "0"
        Me.TBAngoloMonte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBAngoloValle
        '
        Me.TBAngoloValle.Location = New System.Drawing.Point(275, 105)
        Me.TBAngoloValle.Name = "TBAngoloValle"
        Me.TBAngoloValle.Size = New System.Drawing.Size(50, 20)
        Me.TBAngoloValle.TabIndex = 86
        Me.TBAngoloValle.Text = "0"
        Me.TBAngoloValle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(11, 112)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(214, 13)
        Me.Label15.TabIndex = 85
        Me.Label15.Tag = "4"
        Me.Label15.Text = "Dist. tra le flange delle travi doppie a valle:"
        '
        'TBFranco
        '
        Me.TBFranco.Location = New System.Drawing.Point(275, 57)
        Me.TBFranco.Name = "TBFranco"
        Me.TBFranco.Size = New System.Drawing.Size(50, 20)
        Me.TBFranco.TabIndex = 84
        Me.TBFranco.Text = "80"
        Me.TBFranco.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(12, 64)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(98, 13)
        Me.Label17.TabIndex = 83
        Me.Label17.Tag = "4"
        Me.Label17.Text = "Presso di collaudo:"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(331, 37)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(21, 13)
        Me.Label89.TabIndex = 88
        Me.Label89.Text = "cm²"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(12, 40)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(127, 13)
        Me.Label23.TabIndex = 81
        Me.Label23.Tag = "4"
        Me.Label23.Text = "Spessore flange delle travi:"
        '
        'TBH
        '
        Me.TBH.Location = New System.Drawing.Point(275, 33)
        Me.TBH.Name = "TBH"
        Me.TBH.Size = New System.Drawing.Size(50, 20)
        Me.TBH.TabIndex = 82
        Me.TBH.Text = "180"
        Me.TBH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanelInfo
        '
        Me.PanelInfo.Controls.Add(Me.LblInfo)
        Me.PanelInfo.Controls.Add(Me.PictureBox1)
        Me.PanelInfo.Location = New System.Drawing.Point(13, 535)
        Me.PanelInfo.Name = "PanelInfo"
        Me.PanelInfo.Size = New System.Drawing.Size(387, 107)
        Me.PanelInfo.TabIndex = 98
        '
        'LblInfo
        '
        Me.LblInfo.Location = New System.Drawing.Point(65, 20)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(282, 73)
        Me.LblInfo.TabIndex = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.ESD.My.Resources.Resources.Info_32
        Me.PictureBox1.Location = New System.Drawing.Point(25, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = Global.ESD.My.Resources.Resources.Pencil_Tip_161
        Me.PictureBox3.Location = New System.Drawing.Point(374, 485)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 149
        Me.PictureBox3.TabStop = False
        '
        'UserControlGeometria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PanelInfo)
        Me.Controls.Add(Me.TBFiCU)
        Me.Controls.Add(Me.PnlGeometria)
        Me.Controls.Add(Me.PnlIdrauliche)
        Me.Controls.Add(Me.PnlGeotecniche)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TBRS)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TBPianoCampagna)
        Me.Name = "UserControlGeometria"
        Me.Size = New System.Drawing.Size(417, 704)
        Me.PnlGeotecniche.ResumeLayout(False)
        Me.PnlGeotecniche.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlIdrauliche.ResumeLayout(False)
        Me.PnlIdrauliche.PerformLayout()
        Me.PnlGeometria.ResumeLayout(False)
        Me.PnlGeometria.PerformLayout()
        Me.PanelInfo.ResumeLayout(False)
        Me.PanelInfo.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TBPianoCampagna As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TBRS As System.Windows.Forms.TextBox
    Friend WithEvents LblUdrauliche As System.Windows.Forms.Label
    Friend WithEvents LblGeotech As System.Windows.Forms.Label
    Friend WithEvents Lblgeometria As System.Windows.Forms.Label
    Friend WithEvents PnlGeotecniche As System.Windows.Forms.Panel
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents TBPUVAsciutto As System.Windows.Forms.TextBox
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents TBFiCD As System.Windows.Forms.TextBox
    Friend WithEvents TBCoesioneCD As System.Windows.Forms.TextBox
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents TBCoesioneCU As System.Windows.Forms.TextBox
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents TBPUVSaturo As System.Windows.Forms.TextBox
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents TBPUVAcqua As System.Windows.Forms.TextBox
    Friend WithEvents TBFiCU As System.Windows.Forms.TextBox
    Friend WithEvents PnlIdrauliche As System.Windows.Forms.Panel
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents TBCostanteBling As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TBPermeabilitaVert As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TBPermeabilitaOrizz As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents PnlGeometria As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBb1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TBAngoloMonte As System.Windows.Forms.TextBox
    Friend WithEvents TBAngoloValle As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TBFranco As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TBH As System.Windows.Forms.TextBox
    Friend WithEvents PanelInfo As System.Windows.Forms.Panel
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox

End Class
