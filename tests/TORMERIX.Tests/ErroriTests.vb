Imports TORMERIX
Imports Xunit

''' <summary>
''' Checks that the channel dialog refuses to calculate when no discharge is given.
''' </summary>
Public Class ErroriTests

    <Fact>
    Public Sub Idraulica_NoDischargeGetsTheMessageAndNoCalculation()
        Using p As New Programma()
            p.Finestra.NewDocument("", False)
            ReportUtilities.SlopeData.BottomWidth = 4
            ReportUtilities.SlopeData.ReachLength = 1000
            ReportUtilities.ProjectInfo.Roughness = 0.02
            Dim dialogo = TORMERIX.My.MyProject.Forms.SettingsForm
            dialogo.Show()
            Application.DoEvents()
            dialogo.SaveButton.PerformClick()
            dialogo.Close()
            ' Saving without a discharge shows exactly one message, leaves Result1 at zero and
            ' does not mark the project as changed.
            Assert.Single(p.Messaggi)
            Assert.Equal(0.0, ReportUtilities.ProjectInfo.Result1)
            Assert.False(ReportUtilities.ShowGrid)
        End Using
    End Sub

End Class
