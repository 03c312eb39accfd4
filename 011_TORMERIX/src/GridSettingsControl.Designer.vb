<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class GridSettingsControl
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    Public WithEvents SaveButton As System.Windows.Forms.Button
    Public WithEvents ToolButtonB As System.Windows.Forms.Button
    Public WithEvents ToolButtonC As System.Windows.Forms.Button
    Public WithEvents ToolButtonD As System.Windows.Forms.Button
    Public WithEvents ToolButtonE As System.Windows.Forms.Button
    Public WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents MainGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Public WithEvents PrimaryColorButton As System.Windows.Forms.Button
    Public WithEvents SecondaryColorButton As System.Windows.Forms.Button
    Friend WithEvents DetailGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Public WithEvents CancelButton As System.Windows.Forms.Button
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GridSettingsControl))
        Me._toolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.ToolButtonB = New System.Windows.Forms.Button()
        Me.ToolButtonC = New System.Windows.Forms.Button()
        Me.ToolButtonD = New System.Windows.Forms.Button()
        Me.ToolButtonE = New System.Windows.Forms.Button()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.MainGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.PrimaryColorButton = New System.Windows.Forms.Button()
        Me.SecondaryColorButton = New System.Windows.Forms.Button()
        Me.DetailGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.MainSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.InfoButton = New System.Windows.Forms.Button()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.HeaderLabel = New System.Windows.Forms.Label()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainer.Panel1.SuspendLayout()
        Me.MainSplitContainer.Panel2.SuspendLayout()
        Me.MainSplitContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'SaveButton
        '
        Me.SaveButton.BackColor = System.Drawing.SystemColors.Control
        Me.SaveButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveButton.Location = New System.Drawing.Point(198, 282)
        Me.SaveButton.Name = "btnSave"
        Me.SaveButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveButton.Size = New System.Drawing.Size(80, 26)
        Me.SaveButton.TabIndex = 5
        Me.SaveButton.Text = "Aggiorna"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'ToolButtonB
        '
        Me.ToolButtonB.BackColor = System.Drawing.SystemColors.Control
        Me.ToolButtonB.Cursor = System.Windows.Forms.Cursors.Default
        Me.ToolButtonB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolButtonB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolButtonB.Location = New System.Drawing.Point(687, 147)
        Me.ToolButtonB.Name = "btnIMPIANTO"
        Me.ToolButtonB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolButtonB.Size = New System.Drawing.Size(67, 24)
        Me.ToolButtonB.TabIndex = 4
        Me.ToolButtonB.Text = "allarga"
        Me.ToolButtonB.UseVisualStyleBackColor = False
        Me.ToolButtonB.Visible = False
        '
        'ToolButtonC
        '
        Me.ToolButtonC.BackColor = System.Drawing.SystemColors.Control
        Me.ToolButtonC.Cursor = System.Windows.Forms.Cursors.Default
        Me.ToolButtonC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolButtonC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolButtonC.Location = New System.Drawing.Point(700, 35)
        Me.ToolButtonC.Name = "btnNEXT"
        Me.ToolButtonC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolButtonC.Size = New System.Drawing.Size(49, 25)
        Me.ToolButtonC.TabIndex = 3
        Me.ToolButtonC.Text = "next"
        Me.ToolButtonC.UseVisualStyleBackColor = False
        Me.ToolButtonC.Visible = False
        '
        'ToolButtonD
        '
        Me.ToolButtonD.BackColor = System.Drawing.SystemColors.Control
        Me.ToolButtonD.Cursor = System.Windows.Forms.Cursors.Default
        Me.ToolButtonD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolButtonD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolButtonD.Location = New System.Drawing.Point(687, 121)
        Me.ToolButtonD.Name = "btnSECOND"
        Me.ToolButtonD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolButtonD.Size = New System.Drawing.Size(67, 24)
        Me.ToolButtonD.TabIndex = 2
        Me.ToolButtonD.Text = "»"
        Me.ToolButtonD.UseVisualStyleBackColor = False
        Me.ToolButtonD.Visible = False
        '
        'ToolButtonE
        '
        Me.ToolButtonE.BackColor = System.Drawing.SystemColors.Control
        Me.ToolButtonE.Cursor = System.Windows.Forms.Cursors.Default
        Me.ToolButtonE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolButtonE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolButtonE.Location = New System.Drawing.Point(687, 95)
        Me.ToolButtonE.Name = "btnLAST"
        Me.ToolButtonE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolButtonE.Size = New System.Drawing.Size(67, 24)
        Me.ToolButtonE.TabIndex = 0
        Me.ToolButtonE.Text = "ultimo"
        Me.ToolButtonE.UseVisualStyleBackColor = False
        Me.ToolButtonE.Visible = False
        '
        'StatusLabel
        '
        Me.StatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.StatusLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.StatusLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StatusLabel.Location = New System.Drawing.Point(3, 494)
        Me.StatusLabel.Name = "lblPOS"
        Me.StatusLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StatusLabel.Size = New System.Drawing.Size(115, 22)
        Me.StatusLabel.TabIndex = 9
        Me.StatusLabel.Text = "Label1"
        '
        'MainGrid
        '
        Me.MainGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.MainGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.MainGrid.ColumnInfo = "2,2,0,0,0;" & Global.Microsoft.VisualBasic.ChrW(9) & "Colonna1" & Global.Microsoft.VisualBasic.ChrW(9) & "   100" & Global.Microsoft.VisualBasic.ChrW(9) & "Colonna01" & Global.Microsoft.VisualBasic.ChrW(9) & ";||"
        Me.MainGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.MainGrid.Location = New System.Drawing.Point(3, 22)
        Me.MainGrid.Name = "FlexAltriDati"
        Me.MainGrid.Rows.DefaultSize = 20
        Me.MainGrid.Size = New System.Drawing.Size(358, 249)
        Me.MainGrid.StyleInfo = resources.GetString("FlexAltriDati.StyleInfo")
        Me.MainGrid.TabIndex = 1
        '
        'PrimaryColorButton
        '
        Me.PrimaryColorButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrimaryColorButton.BackColor = System.Drawing.SystemColors.Control
        Me.PrimaryColorButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrimaryColorButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrimaryColorButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrimaryColorButton.Location = New System.Drawing.Point(37, 282)
        Me.PrimaryColorButton.Name = ""
        Me.PrimaryColorButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrimaryColorButton.Size = New System.Drawing.Size(36, 26)
        Me.PrimaryColorButton.TabIndex = 2
        Me.PrimaryColorButton.UseVisualStyleBackColor = False
        '
        'SecondaryColorButton
        '
        Me.SecondaryColorButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecondaryColorButton.BackColor = System.Drawing.SystemColors.Control
        Me.SecondaryColorButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondaryColorButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondaryColorButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondaryColorButton.Location = New System.Drawing.Point(37, 277)
        Me.SecondaryColorButton.Name = "btnExit"
        Me.SecondaryColorButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondaryColorButton.Size = New System.Drawing.Size(36, 26)
        Me.SecondaryColorButton.TabIndex = 4
        Me.SecondaryColorButton.UseVisualStyleBackColor = False
        '
        'DetailGrid
        '
        Me.DetailGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.DetailGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.DetailGrid.ColumnInfo = "2,2,0,0,0;" & Global.Microsoft.VisualBasic.ChrW(9) & "Colonna1" & Global.Microsoft.VisualBasic.ChrW(9) & "   100" & Global.Microsoft.VisualBasic.ChrW(9) & "Colonna01" & Global.Microsoft.VisualBasic.ChrW(9) & ";||"
        Me.DetailGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.DetailGrid.Location = New System.Drawing.Point(3, 22)
        Me.DetailGrid.Name = "FlexCostiAggiuntivi"
        Me.DetailGrid.Rows.DefaultSize = 20
        Me.DetailGrid.Size = New System.Drawing.Size(358, 248)
        Me.DetailGrid.StyleInfo = resources.GetString("FlexCostiAggiuntivi.StyleInfo")
        Me.DetailGrid.TabIndex = 3
        '
        'CancelButton
        '
        Me.CancelButton.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CancelButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancelButton.Location = New System.Drawing.Point(284, 282)
        Me.CancelButton.Name = "btnPRIMARY"
        Me.CancelButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CancelButton.Size = New System.Drawing.Size(64, 26)
        Me.CancelButton.TabIndex = 7
        Me.CancelButton.Tag = "primo"
        Me.CancelButton.Text = ""
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'MainSplitContainer
        '
        Me.MainSplitContainer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainSplitContainer.Location = New System.Drawing.Point(6, 3)
        Me.MainSplitContainer.Name = "SplitContainer1"
        Me.MainSplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'MainSplitContainer.Panel1
        '
        Me.MainSplitContainer.Panel1.Controls.Add(Me.InfoButton)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.TitleLabel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.MainGrid)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SecondaryColorButton)
        Me.MainSplitContainer.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'MainSplitContainer.Panel2
        '
        Me.MainSplitContainer.Panel2.Controls.Add(Me.HeaderLabel)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.CancelButton)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.PrimaryColorButton)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.DetailGrid)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.SaveButton)
        Me.MainSplitContainer.Size = New System.Drawing.Size(376, 630)
        Me.MainSplitContainer.SplitterDistance = 315
        Me.MainSplitContainer.TabIndex = 10
        '
        'InfoButton
        '
        Me.InfoButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.InfoButton.Location = New System.Drawing.Point(350, 3)
        Me.InfoButton.Name = "btnCOLOPRIMARIO"
        Me.InfoButton.Size = New System.Drawing.Size(16, 16)
        Me.InfoButton.TabIndex = 11
        Me.InfoButton.Text = "*"
        Me.InfoButton.UseVisualStyleBackColor = True
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.BackColor = System.Drawing.SystemColors.Control
        Me.TitleLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.TitleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TitleLabel.Location = New System.Drawing.Point(3, 6)
        Me.TitleLabel.Name = "Label1"
        Me.TitleLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TitleLabel.Size = New System.Drawing.Size(70, 13)
        Me.TitleLabel.TabIndex = 10
        Me.TitleLabel.Text = "Altri Dati"
        '
        'HeaderLabel
        '
        Me.HeaderLabel.AutoSize = True
        Me.HeaderLabel.BackColor = System.Drawing.SystemColors.Control
        Me.HeaderLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.HeaderLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HeaderLabel.Location = New System.Drawing.Point(3, 6)
        Me.HeaderLabel.Name = "Label2"
        Me.HeaderLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HeaderLabel.Size = New System.Drawing.Size(74, 13)
        Me.HeaderLabel.TabIndex = 11
        Me.HeaderLabel.Text = "Altri Dati"
        '
        'GridSettingsControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 30)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.MainSplitContainer)
        Me.Controls.Add(Me.ToolButtonB)
        Me.Controls.Add(Me.ToolButtonC)
        Me.Controls.Add(Me.ToolButtonD)
        Me.Controls.Add(Me.ToolButtonE)
        Me.Controls.Add(Me.StatusLabel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 29)
        Me.Name = "frmShowInfo"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Size = New System.Drawing.Size(395, 692)
        Me.Tag = "FRMSHOWINFO"
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitContainer.Panel1.ResumeLayout(False)
        Me.MainSplitContainer.Panel1.PerformLayout()
        Me.MainSplitContainer.Panel2.ResumeLayout(False)
        Me.MainSplitContainer.Panel2.PerformLayout()
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents InfoButton As System.Windows.Forms.Button
    Public WithEvents TitleLabel As System.Windows.Forms.Label
    Public WithEvents HeaderLabel As System.Windows.Forms.Label

End Class
