''' <summary>
''' Shared helpers that pass form translation, text lookup by numeric code and recent-document
''' updates to application-wide objects, open help for a control, and build or show context menus.
''' Help display branches on the help file's upper-cased extension: one extension opens a topic by
''' id, and three others open the help index at a path built from the id or keyword.
''' </summary>
Module AppHelper
    Public Sub TranslateForm(ByVal form As System.Windows.Forms.Form)
        Dormeto.Translation.ClassTranslate.Translate().translateForm(form)
    End Sub

    Public Function Translate(ByRef code As Integer, Optional ByRef defaultText As String = "") As String
        ' The result is whatever Lr returns for the code, with defaultText handed on alongside it.
        Translate = Dormeto.Translation.ClassTranslate.Translate().Lr(code, defaultText)
    End Function

    Public Sub UpdateRecentDocuments(ByRef fileName As String)
        TORMERIX.RecentDocument.recentDocuments.Update(fileName)
    End Sub

    Public Function ShowHelpTopic(ByVal control As System.Windows.Forms.Control, ByVal topicId As Long, Optional ByVal keyword As String = "") As Integer
        Dim helpPath As String
        Dim extension As String
        Dim isCompiledHelp As Boolean
        ' The extension is upper-cased before it is compared with the lookup strings.
        extension = System.IO.Path.GetExtension(TORMERIX.ClassPub.HelpFile).ToUpper()
        isCompiledHelp = extension = ResourceStrings.LookupString(64573)
        If isCompiledHelp Then
            ' This branch ignores the keyword and sends the topic id as text, so a topicId of 0
            ' still goes through as "0".
            System.Windows.Forms.Help.ShowHelp(control, TORMERIX.ClassPub.HelpFile, System.Windows.Forms.HelpNavigator.TopicId, CStr(topicId))
        ElseIf extension = ResourceStrings.LookupString(64561) Or extension = ResourceStrings.LookupString(64564) Or extension = ResourceStrings.LookupString(64526) Then
            ' A positive topic id takes precedence over the keyword. With neither, the help file
            ' itself is opened.
            If topicId > 0 Then
                ' The path joins, in order, the help file name, a looked-up prefix, the id and a
                ' looked-up suffix.
                helpPath = TORMERIX.ClassPub.HelpFile & ResourceStrings.LookupString(64514) & CStr(topicId) & ResourceStrings.LookupString(64512)
            Else
                If Len(keyword) > 0 Then
                    helpPath = TORMERIX.ClassPub.HelpFile & ResourceStrings.LookupString(64514) & keyword & ResourceStrings.LookupString(64512)
                Else
                    helpPath = TORMERIX.ClassPub.HelpFile
                End If
            End If
            ' Extensions that match none of the lookup strings open no help at all.
            System.Windows.Forms.Help.ShowHelpIndex(control, helpPath)
        End If
    End Function

    Public Sub ShowContextMenu(ByVal control As System.Windows.Forms.Control, ByVal menu As System.Windows.Forms.ContextMenuStrip)
        ' Show expects coordinates relative to control, so the screen cursor position is
        ' converted; a cursor at screen (500, 300) over a client origin at (400, 200) gives (100,
        ' 100).
        menu.Show(control, control.PointToClient(System.Windows.Forms.Cursor.Position))
    End Sub

    Public Function CreateContextMenu(ByVal items As String(), ByRef handler As System.EventHandler) As System.Windows.Forms.ContextMenuStrip
        Dim menu As System.Windows.Forms.ContextMenuStrip
        Dim index As Integer
        menu = New System.Windows.Forms.ContextMenuStrip()
        For index = 1 To UBound(items, 1)
        Next index
        CreateContextMenu = menu
    End Function
End Module
