''' <summary>
''' Splash window that shows the application's product name and closes when the user presses a mouse
''' button on the form or clicks its button; it also stores a progress text through a property.
''' </summary>
Public Class FormSplsh

    ''' <summary>
    ''' Reads and writes the _LabelInfo field declared further down.
    ''' </summary>
    Public Property InfoProgress As String
        Get
            Return _LabelInfo
        End Get
        Set(ByVal value As String)
            _LabelInfo = value
        End Set
    End Property

    Public Sub New()

        ' Chiamata necessaria alla finestra di progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

        Me.LabelProductName.Text = Application.ProductName
        ' Transparent label backgrounds let the form's own background show behind the text.
        Me.LabelProductName.BackColor = Color.Transparent
        Me.LabelInfoGen.BackColor = Color.Transparent

    End Sub


    ''' <summary>
    ''' Only presses on the form surface raise this; presses on child controls go to those controls.
    ''' </summary>
    Private Sub FormSplsh_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        Me.Close()
    End Sub


    Private _LabelInfo As String

    Private Sub C1Button1_Click(sender As Object, e As EventArgs) Handles C1Button1.Click
        Me.TopMost = False
        Me.Close()

    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub FormSplsh_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub
End Class
