<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControlVerifiche
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (Me.components Is Nothing) Then
                    Me.components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PnlVidr = New System.Windows.Forms.Panel()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.LblVerificaIdraulica = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.TBOutQIdraulica = New System.Windows.Forms.TextBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.TBOutLfIdraulica = New System.Windows.Forms.TextBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.TBOutFSIdraulica = New System.Windows.Forms.TextBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.RapidEmptyPanel = New System.Windows.Forms.Panel()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.LblVerificaSerbatoioRapidamenteSvuotato = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.TBOutTvRapVuoto = New System.Windows.Forms.TextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.TBOutRvRapVuoto = New System.Windows.Forms.TextBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.TBOutEtaRapVuoto = New System.Windows.Forms.TextBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.EmptyTankPanel = New System.Windows.Forms.Panel()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.LblVerificaSerbatoioVuoto = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.TBOutFoVuoto = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.TBOutFvVuoto = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.TBOutFtVuoto = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.TBOutTvVuoto = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.TBOutRvVuoto = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.TBOutEtaVuoto = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.FullTankPanel = New System.Windows.Forms.Panel()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.LblVerificaserbaoioPieno = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.TBOutFoPieno = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.TBOutFvPieno = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TBOutSPieno = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.TBOutFtPieno = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TBOutFsPieno = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.TBOutTvPieno = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TBOutRvPieno = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TBOutEtaPieno = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.PnlVidr.SuspendLayout()
        Me.RapidEmptyPanel.SuspendLayout()
        Me.EmptyTankPanel.SuspendLayout()
        Me.FullTankPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlVidr
        '
        Me.PnlVidr.Controls.Add(Me.Label84)
        Me.PnlVidr.Controls.Add(Me.LblVerificaIdraulica)
        Me.PnlVidr.Controls.Add(Me.Label90)
        Me.PnlVidr.Controls.Add(Me.Label112)
        Me.PnlVidr.Controls.Add(Me.Label103)
        Me.PnlVidr.Controls.Add(Me.TBOutQIdraulica)
        Me.PnlVidr.Controls.Add(Me.Label104)
        Me.PnlVidr.Controls.Add(Me.TBOutLfIdraulica)
        Me.PnlVidr.Controls.Add(Me.Label105)
        Me.PnlVidr.Controls.Add(Me.Label111)
        Me.PnlVidr.Controls.Add(Me.Label106)
        Me.PnlVidr.Controls.Add(Me.TBOutFSIdraulica)
        Me.PnlVidr.Controls.Add(Me.Label110)
        Me.PnlVidr.Location = New System.Drawing.Point(14, 505)
        Me.PnlVidr.Name = "PnlVidr"
        Me.PnlVidr.Size = New System.Drawing.Size(387, 110)
        Me.PnlVidr.TabIndex = 143
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(222, 82)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(20, 13)
        Me.Label84.TabIndex = 131
        Me.Label84.Text = "Lt"
        '
        'LblVerificaIdraulica
        '
        Me.LblVerificaIdraulica.BackColor = System.Drawing.SystemColors.ControlDark
        Me.LblVerificaIdraulica.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblVerificaIdraulica.ForeColor = System.Drawing.Color.White
        Me.LblVerificaIdraulica.Location = New System.Drawing.Point(0, 0)
        Me.LblVerificaIdraulica.Name = "LblVerificaIdraulica"
        Me.LblVerificaIdraulica.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.LblVerificaIdraulica.Size = New System.Drawing.Size(387, 20)
        Me.LblVerificaIdraulica.TabIndex = 0
        Me.LblVerificaIdraulica.Text = "VERIFICA IDRAULICA A TRAMO ORIZONTALE"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(224, 57)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(16, 13)
        Me.Label90.TabIndex = 130
        Me.Label90.Text = "S"
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(4, 34)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(99, 13)
        Me.Label112.TabIndex = 112
        Me.Label112.Tag = "OutputForm"
        Me.Label112.Text = "Port. Max Liquido (Q)"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(224, 34)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(15, 13)
        Me.Label103.TabIndex = 129
        Me.Label103.Text = "Q"
        '
        'TBOutQIdraulica
        '
        Me.TBOutQIdraulica.Location = New System.Drawing.Point(249, 30)
        Me.TBOutQIdraulica.Name = "TBOutQIdraulica"
        Me.TBOutQIdraulica.Size = New System.Drawing.Size(80, 20)
        Me.TBOutQIdraulica.TabIndex = 111
        Me.TBOutQIdraulica.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(335, 82)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(19, 13)
        Me.Label104.TabIndex = 124
        Me.Label104.Text = "m/s"
        '
        'TBOutLfIdraulica
        '
        Me.TBOutLfIdraulica.Location = New System.Drawing.Point(249, 54)
        Me.TBOutLfIdraulica.Name = "TBOutLfIdraulica"
        Me.TBOutLfIdraulica.Size = New System.Drawing.Size(80, 20)
        Me.TBOutLfIdraulica.TabIndex = 113
        Me.TBOutLfIdraulica.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(335, 61)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(21, 13)
        Me.Label105.TabIndex = 123
        Me.Label105.Text = "m2"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(4, 58)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(148, 13)
        Me.Label111.TabIndex = 114
        Me.Label111.Tag = "OutputForm"
        Me.Label111.Text = "Prof. Max Liquido oppure (Lf)"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(335, 37)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(43, 13)
        Me.Label106.TabIndex = 122
        Me.Label106.Text = "cm/sec"
        '
        'TBOutFSIdraulica
        '
        Me.TBOutFSIdraulica.Location = New System.Drawing.Point(249, 78)
        Me.TBOutFSIdraulica.Name = "TBOutFSIdraulica"
        Me.TBOutFSIdraulica.Size = New System.Drawing.Size(80, 20)
        Me.TBOutFSIdraulica.TabIndex = 115
        Me.TBOutFSIdraulica.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(4, 82)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(167, 13)
        Me.Label110.TabIndex = 116
        Me.Label110.Tag = "OutputForm"
        Me.Label110.Text = "Perimetro Bagnato oppure (Fs)"
        '
        'RapidEmptyPanel
        '
        Me.RapidEmptyPanel.Controls.Add(Me.Label49)
        Me.RapidEmptyPanel.Controls.Add(Me.LblVerificaSerbatoioRapidamenteSvuotato)
        Me.RapidEmptyPanel.Controls.Add(Me.Label88)
        Me.RapidEmptyPanel.Controls.Add(Me.Label109)
        Me.RapidEmptyPanel.Controls.Add(Me.Label96)
        Me.RapidEmptyPanel.Controls.Add(Me.TBOutTvRapVuoto)
        Me.RapidEmptyPanel.Controls.Add(Me.Label98)
        Me.RapidEmptyPanel.Controls.Add(Me.TBOutRvRapVuoto)
        Me.RapidEmptyPanel.Controls.Add(Me.Label101)
        Me.RapidEmptyPanel.Controls.Add(Me.Label108)
        Me.RapidEmptyPanel.Controls.Add(Me.Label102)
        Me.RapidEmptyPanel.Controls.Add(Me.TBOutEtaRapVuoto)
        Me.RapidEmptyPanel.Controls.Add(Me.Label107)
        Me.RapidEmptyPanel.Location = New System.Drawing.Point(14, 390)
        Me.RapidEmptyPanel.Name = "PnlVsrapsv"
        Me.RapidEmptyPanel.Size = New System.Drawing.Size(387, 109)
        Me.RapidEmptyPanel.TabIndex = 142
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label49.Location = New System.Drawing.Point(224, 79)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(14, 13)
        Me.Label49.TabIndex = 132
        Me.Label49.Text = "="
        '
        'LblVerificaSerbatoioRapidamenteSvuotato
        '
        Me.LblVerificaSerbatoioRapidamenteSvuotato.BackColor = System.Drawing.SystemColors.ControlDark
        Me.LblVerificaSerbatoioRapidamenteSvuotato.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblVerificaSerbatoioRapidamenteSvuotato.ForeColor = System.Drawing.Color.White
        Me.LblVerificaSerbatoioRapidamenteSvuotato.Location = New System.Drawing.Point(0, 0)
        Me.LblVerificaSerbatoioRapidamenteSvuotato.Name = "LblVerificaSerbatoioRapidamenteSvuotato"
        Me.LblVerificaSerbatoioRapidamenteSvuotato.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.LblVerificaSerbatoioRapidamenteSvuotato.Size = New System.Drawing.Size(387, 20)
        Me.LblVerificaSerbatoioRapidamenteSvuotato.TabIndex = 0
        Me.LblVerificaSerbatoioRapidamenteSvuotato.Text = "VERIFICA IN SERBATOIO RAPIDAMENTE SVUOTATO"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(224, 54)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(21, 13)
        Me.Label88.TabIndex = 130
        Me.Label88.Text = "Ts"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(4, 31)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(102, 13)
        Me.Label109.TabIndex = 112
        Me.Label109.Tag = "OutputForm"
        Me.Label109.Text = "Periodo Oscillazione"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(224, 31)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(20, 13)
        Me.Label96.TabIndex = 129
        Me.Label96.Text = "Tv"
        '
        'TBOutTvRapVuoto
        '
        Me.TBOutTvRapVuoto.Location = New System.Drawing.Point(249, 27)
        Me.TBOutTvRapVuoto.Name = "TBOutTvRapVuoto"
        Me.TBOutTvRapVuoto.Size = New System.Drawing.Size(80, 20)
        Me.TBOutTvRapVuoto.TabIndex = 111
        Me.TBOutTvRapVuoto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(335, 79)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(19, 13)
        Me.Label98.TabIndex = 124
        Me.Label98.Text = "m/s"
        '
        'TBOutRvRapVuoto
        '
        Me.TBOutRvRapVuoto.Location = New System.Drawing.Point(249, 51)
        Me.TBOutRvRapVuoto.Name = "TBOutRvRapVuoto"
        Me.TBOutRvRapVuoto.Size = New System.Drawing.Size(80, 20)
        Me.TBOutRvRapVuoto.TabIndex = 113
        Me.TBOutRvRapVuoto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(335, 58)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(40, 13)
        Me.Label101.TabIndex = 123
        Me.Label101.Text = "[none]"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(4, 55)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(124, 13)
        Me.Label108.TabIndex = 114
        Me.Label108.Tag = "OutputForm"
        Me.Label108.Text = "Raggio idraulico (Rv)"
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(335, 34)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(40, 13)
        Me.Label102.TabIndex = 122
        Me.Label102.Text = "[none]"
        '
        'TBOutEtaRapVuoto
        '
        Me.TBOutEtaRapVuoto.Location = New System.Drawing.Point(249, 75)
        Me.TBOutEtaRapVuoto.Name = "TBOutEtaRapVuoto"
        Me.TBOutEtaRapVuoto.Size = New System.Drawing.Size(80, 20)
        Me.TBOutEtaRapVuoto.TabIndex = 115
        Me.TBOutEtaRapVuoto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(4, 79)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(98, 13)
        Me.Label107.TabIndex = 116
        Me.Label107.Tag = "OutputForm"
        Me.Label107.Text = "Velocita (u, Eta)"
        '
        'EmptyTankPanel
        '
        Me.EmptyTankPanel.Controls.Add(Me.Label48)
        Me.EmptyTankPanel.Controls.Add(Me.LblVerificaSerbatoioVuoto)
        Me.EmptyTankPanel.Controls.Add(Me.Label77)
        Me.EmptyTankPanel.Controls.Add(Me.Label100)
        Me.EmptyTankPanel.Controls.Add(Me.Label78)
        Me.EmptyTankPanel.Controls.Add(Me.TBOutFoVuoto)
        Me.EmptyTankPanel.Controls.Add(Me.Label79)
        Me.EmptyTankPanel.Controls.Add(Me.TBOutFvVuoto)
        Me.EmptyTankPanel.Controls.Add(Me.Label80)
        Me.EmptyTankPanel.Controls.Add(Me.Label81)
        Me.EmptyTankPanel.Controls.Add(Me.TBOutFtVuoto)
        Me.EmptyTankPanel.Controls.Add(Me.Label83)
        Me.EmptyTankPanel.Controls.Add(Me.Label97)
        Me.EmptyTankPanel.Controls.Add(Me.Label85)
        Me.EmptyTankPanel.Controls.Add(Me.TBOutTvVuoto)
        Me.EmptyTankPanel.Controls.Add(Me.Label95)
        Me.EmptyTankPanel.Controls.Add(Me.Label87)
        Me.EmptyTankPanel.Controls.Add(Me.TBOutRvVuoto)
        Me.EmptyTankPanel.Controls.Add(Me.Label94)
        Me.EmptyTankPanel.Controls.Add(Me.Label92)
        Me.EmptyTankPanel.Controls.Add(Me.TBOutEtaVuoto)
        Me.EmptyTankPanel.Controls.Add(Me.Label93)
        Me.EmptyTankPanel.Location = New System.Drawing.Point(14, 226)
        Me.EmptyTankPanel.Name = "PnlVsv"
        Me.EmptyTankPanel.Size = New System.Drawing.Size(387, 158)
        Me.EmptyTankPanel.TabIndex = 141
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label48.Location = New System.Drawing.Point(224, 128)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(14, 13)
        Me.Label48.TabIndex = 132
        Me.Label48.Text = "="
        '
        'LblVerificaSerbatoioVuoto
        '
        Me.LblVerificaSerbatoioVuoto.BackColor = System.Drawing.SystemColors.ControlDark
        Me.LblVerificaSerbatoioVuoto.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblVerificaSerbatoioVuoto.ForeColor = System.Drawing.Color.White
        Me.LblVerificaSerbatoioVuoto.Location = New System.Drawing.Point(0, 0)
        Me.LblVerificaSerbatoioVuoto.Name = "LblVerificaSerbatoioVuoto"
        Me.LblVerificaSerbatoioVuoto.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.LblVerificaSerbatoioVuoto.Size = New System.Drawing.Size(387, 20)
        Me.LblVerificaSerbatoioVuoto.TabIndex = 0
        Me.LblVerificaSerbatoioVuoto.Text = "VERIFICA IN SERBATOIO VUOTO"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(201, 34)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(37, 13)
        Me.Label77.TabIndex = 81
        Me.Label77.Text = "Senno"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(4, 34)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(158, 13)
        Me.Label100.TabIndex = 102
        Me.Label100.Tag = "OutputForm"
        Me.Label100.Text = "Condotto di Scarico Pieno (1)"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(217, 104)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(21, 13)
        Me.Label78.TabIndex = 130
        Me.Label78.Text = "Ts"
        '
        'TBOutFoVuoto
        '
        Me.TBOutFoVuoto.Location = New System.Drawing.Point(249, 27)
        Me.TBOutFoVuoto.Name = "TBOutFoVuoto"
        Me.TBOutFoVuoto.Size = New System.Drawing.Size(38, 20)
        Me.TBOutFoVuoto.TabIndex = 101
        Me.TBOutFoVuoto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(222, 60)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(16, 13)
        Me.Label79.TabIndex = 128
        Me.Label79.Text = "Fv"
        '
        'TBOutFvVuoto
        '
        Me.TBOutFvVuoto.Location = New System.Drawing.Point(293, 27)
        Me.TBOutFvVuoto.Name = "TBOutFvVuoto"
        Me.TBOutFvVuoto.Size = New System.Drawing.Size(36, 20)
        Me.TBOutFvVuoto.TabIndex = 103
        Me.TBOutFvVuoto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(218, 84)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(20, 13)
        Me.Label80.TabIndex = 129
        Me.Label80.Text = "Tv"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(335, 129)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(19, 13)
        Me.Label81.TabIndex = 124
        Me.Label81.Text = "m/s"
        '
        'TBOutFtVuoto
        '
        Me.TBOutFtVuoto.Location = New System.Drawing.Point(249, 53)
        Me.TBOutFtVuoto.Name = "TBOutFtVuoto"
        Me.TBOutFtVuoto.Size = New System.Drawing.Size(80, 20)
        Me.TBOutFtVuoto.TabIndex = 107
        Me.TBOutFtVuoto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(335, 108)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(40, 13)
        Me.Label83.TabIndex = 123
        Me.Label83.Text = "[none]"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(4, 60)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(104, 13)
        Me.Label97.TabIndex = 108
        Me.Label97.Tag = "OutputForm"
        Me.Label97.Text = "Tempo di Riempimento"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(335, 84)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(40, 13)
        Me.Label85.TabIndex = 122
        Me.Label85.Text = "[none]"
        '
        'TBOutTvVuoto
        '
        Me.TBOutTvVuoto.Location = New System.Drawing.Point(249, 77)
        Me.TBOutTvVuoto.Name = "TBOutTvVuoto"
        Me.TBOutTvVuoto.Size = New System.Drawing.Size(80, 20)
        Me.TBOutTvVuoto.TabIndex = 111
        Me.TBOutTvVuoto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(4, 83)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(102, 13)
        Me.Label95.TabIndex = 112
        Me.Label95.Tag = "OutputForm"
        Me.Label95.Text = "Periodo Oscillazione"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(335, 60)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(40, 13)
        Me.Label87.TabIndex = 121
        Me.Label87.Text = "[none]"
        '
        'TBOutRvVuoto
        '
        Me.TBOutRvVuoto.Location = New System.Drawing.Point(249, 101)
        Me.TBOutRvVuoto.Name = "TBOutRvVuoto"
        Me.TBOutRvVuoto.Size = New System.Drawing.Size(80, 20)
        Me.TBOutRvVuoto.TabIndex = 113
        Me.TBOutRvVuoto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(4, 107)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(124, 13)
        Me.Label94.TabIndex = 114
        Me.Label94.Tag = "OutputForm"
        Me.Label94.Text = "Raggio idraulico (Rv)"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(335, 34)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(40, 13)
        Me.Label92.TabIndex = 117
        Me.Label92.Text = "[none]"
        '
        'TBOutEtaVuoto
        '
        Me.TBOutEtaVuoto.Location = New System.Drawing.Point(249, 125)
        Me.TBOutEtaVuoto.Name = "TBOutEtaVuoto"
        Me.TBOutEtaVuoto.Size = New System.Drawing.Size(80, 20)
        Me.TBOutEtaVuoto.TabIndex = 115
        Me.TBOutEtaVuoto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(4, 131)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(98, 13)
        Me.Label93.TabIndex = 116
        Me.Label93.Tag = "OutputForm"
        Me.Label93.Text = "Velocita (u, Eta)"
        '
        'FullTankPanel
        '
        Me.FullTankPanel.Controls.Add(Me.Label44)
        Me.FullTankPanel.Controls.Add(Me.LblVerificaserbaoioPieno)
        Me.FullTankPanel.Controls.Add(Me.Label68)
        Me.FullTankPanel.Controls.Add(Me.Label55)
        Me.FullTankPanel.Controls.Add(Me.Label74)
        Me.FullTankPanel.Controls.Add(Me.TBOutFoPieno)
        Me.FullTankPanel.Controls.Add(Me.Label72)
        Me.FullTankPanel.Controls.Add(Me.TBOutFvPieno)
        Me.FullTankPanel.Controls.Add(Me.Label73)
        Me.FullTankPanel.Controls.Add(Me.Label67)
        Me.FullTankPanel.Controls.Add(Me.TBOutSPieno)
        Me.FullTankPanel.Controls.Add(Me.Label71)
        Me.FullTankPanel.Controls.Add(Me.Label15)
        Me.FullTankPanel.Controls.Add(Me.Label66)
        Me.FullTankPanel.Controls.Add(Me.TBOutFtPieno)
        Me.FullTankPanel.Controls.Add(Me.Label70)
        Me.FullTankPanel.Controls.Add(Me.Label41)
        Me.FullTankPanel.Controls.Add(Me.Label65)
        Me.FullTankPanel.Controls.Add(Me.TBOutFsPieno)
        Me.FullTankPanel.Controls.Add(Me.Label42)
        Me.FullTankPanel.Controls.Add(Me.Label64)
        Me.FullTankPanel.Controls.Add(Me.TBOutTvPieno)
        Me.FullTankPanel.Controls.Add(Me.Label63)
        Me.FullTankPanel.Controls.Add(Me.Label43)
        Me.FullTankPanel.Controls.Add(Me.Label62)
        Me.FullTankPanel.Controls.Add(Me.TBOutRvPieno)
        Me.FullTankPanel.Controls.Add(Me.Label57)
        Me.FullTankPanel.Controls.Add(Me.Label59)
        Me.FullTankPanel.Controls.Add(Me.TBOutEtaPieno)
        Me.FullTankPanel.Controls.Add(Me.Label58)
        Me.FullTankPanel.Location = New System.Drawing.Point(14, 13)
        Me.FullTankPanel.Name = "PnlVsp"
        Me.FullTankPanel.Size = New System.Drawing.Size(387, 207)
        Me.FullTankPanel.TabIndex = 140
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label44.Location = New System.Drawing.Point(224, 178)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(14, 13)
        Me.Label44.TabIndex = 81
        Me.Label44.Text = "="
        '
        'LblVerificaserbaoioPieno
        '
        Me.LblVerificaserbaoioPieno.BackColor = System.Drawing.SystemColors.ControlDark
        Me.LblVerificaserbaoioPieno.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblVerificaserbaoioPieno.ForeColor = System.Drawing.Color.White
        Me.LblVerificaserbaoioPieno.Location = New System.Drawing.Point(0, 0)
        Me.LblVerificaserbaoioPieno.Name = "LblVerificaserbaoioPieno"
        Me.LblVerificaserbaoioPieno.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.LblVerificaserbaoioPieno.Size = New System.Drawing.Size(387, 20)
        Me.LblVerificaserbaoioPieno.TabIndex = 0
        Me.LblVerificaserbaoioPieno.Text = "VERIFICA IN SERBATOIO PIENO"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(201, 34)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(37, 13)
        Me.Label68.TabIndex = 81
        Me.Label68.Text = "Senno"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(4, 35)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(158, 13)
        Me.Label55.TabIndex = 102
        Me.Label55.Tag = "OutputForm"
        Me.Label55.Text = "Condotto di Scarico Pieno (1)"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(217, 153)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(21, 13)
        Me.Label74.TabIndex = 130
        Me.Label74.Text = "Ts"
        '
        'TBOutFoPieno
        '
        Me.TBOutFoPieno.Location = New System.Drawing.Point(249, 28)
        Me.TBOutFoPieno.Name = "TBOutFoPieno"
        Me.TBOutFoPieno.Size = New System.Drawing.Size(38, 20)
        Me.TBOutFoPieno.TabIndex = 101
        Me.TBOutFoPieno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(222, 105)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(16, 13)
        Me.Label72.TabIndex = 128
        Me.Label72.Text = "Fv"
        '
        'TBOutFvPieno
        '
        Me.TBOutFvPieno.Location = New System.Drawing.Point(291, 28)
        Me.TBOutFvPieno.Name = "TBOutFvPieno"
        Me.TBOutFvPieno.Size = New System.Drawing.Size(38, 20)
        Me.TBOutFvPieno.TabIndex = 103
        Me.TBOutFvPieno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(218, 130)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(20, 13)
        Me.Label73.TabIndex = 129
        Me.Label73.Text = "Tv"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(335, 178)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(19, 13)
        Me.Label67.TabIndex = 124
        Me.Label67.Text = "m/s"
        '
        'TBOutSPieno
        '
        Me.TBOutSPieno.Location = New System.Drawing.Point(249, 78)
        Me.TBOutSPieno.Name = "TBOutSPieno"
        Me.TBOutSPieno.Size = New System.Drawing.Size(80, 20)
        Me.TBOutSPieno.TabIndex = 105
        Me.TBOutSPieno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(224, 82)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(14, 13)
        Me.Label71.TabIndex = 127
        Me.Label71.Text = "Fr"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(4, 85)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 13)
        Me.Label15.TabIndex = 106
        Me.Label15.Tag = "OutputForm"
        Me.Label15.Text = "Pendenza Preliminare"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(335, 157)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(40, 13)
        Me.Label66.TabIndex = 123
        Me.Label66.Text = "[none]"
        '
        'TBOutFtPieno
        '
        Me.TBOutFtPieno.Location = New System.Drawing.Point(249, 102)
        Me.TBOutFtPieno.Name = "TBOutFtPieno"
        Me.TBOutFtPieno.Size = New System.Drawing.Size(80, 20)
        Me.TBOutFtPieno.TabIndex = 107
        Me.TBOutFtPieno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(220, 58)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(18, 13)
        Me.Label70.TabIndex = 126
        Me.Label70.Text = "Fo"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(4, 109)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(104, 13)
        Me.Label41.TabIndex = 108
        Me.Label41.Tag = "OutputForm"
        Me.Label41.Text = "Tempo di Riempimento"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(335, 133)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(40, 13)
        Me.Label65.TabIndex = 122
        Me.Label65.Text = "[none]"
        '
        'TBOutFsPieno
        '
        Me.TBOutFsPieno.Location = New System.Drawing.Point(249, 54)
        Me.TBOutFsPieno.Name = "TBOutFsPieno"
        Me.TBOutFsPieno.Size = New System.Drawing.Size(80, 20)
        Me.TBOutFsPieno.TabIndex = 109
        Me.TBOutFsPieno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(4, 61)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(156, 13)
        Me.Label42.TabIndex = 110
        Me.Label42.Tag = "OutputForm"
        Me.Label42.Text = "Portata Scarico in Sezione Piena"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(335, 109)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(40, 13)
        Me.Label64.TabIndex = 121
        Me.Label64.Text = "[none]"
        '
        'TBOutTvPieno
        '
        Me.TBOutTvPieno.Location = New System.Drawing.Point(249, 126)
        Me.TBOutTvPieno.Name = "TBOutTvPieno"
        Me.TBOutTvPieno.Size = New System.Drawing.Size(80, 20)
        Me.TBOutTvPieno.TabIndex = 111
        Me.TBOutTvPieno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(335, 85)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(40, 13)
        Me.Label63.TabIndex = 120
        Me.Label63.Text = "[none]"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(4, 133)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(102, 13)
        Me.Label43.TabIndex = 112
        Me.Label43.Tag = "OutputForm"
        Me.Label43.Text = "Periodo Oscillazione"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(335, 61)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(40, 13)
        Me.Label62.TabIndex = 119
        Me.Label62.Text = "[none]"
        '
        'TBOutRvPieno
        '
        Me.TBOutRvPieno.Location = New System.Drawing.Point(249, 150)
        Me.TBOutRvPieno.Name = "TBOutRvPieno"
        Me.TBOutRvPieno.Size = New System.Drawing.Size(80, 20)
        Me.TBOutRvPieno.TabIndex = 113
        Me.TBOutRvPieno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(4, 157)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(124, 13)
        Me.Label57.TabIndex = 114
        Me.Label57.Tag = "OutputForm"
        Me.Label57.Text = "Raggio idraulico (Rv)"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(335, 34)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(40, 13)
        Me.Label59.TabIndex = 117
        Me.Label59.Text = "[none]"
        '
        'TBOutEtaPieno
        '
        Me.TBOutEtaPieno.Location = New System.Drawing.Point(249, 174)
        Me.TBOutEtaPieno.Name = "TBOutEtaPieno"
        Me.TBOutEtaPieno.Size = New System.Drawing.Size(80, 20)
        Me.TBOutEtaPieno.TabIndex = 115
        Me.TBOutEtaPieno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(4, 181)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(98, 13)
        Me.Label58.TabIndex = 116
        Me.Label58.Tag = "OutputForm"
        Me.Label58.Text = "Velocita (u, Eta)"
        '
        'UserControlVerifiche
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.Controls.Add(Me.PnlVidr)
        Me.Controls.Add(Me.RapidEmptyPanel)
        Me.Controls.Add(Me.EmptyTankPanel)
        Me.Controls.Add(Me.FullTankPanel)
        Me.Name = "UserControlVerifiche"
        Me.Size = New System.Drawing.Size(412, 665)
        Me.PnlVidr.ResumeLayout(False)
        Me.PnlVidr.PerformLayout()
        Me.RapidEmptyPanel.ResumeLayout(False)
        Me.RapidEmptyPanel.PerformLayout()
        Me.EmptyTankPanel.ResumeLayout(False)
        Me.EmptyTankPanel.PerformLayout()
        Me.FullTankPanel.ResumeLayout(False)
        Me.FullTankPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlVidr As System.Windows.Forms.Panel
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents LblVerificaIdraulica As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents TBOutQIdraulica As System.Windows.Forms.TextBox
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents TBOutLfIdraulica As System.Windows.Forms.TextBox
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents TBOutFSIdraulica As System.Windows.Forms.TextBox
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents RapidEmptyPanel As System.Windows.Forms.Panel
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents LblVerificaSerbatoioRapidamenteSvuotato As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents TBOutTvRapVuoto As System.Windows.Forms.TextBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents TBOutRvRapVuoto As System.Windows.Forms.TextBox
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents TBOutEtaRapVuoto As System.Windows.Forms.TextBox
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents EmptyTankPanel As System.Windows.Forms.Panel
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents LblVerificaSerbatoioVuoto As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents TBOutFoVuoto As System.Windows.Forms.TextBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents TBOutFvVuoto As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents TBOutFtVuoto As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents TBOutTvVuoto As System.Windows.Forms.TextBox
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents TBOutRvVuoto As System.Windows.Forms.TextBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents TBOutEtaVuoto As System.Windows.Forms.TextBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents FullTankPanel As System.Windows.Forms.Panel
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents LblVerificaserbaoioPieno As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents TBOutFoPieno As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents TBOutFvPieno As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents TBOutSPieno As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents TBOutFtPieno As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents TBOutFsPieno As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents TBOutTvPieno As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents TBOutRvPieno As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents TBOutEtaPieno As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label

End Class
