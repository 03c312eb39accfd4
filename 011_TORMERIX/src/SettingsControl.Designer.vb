<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public HelpTooltip As System.Windows.Forms.ToolTip
    Public WithEvents PreviewImage As System.Windows.Forms.PictureBox
    Public WithEvents ApplyButton As System.Windows.Forms.Button
    Public WithEvents PreviewImageAlt As System.Windows.Forms.PictureBox
    Public WithEvents ResetButton As System.Windows.Forms.Button
    Public WithEvents UndoButton As System.Windows.Forms.Button
    Public WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ColumnGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Private WithEvents ProfileGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents MainTabs As System.Windows.Forms.TabControl
    Friend WithEvents PrimaryTabPage As System.Windows.Forms.TabPage
    Friend WithEvents SecondaryTabPage As System.Windows.Forms.TabPage
    Public WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents UnitLabel As System.Windows.Forms.Label
    Public WithEvents FirstValueBox As System.Windows.Forms.TextBox
    Friend WithEvents FirstSeparatorLabel As System.Windows.Forms.Label
    Friend WithEvents SecondSeparatorLabel As System.Windows.Forms.Label
    Friend WithEvents ToLabel As System.Windows.Forms.Label
    Friend WithEvents FromLabel As System.Windows.Forms.Label
    Public WithEvents SecondValueBox As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingsControl))
        Me.HelpTooltip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ApplyButton = New System.Windows.Forms.Button()
        Me.ResetButton = New System.Windows.Forms.Button()
        Me.UndoButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.ProfileGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColumnGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.MainTabs = New System.Windows.Forms.TabControl()
        Me.PrimaryTabPage = New System.Windows.Forms.TabPage()
        Me.SecondaryTabPage = New System.Windows.Forms.TabPage()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.UnitLabel = New System.Windows.Forms.Label()
        Me.FirstValueBox = New System.Windows.Forms.TextBox()
        Me.FirstSeparatorLabel = New System.Windows.Forms.Label()
        Me.SecondSeparatorLabel = New System.Windows.Forms.Label()
        Me.ToLabel = New System.Windows.Forms.Label()
        Me.FromLabel = New System.Windows.Forms.Label()
        Me.SecondValueBox = New System.Windows.Forms.TextBox()
        Me.PreviewImage = New System.Windows.Forms.PictureBox()
        Me.PreviewImageAlt = New System.Windows.Forms.PictureBox()
        CType(Me.ProfileGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridContextMenu.SuspendLayout()
        CType(Me.ColumnGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainTabs.SuspendLayout()
        Me.PrimaryTabPage.SuspendLayout()
        Me.SecondaryTabPage.SuspendLayout()
        CType(Me.PreviewImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PreviewImageAlt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ApplyButton
        '
        Me.ApplyButton.BackColor = System.Drawing.SystemColors.Control
        Me.ApplyButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ApplyButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplyButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ApplyButton.Location = New System.Drawing.Point(148, 448)
        Me.ApplyButton.Name = "ApplyButton"
        Me.ApplyButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApplyButton.Size = New System.Drawing.Size(67, 24)
        Me.ApplyButton.TabIndex = 6
        Me.ApplyButton.Text = "Counter"
        Me.ApplyButton.UseVisualStyleBackColor = False
        Me.ApplyButton.Visible = False
        '
        'ResetButton
        '
        Me.ResetButton.BackColor = System.Drawing.SystemColors.Control
        Me.ResetButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ResetButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ResetButton.Location = New System.Drawing.Point(4, 448)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ResetButton.Size = New System.Drawing.Size(67, 24)
        Me.ResetButton.TabIndex = 4
        Me.ResetButton.Text = "Aggiungi"
        Me.ResetButton.UseVisualStyleBackColor = False
        Me.ResetButton.Visible = False
        '
        'UndoButton
        '
        Me.UndoButton.BackColor = System.Drawing.SystemColors.Control
        Me.UndoButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.UndoButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UndoButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UndoButton.Location = New System.Drawing.Point(76, 448)
        Me.UndoButton.Name = "UndoButton"
        Me.UndoButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UndoButton.Size = New System.Drawing.Size(67, 24)
        Me.UndoButton.TabIndex = 3
        Me.UndoButton.Text = "Aggiungi"
        Me.UndoButton.UseVisualStyleBackColor = False
        Me.UndoButton.Visible = False
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.SystemColors.Control
        Me.CloseButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CloseButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CloseButton.Location = New System.Drawing.Point(215, 541)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CloseButton.Size = New System.Drawing.Size(70, 25)
        Me.CloseButton.TabIndex = 3
        Me.CloseButton.Tag = "btnAdd7"
        Me.CloseButton.Text = "Aggiungi"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'ProfileGrid
        '
        Me.ProfileGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.ProfileGrid.ColumnInfo = "0,0,0,0,0,105,Columns:"
        Me.ProfileGrid.ContextMenuStrip = Me.GridContextMenu
        Me.ProfileGrid.ExtendLastCol = True
        Me.ProfileGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ProfileGrid.Location = New System.Drawing.Point(4, 3)
        Me.ProfileGrid.Name = "ProfileGrid"
        Me.ProfileGrid.Rows.DefaultSize = 19
        Me.ProfileGrid.Size = New System.Drawing.Size(340, 231)
        Me.ProfileGrid.StyleInfo = resources.GetString("gridAtoP.StyleInfo")
        Me.ProfileGrid.TabIndex = 1
        '
        'GridContextMenu
        '
        Me.GridContextMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMenuItem, Me.PasteMenuItem})
        Me.GridContextMenu.Name = "GridContextMenu"
        Me.GridContextMenu.Size = New System.Drawing.Size(143, 48)
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = "CopyMenuItem"
        Me.CopyMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.CopyMenuItem.Text = "Copy"
        '
        'PasteMenuItem
        '
        Me.PasteMenuItem.Name = "PasteMenuItem"
        Me.PasteMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.PasteMenuItem.Text = "Copy Line"
        '
        'ColumnGrid
        '
        Me.ColumnGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ColumnGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.ColumnGrid.ColumnInfo = "0,0,0,0,0,105,Columns:"
        Me.ColumnGrid.ContextMenuStrip = Me.GridContextMenu
        Me.ColumnGrid.ExtendLastCol = True
        Me.ColumnGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ColumnGrid.Location = New System.Drawing.Point(4, 3)
        Me.ColumnGrid.Name = "ColumnGrid"
        Me.ColumnGrid.Rows.DefaultSize = 19
        Me.ColumnGrid.Size = New System.Drawing.Size(340, 231)
        Me.ColumnGrid.StyleInfo = resources.GetString("gridPIDintersezione.StyleInfo")
        Me.ColumnGrid.TabIndex = 2
        '
        'MainTabs
        '
        Me.MainTabs.Controls.Add(Me.PrimaryTabPage)
        Me.MainTabs.Controls.Add(Me.SecondaryTabPage)
        Me.MainTabs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainTabs.Location = New System.Drawing.Point(3, 213)
        Me.MainTabs.Name = "MainTabs"
        Me.MainTabs.SelectedIndex = 0
        Me.MainTabs.Size = New System.Drawing.Size(358, 267)
        Me.MainTabs.TabIndex = 13
        '
        'PrimaryTabPage
        '
        Me.PrimaryTabPage.Controls.Add(Me.ProfileGrid)
        Me.PrimaryTabPage.Location = New System.Drawing.Point(4, 22)
        Me.PrimaryTabPage.Name = "PrimaryTabPage"
        Me.PrimaryTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.PrimaryTabPage.Size = New System.Drawing.Size(350, 241)
        Me.PrimaryTabPage.TabIndex = 0
        Me.PrimaryTabPage.Tag = "CaratteristichePdf"
        Me.PrimaryTabPage.Text = "Profilo_Grafico_"
        Me.PrimaryTabPage.UseVisualStyleBackColor = True
        '
        'SecondaryTabPage
        '
        Me.SecondaryTabPage.Controls.Add(Me.ColumnGrid)
        Me.SecondaryTabPage.Location = New System.Drawing.Point(4, 22)
        Me.SecondaryTabPage.Name = "SecondaryTabPage"
        Me.SecondaryTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.SecondaryTabPage.Size = New System.Drawing.Size(350, 241)
        Me.SecondaryTabPage.TabIndex = 1
        Me.SecondaryTabPage.Tag = "ScannerAvanzato"
        Me.SecondaryTabPage.Text = "Scanner_Avanzato"
        Me.SecondaryTabPage.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.BackColor = System.Drawing.SystemColors.Control
        Me.OkButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.OkButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OkButton.Location = New System.Drawing.Point(291, 541)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OkButton.Size = New System.Drawing.Size(60, 25)
        Me.OkButton.TabIndex = 4
        Me.OkButton.Tag = "Crea_Profilo"
        Me.OkButton.Text = "..."
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'UnitLabel
        '
        Me.UnitLabel.AutoSize = True
        Me.UnitLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.UnitLabel.Location = New System.Drawing.Point(25, 508)
        Me.UnitLabel.Name = "UnitLabel"
        Me.UnitLabel.Size = New System.Drawing.Size(33, 13)
        Me.UnitLabel.TabIndex = 14
        Me.UnitLabel.Tag = "Quota"
        Me.UnitLabel.Text = "Quota"
        '
        'FirstValueBox
        '
        Me.FirstValueBox.AcceptsReturn = True
        Me.FirstValueBox.BackColor = System.Drawing.SystemColors.Window
        Me.FirstValueBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FirstValueBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.FirstValueBox.ForeColor = System.Drawing.Color.Black
        Me.FirstValueBox.Location = New System.Drawing.Point(129, 499)
        Me.FirstValueBox.MaxLength = 0
        Me.FirstValueBox.Name = "FirstValueBox"
        Me.FirstValueBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstValueBox.Size = New System.Drawing.Size(50, 22)
        Me.FirstValueBox.TabIndex = 41
        Me.FirstValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FirstSeparatorLabel
        '
        Me.FirstSeparatorLabel.AutoSize = True
        Me.FirstSeparatorLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.FirstSeparatorLabel.Location = New System.Drawing.Point(93, 508)
        Me.FirstSeparatorLabel.Name = "FirstSeparatorLabel"
        Me.FirstSeparatorLabel.Size = New System.Drawing.Size(30, 13)
        Me.FirstSeparatorLabel.TabIndex = 42
        Me.FirstSeparatorLabel.Text = "Rif#: "
        '
        'SecondSeparatorLabel
        '
        Me.SecondSeparatorLabel.AutoSize = True
        Me.SecondSeparatorLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SecondSeparatorLabel.Location = New System.Drawing.Point(185, 508)
        Me.SecondSeparatorLabel.Name = "SecondSeparatorLabel"
        Me.SecondSeparatorLabel.Size = New System.Drawing.Size(21, 13)
        Me.SecondSeparatorLabel.TabIndex = 43
        Me.SecondSeparatorLabel.Text = "..."
        '
        'ToLabel
        '
        Me.ToLabel.AutoSize = True
        Me.ToLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToLabel.Location = New System.Drawing.Point(308, 508)
        Me.ToLabel.Name = "ToLabel"
        Me.ToLabel.Size = New System.Drawing.Size(26, 13)
        Me.ToLabel.TabIndex = 46
        Me.ToLabel.Text = "Nome"
        '
        'FromLabel
        '
        Me.FromLabel.AutoSize = True
        Me.FromLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.FromLabel.Location = New System.Drawing.Point(216, 508)
        Me.FromLabel.Name = "FromLabel"
        Me.FromLabel.Size = New System.Drawing.Size(30, 13)
        Me.FromLabel.TabIndex = 45
        Me.FromLabel.Text = "Rif#: "
        '
        'SecondValueBox
        '
        Me.SecondValueBox.AcceptsReturn = True
        Me.SecondValueBox.BackColor = System.Drawing.SystemColors.Window
        Me.SecondValueBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SecondValueBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SecondValueBox.ForeColor = System.Drawing.Color.Black
        Me.SecondValueBox.Location = New System.Drawing.Point(252, 499)
        Me.SecondValueBox.MaxLength = 0
        Me.SecondValueBox.Name = "SecondValueBox"
        Me.SecondValueBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondValueBox.Size = New System.Drawing.Size(50, 22)
        Me.SecondValueBox.TabIndex = 44
        Me.SecondValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PreviewImage
        '
        Me.PreviewImage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PreviewImage.BackColor = System.Drawing.SystemColors.Window
        Me.PreviewImage.Cursor = System.Windows.Forms.Cursors.Default
        Me.PreviewImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PreviewImage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PreviewImage.Image = CType(resources.GetObject("btnEnableY.Image"), System.Drawing.Image)
        Me.PreviewImage.Location = New System.Drawing.Point(4, 3)
        Me.PreviewImage.Name = "PreviewImage"
        Me.PreviewImage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PreviewImage.Size = New System.Drawing.Size(361, 204)
        Me.PreviewImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PreviewImage.TabIndex = 7
        Me.PreviewImage.TabStop = False
        '
        'PreviewImageAlt
        '
        Me.PreviewImageAlt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PreviewImageAlt.BackColor = System.Drawing.SystemColors.Window
        Me.PreviewImageAlt.Cursor = System.Windows.Forms.Cursors.Default
        Me.PreviewImageAlt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PreviewImageAlt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PreviewImageAlt.Image = CType(resources.GetObject("btnEnableN.Image"), System.Drawing.Image)
        Me.PreviewImageAlt.Location = New System.Drawing.Point(3, 3)
        Me.PreviewImageAlt.Name = "PreviewImageAlt"
        Me.PreviewImageAlt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PreviewImageAlt.Size = New System.Drawing.Size(361, 204)
        Me.PreviewImageAlt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PreviewImageAlt.TabIndex = 5
        Me.PreviewImageAlt.TabStop = False
        '
        'SettingsControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMargin = New System.Drawing.Size(0, 50)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.ToLabel)
        Me.Controls.Add(Me.FromLabel)
        Me.Controls.Add(Me.SecondValueBox)
        Me.Controls.Add(Me.SecondSeparatorLabel)
        Me.Controls.Add(Me.FirstSeparatorLabel)
        Me.Controls.Add(Me.FirstValueBox)
        Me.Controls.Add(Me.UnitLabel)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.MainTabs)
        Me.Controls.Add(Me.PreviewImage)
        Me.Controls.Add(Me.ApplyButton)
        Me.Controls.Add(Me.PreviewImageAlt)
        Me.Controls.Add(Me.ResetButton)
        Me.Controls.Add(Me.UndoButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(10, 16)
        Me.Name = "SettingsControl"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Size = New System.Drawing.Size(368, 649)
        Me.Tag = "ls"
        CType(Me.ProfileGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridContextMenu.ResumeLayout(False)
        CType(Me.ColumnGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainTabs.ResumeLayout(False)
        Me.PrimaryTabPage.ResumeLayout(False)
        Me.SecondaryTabPage.ResumeLayout(False)
        CType(Me.PreviewImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PreviewImageAlt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
