Partial Class MainForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeControls()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me._helpToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.ProfileComboBox = New System.Windows.Forms.ComboBox()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.ThirdMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FirstMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SecondMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileOpenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileSaveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.OptionsGroup = New System.Windows.Forms.GroupBox()
        Me.SummaryGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.ConnectionGroup = New System.Windows.Forms.GroupBox()
        Me.DetailGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.LoggingGroup = New System.Windows.Forms.GroupBox()
        Me.ResultGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.BrowseButton = New System.Windows.Forms.Button()
        Me.ApplyButton = New System.Windows.Forms.Button()
        Me.ResetButton = New System.Windows.Forms.Button()
        Me.TestButton = New System.Windows.Forms.Button()
        Me.RefreshButton = New System.Windows.Forms.Button()
        Me.FirstGroup = New System.Windows.Forms.GroupBox()
        Me.AdvancedGroup = New System.Windows.Forms.GroupBox()
        Me.HostTextBox = New System.Windows.Forms.TextBox()
        Me.PortTextBox = New System.Windows.Forms.TextBox()
        Me.HostLabel = New System.Windows.Forms.Label()
        Me.PortLabel = New System.Windows.Forms.Label()
        Me.ProfileLabel = New System.Windows.Forms.Label()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.UserNameTextBox = New System.Windows.Forms.TextBox()
        Me.PasswordTextBox = New System.Windows.Forms.TextBox()
        Me.DatabaseTextBox = New System.Windows.Forms.TextBox()
        Me.PathTextBox = New System.Windows.Forms.TextBox()
        Me.TimeoutTextBox = New System.Windows.Forms.TextBox()
        Me.DetailsGroup = New System.Windows.Forms.GroupBox()
        Me.CancelButton2 = New System.Windows.Forms.Button()
        Me.ClearButton = New System.Windows.Forms.Button()
        Me.TitleTextBox = New System.Windows.Forms.TextBox()
        Me.NoteTextBox = New System.Windows.Forms.TextBox()
        Me.CommentTextBox = New System.Windows.Forms.TextBox()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.NoteLabel = New System.Windows.Forms.Label()
        Me.CommentLabel = New System.Windows.Forms.Label()
        Me.ResultsGroup = New System.Windows.Forms.GroupBox()
        Me.ServerTextBox = New System.Windows.Forms.TextBox()
        Me.PrefixTextBox = New System.Windows.Forms.TextBox()
        Me.SuffixTextBox = New System.Windows.Forms.TextBox()
        Me.FormatTextBox = New System.Windows.Forms.TextBox()
        Me.FilterTextBox = New System.Windows.Forms.TextBox()
        Me.SearchTextBox = New System.Windows.Forms.TextBox()
        Me.ServerLabel = New System.Windows.Forms.Label()
        Me.PrefixLabel = New System.Windows.Forms.Label()
        Me.SuffixLabel = New System.Windows.Forms.Label()
        Me.FormatLabel = New System.Windows.Forms.Label()
        Me.FilterLabel = New System.Windows.Forms.Label()
        Me.SearchLabel = New System.Windows.Forms.Label()
        Me.ResultLabel = New System.Windows.Forms.Label()
        Me.CountLabel = New System.Windows.Forms.Label()
        Me.TimeLabel = New System.Windows.Forms.Label()
        Me.SizeLabel = New System.Windows.Forms.Label()
        Me.DateLabel = New System.Windows.Forms.Label()
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.UptimeLabel = New System.Windows.Forms.Label()
        Me.HeaderLabel = New System.Windows.Forms.Label()
        Me.PromptLabel = New System.Windows.Forms.Label()
        Me.StatusLabel2 = New System.Windows.Forms.Label()
        Me.FirstButton = New System.Windows.Forms.Button()
        Me.SecondGroup = New System.Windows.Forms.GroupBox()
        Me.SecondButton = New System.Windows.Forms.Button()
        Me.ThirdButton = New System.Windows.Forms.Button()
        Me.InputBox = New System.Windows.Forms.TextBox()
        Me.HintLabel = New System.Windows.Forms.Label()
        Me.NavTree = New System.Windows.Forms.TreeView()
        Me.Images = New System.Windows.Forms.ImageList(Me._components)
        Me.FilterBox = New System.Windows.Forms.ComboBox()
        Me.OkButton2 = New System.Windows.Forms.Button()
        Me.MainMenu.SuspendLayout()
        CType(Me.SummaryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResultGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FirstGroup.SuspendLayout()
        Me.AdvancedGroup.SuspendLayout()
        Me.DetailsGroup.SuspendLayout()
        Me.ResultsGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'ProfileComboBox
        '
        Me.ProfileComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.ProfileComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProfileComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ProfileComboBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileComboBox.ForeColor = System.Drawing.Color.Black
        Me.ProfileComboBox.Location = New System.Drawing.Point(14, 35)
        Me.ProfileComboBox.Name = "cboOrdinamento"
        Me.ProfileComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProfileComboBox.Size = New System.Drawing.Size(156, 21)
        Me.ProfileComboBox.TabIndex = 14
        Me._helpToolTip.SetToolTip(Me.ProfileComboBox, "")
        '
        'MainMenu
        '
        Me.MainMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ThirdMenuItem, Me.HelpMenuItem})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MenuStrip1"
        Me.MainMenu.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MainMenu.Size = New System.Drawing.Size(815, 24)
        Me.MainMenu.TabIndex = 72
        '
        'ThirdMenuItem
        '
        Me.ThirdMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FirstMenuItem, Me.MenuSeparator, Me.SecondMenuItem})
        Me.ThirdMenuItem.Name = "AttributiToolStripMenuItem1"
        Me.ThirdMenuItem.Size = New System.Drawing.Size(82, 20)
        Me.ThirdMenuItem.Text = "Presentazione"
        Me.ThirdMenuItem.Visible = False
        '
        'FirstMenuItem
        '
        Me.FirstMenuItem.Name = "PrintToolStripMenuItem"
        Me.FirstMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.FirstMenuItem.Text = "Attributi"
        '
        'MenuSeparator
        '
        Me.MenuSeparator.Name = "ToolStripSeparator1"
        Me.MenuSeparator.Size = New System.Drawing.Size(194, 6)
        '
        'SecondMenuItem
        '
        Me.SecondMenuItem.Name = "SecondMenuItem"
        Me.SecondMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.SecondMenuItem.Text = ""
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileOpenMenuItem, Me.FileSaveMenuItem})
        Me.HelpMenuItem.Name = "ExportToolStripMenuItem1"
        Me.HelpMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.HelpMenuItem.Text = "Export"
        Me.HelpMenuItem.Visible = False
        '
        'FileOpenMenuItem
        '
        Me.FileOpenMenuItem.Name = "SalveComeToolStripMenuItem"
        Me.FileOpenMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.FileOpenMenuItem.Text = "Salva Come"
        '
        'FileSaveMenuItem
        '
        Me.FileSaveMenuItem.Name = "Label1"
        Me.FileSaveMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.FileSaveMenuItem.Text = "txt"
        '
        'OkButton
        '
        Me.OkButton.BackColor = System.Drawing.SystemColors.Control
        Me.OkButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.OkButton.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OkButton.Location = New System.Drawing.Point(378, 800)
        Me.OkButton.Name = "Button1"
        Me.OkButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OkButton.Size = New System.Drawing.Size(66, 25)
        Me.OkButton.TabIndex = 54
        Me.OkButton.Text = "&Annulla"
        Me.OkButton.UseVisualStyleBackColor = False
        '
        'CancelButton
        '
        Me.CancelButton.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CancelButton.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancelButton.Location = New System.Drawing.Point(635, 808)
        Me.CancelButton.Name = "Button2"
        Me.CancelButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CancelButton.Size = New System.Drawing.Size(80, 17)
        Me.CancelButton.TabIndex = 48
        Me.CancelButton.Text = "&Ripristina"
        Me.CancelButton.UseVisualStyleBackColor = False
        '
        'OptionsGroup
        '
        Me.OptionsGroup.BackColor = System.Drawing.SystemColors.Control
        Me.OptionsGroup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionsGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionsGroup.Location = New System.Drawing.Point(987, 654)
        Me.OptionsGroup.Name = "GroupBox3"
        Me.OptionsGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.OptionsGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionsGroup.Size = New System.Drawing.Size(497, 101)
        Me.OptionsGroup.TabIndex = 41
        Me.OptionsGroup.TabStop = False
        Me.OptionsGroup.Tag = "1682"
        Me.OptionsGroup.Text = "Esegui"
        '
        'SummaryGrid
        '
        Me.SummaryGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.SummaryGrid.ColumnInfo = "5,0,0,0,0,85,Columns:0{StyleData:=""DataType:=System.String;""}" & Chr(13) & Chr(10)
        Me.SummaryGrid.ExtendLastCol = True
        Me.SummaryGrid.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.SummaryGrid.Location = New System.Drawing.Point(305, 263)
        Me.SummaryGrid.Name = "C1FlexGrid5"
        Me.SummaryGrid.Rows.DefaultSize = 19
        Me.SummaryGrid.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Rows
        Me.SummaryGrid.Size = New System.Drawing.Size(495, 95)
        Me.SummaryGrid.StyleInfo = resources.GetString("C1FlexGrid5.StyleInfo")
        Me.SummaryGrid.TabIndex = 76
        '
        'ConnectionGroup
        '
        Me.ConnectionGroup.BackColor = System.Drawing.SystemColors.Control
        Me.ConnectionGroup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConnectionGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ConnectionGroup.Location = New System.Drawing.Point(996, 531)
        Me.ConnectionGroup.Name = "GroupBox7"
        Me.ConnectionGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.ConnectionGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ConnectionGroup.Size = New System.Drawing.Size(497, 100)
        Me.ConnectionGroup.TabIndex = 39
        Me.ConnectionGroup.TabStop = False
        Me.ConnectionGroup.Tag = "1901"
        Me.ConnectionGroup.Text = "Declinazione"
        '
        'DetailGrid
        '
        Me.DetailGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.DetailGrid.ColumnInfo = "5,0,0,0,0,85,Columns:0{StyleData:=""DataType:=System.String;""}" & Chr(13) & Chr(10)
        Me.DetailGrid.ExtendLastCol = True
        Me.DetailGrid.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.DetailGrid.Location = New System.Drawing.Point(305, 162)
        Me.DetailGrid.Name = "C1FlexGrid1"
        Me.DetailGrid.Rows.DefaultSize = 19
        Me.DetailGrid.Size = New System.Drawing.Size(495, 95)
        Me.DetailGrid.StyleInfo = resources.GetString("C1FlexGrid1.StyleInfo")
        Me.DetailGrid.TabIndex = 75
        '
        'LoggingGroup
        '
        Me.LoggingGroup.BackColor = System.Drawing.SystemColors.Control
        Me.LoggingGroup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoggingGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LoggingGroup.Location = New System.Drawing.Point(987, 364)
        Me.LoggingGroup.Name = "GroupBox9"
        Me.LoggingGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.LoggingGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LoggingGroup.Size = New System.Drawing.Size(497, 106)
        Me.LoggingGroup.TabIndex = 37
        Me.LoggingGroup.TabStop = False
        Me.LoggingGroup.Tag = ""
        Me.LoggingGroup.Text = ""
        '
        'ResultGrid
        '
        Me.ResultGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.ResultGrid.ColumnInfo = "5,0,0,0,0,85,Columns:0{StyleData:=""DataType:=System.String;""}" & Chr(13) & Chr(10)
        Me.ResultGrid.ExtendLastCol = True
        Me.ResultGrid.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.ResultGrid.Location = New System.Drawing.Point(305, 58)
        Me.ResultGrid.Name = "C1FlexGrid6"
        Me.ResultGrid.Rows.DefaultSize = 19
        Me.ResultGrid.Size = New System.Drawing.Size(495, 95)
        Me.ResultGrid.StyleInfo = resources.GetString("C1FlexGrid6.StyleInfo")
        Me.ResultGrid.TabIndex = 74
        '
        'BrowseButton
        '
        Me.BrowseButton.BackColor = System.Drawing.SystemColors.Control
        Me.BrowseButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.BrowseButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BrowseButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BrowseButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BrowseButton.Location = New System.Drawing.Point(297, 25)
        Me.BrowseButton.Name = "Button6"
        Me.BrowseButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BrowseButton.Size = New System.Drawing.Size(52, 22)
        Me.BrowseButton.TabIndex = 36
        Me.BrowseButton.Text = "&Aggiungi"
        Me.BrowseButton.UseVisualStyleBackColor = False
        '
        'ApplyButton
        '
        Me.ApplyButton.BackColor = System.Drawing.SystemColors.Control
        Me.ApplyButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ApplyButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ApplyButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplyButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ApplyButton.Location = New System.Drawing.Point(212, 364)
        Me.ApplyButton.Name = "Button7"
        Me.ApplyButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApplyButton.Size = New System.Drawing.Size(80, 25)
        Me.ApplyButton.TabIndex = 35
        Me.ApplyButton.Tag = "1676"
        Me.ApplyButton.Text = "&Annulla"
        Me.ApplyButton.UseVisualStyleBackColor = False
        '
        'ResetButton
        '
        Me.ResetButton.BackColor = System.Drawing.SystemColors.Control
        Me.ResetButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ResetButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ResetButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ResetButton.Location = New System.Drawing.Point(48, 364)
        Me.ResetButton.Name = "Button8"
        Me.ResetButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ResetButton.Size = New System.Drawing.Size(25, 25)
        Me.ResetButton.TabIndex = 34
        Me.ResetButton.Text = "+"
        Me.ResetButton.UseVisualStyleBackColor = False
        '
        'TestButton
        '
        Me.TestButton.BackColor = System.Drawing.SystemColors.Control
        Me.TestButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.TestButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.TestButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TestButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TestButton.Location = New System.Drawing.Point(17, 364)
        Me.TestButton.Name = "Button9"
        Me.TestButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TestButton.Size = New System.Drawing.Size(25, 25)
        Me.TestButton.TabIndex = 33
        Me.TestButton.Text = "x"
        Me.TestButton.UseVisualStyleBackColor = False
        '
        'RefreshButton
        '
        Me.RefreshButton.BackColor = System.Drawing.SystemColors.Control
        Me.RefreshButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.RefreshButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RefreshButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RefreshButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RefreshButton.Location = New System.Drawing.Point(672, 676)
        Me.RefreshButton.Name = "Button10"
        Me.RefreshButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RefreshButton.Size = New System.Drawing.Size(103, 25)
        Me.RefreshButton.TabIndex = 32
        Me.RefreshButton.Tag = "1675"
        Me.RefreshButton.Text = "&Elimina"
        Me.RefreshButton.UseVisualStyleBackColor = False
        '
        'FirstGroup
        '
        Me.FirstGroup.BackColor = System.Drawing.SystemColors.Control
        Me.FirstGroup.Controls.Add(Me.AdvancedGroup)
        Me.FirstGroup.Controls.Add(Me.UserNameTextBox)
        Me.FirstGroup.Controls.Add(Me.PasswordTextBox)
        Me.FirstGroup.Controls.Add(Me.DatabaseTextBox)
        Me.FirstGroup.Controls.Add(Me.PathTextBox)
        Me.FirstGroup.Controls.Add(Me.TimeoutTextBox)
        Me.FirstGroup.Controls.Add(Me.DetailsGroup)
        Me.FirstGroup.Controls.Add(Me.ResultsGroup)
        Me.FirstGroup.Controls.Add(Me.ResultLabel)
        Me.FirstGroup.Controls.Add(Me.CountLabel)
        Me.FirstGroup.Controls.Add(Me.TimeLabel)
        Me.FirstGroup.Controls.Add(Me.SizeLabel)
        Me.FirstGroup.Controls.Add(Me.DateLabel)
        Me.FirstGroup.Controls.Add(Me.VersionLabel)
        Me.FirstGroup.Controls.Add(Me.UptimeLabel)
        Me.FirstGroup.Controls.Add(Me.HeaderLabel)
        Me.FirstGroup.Controls.Add(Me.PromptLabel)
        Me.FirstGroup.Controls.Add(Me.StatusLabel2)
        Me.FirstGroup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FirstGroup.Location = New System.Drawing.Point(9, 395)
        Me.FirstGroup.Name = "GroupBox11"
        Me.FirstGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.FirstGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstGroup.Size = New System.Drawing.Size(791, 267)
        Me.FirstGroup.TabIndex = 6
        Me.FirstGroup.TabStop = False
        Me.FirstGroup.Tag = ""
        Me.FirstGroup.Text = "Curva"
        '
        'AdvancedGroup
        '
        Me.AdvancedGroup.BackColor = System.Drawing.SystemColors.Control
        Me.AdvancedGroup.Controls.Add(Me.HostTextBox)
        Me.AdvancedGroup.Controls.Add(Me.PortTextBox)
        Me.AdvancedGroup.Controls.Add(Me.ProfileComboBox)
        Me.AdvancedGroup.Controls.Add(Me.HostLabel)
        Me.AdvancedGroup.Controls.Add(Me.PortLabel)
        Me.AdvancedGroup.Controls.Add(Me.ProfileLabel)
        Me.AdvancedGroup.Controls.Add(Me.StatusLabel)
        Me.AdvancedGroup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdvancedGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AdvancedGroup.Location = New System.Drawing.Point(8, 95)
        Me.AdvancedGroup.Name = "GroupBox17"
        Me.AdvancedGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.AdvancedGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AdvancedGroup.Size = New System.Drawing.Size(472, 79)
        Me.AdvancedGroup.TabIndex = 43
        Me.AdvancedGroup.TabStop = False
        Me.AdvancedGroup.Tag = "1835"
        Me.AdvancedGroup.Text = "Inclinazione sup."
        '
        'HostTextBox
        '
        Me.HostTextBox.AcceptsReturn = True
        Me.HostTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.HostTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.HostTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HostTextBox.ForeColor = System.Drawing.Color.Black
        Me.HostTextBox.Location = New System.Drawing.Point(363, 46)
        Me.HostTextBox.MaxLength = 0
        Me.HostTextBox.Name = "TextBox13"
        Me.HostTextBox.ReadOnly = True
        Me.HostTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HostTextBox.Size = New System.Drawing.Size(60, 22)
        Me.HostTextBox.TabIndex = 16
        Me.HostTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PortTextBox
        '
        Me.PortTextBox.AcceptsReturn = True
        Me.PortTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.PortTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PortTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PortTextBox.ForeColor = System.Drawing.Color.Black
        Me.PortTextBox.Location = New System.Drawing.Point(363, 19)
        Me.PortTextBox.MaxLength = 0
        Me.PortTextBox.Name = "TextBox14"
        Me.PortTextBox.ReadOnly = True
        Me.PortTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PortTextBox.Size = New System.Drawing.Size(60, 22)
        Me.PortTextBox.TabIndex = 15
        Me.PortTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'HostLabel
        '
        Me.HostLabel.AutoSize = True
        Me.HostLabel.BackColor = System.Drawing.SystemColors.Control
        Me.HostLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.HostLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HostLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HostLabel.Location = New System.Drawing.Point(192, 52)
        Me.HostLabel.Name = "HostLabel"
        Me.HostLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HostLabel.Size = New System.Drawing.Size(141, 13)
        Me.HostLabel.TabIndex = 47
        Me.HostLabel.Tag = ""
        Me.HostLabel.Text = ""
        '
        'PortLabel
        '
        Me.PortLabel.AutoSize = True
        Me.PortLabel.BackColor = System.Drawing.SystemColors.Control
        Me.PortLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.PortLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PortLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PortLabel.Location = New System.Drawing.Point(430, 49)
        Me.PortLabel.Name = "Label38"
        Me.PortLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PortLabel.Size = New System.Drawing.Size(17, 13)
        Me.PortLabel.TabIndex = 46
        Me.PortLabel.Text = "°"
        '
        'ProfileLabel
        '
        Me.ProfileLabel.AutoSize = True
        Me.ProfileLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ProfileLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProfileLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ProfileLabel.Location = New System.Drawing.Point(430, 22)
        Me.ProfileLabel.Name = "Label39"
        Me.ProfileLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProfileLabel.Size = New System.Drawing.Size(17, 13)
        Me.ProfileLabel.TabIndex = 45
        Me.ProfileLabel.Text = "°"
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.StatusLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.StatusLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StatusLabel.Location = New System.Drawing.Point(192, 28)
        Me.StatusLabel.Name = "Label40"
        Me.StatusLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StatusLabel.Size = New System.Drawing.Size(124, 13)
        Me.StatusLabel.TabIndex = 44
        Me.StatusLabel.Tag = "1566"
        Me.StatusLabel.Text = "Angolo Natur. Riposo"
        '
        'UserNameTextBox
        '
        Me.UserNameTextBox.AcceptsReturn = True
        Me.UserNameTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.UserNameTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.UserNameTextBox.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.UserNameTextBox.ForeColor = System.Drawing.Color.Black
        Me.UserNameTextBox.Location = New System.Drawing.Point(150, 45)
        Me.UserNameTextBox.MaxLength = 0
        Me.UserNameTextBox.Name = "txtQin"
        Me.UserNameTextBox.ReadOnly = True
        Me.UserNameTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UserNameTextBox.Size = New System.Drawing.Size(76, 22)
        Me.UserNameTextBox.TabIndex = 8
        Me.UserNameTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PasswordTextBox
        '
        Me.PasswordTextBox.AcceptsReturn = True
        Me.PasswordTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.PasswordTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PasswordTextBox.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PasswordTextBox.ForeColor = System.Drawing.Color.Black
        Me.PasswordTextBox.Location = New System.Drawing.Point(150, 73)
        Me.PasswordTextBox.MaxLength = 0
        Me.PasswordTextBox.Name = "TextBox1"
        Me.PasswordTextBox.ReadOnly = True
        Me.PasswordTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PasswordTextBox.Size = New System.Drawing.Size(76, 22)
        Me.PasswordTextBox.TabIndex = 9
        Me.PasswordTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DatabaseTextBox
        '
        Me.DatabaseTextBox.AcceptsReturn = True
        Me.DatabaseTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.DatabaseTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DatabaseTextBox.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.DatabaseTextBox.ForeColor = System.Drawing.Color.Black
        Me.DatabaseTextBox.Location = New System.Drawing.Point(150, 17)
        Me.DatabaseTextBox.MaxLength = 0
        Me.DatabaseTextBox.Name = "TextBox4"
        Me.DatabaseTextBox.ReadOnly = True
        Me.DatabaseTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DatabaseTextBox.Size = New System.Drawing.Size(76, 22)
        Me.DatabaseTextBox.TabIndex = 7
        Me.DatabaseTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PathTextBox
        '
        Me.PathTextBox.AcceptsReturn = True
        Me.PathTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.PathTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PathTextBox.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PathTextBox.ForeColor = System.Drawing.Color.Black
        Me.PathTextBox.Location = New System.Drawing.Point(349, 17)
        Me.PathTextBox.MaxLength = 0
        Me.PathTextBox.Name = "txtU"
        Me.PathTextBox.ReadOnly = True
        Me.PathTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PathTextBox.Size = New System.Drawing.Size(60, 22)
        Me.PathTextBox.TabIndex = 11
        Me.PathTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TimeoutTextBox
        '
        Me.TimeoutTextBox.AcceptsReturn = True
        Me.TimeoutTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.TimeoutTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TimeoutTextBox.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.TimeoutTextBox.ForeColor = System.Drawing.Color.Black
        Me.TimeoutTextBox.Location = New System.Drawing.Point(349, 45)
        Me.TimeoutTextBox.MaxLength = 0
        Me.TimeoutTextBox.Name = "TimeoutTextBox"
        Me.TimeoutTextBox.ReadOnly = True
        Me.TimeoutTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TimeoutTextBox.Size = New System.Drawing.Size(60, 22)
        Me.TimeoutTextBox.TabIndex = 13
        Me.TimeoutTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DetailsGroup
        '
        Me.DetailsGroup.BackColor = System.Drawing.SystemColors.Control
        Me.DetailsGroup.Controls.Add(Me.CancelButton2)
        Me.DetailsGroup.Controls.Add(Me.ClearButton)
        Me.DetailsGroup.Controls.Add(Me.TitleTextBox)
        Me.DetailsGroup.Controls.Add(Me.NoteTextBox)
        Me.DetailsGroup.Controls.Add(Me.CommentTextBox)
        Me.DetailsGroup.Controls.Add(Me.TitleLabel)
        Me.DetailsGroup.Controls.Add(Me.NoteLabel)
        Me.DetailsGroup.Controls.Add(Me.CommentLabel)
        Me.DetailsGroup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.DetailsGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DetailsGroup.Location = New System.Drawing.Point(491, 12)
        Me.DetailsGroup.Name = "GroupBox18"
        Me.DetailsGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.DetailsGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailsGroup.Size = New System.Drawing.Size(286, 162)
        Me.DetailsGroup.TabIndex = 49
        Me.DetailsGroup.TabStop = False
        Me.DetailsGroup.Tag = "1692"
        Me.DetailsGroup.Text = "Geometria"
        '
        'CancelButton2
        '
        Me.CancelButton2.Location = New System.Drawing.Point(180, 51)
        Me.CancelButton2.Name = "Button11"
        Me.CancelButton2.Size = New System.Drawing.Size(29, 23)
        Me.CancelButton2.TabIndex = 54
        Me.CancelButton2.Text = "..."
        Me.CancelButton2.UseVisualStyleBackColor = True
        '
        'ClearButton
        '
        Me.ClearButton.BackColor = System.Drawing.SystemColors.Control
        Me.ClearButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ClearButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ClearButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ClearButton.Location = New System.Drawing.Point(195, 126)
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ClearButton.Size = New System.Drawing.Size(80, 25)
        Me.ClearButton.TabIndex = 53
        Me.ClearButton.Tag = "1676"
        Me.ClearButton.Text = "&Annulla"
        Me.ClearButton.UseVisualStyleBackColor = False
        '
        'TitleTextBox
        '
        Me.TitleTextBox.AcceptsReturn = True
        Me.TitleTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.TitleTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TitleTextBox.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.TitleTextBox.ForeColor = System.Drawing.Color.Black
        Me.TitleTextBox.Location = New System.Drawing.Point(215, 19)
        Me.TitleTextBox.MaxLength = 0
        Me.TitleTextBox.Name = "txtGs"
        Me.TitleTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TitleTextBox.Size = New System.Drawing.Size(60, 22)
        Me.TitleTextBox.TabIndex = 17
        Me.TitleTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NoteTextBox
        '
        Me.NoteTextBox.AcceptsReturn = True
        Me.NoteTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.NoteTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NoteTextBox.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.NoteTextBox.ForeColor = System.Drawing.Color.Black
        Me.NoteTextBox.Location = New System.Drawing.Point(215, 51)
        Me.NoteTextBox.MaxLength = 0
        Me.NoteTextBox.Name = "txtSamax"
        Me.NoteTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NoteTextBox.Size = New System.Drawing.Size(60, 22)
        Me.NoteTextBox.TabIndex = 18
        Me.NoteTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CommentTextBox
        '
        Me.CommentTextBox.AcceptsReturn = True
        Me.CommentTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.CommentTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CommentTextBox.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.CommentTextBox.ForeColor = System.Drawing.Color.Black
        Me.CommentTextBox.Location = New System.Drawing.Point(215, 93)
        Me.CommentTextBox.MaxLength = 0
        Me.CommentTextBox.Name = "CommentTextBox"
        Me.CommentTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommentTextBox.Size = New System.Drawing.Size(60, 22)
        Me.CommentTextBox.TabIndex = 19
        Me.CommentTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.BackColor = System.Drawing.SystemColors.Control
        Me.TitleLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.TitleLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.TitleLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TitleLabel.Location = New System.Drawing.Point(9, 28)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TitleLabel.Size = New System.Drawing.Size(117, 13)
        Me.TitleLabel.TabIndex = 52
        Me.TitleLabel.Tag = ""
        Me.TitleLabel.Text = ""
        '
        'NoteLabel
        '
        Me.NoteLabel.AutoSize = True
        Me.NoteLabel.BackColor = System.Drawing.SystemColors.Control
        Me.NoteLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.NoteLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.NoteLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NoteLabel.Location = New System.Drawing.Point(9, 60)
        Me.NoteLabel.Name = "Label41"
        Me.NoteLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NoteLabel.Size = New System.Drawing.Size(143, 13)
        Me.NoteLabel.TabIndex = 51
        Me.NoteLabel.Tag = "1529"
        Me.NoteLabel.Text = "Coesione drenata efficace c'"
        '
        'CommentLabel
        '
        Me.CommentLabel.AutoSize = True
        Me.CommentLabel.BackColor = System.Drawing.SystemColors.Control
        Me.CommentLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommentLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.CommentLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommentLabel.Location = New System.Drawing.Point(9, 102)
        Me.CommentLabel.Name = "CommentLabel"
        Me.CommentLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommentLabel.Size = New System.Drawing.Size(183, 13)
        Me.CommentLabel.TabIndex = 50
        Me.CommentLabel.Tag = ""
        Me.CommentLabel.Text = ""
        '
        'ResultsGroup
        '
        Me.ResultsGroup.BackColor = System.Drawing.SystemColors.Control
        Me.ResultsGroup.Controls.Add(Me.ServerTextBox)
        Me.ResultsGroup.Controls.Add(Me.PrefixTextBox)
        Me.ResultsGroup.Controls.Add(Me.SuffixTextBox)
        Me.ResultsGroup.Controls.Add(Me.FormatTextBox)
        Me.ResultsGroup.Controls.Add(Me.FilterTextBox)
        Me.ResultsGroup.Controls.Add(Me.SearchTextBox)
        Me.ResultsGroup.Controls.Add(Me.ServerLabel)
        Me.ResultsGroup.Controls.Add(Me.PrefixLabel)
        Me.ResultsGroup.Controls.Add(Me.SuffixLabel)
        Me.ResultsGroup.Controls.Add(Me.FormatLabel)
        Me.ResultsGroup.Controls.Add(Me.FilterLabel)
        Me.ResultsGroup.Controls.Add(Me.SearchLabel)
        Me.ResultsGroup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ResultsGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ResultsGroup.Location = New System.Drawing.Point(9, 180)
        Me.ResultsGroup.Name = "GroupBox16"
        Me.ResultsGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.ResultsGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ResultsGroup.Size = New System.Drawing.Size(768, 78)
        Me.ResultsGroup.TabIndex = 55
        Me.ResultsGroup.TabStop = False
        Me.ResultsGroup.Tag = "1238"
        Me.ResultsGroup.Text = "Parametri idraulici"
        '
        'ServerTextBox
        '
        Me.ServerTextBox.AcceptsReturn = True
        Me.ServerTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.ServerTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ServerTextBox.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.ServerTextBox.ForeColor = System.Drawing.Color.Black
        Me.ServerTextBox.Location = New System.Drawing.Point(309, 45)
        Me.ServerTextBox.MaxLength = 0
        Me.ServerTextBox.Name = "txtangrap"
        Me.ServerTextBox.ReadOnly = True
        Me.ServerTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ServerTextBox.Size = New System.Drawing.Size(60, 22)
        Me.ServerTextBox.TabIndex = 64
        Me.ServerTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PrefixTextBox
        '
        Me.PrefixTextBox.AcceptsReturn = True
        Me.PrefixTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.PrefixTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PrefixTextBox.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PrefixTextBox.ForeColor = System.Drawing.Color.Black
        Me.PrefixTextBox.Location = New System.Drawing.Point(242, 45)
        Me.PrefixTextBox.MaxLength = 0
        Me.PrefixTextBox.Name = "TextBox8"
        Me.PrefixTextBox.ReadOnly = True
        Me.PrefixTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrefixTextBox.Size = New System.Drawing.Size(60, 22)
        Me.PrefixTextBox.TabIndex = 63
        Me.PrefixTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SuffixTextBox
        '
        Me.SuffixTextBox.AcceptsReturn = True
        Me.SuffixTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.SuffixTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SuffixTextBox.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.SuffixTextBox.ForeColor = System.Drawing.Color.Black
        Me.SuffixTextBox.Location = New System.Drawing.Point(697, 45)
        Me.SuffixTextBox.MaxLength = 0
        Me.SuffixTextBox.Name = "SuffixTextBox"
        Me.SuffixTextBox.ReadOnly = True
        Me.SuffixTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SuffixTextBox.Size = New System.Drawing.Size(60, 22)
        Me.SuffixTextBox.TabIndex = 23
        Me.SuffixTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FormatTextBox
        '
        Me.FormatTextBox.AcceptsReturn = True
        Me.FormatTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.FormatTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FormatTextBox.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.FormatTextBox.ForeColor = System.Drawing.Color.Black
        Me.FormatTextBox.Location = New System.Drawing.Point(591, 18)
        Me.FormatTextBox.MaxLength = 0
        Me.FormatTextBox.Name = "TextBox3"
        Me.FormatTextBox.ReadOnly = True
        Me.FormatTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FormatTextBox.Size = New System.Drawing.Size(166, 22)
        Me.FormatTextBox.TabIndex = 22
        Me.FormatTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FilterTextBox
        '
        Me.FilterTextBox.AcceptsReturn = True
        Me.FilterTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.FilterTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FilterTextBox.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.FilterTextBox.ForeColor = System.Drawing.Color.Black
        Me.FilterTextBox.Location = New System.Drawing.Point(242, 18)
        Me.FilterTextBox.MaxLength = 0
        Me.FilterTextBox.Name = "TextBox2"
        Me.FilterTextBox.ReadOnly = True
        Me.FilterTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FilterTextBox.Size = New System.Drawing.Size(60, 22)
        Me.FilterTextBox.TabIndex = 20
        Me.FilterTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SearchTextBox
        '
        Me.SearchTextBox.AcceptsReturn = True
        Me.SearchTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.SearchTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SearchTextBox.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.SearchTextBox.ForeColor = System.Drawing.Color.Black
        Me.SearchTextBox.Location = New System.Drawing.Point(308, 18)
        Me.SearchTextBox.MaxLength = 0
        Me.SearchTextBox.Name = "SearchTextBox"
        Me.SearchTextBox.ReadOnly = True
        Me.SearchTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SearchTextBox.Size = New System.Drawing.Size(60, 22)
        Me.SearchTextBox.TabIndex = 21
        Me.SearchTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ServerLabel
        '
        Me.ServerLabel.AutoSize = True
        Me.ServerLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ServerLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ServerLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.ServerLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ServerLabel.Location = New System.Drawing.Point(375, 48)
        Me.ServerLabel.Name = "ServerLabel"
        Me.ServerLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ServerLabel.Size = New System.Drawing.Size(27, 13)
        Me.ServerLabel.TabIndex = 66
        Me.ServerLabel.Text = ""
        '
        'PrefixLabel
        '
        Me.PrefixLabel.AutoSize = True
        Me.PrefixLabel.BackColor = System.Drawing.SystemColors.Control
        Me.PrefixLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrefixLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PrefixLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrefixLabel.Location = New System.Drawing.Point(10, 54)
        Me.PrefixLabel.Name = "PrefixLabel"
        Me.PrefixLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrefixLabel.Size = New System.Drawing.Size(184, 13)
        Me.PrefixLabel.TabIndex = 65
        Me.PrefixLabel.Tag = ""
        Me.PrefixLabel.Text = ""
        '
        'SuffixLabel
        '
        Me.SuffixLabel.AutoSize = True
        Me.SuffixLabel.BackColor = System.Drawing.SystemColors.Control
        Me.SuffixLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SuffixLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.SuffixLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SuffixLabel.Location = New System.Drawing.Point(454, 54)
        Me.SuffixLabel.Name = "SuffixLabel"
        Me.SuffixLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SuffixLabel.Size = New System.Drawing.Size(153, 13)
        Me.SuffixLabel.TabIndex = 61
        Me.SuffixLabel.Tag = ""
        Me.SuffixLabel.Text = ""
        '
        'FormatLabel
        '
        Me.FormatLabel.AutoSize = True
        Me.FormatLabel.BackColor = System.Drawing.SystemColors.Control
        Me.FormatLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormatLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.FormatLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormatLabel.Location = New System.Drawing.Point(454, 27)
        Me.FormatLabel.Name = "FormatLabel"
        Me.FormatLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FormatLabel.Size = New System.Drawing.Size(122, 13)
        Me.FormatLabel.TabIndex = 60
        Me.FormatLabel.Tag = ""
        Me.FormatLabel.Text = ""
        '
        'FilterLabel
        '
        Me.FilterLabel.AutoSize = True
        Me.FilterLabel.BackColor = System.Drawing.SystemColors.Control
        Me.FilterLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FilterLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.FilterLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FilterLabel.Location = New System.Drawing.Point(9, 27)
        Me.FilterLabel.Name = "FilterLabel"
        Me.FilterLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FilterLabel.Size = New System.Drawing.Size(196, 13)
        Me.FilterLabel.TabIndex = 59
        Me.FilterLabel.Tag = ""
        Me.FilterLabel.Text = ""
        '
        'SearchLabel
        '
        Me.SearchLabel.AutoSize = True
        Me.SearchLabel.BackColor = System.Drawing.SystemColors.Control
        Me.SearchLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SearchLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.SearchLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SearchLabel.Location = New System.Drawing.Point(375, 21)
        Me.SearchLabel.Name = "SearchLabel"
        Me.SearchLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SearchLabel.Size = New System.Drawing.Size(17, 13)
        Me.SearchLabel.TabIndex = 58
        Me.SearchLabel.Text = "°"
        '
        'ResultLabel
        '
        Me.ResultLabel.AutoSize = True
        Me.ResultLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ResultLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ResultLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.ResultLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ResultLabel.Location = New System.Drawing.Point(19, 17)
        Me.ResultLabel.Name = "lastfrm"
        Me.ResultLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ResultLabel.Size = New System.Drawing.Size(90, 13)
        Me.ResultLabel.TabIndex = 31
        Me.ResultLabel.Tag = "157"
        Me.ResultLabel.Text = "Aggiungi Curva"
        '
        'CountLabel
        '
        Me.CountLabel.AutoSize = True
        Me.CountLabel.BackColor = System.Drawing.SystemColors.Control
        Me.CountLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CountLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.CountLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CountLabel.Location = New System.Drawing.Point(19, 45)
        Me.CountLabel.Name = "Label34"
        Me.CountLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CountLabel.Size = New System.Drawing.Size(83, 13)
        Me.CountLabel.TabIndex = 30
        Me.CountLabel.Tag = "1528"
        Me.CountLabel.Text = "angolo di attrito"
        '
        'TimeLabel
        '
        Me.TimeLabel.AutoSize = True
        Me.TimeLabel.BackColor = System.Drawing.SystemColors.Control
        Me.TimeLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.TimeLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.TimeLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TimeLabel.Location = New System.Drawing.Point(18, 73)
        Me.TimeLabel.Name = "Label43"
        Me.TimeLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TimeLabel.Size = New System.Drawing.Size(84, 13)
        Me.TimeLabel.TabIndex = 29
        Me.TimeLabel.Tag = "1833"
        Me.TimeLabel.Text = "Sisma orizco."
        '
        'SizeLabel
        '
        Me.SizeLabel.AutoSize = True
        Me.SizeLabel.BackColor = System.Drawing.SystemColors.Control
        Me.SizeLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SizeLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.SizeLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SizeLabel.Location = New System.Drawing.Point(285, 26)
        Me.SizeLabel.Name = "SizeLabel"
        Me.SizeLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SizeLabel.Size = New System.Drawing.Size(56, 13)
        Me.SizeLabel.TabIndex = 28
        Me.SizeLabel.Tag = ""
        Me.SizeLabel.Text = ""
        '
        'DateLabel
        '
        Me.DateLabel.AutoSize = True
        Me.DateLabel.BackColor = System.Drawing.SystemColors.Control
        Me.DateLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.DateLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.DateLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DateLabel.Location = New System.Drawing.Point(284, 54)
        Me.DateLabel.Name = "DateLabel"
        Me.DateLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DateLabel.Size = New System.Drawing.Size(55, 13)
        Me.DateLabel.TabIndex = 27
        Me.DateLabel.Tag = ""
        Me.DateLabel.Text = ""
        '
        'VersionLabel
        '
        Me.VersionLabel.AutoSize = True
        Me.VersionLabel.BackColor = System.Drawing.SystemColors.Control
        Me.VersionLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.VersionLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.VersionLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.VersionLabel.Location = New System.Drawing.Point(232, 20)
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VersionLabel.Size = New System.Drawing.Size(17, 13)
        Me.VersionLabel.TabIndex = 26
        Me.VersionLabel.Text = "°"
        '
        'UptimeLabel
        '
        Me.UptimeLabel.AutoSize = True
        Me.UptimeLabel.BackColor = System.Drawing.SystemColors.Control
        Me.UptimeLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.UptimeLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.UptimeLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UptimeLabel.Location = New System.Drawing.Point(232, 48)
        Me.UptimeLabel.Name = "UptimeLabel"
        Me.UptimeLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UptimeLabel.Size = New System.Drawing.Size(17, 13)
        Me.UptimeLabel.TabIndex = 25
        Me.UptimeLabel.Text = "°"
        '
        'HeaderLabel
        '
        Me.HeaderLabel.AutoSize = True
        Me.HeaderLabel.BackColor = System.Drawing.SystemColors.Control
        Me.HeaderLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.HeaderLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.HeaderLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HeaderLabel.Location = New System.Drawing.Point(232, 76)
        Me.HeaderLabel.Name = "Label36"
        Me.HeaderLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HeaderLabel.Size = New System.Drawing.Size(17, 13)
        Me.HeaderLabel.TabIndex = 24
        Me.HeaderLabel.Text = "°"
        '
        'PromptLabel
        '
        Me.PromptLabel.AutoSize = True
        Me.PromptLabel.BackColor = System.Drawing.SystemColors.Control
        Me.PromptLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.PromptLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PromptLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PromptLabel.Location = New System.Drawing.Point(415, 20)
        Me.PromptLabel.Name = "Label37"
        Me.PromptLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PromptLabel.Size = New System.Drawing.Size(44, 13)
        Me.PromptLabel.TabIndex = 12
        Me.PromptLabel.Text = "(Auto)"
        '
        'StatusLabel2
        '
        Me.StatusLabel2.AutoSize = True
        Me.StatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.StatusLabel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.StatusLabel2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.StatusLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StatusLabel2.Location = New System.Drawing.Point(415, 48)
        Me.StatusLabel2.Name = "StatusLabel2"
        Me.StatusLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StatusLabel2.Size = New System.Drawing.Size(44, 13)
        Me.StatusLabel2.TabIndex = 10
        Me.StatusLabel2.Text = "(Auto)"
        '
        'FirstButton
        '
        Me.FirstButton.BackColor = System.Drawing.SystemColors.Control
        Me.FirstButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirstButton.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FirstButton.Location = New System.Drawing.Point(495, 808)
        Me.FirstButton.Name = "FirstButton"
        Me.FirstButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstButton.Size = New System.Drawing.Size(78, 24)
        Me.FirstButton.TabIndex = 5
        Me.FirstButton.Text = "&Elimina"
        Me.FirstButton.UseVisualStyleBackColor = False
        Me.FirstButton.Visible = False
        '
        'SecondGroup
        '
        Me.SecondGroup.BackColor = System.Drawing.SystemColors.Control
        Me.SecondGroup.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondGroup.Location = New System.Drawing.Point(14, 828)
        Me.SecondGroup.Name = "GroupBox1"
        Me.SecondGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.SecondGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondGroup.Size = New System.Drawing.Size(584, 101)
        Me.SecondGroup.TabIndex = 4
        Me.SecondGroup.TabStop = False
        Me.SecondGroup.Text = ""
        Me.SecondGroup.Visible = False
        '
        'SecondButton
        '
        Me.SecondButton.BackColor = System.Drawing.SystemColors.Control
        Me.SecondButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondButton.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondButton.Location = New System.Drawing.Point(308, 804)
        Me.SecondButton.Name = "SecondButton"
        Me.SecondButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondButton.Size = New System.Drawing.Size(38, 25)
        Me.SecondButton.TabIndex = 3
        Me.SecondButton.Text = "+"
        Me.SecondButton.UseVisualStyleBackColor = False
        Me.SecondButton.Visible = False
        '
        'ThirdButton
        '
        Me.ThirdButton.BackColor = System.Drawing.SystemColors.Control
        Me.ThirdButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ThirdButton.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThirdButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ThirdButton.Location = New System.Drawing.Point(168, 808)
        Me.ThirdButton.Name = "Btn_Delta0"
        Me.ThirdButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThirdButton.Size = New System.Drawing.Size(38, 25)
        Me.ThirdButton.TabIndex = 2
        Me.ThirdButton.Text = "x"
        Me.ThirdButton.UseVisualStyleBackColor = False
        Me.ThirdButton.Visible = False
        '
        'InputBox
        '
        Me.InputBox.AcceptsReturn = True
        Me.InputBox.BackColor = System.Drawing.SystemColors.Window
        Me.InputBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.InputBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputBox.ForeColor = System.Drawing.Color.Black
        Me.InputBox.Location = New System.Drawing.Point(159, 25)
        Me.InputBox.MaxLength = 0
        Me.InputBox.Name = "TextBox22"
        Me.InputBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InputBox.Size = New System.Drawing.Size(133, 22)
        Me.InputBox.TabIndex = 0
        '
        'HintLabel
        '
        Me.HintLabel.AutoSize = True
        Me.HintLabel.BackColor = System.Drawing.SystemColors.Control
        Me.HintLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.HintLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HintLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HintLabel.Location = New System.Drawing.Point(15, 34)
        Me.HintLabel.Name = "HintLabel"
        Me.HintLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HintLabel.Size = New System.Drawing.Size(112, 13)
        Me.HintLabel.TabIndex = 1
        Me.HintLabel.Tag = ""
        Me.HintLabel.Text = ""
        '
        'NavTree
        '
        Me.NavTree.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.NavTree.HideSelection = False
        Me.NavTree.HotTracking = True
        Me.NavTree.ImageIndex = 0
        Me.NavTree.ImageList = Me.Images
        Me.NavTree.Location = New System.Drawing.Point(18, 58)
        Me.NavTree.Name = "NavTree"
        Me.NavTree.SelectedImageIndex = 0
        Me.NavTree.Size = New System.Drawing.Size(274, 300)
        Me.NavTree.TabIndex = 73
        '
        'Images
        '
        ' The list's four pictures (its ImageStream) are not in the project: blank placeholders.
        Me.Images.Images.AddRange({New System.Drawing.Bitmap(16, 16), New System.Drawing.Bitmap(16, 16), New System.Drawing.Bitmap(16, 16), New System.Drawing.Bitmap(16, 16)})
        Me.Images.TransparentColor = System.Drawing.Color.Transparent
        Me.Images.Images.SetKeyName(0, "3068.bmp")
        Me.Images.Images.SetKeyName(1, "3844.bmp")
        Me.Images.Images.SetKeyName(2, "6396.bmp")
        Me.Images.Images.SetKeyName(3, "6397.bmp")
        '
        'FilterBox
        '
        Me.FilterBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FilterBox.FormattingEnabled = True
        Me.FilterBox.Location = New System.Drawing.Point(368, 26)
        Me.FilterBox.Name = "cboVersion"
        Me.FilterBox.Size = New System.Drawing.Size(189, 21)
        Me.FilterBox.TabIndex = 77
        '
        'OkButton2
        '
        Me.OkButton2.Location = New System.Drawing.Point(563, 25)
        Me.OkButton2.Name = "Button12"
        Me.OkButton2.Size = New System.Drawing.Size(237, 22)
        Me.OkButton2.TabIndex = 78
        Me.OkButton2.Tag = "1717"
        Me.OkButton2.Text = "Check Version"
        Me.OkButton2.UseVisualStyleBackColor = True
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(815, 709)
        Me.Controls.Add(Me.OkButton2)
        Me.Controls.Add(Me.FilterBox)
        Me.Controls.Add(Me.SummaryGrid)
        Me.Controls.Add(Me.DetailGrid)
        Me.Controls.Add(Me.ResultGrid)
        Me.Controls.Add(Me.NavTree)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OptionsGroup)
        Me.Controls.Add(Me.ConnectionGroup)
        Me.Controls.Add(Me.LoggingGroup)
        Me.Controls.Add(Me.BrowseButton)
        Me.Controls.Add(Me.ApplyButton)
        Me.Controls.Add(Me.ResetButton)
        Me.Controls.Add(Me.TestButton)
        Me.Controls.Add(Me.RefreshButton)
        Me.Controls.Add(Me.FirstGroup)
        Me.Controls.Add(Me.FirstButton)
        Me.Controls.Add(Me.SecondGroup)
        Me.Controls.Add(Me.SecondButton)
        Me.Controls.Add(Me.ThirdButton)
        Me.Controls.Add(Me.InputBox)
        Me.Controls.Add(Me.HintLabel)
        Me.Controls.Add(Me.MainMenu)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(11, 17)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CheckVersionEventArgs"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "1672"
        Me.Text = "-"
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        CType(Me.SummaryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResultGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FirstGroup.ResumeLayout(False)
        Me.FirstGroup.PerformLayout()
        Me.AdvancedGroup.ResumeLayout(False)
        Me.AdvancedGroup.PerformLayout()
        Me.DetailsGroup.ResumeLayout(False)
        Me.DetailsGroup.PerformLayout()
        Me.ResultsGroup.ResumeLayout(False)
        Me.ResultsGroup.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
