<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class ActivationWindow
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Public _toolTip As System.Windows.Forms.ToolTip
    Public WithEvents AlertIcon As System.Windows.Forms.PictureBox
    Public WithEvents AlertMessageLabel As System.Windows.Forms.Label
    Public WithEvents AlertPanel As System.Windows.Forms.Panel
    Public WithEvents StatusLabel As System.Windows.Forms.Label
    Public WithEvents StatusIcon As System.Windows.Forms.PictureBox
    Public WithEvents StatusPanel As System.Windows.Forms.Panel
    Public WithEvents HelpIcon As System.Windows.Forms.PictureBox
    Public WithEvents HelpLabel As System.Windows.Forms.Label
    Public WithEvents HelpPanel As System.Windows.Forms.Panel
    Public WithEvents HeaderLogo As System.Windows.Forms.PictureBox
    Public WithEvents HeaderLabel As System.Windows.Forms.Label
    Public WithEvents HeaderPanel As System.Windows.Forms.Panel
    Public WithEvents DetailsTextBox As System.Windows.Forms.TextBox
    Public WithEvents MessageTextBox As System.Windows.Forms.TextBox
    Public WithEvents CloseButton As System.Windows.Forms.Button
    Public WithEvents VersionLabel As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me._toolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.AlertPanel = New System.Windows.Forms.Panel()
        Me.AlertIcon = New System.Windows.Forms.PictureBox()
        Me.AlertMessageLabel = New System.Windows.Forms.Label()
        Me.StatusPanel = New System.Windows.Forms.Panel()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.StatusIcon = New System.Windows.Forms.PictureBox()
        Me.HelpPanel = New System.Windows.Forms.Panel()
        Me.HelpIcon = New System.Windows.Forms.PictureBox()
        Me.HelpLabel = New System.Windows.Forms.Label()
        Me.HeaderPanel = New System.Windows.Forms.Panel()
        Me.HeaderLabel = New System.Windows.Forms.Label()
        Me.HeaderLogo = New System.Windows.Forms.PictureBox()
        Me.DetailsTextBox = New System.Windows.Forms.TextBox()
        Me.MessageTextBox = New System.Windows.Forms.TextBox()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.AlertPanel.SuspendLayout()
        CType(Me.AlertIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusPanel.SuspendLayout()
        CType(Me.StatusIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HelpPanel.SuspendLayout()
        CType(Me.HelpIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HeaderPanel.SuspendLayout()
        CType(Me.HeaderLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AlertPanel
        '
        Me.AlertPanel.BackColor = System.Drawing.SystemColors.Window
        Me.AlertPanel.Controls.Add(Me.AlertIcon)
        Me.AlertPanel.Controls.Add(Me.AlertMessageLabel)
        Me.AlertPanel.Cursor = System.Windows.Forms.Cursors.Default
        Me.AlertPanel.Font = New System.Drawing.Font(ResourceStrings.LookupString(48111), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlertPanel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AlertPanel.Location = New System.Drawing.Point(225, 400)
        Me.AlertPanel.Name = ResourceStrings.LookupString(48064)
        Me.AlertPanel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AlertPanel.Size = New System.Drawing.Size(200, 32)
        Me.AlertPanel.TabIndex = 9
        Me.AlertPanel.Visible = False
        '
        'AlertIcon
        '
        Me.AlertIcon.Image = My.Resources.Resources.ImageOne
        Me.AlertIcon.Location = New System.Drawing.Point(5, 5)
        Me.AlertIcon.Name = ResourceStrings.LookupString(47997)
        Me.AlertIcon.Size = New System.Drawing.Size(24, 24)
        Me.AlertIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.AlertIcon.TabIndex = 0
        Me.AlertIcon.TabStop = False
        '
        'AlertMessageLabel
        '
        Me.AlertMessageLabel.AutoSize = True
        Me.AlertMessageLabel.BackColor = System.Drawing.Color.Transparent
        Me.AlertMessageLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.AlertMessageLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(48007), 8.25!)
        Me.AlertMessageLabel.ForeColor = System.Drawing.Color.Black
        Me.AlertMessageLabel.Location = New System.Drawing.Point(40, 9)
        Me.AlertMessageLabel.Name = ResourceStrings.LookupString(47912)
        Me.AlertMessageLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AlertMessageLabel.Size = New System.Drawing.Size(39, 13)
        Me.AlertMessageLabel.TabIndex = 10
        Me.AlertMessageLabel.Text = ResourceStrings.LookupString(47909)
        '
        'StatusPanel
        '
        Me.StatusPanel.BackColor = System.Drawing.SystemColors.Window
        Me.StatusPanel.Controls.Add(Me.StatusLabel)
        Me.StatusPanel.Controls.Add(Me.StatusIcon)
        Me.StatusPanel.Cursor = System.Windows.Forms.Cursors.Default
        Me.StatusPanel.Font = New System.Drawing.Font(ResourceStrings.LookupString(48111), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusPanel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.StatusPanel.Location = New System.Drawing.Point(590, 110)
        Me.StatusPanel.Name = ResourceStrings.LookupString(48097)
        Me.StatusPanel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StatusPanel.Size = New System.Drawing.Size(200, 32)
        Me.StatusPanel.TabIndex = 7
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.BackColor = System.Drawing.Color.Transparent
        Me.StatusLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.StatusLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(48007), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.Black
        Me.StatusLabel.Location = New System.Drawing.Point(40, 9)
        Me.StatusLabel.Name = ResourceStrings.LookupString(47903)
        Me.StatusLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StatusLabel.Size = New System.Drawing.Size(48, 13)
        Me.StatusLabel.TabIndex = 8
        Me.StatusLabel.Text = ResourceStrings.LookupString(48024)
        '
        'StatusIcon
        '
        Me.StatusIcon.Image = My.Resources.Resources.ImageTwo
        Me.StatusIcon.Location = New System.Drawing.Point(0, 0)
        Me.StatusIcon.Name = ResourceStrings.LookupString(47799)
        Me.StatusIcon.Size = New System.Drawing.Size(32, 29)
        Me.StatusIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.StatusIcon.TabIndex = 9
        Me.StatusIcon.TabStop = False
        '
        'HelpPanel
        '
        Me.HelpPanel.BackColor = System.Drawing.SystemColors.Window
        Me.HelpPanel.Controls.Add(Me.HelpIcon)
        Me.HelpPanel.Controls.Add(Me.HelpLabel)
        Me.HelpPanel.Cursor = System.Windows.Forms.Cursors.Default
        Me.HelpPanel.Font = New System.Drawing.Font(ResourceStrings.LookupString(48111), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpPanel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.HelpPanel.Location = New System.Drawing.Point(13, 400)
        Me.HelpPanel.Name = ResourceStrings.LookupString(47944)
        Me.HelpPanel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpPanel.Size = New System.Drawing.Size(200, 32)
        Me.HelpPanel.TabIndex = 5
        Me.HelpPanel.Visible = False
        '
        'HelpIcon
        '
        Me.HelpIcon.Image = My.Resources.Resources.ImageNine
        Me.HelpIcon.Location = New System.Drawing.Point(0, 5)
        Me.HelpIcon.Name = ResourceStrings.LookupString(47976)
        Me.HelpIcon.Size = New System.Drawing.Size(24, 24)
        Me.HelpIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.HelpIcon.TabIndex = 0
        Me.HelpIcon.TabStop = False
        '
        'HelpLabel
        '
        Me.HelpLabel.AutoSize = True
        Me.HelpLabel.BackColor = System.Drawing.Color.Transparent
        Me.HelpLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.HelpLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(48007), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpLabel.ForeColor = System.Drawing.Color.Black
        Me.HelpLabel.Location = New System.Drawing.Point(30, 9)
        Me.HelpLabel.Name = ResourceStrings.LookupString(47934)
        Me.HelpLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpLabel.Size = New System.Drawing.Size(48, 13)
        Me.HelpLabel.TabIndex = 6
        Me.HelpLabel.Text = ResourceStrings.LookupString(48024)
        Me.HelpLabel.Visible = False
        '
        'HeaderPanel
        '
        Me.HeaderPanel.BackColor = System.Drawing.Color.White
        Me.HeaderPanel.Controls.Add(Me.HeaderLabel)
        Me.HeaderPanel.Controls.Add(Me.HeaderLogo)
        Me.HeaderPanel.Cursor = System.Windows.Forms.Cursors.Default
        Me.HeaderPanel.Font = New System.Drawing.Font(ResourceStrings.LookupString(48111), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderPanel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HeaderPanel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPanel.Name = ResourceStrings.LookupString(48016)
        Me.HeaderPanel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HeaderPanel.Size = New System.Drawing.Size(460, 81)
        Me.HeaderPanel.TabIndex = 0
        '
        'HeaderLabel
        '
        Me.HeaderLabel.AutoSize = True
        Me.HeaderLabel.BackColor = System.Drawing.Color.Transparent
        Me.HeaderLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.HeaderLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(48007), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HeaderLabel.Location = New System.Drawing.Point(361, 51)
        Me.HeaderLabel.Name = ResourceStrings.LookupString(47954)
        Me.HeaderLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HeaderLabel.Size = New System.Drawing.Size(81, 13)
        Me.HeaderLabel.TabIndex = 4
        Me.HeaderLabel.Text = ResourceStrings.LookupString(47787)
        '
        'HeaderLogo
        '
        Me.HeaderLogo.Image = My.Resources.Resources.ImageThree
        Me.HeaderLogo.Location = New System.Drawing.Point(15, 12)
        Me.HeaderLogo.Name = ResourceStrings.LookupString(47780)
        Me.HeaderLogo.Size = New System.Drawing.Size(436, 63)
        Me.HeaderLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.HeaderLogo.TabIndex = 0
        Me.HeaderLogo.TabStop = False
        '
        'DetailsTextBox
        '
        Me.DetailsTextBox.AcceptsReturn = True
        Me.DetailsTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.DetailsTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailsTextBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(48007), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsTextBox.ForeColor = System.Drawing.Color.Black
        Me.DetailsTextBox.Location = New System.Drawing.Point(10, 87)
        Me.DetailsTextBox.MaxLength = 0
        Me.DetailsTextBox.Multiline = True
        Me.DetailsTextBox.Name = ResourceStrings.LookupString(47873)
        Me.DetailsTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailsTextBox.Size = New System.Drawing.Size(441, 149)
        Me.DetailsTextBox.TabIndex = 1
        '
        'MessageTextBox
        '
        Me.MessageTextBox.AcceptsReturn = True
        Me.MessageTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.MessageTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MessageTextBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(48007), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageTextBox.ForeColor = System.Drawing.Color.Black
        Me.MessageTextBox.Location = New System.Drawing.Point(10, 242)
        Me.MessageTextBox.MaxLength = 0
        Me.MessageTextBox.Multiline = True
        Me.MessageTextBox.Name = ResourceStrings.LookupString(48124)
        Me.MessageTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MessageTextBox.Size = New System.Drawing.Size(441, 129)
        Me.MessageTextBox.TabIndex = 2
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.SystemColors.Control
        Me.CloseButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CloseButton.Enabled = False
        Me.CloseButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CloseButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(48007), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CloseButton.Location = New System.Drawing.Point(380, 445)
        Me.CloseButton.Name = ResourceStrings.LookupString(48093)
        Me.CloseButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CloseButton.Size = New System.Drawing.Size(61, 24)
        Me.CloseButton.TabIndex = 3
        Me.CloseButton.Tag = ResourceStrings.LookupString(48084)
        Me.CloseButton.Text = ResourceStrings.LookupString(48067)
        Me.CloseButton.UseVisualStyleBackColor = False
        '
        'VersionLabel
        '
        Me.VersionLabel.AutoSize = True
        Me.VersionLabel.BackColor = System.Drawing.Color.Transparent
        Me.VersionLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.VersionLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(48111), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VersionLabel.ForeColor = System.Drawing.SystemColors.GrayText
        Me.VersionLabel.Location = New System.Drawing.Point(10, 456)
        Me.VersionLabel.Name = ResourceStrings.LookupString(48074)
        Me.VersionLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VersionLabel.Size = New System.Drawing.Size(39, 14)
        Me.VersionLabel.TabIndex = 11
        Me.VersionLabel.Text = ResourceStrings.LookupString(48074)
        '
        'ActivationWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(470, 491)
        Me.ControlBox = False
        Me.Controls.Add(Me.AlertPanel)
        Me.Controls.Add(Me.StatusPanel)
        Me.Controls.Add(Me.HelpPanel)
        Me.Controls.Add(Me.HeaderPanel)
        Me.Controls.Add(Me.DetailsTextBox)
        Me.Controls.Add(Me.MessageTextBox)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.VersionLabel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font(ResourceStrings.LookupString(48007), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 25)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ResourceStrings.LookupString(47746)
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ResourceStrings.LookupString(47768)
        Me.AlertPanel.ResumeLayout(False)
        Me.AlertPanel.PerformLayout()
        CType(Me.AlertIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusPanel.ResumeLayout(False)
        Me.StatusPanel.PerformLayout()
        CType(Me.StatusIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HelpPanel.ResumeLayout(False)
        Me.HelpPanel.PerformLayout()
        CType(Me.HelpIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderPanel.PerformLayout()
        CType(Me.HeaderLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
