' A user control that edits two C1FlexGrid tables, DetailGrid (eight columns) and MainGrid (four
' columns), and pushes their contents into the shared ReportUtilities state. Load builds the
' header rows, then calls RefreshGrids and SaveData. The edit handlers and the reset button run
' UpdateParameters, UpdateGridState, RefreshGrids and SaveData in turn. Right clicks record the
' clicked grid in the Grid field, and the context menu items then act on that grid through
' GridHelpers.
Imports C1.Win.C1FlexGrid
Imports Dormeto.Translation

Partial Friend Class ParametersPanel
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Holds the grid most recently clicked, set by the MouseClick handlers of either grid; the
    ''' context menu handlers act on it, so it stays Nothing until a grid has been clicked.
    ''' </summary>
    Private Grid As C1FlexGrid

#Region " Codice generato da Progettazione Windows Form "

    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Public entry point for other code to redraw the grids from the current shared data.
    ''' </summary>
    Public Sub RefreshView()
        RefreshGrids()
    End Sub

    ''' <summary>
    ''' Copies the checkbox state into SlopeData, rebuilds parameters and grid state, redraws and
    ''' saves, then turns on ShowGrid. The ribbon is updated only when MainGrid cell (1,1) holds
    ''' text. The zoom command runs in every case.
    ''' </summary>
    Private Sub ResetButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ResetButton.Click
        Dim nside As Boolean

        ReportUtilities.SlopeData.bkk = EnableCheckBox.CheckState
        UpdateParameters()
        UpdateGridState()
        RefreshGrids()
        SaveData()
        ReportUtilities.ShowGrid = True
        nside = Len(MainGrid.Item(1, 1)) > 0
        If nside Then RibbonHelper.UpdateRibbon()
        RibbonHelper.DrawingHost.ApplyZoomCommand(ResourceStrings.LookupString(61101), 0, 0, 0, 0)
    End Sub

    Private Sub SecondaryButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SecondaryButton.Click
        AppHelper.ShowHelpTopic(Me, 1131, "")
    End Sub

    ''' <summary>
    ''' Asks MainForm2 to close the panel, passing an empty string.
    ''' </summary>
    Public Sub OnCloseClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        My.Forms.MainForm2.ClosePanel("")
    End Sub

    ''' <summary>
    ''' Recomputes column 7 of row i from column 5: the value is divided by 9.806 and put through 25
    ''' * gs - 10. For example, 19.612 gives gs = 2 and a result of 40.
    ''' </summary>
    Private Sub CalcoloDatiStratigrafici(ByRef i As Integer)
        Dim gs As Double
        Dim gtot As Double
        Dim gsp As Double

        gsp = ReportUtilities.ParseNumber(DetailGrid.Item(i, 5))
        gs = gsp / 9.806
        gtot = 25 * gs - 10

        DetailGrid.Item(i, 7) = Format(gtot, ResourceStrings.LookupString(61091))

    End Sub

    ''' <summary>
    ''' Translates the control captions, then sizes both grids to ten rows. Row 0 of each grid gets
    ''' translated or resource header text.
    ''' </summary>
    Private Sub ParametersPanel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ClassTranslate.Translate().translateControls(Me.Controls)

        'GRID TIPOLOGIE
        DetailGrid.Cols.Count = 8
        DetailGrid.Rows.Count = 10
        DetailGrid.Item(0, 0) = AppHelper.Translate(436, ResourceStrings.LookupString(61177))
        DetailGrid.Item(0, 1) = AppHelper.Translate(433, ResourceStrings.LookupString(61180))
        DetailGrid.Item(0, 2) = AppHelper.Translate(619, ResourceStrings.LookupString(61145)) & ResourceStrings.LookupString(61118)
        DetailGrid.Item(0, 3) = AppHelper.Translate(620, ResourceStrings.LookupString(61094)) & ResourceStrings.LookupString(61118)
        DetailGrid.Item(0, 4) = AppHelper.Translate(621, ResourceStrings.LookupString(61128)) & ResourceStrings.LookupString(61118)
        DetailGrid.Item(0, 5) = AppHelper.Translate(378, ResourceStrings.LookupString(61126)) & ResourceStrings.LookupString(61070)
        DetailGrid.Item(0, 6) = AppHelper.Translate(100321, ResourceStrings.LookupString(61104)) & ResourceStrings.LookupString(61070)
        DetailGrid.Item(0, 7) = AppHelper.Translate(100322, ResourceStrings.LookupString(61083)) & ResourceStrings.LookupString(61155)
        ' The third argument is 50 here and 40 for MainGrid.
        GridHelpers.ApplyHeaderStyle(DetailGrid, TextAlignEnum.CenterTop, 50)

        MainGrid.Cols.Count = 4
        MainGrid.Rows.Count = 10
        MainGrid.Item(0, 0) = ResourceStrings.LookupString(61148)
        MainGrid.Item(0, 1) = AppHelper.Translate(436, ResourceStrings.LookupString(61177))
        MainGrid.Item(0, 2) = ResourceStrings.LookupString(61156)
        MainGrid.Item(0, 3) = ResourceStrings.LookupString(61175)
        GridHelpers.ApplyHeaderStyle(MainGrid, TextAlignEnum.CenterTop, 40)

        ' Grids are filled and the data saved immediately, so the shared state matches the grid as
        ' soon as the panel loads.
        RefreshGrids()
        SaveData()
    End Sub

    ''' <summary>
    ''' Scans Segments from index 1, so index 0 is never checked. The scan does not stop at a match,
    ''' so the last segment with that name is returned. If no name matches, found keeps the default
    ''' value of Segment.
    ''' </summary>
    Private Function FindSegment(ByRef segmentName As String) As ReportUtilities.Segment
        Dim found As ReportUtilities.Segment
        Dim i As Short

        For i = 1 To UBound(ReportUtilities.ProjectInfo.Surface.Segments, 1)
            If ReportUtilities.ProjectInfo.Surface.Segments(i).Name = segmentName Then found = ReportUtilities.ProjectInfo.Surface.Segments(i)
        Next

        Return found
    End Function

    ''' <summary>
    ''' Grows Points by one element with its contents preserved and numbers the new element with its
    ''' own index. For example, an upper bound of 4 becomes 5 and the new point gets Number = 5.
    ''' </summary>
    Private Sub AddSurfacePoint()
        ReDim Preserve ReportUtilities.ProjectInfo.Surface.Points(UBound(ReportUtilities.ProjectInfo.Surface.Points, 1) + 1)
        ReportUtilities.ProjectInfo.Surface.Points(UBound(ReportUtilities.ProjectInfo.Surface.Points, 1)).Number = UBound(ReportUtilities.ProjectInfo.Surface.Points, 1)
        RefreshGrids()
    End Sub

#Region "EVENT GRID"

    ''' <summary>
    ''' A right press shows the context menu for DetailGrid, except over column 7. MainForm2.Grid is
    ''' set only for the duration of the call and cleared afterwards.
    ''' </summary>
    Private Sub DetailGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DetailGrid.MouseDown

        If e.Button = MouseButtons.Right Then
            If DetailGrid.MouseCol = 7 Then Exit Sub

            My.Forms.MainForm2.Grid = DetailGrid
            My.Forms.MainForm2.ShowGridContextMenu(False, False, False, False)
            My.Forms.MainForm2.Grid = Nothing
        End If

    End Sub

    Private Sub DetailGrid_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DetailGrid.MouseClick
        Dim clicked As Boolean

        ' Stores the sender so that Copy, Paste, Reset, Export and Import act on this grid.
        Grid = CType(sender, C1FlexGrid)
        clicked = e.Button = MouseButtons.Right
        If clicked Then
            My.Forms.MainForm2.ShowGridContextMenu(False, False, False, False)
        End If
    End Sub

    Private Sub MainGrid_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainGrid.MouseClick
        Dim clicked As Boolean

        Grid = CType(sender, C1FlexGrid)
        clicked = e.Button = MouseButtons.Right
        If clicked Then
            My.Forms.MainForm2.ShowGridContextMenu(False, False, False, False)
        End If
    End Sub

    Private Sub DetailGrid_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DetailGrid.MouseMove
        ' Sets the tooltip for the column under the pointer. Column 1 clears it, while column 0
        ' and areas outside the grid leave the previous tooltip in place.
        Select Case DetailGrid.MouseCol
            Case 1
                _helpToolTip.SetToolTip(DetailGrid, "")
            Case 2
                _helpToolTip.SetToolTip(DetailGrid, AppHelper.Translate(587, ResourceStrings.LookupString(60986)))
            Case 3
                _helpToolTip.SetToolTip(DetailGrid, AppHelper.Translate(100323, ResourceStrings.LookupString(60936)))
            Case 4
                _helpToolTip.SetToolTip(DetailGrid, AppHelper.Translate(100324, ResourceStrings.LookupString(60947)))
            Case 5
                _helpToolTip.SetToolTip(DetailGrid, AppHelper.Translate(100325, ResourceStrings.LookupString(61028)))
            Case 6
                _helpToolTip.SetToolTip(DetailGrid, AppHelper.Translate(100326, ResourceStrings.LookupString(61004)))
            Case 7
                _helpToolTip.SetToolTip(DetailGrid, AppHelper.Translate(100327, ResourceStrings.LookupString(59822)))

        End Select

    End Sub

    ''' <summary>
    ''' Fills column 7 only when it is the selected column and its value parses to zero. The header
    ''' row is skipped.
    ''' </summary>
    Private Sub DetailGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetailGrid.Click
        Dim gs As Double
        Dim isZero As Boolean
        Dim gtot As Double

        If DetailGrid.Row <= 0 Then Exit Sub

        gs = ReportUtilities.ParseNumber(DetailGrid.Item(DetailGrid.Row, 5)) / 9.806
        gtot = 0
        ' VB's And does not short-circuit, so column 7 is parsed even when another column is
        ' selected.
        isZero = DetailGrid.Col = 7 And ReportUtilities.ParseNumber(DetailGrid.Item(DetailGrid.Row, 7)) = 0
        If Not isZero Then Exit Sub

        gtot = 25 * gs - 10
        ' Only a positive result is written. For example, 9.806 in column 5 gives gs = 1 and gtot
        ' = 15, which is written, while 3.9224 gives gtot = 0 and leaves the cell untouched.
        If gtot > 0 Then DetailGrid.Item(DetailGrid.Row, 7) = Format(gtot, ResourceStrings.LookupString(59431))
    End Sub

    Private Sub DetailGrid_AfterEdit(ByVal sender As System.Object, ByVal e As RowColEventArgs) Handles DetailGrid.AfterEdit
        Dim gs As Double
        Dim gtot As Single
        Dim isPositive As Boolean

        ' Filling column 1 sets columns 2 and 3 to a formatted 1. The shared parameters are then
        ' rebuilt, redrawn and saved.
        If e.Col = 1 And Len(DetailGrid.Item(e.Row, e.Col)) > 0 Then
            DetailGrid.Item(e.Row, e.Col + 1) = Format(1, ResourceStrings.LookupString(60967))
            DetailGrid.Item(e.Row, e.Col + 2) = Format(1, ResourceStrings.LookupString(60967))
            UpdateParameters()
            RefreshGrids()
            SaveData()
        ElseIf e.Col = 7 And ReportUtilities.ParseNumber(DetailGrid.Item(e.Row, 7)) = 0 Then
            gs = ReportUtilities.ParseNumber(DetailGrid.Item(e.Row, 5)) / 9.806
            gtot = 25 * gs - 10
            isPositive = gtot > 0
            If isPositive Then DetailGrid.Item(e.Row, 7) = Format(gtot, ResourceStrings.LookupString(60967))
        End If
    End Sub

    Private Sub DetailGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DetailGrid.KeyDown
        ' Delete hands the grid to GridHelpers.DeleteGridData instead of letting the grid handle
        ' the key.
        If e.KeyData = Keys.Delete Then
            GridHelpers.DeleteGridData(sender, GridHelpers.Stage.Export, False)
        End If
    End Sub

    Private Sub MainGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MainGrid.KeyDown
        If e.KeyData = Keys.Delete Then
            GridHelpers.DeleteGridData(sender, GridHelpers.Stage.Export, False)
        End If
    End Sub

    Private Sub MainGrid_SetupEditor(ByVal sender As System.Object, ByVal e As RowColEventArgs) Handles MainGrid.SetupEditor
        ' Only column 1 is customised. Its editor is assumed to be a ComboBox, since
        ' MainGrid.Editor is assigned to one.
        If e.Col <> 1 Then Exit Sub

        Dim c As ComboBox
        c = MainGrid.Editor

        ' DropDownList limits input to the list entries. With IntegralHeight off, the drop-down
        ' keeps a fixed height of 120.
        c.DropDownStyle = ComboBoxStyle.DropDownList
        c.IntegralHeight = False
        c.DropDownHeight = 120

    End Sub

    Private Sub MainGrid_AfterEdit(ByVal sender As System.Object, ByVal e As RowColEventArgs) Handles MainGrid.AfterEdit

        Dim isNewRow As Boolean

        If e.Col = 1 Then
            ' A row is numbered only when the row above already has a number in column 0 and this
            ' row's column 1 is not empty. For row 1, the row above is the header row, whose
            ' column 0 always holds header text, so row 1 is numbered as soon as column 1 is
            ' filled. Row 3 is numbered 3 only once row 2 has a number.
            isNewRow = CStr(MainGrid.Item(e.Row - 1, 0)) <> ""
            If isNewRow Then
                If CStr(MainGrid.Item(e.Row, 1)) <> "" Then
                    MainGrid.Item(e.Row, 0) = Format(e.Row, ResourceStrings.LookupString(60961))
                End If
            End If
        End If

        ' Column 3 of the first data row is always reset to 0 after an edit.
        If e.Col = 3 And e.Row = 1 Then MainGrid.Item(e.Row, e.Col) = 0

        UpdateGridState()

    End Sub

#End Region

#Region "EVENTI BUTTON"

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        ' Runs the full reset path first, so the edits are applied and saved before the tab page
        ' is removed.
        ResetButton_Click(Nothing, Nothing)
        My.Forms.MainForm2.RemoveTabPage(ResourceStrings.LookupString(59607))
    End Sub

#End Region

#Region "CONTEXT MENU"

    ''' <summary>
    ''' Each menu item applies one GridHelpers action to the last grid clicked.
    ''' </summary>
    Private Sub CopyMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyMenuItem.Click
        GridHelpers.ApplyGridAction(Grid, GridHelpers.Stage.Copy, False)
    End Sub

    Private Sub PasteMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteMenuItem.Click
        GridHelpers.ApplyGridAction(Grid, GridHelpers.Stage.Paste, False)
    End Sub

    Private Sub ResetMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetMenuItem.Click
        GridHelpers.ApplyGridAction(Grid, GridHelpers.Stage.Reset, False)
    End Sub

    Private Sub ExportMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportMenuItem.Click
        GridHelpers.ApplyGridAction(Grid, GridHelpers.Stage.Export, False)
    End Sub

    Private Sub ImportMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportMenuItem.Click
        GridHelpers.ApplyGridAction(Grid, GridHelpers.Stage.Import, False)
    End Sub
#End Region

End Class
