' Shows translated captions on the labels of a hydraulic-check panel and keeps them current when
' the language changes. The constructor fills the captions once and then subscribes
' ml_UpdateControls to the shared LanguageChanged event, so each later change runs it again. The
' Disposed handler removes that subscription.
Imports MlRuntime.MlRuntime

Public Class UserControlVerifiche

    ''' <summary>
    ''' Each caption is the string returned for a numeric id, with the Italian text passed alongside
    ''' it. Labels that share an id get the same text; for example, 136 sets Label107, Label58 and
    ''' Label93. Because the constructor calls this method, an override runs before the derived
    ''' class's own constructor body.
    ''' </summary>
    Protected Overridable Sub ml_UpdateControls()

        Label100.Text = MLString.ml_string(139, "Condotto di Scarico Pieno (1)")
        Label107.Text = MLString.ml_string(136, "Velocita (u, Eta)")
        Label108.Text = MLString.ml_string(135, "Periodo Oscillazione")
        Label109.Text = MLString.ml_string(132, "Pendenza Preliminare")
        Label110.Text = MLString.ml_string(128, "Perimetro Bagnato oppure (Fs)")
        Label111.Text = MLString.ml_string(126, "Prof. Max Liquido oppure (Lf)")
        Label112.Text = MLString.ml_string(123, "Port. Max Liquido (Q)")
        Label55.Text = MLString.ml_string(139, "Condotto di Scarico Pieno (1)")
        Label15.Text = MLString.ml_string(146, "Raggio idraulico (Rv)")
        Label41.Text = MLString.ml_string(142, "Tempo di Riempimento")
        Label42.Text = MLString.ml_string(148, "Portata Scarico in Sezione Piena")
        Label43.Text = MLString.ml_string(132, "Pendenza Preliminare")
        Label55.Text = MLString.ml_string(139, "Condotto di Scarico Pieno (1)")
        Label57.Text = MLString.ml_string(135, "Periodo Oscillazione")
        Label58.Text = MLString.ml_string(136, "Velocita (u, Eta)")
        Label93.Text = MLString.ml_string(136, "Velocita (u, Eta)")
        Label94.Text = MLString.ml_string(135, "Periodo Oscillazione")
        Label95.Text = MLString.ml_string(132, "Pendenza Preliminare")
        Label97.Text = MLString.ml_string(142, "Tempo di Riempimento")
        Label100.Text = MLString.ml_string(139, "Condotto di Scarico Pieno (1)")
        LblVerificaIdraulica.Text = MLString.ml_string(121, "VERIFICA IDRAULICA A TRAMO ORIZONTALE")
        LblVerificaserbaoioPieno.Text = MLString.ml_string(144, "VERIFICA IN SERBATOIO PIENO")
        LblVerificaSerbatoioRapidamenteSvuotato.Text = MLString.ml_string(130, "VERIFICA IN SERBATOIO RAPIDAMENTE SVUOTATO")
        LblVerificaSerbatoioVuoto.Text = MLString.ml_string(137, "VERIFICA IN SERBATOIO VUOTO")


    End Sub


    ''' <summary>
    ''' InitializeComponent has to run first because it creates the labels that ml_UpdateControls
    ''' writes to.
    ''' </summary>
    Public Sub New()

        ' La chiamata è richiesta dalla finestra di progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        ml_UpdateControls()

        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf Me.ml_UpdateControls
    End Sub

    Private Sub UserControlVerifiche_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed

        ' Removing the handler stops the shared event from holding this control and from calling
        ' ml_UpdateControls after disposal.
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf Me.ml_UpdateControls
    End Sub
    
    Private Sub Label99_Click(sender As Object, e As EventArgs)

    End Sub


    ''' <summary>
    ''' Load does nothing, so the captions are set only in the constructor and on language changes.
    ''' </summary>
    Private Sub UserControlVerifiche_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

End Class
