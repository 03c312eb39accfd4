<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DCStatusBar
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
        Me.Status1 = New System.Windows.Forms.StatusStrip()
        Me.stsCoordinates = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stsExtents = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Status1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Status1
        '
        Me.Status1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stsCoordinates, Me.stsExtents})
        Me.Status1.Location = New System.Drawing.Point(0, -2)
        Me.Status1.Name = "Status1"
        Me.Status1.Size = New System.Drawing.Size(755, 22)
        Me.Status1.TabIndex = 8
        Me.Status1.Text = "StatusStrip1"
        '
        'stsCoordinates
        '
        Me.stsCoordinates.Name = "stsCoordinates"
        Me.stsCoordinates.Size = New System.Drawing.Size(71, 17)
        Me.stsCoordinates.Text = "Coordinates"
        Me.stsCoordinates.ToolTipText = "Coordinate at mouse"
        '
        'stsExtents
        '
        Me.stsExtents.Name = "stsExtents"
        Me.stsExtents.Size = New System.Drawing.Size(44, 17)
        Me.stsExtents.Text = "Extents"
        Me.stsExtents.ToolTipText = "Draw Extents"
        '
        'DCStatusBar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Status1)
        Me.Name = "DCStatusBar"
        Me.Size = New System.Drawing.Size(755, 20)
        Me.Status1.ResumeLayout(False)
        Me.Status1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Status1 As System.Windows.Forms.StatusStrip
    Friend WithEvents stsCoordinates As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents stsExtents As System.Windows.Forms.ToolStripStatusLabel

End Class
