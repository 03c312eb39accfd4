<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControlDatiGenerali
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Lblgeometria = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CmbNormativa = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TbDescrizione = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.TbCoeffSiSmaVert = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.TbCoeffSiSmOrizz = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TbAccMax = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TB_FS_SF = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TB_FS_SRS = New System.Windows.Forms.TextBox()
        Me.TB_FS_SV = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TB_FS_SP = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lblgeometria
        '
        Me.Lblgeometria.BackColor = System.Drawing.Color.DarkGray
        Me.Lblgeometria.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lblgeometria.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.Lblgeometria.ForeColor = System.Drawing.Color.White
        Me.Lblgeometria.Location = New System.Drawing.Point(3, 0)
        Me.Lblgeometria.Name = "Lblgeometria"
        Me.Lblgeometria.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Lblgeometria.Size = New System.Drawing.Size(387, 19)
        Me.Lblgeometria.TabIndex = 97
        Me.Lblgeometria.Text = "DATI GENERALI"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CmbNormativa)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TbDescrizione)
        Me.Panel1.Controls.Add(Me.Lblgeometria)
        Me.Panel1.Location = New System.Drawing.Point(13, 13)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(387, 189)
        Me.Panel1.TabIndex = 98
        '
        'CmbNormativa
        '
        Me.CmbNormativa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbNormativa.FormattingEnabled = True
        Me.CmbNormativa.Location = New System.Drawing.Point(17, 153)
        Me.CmbNormativa.Name = "CmbNormativa"
        Me.CmbNormativa.Size = New System.Drawing.Size(352, 21)
        Me.CmbNormativa.TabIndex = 101
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 137)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 100
        Me.Label3.Text = "Normativa"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(15, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(176, 15)
        Me.Label1.TabIndex = 99
        Me.Label1.Text = "Descrizione"
        '
        'TbDescrizione
        '
        Me.TbDescrizione.Location = New System.Drawing.Point(18, 50)
        Me.TbDescrizione.Multiline = True
        Me.TbDescrizione.Name = "TbDescrizione"
        Me.TbDescrizione.Size = New System.Drawing.Size(352, 77)
        Me.TbDescrizione.TabIndex = 98
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label115)
        Me.Panel2.Controls.Add(Me.Label82)
        Me.Panel2.Controls.Add(Me.Label113)
        Me.Panel2.Controls.Add(Me.TbCoeffSiSmaVert)
        Me.Panel2.Controls.Add(Me.Label75)
        Me.Panel2.Controls.Add(Me.TbCoeffSiSmOrizz)
        Me.Panel2.Controls.Add(Me.Label46)
        Me.Panel2.Controls.Add(Me.Label45)
        Me.Panel2.Controls.Add(Me.Label47)
        Me.Panel2.Controls.Add(Me.TbAccMax)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Location = New System.Drawing.Point(13, 217)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(387, 119)
        Me.Panel2.TabIndex = 99
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(19, 66)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(153, 13)
        Me.Label115.TabIndex = 119
        Me.Label115.Tag = "mod_FN_Label"
        Me.Label115.Text = "Coefficiente sismico verticale"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(18, 90)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(143, 13)
        Me.Label82.TabIndex = 118
        Me.Label82.Tag = "mod_FN_Label"
        Me.Label82.Text = "Smorzamento percentuale"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(245, 86)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(19, 13)
        Me.Label113.TabIndex = 116
        Me.Label113.Tag = "mod_FN_Label"
        Me.Label113.Text = "[%]"
        '
        'TbCoeffSiSmaVert
        '
        Me.TbCoeffSiSmaVert.Location = New System.Drawing.Point(270, 83)
        Me.TbCoeffSiSmaVert.Name = "TbCoeffSiSmaVert"
        Me.TbCoeffSiSmaVert.Size = New System.Drawing.Size(50, 20)
        Me.TbCoeffSiSmaVert.TabIndex = 117
        Me.TbCoeffSiSmaVert.Text = "5"
        Me.TbCoeffSiSmaVert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(245, 63)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(19, 13)
        Me.Label75.TabIndex = 114
        Me.Label75.Tag = "mod_FN_Label"
        Me.Label75.Text = "[%]"
        '
        'TbCoeffSiSmOrizz
        '
        Me.TbCoeffSiSmOrizz.Location = New System.Drawing.Point(270, 59)
        Me.TbCoeffSiSmOrizz.Name = "TbCoeffSiSmOrizz"
        Me.TbCoeffSiSmOrizz.Size = New System.Drawing.Size(50, 20)
        Me.TbCoeffSiSmOrizz.TabIndex = 115
        Me.TbCoeffSiSmOrizz.Text = "5"
        Me.TbCoeffSiSmOrizz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(18, 42)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(111, 13)
        Me.Label46.TabIndex = 113
        Me.Label46.Tag = "mod_FN_Label"
        Me.Label46.Text = "Accelerazione sismica"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(236, 38)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(32, 13)
        Me.Label45.TabIndex = 110
        Me.Label45.Tag = "mod_FN_Label"
        Me.Label45.Text = "[g*a/g]"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(326, 38)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(43, 13)
        Me.Label47.TabIndex = 112
        Me.Label47.Text = "massima"
        '
        'TbAccMax
        '
        Me.TbAccMax.Location = New System.Drawing.Point(270, 35)
        Me.TbAccMax.Name = "TbAccMax"
        Me.TbAccMax.Size = New System.Drawing.Size(50, 20)
        Me.TbAccMax.TabIndex = 111
        Me.TbAccMax.Text = "0,2"
        Me.TbAccMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.DarkGray
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label2.Size = New System.Drawing.Size(387, 19)
        Me.Label2.TabIndex = 98
        Me.Label2.Text = "STATO LIMITE DI DANNO"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.TB_FS_SF)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.TB_FS_SRS)
        Me.Panel3.Controls.Add(Me.TB_FS_SV)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.TB_FS_SP)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Location = New System.Drawing.Point(13, 352)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(387, 148)
        Me.Panel3.TabIndex = 100
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(18, 116)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(66, 13)
        Me.Label12.TabIndex = 122
        Me.Label12.Tag = "mod_FN_Label"
        Me.Label12.Text = "Stabilimento"
        '
        'TB_FS_SF
        '
        Me.TB_FS_SF.Location = New System.Drawing.Point(270, 109)
        Me.TB_FS_SF.Name = "TB_FS_SF"
        Me.TB_FS_SF.Size = New System.Drawing.Size(50, 20)
        Me.TB_FS_SF.TabIndex = 121
        Me.TB_FS_SF.Text = "1,0"
        Me.TB_FS_SF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 13)
        Me.Label4.TabIndex = 119
        Me.Label4.Tag = "mod_FN_Label"
        Me.Label4.Text = "Stato limite di vita"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(157, 13)
        Me.Label5.TabIndex = 118
        Me.Label5.Tag = "mod_FN_Label"
        Me.Label5.Text = "Stato limite di ribaltamento SLV"
        '
        'TB_FS_SRS
        '
        Me.TB_FS_SRS.Location = New System.Drawing.Point(270, 83)
        Me.TB_FS_SRS.Name = "TB_FS_SRS"
        Me.TB_FS_SRS.Size = New System.Drawing.Size(50, 20)
        Me.TB_FS_SRS.TabIndex = 117
        Me.TB_FS_SRS.Text = "1,0"
        Me.TB_FS_SRS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TB_FS_SV
        '
        Me.TB_FS_SV.Location = New System.Drawing.Point(270, 59)
        Me.TB_FS_SV.Name = "TB_FS_SV"
        Me.TB_FS_SV.Size = New System.Drawing.Size(50, 20)
        Me.TB_FS_SV.TabIndex = 115
        Me.TB_FS_SV.Text = "1,0"
        Me.TB_FS_SV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(18, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 13)
        Me.Label8.TabIndex = 113
        Me.Label8.Tag = "mod_FN_Label"
        Me.Label8.Text = "Stato limite NTC"
        '
        'TB_FS_SP
        '
        Me.TB_FS_SP.Location = New System.Drawing.Point(270, 35)
        Me.TB_FS_SP.Name = "TB_FS_SP"
        Me.TB_FS_SP.Size = New System.Drawing.Size(50, 20)
        Me.TB_FS_SP.TabIndex = 111
        Me.TB_FS_SP.Text = "1,0"
        Me.TB_FS_SP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.DarkGray
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label11.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(3, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label11.Size = New System.Drawing.Size(387, 19)
        Me.Label11.TabIndex = 98
        Me.Label11.Text = "FATTORI SICUREZZA"
        '
        'UserControlDatiGenerali
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "UserControlDatiGenerali"
        Me.Size = New System.Drawing.Size(420, 558)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Lblgeometria As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TbDescrizione As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents TbCoeffSiSmaVert As System.Windows.Forms.TextBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents TbCoeffSiSmOrizz As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents TbAccMax As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmbNormativa As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TB_FS_SF As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TB_FS_SRS As System.Windows.Forms.TextBox
    Friend WithEvents TB_FS_SV As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TB_FS_SP As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label

End Class
