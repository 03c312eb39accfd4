Imports TORMERIX
Imports Xunit

''' <summary>
''' Opens the layer editor from the main window and checks that its tree matches the project's
''' layers.
''' </summary>
Public Class StratiTests

    <Fact>
    Public Sub EditorStrati_OpensOnTheProjectLayersWithTheirImages()
        Using p As New Programma()
            p.Finestra.NewDocument("", False)
            FrameSolver.Model.Layers(1).LayerName = "limo"
            p.Finestra.ShowDependencyWindow(p.Finestra, EventArgs.Empty)
            Application.DoEvents()
            Dim editor = TORMERIX.My.MyProject.Forms.MainForm
            Assert.True(editor.Visible)
            Dim strati = editor.NavTree.Nodes(0).Nodes
            ' There is one tree node per layer; the count equals the upper bound, so layers start
            ' at 1 and node 0 is Layers(1).
            Assert.Equal(UBound(FrameSolver.Model.Layers), strati.Count)
            Assert.Equal("limo", strati(0).Text)
            ' Unsaved data: every layer shows image 0 of the list.
            Assert.Equal(0, strati(0).ImageIndex)
            Assert.Equal(4, editor.NavTree.ImageList.Images.Count)
            ' Closed here so that the shared editor form is not left open for other tests.
            editor.Close()
        End Using
    End Sub

End Class
