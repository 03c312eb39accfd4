Imports TORMERIX
Imports Xunit

Public Class AvvioTests

    <Fact>
    Public Sub Main_SplashThenTheMainWindowWithItsRibbonAndStatusBarUnlicensed()
        Dim vista As Boolean
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.OfType(Of MainForm2).FirstOrDefault()
                               If f IsNot Nothing AndAlso f.Visible AndAlso Not vista Then
                                   vista = True
                                   Assert.True(f.MainRibbon.Tabs.Count > 0)
                                   Assert.True(f.MainStatusBar.LeftPaneItems.Count > 0)
                                   f.Close()
                               End If
                           End Sub
        t.Start()
        Module_Main.Main()
        t.Dispose()
        Assert.True(vista)
        ' The licence check reads hidden strings and throws: nothing is activated.
        Assert.ThrowsAny(Of Exception)(Function() ClassRegistrazione.LicenzaGPA_WP.Activated)
    End Sub

End Class
