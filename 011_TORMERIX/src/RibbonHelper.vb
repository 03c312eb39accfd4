' Keeps the main form's tab pages and the C1 ribbon in step with application state held in module
' fields and in ReportUtilities. The tab helpers walk MainForm2's FirstTabControl by index and
' reach the user control hosted on each page. The ribbon helpers search tabs, groups and items by
' integer Tag, and the enable and view routines use those searches to toggle fixed entries.
' ApplyViewMode records the mode and, when DrawingHost has a control, switches the VectorDraw view
' cube and 3D view, then zooms to extents.
Imports C1.Win.C1Ribbon

Module RibbonHelper

    ''' <summary>
    ''' Set only by ApplyViewMode; modes 1 and 2 are handled there, and any other value is stored
    ''' without further effect.
    ''' </summary>
    Public ViewMode As Integer

    Public StoredState As StoredValue

    ''' <summary>
    ''' Created with the module; its Control can be Nothing, which ApplyViewMode checks before
    ''' touching the drawing.
    ''' </summary>
    Public DrawingHost As New DrawingController()

    Public Sub RefreshFirstTab()

        ' The count is re-read on each pass and the page at index 0 is removed by name each time,
        ' so the loop ends once the control holds no pages.
        Do While GetTabCount() > 0
            Dim objForm As MainForm2 = My.Forms.MainForm2
            objForm.RemoveTabPage(My.Forms.MainForm2.FirstTabControl.TabPages.Item(0).Name)
        Loop

    End Sub


    Public Sub UpdateAllTabs()

        Dim i As Integer

        ' The counter runs 1 to count and i - 1 turns it into a zero-based page index.
        For i = 1 To GetTabCount()
            Dim objControl As UserControl = FindTabControl(My.Forms.MainForm2.FirstTabControl.TabPages.Item(i - 1).Name)
            objControl.Update()
        Next

    End Sub


    Function GetTabCount() As Integer

        Return My.Forms.MainForm2.FirstTabControl.TabPages.Count

    End Function

    Function FindTabControl(cvf As String) As UserControl

        Dim i As Integer


        ' Linear search by page Name. With duplicate names the first page wins, Nothing comes back
        ' when none match, and the first child control of the page is returned.
        For i = 1 To My.Forms.MainForm2.FirstTabControl.TabPages.Count
            Dim objTabPage As TabPage = My.Forms.MainForm2.FirstTabControl.TabPages.Item(i - 1)
            If (objTabPage.Name = cvf) Then
                Return CType(objTabPage.Controls.Item(0), UserControl)
            End If
        Next

        Return Nothing

    End Function

    Public Sub SetRibbonEnabled(enabled As Boolean)

        DrawingHost.ConfigureLight(enabled)

        ' FindRibbonItem returns Nothing when no item has this tag, and the result is used
        ' directly.
        FindRibbonItem(506).Enabled = enabled

    End Sub

    ''' <summary>
    ''' Restituisce riferimento ribbonItem in base al tag passato
    ''' </summary>
    Public Function FindRibbonItem(tagValue As Integer) As C1.Win.C1Ribbon.RibbonItem

        Dim objRibbon As C1.Win.C1Ribbon.C1Ribbon

        Dim numeroTab As Integer = 0
        Dim numeroGroup As Integer = 0
        Dim numeroItems As Integer = 0
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim h As Integer = 0

        Dim ribb As RibbonItem

        objRibbon = GetRibbon()

        ' Using Count - 1 as the bound means an empty collection gives -1 and its loop body never
        ' runs. The search goes tab by tab, group by group, item by item, so the first match in
        ' that order is returned. Only items directly in a group's Items collection are checked.
        numeroTab = objRibbon.Tabs.Count - 1

        For i = 0 To numeroTab

            numeroGroup = objRibbon.Tabs(i).Groups.Count - 1

            For j = 0 To numeroGroup

                numeroItems = objRibbon.Tabs(i).Groups(j).Items.Count - 1

                For h = 0 To numeroItems

                    ribb = objRibbon.Tabs(i).Groups(j).Items(h)
                    If ribb.Tag = tagValue Then

                        Return objRibbon.Tabs(i).Groups(j).Items(h)

                    End If
                Next

            Next

        Next

        objRibbon = Nothing

        Return Nothing

    End Function

    ''' <summary>
    ''' Restituisce riferimento Group in base al tag passato
    ''' </summary>
    Public Function FindRibbonGroup(tagValue As Integer) As C1.Win.C1Ribbon.RibbonGroup

        Dim objRibbon As C1.Win.C1Ribbon.C1Ribbon

        Dim numeroTab As Integer = 0
        Dim numeroGroup As Integer = 0
        Dim i As Integer = 0
        Dim j As Integer = 0

        objRibbon = GetRibbon()

        numeroTab = objRibbon.Tabs.Count - 1

        For i = 0 To numeroTab

            numeroGroup = objRibbon.Tabs(i).Groups.Count - 1

            For j = 0 To numeroGroup

                ' Groups are searched in tab order, then group order, and the first group whose
                ' Tag matches is returned.
                If objRibbon.Tabs(i).Groups(j).Tag = tagValue Then

                    Return objRibbon.Tabs(i).Groups(j)

                End If

            Next

        Next

        objRibbon = Nothing

        Return Nothing

    End Function

    ''' <summary>
    ''' Restituisce riferimento tab in base al tag passato
    ''' </summary>
    Public Function FindRibbonTab(tagValue As Integer) As C1.Win.C1Ribbon.RibbonTab

        Dim objRibbon As C1.Win.C1Ribbon.C1Ribbon

        Dim numeroTab As Integer = 0
        Dim i As Integer = 0

        objRibbon = GetRibbon()

        numeroTab = objRibbon.Tabs.Count - 1

        For i = 0 To numeroTab

            ' Returns the first tab whose Tag matches, or Nothing after the loop.
            If objRibbon.Tabs(i).Tag = tagValue Then

                Return objRibbon.Tabs(i)

            End If

        Next

        objRibbon = Nothing

        Return Nothing

    End Function

    Public Function GetRibbon() As C1Ribbon

        Return CType(My.Forms.MainForm2.GetRibbon(), C1Ribbon)

    End Function

    Public Sub SetStoredIndex(index As Integer)

        ' CShort raises an OverflowException for values outside -32768 to 32767.
        ReportUtilities.ProjectInfo.bjd = CShort(index)

    End Sub


    Public Sub UpdateViewCubeItem(selection As Integer)

        ' The selection is stored first. Then 0 disables item 1000 and 1 enables it; any other
        ' value is stored but leaves the item's state unchanged.
        ReportUtilities.SlopeData.bko = CShort(selection)

        If selection = 0 Then
            FindRibbonItem(1000).Enabled = False
        ElseIf selection = 1 Then
            FindRibbonItem(1000).Enabled = True
        End If

    End Sub


    Sub ApplyViewMode(mode As Integer)

        Dim objRibbon As C1Ribbon

        Dim codiceErrore As Integer

        ' ViewMode is updated before mode 2's data check, so it reads 2 even when that switch is
        ' refused below.
        ViewMode = mode

        Select Case ViewMode

            Case 1

                objRibbon = GetRibbon()

                FindRibbonGroup(510).Enabled = False

                If Not DrawingHost.Control Is Nothing Then

                    DrawingHost.Control.ActiveDocument.ViewCube.Display = VectorDraw.Professional.vdObjects.vdViewCube.ViewCubeDisplayFlags.None

                    ' Two View3D commands run in sequence, then any command still open is
                    ' cancelled before zooming.
                    DrawingHost.Control.ActiveDocument.CommandAction.View3D(ResourceStrings.LookupString(64647))
                    DrawingHost.Control.ActiveDocument.CommandAction.View3D(ResourceStrings.LookupString(64652))

                    If DrawingHost.Control.ActiveDocument.CommandAction.OpenLoops <> 0 Then
                        DrawingHost.Control.ActiveDocument.CommandAction.Cancel()
                    End If

                    DrawingHost.ZoomAll()

                End If

                objRibbon = Nothing

            Case 2

                objRibbon = GetRibbon()

                ' A value of -1 means the data is usable, and 0 blocks the switch. For example,
                ' bjd = 1 with bkd = 0 gives 0 and shows the message. Otherwise, a Points array
                ' whose upper bound is 0, meaning one element, also blocks. Both sides of Or are
                ' always evaluated.
                codiceErrore = -1

                If ReportUtilities.ProjectInfo.bjd = 1 Then

                    If ReportUtilities.SlopeData.bkd = 0 Then
                        codiceErrore = 0
                    End If

                Else

                    If UBound(ReportUtilities.ProjectInfo.Surface.Points) = 0 Or ReportUtilities.SlopeData.bkd = 0 Then
                        codiceErrore = 0
                    End If

                End If

                If codiceErrore = -1 Then

                    FindRibbonGroup(510).Enabled = True

                    If Not DrawingHost.Control Is Nothing Then

                        ' The numeric value 1 is cast to the view cube display flags.
                        DrawingHost.Control.ActiveDocument.ViewCube.Display = CType(1, VectorDraw.Professional.vdObjects.vdViewCube.ViewCubeDisplayFlags)

                        DrawingHost.Control.ActiveDocument.CommandAction.View3D(ResourceStrings.LookupString(64666))

                        If DrawingHost.Control.ActiveDocument.CommandAction.OpenLoops <> 0 Then
                            DrawingHost.Control.ActiveDocument.CommandAction.Cancel()
                        End If

                        DrawingHost.ZoomAll()

                    End If

                Else
                    ' On refusal, group 510 and the drawing are left as they were.
                    MsgBox(AppHelper.Translate(100333, ResourceStrings.LookupString(64669)), MsgBoxStyle.Information)
                End If

                objRibbon = Nothing

        End Select


    End Sub

    ''' <summary>
    ''' A value type, so assigning StoredState copies it. Its default has IsSet False, Payload
    ''' Nothing and zero sizes.
    ''' </summary>
    Public Structure StoredValue
        Public IsSet As Boolean
        Public Payload As Object
        Public Width As Double
        Public Height As Double
    End Structure

End Module
