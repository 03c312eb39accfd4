' Ribbon click handlers pass a looked-up view or zoom string to the active drawing document's
' command action, and the view handlers also store a matching sheet kind or page edge in
' ReportUtilities.Options. ShowConfirmation and CloseIfConfirmed make up the close path, where
' ShowConfirmation's 0 or 1 result decides whether the form closes. FindTabControl and
' RemoveTabPage both match FirstTabControl pages by Name, and removing a page also sets whether
' MainSplitContainer's second panel is shown.
Imports C1.Win.C1FlexGrid

Partial Friend Class MainForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each view handler runs View3D first and then records the sheet kind for reports: Front here,
    ''' Top and Isometric below.
    ''' </summary>
    Public Sub OnView3DClick(sender As Object, e As EventArgs)
        RibbonHelper.DrawingHost.Control.ActiveDocument.CommandAction.View3D(ResourceStrings.LookupString(9328))
        ReportUtilities.Options.Sheet = SheetKind.Front
    End Sub

    Public Sub OnViewModeClick(sender As Object, e As EventArgs)
        RibbonHelper.DrawingHost.Control.ActiveDocument.CommandAction.View3D(ResourceStrings.LookupString(9291))
        ReportUtilities.Options.Sheet = SheetKind.Top
    End Sub

    Public Sub OnView3DModeClick(sender As Object, e As EventArgs)
        RibbonHelper.DrawingHost.Control.ActiveDocument.CommandAction.View3D(ResourceStrings.LookupString(9294))
        ReportUtilities.Options.Sheet = SheetKind.Isometric
    End Sub

    ''' <summary>
    ''' Sets Options.Edge to Left instead of the sheet kind, so the sheet stored by an earlier view
    ''' click is left as it was.
    ''' </summary>
    Public Sub OnViewSettingClick(sender As Object, e As EventArgs)
        RibbonHelper.DrawingHost.Control.ActiveDocument.CommandAction.View3D(ResourceStrings.LookupString(9287))
        ReportUtilities.Options.Edge = PageEdge.Left
    End Sub

    Public Sub OnZoomClick2(sender As Object, e As EventArgs)
        RibbonHelper.DrawingHost.Control.ActiveDocument.CommandAction.Zoom(ResourceStrings.LookupString(9306), Nothing, Nothing)
    End Sub

    Public Sub OnExitClick2(sender As Object, e As EventArgs)
        RibbonHelper.DrawingHost.CancelCommand()
        RibbonHelper.DrawingHost.CancelCommand()
    End Sub

    ''' <summary>
    ''' Compares only the text after the last separator. For a path with no separator, the whole
    ''' path is compared. The result is a boxed Boolean: False on a match, True otherwise.
    ''' </summary>
    Private Function MatchesLastSegment(path As String) As Object
        If Split(path, ResourceStrings.LookupString(9304))(UBound(Split(path, ResourceStrings.LookupString(9304)))) = ResourceStrings.LookupString(9310) Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' A result of 1 means the user cancelled, so the form stays open.
    ''' </summary>
    Public Sub CloseIfConfirmed()
        If ShowConfirmation() <> 0 Then
            Return
        End If
        Close()
    End Sub

    ''' <summary>
    ''' Returns 0 to go ahead and 1 to cancel. The prompt appears only while ShowGrid is set, and it
    ''' names OutputFolder when ProjectName is empty.
    ''' </summary>
    Public Function ShowConfirmation() As Short
        Dim answer As MsgBoxResult
        If ReportUtilities.ShowGrid Then
            If ReportUtilities.ProjectName = "" Then
                answer = MsgBox(AppHelper.Translate(275, ResourceStrings.LookupString(9829)) & ResourceStrings.LookupString(9807) & ReportUtilities.OutputFolder & ResourceStrings.LookupString(9805), MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Information)
            Else
                answer = MsgBox(AppHelper.Translate(275, ResourceStrings.LookupString(9829)) & ResourceStrings.LookupString(9807) & ReportUtilities.ProjectName & ResourceStrings.LookupString(9805), MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Information)
            End If
            Select Case answer
                Case MsgBoxResult.Yes
                    ' Yes saves under ProjectName before allowing the close. No allows it without
                    ' saving.
                    SaveProject(ReportUtilities.ProjectName)
                    Return 0
                Case MsgBoxResult.Cancel
                    Return 1
                Case MsgBoxResult.No
                    Return 0
            End Select
        End If
        Return 0
    End Function

    ''' <summary>
    ''' The optional ByRef flags are never read. The menu opens at the cursor, converted to the
    ''' grid's client coordinates.
    ''' </summary>
    Public Sub ShowGridContextMenu(Optional ByRef flag1 As Boolean = False, Optional ByRef flag2 As Boolean = False, Optional ByRef flag3 As Boolean = False, Optional ByRef flag4 As Boolean = False)
        If Grid IsNot Nothing Then
            Grid.ContextMenuStrip.Show(Grid, Grid.PointToClient(Control.MousePosition))
        End If
    End Sub

    ''' <summary>
    ''' Returns the first child control of the first page whose Name matches, or Nothing if no page
    ''' matches.
    ''' </summary>
    Private Function FindTabControl(name As String) As Object
        Dim index As Integer
        Dim count As Integer
        count = FirstTabControl.TabPages.Count
        For index = 1 To count
            If FirstTabControl.TabPages(index - 1).Name = name Then
                Return FirstTabControl.TabPages(index - 1).Controls(0)
            End If
        Next
        Return Nothing
    End Function

    Public Sub RemoveTabPage(name As String)
        Dim index As Integer
        Dim page As TabPage
        Dim count As Integer
        count = FirstTabControl.TabPages.Count
        For index = 1 To count
            page = FirstTabControl.TabPages(index - 1)
            If page.Name = name Then
                ' Expects the page to hold at least one control, which is disposed before the page
                ' is removed.
                page.Controls(0).Dispose()
                FirstTabControl.TabPages.Remove(page)
                Exit For
            End If
        Next
        ' Runs even when no page matched, so the panel is collapsed whenever no pages remain.
        If FirstTabControl.TabPages.Count > 0 Then
            MainSplitContainer.Panel2Collapsed = False
        Else
            MainSplitContainer.Panel2Collapsed = True
        End If
    End Sub

End Class
