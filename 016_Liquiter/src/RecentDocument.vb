' Keeps a recent-files list in a ribbon pane and in a string collection in step, and saves it to
' the settings store. InitializeRecentDocumentList fills the shared RecentFile from the settings,
' then builds the pane from that same collection. Update then moves or adds a file at the top
' through RemoveAt and Insert, which change the pane and the collection together. So
' WriteRecentFile saves the reordered list.
Imports C1.Win.C1Ribbon
Imports System.Collections.Specialized
Imports System.IO
Public Class RecentDocument
    Private ReadOnly rightPaneItems As C1.Win.C1Ribbon.RibbonItemCollection
    Private ReadOnly files As StringCollection
    Private ReadOnly loadDocument As LoadDocumentDelegate
    Private ReadOnly listTopIndex As Integer
    Public Shared recentDocuments As RecentDocument
    Public Shared RecentFile As StringCollection

    ''' <summary>
    ''' Document entries start at listTopIndex, after any items already in the pane and the label
    ''' and separator added here. Starting with an empty pane, listTopIndex is 2.
    ''' </summary>
    Sub New(ByVal rightPaneItems As C1.Win.C1Ribbon.RibbonItemCollection, ByVal files As StringCollection, ByVal loadDocument As LoadDocumentDelegate)
        Me.rightPaneItems = rightPaneItems
        Me.files = files
        Me.loadDocument = loadDocument

        ' add description label
        Dim label As New C1.Win.C1Ribbon.RibbonListItem(New C1.Win.C1Ribbon.RibbonLabel("Documenti recenti"))
        label.AllowSelection = False
        rightPaneItems.Add(label)

        rightPaneItems.Add(New C1.Win.C1Ribbon.RibbonListItem(New C1.Win.C1Ribbon.RibbonSeparator))

        'Remember index of current last item
        listTopIndex = rightPaneItems.Count
        Dim f As String
        Dim item As RecentDocumentItem

        ' then add document entries
        For Each f In files
            item = New RecentDocumentItem(f, False, loadDocument)
            rightPaneItems.Add(item)
        Next
    End Sub

    Public Shared Sub WriteRecentFile()
        ' If RecentFile was never read, nothing is written.
        If Not RecentFile Is Nothing Then
            For r As Integer = 0 To RecentFile.Count - 1
                SaveSetting(ClassPub.KEY_REG, ClassPub.KEY_SECTION_SETTINGS, "RECENT_" & CStr(r), RecentFile(r))
            Next
            ' A blank key after the last entry ends the list when it is read back.
            SaveSetting(ClassPub.KEY_REG, ClassPub.KEY_SECTION_SETTINGS, "RECENT_" & CStr(RecentFile.Count), "")
        End If
    End Sub

    Public Shared Sub InitializeRecentDocumentList(ByVal RibbonItemCollection As C1.Win.C1Ribbon.RibbonItemCollection, ByVal LoadRecentDocumentDelegate As RecentDocument.LoadDocumentDelegate)

        ' initialize the list of recent documents from the saved settings
        ReadRecentFile()
        ' RecentFile is passed by reference, so later Update calls change the collection that
        ' WriteRecentFile saves.
        recentDocuments = New RecentDocument(RibbonItemCollection, RecentFile, LoadRecentDocumentDelegate)

    End Sub
    Private Shared Sub ReadRecentFile()
        RecentFile = New StringCollection
        Dim Filepath As String
        Dim i As Integer

        ' i starts at 0. Reading stops at the first blank key or after RECENT_10, so at most 11
        ' keys are read.
        Filepath = GetSetting(ClassPub.KEY_REG, ClassPub.KEY_SECTION_SETTINGS, "RECENT_" & CStr(i), "")
        While Filepath.Trim.Length > 0 And i <= 10

            ' A file that no longer exists is skipped, but the key index still goes up, so reading
            ' goes on past it.
            If IO.File.Exists(Filepath) Then RecentFile.Add(Filepath)
            i = i + 1
            Filepath = GetSetting(ClassPub.KEY_REG, ClassPub.KEY_SECTION_SETTINGS, "RECENT_" & CStr(i), "")
        End While
    End Sub

    Public Sub Update(ByVal filename As String)
        If (filename.Length = 0) Then
            Return
        End If

        Dim fileInfo As FileInfo = New FileInfo(filename)
        ' Turning the name into a full path lets a relative and an absolute form of the same file
        ' match in IndexOf.
        filename = fileInfo.FullName
        Dim i As Integer = IndexOf(filename)

        If (i >= 0) Then
            ' A pinned entry keeps its place and no duplicate is added.
            If Item(i).Pinned Then Exit Sub
            ' in the list already, remove the old item and insert 
            ' at top
            RemoveAt(i)

            End If
        Insert(0, New RecentDocumentItem(filename, False, loadDocument))

    End Sub

    Private ReadOnly Property Count() As Integer
        Get
            ' Only items after the header count. With listTopIndex 2 and 5 pane items, Count is 3.
            Return rightPaneItems.Count - listTopIndex
        End Get
    End Property

    Default Public Overloads ReadOnly Property Item(ByVal i As Integer) As RecentDocumentItem
        Get

            ' The index is relative to the first document entry, and that item must be a
            ' RecentDocumentItem for the cast to work.
            Return CType(rightPaneItems.Item(listTopIndex + i), RecentDocumentItem)
        End Get
    End Property

    Private Function IndexOf(ByVal fullFileName As String) As Integer
        For i As Integer = 0 To Count - 1
            If (Me.Item(i).FullFileName = fullFileName) Then
                Return i
            End If
        Next

        Return -1
    End Function

    Private Sub RemoveAt(ByVal i As Integer)
        ' The pane and files must be changed with the same index so that they stay aligned.
        rightPaneItems.RemoveAt(listTopIndex + i)
        files.RemoveAt(i)

    End Sub

    Private Sub Insert(ByVal i As Integer, ByVal item As RecentDocumentItem)
        rightPaneItems.Insert(listTopIndex + i, item)
        files.Insert(i, item.FullFileName)

    End Sub

    Public Delegate Sub LoadDocumentDelegate(ByVal filename As String, ByVal mainfolder As Boolean)
End Class
