' Sets the captions of five labels through ml_string and reapplies them on each language change:
' the constructor subscribes to the shared LanguageChanged event and runs the update once, and the
' Disposed handler unsubscribes.
Imports System.Windows.Forms
Imports MlRuntime
Public Class UserControlLocalizzazione
    Private Sub UserControlDatiGenerali_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.BorderStyle = System.Windows.Forms.BorderStyle.None
    End Sub

    Protected Overridable Sub ml_UpdateControls()
        Label3.Text = ml_string(115, "Latitudine centroide")
        Label4.Text = ml_string(116, "Longitudine centroide")
        Label7.Text = ml_string(118, "Dati Localizzazione")
        Label8.Text = ml_string(119, "Descrizione zona")
        Label5.Text = ml_string(117, "Altitudine m.")
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
        ' Called once here so the labels have their captions before any language change is raised.
        ml_UpdateControls()
    End Sub
    Private Sub UserControlLocalizzazione_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' Without this removal, the shared event would keep the disposed control reachable and
        ' keep updating its labels.
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub
End Class
