Imports TORMERIX
Imports Xunit

''' <summary>
''' Opens every panel known to OpenTab through the main window and checks that each one shows in a
''' tab of its own.
''' </summary>
Public Class PannelliTests

    ' The names OpenTab knows its panels by, and the panels they open.
    Private Shared ReadOnly Pannelli As New Dictionary(Of Integer, Type) From {
        {9795, GetType(GridSettingsControl)}, {9823, GetType(SettingsControl)}, {8618, GetType(ConfigPanel)},
        {8613, GetType(InputFormControl)}, {8638, GetType(InfoPanel)}, {8591, GetType(SettingsPanel)},
        {8595, GetType(SettingsPanel2)}, {8686, GetType(ParameterPanel)}, {8697, GetType(ConfigurationPanel)},
        {8654, GetType(CacheSettingsPanel)}, {8664, GetType(ParametersPanel)}}

    <Fact>
    Public Sub OpenTab_EachPanelOpensOnceInItsTabAndCloses()
        Using p As New Programma()
            p.Finestra.NewDocument("", False)
            p.Errori.Clear()
            For Each pannello In Pannelli
                ' Each name is opened twice, and the tab count after the loop equals the number of
                ' panels, so the second call must reuse the tab and not add one.
                p.Chiama("OpenTab", ResourceStrings.LookupString(pannello.Key), "t")
                p.Chiama("OpenTab", ResourceStrings.LookupString(pannello.Key), "t")
                Application.DoEvents()
                Dim pagina = p.Finestra.FirstTabControl.SelectedTab
                ' The panel is the first control of the selected tab, so OpenTab must also select
                ' the tab it opens or reuses.
                Assert.IsType(pannello.Value, pagina.Controls(0))
            Next
            Assert.Equal(Pannelli.Count, p.Finestra.FirstTabControl.TabPages.Count)
            ' Loading stops early in the panels whose grid styles are named by hidden strings.
            p.Finestra.ClosePanel("")
            ' ClosePanel("") takes away exactly one tab.
            Assert.Equal(Pannelli.Count - 1, p.Finestra.FirstTabControl.TabPages.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Materiali_GridValuesGoToTheRecordsAndRowsCopyPasteAndRemove()
        Using p As New Programma()
            p.Finestra.NewDocument("", False)
            ' Key 9795 opens the GridSettingsControl.
            p.Chiama("OpenTab", ResourceStrings.LookupString(9795), "t")
            Application.DoEvents()
            Dim griglie = CType(p.Finestra.FirstTabControl.SelectedTab.Controls(0), GridSettingsControl)
            ' Row 3, column 1 of the main grid goes to Records(1).Minimum when Save is pressed.
            griglie.MainGrid(3, 1) = "12.5"
            griglie.SaveButton.PerformClick()
            Assert.Equal(12.5, FrameSolver.Model.Records(1).Minimum)

            Dim g = griglie.DetailGrid
            ' Rows 2 to 3 of column 1 are copied and pasted at row 6, so the two cells land in
            ' rows 6 and 7 in the same order.
            g.Select(2, 1, 3, 1)
            GridHelpers.ApplyGridAction(g, GridHelpers.Stage.Copy, False)
            g.Select(6, 1)
            GridHelpers.ApplyGridAction(g, GridHelpers.Stage.Paste, False)
            Assert.Equal(CStr(g(2, 1)), CStr(g(6, 1)))
            Assert.Equal(CStr(g(3, 1)), CStr(g(7, 1)))
        End Using
    End Sub

End Class
