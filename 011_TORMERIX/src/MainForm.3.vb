' Builds and drives a form for editing soil layers: a tree of layers on the left and three grids
' of per-layer values. LoadOptions sets up translated labels, the filter list, the grid sizes and
' the layer data, then builds the tree and selects its first layer. The grids are reached through
' three converter objects, and SaveTableValues copies their cells back into the layer picked by
' ActiveNode. The click handlers share one sequence: change or reload FrameSolver.Model.Layers,
' then PopulateTree, RefreshGrids and UpdateNodeImages, so the tree and grids follow the array.
Option Explicit On

Partial Friend Class MainForm
    Inherits System.Windows.Forms.Form

    Private Sub LoadOptions(ByVal e As Object, ByVal i As System.EventArgs)
        Dim l As Single
        Dim t As System.Windows.Forms.TreeNode
        Dim tLG As Boolean

        AppHelper.TranslateForm(Me)
        FilterLabel.Text = "(" & AppHelper.Translate(100328, "")

        FilterBox.Items.Clear()
        FilterBox.Items.Add("Normativa Howland")
        FilterBox.Items.Add("Normativa F.C.M. - TN")
        FilterBox.Items.Add("Inghilterra")
        ' The stored language code doubles as the filter index; Val turns "0", "1" or "2" into one
        ' of the three entries above.
        FilterBox.SelectedIndex = Val(ReportUtilities.Labels.Language)

        ' The extra button shows only when the interface is Italian and the demo project file
        ' exists under the startup folder.
        tLG = (Dormeto.Translation.ClassTranslate.Translate().CurrentLanguage = "it") And System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\progetti\demo_TN.tormerix")

        If tLG Then CancelButton2.Visible = True Else CancelButton2.Visible = False

        Dim tToolTip As ToolTip
        tToolTip = New ToolTip
        With Me
            tToolTip.SetToolTip(.ResultGrid, AppHelper.Translate(1200295, "Terreni Annessi"))
            tToolTip.SetToolTip(.DetailGrid, AppHelper.Translate(100294, "Sonda1:100% caratteristiche terreni riportati su schede"))
            tToolTip.SetToolTip(.SummaryGrid, AppHelper.Translate(100292, "Sonda2:50% caratteristiche terreni riportati su schede"))

            ' Each converter wraps one grid, and every later TextMatrix read or write goes through
            ' it. Row 0 is the header, so DetailGrid's 7 rows hold 6 values and SummaryGrid's 5
            ' rows hold 4.
            _firstConverter = New TORMERIX.cFromVSFlexToC1Flex
            _firstConverter.cReferenceFlexGrid = .ResultGrid
            .ResultGrid.Cols.Count = 4
            .ResultGrid.Rows.Count = 20

            _detailAdapter = New TORMERIX.cFromVSFlexToC1Flex
            _detailAdapter.cReferenceFlexGrid = .DetailGrid
            .DetailGrid.Cols.Count = 4
            .DetailGrid.Rows.Count = 7

            _converter = New TORMERIX.cFromVSFlexToC1Flex
            _converter.cReferenceFlexGrid = .SummaryGrid
            .SummaryGrid.Cols.Count = 2
            .SummaryGrid.Rows.Count = 5
        End With

        ' Layers are loaded or initialised when the array has nothing beyond index 0, or when
        ' layer 1 has an empty name. Language 2 picks the alternate loaders, and IsReady picks
        ' load over initialise.
        If UBound(FrameSolver.Model.Layers) <= 0 Then
            If ReportUtilities.IsReady Then
                If Val(ReportUtilities.Labels.Language) = 2 Then ReportUtilities.LoadLayersAlternate() Else ReportUtilities.LoadLayers()
            Else
                If Val(ReportUtilities.Labels.Language) = 2 Then ReportUtilities.InitializeLayersAlternate() Else ReportUtilities.InitializeLayers()
            End If
        Else
            If UBound(FrameSolver.Model.Layers) > 0 Then
                If Len(FrameSolver.Model.Layers(1).LayerName) = 0 Then
                    If ReportUtilities.IsReady Then
                        If Val(ReportUtilities.Labels.Language) = 2 Then ReportUtilities.LoadLayersAlternate() Else ReportUtilities.LoadLayers()
                    Else
                        If Val(ReportUtilities.Labels.Language) = 2 Then ReportUtilities.InitializeLayersAlternate() Else ReportUtilities.InitializeLayers()
                    End If
                End If
            End If
        End If

        LoadHeaders()

        ' The depth comes from the second sounding: Z = 110 gives (110 - 10) / 10 = 10.0. With
        ' fewer than two soundings the stored MaxDepth is kept.
        If UBound(FrameSolver.Model.Soundings) > 1 Then ReportUtilities.MaxDepth = (FrameSolver.Model.Soundings(2).Z - 10) / 10
        TitleTextBox.Text = Format(ReportUtilities.MaxDepth, "##0.0")

        If ReportUtilities.ProjectInfo.LayeringMode = 1 Then
            ProfileComboBox.Enabled = False
            PortTextBox.Enabled = False
            HostTextBox.Enabled = False
        Else
            ProfileComboBox.Enabled = True
            PortTextBox.Enabled = True
            HostTextBox.Enabled = True
            ' Resets the running depth to 0.
            l = -l * 0
            ProfileComboBox.Items.Clear()
            ' Lists cumulative depths without the last stratum. Thicknesses 2.5 and 3.0 give
            ' "Z=2.5" and "Z=5.5".
            For tSTRATO As Short = 1 To UBound(ReportUtilities.ProjectInfo.Profile.Strata) - 1
                l = l + ReportUtilities.ProjectInfo.Profile.Strata(tSTRATO).Geometry.Thickness
                ProfileComboBox.Items.Insert(tSTRATO - 1, AppHelper.Translate(1075, "Strato:") & Format(tSTRATO) & ": Z=" & Format(l, "##0.0"))
            Next
        End If
        ThirdMenuItem.Visible = False

        HelpMenuItem.Visible = False
        SecondMenuItem.Text = AppHelper.Translate(662, "Riaggiorna Selezione")
        _firstConverter.TextMatrix(0, 1) = ""
        _firstConverter.TextMatrix(0, 2) = AppHelper.Translate(370, "")
        _firstConverter.TextMatrix(0, 3) = AppHelper.Translate(371, "")
        _detailAdapter.TextMatrix(0, 1) = ""
        _detailAdapter.TextMatrix(0, 2) = AppHelper.Translate(372, "")
        _detailAdapter.TextMatrix(0, 3) = AppHelper.Translate(373, "")
        _converter.TextMatrix(0, 0) = ""
        _converter.TextMatrix(0, 1) = ""
        _converter.TextMatrix(1, 0) = ""
        _converter.TextMatrix(2, 0) = ""
        _converter.TextMatrix(3, 0) = ""
        _converter.TextMatrix(4, 0) = ""

        PopulateTree(FrameSolver.Model.Layers)

        t = NavTree.Nodes(0).Nodes(0)
        ActiveNode = t
        ' Simulates a left click on the first layer so the grids fill as if the user had picked
        ' it.
        OnNavTreeNodeMouseClick(NavTree, New System.Windows.Forms.TreeNodeMouseClickEventArgs(t, System.Windows.Forms.MouseButtons.Left, 1, 0, 0))
        NavTree.SelectedNode = NavTree.Nodes(0).Nodes(0)
        NavTree.Select()

        RefreshGrids()
        UpdateNodeImages()

        ' These are written again after the refresh, so they show the values left by the calls
        ' above.
        TitleTextBox.Text = Format(ReportUtilities.MaxDepth, "##0.0")
        NoteTextBox.Text = Format(ReportUtilities.Tolerance, "##0.0")
        CommentTextBox.Text = Format(ReportUtilities.MinDepth, "##0.0")
    End Sub

    Public Sub SaveTableValues()
        Dim tREC As Short
        Dim tRIGA As Short
        Dim tVALIDO As Boolean

        ' Tree children are 0-based, while layer arrays start at 1, so child 0 maps to layer 1.
        tREC = Me.ActiveNode.Index + 1
        tVALIDO = tREC > 0
        If Not tVALIDO Then Exit Sub

        ' Column 3 of each grid holds the edited values. The strains loop runs to the layer's own
        ' bound, while stresses and weights use fixed counts matching the grid sizes.
        For tRIGA = 1 To UBound(FrameSolver.Model.Layers(tREC).Strains)
            FrameSolver.Model.Layers(tREC).Strains(tRIGA) = ReportUtilities.ParseNumber((_firstConverter.TextMatrix(tRIGA, 3)))
        Next tRIGA

        For tRIGA = 1 To 6
            FrameSolver.Model.Layers(tREC).Stresses(tRIGA) = ReportUtilities.ParseNumber((_detailAdapter.TextMatrix(tRIGA, 3)))
        Next tRIGA

        For tRIGA = 1 To 4
            FrameSolver.Model.Layers(tREC).Weights(tRIGA) = ReportUtilities.ParseNumber((_converter.TextMatrix(tRIGA, 1)))
        Next tRIGA
    End Sub

    Public Function ValidateNodeName(ByRef e As String) As Boolean
        Dim tREC As Short
        Dim tSondaggio As Short
        Dim tResult As Boolean
        tResult = False

        ' Only top-level nodes are compared. The match is exact text.
        tSondaggio = NavTree.Nodes.Count

        For tREC = 1 To tSondaggio
            If NavTree.Nodes(tREC - 1).Text = e Then
                tResult = True
                Exit For
            End If
        Next
        ' On a duplicate the function returns True and warns the user. Otherwise it returns the
        ' default False.
        If tResult = True Then
            ValidateNodeName = tResult
            Call MsgBox(AppHelper.Translate(521, "Annesso Strato:") & vbNewLine & "'" & e & "'" & vbNewLine & AppHelper.Translate(522, "Presente Nella Lista dei Sondaggi"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
        End If
    End Function

    Private Sub PopulateTree(ByRef e() As ReportUtilities.SoilLayer)
        Dim tTITOLO As String
        Dim tREC As Short
        Dim tNUM As Short
        Dim tTROVATO As Boolean
        Dim tNODO As Short
        Dim tCONTA As Short

        ' With no layer past index 0 the existing tree is left as it is.
        If UBound(e) <= 0 Then Exit Sub
        NavTree.Nodes.Clear()
        _lastAddedNode = NavTree.Nodes.Add("tvTERRENANNESSO", AppHelper.Translate(524, "Terreno Annesso :"))
        tNUM = UBound(e)
        For tREC = 1 To tNUM
            tTITOLO = CStr(tREC) & ")"
            ' Each layer gets the code "n)" from its position, overwriting any earlier code.
            e(tREC).LayerCode = tTITOLO
            ' The child is added unless more than one node carries this key. Every child is added
            ' under the first node found with the root key.
            tTROVATO = UBound(NavTree.Nodes.Find(tTITOLO, True)) > 0
            If Not tTROVATO Then
                _lastAddedNode = NavTree.Nodes.Find("tvTERRENANNESSO", True)(0).Nodes.Add("tvTERRENANNESSO", e(tREC).LayerName)
            End If
        Next
        _lastAddedNode.EnsureVisible()

        tCONTA = NavTree.Nodes.Count
        ' ExpandAll runs once per top-level node, so repeated calls add nothing.
        For tNODO = 1 To tCONTA
            NavTree.ExpandAll()
        Next

        If Not (UBound(e) > NavTree.Nodes.Count) Then
            ActiveNode = NavTree.Nodes(UBound(e) - 1)
        End If
        ActiveNode = NavTree.Nodes(NavTree.Nodes.Count - 1)
    End Sub

    Public Sub OnApplyClick(ByVal e As Object, ByVal i As System.EventArgs) Handles SecondButton.Click
        ' The reload must come first, because the tree and grids are rebuilt from the array.
        ReloadLayers()
        PopulateTree(FrameSolver.Model.Layers)
        RefreshGrids()
        UpdateNodeImages()
    End Sub

    Public Sub OnConfirmClick(ByVal e As Object, ByVal i As System.EventArgs) Handles SecondMenuItem.Click
        Dim tMessaggio As String
        Dim tCodice As Integer
        Dim tRisposta As Boolean
        Dim tIntegrato As Boolean

        tCodice = 100330
        tMessaggio = AppHelper.Translate(tCodice, "")
        ' Only Yes continues; No and Cancel both leave everything unchanged.
        tRisposta = MessageBox.Show(tMessaggio, My.Application.Info.Title, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Asterisk) = System.Windows.Forms.DialogResult.Yes
        If Not tRisposta Then Exit Sub

        ' Emptying the array to index 0 alone forces a full reload. If the loaders add nothing,
        ' PopulateTree keeps the old tree.
        FrameSolver.Model.Layers = New ReportUtilities.SoilLayer(0) {}
        ' The chosen filter is stored as the language code, which then selects the alternate or
        ' normal loaders.
        ReportUtilities.Labels.Language = CStr(FilterBox.SelectedIndex)
        tIntegrato = ReportUtilities.IsReady
        If tIntegrato Then
            If Val(ReportUtilities.Labels.Language) = 2 Then ReportUtilities.LoadLayersAlternate() Else ReportUtilities.LoadLayers()
        Else
            If Val(ReportUtilities.Labels.Language) = 2 Then ReportUtilities.InitializeLayersAlternate() Else ReportUtilities.InitializeLayers()
        End If
        PopulateTree(FrameSolver.Model.Layers)
        RefreshGrids()
        UpdateNodeImages()
    End Sub

    Public Sub OnResetClick(ByVal e As Object, ByVal i As System.EventArgs) Handles RefreshButton.Click
        Call RemoveItemAt(FrameSolver.Model.Layers)
        Call PopulateTree(FrameSolver.Model.Layers)
        Call RefreshGrids()
        Call UpdateNodeImages()
    End Sub

    Private Sub OnMenuClick(ByVal e As Object, ByVal i As System.EventArgs) Handles FileSaveMenuItem.Click
        ' The save menu forwards to UpdateTotalDisplay, passing OkButton as the sender.
        UpdateTotalDisplay(OkButton, New System.EventArgs)
    End Sub

    Private Sub OnHelpClick(ByVal e As Object, ByVal i As System.EventArgs) Handles FileOpenMenuItem.Click
        ' The open menu item runs SaveNodeEdit.
        Call SaveNodeEdit()
    End Sub

End Class
