''' <summary>
''' Splash form that, after the designer components are built, shows the application's product name
''' and makes the name and version labels transparent so the form's background shows through them.
''' Pressing any mouse button on the form's own surface closes it. A progress message is kept in a
''' private field and passed through unchanged by the InfoProgress property.
''' </summary>
Public Class FormSplsh
    Private strInfoProgress As String

    Public Sub New()

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ProductNameLabel.Text = System.Windows.Forms.Application.ProductName
        ProductNameLabel.BackColor = Color.Transparent
        VersionLabel.BackColor = Color.Transparent

    End Sub

    Private Sub pictBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        Me.Close()
    End Sub

    Private Sub pictBox_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub pictBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Public Property InfoProgress() As String
        Get
            Return strInfoProgress
        End Get
        Set(ByVal Value As String)
            strInfoProgress = Value
        End Set
    End Property
End Class
