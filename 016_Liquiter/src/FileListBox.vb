''' <summary>
''' A ListBox of the bare file names in one folder that match a wildcard pattern; setting Path,
''' Filter or Pattern rebuilds it at once.
''' </summary>
Public Class FileListBox
    Inherits ListBox

    ' Private variables to store the path and filter
    Private m_path As String
    Private m_filter As String

    ' Constructor
    Public Sub New(ByVal Path As String, ByVal Filter As String)
        Me.m_path = Path
        Me.m_filter = Filter
        UpdateList()
    End Sub

    ' Update the list of files
    Private Sub UpdateList()
        ' Check if the directory exists
        If Not System.IO.Directory.Exists(m_path) Then
            ' When the folder is missing the list is emptied, as Refresh does in that case.
            Me.Items.Clear()
            Exit Sub
        End If

        ' Clear the list
        Me.BeginUpdate()
        Try
            Me.Items.Clear()

            ' Get the files in the directory
            Dim file As String
            ' GetFiles looks only in the top folder and returns no subfolders.
            For Each file In System.IO.Directory.GetFiles(m_path, m_filter)
                ' Only add the filename, not the path, to the list
                Me.Items.Add(System.IO.Path.GetFileName(file))
            Next
        Finally
            ' Finished loading
            Me.EndUpdate()
        End Try
    End Sub

    ' Set the path
    Public Property Path() As String
        Get
            Return m_path
        End Get
        Set(ByVal Value As String)
            m_path = Value
            UpdateList()
        End Set
    End Property

    ' The file filter
    Public Property Filter() As String
        Get
            Return m_filter
        End Get
        Set(ByVal Value As String)
            m_filter = Value
            UpdateList()
        End Set
    End Property

    ' Just for compatibility with the original control.
    Public Property Pattern() As String
        Get
            Return m_filter
        End Get
        Set(ByVal Value As String)
            ' Pattern and Filter share the same field, so setting either changes both.
            m_filter = Value
            UpdateList()
        End Set
    End Property

    ' Refresh the file list
    Public Overloads Sub Refresh()
        ' Clear the list
        Me.BeginUpdate()
        Me.Items.Clear()

        ' Check if directory exists
        If Not System.IO.Directory.Exists(m_path) Then
            ' Every exit after BeginUpdate must call EndUpdate or the control stops repainting.
            Me.EndUpdate()
            Exit Sub
        End If

        ' Get the files in the directory
        Try
            Dim file As String
            For Each file In System.IO.Directory.GetFiles(m_path, m_filter)
                ' Only add the filename, not the path to the list
                Me.Items.Add(System.IO.Path.GetFileName(file))
            Next
        Finally
            ' Finished loading
            Me.EndUpdate()
        End Try
    End Sub

End Class
