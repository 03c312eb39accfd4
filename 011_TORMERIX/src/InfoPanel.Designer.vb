<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InfoPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer
    Public Tips As System.Windows.Forms.ToolTip

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Tips = New System.Windows.Forms.ToolTip(Me.components)
        Me.ConfirmButton = New System.Windows.Forms.Button()
        Me.InputGroup = New System.Windows.Forms.GroupBox()
        Me.FirstTextBox = New System.Windows.Forms.TextBox()
        Me.SecondTextBox = New System.Windows.Forms.TextBox()
        Me.ThirdTextBox = New System.Windows.Forms.TextBox()
        Me.FirstRowLabel = New System.Windows.Forms.Label()
        Me.SecondRowLabel = New System.Windows.Forms.Label()
        Me.ThirdRowLabel = New System.Windows.Forms.Label()
        Me.FourthRowLabel = New System.Windows.Forms.Label()
        Me.FifthRowLabel = New System.Windows.Forms.Label()
        Me.SixthRowLabel = New System.Windows.Forms.Label()
        Me.SeventhRowLabel = New System.Windows.Forms.Label()
        Me.CopyButton = New System.Windows.Forms.Button()
        Me.ApplyButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.HelpButton = New System.Windows.Forms.Button()
        Me.WebsiteButton = New System.Windows.Forms.Button()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.InputGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'ConfirmButton
        '
        Me.ConfirmButton.BackColor = System.Drawing.SystemColors.Control
        Me.ConfirmButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ConfirmButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ConfirmButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(36955), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfirmButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ConfirmButton.Location = New System.Drawing.Point(216, 116)
        Me.ConfirmButton.Name = ResourceStrings.LookupString(37648)
        Me.ConfirmButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ConfirmButton.Size = New System.Drawing.Size(70, 25)
        Me.ConfirmButton.TabIndex = 4
        Me.ConfirmButton.Tag = ResourceStrings.LookupString(37738)
        Me.ConfirmButton.Text = ResourceStrings.LookupString(37742)
        Me.ConfirmButton.UseVisualStyleBackColor = True
        '
        'InputGroup
        '
        Me.InputGroup.BackColor = System.Drawing.SystemColors.Control
        Me.InputGroup.Controls.Add(Me.FirstTextBox)
        Me.InputGroup.Controls.Add(Me.SecondTextBox)
        Me.InputGroup.Controls.Add(Me.ThirdTextBox)
        Me.InputGroup.Controls.Add(Me.FirstRowLabel)
        Me.InputGroup.Controls.Add(Me.SecondRowLabel)
        Me.InputGroup.Controls.Add(Me.ThirdRowLabel)
        Me.InputGroup.Controls.Add(Me.FourthRowLabel)
        Me.InputGroup.Controls.Add(Me.FifthRowLabel)
        Me.InputGroup.Controls.Add(Me.SixthRowLabel)
        Me.InputGroup.Controls.Add(Me.SeventhRowLabel)
        Me.InputGroup.Font = New System.Drawing.Font(ResourceStrings.LookupString(36955), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InputGroup.Location = New System.Drawing.Point(8, 0)
        Me.InputGroup.Name = ResourceStrings.LookupString(37504)
        Me.InputGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.InputGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InputGroup.Size = New System.Drawing.Size(344, 110)
        Me.InputGroup.TabIndex = 10
        Me.InputGroup.TabStop = False
        '
        'FirstTextBox
        '
        Me.FirstTextBox.AcceptsReturn = True
        Me.FirstTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.FirstTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FirstTextBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(36955), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstTextBox.ForeColor = System.Drawing.Color.Black
        Me.FirstTextBox.Location = New System.Drawing.Point(237, 19)
        Me.FirstTextBox.MaxLength = 0
        Me.FirstTextBox.Name = ResourceStrings.LookupString(37734)
        Me.FirstTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstTextBox.Size = New System.Drawing.Size(50, 22)
        Me.FirstTextBox.TabIndex = 1
        Me.FirstTextBox.Text = ResourceStrings.LookupString(37752)
        Me.FirstTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SecondTextBox
        '
        Me.SecondTextBox.AcceptsReturn = True
        Me.SecondTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.SecondTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SecondTextBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(36955), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondTextBox.ForeColor = System.Drawing.Color.Black
        Me.SecondTextBox.Location = New System.Drawing.Point(237, 44)
        Me.SecondTextBox.MaxLength = 0
        Me.SecondTextBox.Name = ResourceStrings.LookupString(37638)
        Me.SecondTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondTextBox.Size = New System.Drawing.Size(50, 22)
        Me.SecondTextBox.TabIndex = 2
        Me.SecondTextBox.Text = ResourceStrings.LookupString(37674)
        Me.SecondTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ThirdTextBox
        '
        Me.ThirdTextBox.AcceptsReturn = True
        Me.ThirdTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ThirdTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ThirdTextBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(36955), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThirdTextBox.ForeColor = System.Drawing.Color.Black
        Me.ThirdTextBox.Location = New System.Drawing.Point(237, 69)
        Me.ThirdTextBox.MaxLength = 0
        Me.ThirdTextBox.Name = ResourceStrings.LookupString(37676)
        Me.ThirdTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThirdTextBox.Size = New System.Drawing.Size(50, 22)
        Me.ThirdTextBox.TabIndex = 3
        Me.ThirdTextBox.Text = ResourceStrings.LookupString(37771)
        Me.ThirdTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FirstRowLabel
        '
        Me.FirstRowLabel.AutoSize = True
        Me.FirstRowLabel.BackColor = System.Drawing.SystemColors.Control
        Me.FirstRowLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirstRowLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(36955), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstRowLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FirstRowLabel.Location = New System.Drawing.Point(145, 78)
        Me.FirstRowLabel.Name = ResourceStrings.LookupString(37826)
        Me.FirstRowLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstRowLabel.Size = New System.Drawing.Size(86, 13)
        Me.FirstRowLabel.TabIndex = 17
        Me.FirstRowLabel.Text = ResourceStrings.LookupString(37851)
        '
        'SecondRowLabel
        '
        Me.SecondRowLabel.AutoSize = True
        Me.SecondRowLabel.BackColor = System.Drawing.SystemColors.Control
        Me.SecondRowLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondRowLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(36955), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondRowLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondRowLabel.Location = New System.Drawing.Point(8, 20)
        Me.SecondRowLabel.Name = ResourceStrings.LookupString(37789)
        Me.SecondRowLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondRowLabel.Size = New System.Drawing.Size(169, 13)
        Me.SecondRowLabel.TabIndex = 16
        Me.SecondRowLabel.Tag = ResourceStrings.LookupString(37783)
        Me.SecondRowLabel.Text = ResourceStrings.LookupString(37867)
        '
        'ThirdRowLabel
        '
        Me.ThirdRowLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ThirdRowLabel.AutoSize = True
        Me.ThirdRowLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ThirdRowLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ThirdRowLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(37799), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThirdRowLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ThirdRowLabel.Location = New System.Drawing.Point(293, 22)
        Me.ThirdRowLabel.Name = ResourceStrings.LookupString(37834)
        Me.ThirdRowLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThirdRowLabel.Size = New System.Drawing.Size(17, 14)
        Me.ThirdRowLabel.TabIndex = 15
        Me.ThirdRowLabel.Text = ResourceStrings.LookupString(37809)
        '
        'FourthRowLabel
        '
        Me.FourthRowLabel.AutoSize = True
        Me.FourthRowLabel.BackColor = System.Drawing.SystemColors.Control
        Me.FourthRowLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FourthRowLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(36955), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FourthRowLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FourthRowLabel.Location = New System.Drawing.Point(8, 44)
        Me.FourthRowLabel.Name = ResourceStrings.LookupString(36884)
        Me.FourthRowLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FourthRowLabel.Size = New System.Drawing.Size(154, 13)
        Me.FourthRowLabel.TabIndex = 14
        Me.FourthRowLabel.Tag = ResourceStrings.LookupString(36974)
        Me.FourthRowLabel.Text = ResourceStrings.LookupString(36962)
        '
        'FifthRowLabel
        '
        Me.FifthRowLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FifthRowLabel.AutoSize = True
        Me.FifthRowLabel.BackColor = System.Drawing.SystemColors.Control
        Me.FifthRowLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FifthRowLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(37799), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FifthRowLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FifthRowLabel.Location = New System.Drawing.Point(293, 46)
        Me.FifthRowLabel.Name = ResourceStrings.LookupString(37656)
        Me.FifthRowLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FifthRowLabel.Size = New System.Drawing.Size(17, 14)
        Me.FifthRowLabel.TabIndex = 13
        Me.FifthRowLabel.Text = ResourceStrings.LookupString(37809)
        '
        'SixthRowLabel
        '
        Me.SixthRowLabel.AutoSize = True
        Me.SixthRowLabel.BackColor = System.Drawing.SystemColors.Control
        Me.SixthRowLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SixthRowLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(36955), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SixthRowLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SixthRowLabel.Location = New System.Drawing.Point(8, 78)
        Me.SixthRowLabel.Name = ResourceStrings.LookupString(37720)
        Me.SixthRowLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SixthRowLabel.Size = New System.Drawing.Size(119, 13)
        Me.SixthRowLabel.TabIndex = 12
        Me.SixthRowLabel.Tag = ResourceStrings.LookupString(37717)
        Me.SixthRowLabel.Text = ResourceStrings.LookupString(37545)
        '
        'SeventhRowLabel
        '
        Me.SeventhRowLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SeventhRowLabel.AutoSize = True
        Me.SeventhRowLabel.BackColor = System.Drawing.SystemColors.Control
        Me.SeventhRowLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SeventhRowLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(37799), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeventhRowLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SeventhRowLabel.Location = New System.Drawing.Point(293, 70)
        Me.SeventhRowLabel.Name = ResourceStrings.LookupString(37817)
        Me.SeventhRowLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SeventhRowLabel.Size = New System.Drawing.Size(17, 14)
        Me.SeventhRowLabel.TabIndex = 11
        Me.SeventhRowLabel.Text = ResourceStrings.LookupString(37809)
        '
        'CopyButton
        '
        Me.CopyButton.BackColor = System.Drawing.SystemColors.Control
        Me.CopyButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CopyButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(37799), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CopyButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CopyButton.Location = New System.Drawing.Point(32, 224)
        Me.CopyButton.Name = ResourceStrings.LookupString(37774)
        Me.CopyButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CopyButton.Size = New System.Drawing.Size(60, 20)
        Me.CopyButton.TabIndex = 9
        Me.CopyButton.Text = ResourceStrings.LookupString(37764)
        Me.CopyButton.UseVisualStyleBackColor = False
        Me.CopyButton.Visible = False
        '
        'ApplyButton
        '
        Me.ApplyButton.BackColor = System.Drawing.SystemColors.Control
        Me.ApplyButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ApplyButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(37799), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplyButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ApplyButton.Location = New System.Drawing.Point(101, 219)
        Me.ApplyButton.Name = ResourceStrings.LookupString(37698)
        Me.ApplyButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApplyButton.Size = New System.Drawing.Size(67, 24)
        Me.ApplyButton.TabIndex = 7
        Me.ApplyButton.Text = ResourceStrings.LookupString(37723)
        Me.ApplyButton.UseVisualStyleBackColor = False
        Me.ApplyButton.Visible = False
        '
        'CancelButton
        '
        Me.CancelButton.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CancelButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(37799), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancelButton.Location = New System.Drawing.Point(170, 219)
        Me.CancelButton.Name = ResourceStrings.LookupString(37642)
        Me.CancelButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CancelButton.Size = New System.Drawing.Size(67, 24)
        Me.CancelButton.TabIndex = 8
        Me.CancelButton.Text = ResourceStrings.LookupString(36931)
        Me.CancelButton.UseVisualStyleBackColor = False
        Me.CancelButton.Visible = False
        '
        'HelpButton
        '
        Me.HelpButton.BackColor = System.Drawing.SystemColors.Control
        Me.HelpButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.HelpButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.HelpButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(36955), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpButton.Location = New System.Drawing.Point(41, 152)
        Me.HelpButton.Name = ResourceStrings.LookupString(36946)
        Me.HelpButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpButton.Size = New System.Drawing.Size(50, 25)
        Me.HelpButton.TabIndex = 5
        Me.HelpButton.Text = ResourceStrings.LookupString(37813)
        Me.HelpButton.UseVisualStyleBackColor = True
        Me.HelpButton.Visible = False
        '
        'WebsiteButton
        '
        Me.WebsiteButton.BackColor = System.Drawing.SystemColors.Control
        Me.WebsiteButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.WebsiteButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.WebsiteButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(36955), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WebsiteButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.WebsiteButton.Location = New System.Drawing.Point(120, 116)
        Me.WebsiteButton.Name = ResourceStrings.LookupString(37747)
        Me.WebsiteButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.WebsiteButton.Size = New System.Drawing.Size(90, 25)
        Me.WebsiteButton.TabIndex = 3
        Me.WebsiteButton.Text = ResourceStrings.LookupString(37749)
        Me.WebsiteButton.UseVisualStyleBackColor = False
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ExitButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(36955), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitButton.Location = New System.Drawing.Point(292, 116)
        Me.ExitButton.Name = ResourceStrings.LookupString(37555)
        Me.ExitButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitButton.Size = New System.Drawing.Size(60, 25)
        Me.ExitButton.TabIndex = 6
        Me.ExitButton.Tag = ResourceStrings.LookupString(37515)
        Me.ExitButton.Text = ResourceStrings.LookupString(37519)
        Me.ExitButton.UseVisualStyleBackColor = True
        '
        'InfoPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.ConfirmButton)
        Me.Controls.Add(Me.InputGroup)
        Me.Controls.Add(Me.CopyButton)
        Me.Controls.Add(Me.ApplyButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.HelpButton)
        Me.Controls.Add(Me.WebsiteButton)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font(ResourceStrings.LookupString(37806), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 29)
        Me.Name = ResourceStrings.LookupString(37534)
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Size = New System.Drawing.Size(368, 180)
        Me.Tag = ResourceStrings.LookupString(37612)
        Me.InputGroup.ResumeLayout(False)
        Me.InputGroup.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Public WithEvents ConfirmButton As System.Windows.Forms.Button
    Public WithEvents FirstTextBox As System.Windows.Forms.TextBox
    Public WithEvents SecondTextBox As System.Windows.Forms.TextBox
    Public WithEvents ThirdTextBox As System.Windows.Forms.TextBox
    Public WithEvents FirstRowLabel As System.Windows.Forms.Label
    Public WithEvents SecondRowLabel As System.Windows.Forms.Label
    Public WithEvents ThirdRowLabel As System.Windows.Forms.Label
    Public WithEvents FourthRowLabel As System.Windows.Forms.Label
    Public WithEvents FifthRowLabel As System.Windows.Forms.Label
    Public WithEvents SixthRowLabel As System.Windows.Forms.Label
    Public WithEvents SeventhRowLabel As System.Windows.Forms.Label
    Public WithEvents InputGroup As System.Windows.Forms.GroupBox
    Public WithEvents CopyButton As System.Windows.Forms.Button
    Public WithEvents ApplyButton As System.Windows.Forms.Button
    Public WithEvents CancelButton As System.Windows.Forms.Button
    Public WithEvents HelpButton As System.Windows.Forms.Button
    Public WithEvents WebsiteButton As System.Windows.Forms.Button
    Public WithEvents ExitButton As System.Windows.Forms.Button
End Class
