<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class InputFormControl
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Требуется для Конструктор форм Windows Forms
    Private components As System.ComponentModel.IContainer
    Public _toolTip As System.Windows.Forms.ToolTip

    Public WithEvents FirstTextBox As System.Windows.Forms.TextBox
    Public WithEvents SecondTextBox As System.Windows.Forms.TextBox
    Public WithEvents ThirdTextBox As System.Windows.Forms.TextBox
    Public WithEvents FirstLabel As System.Windows.Forms.Label
    Public WithEvents SecondLabel As System.Windows.Forms.Label
    Public WithEvents ThirdLabel As System.Windows.Forms.Label
    Public WithEvents FourthLabel As System.Windows.Forms.Label
    Public WithEvents FifthLabel As System.Windows.Forms.Label
    Public WithEvents SixthLabel As System.Windows.Forms.Label
    Public WithEvents SeventhLabel As System.Windows.Forms.Label
    Public WithEvents EighthLabel As System.Windows.Forms.Label
    Public WithEvents NinthLabel As System.Windows.Forms.Label
    Public WithEvents InputGroup As System.Windows.Forms.GroupBox
    Public WithEvents LogoPicture As System.Windows.Forms.PictureBox
    Public WithEvents ExportButton As System.Windows.Forms.Button
    Public WithEvents HelpButton As System.Windows.Forms.Button
    Public WithEvents CancelButton As System.Windows.Forms.Button
    Public WithEvents ButtonPanel As System.Windows.Forms.Panel
    Public WithEvents ConfirmButton As System.Windows.Forms.Button
    Public WithEvents ExtraButton As System.Windows.Forms.Button
    Public WithEvents CloseButton As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InputFormControl))
        Me._toolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.InputGroup = New System.Windows.Forms.GroupBox()
        Me.FirstTextBox = New System.Windows.Forms.TextBox()
        Me.SecondTextBox = New System.Windows.Forms.TextBox()
        Me.ThirdTextBox = New System.Windows.Forms.TextBox()
        Me.FirstLabel = New System.Windows.Forms.Label()
        Me.SecondLabel = New System.Windows.Forms.Label()
        Me.ThirdLabel = New System.Windows.Forms.Label()
        Me.FourthLabel = New System.Windows.Forms.Label()
        Me.FifthLabel = New System.Windows.Forms.Label()
        Me.SixthLabel = New System.Windows.Forms.Label()
        Me.SeventhLabel = New System.Windows.Forms.Label()
        Me.EighthLabel = New System.Windows.Forms.Label()
        Me.NinthLabel = New System.Windows.Forms.Label()
        Me.ButtonPanel = New System.Windows.Forms.Panel()
        Me.ExportButton = New System.Windows.Forms.Button()
        Me.HelpButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.ConfirmButton = New System.Windows.Forms.Button()
        Me.ExtraButton = New System.Windows.Forms.Button()
        Me.LogoPicture = New System.Windows.Forms.PictureBox()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.InputGroup.SuspendLayout()
        Me.ButtonPanel.SuspendLayout()
        CType(Me.LogoPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'InputGroup
        '
        Me.InputGroup.BackColor = System.Drawing.SystemColors.Control
        Me.InputGroup.Controls.Add(Me.FirstTextBox)
        Me.InputGroup.Controls.Add(Me.SecondTextBox)
        Me.InputGroup.Controls.Add(Me.ThirdTextBox)
        Me.InputGroup.Controls.Add(Me.FirstLabel)
        Me.InputGroup.Controls.Add(Me.SecondLabel)
        Me.InputGroup.Controls.Add(Me.ThirdLabel)
        Me.InputGroup.Controls.Add(Me.FourthLabel)
        Me.InputGroup.Controls.Add(Me.FifthLabel)
        Me.InputGroup.Controls.Add(Me.SixthLabel)
        Me.InputGroup.Controls.Add(Me.SeventhLabel)
        Me.InputGroup.Controls.Add(Me.EighthLabel)
        Me.InputGroup.Controls.Add(Me.NinthLabel)
        Me.InputGroup.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InputGroup.Location = New System.Drawing.Point(4, 104)
        Me.InputGroup.Name = "GroupBox1"
        Me.InputGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.InputGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InputGroup.Size = New System.Drawing.Size(358, 106)
        Me.InputGroup.TabIndex = 7
        Me.InputGroup.TabStop = False
        '
        'FirstTextBox
        '
        Me.FirstTextBox.AcceptsReturn = True
        Me.FirstTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.FirstTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FirstTextBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstTextBox.ForeColor = System.Drawing.Color.Black
        Me.FirstTextBox.Location = New System.Drawing.Point(252, 16)
        Me.FirstTextBox.MaxLength = 0
        Me.FirstTextBox.Name = "txtCognome"
        Me.FirstTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstTextBox.Size = New System.Drawing.Size(50, 22)
        Me.FirstTextBox.TabIndex = 1
        Me.FirstTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SecondTextBox
        '
        Me.SecondTextBox.AcceptsReturn = True
        Me.SecondTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.SecondTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SecondTextBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondTextBox.ForeColor = System.Drawing.Color.Black
        Me.SecondTextBox.Location = New System.Drawing.Point(252, 45)
        Me.SecondTextBox.MaxLength = 0
        Me.SecondTextBox.Name = "txtMail"
        Me.SecondTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondTextBox.Size = New System.Drawing.Size(50, 22)
        Me.SecondTextBox.TabIndex = 2
        Me.SecondTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ThirdTextBox
        '
        Me.ThirdTextBox.AcceptsReturn = True
        Me.ThirdTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ThirdTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ThirdTextBox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThirdTextBox.ForeColor = System.Drawing.Color.Black
        Me.ThirdTextBox.Location = New System.Drawing.Point(252, 74)
        Me.ThirdTextBox.MaxLength = 0
        Me.ThirdTextBox.Name = "txtNome"
        Me.ThirdTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThirdTextBox.Size = New System.Drawing.Size(50, 22)
        Me.ThirdTextBox.TabIndex = 3
        Me.ThirdTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FirstLabel
        '
        Me.FirstLabel.AutoSize = True
        Me.FirstLabel.BackColor = System.Drawing.SystemColors.Control
        Me.FirstLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirstLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FirstLabel.Location = New System.Drawing.Point(202, 78)
        Me.FirstLabel.Name = "_Label1_0"
        Me.FirstLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstLabel.Size = New System.Drawing.Size(34, 13)
        Me.FirstLabel.TabIndex = 16
        Me.FirstLabel.Text = "Nome *"
        '
        'SecondLabel
        '
        Me.SecondLabel.AutoSize = True
        Me.SecondLabel.BackColor = System.Drawing.SystemColors.Control
        Me.SecondLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondLabel.Location = New System.Drawing.Point(212, 49)
        Me.SecondLabel.Name = "_Label1_1"
        Me.SecondLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondLabel.Size = New System.Drawing.Size(24, 13)
        Me.SecondLabel.TabIndex = 15
        Me.SecondLabel.Text = "Mail"
        '
        'ThirdLabel
        '
        Me.ThirdLabel.AutoSize = True
        Me.ThirdLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ThirdLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ThirdLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThirdLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ThirdLabel.Location = New System.Drawing.Point(208, 19)
        Me.ThirdLabel.Name = "_Label1_2"
        Me.ThirdLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThirdLabel.Size = New System.Drawing.Size(28, 13)
        Me.ThirdLabel.TabIndex = 14
        Me.ThirdLabel.Text = "Data"
        '
        'FourthLabel
        '
        Me.FourthLabel.AutoSize = True
        Me.FourthLabel.BackColor = System.Drawing.SystemColors.Control
        Me.FourthLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FourthLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FourthLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FourthLabel.Location = New System.Drawing.Point(8, 19)
        Me.FourthLabel.Name = "_Label1_3"
        Me.FourthLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FourthLabel.Size = New System.Drawing.Size(99, 13)
        Me.FourthLabel.TabIndex = 13
        Me.FourthLabel.Tag = "Codice"
        Me.FourthLabel.Text = "Codice Interno *"
        '
        'FifthLabel
        '
        Me.FifthLabel.AutoSize = True
        Me.FifthLabel.BackColor = System.Drawing.SystemColors.Control
        Me.FifthLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FifthLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FifthLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FifthLabel.Location = New System.Drawing.Point(308, 19)
        Me.FifthLabel.Name = "_Label1_4"
        Me.FifthLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FifthLabel.Size = New System.Drawing.Size(22, 13)
        Me.FifthLabel.TabIndex = 12
        Me.FifthLabel.Text = "ID *"
        '
        'SixthLabel
        '
        Me.SixthLabel.AutoSize = True
        Me.SixthLabel.BackColor = System.Drawing.SystemColors.Control
        Me.SixthLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SixthLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SixthLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SixthLabel.Location = New System.Drawing.Point(8, 48)
        Me.SixthLabel.Name = "_Label1_5"
        Me.SixthLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SixthLabel.Size = New System.Drawing.Size(106, 13)
        Me.SixthLabel.TabIndex = 11
        Me.SixthLabel.Tag = ""
        Me.SixthLabel.Text = "Cognome | Azienda"
        '
        'SeventhLabel
        '
        Me.SeventhLabel.AutoSize = True
        Me.SeventhLabel.BackColor = System.Drawing.SystemColors.Control
        Me.SeventhLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SeventhLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeventhLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SeventhLabel.Location = New System.Drawing.Point(308, 49)
        Me.SeventhLabel.Name = "_Label1_6"
        Me.SeventhLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SeventhLabel.Size = New System.Drawing.Size(17, 13)
        Me.SeventhLabel.TabIndex = 10
        Me.SeventhLabel.Text = "PM"
        '
        'EighthLabel
        '
        Me.EighthLabel.AutoSize = True
        Me.EighthLabel.BackColor = System.Drawing.SystemColors.Control
        Me.EighthLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.EighthLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EighthLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EighthLabel.Location = New System.Drawing.Point(8, 77)
        Me.EighthLabel.Name = "_Label3_0"
        Me.EighthLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EighthLabel.Size = New System.Drawing.Size(104, 13)
        Me.EighthLabel.TabIndex = 9
        Me.EighthLabel.Tag = "Firma"
        Me.EighthLabel.Text = "Nome | Mooring"
        '
        'NinthLabel
        '
        Me.NinthLabel.AutoSize = True
        Me.NinthLabel.BackColor = System.Drawing.SystemColors.Control
        Me.NinthLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.NinthLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NinthLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NinthLabel.Location = New System.Drawing.Point(308, 78)
        Me.NinthLabel.Name = "Label10"
        Me.NinthLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NinthLabel.Size = New System.Drawing.Size(22, 13)
        Me.NinthLabel.TabIndex = 8
        Me.NinthLabel.Text = "ID *"
        '
        'ButtonPanel
        '
        Me.ButtonPanel.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ButtonPanel.Controls.Add(Me.ExportButton)
        Me.ButtonPanel.Controls.Add(Me.HelpButton)
        Me.ButtonPanel.Controls.Add(Me.CancelButton)
        Me.ButtonPanel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonPanel.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPanel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ButtonPanel.Location = New System.Drawing.Point(288, 352)
        Me.ButtonPanel.Name = "Panel1"
        Me.ButtonPanel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonPanel.Size = New System.Drawing.Size(290, 85)
        Me.ButtonPanel.TabIndex = 0
        Me.ButtonPanel.TabStop = True
        Me.ButtonPanel.Visible = False
        '
        'ExportButton
        '
        Me.ExportButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExportButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExportButton.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExportButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExportButton.Location = New System.Drawing.Point(129, 2)
        Me.ExportButton.Name = "btnModifica"
        Me.ExportButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExportButton.Size = New System.Drawing.Size(67, 24)
        Me.ExportButton.TabIndex = 19
        Me.ExportButton.Text = "Modifica"
        Me.ExportButton.UseVisualStyleBackColor = False
        '
        'HelpButton
        '
        Me.HelpButton.BackColor = System.Drawing.SystemColors.Control
        Me.HelpButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.HelpButton.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpButton.Location = New System.Drawing.Point(0, 0)
        Me.HelpButton.Name = "cmbEdit"
        Me.HelpButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpButton.Size = New System.Drawing.Size(45, 21)
        Me.HelpButton.TabIndex = 18
        Me.HelpButton.Text = "Edit"
        Me.HelpButton.UseVisualStyleBackColor = False
        Me.HelpButton.Visible = False
        '
        'CancelButton
        '
        Me.CancelButton.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CancelButton.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancelButton.Location = New System.Drawing.Point(202, 2)
        Me.CancelButton.Name = "btnNewUser"
        Me.CancelButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CancelButton.Size = New System.Drawing.Size(67, 24)
        Me.CancelButton.TabIndex = 17
        Me.CancelButton.Text = "Nuovo"
        Me.CancelButton.UseVisualStyleBackColor = False
        '
        'ConfirmButton
        '
        Me.ConfirmButton.BackColor = System.Drawing.SystemColors.Control
        Me.ConfirmButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ConfirmButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfirmButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ConfirmButton.Location = New System.Drawing.Point(4, 232)
        Me.ConfirmButton.Name = "cmbControls"
        Me.ConfirmButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ConfirmButton.Size = New System.Drawing.Size(50, 25)
        Me.ConfirmButton.TabIndex = 5
        Me.ConfirmButton.Text = "Clienti"
        Me.ConfirmButton.UseVisualStyleBackColor = True
        Me.ConfirmButton.Visible = False
        '
        'ExtraButton
        '
        Me.ExtraButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExtraButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExtraButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtraButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExtraButton.Location = New System.Drawing.Point(224, 216)
        Me.ExtraButton.Name = "btnSalva"
        Me.ExtraButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExtraButton.Size = New System.Drawing.Size(70, 25)
        Me.ExtraButton.TabIndex = 4
        Me.ExtraButton.Tag = "Salva"
        Me.ExtraButton.Text = "Salva"
        Me.ExtraButton.UseVisualStyleBackColor = True
        '
        'LogoPicture
        '
        Me.LogoPicture.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LogoPicture.BackColor = System.Drawing.SystemColors.Window
        Me.LogoPicture.Cursor = System.Windows.Forms.Cursors.Default
        Me.LogoPicture.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogoPicture.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LogoPicture.Image = CType(resources.GetObject("img1.Image"), System.Drawing.Image)
        Me.LogoPicture.Location = New System.Drawing.Point(4, 4)
        Me.LogoPicture.Name = "img1"
        Me.LogoPicture.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LogoPicture.Size = New System.Drawing.Size(358, 97)
        Me.LogoPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.LogoPicture.TabIndex = 6
        Me.LogoPicture.TabStop = False
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.SystemColors.Control
        Me.CloseButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CloseButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CloseButton.Location = New System.Drawing.Point(300, 216)
        Me.CloseButton.Name = "btnElimina"
        Me.CloseButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CloseButton.Size = New System.Drawing.Size(60, 25)
        Me.CloseButton.TabIndex = 6
        Me.CloseButton.Tag = "Cancella"
        Me.CloseButton.Text = "Elimina"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'InputFormControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.InputGroup)
        Me.Controls.Add(Me.LogoPicture)
        Me.Controls.Add(Me.ButtonPanel)
        Me.Controls.Add(Me.ConfirmButton)
        Me.Controls.Add(Me.ExtraButton)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "bxNuovoUtente"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Size = New System.Drawing.Size(368, 260)
        Me.InputGroup.ResumeLayout(False)
        Me.InputGroup.PerformLayout()
        Me.ButtonPanel.ResumeLayout(False)
        CType(Me.LogoPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
