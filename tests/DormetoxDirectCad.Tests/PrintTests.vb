Imports Dormeto.xDirectCad
Imports Dormeto.xDirectCad.DormeToCad.Objects
Imports Xunit

''' <summary>
''' Drives the print preview form. With three empty pages it must step from the first page to the
''' second with printing enabled. With the canvas in trial mode, the Italian form must start with
''' its print button disabled.
''' </summary>
Public Class PrintTests

    <Fact>
    Public Sub PreviewStepsThroughThePages_AndTheTrialFlagBlocksPrinting()
        Using h As New CadHost
            ' Pages with no objects, which an unlicensed canvas can still show.
            Dim pages As New List(Of List(Of GCadObjBase)) From {New List(Of GCadObjBase), New List(Of GCadObjBase), New List(Of GCadObjBase)}
            Dim seen As New List(Of String), ticks As Integer = 0
            h.OnDialog = Sub(f)
                             If TypeOf f Is GCadPrint Then
                                 ticks += 1
                                 ' Each visit records the page counter and whether B_Print is
                                 ' enabled.
                                 seen.Add(f.Controls.Find("PageCounter", True)(0).Text & " " & f.Controls.Find("B_Print", True)(0).Enabled)
                                 If ticks = 1 Then CType(f.Controls.Find("NextButton", True)(0), Button).PerformClick()
                                 ' On the first visit Next is pressed and the form stays open. On
                                 ' the second visit the form is closed, so exactly two entries are
                                 ' recorded.
                                 If ticks < 2 Then Return
                             End If
                             f.Close()
                         End Sub
            Using frm As New GCadPrint(h.Doc, pages)
                frm.ShowDialog()
            End Using
            Assert.Equal({"1 / 3 True", "2 / 3 True"}, seen)

            h.Canvas.Trial = True
            ' The language-code constructor sets the Italian title, and the form need not be shown
            ' to check the button.
            Using frm As New GCadPrint(h.Doc, "IT")
                Assert.Equal("Anteprima di stampa", frm.Text)
                Assert.False(frm.Controls.Find("B_Print", True)(0).Enabled)
            End Using
        End Using
    End Sub

End Class
