Partial Friend Class MainForm
    Inherits Form

    ''' <summary>
    ''' A click on a layer of the tree makes it the active one and shows its name and values.
    ''' </summary>
    Private Sub OnNavTreeNodeMouseClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs) Handles NavTree.NodeMouseClick
        If e.Node Is Nothing OrElse e.Node.Parent Is Nothing Then Exit Sub
        ActiveNode = e.Node
        InputBox.Text = e.Node.Text
        RefreshGrids()
    End Sub

    ''' <summary>
    ''' The grids show the factors of the active layer (the opposite of SaveTableValues) and the
    ''' summary boxes its checks.
    ''' </summary>
    Private Sub RefreshGrids()
        Dim layer As Short
        If ActiveNode Is Nothing OrElse ActiveNode.Parent Is Nothing Then Exit Sub
        layer = CShort(ActiveNode.Index + 1)
        If layer > UBound(FrameSolver.Model.Layers) Then Exit Sub
        With FrameSolver.Model.Layers(layer)
            If .Strains IsNot Nothing Then
                If ResultGrid.Rows.Count <= UBound(.Strains) Then ResultGrid.Rows.Count = UBound(.Strains) + 1
                For row As Integer = 1 To UBound(.Strains)
                    _firstConverter.TextMatrix(row, 1) = CStr(row)
                    If row <= UBound(FrameSolver.Model.Nodes) Then _firstConverter.TextMatrix(row, 2) = FrameSolver.Model.Nodes(row).Description
                    _firstConverter.TextMatrix(row, 3) = CStr(.Strains(row))
                Next
            End If
            If .Stresses IsNot Nothing Then
                If DetailGrid.Rows.Count < 7 Then DetailGrid.Rows.Count = 7
                For row As Integer = 1 To 6
                    _detailAdapter.TextMatrix(row, 1) = CStr(row)
                    _detailAdapter.TextMatrix(row, 3) = CStr(.Stresses(row))
                Next
            End If
            If .Weights IsNot Nothing Then
                If SummaryGrid.Rows.Count < 5 Then SummaryGrid.Rows.Count = 5
                For row As Integer = 1 To 4
                    _converter.TextMatrix(row, 1) = CStr(.Weights(row))
                Next
            End If
        End With
        ShowSummaryValues(FrameSolver.Model.Layers(layer))
    End Sub

    ''' <summary>
    ''' A new layer at the end, a copy of the active one's factors under the name in the input box.
    ''' </summary>
    Private Sub ReloadLayers()
        Dim source As Short = 1
        If ActiveNode IsNot Nothing AndAlso ActiveNode.Parent IsNot Nothing Then source = CShort(ActiveNode.Index + 1)
        Dim count As Integer = UBound(FrameSolver.Model.Layers) + 1
        ReDim Preserve FrameSolver.Model.Layers(count)
        FrameSolver.Model.Layers(count) = FrameSolver.Model.Layers(source)
        With FrameSolver.Model.Layers(count)
            If .Strains IsNot Nothing Then .Strains = CType(.Strains.Clone(), Double())
            If .Stresses IsNot Nothing Then .Stresses = CType(.Stresses.Clone(), Double())
            If .Weights IsNot Nothing Then .Weights = CType(.Weights.Clone(), Double())
            .LayerName = If(InputBox.Text <> "", InputBox.Text, CStr(count))
            .LayerNumber = CShort(count)
        End With
    End Sub

    ''' <summary>
    ''' Reads the window's options, the layers tree and the first layer again.
    ''' </summary>
    Private Sub FirstMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FirstMenuItem.Click
        LoadOptions(sender, e)
    End Sub

End Class
