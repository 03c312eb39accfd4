Public Class TransparentCtl
    Inherits Control
    Public Sub New()
        MyBase.New()
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Adds the extended style WS_EX_TRANSPARENT, so sibling windows underneath paint first
            ' and show through this control.
            cp.ExStyle = cp.ExStyle Or &H20
            Return cp
        End Get
    End Property
    Protected Overrides Sub OnPaintBackground(pevent As PaintEventArgs)
        ' Non dipingere lo sfondo!
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        ' Non dipingere nulla!
    End Sub

End Class
