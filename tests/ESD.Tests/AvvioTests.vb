Imports System.IO
Imports ESD
Imports Xunit

Public Class AvvioTests

    <Fact>
    Public Sub Avvio_MdiStartsUnlicensedWithAnEmptyProjectOnTheLocalizationTab()
        Using p As New Programma()
            ' The licence check of the start throws here (hidden strings) and the start's Catch shows it.
            Assert.Contains(p.Messaggi, Function(m) m.Contains("RenbeRel"))
            Assert.Equal(0, p.Mdi.C1DockingTab1.SelectedIndex)
            Assert.Equal("", p.Progetto.FileName & "")
            Assert.Equal("0", p.Mdi.UserControlGeometria2.TBH.Text)
            Assert.Equal("", String.Join("//", p.Errori.Select(Function(x) x.ToString())))
        End Using
    End Sub

End Class
