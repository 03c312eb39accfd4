<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ColorPickerForm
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Public HintToolTip As System.Windows.Forms.ToolTip
    Public Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Public PickerDialog As System.Windows.Forms.ColorDialog
    Public WithEvents OkButton As System.Windows.Forms.Button
    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ColorPickerForm))
        Me.HintToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.CancelButton = New System.Windows.Forms.Button
        Me.PickerDialog = New System.Windows.Forms.ColorDialog
        Me.OkButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'CancelButton
        '
        Me.CancelButton.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CancelButton.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancelButton.Location = New System.Drawing.Point(152, 216)
        Me.CancelButton.Name = "Button2"
        Me.CancelButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CancelButton.Size = New System.Drawing.Size(65, 20)
        Me.CancelButton.TabIndex = 2
        Me.CancelButton.Tag = "11"
        Me.CancelButton.Text = "CHIUDI"
        Me.CancelButton.UseVisualStyleBackColor = False
        '
        'OkButton
        '
        Me.OkButton.BackColor = System.Drawing.SystemColors.Control
        Me.OkButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.OkButton.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OkButton.Location = New System.Drawing.Point(84, 216)
        Me.OkButton.Name = "Button1"
        Me.OkButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OkButton.Size = New System.Drawing.Size(65, 20)
        Me.OkButton.TabIndex = 1
        Me.OkButton.Tag = "1"
        Me.OkButton.Text = "1"
        Me.OkButton.UseVisualStyleBackColor = False
        '
        'Form_Localizza_Utente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(278, 264)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(683, 483)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Localizza_Utente"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "22"
        Me.Text = "LOCALIZZAZIONE DATI"
        Me.ResumeLayout(False)

    End Sub
End Class
