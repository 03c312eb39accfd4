Partial Public Class DCStatusBar

    ''' <summary>
    ''' Shows the cursor position and the drawing extents, in drawing units.
    ''' </summary>
    Public Sub ShowPosition(ByVal x As Double, ByVal y As Double, ByVal extents As RectangleF)
        stsCoordinates.Text = DormeToCad.PubFun.Fmt(x, 2) & " , " & DormeToCad.PubFun.Fmt(y, 2)
        stsExtents.Text = DormeToCad.PubFun.Fmt(extents.Left, 2) & " , " & DormeToCad.PubFun.Fmt(extents.Top, 2) & " - " &
                          DormeToCad.PubFun.Fmt(extents.Right, 2) & " , " & DormeToCad.PubFun.Fmt(extents.Bottom, 2)
    End Sub

End Class
