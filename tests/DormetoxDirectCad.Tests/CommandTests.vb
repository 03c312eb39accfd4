Imports Dormeto.xDirectCad
Imports Dormeto.xDirectCad.DormeToCad.Objects
Imports Xunit

Public Class CommandTests

    ''' <summary>
    ''' The command box is found by name and given an Enter key-up, which makes the command bar read
    ''' the typed line. The step runs through Run, so a licence refusal during the redraw is counted
    ''' rather than thrown.
    ''' </summary>
    Private Shared Sub Type(ByVal h As CadHost, ByVal cmd As Commands, ByVal text As String)
        Dim tx = cmd.Controls.Find("txCmd", True)(0)
        tx.Text = text
        ' OnKeyUp is protected on Control, so it is reached through reflection with the NonPublic
        ' and Instance flags.
        Dim onKeyUp = GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        h.Run(Sub() onKeyUp.Invoke(tx, {New KeyEventArgs(Keys.Enter)}))
    End Sub

    <Fact>
    Public Sub TypedCommandsDrawSaveAndLoad_StatusBarAndObjectsInfoFollow()
        Using h As New CadHost
            Dim c = h.Canvas, d = h.Doc
            ' The command bar and the canvas are wired both ways: the bar knows the canvas, and
            ' the canvas gets the bar as its CommandInterface.
            Dim cmd As New Commands With {.Dock = DockStyle.Bottom, .CadInterface = c}
            Dim bar As New DCStatusBar With {.Dock = DockStyle.Top}
            h.Form.Controls.Add(cmd) : h.Form.Controls.Add(bar)
            c.CommandInterface = cmd
            c.GCadStatus = bar

            Type(h, cmd, "tool line")
            Assert.StartsWith("Inserisci il primo vertice", cmd.Controls.Find("lbDex", True)(0).Text)
            ' With the line tool active, each typed pair is taken as the next vertex, so two pairs
            ' complete one line.
            Type(h, cmd, "10,20")
            Type(h, cmd, "60,20")
            Dim l As GCadLine = d.Entities.Single()
            ' Typed points go to the canvas as clicks, so they land on the nearest pixel.
            Assert.Equal(10, l.P0.x, 0) : Assert.Equal(20, l.P0.y, 0)
            Assert.Equal(60, l.P1.x, 0) : Assert.Equal(20, l.P1.y, 0)

            ' The file name follows the command word with no space. The file is deleted as
            ' CADTEST.DRW, which on the case-insensitive Windows file system is the file saved
            ' here.
            Type(h, cmd, "SAVEcadtest.drw")
            Type(h, cmd, "NEW")
            Assert.Equal(0, d.ObjectsCount)
            Type(h, cmd, "LOADcadtest.drw")
            IO.File.Delete("CADTEST.DRW")
            Assert.Equal(ClassEnum.EnumObjectType.ELine, d.Entities.Single().Type)

            ' After a pointer move, the status bar shows the world point under the pixel, with
            ' each coordinate formatted by UT_Fmt to two decimals and joined by " , ".
            h.Mouse("move", 100, 100)
            Dim p = h.W(100, 100)
            Dim sts = CType(bar.Controls.Find("Status1", True)(0), StatusStrip)
            Assert.Equal(d.UT_Fmt(p.X, 2) & " , " & d.UT_Fmt(p.Y, 2), sts.Items("stsCoordinates").Text)

            ' The -1 starting values make the assertions fail if the ObjectsInfo dialog is never
            ' answered.
            Dim lines As Integer = -1, props As Integer = -1
            ' The host's timer passes each open dialog here. Selecting the first line node fills
            ' pnlProperties, and counting its controls then proves the properties were shown.
            h.OnDialog = Sub(f)
                             If TypeOf f Is ObjectsInfo Then
                                 Dim tv = CType(f.Controls.Find("TV1", True)(0), TreeView)
                                 Dim node = tv.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Linee")
                                 lines = node.Nodes.Count
                                 tv.SelectedNode = node.Nodes(0)
                                 props = f.Controls.Find("pnlProperties", True)(0).Controls.Count
                             End If
                             f.Close()
                         End Sub
            ' The assertions that follow rely on the dialog having been answered by the timer
            ' before this call returns.
            d.ShowObjectsProperties(h.Form)
            Assert.Equal(1, lines)
            Assert.True(props > 0)
        End Using
    End Sub

    <Fact>
    Public Sub TypedPointWithDecimalPoint_LandsWhereTyped()
        ' The thread's culture is saved and restored in Finally, so other tests keep theirs. Under
        ' en-US the point is the decimal separator, so 10.5 lands between 10 and 11 once rounded
        ' to a pixel.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            Using h As New CadHost
                Dim cmd As New Commands With {.Dock = DockStyle.Bottom, .CadInterface = h.Canvas}
                h.Form.Controls.Add(cmd)
                h.Canvas.CommandInterface = cmd
                Type(h, cmd, "tool line")
                Type(h, cmd, "10.5,20.5")
                Type(h, cmd, "60,20")
                Dim l As GCadLine = h.Doc.Entities.Single()
                Assert.InRange(l.P0.x, 10, 11) : Assert.InRange(l.P0.y, 20, 21)
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub SelectingByAnUnknownOrNonNumericIdOrIndex_IsReportedNotThrown()
        Using h As New CadHost
            Dim cmd As New Commands With {.Dock = DockStyle.Bottom, .CadInterface = h.Canvas}
            h.Form.Controls.Add(cmd)
            h.Canvas.CommandInterface = cmd
            Dim l = h.Doc.AddLine(0, 0, 10, 5, Color.Black)
            Type(h, cmd, "tool select")
            ' The selectors cover a non-numeric id, an unknown id, a non-numeric index and index
            ' 5, which is beyond the single object. They also cover names, labels and tags that
            ' match nothing.
            For Each t In {"ID:abc", "ID:999", "INDEX:x", "INDEX:5", "NOME:pozzo", "LABEL:pozzo", "TAG:pozzo"}
                Type(h, cmd, t)
                Assert.False(l.ShowGrips)
            Next
            ' Indexes start at zero, so INDEX:0 selects the only object.
            Type(h, cmd, "INDEX:0")
            Assert.True(l.ShowGrips)
            ' The error is reported as a line in the bxHyst history list.
            Assert.Contains("**ERR** Comando ID: oggetto non trovato ", CType(cmd.Controls.Find("bxHyst", True)(0), ListBox).Items.Cast(Of String))
        End Using
    End Sub

    <Fact>
    Public Sub ObjectsInfo_ShowsEveryVertexOfAPolygonWith150Vertices()
        Using h As New CadHost
            ' With y = Sqrt(1 - x²), every vertex lies on the upper half of the unit circle. For
            ' example, k = 24 gives x = cos 1 ≈ 0.540 and y ≈ 0.841.
            Dim xs = Enumerable.Range(0, 150).Select(Function(k) Math.Cos(k / 24.0)).ToArray()
            h.Doc.AddPolyGon(xs, xs.Select(Function(x) Math.Sqrt(1 - x * x)).ToArray(), Color.Black)
            Dim rows As Integer = -1, err As Exception = Nothing
            h.OnDialog = Sub(f)
                             If TypeOf f Is ObjectsInfo Then
                                 Dim tv = CType(f.Controls.Find("TV1", True)(0), TreeView)
                                 ' An exception raised while the node is selected is kept in err,
                                 ' because one thrown inside the timer tick would not reach the
                                 ' test. Assert.Null then reports it.
                                 Try
                                     tv.SelectedNode = tv.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Poligoni").Nodes(0)
                                 Catch ex As Exception
                                     err = ex
                                 End Try
                                 ' A row counts when one of its child controls has text starting
                                 ' with "Vert ", so the 150 vertices must give 150 rows.
                                 rows = f.Controls.Find("pnlProperties", True)(0).Controls.Cast(Of Control).Count(Function(p) p.Controls.Cast(Of Control).Any(Function(c) c.Text.StartsWith("Vert ")))
                             End If
                             f.Close()
                         End Sub
            h.Doc.ShowObjectsProperties(h.Form)
            Assert.Null(err)
            Assert.Equal(150, rows)
        End Using
    End Sub

End Class
