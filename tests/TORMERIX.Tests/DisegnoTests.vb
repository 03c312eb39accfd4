Imports TORMERIX
Imports Xunit

Public Class DisegnoTests

    <Fact>
    Public Sub Modello_DrawnInTheViewWithTheCursorCoordinatesInTheStatusBar()
        Using p As New Programma()
            p.Finestra.NewDocument("", False)
            ' The view as the main window's start-up makes it.
            RibbonHelper.DrawingHost.InitializeDocument(p.Finestra.DrawingView, False)
            ' A ground profile of three surface points.
            With ReportUtilities.ProjectInfo.Surface
                ReDim .Points(3)
                .Points(1).OffsetValue = 0 : .Points(1).Elevation = 0
                .Points(2).OffsetValue = 4 : .Points(2).Elevation = 3
                .Points(3).OffsetValue = 10 : .Points(3).Elevation = 3
            End With
            RibbonHelper.RefreshView()
            Dim entita = p.Finestra.DrawingView.ActiveDocument.ActiveLayOut.Entities
            ' The profile, its base line and the 13 node markers of the model.
            Assert.True(entita.Count >= 15, CStr(entita.Count))
            RibbonHelper.DrawingHost.PanView()
            RibbonHelper.DrawingHost.CancelCommand()

            Dim v = p.Finestra.DrawingView
            p.Chiama("HandleMouseMove", v, New MouseEventArgs(MouseButtons.None, 0, 10, 10, 0))
            Assert.Matches("\d", p.Finestra.FirstTextBox.Text)
        End Using
    End Sub

End Class
