<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControlLocalizzazione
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
        Me.TbLatitudine = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TbLongitudine = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TbAltitudine = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TbDescrizioneZona = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'TbLatitudine
        '
        Me.TbLatitudine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbLatitudine.Location = New System.Drawing.Point(16, 184)
        Me.TbLatitudine.Name = "TbLatitudine"
        Me.TbLatitudine.Size = New System.Drawing.Size(381, 20)
        Me.TbLatitudine.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label3.Location = New System.Drawing.Point(16, 167)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Latitudine centroide"
        '
        'TbLongitudine
        '
        Me.TbLongitudine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbLongitudine.Location = New System.Drawing.Point(16, 233)
        Me.TbLongitudine.Name = "TbLongitudine"
        Me.TbLongitudine.Size = New System.Drawing.Size(381, 20)
        Me.TbLongitudine.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label4.Location = New System.Drawing.Point(16, 216)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(113, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Longitudine centroide"
        '
        'TbAltitudine
        '
        Me.TbAltitudine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbAltitudine.Location = New System.Drawing.Point(16, 276)
        Me.TbAltitudine.Name = "TbAltitudine"
        Me.TbAltitudine.Size = New System.Drawing.Size(381, 20)
        Me.TbAltitudine.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label5.Location = New System.Drawing.Point(16, 259)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Altitudine m."
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.DarkGray
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label7.Size = New System.Drawing.Size(414, 20)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = " Dati Localizzazione"
        '
        'TbDescrizioneZona
        '
        Me.TbDescrizioneZona.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TbDescrizioneZona.Location = New System.Drawing.Point(16, 61)
        Me.TbDescrizioneZona.Multiline = True
        Me.TbDescrizioneZona.Name = "TbDescrizioneZona"
        Me.TbDescrizioneZona.Size = New System.Drawing.Size(381, 84)
        Me.TbDescrizioneZona.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label8.Location = New System.Drawing.Point(16, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Descrizione zona"
        '
        'UserControlLocalizzazione
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TbDescrizioneZona)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TbAltitudine)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TbLongitudine)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TbLatitudine)
        Me.Controls.Add(Me.Label3)
        Me.Name = "UserControlLocalizzazione"
        Me.Size = New System.Drawing.Size(412, 342)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TbLatitudine As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TbLongitudine As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TbAltitudine As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents TbDescrizioneZona As TextBox
    Friend WithEvents Label8 As Label
End Class
