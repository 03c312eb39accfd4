Imports C1.Win.C1Ribbon
''' <summary>
''' One entry of the recent documents list: the file name with a pin button; a click loads the file.
''' </summary>
Public Class RecentDocumentItem
    Inherits RibbonListItem
    Private ReadOnly fileLabel As RibbonLabel
    Private ReadOnly pinButton As RibbonToggleButton
    Private ReadOnly fullFileNameValue As String
    ''' <summary>
    ''' The delegate gets the full path and False on every click; what that Boolean means is up to
    ''' the code that supplied the delegate.
    ''' </summary>
    Private ReadOnly loadDocumentCallback As RecentDocument.LoadDocumentDelegate
    ''' <summary>
    ''' Handles the item's own Click and passes the stored full path, not the short name shown in
    ''' the label.
    ''' </summary>
    Private Sub RecentDocumentItem_Click(sender As Object, e As EventArgs) Handles MyBase.Click
        loadDocumentCallback.Invoke(FullFileName, False)
    End Sub
    Public Sub New(fullFileName_Renamed As String, pinned As Boolean, loadDocument As RecentDocument.LoadDocumentDelegate)
        Me.fullFileNameValue = fullFileName_Renamed
        Me.loadDocumentCallback = loadDocument
        ' FileInfo.Name keeps only the last path segment, so "C:\docs\site.liq" is shown as
        ' "site.liq". The full path goes into the tooltip.
        Me.fileLabel = New RibbonLabel(New System.IO.FileInfo(fullFileName_Renamed).Name)
        Me.pinButton = New RibbonToggleButton
        Me.pinButton.Pressed = pinned
        Me.Items.Add(Me.fileLabel)
        Me.Items.Add(Me.pinButton)
        Me.ToolTip = fullFileName_Renamed
    End Sub
    Public ReadOnly Property FullFileName As String
        Get
            Return Me.fullFileNameValue
        End Get
    End Property
    ''' <summary>
    ''' Reads the toggle each time it is called, so it reflects pin presses made after construction.
    ''' </summary>
    Public ReadOnly Property Pinned As Boolean
        Get
            Return Me.pinButton.Pressed
        End Get
    End Property
End Class
