<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogEsportaSpettro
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
    'Può essere modificata in Progettazione Windows.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.C1ButtonOK = New C1.Win.C1Input.C1Button()
        Me.C1ButtonAnnulla = New C1.Win.C1Input.C1Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxTipoSpettro = New System.Windows.Forms.ComboBox()
        Me.ComboBoxStatoLimite = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.C1ThemeController1 = New C1.Win.C1Themes.C1ThemeController()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.C1ThemeController1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.C1ButtonOK, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.C1ButtonAnnulla, 1, 0)
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(197, 88)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        Me.C1ThemeController1.SetTheme(Me.TableLayoutPanel1, "(default)")
        '
        'C1ButtonOK
        '
        Me.C1ButtonOK.Location = New System.Drawing.Point(3, 3)
        Me.C1ButtonOK.Name = "C1ButtonOK"
        Me.C1ButtonOK.Size = New System.Drawing.Size(67, 23)
        Me.C1ButtonOK.TabIndex = 0
        Me.C1ButtonOK.Text = "OK"
        Me.C1ThemeController1.SetTheme(Me.C1ButtonOK, "(default)")
        Me.C1ButtonOK.UseVisualStyleBackColor = True
        Me.C1ButtonOK.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'C1ButtonAnnulla
        '
        Me.C1ButtonAnnulla.Location = New System.Drawing.Point(76, 3)
        Me.C1ButtonAnnulla.Name = "C1ButtonAnnulla"
        Me.C1ButtonAnnulla.Size = New System.Drawing.Size(67, 23)
        Me.C1ButtonAnnulla.TabIndex = 1
        Me.C1ButtonAnnulla.Text = "Annulla"
        Me.C1ThemeController1.SetTheme(Me.C1ButtonAnnulla, "(default)")
        Me.C1ButtonAnnulla.UseVisualStyleBackColor = True
        Me.C1ButtonAnnulla.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Tipo di spettro"
        '
        'ComboBoxTipoSpettro
        '
        Me.ComboBoxTipoSpettro.BackColor = System.Drawing.Color.White
        Me.ComboBoxTipoSpettro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTipoSpettro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxTipoSpettro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.ComboBoxTipoSpettro.FormattingEnabled = True
        Me.ComboBoxTipoSpettro.Location = New System.Drawing.Point(92, 13)
        Me.ComboBoxTipoSpettro.Name = "ComboBoxTipoSpettro"
        Me.ComboBoxTipoSpettro.Size = New System.Drawing.Size(251, 21)
        Me.ComboBoxTipoSpettro.TabIndex = 2
        Me.C1ThemeController1.SetTheme(Me.ComboBoxTipoSpettro, "(default)")
        '
        'ComboBoxStatoLimite
        '
        Me.ComboBoxStatoLimite.BackColor = System.Drawing.Color.White
        Me.ComboBoxStatoLimite.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxStatoLimite.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxStatoLimite.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.ComboBoxStatoLimite.FormattingEnabled = True
        Me.ComboBoxStatoLimite.Location = New System.Drawing.Point(92, 40)
        Me.ComboBoxStatoLimite.Name = "ComboBoxStatoLimite"
        Me.ComboBoxStatoLimite.Size = New System.Drawing.Size(251, 21)
        Me.ComboBoxStatoLimite.TabIndex = 6
        Me.C1ThemeController1.SetTheme(Me.ComboBoxStatoLimite, "(default)")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(12, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Stato limite"
        '
        'DialogEsportaSpettro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(355, 129)
        Me.Controls.Add(Me.ComboBoxStatoLimite)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBoxTipoSpettro)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogEsportaSpettro"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Esporta spettro"
        Me.C1ThemeController1.SetTheme(Me, "(default)")
        Me.VisualStyleHolder = C1.Win.C1Ribbon.VisualStyle.Custom
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.C1ThemeController1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents C1ButtonOK As C1.Win.C1Input.C1Button
    Friend WithEvents C1ButtonAnnulla As C1.Win.C1Input.C1Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTipoSpettro As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxStatoLimite As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents C1ThemeController1 As C1.Win.C1Themes.C1ThemeController
End Class
