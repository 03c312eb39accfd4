Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSplsh
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New Global.System.ComponentModel.Container()
        Dim resources As Global.System.ComponentModel.ComponentResourceManager = New Global.System.ComponentModel.ComponentResourceManager(GetType(FormSplsh))
        Me.LabelInfoGen = New Global.System.Windows.Forms.Label()
        Me.LabelProductName = New Global.System.Windows.Forms.Label()
        Me.ImageList1 = New Global.System.Windows.Forms.ImageList(Me.components)
        Me.PictureBox3 = New Global.System.Windows.Forms.PictureBox()
        Me.LabelCodeArt = New Global.System.Windows.Forms.Label()
        Me.Label1 = New Global.System.Windows.Forms.Label()
        Me.LabelVMaior = New Global.System.Windows.Forms.Label()
        Me.Label2 = New Global.System.Windows.Forms.Label()
        CType(Me.PictureBox3, Global.System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelInfoGen
        '
        Me.LabelInfoGen.AutoSize = True
        Me.LabelInfoGen.BackColor = Global.System.Drawing.Color.Transparent
        Me.LabelInfoGen.Font = New Global.System.Drawing.Font("Microsoft Sans Serif", 8.25!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInfoGen.ForeColor = Global.System.Drawing.Color.White
        Me.LabelInfoGen.Location = New Global.System.Drawing.Point(191, 9)
        Me.LabelInfoGen.Name = "LabelInfoGen"
        Me.LabelInfoGen.Size = New Global.System.Drawing.Size(43, 13)
        Me.LabelInfoGen.TabIndex = 17
        Me.LabelInfoGen.Text = "Label4"
        Me.LabelInfoGen.Visible = False
        '
        'LabelProductName
        '
        Me.LabelProductName.BackColor = Global.System.Drawing.Color.Transparent
        Me.LabelProductName.Font = New Global.System.Drawing.Font("Microsoft Sans Serif", 20.25!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProductName.ForeColor = Global.System.Drawing.Color.White
        Me.LabelProductName.Location = New Global.System.Drawing.Point(8, 87)
        Me.LabelProductName.Name = "LabelProductName"
        Me.LabelProductName.Size = New Global.System.Drawing.Size(500, 33)
        Me.LabelProductName.TabIndex = 16
        Me.LabelProductName.Text = "Product Name"
        Me.LabelProductName.TextAlign = Global.System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = Global.System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New Global.System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = Global.System.Drawing.Color.Transparent
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), Global.System.Drawing.Image)
        Me.PictureBox3.Location = New Global.System.Drawing.Point(14, 25)
        Me.PictureBox3.Margin = New Global.System.Windows.Forms.Padding(2)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New Global.System.Drawing.Size(161, 50)
        Me.PictureBox3.SizeMode = Global.System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 24
        Me.PictureBox3.TabStop = False
        '
        'LabelCodeArt
        '
        Me.LabelCodeArt.BackColor = Global.System.Drawing.Color.Transparent
        Me.LabelCodeArt.Font = New Global.System.Drawing.Font("Microsoft Sans Serif", 7.8!, Global.System.Drawing.FontStyle.Regular, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodeArt.ForeColor = Global.System.Drawing.Color.DarkGray
        Me.LabelCodeArt.Location = New Global.System.Drawing.Point(340, 9)
        Me.LabelCodeArt.MaximumSize = New Global.System.Drawing.Size(340, 100)
        Me.LabelCodeArt.Name = "LabelCodeArt"
        Me.LabelCodeArt.Size = New Global.System.Drawing.Size(162, 21)
        Me.LabelCodeArt.TabIndex = 25
        Me.LabelCodeArt.Text = "Studio Lumen - TERRAPROVE"
        Me.LabelCodeArt.TextAlign = Global.System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.ForeColor = Global.System.Drawing.Color.White
        Me.Label1.Location = New Global.System.Drawing.Point(11, 177)
        Me.Label1.Margin = New Global.System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New Global.System.Drawing.Size(491, 35)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Vers. 2017.0.0.1"
        '
        'LabelVMaior
        '
        Me.LabelVMaior.BackColor = Global.System.Drawing.Color.Transparent
        Me.LabelVMaior.Font = New Global.System.Drawing.Font("Microsoft Sans Serif", 20.25!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVMaior.ForeColor = Global.System.Drawing.Color.White
        Me.LabelVMaior.Location = New Global.System.Drawing.Point(-3, 129)
        Me.LabelVMaior.Name = "LabelVMaior"
        Me.LabelVMaior.Size = New Global.System.Drawing.Size(519, 33)
        Me.LabelVMaior.TabIndex = 28
        Me.LabelVMaior.Text = "GeoLogSM - ESD TERRAPROVE"
        Me.LabelVMaior.TextAlign = Global.System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New Global.System.Drawing.Font("Microsoft Sans Serif", 8.25!, Global.System.Drawing.FontStyle.Regular, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = Global.System.Drawing.Color.DarkGray
        Me.Label2.Location = New Global.System.Drawing.Point(12, 234)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New Global.System.Drawing.Size(118, 13)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "www.softwarehouse.example   tel 555 010 0199"
        '
        'FormSplsh
        '
        Me.AutoScaleDimensions = New Global.System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = Global.System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = Global.System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.BackgroundImageLayout = Global.System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New Global.System.Drawing.Size(514, 259)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LabelVMaior)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LabelCodeArt)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.LabelInfoGen)
        Me.Controls.Add(Me.LabelProductName)
        Me.FormBorderStyle = Global.System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "FormSplsh"
        Me.StartPosition = Global.System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        CType(Me.PictureBox3, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelInfoGen As Label
    Friend WithEvents LabelProductName As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents LabelCodeArt As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents LabelVMaior As Label
    Friend WithEvents Label2 As Label
End Class
