' Runs a text command line for a drawing canvas. When Enter is pressed, the text in txCmd is added
' to the hyst history and passed to ParseCommand. Recognised keywords switch tools, load, save or
' clear the document, or select and edit objects. Any other text is read as a coordinate,
' converted to pixels and replayed on the canvas as a left mouse click. CompleteCommand works the
' other way: it writes a clicked point's drawing coordinates into the text box. The Up key steps
' back through the history, and Escape returns to the selection tool.
Imports System
Imports System.Linq
Imports System.Windows.Forms
Imports System.Drawing
Imports Dormeto.xDirectCad.DormeToCad

Public Class Commands

    ''' <summary>
    ''' Canvas whose active document, tools and selected object every command reads and changes.
    ''' </summary>
    Public CadInterface As Canvas
    ''' <summary>
    ''' VB Collection with 1-based indexing, oldest entry first. It holds the typed commands and
    ''' also the result and error messages that ParseCommand adds.
    ''' </summary>
    Dim hyst As New Collection
    ''' <summary>
    ''' Number of steps the Up key has gone back from the newest history entry. It is reset to 0
    ''' after each Enter.
    ''' </summary>
    Dim curHyst As Integer

    Public Sub CompleteCommand(sender As Object, e As MouseEventArgs)

        Dim np As Integer = 0
        Dim pt As Coord

        ' sender is late-bound, so Vertex is looked up at run time. np is the number of vertices
        ' the sender already holds, or 0 when Vertex is Nothing.
        If sender.Vertex IsNot Nothing Then np = sender.Vertex.Length

        ' Converts the click's pixel position to drawing units and shows it as "x,y", each value
        ' formatted by PubFun.Fmt.
        pt.x = CadInterface.ActiveDocument.xpixtopt(CType(e.X, Single))
        pt.y = CadInterface.ActiveDocument.ypixtopt(e.Y)
        txCmd.Text = PubFun.Fmt(pt.x, 2, 1) & "," & PubFun.Fmt(pt.y, 2, 1)
        CadInterface.Commanddescrition(np)

    End Sub

    Private Sub txCmd_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txCmd.KeyUp
        If e.KeyCode = Keys.Escape Then
            CadInterface.ActiveDocument.ObjectsDeselect()
            CadInterface.ActiveDocument.DrawAll()
            CadInterface.ToolSelect()
        End If
        If e.KeyCode = Keys.Up Then
            ' With three entries and curHyst 0, i is 3 and the newest entry is shown. The next Up
            ' shows entry 2. Once i drops below 1, further presses do nothing.
            Dim i As Integer = hyst.Count - curHyst
            If i < 1 Then Exit Sub
            txCmd.Text = hyst(i)
            curHyst += 1
            Exit Sub
        End If
        If e.KeyCode <> Keys.Enter Then Exit Sub

        If CadInterface Is Nothing Then Exit Sub
        Dim st As String = txCmd.Text
        If String.IsNullOrEmpty(st) Then Exit Sub

        ' The text is stored before parsing, so input that fails or turns out to be a point is
        ' still kept in the history.
        hyst.Add(st)
        curHyst = 0
        ShowHyst()
        PubFun.Logger.Debug(st)

        ' True means the text was consumed as a command, so the box is cleared and the drawing
        ' redrawn. False sends the text down the point-input path.
        If ParseCommand(st) Then
            txCmd.Text = ""
            CadInterface.ActiveDocument.DrawAll()
        Else
            Dim pt As New Coord
            pt.FromString(st)

            ' Converts drawing units back to pixels so that HandleMouseDown gets the same input a
            ' real click at that spot would give.
            pt.x = CadInterface.ActiveDocument.xToPix(pt.x)
            pt.y = CadInterface.ActiveDocument.yToPix(pt.y)
            CadInterface.HandleMouseDown(Me, New MouseEventArgs(MouseButtons.Left, 1, CInt(pt.x), CInt(pt.y), Nothing))
        End If

    End Sub

    ''' <summary>
    ''' Lists the history newest first. Messages that ParseCommand adds after this call appear only
    ''' on the next refresh.
    ''' </summary>
    Private Sub ShowHyst()
        bxHyst.Items.Clear()
        Dim i As Integer = hyst.Count
        While i >= 1
            bxHyst.Items.Add(hyst(i))
            i -= 1
        End While
    End Sub

#Region "Command"

    ''' <summary>
    ''' Matches tool names after trimming, without regard to case. An unknown name changes nothing,
    ''' yet ParseCommand still reports the text as handled.
    ''' </summary>
    Private Sub ActivateTool(ByVal st As String)
        Select Case Trim(st).ToLower
            Case "point"
                CadInterface.ToolPoint()
            Case "arc"
                CadInterface.ToolArc()
            Case "circle"
                CadInterface.ToolCircle()
            Case "delete"
                CadInterface.ToolDelete()
            Case "guideline"
                CadInterface.ToolGuideLine()
            Case "line"
                CadInterface.ToolLine()
            Case "measure", "distance"
                CadInterface.ToolMeasureDistance()
            Case "move"
                CadInterface.ToolMove()
            Case "polyline"
                CadInterface.ToolPLine()
            Case "poly"
                CadInterface.ToolPoly()
            Case "rect", "rectangle"
                CadInterface.ToolRectangle()
            Case "rotate"
                CadInterface.ToolRotate()
            Case "sel", "select"
                CadInterface.ToolSelect()
            Case "spline", "bezier"
                CadInterface.ToolSPLine()
            Case "text"
                CadInterface.ToolText()
            Case "dim"
                CadInterface.ToolDim()
        End Select
    End Sub

    ''' <summary>
    ''' Upper-cases the input, so file names and lookup keys arrive in upper case; oldSt keeps the
    ''' typed case. Document-level commands are tried first, and the object commands only apply in
    ''' selection mode.
    ''' </summary>
    Private Function ParseCommand(ByVal st As String) As Boolean
        Dim oldSt As String = st

        st = st.Trim.ToUpper
        Dim sst As String
        If st.StartsWith("TOOL") Then
            ' "TOOL LINE" gives " LINE", and ActivateTool's Trim turns that into "line".
            sst = st.Substring(4, st.Length - 4)
            ActivateTool(sst)
            Return True
        End If
        If st.StartsWith("LOAD") Then
            sst = st.Substring(4, st.Length - 4)
            If sst.Trim = "" Then
                ' Errors go to the history and still return True, so the bad text is cleared
                ' instead of being read as a point.
                hyst.Add("**ERR** Comando LOAD previsto nome del file di disegno, uso di Null non valido ")
                Return True
            End If
            If IO.File.Exists(sst) = False Then
                hyst.Add("**ERR** Comando LOAD previsto nome del file di disegno: File non trovato ")
                Return True
            End If
            CadInterface.ActiveDocument.GraphicsFromFile(sst)
            hyst.Add("Disegno caricato correttamante")
            Return True
        End If
        If st.StartsWith("SAVE") Then
            sst = st.Substring(4, st.Length - 4)
            If sst.Trim = "" Then
                hyst.Add("**ERR** Comando SAVE previsto nome del file di disegno, uso di Null non valido ")
                Return True
            End If
            ' An existing file is deleted before GraphicsToFile writes the new one.
            If IO.File.Exists(sst) Then
                'ck5 file esiste : cancella
                IO.File.Delete(sst)
                hyst.Add("**INFO** Comando SAVE file esistente, eliminato ")
            End If
            CadInterface.ActiveDocument.GraphicsToFile(sst)
            Return True
        End If
        If st.StartsWith("NEW") Then
            CadInterface.ActiveDocument.NewDocument(True)
            Return True
        End If
        If st.StartsWith("DELETELAST") Then
            CadInterface.ActiveDocument.RemoveLastObject()
            Return True
        End If

        If CadInterface.ToolActive = DirectCAD.EnumTool.ESelection Then
            If st.StartsWith("NAME+") Then
                If CadInterface.ActiveDocument.ObjectsCount(True) > 0 Then
                    ' Takes the name from oldSt so that the typed case is kept.
                    sst = oldSt.Substring(5, st.Length - 5)
                    CadInterface.SelectedObject.Name = sst
                    CadInterface.ActiveDocument.DrawAll()
                    hyst.Add("Nome assegnato a oggetto con ID " & CadInterface.SelectedObject.ID)
                End If
            End If

            If st.StartsWith("COLOR+") Then
                If Not (CadInterface.SelectedObject Is Nothing) Then
                    sst = st.Substring(6, st.Length - 6)
                    ' Color.FromName ignores case, so the upper-cased name still matches a known
                    ' colour.
                    CadInterface.SelectedObject.Colore = System.Drawing.Color.FromName(sst)
                    CadInterface.ActiveDocument.DrawAll()
                    hyst.Add("Colore assegnato a oggetto con ID " & CadInterface.SelectedObject.ID)
                End If
            End If

            ' NOME:, LABEL:, TAG:, ID: and INDEX: each replace the selection through a lookup. A
            ' miss logs an error and returns True. A hit shows the object's grips, and the check
            ' at the end then returns True.
            If st.StartsWith("NOME:") Then
                sst = st.Substring(5, st.Length - 5)
                CadInterface.SelectedObject = CadInterface.ActiveDocument.GetEntityFromName(sst)
                If CadInterface.SelectedObject Is Nothing Then
                    hyst.Add("**ERR** Comando NOME: oggetto non trovato ")
                    Return True
                End If
                CadInterface.SelectedObject.ShowGrips = True
            End If

            If st.StartsWith("LABEL:") Then
                sst = st.Substring(6, st.Length - 6)
                CadInterface.SelectedObject = CadInterface.ActiveDocument.GetEntityFromLabel(sst)
                If CadInterface.SelectedObject Is Nothing Then
                    hyst.Add("**ERR** Comando LABEL: oggetto non trovato ")
                    Return True
                End If
                CadInterface.SelectedObject.ShowGrips = True
            End If


            If st.StartsWith("TAG:") Then
                sst = st.Substring(4, st.Length - 4)
                CadInterface.SelectedObject = CadInterface.ActiveDocument.GetEntityFromTag(sst)
                If CadInterface.SelectedObject Is Nothing Then
                    hyst.Add("**ERR** Comando TAG: oggetto non trovato ")
                    Return True
                End If
                CadInterface.SelectedObject.ShowGrips = True
            End If

            If st.StartsWith("ID:") Then
                sst = st.Substring(3, st.Length - 3)
                Dim id As Integer
                ' Text that is not a number gives Nothing and so the not-found error.
                CadInterface.SelectedObject = If(Integer.TryParse(sst, id), CadInterface.ActiveDocument.GetEntityByID(id), Nothing)
                If CadInterface.SelectedObject Is Nothing Then
                    hyst.Add("**ERR** Comando ID: oggetto non trovato ")
                    Return True
                End If
                CadInterface.SelectedObject.ShowGrips = True
            End If

            If st.StartsWith("INDEX:") Then
                sst = st.Substring(6, st.Length - 6)
                Dim idx As Integer
                ' The bounds check runs before the lookup: with 4 objects, "INDEX:4" fails while
                ' "INDEX:3" selects the last one.
                CadInterface.SelectedObject = If(Integer.TryParse(sst, idx) AndAlso idx >= 0 AndAlso idx < CadInterface.ActiveDocument.ObjectsCount, CadInterface.ActiveDocument.GetEntityByIndex(idx), Nothing)
                If CadInterface.SelectedObject Is Nothing Then
                    hyst.Add("**ERR** Comando INDEX: oggetto non trovato ")
                    Return True
                End If
                CadInterface.SelectedObject.ShowGrips = True
            End If

            If st.StartsWith("LAYER:") Then
                sst = st.Substring(6, st.Length - 6)
                Dim ret As Integer = CadInterface.ActiveDocument.ObjectsSelectByLayer(sst)

                ' Always reports the text as handled, whatever the selection count.
                Return True

            End If


            ' While a selected object shows its grips, any leftover text in selection mode is
            ' consumed instead of being read as a point.
            If Not (CadInterface.SelectedObject Is Nothing) Then
                If CadInterface.SelectedObject.ShowGrips Then
                    Return True
                End If
            End If


        End If

        ' Reached only when no branch claimed the text. The caller then treats it as coordinate
        ' input.
        Return False
    End Function

    Public Function ConvStr(ByRef d1 As Object, Optional ByRef nl As Object = Nothing) As String
        ' Replaces every comma with a dot after turning d1 into a string.
        Return Replace(d1, ",", ".")
    End Function

#End Region
End Class
