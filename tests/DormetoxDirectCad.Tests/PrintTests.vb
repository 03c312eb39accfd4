Imports Dormeto.xDirectCad
Imports Dormeto.xDirectCad.DormeToCad.Objects
Imports Xunit

Public Class PrintTests

    <Fact>
    Public Sub PrintForm_CountsThePages_AndTheTrialFlagBlocksPrinting()
        Using h As New CadHost
            h.Doc.AddLine(0, 0, 100, 50, Color.Black)
            Dim page = h.Doc.getAllObjects()
            Using frm As New GCadPrint(h.Doc, New List(Of List(Of GCadObjBase)) From {page, page, page})
                Assert.Equal("1 / 3", frm.Controls.Find("PageCounter", True)(0).Text)
                Assert.True(frm.Controls.Find("B_Print", True)(0).Enabled)
            End Using
            h.Canvas.Trial = True
            Using frm As New GCadPrint(h.Doc, "IT")
                Assert.Equal("Anteprima di stampa", frm.Text)
                Assert.False(frm.Controls.Find("B_Print", True)(0).Enabled)
            End Using
        End Using
    End Sub

End Class
