' Partial form code that links the layer tree, its rename box, the three grids and a set of
' read-only text boxes to the layers in FrameSolver.Model.Layers and the shared ReportUtilities
' state. Tree child nodes map to layers by position: node Index n stands for layer n+1, so the
' layer arrays are read from 1. SaveNodeEdit commits a rename when the user presses Enter or
' leaves the input box. Any grid edit, and leaving the summary grid, is written back through
' SaveTableValues. ShowSummaryValues and UpdateNodeImages compare values against the limits in
' ReportUtilities.SlopeData, so a box's colour and a node's icon agree for the same values.
' CheckMode 0 selects the thickness and depth checks, and any other mode selects the density and
' cohesion checks.
Imports C1.WIN.C1FlexGrid

Partial Friend Class MainForm
    Inherits Form

#Region " Variables "
#End Region

#Region " Functions And Subs "

    ''' <summary>
    ''' Commits the text in InputBox as the name of the layer behind ActiveNode. If the node's
    ''' caption matches the translated resource text, ignoring case, the node is not renamed and its
    ''' caption is copied back into the box, discarding the edit. An empty box is ignored, so a name
    ''' can't be cleared this way. The caption is read back from the model after the assignment, so
    ''' the tree shows whatever the layer stored.
    ''' </summary>
    Public Sub SaveNodeEdit()
        Dim position As Short
        If (UCase(Me.ActiveNode.Text) = UCase(AppHelper.Translate(524, ResourceStrings.LookupString(25998)))) Then
            Me.InputBox.Text = Me.ActiveNode.Text
        Else
            If Me.InputBox.Text <> "" Then
                ' Node Index counts from 0 among siblings while Layers is read from 1, so the node
                ' at Index 2 renames Layers(3).
                position = CShort(Me.ActiveNode.Index + 1)
                FrameSolver.Model.Layers(position).LayerName = Me.InputBox.Text
                Me.ActiveNode.Text = FrameSolver.Model.Layers(position).LayerName
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clicking ClearButton stores the result of ComputeRatio in the shared
    ''' ReportUtilities.MinDepth and then shows that stored value in CommentTextBox, using the
    ''' resource format string.
    ''' </summary>
    Private Sub UpdateTotalDisplay(ByVal sender As Object, ByVal e As EventArgs) Handles ClearButton.Click
        ReportUtilities.MinDepth = CDbl(Me.ComputeRatio())
        Me.CommentTextBox.Text = Format(ReportUtilities.MinDepth, ResourceStrings.LookupString(26069))
    End Sub
    ''' <summary>
    ''' Sends the SecondMenuItem click to the FirstMenuItem handler, with FirstMenuItem as sender,
    ''' so both menu items run the same action.
    ''' </summary>
    Private Sub HandleFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles SecondMenuItem.Click
        Me.FirstMenuItem_Click(Me.FirstMenuItem, New EventArgs)
    End Sub

    ''' <summary>
    ''' Enter (code 13) commits the pending rename through SaveNodeEdit, and the key is still passed
    ''' on afterwards. A NUL character (code 0) is marked handled, so it never reaches the text box.
    ''' </summary>
    Private Sub HandleKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles InputBox.KeyPress
        Dim keyCode As Short
        Dim isEnter As Boolean
        Dim isNullChar As Boolean
        keyCode = CShort(Asc(e.KeyChar))
        isEnter = (keyCode = 13)
        Select Case isEnter
            Case True
                Me.SaveNodeEdit()
        End Select
        e.KeyChar = Chr(keyCode)
        isNullChar = (keyCode = 0)
        Select Case isNullChar
            Case True
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' Leaving the box also commits, so a rename is saved whether the user presses Enter or moves
    ''' focus away. If the box and the active node are unchanged, a second call just writes the same
    ''' name again.
    ''' </summary>
    Private Sub HandleApplyClick(ByVal sender As Object, ByVal e As EventArgs) Handles InputBox.Leave
        Me.SaveNodeEdit()
    End Sub

    ''' <summary>
    ''' When the right button is released over the tree, pops up a menu at the cursor. A node at
    ''' Index 0 gets the ThirdMenuItem drop-down, and any other node gets the HelpMenuItem
    ''' drop-down; other buttons do nothing. ActiveNode must be set, because VB's And evaluates both
    ''' operands even when the button test is False.
    ''' </summary>
    Private Sub HandleNodeMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles NavTree.MouseUp

        Select Case Me.ActiveNode.Index = 0 And e.Button = Windows.Forms.MouseButtons.Right
            Case True
                Me.ThirdMenuItem.ShowDropDown()
                ' Clearing OwnerItem detaches the drop-down from its menu item. The item is made
                ' visible only while the drop-down is shown at the tree coordinates e.X, e.Y, then
                ' hidden again, so the drop-down works as a context menu.
                Me.ThirdMenuItem.DropDown.OwnerItem = Nothing
                Me.ThirdMenuItem.Visible = True
                Me.ThirdMenuItem.DropDown.Show(Me.NavTree, e.X, e.Y)
                Me.ThirdMenuItem.Visible = False
                Exit Sub
            Case Else
                Select Case e.Button = Windows.Forms.MouseButtons.Right
                    Case True
                        Me.HelpMenuItem.ShowDropDown()
                        Me.HelpMenuItem.DropDown.OwnerItem = Nothing
                        Me.HelpMenuItem.Visible = True
                        Me.HelpMenuItem.DropDown.Show(Me.NavTree, e.X, e.Y)
                        Me.HelpMenuItem.Visible = False
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Removes the layer behind ActiveNode from the passed array in place: later entries shift down
    ''' one slot and the array shrinks by one. Nothing happens if UBound is 0 or the active node is
    ''' at Index 0, so the first layer can't be removed here. Example: with UBound 4 and node Index
    ''' 2, position is 3, items(3) takes items(4), the array is cut to UBound 3, and LayerNumber
    ''' becomes 1, 2, 3.
    ''' </summary>
    Private Sub RemoveItemAt(ByRef items() As ReportUtilities.SoilLayer)
        Dim index As Short
        Dim number As Short
        Dim upperBound As Short
        Dim position As Short
        Select Case UBound(items) > 0
            Case True
                position = CShort(Me.ActiveNode.Index + 1)
                Select Case position > 1
                    Case False
                        Return
                End Select
                Select Case position < 1
                    Case False
                        upperBound = CShort(UBound(items))
                        For index = position To UBound(items) - 1
                            items(index) = items(index + 1)
                        Next index
                        ReDim Preserve items(upperBound - 1)
                End Select
                ' Renumbers from 1, so each LayerNumber matches its array slot after the shift.
                For number = 1 To UBound(items)
                    items(number).LayerNumber = number
                Next number
                ' PageHeight is decremented only while it is positive, so a removal never takes it
                ' below zero from a non-negative start.
                Select Case ReportUtilities.PageHeight > 0
                    Case True
                        ReportUtilities.PageHeight -= 1
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' AfterEdit on each of the three grids, and leaving SummaryGrid, writes the grid contents back
    ''' through SaveTableValues. The model is therefore updated after every cell edit rather than
    ''' only on an explicit save.
    ''' </summary>
    Private Sub OnGridRowColChanged(ByVal sender As Object, ByVal e As RowColEventArgs) Handles ResultGrid.AfterEdit
        Me.SaveTableValues()
    End Sub

    Private Sub OnGridMouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ResultGrid.MouseMove
    End Sub
    Private Sub OnGridRowColEntered(ByVal sender As Object, ByVal e As RowColEventArgs) Handles DetailGrid.AfterEdit
        Me.SaveTableValues()
    End Sub

    Private Sub OnGridMouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DetailGrid.MouseMove
    End Sub
    Private Sub OnGridRowColLeft(ByVal sender As Object, ByVal e As RowColEventArgs) Handles SummaryGrid.AfterEdit
        Me.SaveTableValues()
    End Sub

    Private Sub OnGridLayoutChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SummaryGrid.Leave
        Me.SaveTableValues()
    End Sub

    Private Sub OnGridMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SummaryGrid.MouseMove
    End Sub

    ''' <summary>
    ''' Fills the read-only boxes with one layer's values. A value that has a limit is shown as
    ''' value, separator and limit. If the value is strictly above its limit, the box is green and
    ''' uses the separator from entry 26101; otherwise it is red and uses the one from 26059, which
    ''' includes a value equal to its limit. A value of zero or less shows the placeholder from
    ''' 26109 and keeps its previous colour. Example: Thickness 3 against ThicknessLimit 2 is green,
    ''' and Thickness 2 against 2 is red.
    ''' </summary>
    Private Sub ShowSummaryValues(ByRef layer As ReportUtilities.SoilLayer)
        ' The thickness, top depth and bottom depth boxes are written only in CheckMode 0; in
        ' other modes they keep whatever an earlier call left in them.
        Dim isDefaultMode As Boolean = ReportUtilities.SlopeData.CheckMode = 0
        Select Case isDefaultMode
            Case True
                Select Case layer.Thickness > 0
                    Case True
                        Select Case layer.Thickness > ReportUtilities.SlopeData.ThicknessLimit
                            Case True
                                Me.DatabaseTextBox.Text = Format(layer.Thickness, ResourceStrings.LookupString(26098)) & ResourceStrings.LookupString(26101) & Format(ReportUtilities.SlopeData.ThicknessLimit, ResourceStrings.LookupString(26098))
                                Me.DatabaseTextBox.ForeColor = Color.Green
                            Case Else
                                Me.DatabaseTextBox.Text = Format(layer.Thickness, ResourceStrings.LookupString(26098)) & ResourceStrings.LookupString(26059) & Format(ReportUtilities.SlopeData.ThicknessLimit, ResourceStrings.LookupString(26098))
                                Me.DatabaseTextBox.ForeColor = Color.Red
                        End Select
                    Case Else
                        Me.DatabaseTextBox.Text = ResourceStrings.LookupString(26109)
                End Select
                Select Case layer.TopDepth > 0
                    Case True
                        Select Case layer.TopDepth > ReportUtilities.SlopeData.TopDepthLimit
                            Case True
                                Me.UserNameTextBox.Text = Format(layer.TopDepth, ResourceStrings.LookupString(26098)) & ResourceStrings.LookupString(26101) & Format(ReportUtilities.SlopeData.TopDepthLimit, ResourceStrings.LookupString(26098))
                                Me.UserNameTextBox.ForeColor = Color.Green
                            Case Else
                                Me.UserNameTextBox.Text = Format(layer.TopDepth, ResourceStrings.LookupString(26098)) & ResourceStrings.LookupString(26059) & Format(ReportUtilities.SlopeData.TopDepthLimit, ResourceStrings.LookupString(26098))
                                Me.UserNameTextBox.ForeColor = Color.Red
                        End Select
                    Case Else
                        Me.UserNameTextBox.Text = ResourceStrings.LookupString(26109)
                End Select
                Select Case layer.BottomDepth > 0
                    Case True
                        Select Case layer.BottomDepth > ReportUtilities.SlopeData.BottomDepthLimit
                            Case True
                                Me.PasswordTextBox.Text = Format(layer.BottomDepth, ResourceStrings.LookupString(26098)) & ResourceStrings.LookupString(26101) & Format(ReportUtilities.SlopeData.BottomDepthLimit, ResourceStrings.LookupString(26098))
                                Me.PasswordTextBox.ForeColor = Color.Green
                            Case Else
                                Me.PasswordTextBox.Text = Format(layer.BottomDepth, ResourceStrings.LookupString(26098)) & ResourceStrings.LookupString(26059) & Format(ReportUtilities.SlopeData.BottomDepthLimit, ResourceStrings.LookupString(26098))
                                Me.PasswordTextBox.ForeColor = Color.Red
                        End Select
                    Case Else
                        Me.PasswordTextBox.Text = ResourceStrings.LookupString(26109)
                End Select
        End Select
        ' Density and cohesion are compared with their limits in every mode, although
        ' UpdateNodeImages uses them for a node's icon only when CheckMode is not 0.
        Select Case layer.Density > 0
            Case True
                Select Case layer.Density > ReportUtilities.SlopeData.DensityLimit
                    Case True
                        Me.FilterTextBox.Text = Format(layer.Density, ResourceStrings.LookupString(26098)) & ResourceStrings.LookupString(26101) & Format(ReportUtilities.SlopeData.DensityLimit, ResourceStrings.LookupString(26098))
                        Me.FilterTextBox.ForeColor = Color.Green
                    Case Else
                        Me.FilterTextBox.Text = Format(layer.Density, ResourceStrings.LookupString(26098)) & ResourceStrings.LookupString(26059) & Format(ReportUtilities.SlopeData.DensityLimit, ResourceStrings.LookupString(26098))
                        Me.FilterTextBox.ForeColor = Color.Red
                End Select
            Case Else
                Me.FilterTextBox.Text = ResourceStrings.LookupString(26109)
        End Select
        Select Case layer.Cohesion > 0
            Case True
                Select Case layer.Cohesion > ReportUtilities.SlopeData.CohesionLimit
                    Case True
                        Me.SearchTextBox.Text = Format(layer.Cohesion, ResourceStrings.LookupString(26098)) & ResourceStrings.LookupString(26101) & Format(ReportUtilities.SlopeData.CohesionLimit, ResourceStrings.LookupString(26098))
                        Me.SearchTextBox.ForeColor = Color.Green
                    Case Else
                        Me.SearchTextBox.Text = Format(layer.Cohesion, ResourceStrings.LookupString(26098)) & ResourceStrings.LookupString(26059) & Format(ReportUtilities.SlopeData.CohesionLimit, ResourceStrings.LookupString(26098))
                        Me.SearchTextBox.ForeColor = Color.Red
                End Select
            Case Else
                Me.SearchTextBox.Text = ResourceStrings.LookupString(26109)
        End Select

        ' Width, Depth, Friction and Pressure have no limit and are shown as plain numbers, or as
        ' the placeholder when zero or less; Friction uses its own format string.
        Select Case layer.Width > 0
            Case True
                Me.PrefixTextBox.Text = Format(layer.Width, ResourceStrings.LookupString(26098))
            Case Else
                Me.PrefixTextBox.Text = ResourceStrings.LookupString(26109)
        End Select
        Select Case layer.Depth > 0
            Case True
                Me.ServerTextBox.Text = Format(layer.Depth, ResourceStrings.LookupString(26098))
            Case Else
                Me.ServerTextBox.Text = ResourceStrings.LookupString(26109)
        End Select
        ' SoilType -1 shows the placeholder, 1 selects the first translated label, and every other
        ' value selects the second.
        Select Case layer.SoilType = -1
            Case False
                Select Case layer.SoilType = 1
                    Case True
                        Me.FormatTextBox.Text = AppHelper.Translate(1031, ResourceStrings.LookupString(26057))
                    Case False
                        Me.FormatTextBox.Text = AppHelper.Translate(1032, ResourceStrings.LookupString(26054))
                End Select
            Case Else
                Me.FormatTextBox.Text = ResourceStrings.LookupString(26109)
        End Select
        Select Case layer.Friction > 0
            Case True
                Me.SuffixTextBox.Text = Format(layer.Friction, ResourceStrings.LookupString(26067))
            Case Else
                Me.SuffixTextBox.Text = ResourceStrings.LookupString(26109)
        End Select
        Select Case layer.Pressure
            Case Is <= 0
                Me.PathTextBox.Text = ResourceStrings.LookupString(26109)
            Case Else
                Me.PathTextBox.Text = Format(layer.Pressure, ResourceStrings.LookupString(26098))

        End Select
        ' Stress is formatted whatever its value, so zero or negative stress appears as a number
        ' rather than the placeholder.
        Me.TimeoutTextBox.Text = Format(layer.Stress, ResourceStrings.LookupString(26098))

    End Sub

    Public Sub InitializeLayout()
    End Sub

    Public Sub ReleaseResources()
    End Sub

    ''' <summary>
    ''' Sets the icon of each layer node under the first root node. When ReportUtilities.IsSaved is
    ''' False, every node gets icon 0. Otherwise a layer gets icon 1 if it exceeds all the limits
    ''' checked in the current CheckMode, and icon 2 if it fails any of them. The layer at index n
    ''' maps to child node n-1. Any exception, such as having fewer child nodes than layers, is
    ''' caught and ignored, leaving earlier nodes updated and the rest unchanged.
    ''' </summary>
    Private Sub UpdateNodeImages()
        Try
            Dim index As Short
            Select Case ReportUtilities.IsSaved
                Case False
                    For index = 1 To UBound(FrameSolver.Model.Layers)
                        Me.NavTree.Nodes.Item(0).Nodes.Item(index - 1).ImageIndex = 0
                    Next index
            End Select

            Select Case ReportUtilities.IsSaved
                Case True
                    Select Case ReportUtilities.SlopeData.CheckMode = 0
                        Case True
                            For index = 1 To UBound(FrameSolver.Model.Layers)
                                ' VB's And evaluates all three comparisons. Each comparison is
                                ' strict, so a value equal to its limit fails, matching the red
                                ' colour in ShowSummaryValues.
                                Select Case FrameSolver.Model.Layers(index).BottomDepth > ReportUtilities.SlopeData.BottomDepthLimit And FrameSolver.Model.Layers(index).Thickness > ReportUtilities.SlopeData.ThicknessLimit And FrameSolver.Model.Layers(index).TopDepth > ReportUtilities.SlopeData.TopDepthLimit
                                    Case True
                                        Me.NavTree.Nodes.Item(0).Nodes.Item(index - 1).ImageIndex = 1
                                    Case Else
                                        Me.NavTree.Nodes.Item(0).Nodes.Item(index - 1).ImageIndex = 2
                                End Select
                            Next index
                        Case Else
                            For index = 1 To UBound(FrameSolver.Model.Layers)
                                Select Case FrameSolver.Model.Layers(index).Density > ReportUtilities.SlopeData.DensityLimit And FrameSolver.Model.Layers(index).Cohesion > ReportUtilities.SlopeData.CohesionLimit
                                    Case True
                                        Me.NavTree.Nodes.Item(0).Nodes.Item(index - 1).ImageIndex = 1
                                    Case Else
                                        Me.NavTree.Nodes.Item(0).Nodes.Item(index - 1).ImageIndex = 2
                                End Select
                            Next index
                    End Select
            End Select

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Parses NoteTextBox into ReportUtilities.Tolerance and TitleTextBox into
    ''' ReportUtilities.MaxDepth using ReportUtilities.ParseNumber. The boxes are read only when
    ''' this runs, so edits in them do not reach those shared values before then.
    ''' </summary>
    Public Sub CaptureInputValues()
        Dim text As String
        text = Me.NoteTextBox.Text
        ReportUtilities.Tolerance = ReportUtilities.ParseNumber(text)
        text = Me.TitleTextBox.Text
        ReportUtilities.MaxDepth = ReportUtilities.ParseNumber(text)
    End Sub


#End Region
End Class
