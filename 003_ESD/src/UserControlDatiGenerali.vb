Imports MlRuntime

Public Class UserControlDatiGenerali

    ''' <summary>
    ''' Fills the standards list once the control loads; only the middle entry is looked up through
    ''' the translation call, so the two NTC names read the same in every language.
    ''' </summary>
    Private Sub UserControlDatiGenerali_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Clearing first keeps the list at exactly three entries if loading runs more than once.
        CmbNormativa.Items.Clear()
        With CmbNormativa
            .Items.Add("NTC2008")
            .Items.Add(MLString.ml_string(193, "Eurocodice"))
            .Items.Add("NTC2014")

            ' Index 0 makes NTC2008 the initial choice.
            .SelectedIndex = 0
        End With
    End Sub
    ''' <summary>
    ''' Sets every label caption through the translation call, passing a numeric key together with
    ''' Italian text.
    ''' </summary>
    Protected Overridable Sub ml_UpdateControls()
        Label1.Text = MLString.ml_string(49, "Descrizione")
        Label11.Text = MLString.ml_string(66, "FATTORI SICUREZZA")
        Label113.Text = MLString.ml_string(52, "[%]")
        Label115.Text = MLString.ml_string(50, "Coefficiente sismico verticale")
        Label12.Text = MLString.ml_string(61, "Stabilimento")
        Label2.Text = MLString.ml_string(60, "STATO LIMITE DI DANNO")
        Label3.Text = MLString.ml_string(48, "Normativa")
        Label4.Text = MLString.ml_string(63, "Stato limite di vita")
        Label45.Text = MLString.ml_string(57, "[g*a/g]")
        Label46.Text = MLString.ml_string(56, "Accelerazione sismica")
        Label47.Text = MLString.ml_string(58, "massima")
        Label5.Text = MLString.ml_string(64, "Stato limite di ribaltamento SLV")
        Label75.Text = MLString.ml_string(54, "[%]")
        Label8.Text = MLString.ml_string(65, "Stato limite NTC")
        Label82.Text = MLString.ml_string(51, "Smorzamento percentuale")
        Lblgeometria.Text = MLString.ml_string(47, "DATI GENERALI")
    End Sub
    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Runs right after InitializeComponent, because the labels must exist before their
        ' captions can be set.
        ml_UpdateControls()
        ' Keeps captions in step with later language switches; the matching RemoveHandler on
        ' Disposed detaches this control from the shared event.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub UserControlDatiGenerali_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub CmbNormativa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbNormativa.SelectedIndexChanged

    End Sub
End Class
