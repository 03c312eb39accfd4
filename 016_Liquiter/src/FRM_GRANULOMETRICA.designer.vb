<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_GRANULOMETRICA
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

    Public WithEvents Pict_Esporta As System.Windows.Forms.Panel
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents PushButtonReport As System.Windows.Forms.Button
    Public WithEvents PushButton1 As System.Windows.Forms.Button
    Public WithEvents TbPesoCampione As System.Windows.Forms.TextBox
    Public WithEvents gr As System.Windows.Forms.Label
    Public WithEvents lblPesoIniziale As System.Windows.Forms.Label
    Public WithEvents Label14_panel As System.Windows.Forms.Label
    Public WithEvents Image2 As System.Windows.Forms.PictureBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_GRANULOMETRICA))
        Me.Pict_Esporta = New System.Windows.Forms.Panel()
        Me.TXTextControl1 = New TXTextControl.TextControl()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.PushButtonReport = New System.Windows.Forms.Button()
        Me.PushButton1 = New System.Windows.Forms.Button()
        Me.TbPesoCampione = New System.Windows.Forms.TextBox()
        Me.gr = New System.Windows.Forms.Label()
        Me.lblPesoIniziale = New System.Windows.Forms.Label()
        Me.Label14_panel = New System.Windows.Forms.Label()
        Me.Image2 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.VSFlexGrid1 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1Chart1 = New C1.Win.C1Chart.C1Chart()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Pict_Esporta.SuspendLayout()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VSFlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pict_Esporta
        '
        Me.Pict_Esporta.BackColor = System.Drawing.SystemColors.Control
        Me.Pict_Esporta.Controls.Add(Me.TXTextControl1)
        Me.Pict_Esporta.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pict_Esporta.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pict_Esporta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pict_Esporta.Location = New System.Drawing.Point(81, 519)
        Me.Pict_Esporta.Name = "Pict_Esporta"
        Me.Pict_Esporta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pict_Esporta.Size = New System.Drawing.Size(531, 331)
        Me.Pict_Esporta.TabIndex = 5
        Me.Pict_Esporta.TabStop = True
        Me.Pict_Esporta.Visible = False
        '
        'TXTextControl1
        '
        Me.TXTextControl1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TXTextControl1.Location = New System.Drawing.Point(23, 23)
        Me.TXTextControl1.Name = "TXTextControl1"
        Me.TXTextControl1.PageMargins.Bottom = 79
        Me.TXTextControl1.PageMargins.Left = 79
        Me.TXTextControl1.PageMargins.Right = 79
        Me.TXTextControl1.PageMargins.Top = 79
        Me.TXTextControl1.Size = New System.Drawing.Size(285, 220)
        Me.TXTextControl1.TabIndex = 13
        Me.TXTextControl1.ViewMode = TXTextControl.ViewMode.PageView
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(848, 183)
        Me.Text1.MaxLength = 0
        Me.Text1.Multiline = True
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(627, 54)
        Me.Text1.TabIndex = 1
        Me.Text1.Text = "Text1"
        '
        'PushButtonReport
        '
        Me.PushButtonReport.BackColor = System.Drawing.SystemColors.Control
        Me.PushButtonReport.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButtonReport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PushButtonReport.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButtonReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButtonReport.Location = New System.Drawing.Point(120, 3)
        Me.PushButtonReport.Name = "PushButtonReport"
        Me.PushButtonReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButtonReport.Size = New System.Drawing.Size(71, 25)
        Me.PushButtonReport.TabIndex = 12
        Me.PushButtonReport.Text = "Report"
        Me.PushButtonReport.UseVisualStyleBackColor = False
        '
        'PushButton1
        '
        Me.PushButton1.BackColor = System.Drawing.SystemColors.Control
        Me.PushButton1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButton1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PushButton1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButton1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButton1.Location = New System.Drawing.Point(3, 3)
        Me.PushButton1.Name = "PushButton1"
        Me.PushButton1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButton1.Size = New System.Drawing.Size(111, 25)
        Me.PushButton1.TabIndex = 13
        Me.PushButton1.Text = "Calcola"
        Me.PushButton1.UseVisualStyleBackColor = False
        '
        'TbPesoCampione
        '
        Me.TbPesoCampione.AcceptsReturn = True
        Me.TbPesoCampione.BackColor = System.Drawing.SystemColors.Window
        Me.TbPesoCampione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TbPesoCampione.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbPesoCampione.ForeColor = System.Drawing.Color.Black
        Me.TbPesoCampione.Location = New System.Drawing.Point(194, 3)
        Me.TbPesoCampione.MaxLength = 0
        Me.TbPesoCampione.Name = "TbPesoCampione"
        Me.TbPesoCampione.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TbPesoCampione.Size = New System.Drawing.Size(66, 22)
        Me.TbPesoCampione.TabIndex = 16
        Me.TbPesoCampione.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'gr
        '
        Me.gr.AutoSize = True
        Me.gr.BackColor = System.Drawing.Color.White
        Me.gr.Cursor = System.Windows.Forms.Cursors.Default
        Me.gr.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gr.Location = New System.Drawing.Point(266, 6)
        Me.gr.Name = "gr"
        Me.gr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gr.Size = New System.Drawing.Size(18, 14)
        Me.gr.TabIndex = 17
        Me.gr.Text = "gr"
        '
        'lblPesoIniziale
        '
        Me.lblPesoIniziale.BackColor = System.Drawing.Color.White
        Me.lblPesoIniziale.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPesoIniziale.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPesoIniziale.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPesoIniziale.Location = New System.Drawing.Point(4, 9)
        Me.lblPesoIniziale.Name = "lblPesoIniziale"
        Me.lblPesoIniziale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPesoIniziale.Size = New System.Drawing.Size(161, 16)
        Me.lblPesoIniziale.TabIndex = 15
        Me.lblPesoIniziale.Tag = "515"
        Me.lblPesoIniziale.Text = "Peso iniziale campione"
        '
        'Label14_panel
        '
        Me.Label14_panel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label14_panel, 2)
        Me.Label14_panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14_panel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14_panel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label14_panel.Location = New System.Drawing.Point(3, 3)
        Me.Label14_panel.Margin = New System.Windows.Forms.Padding(3)
        Me.Label14_panel.Name = "Label14_panel"
        Me.Label14_panel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14_panel.Size = New System.Drawing.Size(589, 19)
        Me.Label14_panel.TabIndex = 14
        Me.Label14_panel.Tag = "442"
        Me.Label14_panel.Text = "Se la curva granulometrica è esterna ai fusi granulometrici il terreno non è susc" &
    "ettibile alla liquefazione"
        '
        'Image2
        '
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
        Me.Image2.Location = New System.Drawing.Point(848, 58)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(32, 32)
        Me.Image2.TabIndex = 20
        Me.Image2.TabStop = False
        Me.Image2.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(844, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(216, 23)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Curva granulometrica"
        Me.Label1.Visible = False
        '
        'VSFlexGrid1
        '
        Me.VSFlexGrid1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.VSFlexGrid1.ColumnInfo = "6,1,0,0,0,105,Columns:"
        Me.VSFlexGrid1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VSFlexGrid1.Location = New System.Drawing.Point(3, 68)
        Me.VSFlexGrid1.Name = "VSFlexGrid1"
        Me.VSFlexGrid1.Rows.DefaultSize = 21
        Me.VSFlexGrid1.Size = New System.Drawing.Size(182, 133)
        Me.VSFlexGrid1.TabIndex = 22
        '
        'C1Chart1
        '
        Me.C1Chart1.BackColor = System.Drawing.Color.White
        Me.C1Chart1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.C1Chart1.Location = New System.Drawing.Point(317, 68)
        Me.C1Chart1.Name = "C1Chart1"
        Me.C1Chart1.PropBag = resources.GetString("C1Chart1.PropBag")
        Me.C1Chart1.Size = New System.Drawing.Size(377, 272)
        Me.C1Chart1.TabIndex = 23
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 42.79891!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 57.20109!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.C1Chart1, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14_panel, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.VSFlexGrid1, 0, 2)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(78, 24)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 64.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(736, 449)
        Me.TableLayoutPanel1.TabIndex = 24
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.PushButtonReport)
        Me.Panel2.Controls.Add(Me.PushButton1)
        Me.Panel2.Location = New System.Drawing.Point(317, 388)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(230, 42)
        Me.Panel2.TabIndex = 25
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblPesoIniziale)
        Me.Panel1.Controls.Add(Me.gr)
        Me.Panel1.Controls.Add(Me.TbPesoCampione)
        Me.Panel1.Location = New System.Drawing.Point(3, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(308, 32)
        Me.Panel1.TabIndex = 25
        '
        'FRM_GRANULOMETRICA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Pict_Esporta)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Image2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(10, 52)
        Me.Name = "FRM_GRANULOMETRICA"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Size = New System.Drawing.Size(1264, 915)
        Me.Pict_Esporta.ResumeLayout(False)
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VSFlexGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TXTextControl1 As TXTextControl.TextControl
    Friend WithEvents VSFlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1Chart1 As C1.Win.C1Chart.C1Chart
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel1 As Panel
End Class
