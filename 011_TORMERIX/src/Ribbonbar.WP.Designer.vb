<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ActivationForm
    Inherits System.Windows.Forms.Form

    'Form eseguito l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    Public ToolTipHelper As System.Windows.Forms.ToolTip
    Public WithEvents RememberCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents EmailTextBox As System.Windows.Forms.TextBox
    Public WithEvents ActivateButton As System.Windows.Forms.Button
    Public WithEvents TrialButton As System.Windows.Forms.Button
    Public WithEvents DetailsButton As System.Windows.Forms.Button
    Public WithEvents ExitButton As System.Windows.Forms.Button
    Public WithEvents NameTextBox As System.Windows.Forms.TextBox
    Public WithEvents ProxyHostTextBox As System.Windows.Forms.TextBox
    Public WithEvents ProxyPortTextBox As System.Windows.Forms.TextBox
    Public WithEvents ProxyUserTextBox As System.Windows.Forms.TextBox
    Public WithEvents ProxyPasswordTextBox As System.Windows.Forms.TextBox
    Public WithEvents ProxyApplyButton As System.Windows.Forms.Button
    Public WithEvents ActivationCodeTextBox As System.Windows.Forms.TextBox
    Public WithEvents ProxyToggleButton As System.Windows.Forms.Button
    Public WithEvents ProxyHostLabel As System.Windows.Forms.Label
    Public WithEvents ProxyPortLabel As System.Windows.Forms.Label
    Public WithEvents ProxyUserLabel As System.Windows.Forms.Label
    Public WithEvents ProxyPasswordLabel As System.Windows.Forms.Label
    Public WithEvents NameLabel As System.Windows.Forms.Label
    Public WithEvents TitleLabel As System.Windows.Forms.Label
    Public WithEvents VersionLabel As System.Windows.Forms.Label
    Public WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Public WithEvents TrialPictureBox As System.Windows.Forms.PictureBox
    Public WithEvents KeyPictureBox As System.Windows.Forms.PictureBox
    Public WithEvents StatusPictureBox As System.Windows.Forms.PictureBox
    Public WithEvents CornerPictureBox As System.Windows.Forms.PictureBox
    Public WithEvents ResetPictureBox As System.Windows.Forms.PictureBox
    Public WithEvents BackgroundPictureBox As System.Windows.Forms.PictureBox
    Public WithEvents SubtitleLabel As System.Windows.Forms.Label
    Public WithEvents MessageLabel As System.Windows.Forms.Label
    Public WithEvents StatusLabel As System.Windows.Forms.Label
    Public WithEvents HeadingLabel As System.Windows.Forms.Label
    Public WithEvents ProductLabel As System.Windows.Forms.Label
    Public WithEvents ExpirationLabel As System.Windows.Forms.Label
    Public WithEvents DurationLabel As System.Windows.Forms.Label
    Public WithEvents ActivationLabel As System.Windows.Forms.Label
    Public WithEvents WelcomeLabel As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTipHelper = New System.Windows.Forms.ToolTip(Me.components)
        Me.RememberCheckBox = New System.Windows.Forms.CheckBox()
        Me.EmailTextBox = New System.Windows.Forms.TextBox()
        Me.ActivateButton = New System.Windows.Forms.Button()
        Me.TrialButton = New System.Windows.Forms.Button()
        Me.DetailsButton = New System.Windows.Forms.Button()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.ProxyHostTextBox = New System.Windows.Forms.TextBox()
        Me.ProxyPortTextBox = New System.Windows.Forms.TextBox()
        Me.ProxyUserTextBox = New System.Windows.Forms.TextBox()
        Me.ProxyPasswordTextBox = New System.Windows.Forms.TextBox()
        Me.ProxyApplyButton = New System.Windows.Forms.Button()
        Me.ActivationCodeTextBox = New System.Windows.Forms.TextBox()
        Me.ProxyToggleButton = New System.Windows.Forms.Button()
        Me.ProxyHostLabel = New System.Windows.Forms.Label()
        Me.ProxyPortLabel = New System.Windows.Forms.Label()
        Me.ProxyUserLabel = New System.Windows.Forms.Label()
        Me.ProxyPasswordLabel = New System.Windows.Forms.Label()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.SubtitleLabel = New System.Windows.Forms.Label()
        Me.MessageLabel = New System.Windows.Forms.Label()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.HeadingLabel = New System.Windows.Forms.Label()
        Me.ProductLabel = New System.Windows.Forms.Label()
        Me.ExpirationLabel = New System.Windows.Forms.Label()
        Me.DurationLabel = New System.Windows.Forms.Label()
        Me.ActivationLabel = New System.Windows.Forms.Label()
        Me.WelcomeLabel = New System.Windows.Forms.Label()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.TrialPictureBox = New System.Windows.Forms.PictureBox()
        Me.KeyPictureBox = New System.Windows.Forms.PictureBox()
        Me.StatusPictureBox = New System.Windows.Forms.PictureBox()
        Me.CornerPictureBox = New System.Windows.Forms.PictureBox()
        Me.ResetPictureBox = New System.Windows.Forms.PictureBox()
        Me.BackgroundPictureBox = New System.Windows.Forms.PictureBox()
        Me.AutoUpdateCheckBox = New System.Windows.Forms.CheckBox()
        Me.PurchaseLinkLabel = New System.Windows.Forms.LinkLabel()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrialPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KeyPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CornerPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResetPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BackgroundPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RememberCheckBox
        '
        Me.RememberCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.RememberCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.RememberCheckBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(33322), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RememberCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RememberCheckBox.Location = New System.Drawing.Point(220, 482)
        Me.RememberCheckBox.Name = ResourceStrings.LookupString(33344)
        Me.RememberCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RememberCheckBox.Size = New System.Drawing.Size(19, 19)
        Me.RememberCheckBox.TabIndex = 21
        Me.RememberCheckBox.UseVisualStyleBackColor = False
        '
        'EmailTextBox
        '
        Me.EmailTextBox.AcceptsReturn = True
        Me.EmailTextBox.BackColor = System.Drawing.Color.White
        Me.EmailTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EmailTextBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailTextBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.EmailTextBox.Location = New System.Drawing.Point(570, 270)
        Me.EmailTextBox.MaxLength = 0
        Me.EmailTextBox.Name = ResourceStrings.LookupString(33662)
        Me.EmailTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EmailTextBox.Size = New System.Drawing.Size(256, 26)
        Me.EmailTextBox.TabIndex = 2
        Me.EmailTextBox.Text = ResourceStrings.LookupString(33654)
        '
        'ActivateButton
        '
        Me.ActivateButton.BackColor = System.Drawing.SystemColors.Control
        Me.ActivateButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ActivateButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ActivateButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActivateButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ActivateButton.Location = New System.Drawing.Point(640, 420)
        Me.ActivateButton.Name = ResourceStrings.LookupString(33619)
        Me.ActivateButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ActivateButton.Size = New System.Drawing.Size(91, 31)
        Me.ActivateButton.TabIndex = 8
        Me.ActivateButton.Text = ResourceStrings.LookupString(33455)
        Me.ActivateButton.UseVisualStyleBackColor = False
        '
        'TrialButton
        '
        Me.TrialButton.BackColor = System.Drawing.SystemColors.Control
        Me.TrialButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.TrialButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.TrialButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrialButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TrialButton.Location = New System.Drawing.Point(735, 420)
        Me.TrialButton.Name = ResourceStrings.LookupString(48193)
        Me.TrialButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrialButton.Size = New System.Drawing.Size(91, 31)
        Me.TrialButton.TabIndex = 9
        Me.TrialButton.Text = ResourceStrings.LookupString(48216)
        Me.TrialButton.UseVisualStyleBackColor = False
        '
        'DetailsButton
        '
        Me.DetailsButton.BackColor = System.Drawing.SystemColors.Control
        Me.DetailsButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.DetailsButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DetailsButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DetailsButton.Location = New System.Drawing.Point(60, 450)
        Me.DetailsButton.Name = ResourceStrings.LookupString(48210)
        Me.DetailsButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailsButton.Size = New System.Drawing.Size(91, 31)
        Me.DetailsButton.TabIndex = 11
        Me.DetailsButton.Text = ResourceStrings.LookupString(49058)
        Me.DetailsButton.UseVisualStyleBackColor = False
        Me.DetailsButton.Visible = False
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ExitButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitButton.Location = New System.Drawing.Point(735, 384)
        Me.ExitButton.Name = ResourceStrings.LookupString(33290)
        Me.ExitButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitButton.Size = New System.Drawing.Size(91, 31)
        Me.ExitButton.TabIndex = 12
        Me.ExitButton.Text = ResourceStrings.LookupString(33281)
        Me.ExitButton.UseVisualStyleBackColor = False
        '
        'NameTextBox
        '
        Me.NameTextBox.AcceptsReturn = True
        Me.NameTextBox.BackColor = System.Drawing.Color.White
        Me.NameTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NameTextBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameTextBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.NameTextBox.Location = New System.Drawing.Point(220, 270)
        Me.NameTextBox.MaxLength = 0
        Me.NameTextBox.Name = ResourceStrings.LookupString(48285)
        Me.NameTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NameTextBox.Size = New System.Drawing.Size(336, 26)
        Me.NameTextBox.TabIndex = 15
        Me.NameTextBox.Text = ResourceStrings.LookupString(33654)
        '
        'ProxyHostTextBox
        '
        Me.ProxyHostTextBox.AcceptsReturn = True
        Me.ProxyHostTextBox.BackColor = System.Drawing.Color.White
        Me.ProxyHostTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ProxyHostTextBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProxyHostTextBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.ProxyHostTextBox.Location = New System.Drawing.Point(335, 510)
        Me.ProxyHostTextBox.MaxLength = 0
        Me.ProxyHostTextBox.Name = ResourceStrings.LookupString(48362)
        Me.ProxyHostTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProxyHostTextBox.Size = New System.Drawing.Size(146, 22)
        Me.ProxyHostTextBox.TabIndex = 18
        '
        'ProxyPortTextBox
        '
        Me.ProxyPortTextBox.AcceptsReturn = True
        Me.ProxyPortTextBox.BackColor = System.Drawing.Color.White
        Me.ProxyPortTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ProxyPortTextBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProxyPortTextBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.ProxyPortTextBox.Location = New System.Drawing.Point(585, 510)
        Me.ProxyPortTextBox.MaxLength = 0
        Me.ProxyPortTextBox.Name = ResourceStrings.LookupString(33531)
        Me.ProxyPortTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProxyPortTextBox.Size = New System.Drawing.Size(116, 22)
        Me.ProxyPortTextBox.TabIndex = 20
        '
        'ProxyUserTextBox
        '
        Me.ProxyUserTextBox.AcceptsReturn = True
        Me.ProxyUserTextBox.BackColor = System.Drawing.Color.White
        Me.ProxyUserTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ProxyUserTextBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProxyUserTextBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.ProxyUserTextBox.Location = New System.Drawing.Point(335, 545)
        Me.ProxyUserTextBox.MaxLength = 0
        Me.ProxyUserTextBox.Name = ResourceStrings.LookupString(33527)
        Me.ProxyUserTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProxyUserTextBox.Size = New System.Drawing.Size(146, 22)
        Me.ProxyUserTextBox.TabIndex = 24
        '
        'ProxyPasswordTextBox
        '
        Me.ProxyPasswordTextBox.AcceptsReturn = True
        Me.ProxyPasswordTextBox.BackColor = System.Drawing.Color.White
        Me.ProxyPasswordTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ProxyPasswordTextBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProxyPasswordTextBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.ProxyPasswordTextBox.Location = New System.Drawing.Point(585, 545)
        Me.ProxyPasswordTextBox.MaxLength = 0
        Me.ProxyPasswordTextBox.Name = ResourceStrings.LookupString(48141)
        Me.ProxyPasswordTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProxyPasswordTextBox.Size = New System.Drawing.Size(116, 22)
        Me.ProxyPasswordTextBox.TabIndex = 26
        '
        'ProxyApplyButton
        '
        Me.ProxyApplyButton.BackColor = System.Drawing.SystemColors.Control
        Me.ProxyApplyButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProxyApplyButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ProxyApplyButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProxyApplyButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ProxyApplyButton.Location = New System.Drawing.Point(540, 420)
        Me.ProxyApplyButton.Name = ResourceStrings.LookupString(48157)
        Me.ProxyApplyButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProxyApplyButton.Size = New System.Drawing.Size(91, 31)
        Me.ProxyApplyButton.TabIndex = 27
        Me.ProxyApplyButton.Text = ResourceStrings.LookupString(48235)
        Me.ProxyApplyButton.UseVisualStyleBackColor = False
        '
        'ActivationCodeTextBox
        '
        Me.ActivationCodeTextBox.AcceptsReturn = True
        Me.ActivationCodeTextBox.BackColor = System.Drawing.Color.White
        Me.ActivationCodeTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ActivationCodeTextBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActivationCodeTextBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.ActivationCodeTextBox.Location = New System.Drawing.Point(220, 345)
        Me.ActivationCodeTextBox.MaxLength = 0
        Me.ActivationCodeTextBox.Name = ResourceStrings.LookupString(33375)
        Me.ActivationCodeTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ActivationCodeTextBox.Size = New System.Drawing.Size(606, 26)
        Me.ActivationCodeTextBox.TabIndex = 28
        '
        'ProxyToggleButton
        '
        Me.ProxyToggleButton.BackColor = System.Drawing.SystemColors.Control
        Me.ProxyToggleButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProxyToggleButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ProxyToggleButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProxyToggleButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ProxyToggleButton.Location = New System.Drawing.Point(835, 420)
        Me.ProxyToggleButton.Name = ResourceStrings.LookupString(33365)
        Me.ProxyToggleButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProxyToggleButton.Size = New System.Drawing.Size(41, 31)
        Me.ProxyToggleButton.TabIndex = 29
        Me.ProxyToggleButton.Text = ResourceStrings.LookupString(48545)
        Me.ProxyToggleButton.UseVisualStyleBackColor = False
        '
        'ProxyHostLabel
        '
        Me.ProxyHostLabel.AutoSize = True
        Me.ProxyHostLabel.BackColor = System.Drawing.Color.Transparent
        Me.ProxyHostLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProxyHostLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProxyHostLabel.ForeColor = System.Drawing.Color.White
        Me.ProxyHostLabel.Location = New System.Drawing.Point(520, 553)
        Me.ProxyHostLabel.Name = ResourceStrings.LookupString(33307)
        Me.ProxyHostLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProxyHostLabel.Size = New System.Drawing.Size(66, 14)
        Me.ProxyHostLabel.TabIndex = 25
        Me.ProxyHostLabel.Text = ResourceStrings.LookupString(33308)
        '
        'ProxyPortLabel
        '
        Me.ProxyPortLabel.AutoSize = True
        Me.ProxyPortLabel.BackColor = System.Drawing.Color.Transparent
        Me.ProxyPortLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProxyPortLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProxyPortLabel.ForeColor = System.Drawing.Color.White
        Me.ProxyPortLabel.Location = New System.Drawing.Point(275, 553)
        Me.ProxyPortLabel.Name = ResourceStrings.LookupString(33385)
        Me.ProxyPortLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProxyPortLabel.Size = New System.Drawing.Size(35, 14)
        Me.ProxyPortLabel.TabIndex = 23
        Me.ProxyPortLabel.Text = ResourceStrings.LookupString(48356)
        '
        'ProxyUserLabel
        '
        Me.ProxyUserLabel.BackColor = System.Drawing.Color.Transparent
        Me.ProxyUserLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProxyUserLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProxyUserLabel.ForeColor = System.Drawing.Color.White
        Me.ProxyUserLabel.Location = New System.Drawing.Point(245, 480)
        Me.ProxyUserLabel.Name = ResourceStrings.LookupString(48382)
        Me.ProxyUserLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProxyUserLabel.Size = New System.Drawing.Size(161, 21)
        Me.ProxyUserLabel.TabIndex = 22
        Me.ProxyUserLabel.Text = ResourceStrings.LookupString(48375)
        '
        'ProxyPasswordLabel
        '
        Me.ProxyPasswordLabel.AutoSize = True
        Me.ProxyPasswordLabel.BackColor = System.Drawing.Color.Transparent
        Me.ProxyPasswordLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProxyPasswordLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProxyPasswordLabel.ForeColor = System.Drawing.Color.White
        Me.ProxyPasswordLabel.Location = New System.Drawing.Point(520, 518)
        Me.ProxyPasswordLabel.Name = ResourceStrings.LookupString(48324)
        Me.ProxyPasswordLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProxyPasswordLabel.Size = New System.Drawing.Size(38, 14)
        Me.ProxyPasswordLabel.TabIndex = 19
        Me.ProxyPasswordLabel.Text = ResourceStrings.LookupString(33378)
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.BackColor = System.Drawing.Color.Transparent
        Me.NameLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.NameLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameLabel.ForeColor = System.Drawing.Color.White
        Me.NameLabel.Location = New System.Drawing.Point(275, 518)
        Me.NameLabel.Name = ResourceStrings.LookupString(33403)
        Me.NameLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NameLabel.Size = New System.Drawing.Size(58, 14)
        Me.NameLabel.TabIndex = 17
        Me.NameLabel.Text = ResourceStrings.LookupString(33404)
        '
        'TitleLabel
        '
        Me.TitleLabel.BackColor = System.Drawing.Color.Transparent
        Me.TitleLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.TitleLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.White
        Me.TitleLabel.Location = New System.Drawing.Point(220, 240)
        Me.TitleLabel.Name = ResourceStrings.LookupString(33354)
        Me.TitleLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TitleLabel.Size = New System.Drawing.Size(199, 24)
        Me.TitleLabel.TabIndex = 16
        Me.TitleLabel.Text = ResourceStrings.LookupString(33500)
        '
        'VersionLabel
        '
        Me.VersionLabel.AutoSize = True
        Me.VersionLabel.BackColor = System.Drawing.Color.Transparent
        Me.VersionLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.VersionLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(33322), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VersionLabel.ForeColor = System.Drawing.SystemColors.Control
        Me.VersionLabel.Location = New System.Drawing.Point(15, 455)
        Me.VersionLabel.Name = ResourceStrings.LookupString(33324)
        Me.VersionLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VersionLabel.Size = New System.Drawing.Size(13, 14)
        Me.VersionLabel.TabIndex = 14
        Me.VersionLabel.Text = ResourceStrings.LookupString(33337)
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.BackColor = System.Drawing.Color.Transparent
        Me.SubtitleLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SubtitleLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SubtitleLabel.ForeColor = System.Drawing.Color.White
        Me.SubtitleLabel.Location = New System.Drawing.Point(25, 340)
        Me.SubtitleLabel.Name = ResourceStrings.LookupString(33343)
        Me.SubtitleLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SubtitleLabel.Size = New System.Drawing.Size(151, 18)
        Me.SubtitleLabel.TabIndex = 13
        Me.SubtitleLabel.Text = ResourceStrings.LookupString(33446)
        Me.SubtitleLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MessageLabel
        '
        Me.MessageLabel.BackColor = System.Drawing.Color.Transparent
        Me.MessageLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.MessageLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLabel.ForeColor = System.Drawing.SystemColors.InactiveBorder
        Me.MessageLabel.Location = New System.Drawing.Point(36, 11)
        Me.MessageLabel.Name = ResourceStrings.LookupString(33457)
        Me.MessageLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MessageLabel.Size = New System.Drawing.Size(488, 30)
        Me.MessageLabel.TabIndex = 10
        Me.MessageLabel.Text = ResourceStrings.LookupString(33415)
        '
        'StatusLabel
        '
        Me.StatusLabel.BackColor = System.Drawing.Color.Transparent
        Me.StatusLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.StatusLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.White
        Me.StatusLabel.Location = New System.Drawing.Point(220, 380)
        Me.StatusLabel.Name = ResourceStrings.LookupString(33413)
        Me.StatusLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StatusLabel.Size = New System.Drawing.Size(604, 69)
        Me.StatusLabel.TabIndex = 7
        Me.StatusLabel.Text = ResourceStrings.LookupString(48571)
        '
        'HeadingLabel
        '
        Me.HeadingLabel.BackColor = System.Drawing.Color.Transparent
        Me.HeadingLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.HeadingLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeadingLabel.ForeColor = System.Drawing.Color.White
        Me.HeadingLabel.Location = New System.Drawing.Point(25, 310)
        Me.HeadingLabel.Name = ResourceStrings.LookupString(48614)
        Me.HeadingLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HeadingLabel.Size = New System.Drawing.Size(162, 25)
        Me.HeadingLabel.TabIndex = 6
        Me.HeadingLabel.Text = ResourceStrings.LookupString(48587)
        Me.HeadingLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ProductLabel
        '
        Me.ProductLabel.BackColor = System.Drawing.Color.Transparent
        Me.ProductLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProductLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductLabel.ForeColor = System.Drawing.Color.White
        Me.ProductLabel.Location = New System.Drawing.Point(25, 276)
        Me.ProductLabel.Name = ResourceStrings.LookupString(48602)
        Me.ProductLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProductLabel.Size = New System.Drawing.Size(162, 25)
        Me.ProductLabel.TabIndex = 5
        Me.ProductLabel.Text = ResourceStrings.LookupString(48349)
        Me.ProductLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ExpirationLabel
        '
        Me.ExpirationLabel.BackColor = System.Drawing.Color.Transparent
        Me.ExpirationLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExpirationLabel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ExpirationLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpirationLabel.ForeColor = System.Drawing.Color.White
        Me.ExpirationLabel.Location = New System.Drawing.Point(220, 315)
        Me.ExpirationLabel.Name = ResourceStrings.LookupString(48174)
        Me.ExpirationLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExpirationLabel.Size = New System.Drawing.Size(598, 23)
        Me.ExpirationLabel.TabIndex = 4
        Me.ExpirationLabel.Text = ResourceStrings.LookupString(48184)
        '
        'DurationLabel
        '
        Me.DurationLabel.BackColor = System.Drawing.Color.Transparent
        Me.DurationLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.DurationLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DurationLabel.ForeColor = System.Drawing.Color.White
        Me.DurationLabel.Location = New System.Drawing.Point(571, 240)
        Me.DurationLabel.Name = ResourceStrings.LookupString(48180)
        Me.DurationLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DurationLabel.Size = New System.Drawing.Size(109, 24)
        Me.DurationLabel.TabIndex = 3
        Me.DurationLabel.Text = ResourceStrings.LookupString(48407)
        '
        'ActivationLabel
        '
        Me.ActivationLabel.BackColor = System.Drawing.Color.Transparent
        Me.ActivationLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ActivationLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActivationLabel.ForeColor = System.Drawing.Color.White
        Me.ActivationLabel.Location = New System.Drawing.Point(220, 130)
        Me.ActivationLabel.Name = ResourceStrings.LookupString(48489)
        Me.ActivationLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ActivationLabel.Size = New System.Drawing.Size(616, 86)
        Me.ActivationLabel.TabIndex = 1
        Me.ActivationLabel.Text = ResourceStrings.LookupString(48485)
        '
        'WelcomeLabel
        '
        Me.WelcomeLabel.AutoSize = True
        Me.WelcomeLabel.BackColor = System.Drawing.Color.Transparent
        Me.WelcomeLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.WelcomeLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WelcomeLabel.ForeColor = System.Drawing.Color.White
        Me.WelcomeLabel.Location = New System.Drawing.Point(220, 80)
        Me.WelcomeLabel.Name = ResourceStrings.LookupString(48259)
        Me.WelcomeLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.WelcomeLabel.Size = New System.Drawing.Size(155, 39)
        Me.WelcomeLabel.TabIndex = 0
        Me.WelcomeLabel.Text = ResourceStrings.LookupString(49084)
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.LogoPictureBox.Image = Global.TORMERIX.My.Resources.Resources.ImageSeven
        Me.LogoPictureBox.Location = New System.Drawing.Point(1085, 50)
        Me.LogoPictureBox.Name = ResourceStrings.LookupString(49033)
        Me.LogoPictureBox.Size = New System.Drawing.Size(155, 166)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.LogoPictureBox.TabIndex = 30
        Me.LogoPictureBox.TabStop = False
        '
        'TrialPictureBox
        '
        Me.TrialPictureBox.Image = Global.TORMERIX.My.Resources.Resources.ImageTen
        Me.TrialPictureBox.Location = New System.Drawing.Point(868, 510)
        Me.TrialPictureBox.Name = ResourceStrings.LookupString(49031)
        Me.TrialPictureBox.Size = New System.Drawing.Size(39, 34)
        Me.TrialPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.TrialPictureBox.TabIndex = 31
        Me.TrialPictureBox.TabStop = False
        Me.TrialPictureBox.Visible = False
        '
        'KeyPictureBox
        '
        Me.KeyPictureBox.Image = Global.TORMERIX.My.Resources.Resources.ImageTwo
        Me.KeyPictureBox.Location = New System.Drawing.Point(1180, 270)
        Me.KeyPictureBox.Name = ResourceStrings.LookupString(49052)
        Me.KeyPictureBox.Size = New System.Drawing.Size(31, 31)
        Me.KeyPictureBox.TabIndex = 32
        Me.KeyPictureBox.TabStop = False
        '
        'StatusPictureBox
        '
        Me.StatusPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.StatusPictureBox.Image = Global.TORMERIX.My.Resources.Resources.ImageTwo
        Me.StatusPictureBox.Location = New System.Drawing.Point(866, 345)
        Me.StatusPictureBox.Name = ResourceStrings.LookupString(33437)
        Me.StatusPictureBox.Size = New System.Drawing.Size(41, 26)
        Me.StatusPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.StatusPictureBox.TabIndex = 33
        Me.StatusPictureBox.TabStop = False
        '
        'CornerPictureBox
        '
        Me.CornerPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.CornerPictureBox.Image = Global.TORMERIX.My.Resources.Resources.ImageFour
        Me.CornerPictureBox.Location = New System.Drawing.Point(866, 10)
        Me.CornerPictureBox.Name = ResourceStrings.LookupString(33429)
        Me.CornerPictureBox.Size = New System.Drawing.Size(38, 31)
        Me.CornerPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.CornerPictureBox.TabIndex = 34
        Me.CornerPictureBox.TabStop = False
        '
        'ResetPictureBox
        '
        Me.ResetPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.ResetPictureBox.Image = Global.TORMERIX.My.Resources.Resources.ImageFive
        Me.ResetPictureBox.Location = New System.Drawing.Point(540, 12)
        Me.ResetPictureBox.Name = ResourceStrings.LookupString(48236)
        Me.ResetPictureBox.Size = New System.Drawing.Size(264, 79)
        Me.ResetPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ResetPictureBox.TabIndex = 35
        Me.ResetPictureBox.TabStop = False
        '
        'BackgroundPictureBox
        '
        Me.BackgroundPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.BackgroundPictureBox.Image = Global.TORMERIX.My.Resources.Resources.ImageSix
        Me.BackgroundPictureBox.Location = New System.Drawing.Point(20, 75)
        Me.BackgroundPictureBox.Name = ResourceStrings.LookupString(48255)
        Me.BackgroundPictureBox.Size = New System.Drawing.Size(156, 191)
        Me.BackgroundPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.BackgroundPictureBox.TabIndex = 36
        Me.BackgroundPictureBox.TabStop = False
        '
        'AutoUpdateCheckBox
        '
        Me.AutoUpdateCheckBox.AutoSize = True
        Me.AutoUpdateCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.AutoUpdateCheckBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.AutoUpdateCheckBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(48431), 8.0!)
        Me.AutoUpdateCheckBox.Location = New System.Drawing.Point(220, 427)
        Me.AutoUpdateCheckBox.Name = ResourceStrings.LookupString(48244)
        Me.AutoUpdateCheckBox.Size = New System.Drawing.Size(35, 18)
        Me.AutoUpdateCheckBox.TabIndex = 37
        Me.AutoUpdateCheckBox.Text = ResourceStrings.LookupString(48425)
        Me.AutoUpdateCheckBox.UseVisualStyleBackColor = False
        '
        'PurchaseLinkLabel
        '
        Me.PurchaseLinkLabel.AutoSize = True
        Me.PurchaseLinkLabel.BackColor = System.Drawing.Color.Transparent
        Me.PurchaseLinkLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(48431), 8.0!)
        Me.PurchaseLinkLabel.Location = New System.Drawing.Point(245, 429)
        Me.PurchaseLinkLabel.Name = ResourceStrings.LookupString(48422)
        Me.PurchaseLinkLabel.Size = New System.Drawing.Size(179, 13)
        Me.PurchaseLinkLabel.TabIndex = 38
        Me.PurchaseLinkLabel.TabStop = True
        Me.PurchaseLinkLabel.Text = ResourceStrings.LookupString(48435)
        '
        'ActivationForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BackgroundImage = Global.TORMERIX.My.Resources.Resources.ImageEight
        Me.ClientSize = New System.Drawing.Size(943, 581)
        Me.Controls.Add(Me.PurchaseLinkLabel)
        Me.Controls.Add(Me.AutoUpdateCheckBox)
        Me.Controls.Add(Me.RememberCheckBox)
        Me.Controls.Add(Me.EmailTextBox)
        Me.Controls.Add(Me.ActivateButton)
        Me.Controls.Add(Me.TrialButton)
        Me.Controls.Add(Me.DetailsButton)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.NameTextBox)
        Me.Controls.Add(Me.ProxyHostTextBox)
        Me.Controls.Add(Me.ProxyPortTextBox)
        Me.Controls.Add(Me.ProxyUserTextBox)
        Me.Controls.Add(Me.ProxyPasswordTextBox)
        Me.Controls.Add(Me.ProxyApplyButton)
        Me.Controls.Add(Me.ActivationCodeTextBox)
        Me.Controls.Add(Me.ProxyToggleButton)
        Me.Controls.Add(Me.ProxyHostLabel)
        Me.Controls.Add(Me.ProxyPortLabel)
        Me.Controls.Add(Me.ProxyUserLabel)
        Me.Controls.Add(Me.ProxyPasswordLabel)
        Me.Controls.Add(Me.NameLabel)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.VersionLabel)
        Me.Controls.Add(Me.LogoPictureBox)
        Me.Controls.Add(Me.TrialPictureBox)
        Me.Controls.Add(Me.KeyPictureBox)
        Me.Controls.Add(Me.StatusPictureBox)
        Me.Controls.Add(Me.CornerPictureBox)
        Me.Controls.Add(Me.ResetPictureBox)
        Me.Controls.Add(Me.BackgroundPictureBox)
        Me.Controls.Add(Me.SubtitleLabel)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.HeadingLabel)
        Me.Controls.Add(Me.ProductLabel)
        Me.Controls.Add(Me.ExpirationLabel)
        Me.Controls.Add(Me.DurationLabel)
        Me.Controls.Add(Me.ActivationLabel)
        Me.Controls.Add(Me.WelcomeLabel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font(ResourceStrings.LookupString(33626), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ResourceStrings.LookupString(33475)
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ResourceStrings.LookupString(49131)
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrialPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KeyPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CornerPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResetPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BackgroundPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AutoUpdateCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PurchaseLinkLabel As System.Windows.Forms.LinkLabel
End Class
