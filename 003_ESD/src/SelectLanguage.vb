Imports System.Globalization
Imports System.Threading

Namespace Global.MlRuntime
    ''' <summary>
    ''' The language switch of the program's texts: forms and controls refresh their texts when the
    ''' language changes.
    ''' </summary>
    Public Class MlRuntime
        Public Shared Event LanguageChanged()

        Friend Shared Sub CambiaLingua(ByVal culture As CultureInfo)
            Thread.CurrentThread.CurrentUICulture = culture
            RaiseEvent LanguageChanged()
        End Sub
    End Class
End Namespace

''' <summary>
''' The language dialog: lists the languages of the program, starts on the one last chosen (kept in
''' the program's settings) and applies the one the user confirms.
''' </summary>
Public Class SelectLanguage
    Inherits Form

    Private Const Sezione As String = "Settings"
    Private Const Chiave As String = "Language"
    Private ReadOnly _lingue As String() = {"it-IT", "en-US"}
    Friend WithEvents ListLingue As New ListBox With {.Dock = DockStyle.Fill}
    Friend WithEvents BtnOK As New Button With {.Text = "OK", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}

    Public Sub New()
        Text = Application.ProductName
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(240, 140)
        MinimizeBox = False
        MaximizeBox = False
        Controls.Add(ListLingue)
        Controls.Add(BtnOK)
        AcceptButton = BtnOK
        For Each l As String In _lingue
            ListLingue.Items.Add(New CultureInfo(l).NativeName)
        Next
    End Sub

    ''' <summary>
    ''' Applies the language saved last time; unless onlyLoad is set, then shows the dialog and
    ''' applies and saves the language chosen there.
    ''' </summary>
    Public Sub LoadSettingsAndShow(ByVal onlyLoad As Boolean)
        Dim salvata As String = GetSetting(Application.ProductName, Sezione, Chiave, Thread.CurrentThread.CurrentUICulture.Name)
        Dim i As Integer = Array.IndexOf(_lingue, salvata)
        ListLingue.SelectedIndex = If(i < 0, 1, i)
        If Not onlyLoad AndAlso ShowDialog() <> DialogResult.OK Then Return
        Dim scelta As String = _lingue(ListLingue.SelectedIndex)
        SaveSetting(Application.ProductName, Sezione, Chiave, scelta)
        Global.MlRuntime.MlRuntime.CambiaLingua(New CultureInfo(scelta))
    End Sub

    Private Sub ListLingue_DoubleClick(sender As Object, e As EventArgs) Handles ListLingue.DoubleClick
        DialogResult = DialogResult.OK
    End Sub
End Class
