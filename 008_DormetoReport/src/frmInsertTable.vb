''' <summary>
''' Inserisci tabella: chiede righe e colonne e aggiunge la tabella al documento Tx nella
''' posizione corrente; restituisce OK solo se la tabella è stata inserita.
''' </summary>
Friend Class frmInsertTable
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The document to add the table to; it must be set before OK is clicked.
    ''' </summary>
    Public Tx As TXTextControl.TextControl

    ''' <summary>
    ''' The range is 1 to 100 rows (20 columns below), with 2 × 2 as the default.
    ''' </summary>
    Friend NumericRighe As New NumericUpDown With {.Minimum = 1, .Maximum = 100, .Value = 2, .Location = New Point(110, 12)}
    Friend NumericColonne As New NumericUpDown With {.Minimum = 1, .Maximum = 20, .Value = 2, .Location = New Point(110, 42)}
    ''' <summary>
    ''' OK sets no DialogResult of its own, so the click handler decides the result.
    ''' </summary>
    Friend WithEvents ButtonOK As New Button With {.Text = "OK", .Location = New Point(20, 80)}
    Friend ButtonAnnulla As New Button With {.Text = "Annulla", .Location = New Point(120, 80), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Me.Text = ClassTraduzione.lr(35, "Inserisci tabella")
        Me.ClientSize = New Size(240, 120)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Controls.Add(New Label With {.Text = "Righe", .Location = New Point(12, 14), .AutoSize = True})
        Me.Controls.Add(New Label With {.Text = "Colonne", .Location = New Point(12, 44), .AutoSize = True})
        Me.Controls.AddRange(New Control() {NumericRighe, NumericColonne, ButtonOK, ButtonAnnulla})
        Me.AcceptButton = ButtonOK
        Me.CancelButton = ButtonAnnulla
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonOK.Click
        ' The table goes in only if the document allows it and Add reports success; the decimal
        ' values of the spinners become whole numbers.
        If Tx.Tables.CanAdd AndAlso Tx.Tables.Add(CInt(NumericRighe.Value), CInt(NumericColonne.Value)) Then
            Me.DialogResult = DialogResult.OK
        Else
            ' Cancel still closes the dialog, and it tells the caller that no table was added.
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

End Class
