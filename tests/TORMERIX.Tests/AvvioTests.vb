Imports TORMERIX
Imports Xunit

Public Class AvvioTests

    <Fact>
    Public Sub Main_SplashThenTheMainWindowWithItsRibbonAndStatusBarUnlicensed()
        Dim vista As Boolean
        Dim richieste As Integer
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               ' Closing asks whether to save a project with changes: No.
                               For Each m As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   If m.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) IsNot Nothing Then
                                       richieste += 1
                                       m.DialogResult = DialogResult.No
                                       m.Close()
                                   End If
                               Next
                               Dim f = Application.OpenForms.OfType(Of MainForm2).FirstOrDefault()
                               If f IsNot Nothing AndAlso f.Visible AndAlso Not vista Then
                                   vista = True
                                   Assert.True(f.MainRibbon.Tabs.Count > 0)
                                   Assert.True(f.MainStatusBar.LeftPaneItems.Count > 0)
                                   ' Closed after the tick, so this timer can answer the save prompt.
                                   f.BeginInvoke(New MethodInvoker(AddressOf f.Close))
                               End If
                           End Sub
        ' A project with changes not saved.
        ReportUtilities.ShowGrid = True
        t.Start()
        Module_Main.Main()
        t.Dispose()
        Assert.True(vista)
        Assert.Equal(1, richieste)
        ' The licence check reads hidden strings and throws: nothing is activated.
        Assert.ThrowsAny(Of Exception)(Function() ClassRegistrazione.LicenzaGPA_WP.Activated)
    End Sub

End Class
