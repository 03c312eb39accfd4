' Keeps a most-recent-first list of file paths in the settings store and mirrors it as clickable
' items in a ribbon pane. InitializeRecentDocumentList reads the stored paths into the shared
' RecentFile collection, then builds the shared instance, which adds a header, a separator and one
' item per path. Update moves or adds a path to the front, keeping pane items and the collection
' in step through Insert and Delete, and WriteRecentFile persists the collection. Clicking an item
' passes its path to the supplied delegate.
Imports C1.Win.C1Ribbon
Imports System.Collections.Specialized
Public Class RecentDocumentItem
    Inherits RibbonListItem
    Private ReadOnly fileLabel As RibbonLabel
    Private WithEvents pinButton As RibbonToggleButton
    Private ReadOnly fullFileNameValue As String
    Private ReadOnly loadDocumentCallback As RecentDocument.LoadDocumentDelegate
    Private Sub PinButton_PressedChanged(sender As Object, e As EventArgs) Handles pinButton.PressedChanged
        RefreshPinState()
    End Sub
    ''' <summary>
    ''' The second argument is always False from this item.
    ''' </summary>
    Private Sub RecentDocumentItem_Click(sender As Object, e As EventArgs) Handles MyBase.Click
        loadDocumentCallback.Invoke(FullFileName, False)
    End Sub
    Private Sub RefreshPinState()
        Dim s As Boolean = pinButton.Pressed
        If s Then
        Else
        End If
    End Sub
    Public Sub New(fullFileName_Renamed As String, pinned As Boolean, loadDocument As RecentDocument.LoadDocumentDelegate)
        Me.fullFileNameValue = fullFileName_Renamed
        Me.loadDocumentCallback = loadDocument
        ' The label shows only the name part, while the tooltip set below carries the full path.
        Dim fileName As String = New System.IO.FileInfo(fullFileName_Renamed).Name
        Me.fileLabel = New RibbonLabel(fileName)
        Me.pinButton = New RibbonToggleButton
        Me.pinButton.AllowSelection = True
        Me.pinButton.Pressed = pinned
        RefreshPinState()
        Me.Items.Add(Me.fileLabel)
        Me.Items.Add(Me.pinButton)
        Me.ToolTip = fullFileName_Renamed
    End Sub
    Public ReadOnly Property FullFileName As String
        Get
            FullFileName = Me.fullFileNameValue
        End Get
    End Property
    Public ReadOnly Property Pinned As Boolean
        Get
            ' Reads the toggle button's live state, so a pin the user toggles is seen by Update.
            Pinned = Me.pinButton.Pressed
        End Get
    End Property
End Class
Public Class RecentDocument
    Delegate Sub LoadDocumentDelegate(filename As String, mainfolder As Boolean)
    Private ReadOnly paneItems As RibbonItemCollection
    Private ReadOnly fileList As StringCollection

    Public Shared recentDocuments As RecentDocument
    Public Shared RecentFile As StringCollection
    Private ReadOnly loadDocumentCallback As LoadDocumentDelegate
    ''' <summary>
    ''' Pane index of the first file item, just past the header and separator; Count, Item, Delete
    ''' and Insert all offset by it.
    ''' </summary>
    Private ReadOnly firstItemIndex As Integer
    Shared Sub InitializeRecentDocumentList(RibbonItemCollection As RibbonItemCollection, LoadRecentDocumentDelegate As RecentDocument.LoadDocumentDelegate)
        LetturaFileAss()

        ' RecentFile is passed in as fileList, so the collection Update edits is the same one
        ' WriteRecentFile saves.
        recentDocuments = New RecentDocument(RibbonItemCollection, RecentFile, LoadRecentDocumentDelegate)
    End Sub
    Public Sub New(rightPaneItems As RibbonItemCollection, files As StringCollection, loadDocument As LoadDocumentDelegate)
        Me.paneItems = rightPaneItems
        Me.fileList = files
        Me.loadDocumentCallback = loadDocument
        Dim header As RibbonListItem = New RibbonListItem(New RibbonLabel(ResourceStrings.LookupString(22062)))
        header.AllowSelection = False
        rightPaneItems.Add(header)
        rightPaneItems.Add(New RibbonListItem(New RibbonSeparator))
        ' Taken after the two fixed items, so any items already in the pane are also skipped.
        Me.firstItemIndex = rightPaneItems.Count
        Dim enumerator As StringEnumerator = Me.fileList.GetEnumerator
        Do While enumerator.MoveNext
            Dim current As String = enumerator.Current
            ' Every item starts unpinned, because pin state is not read from settings.
            Dim item As RecentDocumentItem = New RecentDocumentItem(current, False, loadDocument)
            rightPaneItems.Add(item)
        Loop
    End Sub
    ''' <summary>
    ''' Writes keys File0 to File(Count-1) in list order, then an empty File(Count) to end the list.
    ''' </summary>
    Shared Sub WriteRecentFile()
        If RecentFile Is Nothing Then Exit Sub
        For i As Integer = 0 To RecentFile.Count - 1
            SaveSetting(ClassPub.Aggiornamenti.KeyReg, ClassPub.Aggiornamenti.KeySectionSettings, My.Resources.File & (i), RecentFile.Item(i))
        Next
        SaveSetting(ClassPub.Aggiornamenti.KeyReg, ClassPub.Aggiornamenti.KeySectionSettings, My.Resources.File & (RecentFile.Count), "")
    End Sub
    Private Shared Sub LetturaFileAss()

        Dim RecentDocument As String
        Dim c As Integer
        RecentFile = New StringCollection
        c = 0
        RecentDocument = GetSetting(ClassPub.Aggiornamenti.KeyReg, ClassPub.Aggiornamenti.KeySectionSettings, My.Resources.File & (c), "")
        ' Stops at the first blank key or after key 10, so at most 11 keys are read.
        While RecentDocument.Trim.Length > 0 And c <= 10
            ' Paths of files that no longer exist are dropped but still advance the key number.
            ' For example, with File0 existing, File1 missing and File2 blank, the list becomes
            ' just the File0 path.
            If IO.File.Exists(RecentDocument) Then
                RecentFile.Add(RecentDocument)
            End If
            c += 1
            RecentDocument = GetSetting(ClassPub.Aggiornamenti.KeyReg, ClassPub.Aggiornamenti.KeySectionSettings, My.Resources.File & (c), "")
        End While
    End Sub
    Public Sub Update(filename As String)
        If filename.Length = 0 Then Return
        ' Normalises to a full path so the search below matches stored entries.
        Dim fullFileName As String = New System.IO.FileInfo(filename).FullName
        Dim network As Integer = Me.Search(fullFileName)
        Dim foundNetwork As Boolean = (network >= 0)
        If foundNetwork Then
            ' A pinned entry keeps its position and the call does nothing.
            If Me.Item(network).Pinned Then
                Return
            End If
            Me.Delete(network)
        End If
        ' For example, [A, B, C] updated with C finds index 2, deletes it, then inserts at 0,
        ' giving [C, A, B].
        Me.Insert(0, New RecentDocumentItem(fullFileName, False, Me.loadDocumentCallback))
    End Sub
    Private ReadOnly Property Count As Integer
        Get
            ' Assumes every pane item from firstItemIndex onward is a file item, as Item casts
            ' them.
            Count = Me.paneItems.Count - Me.firstItemIndex
        End Get
    End Property
    Default Public ReadOnly Property Item(i As Integer) As RecentDocumentItem
        Get
            Item = CType(Me.paneItems.Item((Me.firstItemIndex + i)), RecentDocumentItem)
        End Get
    End Property
    Private Function Search(fileName As String) As Integer
        Dim totalCount As Integer = (Me.Count - 1)
        Dim itemFound As Boolean
        For i As Integer = 0 To totalCount
            ' A linear scan using plain string equality on full paths.
            itemFound = (Me.Item(i).FullFileName = fileName)
            If itemFound Then
                Return i
            End If
        Next
        Return -1
    End Function
    Private Sub Delete(index As Integer)
        ' The pane and the collection share the same relative index, so both removals must happen
        ' together.
        Me.paneItems.RemoveAt((Me.firstItemIndex + index))
        Me.fileList.RemoveAt(index)
    End Sub
    Private Sub Insert(index As Integer, item As RecentDocumentItem)
        Me.paneItems.Insert((Me.firstItemIndex + index), item)
        Me.fileList.Insert(index, item.FullFileName)
    End Sub

End Class
