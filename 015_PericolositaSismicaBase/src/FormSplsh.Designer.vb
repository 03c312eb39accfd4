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
    Private components As System.ComponentModel.IContainer

    ' NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    ' Può essere modificata in Progettazione Windows Form.  
    ' Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSplsh))
        Me.LabelInfoProgress = New System.Windows.Forms.Label()
        Me.LabelInfoGen = New System.Windows.Forms.Label()
        Me.LabelProductName = New System.Windows.Forms.Label()
        Me.C1Button1 = New C1.Win.C1Input.C1Button()
        Me.LabelCodeArt = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Process1 = New System.Diagnostics.Process()
        Me.LabelVMaior = New System.Windows.Forms.Label()
        CType(Me.C1Button1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelInfoProgress
        '
        Me.LabelInfoProgress.AutoSize = True
        Me.LabelInfoProgress.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInfoProgress.ForeColor = System.Drawing.Color.Black
        Me.LabelInfoProgress.Location = New System.Drawing.Point(284, 289)
        Me.LabelInfoProgress.MaximumSize = New System.Drawing.Size(340, 100)
        Me.LabelInfoProgress.Name = "LabelInfoProgress"
        Me.LabelInfoProgress.Size = New System.Drawing.Size(180, 11)
        Me.LabelInfoProgress.TabIndex = 19
        Me.LabelInfoProgress.Text = "Please wait: Control key protection"
        Me.LabelInfoProgress.Visible = False
        '
        'LabelInfoGen
        '
        Me.LabelInfoGen.BackColor = System.Drawing.Color.Transparent
        Me.LabelInfoGen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInfoGen.ForeColor = System.Drawing.Color.White
        Me.LabelInfoGen.Location = New System.Drawing.Point(283, 227)
        Me.LabelInfoGen.Name = "LabelInfoGen"
        Me.LabelInfoGen.Size = New System.Drawing.Size(219, 22)
        Me.LabelInfoGen.TabIndex = 17
        Me.LabelInfoGen.Text = "[INFO]"
        Me.LabelInfoGen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelInfoGen.Visible = False
        '
        'LabelProductName
        '
        Me.LabelProductName.BackColor = System.Drawing.Color.Transparent
        Me.LabelProductName.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProductName.ForeColor = System.Drawing.Color.White
        Me.LabelProductName.Location = New System.Drawing.Point(0, 81)
        Me.LabelProductName.Name = "LabelProductName"
        Me.LabelProductName.Size = New System.Drawing.Size(511, 33)
        Me.LabelProductName.TabIndex = 16
        Me.LabelProductName.Text = "PRODUCT NAME"
        Me.LabelProductName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C1Button1
        '
        Me.C1Button1.Location = New System.Drawing.Point(470, 292)
        Me.C1Button1.Name = "C1Button1"
        Me.C1Button1.Size = New System.Drawing.Size(36, 23)
        Me.C1Button1.TabIndex = 20
        Me.C1Button1.Text = "Ok"
        Me.C1Button1.UseVisualStyleBackColor = True
        Me.C1Button1.Visible = False
        Me.C1Button1.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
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
        Me.LabelCodeArt.TabIndex = 21
        Me.LabelCodeArt.Text = "ID: 12 - V: 2016.11.2.3"
        Me.LabelCodeArt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(14, 19)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(161, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(11, 173)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(491, 35)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Copyright laws protect this product. Unauthorized reproduction and or distribution" &
    " will lead to civil and penal prosecution"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 5000
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkGray
        Me.Label2.Location = New System.Drawing.Point(11, 218)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Please wait: Starting"
        '
        'Process1
        '
        Me.Process1.StartInfo.Domain = ""
        Me.Process1.StartInfo.LoadUserProfile = False
        Me.Process1.StartInfo.Password = Nothing
        Me.Process1.StartInfo.StandardErrorEncoding = Nothing
        Me.Process1.StartInfo.StandardOutputEncoding = Nothing
        Me.Process1.StartInfo.UserName = ""
        Me.Process1.SynchronizingObject = Me
        '
        'LabelVMaior
        '
        Me.LabelVMaior.BackColor = System.Drawing.Color.Transparent
        Me.LabelVMaior.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVMaior.ForeColor = System.Drawing.Color.White
        Me.LabelVMaior.Location = New System.Drawing.Point(0, 127)
        Me.LabelVMaior.Name = "LabelVMaior"
        Me.LabelVMaior.Size = New System.Drawing.Size(511, 33)
        Me.LabelVMaior.TabIndex = 27
        Me.LabelVMaior.Text = "2016"
        Me.LabelVMaior.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FormSplsh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(514, 259)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelVMaior)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LabelCodeArt)
        Me.Controls.Add(Me.C1Button1)
        Me.Controls.Add(Me.LabelInfoProgress)
        Me.Controls.Add(Me.LabelInfoGen)
        Me.Controls.Add(Me.LabelProductName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "FormSplsh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        CType(Me.C1Button1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelInfoProgress As System.Windows.Forms.Label
    Friend WithEvents LabelInfoGen As System.Windows.Forms.Label
    Friend WithEvents LabelProductName As System.Windows.Forms.Label
    Friend WithEvents C1Button1 As C1.Win.C1Input.C1Button
    Friend WithEvents LabelCodeArt As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Label2 As Label
    Friend WithEvents Process1 As Diagnostics.Process
    Friend WithEvents LabelVMaior As Label
End Class
