<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public HelpTips As System.Windows.Forms.ToolTip
    Public WithEvents SinglePageRadio As System.Windows.Forms.RadioButton
    Public WithEvents AllPagesRadio As System.Windows.Forms.RadioButton
    Public WithEvents PageRangeGroup As System.Windows.Forms.GroupBox
    Public WithEvents BrowseButton As System.Windows.Forms.Button
    Public ExportDialog As System.Windows.Forms.SaveFileDialog
    Public WithEvents ConfirmButton As System.Windows.Forms.Button
    Public WithEvents CancelButton As System.Windows.Forms.Button
    Public WithEvents SaveButton As System.Windows.Forms.Button
    Public WithEvents ResetButton As System.Windows.Forms.Button
    Public WithEvents HelpButton As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.HelpTips = New System.Windows.Forms.ToolTip(components)
        Me.PageRangeGroup = New System.Windows.Forms.GroupBox
        Me.SinglePageRadio = New System.Windows.Forms.RadioButton
        Me.AllPagesRadio = New System.Windows.Forms.RadioButton
        Me.BrowseButton = New System.Windows.Forms.Button
        Me.ExportDialog = New System.Windows.Forms.SaveFileDialog
        Me.ConfirmButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me.SaveButton = New System.Windows.Forms.Button
        Me.ResetButton = New System.Windows.Forms.Button
        Me.HelpButton = New System.Windows.Forms.Button
        Me.PageRangeGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'PageRangeGroup
        '
        Me.PageRangeGroup.BackColor = System.Drawing.SystemColors.Control
        Me.PageRangeGroup.Controls.Add(Me.SinglePageRadio)
        Me.PageRangeGroup.Controls.Add(Me.AllPagesRadio)
        Me.PageRangeGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PageRangeGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PageRangeGroup.Location = New System.Drawing.Point(8, 8)
        Me.PageRangeGroup.Name = "GroupBox4"
        Me.PageRangeGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.PageRangeGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PageRangeGroup.Size = New System.Drawing.Size(203, 77)
        Me.PageRangeGroup.TabIndex = 8
        Me.PageRangeGroup.TabStop = False
        Me.PageRangeGroup.Tag = "4"
        Me.PageRangeGroup.Text = "Angular unit"
        '
        'SinglePageRadio
        '
        Me.SinglePageRadio.BackColor = System.Drawing.SystemColors.Control
        Me.SinglePageRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.SinglePageRadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SinglePageRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SinglePageRadio.Location = New System.Drawing.Point(26, 42)
        Me.SinglePageRadio.Name = "RadioRad"
        Me.SinglePageRadio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SinglePageRadio.Size = New System.Drawing.Size(161, 21)
        Me.SinglePageRadio.TabIndex = 2
        Me.SinglePageRadio.TabStop = True
        Me.SinglePageRadio.Tag = "14"
        Me.SinglePageRadio.Text = "Radians"
        Me.SinglePageRadio.UseVisualStyleBackColor = False
        '
        'AllPagesRadio
        '
        Me.AllPagesRadio.BackColor = System.Drawing.SystemColors.Control
        Me.AllPagesRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.AllPagesRadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AllPagesRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AllPagesRadio.Location = New System.Drawing.Point(26, 18)
        Me.AllPagesRadio.Name = "RadioDeg"
        Me.AllPagesRadio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AllPagesRadio.Size = New System.Drawing.Size(153, 21)
        Me.AllPagesRadio.TabIndex = 1
        Me.AllPagesRadio.TabStop = True
        Me.AllPagesRadio.Tag = "13"
        Me.AllPagesRadio.Text = "Degrees"
        Me.AllPagesRadio.UseVisualStyleBackColor = False
        '
        'BrowseButton
        '
        Me.BrowseButton.BackColor = System.Drawing.SystemColors.Control
        Me.BrowseButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.BrowseButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BrowseButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BrowseButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BrowseButton.Location = New System.Drawing.Point(59, 101)
        Me.BrowseButton.Name = "BrowseButton"
        Me.BrowseButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BrowseButton.Size = New System.Drawing.Size(70, 25)
        Me.BrowseButton.TabIndex = 3
        Me.BrowseButton.Tag = ""
        Me.BrowseButton.Text = ""
        Me.BrowseButton.UseVisualStyleBackColor = False
        '
        'ConfirmButton
        '
        Me.ConfirmButton.BackColor = System.Drawing.SystemColors.Control
        Me.ConfirmButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ConfirmButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfirmButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ConfirmButton.Location = New System.Drawing.Point(132, 208)
        Me.ConfirmButton.Name = "btnCheck"
        Me.ConfirmButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ConfirmButton.Size = New System.Drawing.Size(61, 25)
        Me.ConfirmButton.TabIndex = 7
        Me.ConfirmButton.Text = "Exit"
        Me.ConfirmButton.UseVisualStyleBackColor = False
        '
        'CancelButton
        '
        Me.CancelButton.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CancelButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancelButton.Location = New System.Drawing.Point(68, 208)
        Me.CancelButton.Name = "Cancel_Button"
        Me.CancelButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CancelButton.Size = New System.Drawing.Size(61, 25)
        Me.CancelButton.TabIndex = 6
        Me.CancelButton.Text = "Exit"
        Me.CancelButton.UseVisualStyleBackColor = False
        '
        'SaveButton
        '
        Me.SaveButton.BackColor = System.Drawing.SystemColors.Control
        Me.SaveButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveButton.Location = New System.Drawing.Point(4, 208)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveButton.Size = New System.Drawing.Size(61, 25)
        Me.SaveButton.TabIndex = 0
        Me.SaveButton.Text = ""
        Me.SaveButton.UseVisualStyleBackColor = False
        '
        'ResetButton
        '
        Me.ResetButton.BackColor = System.Drawing.SystemColors.Control
        Me.ResetButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ResetButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ResetButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ResetButton.Location = New System.Drawing.Point(135, 101)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ResetButton.Size = New System.Drawing.Size(60, 25)
        Me.ResetButton.TabIndex = 4
        Me.ResetButton.Tag = ""
        Me.ResetButton.Text = "Exit"
        Me.ResetButton.UseVisualStyleBackColor = False
        '
        'HelpButton
        '
        Me.HelpButton.BackColor = System.Drawing.SystemColors.Control
        Me.HelpButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.HelpButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.HelpButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpButton.Location = New System.Drawing.Point(3, 101)
        Me.HelpButton.Name = "HelpButton"
        Me.HelpButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpButton.Size = New System.Drawing.Size(23, 25)
        Me.HelpButton.TabIndex = 5
        Me.HelpButton.Text = ""
        Me.HelpButton.UseVisualStyleBackColor = False
        Me.HelpButton.Visible = False
        '
        'ReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(222, 138)
        Me.Controls.Add(Me.PageRangeGroup)
        Me.Controls.Add(Me.BrowseButton)
        Me.Controls.Add(Me.HelpButton)
        Me.Controls.Add(Me.ConfirmButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.ResetButton)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(3, 21)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Setting"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "3100"
        Me.Text = "Interface setting"
        Me.PageRangeGroup.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub
End Class
