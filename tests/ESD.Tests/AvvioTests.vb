Imports System.IO
Imports ESD
Imports Xunit

''' <summary>
''' Starts the program unlicensed and checks its first state: the start-up message, the first tab,
''' and an empty project with no file name. It also checks that the four required safety-factor
''' boxes of the general data tab are not clipped by any of their containers.
''' </summary>
Public Class AvvioTests

    <Fact>
    Public Sub Avvio_MdiStartsUnlicensedWithAnEmptyProjectOnTheLocalizationTab()
        Using p As New Programma()
            ' The licence check of the start throws here (hidden strings) and the start's Catch shows it.
            Assert.Contains(p.Messaggi, Function(m) m.Contains("RenbeRel"))
            Assert.Equal(0, p.Mdi.C1DockingTab1.SelectedIndex)
            ' Appending "" turns a Nothing file name into "", so both count as no file.
            Assert.Equal("", p.Progetto.FileName & "")
            Assert.Equal("0", p.Mdi.UserControlGeometria2.TBH.Text)
            ' Joining the errors lets a failure message list them all.
            Assert.Equal("", String.Join("//", p.Errori.Select(Function(x) x.ToString())))
        End Using
    End Sub

    <Fact>
    Public Sub DatiGenerali_TheFourRequiredSafetyFactorBoxesLieWithinTheVisibleArea()
        Using p As New Programma()
            p.Scheda(1)
            With p.Mdi.UserControlDatiGenerali2
                For Each box In { .TB_FS_SP, .TB_FS_SV, .TB_FS_SRS, .TB_FS_SF}
                    Dim c As Control = box.Parent
                    Do Until c Is p.Mdi
                        ' Each ancestor up to the main window must hold the box's whole screen
                        ' rectangle. The failure message names the box and the container that cuts
                        ' it.
                        Assert.True(c.RectangleToScreen(c.ClientRectangle).Contains(box.RectangleToScreen(box.ClientRectangle)), box.Name & " outside " & c.Name)
                        c = c.Parent
                    Loop
                Next
            End With
        End Using
    End Sub

End Class
