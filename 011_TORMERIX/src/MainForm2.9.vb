Partial Friend Class MainForm2
    Inherits Form

    ''' <summary>
    ''' The command button the options panel enables once its values are complete: the ribbon's
    ''' first command of the calculation tab.
    ''' </summary>
    Friend ReadOnly Property StartButton As C1.Win.C1Ribbon.RibbonButton
        Get
            Return Button1
        End Get
    End Property

    ''' <summary>
    ''' Closes the panel tab of the given name, or the selected one when no page has that name.
    ''' </summary>
    Public Sub ClosePanel(ByVal name As String)
        For Each page As TabPage In FirstTabControl.TabPages
            If page.Name = name Then
                RemoveTabPage(name)
                Exit Sub
            End If
        Next
        If FirstTabControl.SelectedTab IsNot Nothing Then RemoveTabPage(FirstTabControl.SelectedTab.Name)
    End Sub

    ''' <summary>
    ''' Joins the handler to the Click of every command of a ribbon collection, those inside menus
    ''' and split buttons too.
    ''' </summary>
    Public Sub SetHandlerCommandButton(ByVal items As C1.Win.C1Ribbon.RibbonItemCollection, ByVal handler As System.EventHandler)
        For Each item As C1.Win.C1Ribbon.RibbonItem In items
            AddHandler item.Click, handler
            Dim children As Object = Nothing
            Try
                children = CallByName(item, "Items", CallType.Get)
            Catch
            End Try
            If TypeOf children Is C1.Win.C1Ribbon.RibbonItemCollection Then SetHandlerCommandButton(CType(children, C1.Win.C1Ribbon.RibbonItemCollection), handler)
        Next
    End Sub

    Public Sub OnMenuItem09Click(ByVal sender As Object, ByVal e As EventArgs)
        OnSaveAsClick(sender, e)
    End Sub

    ''' <summary>
    ''' A new project: every value back to its start, the given name kept (empty for an unnamed one).
    ''' </summary>
    Public Function NewDocument(ByVal fileName As String, ByVal demo As Boolean) As Boolean
        ReportUtilities.InitializeProject(True)
        ReportUtilities.ProjectName = fileName
        SetWindowTitle()
        Return True
    End Function

    ''' <summary>
    ''' Reads a project file; a file that can't be read leaves the project as it was and says so.
    ''' </summary>
    Public Function LoadProject(ByVal fileName As String, ByVal quiet As Boolean) As Boolean
        Try
            ProjectFile.Load(fileName)
        Catch ex As Exception
            If Not quiet Then MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Return False
        End Try
        ReportUtilities.ProjectName = fileName
        ReportUtilities.IsSaved = True
        If RecentDocument.recentDocuments IsNot Nothing Then AppHelper.UpdateRecentDocuments(fileName)
        SetWindowTitle()
        Return True
    End Function

    ''' <summary>
    ''' Writes the project to its file; with no name yet it asks for one first.
    ''' </summary>
    Public Function SaveProject(ByVal fileName As String) As Boolean
        If fileName = "" Then
            Dim dialog As New SaveFileDialog
            dialog.Filter = ResourceStrings.LookupString(9672)
            If dialog.ShowDialog() <> DialogResult.OK Then Return False
            fileName = dialog.FileName
        End If
        ProjectFile.Save(fileName)
        ReportUtilities.ProjectName = fileName
        ReportUtilities.IsSaved = True
        ReportUtilities.ShowGrid = False
        If RecentDocument.recentDocuments IsNot Nothing Then AppHelper.UpdateRecentDocuments(fileName)
        SetWindowTitle()
        Return True
    End Function

    ''' <summary>
    ''' Opens a project: the named file, or one chosen in the open dialog when no name is given.
    ''' </summary>
    Public Sub LoadDocument(ByVal fileName As String)
        If fileName = "" OrElse Not IO.File.Exists(fileName) Then
            Dim dialog As New OpenFileDialog
            dialog.Filter = ResourceStrings.LookupString(9672)
            If dialog.ShowDialog() <> DialogResult.OK Then Exit Sub
            fileName = dialog.FileName
        End If
        HandleFileSelection(fileName)
    End Sub

    ''' <summary>
    ''' Opens a start or demo project without asking about the current one.
    ''' </summary>
    Public Function OpenDocumentFile(ByVal fileName As String, ByVal quiet As Boolean) As Boolean
        If Not IO.File.Exists(fileName) Then Return False
        Return LoadProject(fileName, quiet)
    End Function

End Class
