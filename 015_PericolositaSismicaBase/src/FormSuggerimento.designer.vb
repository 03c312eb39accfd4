<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSuggerimento
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
    'Non modificare nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSuggerimento))
        Me.LabelInvio = New System.Windows.Forms.Label()
        Me.LabelMessaggio = New System.Windows.Forms.Label()
        Me.LabelInserisciQui = New System.Windows.Forms.Label()
        Me.TextBoxOggetto = New System.Windows.Forms.TextBox()
        Me.TextBoxTesto = New System.Windows.Forms.TextBox()
        Me.CheckBoxNonMostrare = New System.Windows.Forms.CheckBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.C1ButtonInvia = New C1.Win.C1Input.C1Button()
        Me.C1ButtonOK = New C1.Win.C1Input.C1Button()
        Me.C1ButtonAnnulla = New C1.Win.C1Input.C1Button()
        Me.C1ThemeController1 = New C1.Win.C1Themes.C1ThemeController()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1ThemeController1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelInvio
        '
        Me.LabelInvio.AutoSize = True
        Me.LabelInvio.BackColor = System.Drawing.Color.Transparent
        Me.LabelInvio.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInvio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(19, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.LabelInvio.Location = New System.Drawing.Point(65, 39)
        Me.LabelInvio.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelInvio.Name = "LabelInvio"
        Me.LabelInvio.Size = New System.Drawing.Size(278, 32)
        Me.LabelInvio.TabIndex = 0
        Me.LabelInvio.Text = "Invio suggerimento"
        '
        'LabelMessaggio
        '
        Me.LabelMessaggio.BackColor = System.Drawing.Color.Transparent
        Me.LabelMessaggio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMessaggio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.LabelMessaggio.Location = New System.Drawing.Point(68, 90)
        Me.LabelMessaggio.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelMessaggio.Name = "LabelMessaggio"
        Me.LabelMessaggio.Size = New System.Drawing.Size(663, 89)
        Me.LabelMessaggio.TabIndex = 2
        Me.LabelMessaggio.Text = "Gentile utente con il tuo contributo possiamo rendere questo prodotto migliore. I" &
    "nvia i tuoi suggerimenti provvederemo nel più breve tempo possibile alla loro in" &
    "tegrazione."
        '
        'LabelInserisciQui
        '
        Me.LabelInserisciQui.AutoSize = True
        Me.LabelInserisciQui.BackColor = System.Drawing.Color.Transparent
        Me.LabelInserisciQui.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInserisciQui.ForeColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(19, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.LabelInserisciQui.Location = New System.Drawing.Point(21, 178)
        Me.LabelInserisciQui.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelInserisciQui.Name = "LabelInserisciQui"
        Me.LabelInserisciQui.Size = New System.Drawing.Size(322, 23)
        Me.LabelInserisciQui.TabIndex = 3
        Me.LabelInserisciQui.Text = "Inserisci qui il tuo suggerimento"
        '
        'TextBoxOggetto
        '
        Me.TextBoxOggetto.BackColor = System.Drawing.Color.White
        Me.TextBoxOggetto.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxOggetto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.TextBoxOggetto.Location = New System.Drawing.Point(72, 204)
        Me.TextBoxOggetto.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBoxOggetto.Name = "TextBoxOggetto"
        Me.TextBoxOggetto.ReadOnly = True
        Me.TextBoxOggetto.Size = New System.Drawing.Size(657, 22)
        Me.TextBoxOggetto.TabIndex = 4
        Me.TextBoxOggetto.TabStop = False
        Me.C1ThemeController1.SetTheme(Me.TextBoxOggetto, "(default)")
        '
        'TextBoxTesto
        '
        Me.TextBoxTesto.BackColor = System.Drawing.Color.White
        Me.TextBoxTesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTesto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.TextBoxTesto.Location = New System.Drawing.Point(72, 238)
        Me.TextBoxTesto.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBoxTesto.Multiline = True
        Me.TextBoxTesto.Name = "TextBoxTesto"
        Me.TextBoxTesto.Size = New System.Drawing.Size(657, 187)
        Me.TextBoxTesto.TabIndex = 5
        Me.C1ThemeController1.SetTheme(Me.TextBoxTesto, "(default)")
        '
        'CheckBoxNonMostrare
        '
        Me.CheckBoxNonMostrare.AutoSize = True
        Me.CheckBoxNonMostrare.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxNonMostrare.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxNonMostrare.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.CheckBoxNonMostrare.Location = New System.Drawing.Point(25, 440)
        Me.CheckBoxNonMostrare.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CheckBoxNonMostrare.Name = "CheckBoxNonMostrare"
        Me.CheckBoxNonMostrare.Size = New System.Drawing.Size(291, 21)
        Me.CheckBoxNonMostrare.TabIndex = 6
        Me.CheckBoxNonMostrare.Text = "Non mostrare questo messaggio in futuro"
        Me.C1ThemeController1.SetTheme(Me.CheckBoxNonMostrare, "(default)")
        Me.CheckBoxNonMostrare.UseVisualStyleBackColor = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.GroupOmsMessageOptions
        Me.PictureBox2.Location = New System.Drawing.Point(15, 238)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 7
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.ContactCardSendInstantMessage
        Me.PictureBox1.Location = New System.Drawing.Point(15, 39)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'C1ButtonInvia
        '
        Me.C1ButtonInvia.Enabled = False
        Me.C1ButtonInvia.Location = New System.Drawing.Point(415, 433)
        Me.C1ButtonInvia.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.C1ButtonInvia.Name = "C1ButtonInvia"
        Me.C1ButtonInvia.Size = New System.Drawing.Size(100, 28)
        Me.C1ButtonInvia.TabIndex = 8
        Me.C1ButtonInvia.Text = "Invia"
        Me.C1ThemeController1.SetTheme(Me.C1ButtonInvia, "(default)")
        Me.C1ButtonInvia.UseVisualStyleBackColor = True
        Me.C1ButtonInvia.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'C1ButtonOK
        '
        Me.C1ButtonOK.Location = New System.Drawing.Point(523, 433)
        Me.C1ButtonOK.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.C1ButtonOK.Name = "C1ButtonOK"
        Me.C1ButtonOK.Size = New System.Drawing.Size(100, 28)
        Me.C1ButtonOK.TabIndex = 9
        Me.C1ButtonOK.Text = "OK"
        Me.C1ThemeController1.SetTheme(Me.C1ButtonOK, "(default)")
        Me.C1ButtonOK.UseVisualStyleBackColor = True
        Me.C1ButtonOK.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'C1ButtonAnnulla
        '
        Me.C1ButtonAnnulla.Location = New System.Drawing.Point(631, 433)
        Me.C1ButtonAnnulla.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.C1ButtonAnnulla.Name = "C1ButtonAnnulla"
        Me.C1ButtonAnnulla.Size = New System.Drawing.Size(100, 28)
        Me.C1ButtonAnnulla.TabIndex = 10
        Me.C1ButtonAnnulla.Text = "Annulla"
        Me.C1ThemeController1.SetTheme(Me.C1ButtonAnnulla, "(default)")
        Me.C1ButtonAnnulla.UseVisualStyleBackColor = True
        Me.C1ButtonAnnulla.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'FormSuggerimento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(741, 481)
        Me.Controls.Add(Me.C1ButtonAnnulla)
        Me.Controls.Add(Me.C1ButtonOK)
        Me.Controls.Add(Me.C1ButtonInvia)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.CheckBoxNonMostrare)
        Me.Controls.Add(Me.TextBoxTesto)
        Me.Controls.Add(Me.TextBoxOggetto)
        Me.Controls.Add(Me.LabelInserisciQui)
        Me.Controls.Add(Me.LabelMessaggio)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LabelInvio)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormSuggerimento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invio suggerimento"
        Me.C1ThemeController1.SetTheme(Me, "(default)")
        Me.VisualStyleHolder = C1.Win.C1Ribbon.VisualStyle.Office2007Blue
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1ThemeController1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelInvio As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelMessaggio As System.Windows.Forms.Label
    Friend WithEvents LabelInserisciQui As System.Windows.Forms.Label
    Friend WithEvents TextBoxOggetto As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTesto As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxNonMostrare As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents C1ButtonInvia As C1.Win.C1Input.C1Button
    Friend WithEvents C1ButtonOK As C1.Win.C1Input.C1Button
    Friend WithEvents C1ButtonAnnulla As C1.Win.C1Input.C1Button
    Friend WithEvents C1ThemeController1 As C1.Win.C1Themes.C1ThemeController

End Class
