<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FRM_CEDIMENTIPOSTSISMICI
    Inherits System.Windows.Forms.UserControl
    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_CEDIMENTIPOSTSISMICI))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Pict_Esporta = New System.Windows.Forms.Panel()
        Me.TXTextControl1 = New TXTextControl.TextControl()
        Me.PictB = New System.Windows.Forms.Panel()
        Me.ComboZoom = New System.Windows.Forms.ComboBox()
        Me.Lbzoom = New System.Windows.Forms.Label()
        Me.LbSalva = New System.Windows.Forms.Label()
        Me.LbEsci = New System.Windows.Forms.Label()
        Me.PushButtonReport = New System.Windows.Forms.Button()
        Me.PushButtonCalcola = New System.Windows.Forms.Button()
        Me.PushButtonControllaDati = New System.Windows.Forms.Button()
        Me.ComboBoxAutoreFS = New System.Windows.Forms.ComboBox()
        Me.CmDialog1Open = New System.Windows.Forms.OpenFileDialog()
        Me.CmDialog1Save = New System.Windows.Forms.SaveFileDialog()
        Me.CmDialog1Print = New System.Windows.Forms.PrintDialog()
        Me.LabelVersione = New System.Windows.Forms.Label()
        Me.Imageversione = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelCedTot = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label2_panel = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Fg3 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Fg2 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.grtemp = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Pict_Esporta.SuspendLayout()
        Me.PictB.SuspendLayout()
        CType(Me.Imageversione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Fg3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fg2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grtemp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pict_Esporta
        '
        Me.Pict_Esporta.BackColor = System.Drawing.SystemColors.Control
        Me.Pict_Esporta.Controls.Add(Me.TXTextControl1)
        Me.Pict_Esporta.Controls.Add(Me.PictB)
        Me.Pict_Esporta.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pict_Esporta.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pict_Esporta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pict_Esporta.Location = New System.Drawing.Point(494, 528)
        Me.Pict_Esporta.Name = "Pict_Esporta"
        Me.Pict_Esporta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pict_Esporta.Size = New System.Drawing.Size(496, 476)
        Me.Pict_Esporta.TabIndex = 5
        Me.Pict_Esporta.TabStop = True
        Me.Pict_Esporta.Visible = False
        '
        'TXTextControl1
        '
        Me.TXTextControl1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TXTextControl1.Location = New System.Drawing.Point(148, 61)
        Me.TXTextControl1.Name = "TXTextControl1"
        Me.TXTextControl1.PageMargins.Bottom = 79
        Me.TXTextControl1.PageMargins.Left = 79
        Me.TXTextControl1.PageMargins.Right = 79
        Me.TXTextControl1.PageMargins.Top = 79
        Me.TXTextControl1.Size = New System.Drawing.Size(294, 254)
        Me.TXTextControl1.TabIndex = 13
        Me.TXTextControl1.ViewMode = TXTextControl.ViewMode.PageView
        '
        'PictB
        '
        Me.PictB.BackColor = System.Drawing.SystemColors.Window
        Me.PictB.Controls.Add(Me.ComboZoom)
        Me.PictB.Controls.Add(Me.Lbzoom)
        Me.PictB.Controls.Add(Me.LbSalva)
        Me.PictB.Controls.Add(Me.LbEsci)
        Me.PictB.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PictB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PictB.Location = New System.Drawing.Point(5, 10)
        Me.PictB.Name = "PictB"
        Me.PictB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PictB.Size = New System.Drawing.Size(656, 15)
        Me.PictB.TabIndex = 6
        Me.PictB.TabStop = True
        '
        'ComboZoom
        '
        Me.ComboZoom.BackColor = System.Drawing.SystemColors.Window
        Me.ComboZoom.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboZoom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboZoom.ForeColor = System.Drawing.Color.Black
        Me.ComboZoom.Location = New System.Drawing.Point(125, 23)
        Me.ComboZoom.Name = "ComboZoom"
        Me.ComboZoom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboZoom.Size = New System.Drawing.Size(99, 22)
        Me.ComboZoom.TabIndex = 7
        Me.ComboZoom.Text = "ComboBox1"
        '
        'Lbzoom
        '
        Me.Lbzoom.BackColor = System.Drawing.Color.Transparent
        Me.Lbzoom.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbzoom.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbzoom.ForeColor = System.Drawing.Color.White
        Me.Lbzoom.Location = New System.Drawing.Point(70, 28)
        Me.Lbzoom.Name = "Lbzoom"
        Me.Lbzoom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbzoom.Size = New System.Drawing.Size(36, 16)
        Me.Lbzoom.TabIndex = 10
        Me.Lbzoom.Text = "Zoom"
        '
        'LbSalva
        '
        Me.LbSalva.BackColor = System.Drawing.Color.Transparent
        Me.LbSalva.Cursor = System.Windows.Forms.Cursors.Default
        Me.LbSalva.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbSalva.ForeColor = System.Drawing.Color.White
        Me.LbSalva.Location = New System.Drawing.Point(25, 28)
        Me.LbSalva.Name = "LbSalva"
        Me.LbSalva.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LbSalva.Size = New System.Drawing.Size(31, 16)
        Me.LbSalva.TabIndex = 9
        Me.LbSalva.Text = "Salva"
        '
        'LbEsci
        '
        Me.LbEsci.BackColor = System.Drawing.Color.Transparent
        Me.LbEsci.Cursor = System.Windows.Forms.Cursors.Default
        Me.LbEsci.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbEsci.ForeColor = System.Drawing.Color.White
        Me.LbEsci.Location = New System.Drawing.Point(250, 28)
        Me.LbEsci.Name = "LbEsci"
        Me.LbEsci.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LbEsci.Size = New System.Drawing.Size(46, 16)
        Me.LbEsci.TabIndex = 8
        Me.LbEsci.Text = "Chiudi"
        '
        'PushButtonReport
        '
        Me.PushButtonReport.BackColor = System.Drawing.SystemColors.Control
        Me.PushButtonReport.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButtonReport.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButtonReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButtonReport.Location = New System.Drawing.Point(257, 3)
        Me.PushButtonReport.Name = "PushButtonReport"
        Me.PushButtonReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButtonReport.Size = New System.Drawing.Size(67, 25)
        Me.PushButtonReport.TabIndex = 2
        Me.PushButtonReport.Text = "Report"
        Me.PushButtonReport.UseVisualStyleBackColor = False
        '
        'PushButtonCalcola
        '
        Me.PushButtonCalcola.BackColor = System.Drawing.SystemColors.Control
        Me.PushButtonCalcola.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButtonCalcola.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButtonCalcola.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButtonCalcola.Location = New System.Drawing.Point(142, 3)
        Me.PushButtonCalcola.Name = "PushButtonCalcola"
        Me.PushButtonCalcola.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButtonCalcola.Size = New System.Drawing.Size(110, 25)
        Me.PushButtonCalcola.TabIndex = 3
        Me.PushButtonCalcola.Text = "Calcola"
        Me.PushButtonCalcola.UseVisualStyleBackColor = False
        '
        'PushButtonControllaDati
        '
        Me.PushButtonControllaDati.BackColor = System.Drawing.SystemColors.Control
        Me.PushButtonControllaDati.Cursor = System.Windows.Forms.Cursors.Default
        Me.PushButtonControllaDati.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PushButtonControllaDati.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PushButtonControllaDati.Location = New System.Drawing.Point(3, 3)
        Me.PushButtonControllaDati.Name = "PushButtonControllaDati"
        Me.PushButtonControllaDati.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PushButtonControllaDati.Size = New System.Drawing.Size(133, 25)
        Me.PushButtonControllaDati.TabIndex = 4
        Me.PushButtonControllaDati.Text = "Controllo dati"
        Me.PushButtonControllaDati.UseVisualStyleBackColor = False
        Me.PushButtonControllaDati.Visible = False
        '
        'ComboBoxAutoreFS
        '
        Me.ComboBoxAutoreFS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxAutoreFS.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.SetColumnSpan(Me.ComboBoxAutoreFS, 2)
        Me.ComboBoxAutoreFS.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBoxAutoreFS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAutoreFS.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxAutoreFS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.ComboBoxAutoreFS.Location = New System.Drawing.Point(3, 23)
        Me.ComboBoxAutoreFS.Name = "ComboBoxAutoreFS"
        Me.ComboBoxAutoreFS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBoxAutoreFS.Size = New System.Drawing.Size(696, 22)
        Me.ComboBoxAutoreFS.TabIndex = 17
        '
        'LabelVersione
        '
        Me.LabelVersione.BackColor = System.Drawing.SystemColors.Control
        Me.LabelVersione.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelVersione.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVersione.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelVersione.Location = New System.Drawing.Point(947, 472)
        Me.LabelVersione.Name = "LabelVersione"
        Me.LabelVersione.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelVersione.Size = New System.Drawing.Size(221, 16)
        Me.LabelVersione.TabIndex = 16
        Me.LabelVersione.Text = "Label2"
        '
        'Imageversione
        '
        Me.Imageversione.Cursor = System.Windows.Forms.Cursors.Default
        Me.Imageversione.Image = CType(resources.GetObject("Imageversione.Image"), System.Drawing.Image)
        Me.Imageversione.Location = New System.Drawing.Point(920, 472)
        Me.Imageversione.Name = "Imageversione"
        Me.Imageversione.Size = New System.Drawing.Size(16, 16)
        Me.Imageversione.TabIndex = 18
        Me.Imageversione.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(219, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(20, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "cm"
        Me.Label1.Visible = False
        '
        'LabelCedTot
        '
        Me.LabelCedTot.BackColor = System.Drawing.SystemColors.Window
        Me.LabelCedTot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCedTot.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCedTot.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCedTot.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelCedTot.Location = New System.Drawing.Point(161, 11)
        Me.LabelCedTot.Name = "LabelCedTot"
        Me.LabelCedTot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelCedTot.Size = New System.Drawing.Size(52, 19)
        Me.LabelCedTot.TabIndex = 14
        Me.LabelCedTot.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LabelCedTot.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(3, 11)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(135, 14)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "Cedimento postsismico "
        Me.Label12.Visible = False
        '
        'Label2_panel
        '
        Me.Label2_panel.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2_panel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label2_panel, 2)
        Me.Label2_panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2_panel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2_panel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label2_panel.Location = New System.Drawing.Point(3, 3)
        Me.Label2_panel.Margin = New System.Windows.Forms.Padding(3)
        Me.Label2_panel.Name = "Label2_panel"
        Me.Label2_panel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2_panel.Size = New System.Drawing.Size(696, 14)
        Me.Label2_panel.TabIndex = 1
        Me.Label2_panel.Tag = "442"
        Me.Label2_panel.Text = "CEDIMENTI POST SISMICI"
        Me.Label2_panel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Fg3, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Fg2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBoxAutoreFS, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2_panel, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(21, 69)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.73399!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 82.26601!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 218.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 84.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(702, 419)
        Me.TableLayoutPanel1.TabIndex = 21
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.PushButtonReport)
        Me.Panel2.Controls.Add(Me.PushButtonCalcola)
        Me.Panel2.Controls.Add(Me.PushButtonControllaDati)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(283, 337)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(416, 79)
        Me.Panel2.TabIndex = 23
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.LabelCedTot)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 337)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(274, 79)
        Me.Panel1.TabIndex = 22
        '
        'Fg3
        '
        Me.Fg3.ColumnInfo = "8,1,0,0,0,105,Columns:"
        Me.Fg3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fg3.Location = New System.Drawing.Point(283, 119)
        Me.Fg3.Name = "Fg3"
        Me.Fg3.Rows.Count = 2000
        Me.Fg3.Rows.DefaultSize = 21
        Me.Fg3.Size = New System.Drawing.Size(240, 150)
        Me.Fg3.StyleInfo = resources.GetString("Fg3.StyleInfo")
        Me.Fg3.TabIndex = 22
        '
        'Fg2
        '
        Me.Fg2.ColumnInfo = "8,1,0,0,0,105,Columns:1{Width:84;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:71;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:90;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:89;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:92;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.Fg2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fg2.Location = New System.Drawing.Point(3, 119)
        Me.Fg2.Name = "Fg2"
        Me.Fg2.Rows.Count = 2000
        Me.Fg2.Rows.DefaultSize = 21
        Me.Fg2.Size = New System.Drawing.Size(239, 150)
        Me.Fg2.StyleInfo = resources.GetString("Fg2.StyleInfo")
        Me.Fg2.TabIndex = 22
        '
        'grtemp
        '
        Me.grtemp.ColumnInfo = "10,1,0,0,0,95,Columns:"
        Me.grtemp.Location = New System.Drawing.Point(920, 57)
        Me.grtemp.Name = "grtemp"
        Me.grtemp.Rows.DefaultSize = 19
        Me.grtemp.Size = New System.Drawing.Size(168, 299)
        Me.grtemp.TabIndex = 22
        Me.grtemp.Visible = False
        '
        'FRM_CEDIMENTIPOSTSISMICI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.grtemp)
        Me.Controls.Add(Me.Pict_Esporta)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.LabelVersione)
        Me.Controls.Add(Me.Imageversione)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "FRM_CEDIMENTIPOSTSISMICI"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Size = New System.Drawing.Size(1183, 849)
        Me.Pict_Esporta.ResumeLayout(False)
        Me.PictB.ResumeLayout(False)
        CType(Me.Imageversione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Fg3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fg2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grtemp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Public ToolTip1 As ToolTip
    Public WithEvents ComboZoom As ComboBox
    Public WithEvents Lbzoom As Label
    Public WithEvents LbSalva As Label
    Public WithEvents LbEsci As Label
    Public WithEvents PictB As Panel
    Public WithEvents Pict_Esporta As Panel


    Public WithEvents PushButtonReport As Button
    Public WithEvents PushButtonCalcola As Button
    Public WithEvents PushButtonControllaDati As Button
    Public WithEvents ComboBoxAutoreFS As ComboBox
    Public CmDialog1Open As OpenFileDialog
    Public CmDialog1Save As SaveFileDialog
    Public CmDialog1Print As PrintDialog
    Public WithEvents LabelVersione As Label
    Public WithEvents Imageversione As PictureBox
    Public WithEvents Label1 As Label
    Public WithEvents LabelCedTot As Label
    Public WithEvents Label12 As Label
    Public WithEvents Label2_panel As Label
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Fg3 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Fg2 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents grtemp As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents TXTextControl1 As TXTextControl.TextControl
End Class
