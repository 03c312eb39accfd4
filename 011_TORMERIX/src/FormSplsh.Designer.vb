<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSplsh
    Inherits System.Windows.Forms.Form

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

    'Nota: la procedura che segue è richiesta da Progettazione Windows Form
    'È possibile modificarla in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSplsh))
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.ProductNameLabel = New System.Windows.Forms.Label()
        Me.IconList = New System.Windows.Forms.ImageList(Me.components)
        Me.LogoPicture = New System.Windows.Forms.PictureBox()
        Me.CompanyLabel = New System.Windows.Forms.Label()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.StatusLabel = New System.Windows.Forms.Label()
        CType(Me.LogoPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'VersionLabel
        '
        Me.VersionLabel.AutoSize = True
        Me.VersionLabel.BackColor = System.Drawing.Color.Transparent
        Me.VersionLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VersionLabel.ForeColor = System.Drawing.Color.White
        Me.VersionLabel.Location = New System.Drawing.Point(191, 9)
        Me.VersionLabel.Name = "lblUser"
        Me.VersionLabel.Size = New System.Drawing.Size(43, 13)
        Me.VersionLabel.TabIndex = 17
        Me.VersionLabel.Text = "lblUser"
        Me.VersionLabel.Visible = False
        '
        'ProductNameLabel
        '
        Me.ProductNameLabel.BackColor = System.Drawing.Color.Transparent
        Me.ProductNameLabel.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductNameLabel.ForeColor = System.Drawing.Color.White
        Me.ProductNameLabel.Location = New System.Drawing.Point(8, 87)
        Me.ProductNameLabel.Name = "lblBackColor"
        Me.ProductNameLabel.Size = New System.Drawing.Size(500, 33)
        Me.ProductNameLabel.TabIndex = 16
        Me.ProductNameLabel.Text = "lblProductName"
        Me.ProductNameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IconList
        '
        Me.IconList.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.IconList.ImageSize = New System.Drawing.Size(16, 16)
        Me.IconList.TransparentColor = System.Drawing.Color.Transparent
        '
        'LogoPicture
        '
        Me.LogoPicture.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.LogoPicture.Location = New System.Drawing.Point(14, 25)
        Me.LogoPicture.Margin = New System.Windows.Forms.Padding(2)
        Me.LogoPicture.Name = "PictureBox1"
        Me.LogoPicture.Size = New System.Drawing.Size(161, 50)
        Me.LogoPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.LogoPicture.TabIndex = 24
        Me.LogoPicture.TabStop = False
        '
        'CompanyLabel
        '
        Me.CompanyLabel.BackColor = System.Drawing.Color.Transparent
        Me.CompanyLabel.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyLabel.ForeColor = System.Drawing.Color.DarkGray
        Me.CompanyLabel.Location = New System.Drawing.Point(340, 9)
        Me.CompanyLabel.MaximumSize = New System.Drawing.Size(340, 100)
        Me.CompanyLabel.Name = "LabelEdition"
        Me.CompanyLabel.Size = New System.Drawing.Size(162, 21)
        Me.CompanyLabel.TabIndex = 25
        Me.CompanyLabel.Text = "Licensed To"
        Me.CompanyLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.ForeColor = System.Drawing.Color.White
        Me.DescriptionLabel.Location = New System.Drawing.Point(11, 177)
        Me.DescriptionLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DescriptionLabel.Name = "lblSN"
        Me.DescriptionLabel.Size = New System.Drawing.Size(491, 35)
        Me.DescriptionLabel.TabIndex = 26
        Me.DescriptionLabel.Text = "lblSN"
        '
        'TitleLabel
        '
        Me.TitleLabel.BackColor = System.Drawing.Color.Transparent
        Me.TitleLabel.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.White
        Me.TitleLabel.Location = New System.Drawing.Point(-3, 129)
        Me.TitleLabel.Name = "lblTitle"
        Me.TitleLabel.Size = New System.Drawing.Size(519, 33)
        Me.TitleLabel.TabIndex = 28
        Me.TitleLabel.Text = "Le soluzioni TORMERIX sono semplici e potenti"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.DarkGray
        Me.StatusLabel.Location = New System.Drawing.Point(12, 234)
        Me.StatusLabel.Name = "LabelServicePack"
        Me.StatusLabel.Size = New System.Drawing.Size(118, 13)
        Me.StatusLabel.TabIndex = 29
        Me.StatusLabel.Text = "Versione Servizi Desk"
        '
        'FormSplsh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(514, 259)
        Me.ControlBox = False
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.DescriptionLabel)
        Me.Controls.Add(Me.CompanyLabel)
        Me.Controls.Add(Me.LogoPicture)
        Me.Controls.Add(Me.VersionLabel)
        Me.Controls.Add(Me.ProductNameLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "FormSplsh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        CType(Me.LogoPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents ProductNameLabel As System.Windows.Forms.Label
    Friend WithEvents IconList As System.Windows.Forms.ImageList
    Friend WithEvents LogoPicture As System.Windows.Forms.PictureBox
    Friend WithEvents CompanyLabel As System.Windows.Forms.Label
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
End Class
