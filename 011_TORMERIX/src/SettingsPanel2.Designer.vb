<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsPanel2
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer
    Public Tips As System.Windows.Forms.ToolTip
    Public WithEvents UseDefaultsCheck As System.Windows.Forms.CheckBox
    Public WithEvents SaveButton As System.Windows.Forms.Button
    Public WithEvents NotesTextBox As System.Windows.Forms.TextBox
    Public WithEvents NotesGroup As System.Windows.Forms.GroupBox
    Public WithEvents HostTextBox As System.Windows.Forms.TextBox
    Public WithEvents HostGroup As System.Windows.Forms.GroupBox
    Public WithEvents PortTextBox As System.Windows.Forms.TextBox
    Public WithEvents PortGroup As System.Windows.Forms.GroupBox
    Public WithEvents UserTextBox As System.Windows.Forms.TextBox
    Public WithEvents UserGroup As System.Windows.Forms.GroupBox
    Public WithEvents ContentPanel As System.Windows.Forms.Panel
    Public WithEvents CancelButton As System.Windows.Forms.Button
    Public WithEvents OptionsGroup As System.Windows.Forms.GroupBox
    Public WithEvents SuffixTextBox As System.Windows.Forms.TextBox
    Public WithEvents FirstTextBox As System.Windows.Forms.TextBox
    Public WithEvents SecondTextBox As System.Windows.Forms.TextBox
    Public WithEvents FirstLabel As System.Windows.Forms.Label
    Public WithEvents OptionsLabel As System.Windows.Forms.Label
    Public WithEvents BrowseButton As System.Windows.Forms.Button

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Tips = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContentPanel = New System.Windows.Forms.Panel()
        Me.OptionsGroup = New System.Windows.Forms.GroupBox()
        Me.BrowseButton = New System.Windows.Forms.Button()
        Me.SuffixTextBox = New System.Windows.Forms.TextBox()
        Me.FirstTextBox = New System.Windows.Forms.TextBox()
        Me.SecondTextBox = New System.Windows.Forms.TextBox()
        Me.FirstLabel = New System.Windows.Forms.Label()
        Me.OptionsLabel = New System.Windows.Forms.Label()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.UseDefaultsCheck = New System.Windows.Forms.CheckBox()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.NotesGroup = New System.Windows.Forms.GroupBox()
        Me.NotesTextBox = New System.Windows.Forms.TextBox()
        Me.HostGroup = New System.Windows.Forms.GroupBox()
        Me.HostTextBox = New System.Windows.Forms.TextBox()
        Me.PortGroup = New System.Windows.Forms.GroupBox()
        Me.PortTextBox = New System.Windows.Forms.TextBox()
        Me.UserGroup = New System.Windows.Forms.GroupBox()
        Me.UserTextBox = New System.Windows.Forms.TextBox()
        Me.ContentPanel.SuspendLayout()
        Me.OptionsGroup.SuspendLayout()
        Me.NotesGroup.SuspendLayout()
        Me.HostGroup.SuspendLayout()
        Me.PortGroup.SuspendLayout()
        Me.UserGroup.SuspendLayout()
        Me.SuspendLayout()
        Me.ContentPanel.BackColor = System.Drawing.SystemColors.Control
        Me.ContentPanel.Controls.Add(Me.OptionsGroup)
        Me.ContentPanel.Controls.Add(Me.CancelButton)
        Me.ContentPanel.Controls.Add(Me.UseDefaultsCheck)
        Me.ContentPanel.Controls.Add(Me.SaveButton)
        Me.ContentPanel.Controls.Add(Me.NotesGroup)
        Me.ContentPanel.Controls.Add(Me.HostGroup)
        Me.ContentPanel.Controls.Add(Me.PortGroup)
        Me.ContentPanel.Controls.Add(Me.UserGroup)
        Me.ContentPanel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ContentPanel.Font = New System.Drawing.Font(ResourceStrings.LookupString(58993), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContentPanel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ContentPanel.Location = New System.Drawing.Point(5, 3)
        Me.ContentPanel.Name = ResourceStrings.LookupString(57659)
        Me.ContentPanel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ContentPanel.Size = New System.Drawing.Size(395, 652)
        Me.ContentPanel.TabIndex = 0
        Me.ContentPanel.TabStop = True
        Me.OptionsGroup.BackColor = System.Drawing.SystemColors.Control
        Me.OptionsGroup.Controls.Add(Me.BrowseButton)
        Me.OptionsGroup.Controls.Add(Me.SuffixTextBox)
        Me.OptionsGroup.Controls.Add(Me.FirstTextBox)
        Me.OptionsGroup.Controls.Add(Me.SecondTextBox)
        Me.OptionsGroup.Controls.Add(Me.FirstLabel)
        Me.OptionsGroup.Controls.Add(Me.OptionsLabel)
        Me.OptionsGroup.Font = New System.Drawing.Font(ResourceStrings.LookupString(58919), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionsGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionsGroup.Location = New System.Drawing.Point(8, 173)
        Me.OptionsGroup.Name = ResourceStrings.LookupString(57757)
        Me.OptionsGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.OptionsGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionsGroup.Size = New System.Drawing.Size(380, 95)
        Me.OptionsGroup.TabIndex = 12
        Me.OptionsGroup.TabStop = False
        Me.OptionsGroup.Tag = ResourceStrings.LookupString(57732)
        Me.OptionsGroup.Text = ResourceStrings.LookupString(57835)
        Me.BrowseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BrowseButton.BackColor = System.Drawing.SystemColors.Control
        Me.BrowseButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.BrowseButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(58919), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BrowseButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BrowseButton.Location = New System.Drawing.Point(335, 58)
        Me.BrowseButton.Name = ResourceStrings.LookupString(57611)
        Me.BrowseButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BrowseButton.Size = New System.Drawing.Size(37, 22)
        Me.BrowseButton.TabIndex = 31
        Me.BrowseButton.Tag = ""
        Me.BrowseButton.Text = ResourceStrings.LookupString(57625)
        Me.BrowseButton.UseVisualStyleBackColor = True
        Me.SuffixTextBox.AcceptsReturn = True
        Me.SuffixTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.SuffixTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SuffixTextBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(58993), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SuffixTextBox.ForeColor = System.Drawing.Color.Black
        Me.SuffixTextBox.Location = New System.Drawing.Point(266, 58)
        Me.SuffixTextBox.MaxLength = 0
        Me.SuffixTextBox.Name = ResourceStrings.LookupString(58952)
        Me.SuffixTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SuffixTextBox.Size = New System.Drawing.Size(61, 22)
        Me.SuffixTextBox.TabIndex = 5
        Me.SuffixTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FirstTextBox.AcceptsReturn = True
        Me.FirstTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.FirstTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FirstTextBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(58993), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstTextBox.ForeColor = System.Drawing.Color.Black
        Me.FirstTextBox.Location = New System.Drawing.Point(127, 26)
        Me.FirstTextBox.MaxLength = 0
        Me.FirstTextBox.Name = ResourceStrings.LookupString(57581)
        Me.FirstTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstTextBox.Size = New System.Drawing.Size(243, 22)
        Me.FirstTextBox.TabIndex = 3
        Me.FirstTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.SecondTextBox.AcceptsReturn = True
        Me.SecondTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.SecondTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SecondTextBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(58993), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondTextBox.ForeColor = System.Drawing.Color.Black
        Me.SecondTextBox.Location = New System.Drawing.Point(199, 58)
        Me.SecondTextBox.MaxLength = 0
        Me.SecondTextBox.Name = ResourceStrings.LookupString(57828)
        Me.SecondTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondTextBox.Size = New System.Drawing.Size(61, 22)
        Me.SecondTextBox.TabIndex = 4
        Me.SecondTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FirstLabel.AutoSize = True
        Me.FirstLabel.BackColor = System.Drawing.SystemColors.Control
        Me.FirstLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirstLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(58993), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FirstLabel.Location = New System.Drawing.Point(10, 35)
        Me.FirstLabel.Name = ResourceStrings.LookupString(57520)
        Me.FirstLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstLabel.Size = New System.Drawing.Size(23, 13)
        Me.FirstLabel.TabIndex = 30
        Me.FirstLabel.Tag = ResourceStrings.LookupString(57480)
        Me.FirstLabel.Text = ResourceStrings.LookupString(57473)
        Me.OptionsLabel.AutoSize = True
        Me.OptionsLabel.BackColor = System.Drawing.SystemColors.Control
        Me.OptionsLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionsLabel.Font = New System.Drawing.Font(ResourceStrings.LookupString(58993), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionsLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionsLabel.Location = New System.Drawing.Point(10, 67)
        Me.OptionsLabel.Name = ResourceStrings.LookupString(57718)
        Me.OptionsLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionsLabel.Size = New System.Drawing.Size(167, 13)
        Me.OptionsLabel.TabIndex = 29
        Me.OptionsLabel.Tag = ResourceStrings.LookupString(57678)
        Me.OptionsLabel.Text = ResourceStrings.LookupString(57671)
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CancelButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(58919), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancelButton.Location = New System.Drawing.Point(79, 433)
        Me.CancelButton.Name = ResourceStrings.LookupString(57800)
        Me.CancelButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CancelButton.Size = New System.Drawing.Size(70, 25)
        Me.CancelButton.TabIndex = 3
        Me.CancelButton.Tag = ResourceStrings.LookupString(57792)
        Me.CancelButton.Text = ResourceStrings.LookupString(57796)
        Me.CancelButton.UseVisualStyleBackColor = True
        Me.CancelButton.Visible = False
        Me.UseDefaultsCheck.BackColor = System.Drawing.SystemColors.Control
        Me.UseDefaultsCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.UseDefaultsCheck.Font = New System.Drawing.Font(ResourceStrings.LookupString(58919), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UseDefaultsCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UseDefaultsCheck.Location = New System.Drawing.Point(41, 563)
        Me.UseDefaultsCheck.Name = ResourceStrings.LookupString(58881)
        Me.UseDefaultsCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UseDefaultsCheck.Size = New System.Drawing.Size(197, 19)
        Me.UseDefaultsCheck.TabIndex = 5
        Me.UseDefaultsCheck.Tag = ResourceStrings.LookupString(58897)
        Me.UseDefaultsCheck.Text = ResourceStrings.LookupString(58986)
        Me.UseDefaultsCheck.UseVisualStyleBackColor = False
        Me.UseDefaultsCheck.Visible = False
        Me.SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SaveButton.BackColor = System.Drawing.SystemColors.Control
        Me.SaveButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(58919), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveButton.Location = New System.Drawing.Point(308, 433)
        Me.SaveButton.Name = ResourceStrings.LookupString(58936)
        Me.SaveButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveButton.Size = New System.Drawing.Size(70, 25)
        Me.SaveButton.TabIndex = 2
        Me.SaveButton.Tag = ResourceStrings.LookupString(58933)
        Me.SaveButton.Text = ResourceStrings.LookupString(58889)
        Me.SaveButton.UseVisualStyleBackColor = True
        Me.NotesGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NotesGroup.BackColor = System.Drawing.SystemColors.Control
        Me.NotesGroup.Controls.Add(Me.NotesTextBox)
        Me.NotesGroup.Font = New System.Drawing.Font(ResourceStrings.LookupString(58919), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotesGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NotesGroup.Location = New System.Drawing.Point(8, 361)
        Me.NotesGroup.Name = ResourceStrings.LookupString(57720)
        Me.NotesGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.NotesGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NotesGroup.Size = New System.Drawing.Size(380, 66)
        Me.NotesGroup.TabIndex = 11
        Me.NotesGroup.TabStop = False
        Me.NotesGroup.Tag = ResourceStrings.LookupString(57537)
        Me.NotesGroup.Text = ResourceStrings.LookupString(57541)
        Me.NotesTextBox.AcceptsReturn = True
        Me.NotesTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NotesTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.NotesTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NotesTextBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(58919), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotesTextBox.ForeColor = System.Drawing.Color.Black
        Me.NotesTextBox.Location = New System.Drawing.Point(9, 19)
        Me.NotesTextBox.MaxLength = 0
        Me.NotesTextBox.Multiline = True
        Me.NotesTextBox.Name = ResourceStrings.LookupString(57553)
        Me.NotesTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NotesTextBox.Size = New System.Drawing.Size(363, 35)
        Me.NotesTextBox.TabIndex = 0
        Me.HostGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HostGroup.BackColor = System.Drawing.SystemColors.Control
        Me.HostGroup.Controls.Add(Me.HostTextBox)
        Me.HostGroup.Font = New System.Drawing.Font(ResourceStrings.LookupString(58919), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HostGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HostGroup.Location = New System.Drawing.Point(8, 274)
        Me.HostGroup.Name = ResourceStrings.LookupString(57629)
        Me.HostGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.HostGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HostGroup.Size = New System.Drawing.Size(380, 81)
        Me.HostGroup.TabIndex = 10
        Me.HostGroup.TabStop = False
        Me.HostGroup.Tag = ResourceStrings.LookupString(57585)
        Me.HostGroup.Text = ResourceStrings.LookupString(57589)
        Me.HostTextBox.AcceptsReturn = True
        Me.HostTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HostTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.HostTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.HostTextBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(58919), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HostTextBox.ForeColor = System.Drawing.Color.Black
        Me.HostTextBox.Location = New System.Drawing.Point(9, 19)
        Me.HostTextBox.MaxLength = 0
        Me.HostTextBox.Multiline = True
        Me.HostTextBox.Name = ResourceStrings.LookupString(57821)
        Me.HostTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HostTextBox.Size = New System.Drawing.Size(363, 52)
        Me.HostTextBox.TabIndex = 0
        Me.PortGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PortGroup.BackColor = System.Drawing.SystemColors.Control
        Me.PortGroup.Controls.Add(Me.PortTextBox)
        Me.PortGroup.Font = New System.Drawing.Font(ResourceStrings.LookupString(58919), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PortGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PortGroup.Location = New System.Drawing.Point(8, 88)
        Me.PortGroup.Name = ResourceStrings.LookupString(57645)
        Me.PortGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.PortGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PortGroup.Size = New System.Drawing.Size(380, 79)
        Me.PortGroup.TabIndex = 9
        Me.PortGroup.TabStop = False
        Me.PortGroup.Tag = ResourceStrings.LookupString(58963)
        Me.PortGroup.Text = ResourceStrings.LookupString(58967)
        Me.PortTextBox.AcceptsReturn = True
        Me.PortTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PortTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.PortTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PortTextBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(58919), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PortTextBox.ForeColor = System.Drawing.Color.Black
        Me.PortTextBox.Location = New System.Drawing.Point(9, 19)
        Me.PortTextBox.MaxLength = 0
        Me.PortTextBox.Multiline = True
        Me.PortTextBox.Name = ResourceStrings.LookupString(57477)
        Me.PortTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PortTextBox.Size = New System.Drawing.Size(363, 50)
        Me.PortTextBox.TabIndex = 0
        Me.UserGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UserGroup.BackColor = System.Drawing.SystemColors.Control
        Me.UserGroup.Controls.Add(Me.UserTextBox)
        Me.UserGroup.Font = New System.Drawing.Font(ResourceStrings.LookupString(58919), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UserGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UserGroup.Location = New System.Drawing.Point(8, 8)
        Me.UserGroup.Name = ResourceStrings.LookupString(57786)
        Me.UserGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.UserGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UserGroup.Size = New System.Drawing.Size(380, 65)
        Me.UserGroup.TabIndex = 8
        Me.UserGroup.TabStop = False
        Me.UserGroup.Tag = ResourceStrings.LookupString(57776)
        Me.UserGroup.Text = ResourceStrings.LookupString(57780)
        Me.UserTextBox.AcceptsReturn = True
        Me.UserTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UserTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.UserTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.UserTextBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(58919), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UserTextBox.ForeColor = System.Drawing.Color.Black
        Me.UserTextBox.Location = New System.Drawing.Point(9, 16)
        Me.UserTextBox.MaxLength = 0
        Me.UserTextBox.Multiline = True
        Me.UserTextBox.Name = ResourceStrings.LookupString(57707)
        Me.UserTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UserTextBox.Size = New System.Drawing.Size(363, 40)
        Me.UserTextBox.TabIndex = 0
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.ContentPanel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font(ResourceStrings.LookupString(58919), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = ResourceStrings.LookupString(57504)
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Size = New System.Drawing.Size(400, 751)
        Me.ContentPanel.ResumeLayout(False)
        Me.OptionsGroup.ResumeLayout(False)
        Me.OptionsGroup.PerformLayout()
        Me.NotesGroup.ResumeLayout(False)
        Me.NotesGroup.PerformLayout()
        Me.HostGroup.ResumeLayout(False)
        Me.HostGroup.PerformLayout()
        Me.PortGroup.ResumeLayout(False)
        Me.PortGroup.PerformLayout()
        Me.UserGroup.ResumeLayout(False)
        Me.UserGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
