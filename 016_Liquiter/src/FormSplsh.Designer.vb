<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSplsh
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSplsh))
        Me.LabelInfoGen = New System.Windows.Forms.Label()
        Me.LabelProductName = New System.Windows.Forms.Label()
        Me.C1Button1 = New C1.Win.C1Input.C1Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.LabelCodeArt = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelVMaior = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.C1Button1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelInfoGen
        '
        Me.LabelInfoGen.AutoSize = True
        Me.LabelInfoGen.BackColor = System.Drawing.Color.Transparent
        Me.LabelInfoGen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInfoGen.ForeColor = System.Drawing.Color.White
        Me.LabelInfoGen.Location = New System.Drawing.Point(191, 9)
        Me.LabelInfoGen.Name = "LabelInfoGen"
        Me.LabelInfoGen.Size = New System.Drawing.Size(43, 13)
        Me.LabelInfoGen.TabIndex = 17
        Me.LabelInfoGen.Text = "[INFO]"
        Me.LabelInfoGen.Visible = False
        '
        'LabelProductName
        '
        Me.LabelProductName.BackColor = System.Drawing.Color.Transparent
        Me.LabelProductName.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProductName.ForeColor = System.Drawing.Color.White
        Me.LabelProductName.Location = New System.Drawing.Point(8, 87)
        Me.LabelProductName.Name = "LabelProductName"
        Me.LabelProductName.Size = New System.Drawing.Size(500, 33)
        Me.LabelProductName.TabIndex = 16
        Me.LabelProductName.Text = "Easy MASW"
        Me.LabelProductName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C1Button1
        '
        Me.C1Button1.Location = New System.Drawing.Point(455, 224)
        Me.C1Button1.Name = "C1Button1"
        Me.C1Button1.Size = New System.Drawing.Size(36, 23)
        Me.C1Button1.TabIndex = 20
        Me.C1Button1.Text = "Ok"
        Me.C1Button1.UseVisualStyleBackColor = True
        Me.C1Button1.Visible = False
        Me.C1Button1.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(14, 25)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(161, 50)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 24
        Me.PictureBox3.TabStop = False
        '
        'LabelCodeArt
        '
        Me.LabelCodeArt.BackColor = System.Drawing.Color.Transparent
        Me.LabelCodeArt.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodeArt.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelCodeArt.Location = New System.Drawing.Point(340, 9)
        Me.LabelCodeArt.MaximumSize = New System.Drawing.Size(340, 100)
        Me.LabelCodeArt.Name = "LabelCodeArt"
        Me.LabelCodeArt.Size = New System.Drawing.Size(162, 21)
        Me.LabelCodeArt.TabIndex = 25
        Me.LabelCodeArt.Text = "ID: 12 - V: 2016.11.2.3"
        Me.LabelCodeArt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(11, 177)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(491, 35)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Copyright laws protect this product. Unauthorized reproduction and or distributio" &
    "n will lead to civil and penal prosecution"
        '
        'LabelVMaior
        '
        Me.LabelVMaior.BackColor = System.Drawing.Color.Transparent
        Me.LabelVMaior.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVMaior.ForeColor = System.Drawing.Color.White
        Me.LabelVMaior.Location = New System.Drawing.Point(-3, 129)
        Me.LabelVMaior.Name = "LabelVMaior"
        Me.LabelVMaior.Size = New System.Drawing.Size(519, 33)
        Me.LabelVMaior.TabIndex = 28
        Me.LabelVMaior.Text = "2016"
        Me.LabelVMaior.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkGray
        Me.Label2.Location = New System.Drawing.Point(12, 234)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(118, 13)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Please wait: Starting..."
        '
        'FormSplsh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(514, 259)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LabelVMaior)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LabelCodeArt)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.C1Button1)
        Me.Controls.Add(Me.LabelInfoGen)
        Me.Controls.Add(Me.LabelProductName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "FormSplsh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        CType(Me.C1Button1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelInfoGen As Label
    Friend WithEvents LabelProductName As Label
    Friend WithEvents C1Button1 As C1.Win.C1Input.C1Button
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents LabelCodeArt As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents LabelVMaior As Label
    Friend WithEvents Label2 As Label
End Class
