<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Commands
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txCmd = New System.Windows.Forms.TextBox()
        Me.lbDex = New System.Windows.Forms.Label()
        Me.bxHyst = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'txCmd
        '
        Me.txCmd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txCmd.Location = New System.Drawing.Point(3, 107)
        Me.txCmd.Name = "txCmd"
        Me.txCmd.Size = New System.Drawing.Size(507, 20)
        Me.txCmd.TabIndex = 0
        '
        'lbDex
        '
        Me.lbDex.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbDex.AutoSize = True
        Me.lbDex.Location = New System.Drawing.Point(3, 91)
        Me.lbDex.Name = "lbDex"
        Me.lbDex.Size = New System.Drawing.Size(41, 13)
        Me.lbDex.TabIndex = 1
        Me.lbDex.Text = "Pronto."
        '
        'bxHyst
        '
        Me.bxHyst.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bxHyst.FormattingEnabled = True
        Me.bxHyst.Location = New System.Drawing.Point(0, 3)
        Me.bxHyst.Name = "bxHyst"
        Me.bxHyst.Size = New System.Drawing.Size(510, 82)
        Me.bxHyst.TabIndex = 2
        '
        'Commands
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.bxHyst)
        Me.Controls.Add(Me.lbDex)
        Me.Controls.Add(Me.txCmd)
        Me.Name = "Commands"
        Me.Size = New System.Drawing.Size(510, 128)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txCmd As System.Windows.Forms.TextBox
    Friend WithEvents lbDex As System.Windows.Forms.Label
    Friend WithEvents bxHyst As System.Windows.Forms.ListBox

End Class
