' Opens detail tabs on demand, tracks a left-button drag over the drawing view, shows a
' right-click command menu, reports cursor coordinates and keeps three toggle buttons in line with
' project state. The mouse handlers share RibbonHelper.StoredState: mouse down stores the picked
' entity and sets the flag, mouse move updates the stored coordinates while the left button is
' held, and mouse up clears both. Several controls, and the context menu, route their events into
' OnCommandClicked.
Imports VectorDraw.Geometry

Partial Friend Class MainForm2
  Inherits Form

  ''' <summary>
  ''' If a tab whose Name equals tabName already exists, it is selected. Otherwise a new page is
  ''' built, and its content control is chosen by matching tabName against looked-up resource
  ''' strings. A name that matches no case creates no control, so no page is added.
  ''' </summary>
  Private Sub OpenTab(tabName As String, tabText As String)
    ' The loop counter is 1-based, so each access subtracts one to get the zero-based page index.
    For col = 1 To FirstTabControl.TabPages.Count
      Dim t As TabPage = FirstTabControl.TabPages(col - 1)
      If t.Name = tabName Then
        FirstTabControl.SelectedIndex = col - 1
        ' Returning here keeps a tab from being duplicated, and it also skips the panel expansion
        ' at the end.
        Exit Sub
      End If
    Next
    Dim tp As New TabPage
    tp.Text = tabText
    tp.Name = tabName
    Dim ctr As UserControl = Nothing
    Dim id As String = tabName
    ' The cases are compared at run time against the lookup results, and the first match wins. If
    ' two lookups returned the same text, only the earlier case's control would be created.
    Select Case id
      Case ResourceStrings.LookupString(9795)
        ctr = New GridSettingsControl()
        ctr.Left = 0
        ctr.Top = 0
        ' Fill docking sizes the control to the whole tab page.
        ctr.Dock = DockStyle.Fill
      Case ResourceStrings.LookupString(9823)
        ctr = New SettingsControl()
        ctr.Left = 0
        ctr.Top = 0
        ctr.Dock = DockStyle.Fill
      Case ResourceStrings.LookupString(8618)
        ctr = New ConfigPanel()
        ctr.Left = 0
        ctr.Top = 0
        ctr.Dock = DockStyle.Fill
      Case ResourceStrings.LookupString(8613)
        ctr = New InputFormControl()
        ctr.Left = 0
        ctr.Top = 0
        ctr.Dock = DockStyle.Fill
      Case ResourceStrings.LookupString(8638)
        ctr = New InfoPanel()
        ctr.Left = 0
        ctr.Top = 0
        ctr.Dock = DockStyle.Fill
      Case ResourceStrings.LookupString(8591)
        ctr = New SettingsPanel()
        ctr.Left = 0
        ctr.Top = 0
        ctr.Dock = DockStyle.Fill
      Case ResourceStrings.LookupString(8595)
        ctr = New SettingsPanel2()
        ctr.Left = 0
        ctr.Top = 0
        ctr.Dock = DockStyle.Fill
      Case ResourceStrings.LookupString(8686)
        ctr = New ParameterPanel()
        ctr.Left = 0
        ctr.Top = 0
        ctr.Dock = DockStyle.Fill
      Case ResourceStrings.LookupString(8697)
        ctr = New ConfigurationPanel()
        ctr.Left = 0
        ctr.Top = 0
        ctr.Dock = DockStyle.Fill
      Case ResourceStrings.LookupString(8654)
        ctr = New CacheSettingsPanel()
        ctr.Left = 0
        ctr.Top = 0
        ctr.Dock = DockStyle.Fill
      Case ResourceStrings.LookupString(8664)
        ctr = New ParametersPanel()
        ctr.Left = 0
        ctr.Top = 0
        ctr.Dock = DockStyle.Fill
    End Select
    If tp IsNot Nothing Then
      ' Only a matched id produces a control, so only then is the page attached and made the
      ' selected (last) tab.
      If ctr IsNot Nothing Then
        tp.Controls.Add(ctr)
        FirstTabControl.TabPages.Add(tp)
        tp.Select()
        FirstTabControl.SelectedIndex = FirstTabControl.TabPages.Count - 1
      End If
    End If
    ' The second panel is expanded whenever at least one tab exists, even if this call added
    ' nothing.
    If FirstTabControl.TabPages.Count > 0 Then
      MainSplitContainer.Panel2Collapsed = False
    End If
  End Sub

  Private Sub HandleNoOp(sender As Object, e As EventArgs) Handles DrawingView.Load

  End Sub

  ''' <summary>
  ''' Mouse up ends any drag by clearing the stored entity and flag. The zone is reset to None only
  ''' from the two zoom kinds, and any other zone value is kept.
  ''' </summary>
  Private Sub ResetDragState(sender As Object, e As MouseEventArgs) Handles DrawingView.MouseUp
    RibbonHelper.StoredState.Payload = Nothing
    RibbonHelper.StoredState.IsSet = False
    If ReportUtilities.Zone = ReportUtilities.ZoneKind.ZoomReal Or ReportUtilities.Zone = ReportUtilities.ZoneKind.ZoomMovimento Then
      ReportUtilities.Zone = ReportUtilities.ZoneKind.None
    End If
  End Sub

  Private Sub HandleMouseDown(sender As Object, e As MouseEventArgs) Handles DrawingView.MouseDown
    If e.Button = MouseButtons.Left Then
      ' Hit-tests at the pixel position of the click. The result may be Nothing when no entity
      ' lies under the cursor.
      RibbonHelper.StoredState.Payload = RibbonHelper.DrawingHost.Control.ActiveDocument.Model.GetEntityFromPoint(New Point(e.X, e.Y), 0, False)
      If RibbonHelper.StoredState.Payload IsNot Nothing Then
        ' A late-bound property read. The entity is kept as the drag target only when that
        ' property equals the looked-up text; otherwise the stored state is cleared.
        If CallByName(RibbonHelper.StoredState.Payload, ResourceStrings.LookupString(8488), CallType.Get) = ResourceStrings.LookupString(8482) Then
          RibbonHelper.StoredState.IsSet = True
          ' Width and Height hold the pixel X and Y of the press.
          RibbonHelper.StoredState.Width = e.X
          RibbonHelper.StoredState.Height = e.Y
        Else
          RibbonHelper.StoredState.Payload = Nothing
          RibbonHelper.StoredState.IsSet = False
        End If
      End If
    End If
    If e.Button = MouseButtons.Right Then
      ' Index 0 is never filled, and entries start at 1. The 17 appends leave an 18-element array.
      Dim menuItems(0) As String
      Dim index As Integer = 0
      index += 1
      ReDim Preserve menuItems(index)
      menuItems(index) = ResourceStrings.LookupString(8389)
      index += 1
      ReDim Preserve menuItems(index)
      menuItems(index) = ResourceStrings.LookupString(8426)
      index += 1
      ReDim Preserve menuItems(index)
      ' Each item concatenates a number with a looked-up string, so 220 followed by text T gives
      ' "220T", and -100 gives "-100T".
      menuItems(index) = 220 & ResourceStrings.LookupString(8538)
      index += 1
      ReDim Preserve menuItems(index)
      menuItems(index) = 217 & ResourceStrings.LookupString(8478)
      index += 1
      ReDim Preserve menuItems(index)
      menuItems(index) = 218 & ResourceStrings.LookupString(8462)
      index += 1
      ReDim Preserve menuItems(index)
      menuItems(index) = 219 & ResourceStrings.LookupString(8358)
      index += 1
      ReDim Preserve menuItems(index)
      menuItems(index) = -100 & ResourceStrings.LookupString(8433)
      index += 1
      ReDim Preserve menuItems(index)
      menuItems(index) = 223 & ResourceStrings.LookupString(8437)
      index += 1
      ReDim Preserve menuItems(index)
      menuItems(index) = 224 & ResourceStrings.LookupString(8402)
      index += 1
      ReDim Preserve menuItems(index)
      menuItems(index) = 198 & ResourceStrings.LookupString(8553)
      index += 1
      ReDim Preserve menuItems(index)
      menuItems(index) = 1000 & ResourceStrings.LookupString(8568)
      index += 1
      ReDim Preserve menuItems(index)
      menuItems(index) = 226 & ResourceStrings.LookupString(8325)
      index += 1
      ReDim Preserve menuItems(index)
      menuItems(index) = 227 & ResourceStrings.LookupString(8510)
      index += 1
      ReDim Preserve menuItems(index)
      menuItems(index) = 228 & ResourceStrings.LookupString(8529)
      index += 1
      ReDim Preserve menuItems(index)
      menuItems(index) = 231 & ResourceStrings.LookupString(8372)
      index += 1
      ReDim Preserve menuItems(index)
      menuItems(index) = 229 & ResourceStrings.LookupString(8418)
      index += 1
      ReDim Preserve menuItems(index)
      menuItems(index) = 230 & ResourceStrings.LookupString(8564)
      ' Shows the menu at the screen mouse position and sends its clicks to OnCommandClicked.
      AppHelper.CreateContextMenu(menuItems, AddressOf OnCommandClicked).Show(Control.MousePosition)
    End If
  End Sub

  Private Sub HandleMouseMove(sender As Object, e As MouseEventArgs) Handles DrawingView.MouseMove
    ' Reads the cursor in drawing coordinates, not pixels. Rounding to three places turns 12.34567
    ' into "12.346" in the status text.
    Dim cursorPos As gPoint = DrawingView.ActiveDocument.CCS_CursorPos()
    Dim posX As Double = cursorPos.x
    Dim posY As Double = cursorPos.y
    FirstTextBox.Text = ResourceStrings.LookupString(8226) + CType(System.Math.Round(posX, 3), String) + ResourceStrings.LookupString(8230) + CType(System.Math.Round(posY, 3), String)
    Dim cursorShape As Short = 1
    Dim t As Object = RibbonHelper.DrawingHost.Control.ActiveDocument.Model.GetEntityFromPoint(New Point(e.X, e.Y), 0, False)
    If t IsNot Nothing Then
      If CallByName(t, ResourceStrings.LookupString(8248), CallType.Get) = ResourceStrings.LookupString(8242) Then cursorShape = 3
    End If
    ' And evaluates both sides. After the first move, Width and Height hold drawing units rather
    ' than the pixel values stored on mouse down.
    If RibbonHelper.StoredState.IsSet And e.Button = MouseButtons.Left Then
      If RibbonHelper.StoredState.Payload IsNot Nothing Then
        RibbonHelper.StoredState.Width = posX
        RibbonHelper.StoredState.Height = posY
      End If
    End If
  End Sub

  ''' <summary>
  ''' A combo selection change is handled like a command click, with the combo as sender.
  ''' </summary>
  Private Sub ForwardActivate(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
    OnCommandClicked(sender, e)
  End Sub

  ''' <summary>
  ''' Values 1, 2 and 3 each press exactly one button, and any other value leaves all three
  ''' unchanged. Only value 2 also enables the second button.
  ''' </summary>
  Private Sub UpdateButtonStates()
    If ReportUtilities.ProjectInfo.bjd = 1 Then
      FirstToggleButton.Pressed = False
      SecondToggleButton.Pressed = True
      ThirdToggleButton.Pressed = False
    ElseIf ReportUtilities.ProjectInfo.bjd = 2 Then
      FirstToggleButton.Pressed = False
      SecondToggleButton.Pressed = False
      ThirdToggleButton.Pressed = True
      SecondToggleButton.Enabled = True
    ElseIf ReportUtilities.ProjectInfo.bjd = 3 Then
      FirstToggleButton.Pressed = True
      SecondToggleButton.Pressed = False
      ThirdToggleButton.Pressed = False
    End If
  End Sub

  ''' <summary>
  ''' Passes the original sender through, so OnCommandClicked receives the button itself.
  ''' </summary>
  Private Sub ForwardCommand(sender As Object, e As EventArgs) Handles FirstToggleButton.Click
    OnCommandClicked(sender, e)
  End Sub

  Private Sub ForwardOpen(sender As Object, e As EventArgs) Handles SecondToggleButton.Click
    OnCommandClicked(sender, e)
  End Sub
End Class
