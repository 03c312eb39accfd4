' A modal-style dialog edits the GCadText passed in through TextObj. Load copies its font to the
' text box and sets Tag to "Cancel". Only the confirm button writes the typed text and angle back
' and clears Tag, so the caller can check Tag after closing. The preset buttons only fill the
' angle field.
Imports System.Windows.Forms

Public Class InsertText
    ''' <summary>
    ''' Must be assigned before the form loads, because Load reads its Font.
    ''' </summary>
    Public TextObj As DormeToCad.Objects.GCadText


    Private Sub InsertText_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.TextBox1.Font = TextObj.Font
        TextObj.Tag = "Cancel"
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextObj.Text = Me.TextBox1.Text
        ' Val reads leading digits and ignores the rest, so "45abc" gives 45 and "abc" gives 0.
        TextObj.Angle = Val(txSizeF.Text)
        TextObj.Tag = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing here leaves Tag as "Cancel".
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Me.Close()
    End Sub

    Private Sub bt0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt0.Click
        Me.txSizeF.Text = "0"
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.txSizeF.Text = "45"
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.txSizeF.Text = "90"
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.txSizeF.Text = "135"
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.txSizeF.Text = "180"
    End Sub
End Class
