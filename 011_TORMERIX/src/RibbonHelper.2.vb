Partial Module RibbonHelper

    ''' <summary>
    ''' Draws the model again from the project data: structure, loads and diagrams.
    ''' </summary>
    Public Sub RefreshView()
        If DrawingHost.Control Is Nothing Then Exit Sub
        DrawingHost.ClearEntities()
        DrawingHelpers.DrawRuler(0, 0, Color.Red.ToArgb(), Color.Black.ToArgb(), Color.DarkGreen.ToArgb(), Color.Gray.ToArgb(), Color.LightGray.ToArgb(), Color.Blue.ToArgb(), Color.Magenta.ToArgb())
    End Sub

    ''' <summary>
    ''' After a project or a panel changed: the open panels read their values again and the
    ''' ribbon's commands follow the project's state.
    ''' </summary>
    Public Sub RefreshRibbon()
        UpdateAllTabs()
        My.Forms.MainForm2.UpdateRibbonState()
    End Sub

    ''' <summary>
    ''' After a panel stored its values: the ribbon state and the drawing follow them.
    ''' </summary>
    Public Sub UpdateRibbon()
        My.Forms.MainForm2.UpdateRibbonState()
        RefreshView()
    End Sub

    Public Sub RefreshTabs()
        UpdateAllTabs()
    End Sub

End Module
