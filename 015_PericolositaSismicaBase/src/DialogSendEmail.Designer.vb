<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogSendEmail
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.C1ButtonInvia = New C1.Win.C1Input.C1Button()
        Me.C1ButtonAnnulla = New C1.Win.C1Input.C1Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.C1TextBoxA = New C1.Win.C1Input.C1TextBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.C1TextBoxOggetto = New C1.Win.C1Input.C1TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.C1TextBoxFile = New C1.Win.C1Input.C1TextBox()
        Me.C1TextBoxCorpo = New C1.Win.C1Input.C1TextBox()
        Me.C1TextBoxDa = New C1.Win.C1Input.C1TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.C1ThemeController1 = New C1.Win.C1Themes.C1ThemeController()
        CType(Me.C1TextBoxA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.C1TextBoxOggetto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TextBoxFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TextBoxCorpo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TextBoxDa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.C1ThemeController1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1ButtonInvia
        '
        Me.C1ButtonInvia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1ButtonInvia.Location = New System.Drawing.Point(422, 3)
        Me.C1ButtonInvia.Name = "C1ButtonInvia"
        Me.C1ButtonInvia.Size = New System.Drawing.Size(67, 23)
        Me.C1ButtonInvia.TabIndex = 1
        Me.C1ButtonInvia.Tag = "5485"
        Me.C1ButtonInvia.Text = "Invia"
        Me.C1ThemeController1.SetTheme(Me.C1ButtonInvia, "(default)")
        Me.C1ButtonInvia.UseVisualStyleBackColor = True
        Me.C1ButtonInvia.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'C1ButtonAnnulla
        '
        Me.C1ButtonAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1ButtonAnnulla.Location = New System.Drawing.Point(495, 3)
        Me.C1ButtonAnnulla.Name = "C1ButtonAnnulla"
        Me.C1ButtonAnnulla.Size = New System.Drawing.Size(67, 23)
        Me.C1ButtonAnnulla.TabIndex = 2
        Me.C1ButtonAnnulla.Tag = "271"
        Me.C1ButtonAnnulla.Text = "Annulla"
        Me.C1ThemeController1.SetTheme(Me.C1ButtonAnnulla, "(default)")
        Me.C1ButtonAnnulla.UseVisualStyleBackColor = True
        Me.C1ButtonAnnulla.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(3, 31)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 6, 3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Tag = "5482"
        Me.Label1.Text = "A:"
        Me.C1ThemeController1.SetTheme(Me.Label1, "(default)")
        '
        'C1TextBoxA
        '
        Me.C1TextBoxA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1TextBoxA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1TextBoxA.Location = New System.Drawing.Point(80, 28)
        Me.C1TextBoxA.Name = "C1TextBoxA"
        Me.C1TextBoxA.ReadOnly = True
        Me.C1TextBoxA.Size = New System.Drawing.Size(482, 18)
        Me.C1TextBoxA.TabIndex = 2
        Me.C1TextBoxA.Tag = Nothing
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxA, "(default)")
        Me.C1TextBoxA.Value = "support@vendor.example"
        Me.C1TextBoxA.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 77.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label4, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.C1TextBoxOggetto, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.C1TextBoxA, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label3, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.C1TextBoxFile, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.C1TextBoxCorpo, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.C1TextBoxDa, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 7
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(565, 440)
        Me.TableLayoutPanel2.TabIndex = 4
        Me.C1ThemeController1.SetTheme(Me.TableLayoutPanel2, "(default)")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(3, 6)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3, 6, 3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Tag = "5481"
        Me.Label4.Text = "Da:"
        Me.C1ThemeController1.SetTheme(Me.Label4, "(default)")
        '
        'C1TextBoxOggetto
        '
        Me.C1TextBoxOggetto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1TextBoxOggetto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1TextBoxOggetto.Location = New System.Drawing.Point(80, 53)
        Me.C1TextBoxOggetto.Name = "C1TextBoxOggetto"
        Me.C1TextBoxOggetto.Size = New System.Drawing.Size(482, 18)
        Me.C1TextBoxOggetto.TabIndex = 3
        Me.C1TextBoxOggetto.Tag = Nothing
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxOggetto, "(default)")
        Me.C1TextBoxOggetto.Value = ""
        Me.C1TextBoxOggetto.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(3, 56)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 6, 3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Tag = "5483"
        Me.Label2.Text = "Oggetto:"
        Me.C1ThemeController1.SetTheme(Me.Label2, "(default)")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(3, 81)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 6, 3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Tag = "5484"
        Me.Label3.Text = "Allegato:"
        Me.C1ThemeController1.SetTheme(Me.Label3, "(default)")
        '
        'C1TextBoxFile
        '
        Me.C1TextBoxFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1TextBoxFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1TextBoxFile.Location = New System.Drawing.Point(80, 78)
        Me.C1TextBoxFile.Name = "C1TextBoxFile"
        Me.C1TextBoxFile.ReadOnly = True
        Me.C1TextBoxFile.Size = New System.Drawing.Size(482, 18)
        Me.C1TextBoxFile.TabIndex = 4
        Me.C1TextBoxFile.Tag = Nothing
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxFile, "(default)")
        Me.C1TextBoxFile.Value = ""
        Me.C1TextBoxFile.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'C1TextBoxCorpo
        '
        Me.C1TextBoxCorpo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TableLayoutPanel2.SetColumnSpan(Me.C1TextBoxCorpo, 2)
        Me.C1TextBoxCorpo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1TextBoxCorpo.Location = New System.Drawing.Point(3, 103)
        Me.C1TextBoxCorpo.Multiline = True
        Me.C1TextBoxCorpo.Name = "C1TextBoxCorpo"
        Me.TableLayoutPanel2.SetRowSpan(Me.C1TextBoxCorpo, 3)
        Me.C1TextBoxCorpo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.C1TextBoxCorpo.Size = New System.Drawing.Size(559, 334)
        Me.C1TextBoxCorpo.TabIndex = 5
        Me.C1TextBoxCorpo.Tag = Nothing
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxCorpo, "(default)")
        Me.C1TextBoxCorpo.Value = ""
        Me.C1TextBoxCorpo.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'C1TextBoxDa
        '
        Me.C1TextBoxDa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1TextBoxDa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1TextBoxDa.Location = New System.Drawing.Point(80, 3)
        Me.C1TextBoxDa.Name = "C1TextBoxDa"
        Me.C1TextBoxDa.ReadOnly = True
        Me.C1TextBoxDa.Size = New System.Drawing.Size(482, 18)
        Me.C1TextBoxDa.TabIndex = 1
        Me.C1TextBoxDa.Tag = Nothing
        Me.C1ThemeController1.SetTheme(Me.C1TextBoxDa, "(default)")
        Me.C1TextBoxDa.VisualStyleBaseStyle = CType(5, C1.Win.C1Input.VisualStyle)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel1.Controls.Add(Me.C1ButtonInvia)
        Me.Panel1.Controls.Add(Me.C1ButtonAnnulla)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(0, 440)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(565, 30)
        Me.Panel1.TabIndex = 5
        Me.C1ThemeController1.SetTheme(Me.Panel1, "(default)")
        '
        'DialogSendEmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(565, 470)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogSendEmail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "5478"
        Me.Text = "Invia email"
        Me.C1ThemeController1.SetTheme(Me, "(default)")
        Me.VisualStyleHolder = CType(0, C1.Win.C1Ribbon.VisualStyle)
        CType(Me.C1TextBoxA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        CType(Me.C1TextBoxOggetto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TextBoxFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TextBoxCorpo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TextBoxDa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.C1ThemeController1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents C1ButtonInvia As C1.Win.C1Input.C1Button
    Friend WithEvents C1ButtonAnnulla As C1.Win.C1Input.C1Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents C1TextBoxA As C1.Win.C1Input.C1TextBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents C1TextBoxOggetto As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents C1TextBoxFile As C1.Win.C1Input.C1TextBox
    Friend WithEvents C1TextBoxCorpo As C1.Win.C1Input.C1TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents C1TextBoxDa As C1.Win.C1Input.C1TextBox
    Friend WithEvents C1ThemeController1 As C1.Win.C1Themes.C1ThemeController
End Class
