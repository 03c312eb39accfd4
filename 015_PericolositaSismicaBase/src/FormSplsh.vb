''' <summary>
''' Splash window that shows the application's product name and a progress message, and closes
''' itself on the first timer tick, a mouse press or click on the form, or a click on C1Button1.
''' Callers report progress through InfoProgress, whose setter updates the label at once.
''' </summary>
Public Class FormSplsh
    Inherits System.Windows.Forms.Form

    Private _LabelInfo As String
    Public Property InfoProgress() As String
        Get
            Return _LabelInfo
        End Get
        Set(ByVal val As String)
            _LabelInfo = val
            ' The label changes on every set, so the form shows the latest message without extra
            ' calls.
            LabelInfoProgress.Text = _LabelInfo
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
        LabelProductName.Text = System.Windows.Forms.Application.ProductName
        ' Transparent backgrounds let the form's background show behind the labels.
        LabelProductName.BackColor = Color.Transparent
        LabelInfoGen.BackColor = Color.Transparent
    End Sub

    Private Sub FormSplsh_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Forces a repaint whenever the window becomes active.
        Refresh()
    End Sub


    Private Sub FormSplsh_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        Me.Close()
    End Sub

    Private Sub C1Button1_Click(sender As Object, e As EventArgs) Handles C1Button1.Click
        ' Clears TopMost before closing.
        Me.TopMost = False
        Me.Close()
    End Sub

    Private Sub FormSplsh_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '------------------------------------------------------------------------------------
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        LabelProductName.Text = System.Windows.Forms.Application.ProductName
        ' The form stays open only until the timer's first Tick, which closes it.
        Timer1.Start()
        ' Processes pending window messages while the form loads.
        System.Windows.Forms.Application.DoEvents()
        '------------------------------------------------------------------------------------
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.Close()
    End Sub
    '------------------------------------------------------------------------------------

    Private Sub FormSplsh_Click(sender As Object, e As EventArgs) Handles Me.Click
        Me.Close()
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs)

    End Sub
End Class
