Imports TORMERIX
Imports Xunit

''' <summary>
''' Checks that a project comes back whole from its file, and how the save prompt works on close.
''' </summary>
Public Class ProgettoTests

    <Fact>
    Public Sub NuovoSalvaApri_TheProjectComesBackFromItsFile()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "tormerix-test.prj")
        Using p As New Programma()
            Assert.True(p.Finestra.NewDocument("", False))
            ' A new document has layers up to index 10.
            Assert.Equal(10, UBound(FrameSolver.Model.Layers))
            FrameSolver.Model.Layers(2).LayerName = "strato"
            ReportUtilities.SlopeData.Discharge = 12.5
            ReportUtilities.ProjectInfo.bje = New Date(2020, 5, 4)
            ' A successful save also records the file as the current ProjectName.
            Assert.True(p.Finestra.SaveProject(file))
            Assert.Equal(file, ReportUtilities.ProjectName)

            ' A second new document resets the values, so the later checks prove that they came
            ' from the file.
            Assert.True(p.Finestra.NewDocument("", False))
            Assert.Equal(0.0, ReportUtilities.SlopeData.Discharge)
            Assert.True(p.Finestra.LoadProject(file, True))
            Assert.Equal("strato", FrameSolver.Model.Layers(2).LayerName)
            Assert.Equal(12.5, ReportUtilities.SlopeData.Discharge)
            Assert.Equal(New Date(2020, 5, 4), ReportUtilities.ProjectInfo.bje)
            ' A loaded layer gets a Stresses array with upper bound 6.
            Assert.Equal(6, UBound(FrameSolver.Model.Layers(2).Stresses))
        End Using
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub Chiudi_CancelAtTheSavePromptKeepsTheWindowOpen()
        Using p As New Programma()
            p.Finestra.NewDocument("", False)
            ' A project with changes not saved; the user cancels the save prompt.
            ReportUtilities.ShowGrid = True
            ' Risposta is the answer the helper's timer gives the next message box.
            p.Risposta = DialogResult.Cancel
            p.Finestra.Close()
            Assert.Single(p.Messaggi)
            ' After one prompt, Cancel leaves the window open and visible.
            Assert.False(p.Finestra.IsDisposed)
            Assert.True(p.Finestra.Visible)
            ' The shared answer and the changed flag are reset so that later tests do not start
            ' with unsaved changes.
            p.Risposta = DialogResult.No
            ReportUtilities.ShowGrid = False
        End Using
    End Sub

End Class
