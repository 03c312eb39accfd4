Imports Dormeto.xDirectCad

''' <summary>
''' A Canvas on a shown form, started without a licence key as the programs start it. Dialogs
''' the canvas opens (the "Unregistered copy" message, the text dialog) are answered by a timer.
''' </summary>
Friend Class CadHost
    Implements IDisposable

    Public ReadOnly Form As New Form With {.Width = 420, .Height = 340}
    Public ReadOnly Canvas As New Canvas With {.Dock = DockStyle.Fill, .License = "no key"}
    ''' <summary>Answers a dialog; by default it is closed.</summary>
    Public OnDialog As Action(Of Form) = Sub(f) f.Close()
    ''' <summary>Times the canvas refused to draw because it has no licence.</summary>
    Public Refusals As Integer
    Private ReadOnly timer As New Timer With {.Interval = 50}

    Public Sub New()
        Form.Controls.Add(Canvas)
        Form.Show()
        Application.DoEvents()
        AddHandler timer.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form).ToList()
                                       If f IsNot Form AndAlso f.Visible Then OnDialog(f)
                                   Next
                               End Sub
        timer.Start()
    End Sub

    Public ReadOnly Property Doc As DormeToCad.DirectCAD
        Get
            Return Canvas.ActiveDocument
        End Get
    End Property

    ''' <summary>
    ''' Runs a step; a refusal of the unlicensed canvas to render is counted, not thrown.
    ''' </summary>
    Public Sub Run(ByVal action As Action)
        Try
            action()
        Catch ex As Exception When ex.Message = "DirectCad - Invalid license" OrElse
                                   (ex.InnerException IsNot Nothing AndAlso ex.InnerException.Message = "DirectCad - Invalid license")
            Refusals += 1
        End Try
    End Sub

    Public Sub Mouse(ByVal kind As String, ByVal x As Integer, ByVal y As Integer, Optional ByVal b As MouseButtons = MouseButtons.Left)
        Dim e As New MouseEventArgs(b, 1, x, y, 0)
        Run(Sub()
                Select Case kind
                    Case "down" : Canvas.HandleMouseDown(Canvas, e)
                    Case "move" : Canvas.HandleMouseMove(Canvas, e)
                    Case Else : Canvas.HandleMouseUp(Canvas, e)
                End Select
            End Sub)
    End Sub

    Public Sub Click(ByVal x As Integer, ByVal y As Integer, Optional ByVal b As MouseButtons = MouseButtons.Left)
        Mouse("down", x, y, b)
    End Sub

    ''' <summary>World point under a pixel.</summary>
    Public Function W(ByVal x As Single, ByVal y As Single) As PointF
        Return New PointF(CSng(Doc.xPixToPt(x)), CSng(Doc.yPixToPt(y)))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Stop()
        Form.Close()
        Form.Dispose()
    End Sub
End Class
