''' <summary>
''' Finestra "Vai a ...": elenca i segnalibri dell'indice e porta il report aperto su quello scelto.
''' </summary>
Friend Class FormSegnalibri
    Inherits System.Windows.Forms.Form

    Friend WithEvents ListBoxSegnalibri As New ListBox With {.Dock = DockStyle.Fill}
    Friend WithEvents ButtonVai As New Button With {.Dock = DockStyle.Bottom, .Text = "Vai a ..."}

    Public Sub New()
        ' Translated title with an Italian fallback.
        Me.Text = ClassTraduzione.lr(53, "Segnalibro")
        Me.Size = New Size(300, 400)
        Me.FormBorderStyle = FormBorderStyle.SizableToolWindow
        Me.Controls.Add(ListBoxSegnalibri)
        Me.Controls.Add(ButtonVai)
        Dim Idx As ClassIndice = ClassIndice.getInstance
        For cont As Integer = 1 To Idx.CountElenco
            ' Each indent level adds three spaces, so level 2 is shown after six. Line breaks are
            ' removed so that each title fits on one row of the list.
            ListBoxSegnalibri.Items.Add(Space(3 * Idx.GetIndent(cont)) & Idx.GetTitolo(cont).Replace(vbNewLine, ""))
        Next
    End Sub

    Private Sub Vai(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonVai.Click, ListBoxSegnalibri.DoubleClick
        ' Nothing is selected, for example when the list is empty.
        If ListBoxSegnalibri.SelectedIndex < 0 Then Exit Sub
        ' List rows are 0-based and the index is 1-based, so row 0 is entry 1.
        Dim FieldID As Integer = ClassIndice.getInstance.GetFieldID(ListBoxSegnalibri.SelectedIndex + 1)
        ' Every open FormOutput is moved to the bookmark, not only the first one found.
        For Each Frm As Form In Application.OpenForms
            If TypeOf Frm Is FormOutput Then
                DirectCast(Frm, FormOutput).TextControl1.Focus()
                DirectCast(Frm, FormOutput).SelectBookmark(DirectCast(Frm, FormOutput).TextControl1, FieldID)
            End If
        Next
    End Sub

End Class
