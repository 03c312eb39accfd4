<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemEditorForm
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Public HelpToolTip As System.Windows.Forms.ToolTip
    Public WithEvents ValueBox1 As System.Windows.Forms.TextBox
    Public WithEvents ItemComboBox As System.Windows.Forms.ComboBox
    Public WithEvents ValueBox2 As System.Windows.Forms.TextBox
    Public WithEvents ValueBox3 As System.Windows.Forms.TextBox
    Public WithEvents ValueBox4 As System.Windows.Forms.TextBox
    Public WithEvents ValueBox5 As System.Windows.Forms.TextBox
    Public WithEvents ValueBox6 As System.Windows.Forms.TextBox
    Public WithEvents ValueBox7 As System.Windows.Forms.TextBox
    Public WithEvents ValueBox8 As System.Windows.Forms.TextBox
    Public WithEvents ValueBox9 As System.Windows.Forms.TextBox
    Public WithEvents CaptionLabel1 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel2 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel3 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel4 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel5 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel6 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel7 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel8 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel9 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel10 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel11 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel12 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel13 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel14 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel15 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel16 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel17 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel18 As System.Windows.Forms.Label
    Public WithEvents CaptionLabel19 As System.Windows.Forms.Label
    Public WithEvents OptionsGroupBox As System.Windows.Forms.GroupBox
    Public WithEvents HelpButton As System.Windows.Forms.Button
    Public WithEvents ApplyButton As System.Windows.Forms.Button

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
    'Si può modificare in Progettazione Windows Form.
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.HelpToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.OptionsGroupBox = New System.Windows.Forms.GroupBox()
        Me.ValueBox1 = New System.Windows.Forms.TextBox()
        Me.ItemComboBox = New System.Windows.Forms.ComboBox()
        Me.ValueBox2 = New System.Windows.Forms.TextBox()
        Me.ValueBox3 = New System.Windows.Forms.TextBox()
        Me.ValueBox4 = New System.Windows.Forms.TextBox()
        Me.ValueBox5 = New System.Windows.Forms.TextBox()
        Me.ValueBox6 = New System.Windows.Forms.TextBox()
        Me.ValueBox7 = New System.Windows.Forms.TextBox()
        Me.ValueBox8 = New System.Windows.Forms.TextBox()
        Me.ValueBox9 = New System.Windows.Forms.TextBox()
        Me.CaptionLabel1 = New System.Windows.Forms.Label()
        Me.CaptionLabel2 = New System.Windows.Forms.Label()
        Me.CaptionLabel3 = New System.Windows.Forms.Label()
        Me.CaptionLabel4 = New System.Windows.Forms.Label()
        Me.CaptionLabel5 = New System.Windows.Forms.Label()
        Me.CaptionLabel6 = New System.Windows.Forms.Label()
        Me.CaptionLabel7 = New System.Windows.Forms.Label()
        Me.CaptionLabel8 = New System.Windows.Forms.Label()
        Me.CaptionLabel9 = New System.Windows.Forms.Label()
        Me.CaptionLabel10 = New System.Windows.Forms.Label()
        Me.CaptionLabel11 = New System.Windows.Forms.Label()
        Me.CaptionLabel12 = New System.Windows.Forms.Label()
        Me.CaptionLabel13 = New System.Windows.Forms.Label()
        Me.CaptionLabel14 = New System.Windows.Forms.Label()
        Me.CaptionLabel15 = New System.Windows.Forms.Label()
        Me.CaptionLabel16 = New System.Windows.Forms.Label()
        Me.CaptionLabel17 = New System.Windows.Forms.Label()
        Me.CaptionLabel18 = New System.Windows.Forms.Label()
        Me.CaptionLabel19 = New System.Windows.Forms.Label()
        Me.HelpButton = New System.Windows.Forms.Button()
        Me.ApplyButton = New System.Windows.Forms.Button()
        Me.OptionsGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'OptionsGroupBox
        '
        Me.OptionsGroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.OptionsGroupBox.Controls.Add(Me.ValueBox1)
        Me.OptionsGroupBox.Controls.Add(Me.ItemComboBox)
        Me.OptionsGroupBox.Controls.Add(Me.ValueBox2)
        Me.OptionsGroupBox.Controls.Add(Me.ValueBox3)
        Me.OptionsGroupBox.Controls.Add(Me.ValueBox4)
        Me.OptionsGroupBox.Controls.Add(Me.ValueBox5)
        Me.OptionsGroupBox.Controls.Add(Me.ValueBox6)
        Me.OptionsGroupBox.Controls.Add(Me.ValueBox7)
        Me.OptionsGroupBox.Controls.Add(Me.ValueBox8)
        Me.OptionsGroupBox.Controls.Add(Me.ValueBox9)
        Me.OptionsGroupBox.Controls.Add(Me.CaptionLabel1)
        Me.OptionsGroupBox.Controls.Add(Me.CaptionLabel2)
        Me.OptionsGroupBox.Controls.Add(Me.CaptionLabel3)
        Me.OptionsGroupBox.Controls.Add(Me.CaptionLabel4)
        Me.OptionsGroupBox.Controls.Add(Me.CaptionLabel5)
        Me.OptionsGroupBox.Controls.Add(Me.CaptionLabel6)
        Me.OptionsGroupBox.Controls.Add(Me.CaptionLabel7)
        Me.OptionsGroupBox.Controls.Add(Me.CaptionLabel8)
        Me.OptionsGroupBox.Controls.Add(Me.CaptionLabel9)
        Me.OptionsGroupBox.Controls.Add(Me.CaptionLabel10)
        Me.OptionsGroupBox.Controls.Add(Me.CaptionLabel11)
        Me.OptionsGroupBox.Controls.Add(Me.CaptionLabel12)
        Me.OptionsGroupBox.Controls.Add(Me.CaptionLabel13)
        Me.OptionsGroupBox.Controls.Add(Me.CaptionLabel14)
        Me.OptionsGroupBox.Controls.Add(Me.CaptionLabel15)
        Me.OptionsGroupBox.Controls.Add(Me.CaptionLabel16)
        Me.OptionsGroupBox.Controls.Add(Me.CaptionLabel17)
        Me.OptionsGroupBox.Controls.Add(Me.CaptionLabel18)
        Me.OptionsGroupBox.Controls.Add(Me.CaptionLabel19)
        Me.OptionsGroupBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionsGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionsGroupBox.Location = New System.Drawing.Point(8, 8)
        Me.OptionsGroupBox.Name = ResourceStrings.LookupString(26276)
        Me.OptionsGroupBox.Padding = New System.Windows.Forms.Padding(0)
        Me.OptionsGroupBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionsGroupBox.Size = New System.Drawing.Size(375, 337)
        Me.OptionsGroupBox.TabIndex = 13
        Me.OptionsGroupBox.TabStop = False
        Me.OptionsGroupBox.Tag = ResourceStrings.LookupString(26450)
        Me.OptionsGroupBox.Text = ResourceStrings.LookupString(26454)
        '
        'ValueBox1
        '
        Me.ValueBox1.AcceptsReturn = True
        Me.ValueBox1.BackColor = System.Drawing.SystemColors.Window
        Me.ValueBox1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ValueBox1.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueBox1.ForeColor = System.Drawing.Color.Black
        Me.ValueBox1.Location = New System.Drawing.Point(242, 176)
        Me.ValueBox1.MaxLength = 0
        Me.ValueBox1.Name = ResourceStrings.LookupString(26458)
        Me.ValueBox1.ReadOnly = True
        Me.ValueBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ValueBox1.Size = New System.Drawing.Size(60, 22)
        Me.ValueBox1.TabIndex = 6
        Me.ValueBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ItemComboBox
        '
        Me.ItemComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.ItemComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.ItemComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ItemComboBox.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemComboBox.ForeColor = System.Drawing.Color.Black
        Me.ItemComboBox.Location = New System.Drawing.Point(140, 26)
        Me.ItemComboBox.Name = ResourceStrings.LookupString(25981)
        Me.ItemComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ItemComboBox.Size = New System.Drawing.Size(162, 21)
        Me.ItemComboBox.TabIndex = 1
        '
        'ValueBox2
        '
        Me.ValueBox2.AcceptsReturn = True
        Me.ValueBox2.BackColor = System.Drawing.SystemColors.Window
        Me.ValueBox2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ValueBox2.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueBox2.ForeColor = System.Drawing.Color.Black
        Me.ValueBox2.Location = New System.Drawing.Point(242, 56)
        Me.ValueBox2.MaxLength = 0
        Me.ValueBox2.Name = ResourceStrings.LookupString(25929)
        Me.ValueBox2.ReadOnly = True
        Me.ValueBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ValueBox2.Size = New System.Drawing.Size(60, 22)
        Me.ValueBox2.TabIndex = 2
        Me.ValueBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ValueBox3
        '
        Me.ValueBox3.AcceptsReturn = True
        Me.ValueBox3.BackColor = System.Drawing.SystemColors.Window
        Me.ValueBox3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ValueBox3.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueBox3.ForeColor = System.Drawing.Color.Black
        Me.ValueBox3.Location = New System.Drawing.Point(242, 86)
        Me.ValueBox3.MaxLength = 0
        Me.ValueBox3.Name = ResourceStrings.LookupString(25840)
        Me.ValueBox3.ReadOnly = True
        Me.ValueBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ValueBox3.Size = New System.Drawing.Size(60, 22)
        Me.ValueBox3.TabIndex = 3
        Me.ValueBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ValueBox4
        '
        Me.ValueBox4.AcceptsReturn = True
        Me.ValueBox4.BackColor = System.Drawing.SystemColors.Window
        Me.ValueBox4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ValueBox4.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueBox4.ForeColor = System.Drawing.Color.Black
        Me.ValueBox4.Location = New System.Drawing.Point(242, 116)
        Me.ValueBox4.MaxLength = 0
        Me.ValueBox4.Name = ResourceStrings.LookupString(25802)
        Me.ValueBox4.ReadOnly = True
        Me.ValueBox4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ValueBox4.Size = New System.Drawing.Size(60, 22)
        Me.ValueBox4.TabIndex = 4
        Me.ValueBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ValueBox5
        '
        Me.ValueBox5.AcceptsReturn = True
        Me.ValueBox5.BackColor = System.Drawing.SystemColors.Window
        Me.ValueBox5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ValueBox5.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueBox5.ForeColor = System.Drawing.Color.Black
        Me.ValueBox5.Location = New System.Drawing.Point(242, 146)
        Me.ValueBox5.MaxLength = 0
        Me.ValueBox5.Name = ResourceStrings.LookupString(25925)
        Me.ValueBox5.ReadOnly = True
        Me.ValueBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ValueBox5.Size = New System.Drawing.Size(60, 22)
        Me.ValueBox5.TabIndex = 5
        Me.ValueBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ValueBox6
        '
        Me.ValueBox6.AcceptsReturn = True
        Me.ValueBox6.BackColor = System.Drawing.SystemColors.Window
        Me.ValueBox6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ValueBox6.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueBox6.ForeColor = System.Drawing.Color.Black
        Me.ValueBox6.Location = New System.Drawing.Point(242, 206)
        Me.ValueBox6.MaxLength = 0
        Me.ValueBox6.Name = ResourceStrings.LookupString(25735)
        Me.ValueBox6.ReadOnly = True
        Me.ValueBox6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ValueBox6.Size = New System.Drawing.Size(60, 22)
        Me.ValueBox6.TabIndex = 7
        Me.ValueBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ValueBox7
        '
        Me.ValueBox7.AcceptsReturn = True
        Me.ValueBox7.BackColor = System.Drawing.SystemColors.Window
        Me.ValueBox7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ValueBox7.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueBox7.ForeColor = System.Drawing.Color.Black
        Me.ValueBox7.Location = New System.Drawing.Point(242, 296)
        Me.ValueBox7.MaxLength = 0
        Me.ValueBox7.Name = ResourceStrings.LookupString(26484)
        Me.ValueBox7.ReadOnly = True
        Me.ValueBox7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ValueBox7.Size = New System.Drawing.Size(60, 22)
        Me.ValueBox7.TabIndex = 10
        Me.ValueBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ValueBox8
        '
        Me.ValueBox8.AcceptsReturn = True
        Me.ValueBox8.BackColor = System.Drawing.SystemColors.Window
        Me.ValueBox8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ValueBox8.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueBox8.ForeColor = System.Drawing.Color.Black
        Me.ValueBox8.Location = New System.Drawing.Point(242, 266)
        Me.ValueBox8.MaxLength = 0
        Me.ValueBox8.Name = ResourceStrings.LookupString(26434)
        Me.ValueBox8.ReadOnly = True
        Me.ValueBox8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ValueBox8.Size = New System.Drawing.Size(60, 22)
        Me.ValueBox8.TabIndex = 9
        Me.ValueBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ValueBox9
        '
        Me.ValueBox9.AcceptsReturn = True
        Me.ValueBox9.BackColor = System.Drawing.SystemColors.Window
        Me.ValueBox9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ValueBox9.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueBox9.ForeColor = System.Drawing.Color.Black
        Me.ValueBox9.Location = New System.Drawing.Point(242, 236)
        Me.ValueBox9.MaxLength = 0
        Me.ValueBox9.Name = ResourceStrings.LookupString(25923)
        Me.ValueBox9.ReadOnly = True
        Me.ValueBox9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ValueBox9.Size = New System.Drawing.Size(60, 22)
        Me.ValueBox9.TabIndex = 8
        Me.ValueBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CaptionLabel1
        '
        Me.CaptionLabel1.AutoSize = True
        Me.CaptionLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel1.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel1.Location = New System.Drawing.Point(306, 179)
        Me.CaptionLabel1.Name = ResourceStrings.LookupString(26383)
        Me.CaptionLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel1.Size = New System.Drawing.Size(40, 13)
        Me.CaptionLabel1.TabIndex = 35
        Me.CaptionLabel1.Text = ResourceStrings.LookupString(25638)
        '
        'CaptionLabel2
        '
        Me.CaptionLabel2.AutoSize = True
        Me.CaptionLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel2.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel2.Location = New System.Drawing.Point(16, 185)
        Me.CaptionLabel2.Name = ResourceStrings.LookupString(26368)
        Me.CaptionLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel2.Size = New System.Drawing.Size(149, 13)
        Me.CaptionLabel2.TabIndex = 34
        Me.CaptionLabel2.Tag = ResourceStrings.LookupString(26389)
        Me.CaptionLabel2.Text = ResourceStrings.LookupString(26473)
        '
        'CaptionLabel3
        '
        Me.CaptionLabel3.AutoSize = True
        Me.CaptionLabel3.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel3.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel3.Location = New System.Drawing.Point(16, 245)
        Me.CaptionLabel3.Name = ResourceStrings.LookupString(25664)
        Me.CaptionLabel3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel3.Size = New System.Drawing.Size(148, 13)
        Me.CaptionLabel3.TabIndex = 30
        Me.CaptionLabel3.Tag = ResourceStrings.LookupString(25688)
        Me.CaptionLabel3.Text = ResourceStrings.LookupString(25692)
        '
        'CaptionLabel4
        '
        Me.CaptionLabel4.AutoSize = True
        Me.CaptionLabel4.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel4.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel4.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel4.Location = New System.Drawing.Point(16, 275)
        Me.CaptionLabel4.Name = ResourceStrings.LookupString(26552)
        Me.CaptionLabel4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel4.Size = New System.Drawing.Size(132, 13)
        Me.CaptionLabel4.TabIndex = 29
        Me.CaptionLabel4.Tag = ResourceStrings.LookupString(25663)
        Me.CaptionLabel4.Text = ResourceStrings.LookupString(25651)
        '
        'CaptionLabel5
        '
        Me.CaptionLabel5.AutoSize = True
        Me.CaptionLabel5.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel5.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel5.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel5.Location = New System.Drawing.Point(16, 305)
        Me.CaptionLabel5.Name = ResourceStrings.LookupString(25626)
        Me.CaptionLabel5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel5.Size = New System.Drawing.Size(157, 13)
        Me.CaptionLabel5.TabIndex = 28
        Me.CaptionLabel5.Tag = ResourceStrings.LookupString(25618)
        Me.CaptionLabel5.Text = ResourceStrings.LookupString(25622)
        '
        'CaptionLabel6
        '
        Me.CaptionLabel6.AutoSize = True
        Me.CaptionLabel6.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel6.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel6.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel6.Location = New System.Drawing.Point(16, 215)
        Me.CaptionLabel6.Name = ResourceStrings.LookupString(25949)
        Me.CaptionLabel6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel6.Size = New System.Drawing.Size(157, 13)
        Me.CaptionLabel6.TabIndex = 27
        Me.CaptionLabel6.Tag = ResourceStrings.LookupString(25941)
        Me.CaptionLabel6.Text = ResourceStrings.LookupString(25769)
        '
        'CaptionLabel7
        '
        Me.CaptionLabel7.AutoSize = True
        Me.CaptionLabel7.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel7.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel7.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel7.Location = New System.Drawing.Point(16, 155)
        Me.CaptionLabel7.Name = ResourceStrings.LookupString(25739)
        Me.CaptionLabel7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel7.Size = New System.Drawing.Size(158, 13)
        Me.CaptionLabel7.TabIndex = 26
        Me.CaptionLabel7.Tag = ResourceStrings.LookupString(25731)
        Me.CaptionLabel7.Text = ResourceStrings.LookupString(26609)
        '
        'CaptionLabel8
        '
        Me.CaptionLabel8.AutoSize = True
        Me.CaptionLabel8.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel8.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel8.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel8.Location = New System.Drawing.Point(16, 125)
        Me.CaptionLabel8.Name = ResourceStrings.LookupString(26578)
        Me.CaptionLabel8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel8.Size = New System.Drawing.Size(162, 13)
        Me.CaptionLabel8.TabIndex = 25
        Me.CaptionLabel8.Tag = ResourceStrings.LookupString(26410)
        Me.CaptionLabel8.Text = ResourceStrings.LookupString(26414)
        '
        'CaptionLabel9
        '
        Me.CaptionLabel9.AutoSize = True
        Me.CaptionLabel9.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel9.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel9.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel9.Location = New System.Drawing.Point(16, 95)
        Me.CaptionLabel9.Name = ResourceStrings.LookupString(26544)
        Me.CaptionLabel9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel9.Size = New System.Drawing.Size(124, 13)
        Me.CaptionLabel9.TabIndex = 24
        Me.CaptionLabel9.Tag = ResourceStrings.LookupString(26504)
        Me.CaptionLabel9.Text = ResourceStrings.LookupString(26508)
        '
        'CaptionLabel10
        '
        Me.CaptionLabel10.AutoSize = True
        Me.CaptionLabel10.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel10.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel10.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel10.Location = New System.Drawing.Point(16, 65)
        Me.CaptionLabel10.Name = ResourceStrings.LookupString(26518)
        Me.CaptionLabel10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel10.Size = New System.Drawing.Size(110, 13)
        Me.CaptionLabel10.TabIndex = 23
        Me.CaptionLabel10.Tag = ResourceStrings.LookupString(26600)
        Me.CaptionLabel10.Text = ResourceStrings.LookupString(26604)
        '
        'CaptionLabel11
        '
        Me.CaptionLabel11.AutoSize = True
        Me.CaptionLabel11.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel11.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel11.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel11.Location = New System.Drawing.Point(16, 34)
        Me.CaptionLabel11.Name = ResourceStrings.LookupString(25752)
        Me.CaptionLabel11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel11.Size = New System.Drawing.Size(81, 13)
        Me.CaptionLabel11.TabIndex = 22
        Me.CaptionLabel11.Tag = ResourceStrings.LookupString(25832)
        Me.CaptionLabel11.Text = ResourceStrings.LookupString(25836)
        '
        'CaptionLabel12
        '
        Me.CaptionLabel12.AutoSize = True
        Me.CaptionLabel12.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel12.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel12.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel12.Location = New System.Drawing.Point(306, 59)
        Me.CaptionLabel12.Name = ResourceStrings.LookupString(25855)
        Me.CaptionLabel12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel12.Size = New System.Drawing.Size(49, 13)
        Me.CaptionLabel12.TabIndex = 21
        Me.CaptionLabel12.Text = ResourceStrings.LookupString(25868)
        '
        'CaptionLabel13
        '
        Me.CaptionLabel13.AutoSize = True
        Me.CaptionLabel13.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel13.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel13.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel13.Location = New System.Drawing.Point(306, 89)
        Me.CaptionLabel13.Name = ResourceStrings.LookupString(25875)
        Me.CaptionLabel13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel13.Size = New System.Drawing.Size(49, 13)
        Me.CaptionLabel13.TabIndex = 20
        Me.CaptionLabel13.Text = ResourceStrings.LookupString(25868)
        '
        'CaptionLabel14
        '
        Me.CaptionLabel14.AutoSize = True
        Me.CaptionLabel14.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel14.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel14.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel14.Location = New System.Drawing.Point(306, 119)
        Me.CaptionLabel14.Name = ResourceStrings.LookupString(25812)
        Me.CaptionLabel14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel14.Size = New System.Drawing.Size(17, 13)
        Me.CaptionLabel14.TabIndex = 19
        Me.CaptionLabel14.Text = ResourceStrings.LookupString(25912)
        '
        'CaptionLabel15
        '
        Me.CaptionLabel15.AutoSize = True
        Me.CaptionLabel15.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel15.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel15.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel15.Location = New System.Drawing.Point(306, 149)
        Me.CaptionLabel15.Name = ResourceStrings.LookupString(25645)
        Me.CaptionLabel15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel15.Size = New System.Drawing.Size(40, 13)
        Me.CaptionLabel15.TabIndex = 18
        Me.CaptionLabel15.Text = ResourceStrings.LookupString(25638)
        '
        'CaptionLabel16
        '
        Me.CaptionLabel16.AutoSize = True
        Me.CaptionLabel16.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel16.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel16.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel16.Location = New System.Drawing.Point(307, 209)
        Me.CaptionLabel16.Name = ResourceStrings.LookupString(25718)
        Me.CaptionLabel16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel16.Size = New System.Drawing.Size(17, 13)
        Me.CaptionLabel16.TabIndex = 17
        Me.CaptionLabel16.Text = ResourceStrings.LookupString(25912)
        '
        'CaptionLabel17
        '
        Me.CaptionLabel17.AutoSize = True
        Me.CaptionLabel17.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel17.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel17.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel17.Location = New System.Drawing.Point(306, 239)
        Me.CaptionLabel17.Name = ResourceStrings.LookupString(25679)
        Me.CaptionLabel17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel17.Size = New System.Drawing.Size(44, 13)
        Me.CaptionLabel17.TabIndex = 16
        Me.CaptionLabel17.Text = ResourceStrings.LookupString(25795)
        '
        'CaptionLabel18
        '
        Me.CaptionLabel18.AutoSize = True
        Me.CaptionLabel18.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel18.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel18.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel18.Location = New System.Drawing.Point(306, 269)
        Me.CaptionLabel18.Name = ResourceStrings.LookupString(25818)
        Me.CaptionLabel18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel18.Size = New System.Drawing.Size(44, 13)
        Me.CaptionLabel18.TabIndex = 15
        Me.CaptionLabel18.Text = ResourceStrings.LookupString(25795)
        '
        'CaptionLabel19
        '
        Me.CaptionLabel19.AutoSize = True
        Me.CaptionLabel19.BackColor = System.Drawing.SystemColors.Control
        Me.CaptionLabel19.Cursor = System.Windows.Forms.Cursors.Default
        Me.CaptionLabel19.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionLabel19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel19.Location = New System.Drawing.Point(306, 299)
        Me.CaptionLabel19.Name = ResourceStrings.LookupString(25811)
        Me.CaptionLabel19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CaptionLabel19.Size = New System.Drawing.Size(17, 13)
        Me.CaptionLabel19.TabIndex = 14
        Me.CaptionLabel19.Text = ResourceStrings.LookupString(25912)
        '
        'HelpButton
        '
        Me.HelpButton.BackColor = System.Drawing.SystemColors.Control
        Me.HelpButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.HelpButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.HelpButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(25916), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpButton.Location = New System.Drawing.Point(12, 361)
        Me.HelpButton.Name = ResourceStrings.LookupString(25910)
        Me.HelpButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpButton.Size = New System.Drawing.Size(39, 25)
        Me.HelpButton.TabIndex = 12
        Me.HelpButton.Text = ResourceStrings.LookupString(25870)
        Me.HelpButton.UseVisualStyleBackColor = False
        Me.HelpButton.Visible = False
        '
        'ApplyButton
        '
        Me.ApplyButton.BackColor = System.Drawing.SystemColors.Control
        Me.ApplyButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ApplyButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ApplyButton.Font = New System.Drawing.Font(ResourceStrings.LookupString(25916), 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplyButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ApplyButton.Location = New System.Drawing.Point(308, 351)
        Me.ApplyButton.Name = ResourceStrings.LookupString(25876)
        Me.ApplyButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApplyButton.Size = New System.Drawing.Size(75, 25)
        Me.ApplyButton.TabIndex = 11
        Me.ApplyButton.Tag = ResourceStrings.LookupString(25953)
        Me.ApplyButton.Text = ResourceStrings.LookupString(25957)
        Me.ApplyButton.UseVisualStyleBackColor = False
        '
        'ItemEditorForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(397, 388)
        Me.Controls.Add(Me.OptionsGroupBox)
        Me.Controls.Add(Me.HelpButton)
        Me.Controls.Add(Me.ApplyButton)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font(ResourceStrings.LookupString(25860), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(444, 389)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ResourceStrings.LookupString(26290)
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = ResourceStrings.LookupString(26450)
        Me.Text = ResourceStrings.LookupString(26454)
        Me.OptionsGroupBox.ResumeLayout(False)
        Me.OptionsGroupBox.PerformLayout()
        Me.ResumeLayout(False)
    End Sub
End Class
