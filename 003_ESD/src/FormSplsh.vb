''' <summary>
''' Splash window showing the application's product name; a mouse press on it closes it.
''' </summary>
Public Class FormSplsh
    Dim _InfoProgress As String

    Public Property InfoProgress As String
        Get
            Return _InfoProgress
        End Get
        Set(value As String)
            _InfoProgress = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
        LabelProductName.Text = Application.ProductName
        ' Transparent backgrounds let the form's own background show behind both labels.
        LabelProductName.BackColor = Color.Transparent
        LabelInfoGen.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Presses on the labels do not close the form; only presses on the form surface do.
    ''' </summary>
    Private Sub FormSplsh_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        Me.Close()
    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub FormSplsh_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
