' A Windows Forms user control that holds input fields for geometry, geotechnical and hydraulic
' values. Its label texts come from ml_string and are refreshed whenever MlRuntime raises
' LanguageChanged. The subscription is made in the constructor and removed on Disposed. Some text
' boxes show a localized hint in PanelInfo while they have focus and hide it when focus leaves.
' Clicks on two picture boxes are passed on to the host as ValoriCambiati.
Imports MlRuntime.MlRuntime

Public Class UserControlGeometria
    Public Event ValoriCambiati As EventHandler
    Public Enum ESelezionaContesto
        geometria = 1
        geotecniche = 2
        idrauliche = 3
    End Enum

    Public Sub New()
        InitializeComponent()
        ' Labels are filled once here, so the control shows the current language before any
        ' LanguageChanged event fires.
        ml_UpdateControls()
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub UserControlGeometria_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' LanguageChanged is a shared event, so it keeps a reference to this control until the
        ' handler is removed. Without this line, a later language change would still call
        ' ml_UpdateControls on a disposed control.
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub UserControlGeometria_Load(sender As Object, e As EventArgs) Handles Me.Load
        BorderStyle = BorderStyle.None
        ' The hint panel starts hidden. It only appears while a text box with a hint has focus.
        PanelInfo.Visible = False
    End Sub
    ''' <summary>
    ''' Only the chosen header is colored, and the other headers are never reset. A value outside
    ''' the enum matches no case and changes nothing.
    ''' </summary>
    Public Sub SelezionaContesto(e As ESelezionaContesto)
        Select Case e
            Case ESelezionaContesto.geometria
                Lblgeometria.BackColor = Color.BurlyWood
            Case ESelezionaContesto.geotecniche
                LblGeotech.BackColor = Color.BurlyWood
            Case ESelezionaContesto.idrauliche
                LblUdrauliche.BackColor = Color.BurlyWood
        End Select


    End Sub

    Private Sub TBFranco_GotFocus(sender As Object, e As EventArgs) Handles TBFranco.GotFocus
        ' The hint is looked up each time the box gets focus, so it follows the language active at
        ' that moment. The Italian string is the default passed to ml_string.
        LblInfo.Text = ml_string(194, "Il franco è la distanza che divide il pianale di carreggiata dalla trave di testata")
        PanelInfo.Visible = True
    End Sub

    ''' <summary>
    ''' When focus moves between two hinted boxes, the old box's LostFocus runs before the new box's
    ''' GotFocus. So the panel is hidden and then shown again with the new text.
    ''' </summary>
    Private Sub TBFranco_LostFocus(sender As Object, e As EventArgs) Handles TBFranco.LostFocus
        PanelInfo.Visible = False
    End Sub

    ''' <summary>
    ''' Runs on GotFocus: shows the hint. The handler below hides it on LostFocus.
    ''' </summary>
    Private Sub TBCostanteBling_GotFocus(sender As Object, e As EventArgs) Handles TBCostanteBling.GotFocus
        LblInfo.Text = ml_string(188, "Il valore dovrebbe essere compreso tra 0.7, 1.25 a seconda del tipo di terreno")
        PanelInfo.Visible = True
    End Sub

    Private Sub TBCostanteBling_LostFocus(sender As Object, e As EventArgs) Handles TBCostanteBling.LostFocus
        PanelInfo.Visible = False
    End Sub

    Private Sub TBFiCD_GotFocus(sender As Object, e As EventArgs) Handles TBFiCD.GotFocus
    End Sub

    Private Sub TBFiCD_LostFocus(sender As Object, e As EventArgs) Handles TBFiCD.LostFocus
        PanelInfo.Visible = False
    End Sub

    Private Sub TBCoesioneCU_GotFocus(sender As Object, e As EventArgs) Handles TBCoesioneCU.GotFocus
    End Sub

    Private Sub TBCoesioneCU_lostFocus(sender As Object, e As EventArgs) Handles TBCoesioneCU.LostFocus
        PanelInfo.Visible = False
    End Sub

    Private Sub TBCoesioneCD_GotFocus(sender As Object, e As EventArgs) Handles TBCoesioneCD.GotFocus
    End Sub

    Private Sub TBCoesioneCD_LostFocus(sender As Object, e As EventArgs) Handles TBCoesioneCD.LostFocus
        PanelInfo.Visible = False
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        ' Both picture boxes raise the same event with the click's EventArgs and this control as
        ' sender. A subscriber cannot tell which picture was clicked.
        RaiseEvent ValoriCambiati(Me, e)
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        RaiseEvent ValoriCambiati(Me, e)
    End Sub

    ''' <summary>
    ''' Each label gets the text for a numeric id from ml_string, with an Italian default. Derived
    ''' controls can override this method to localize their own labels too.
    ''' </summary>
    Protected Overridable Sub ml_UpdateControls()

        Label12.Text = ml_string(68, "Sezione aggiuntiva esterna:")
        Label135.Text = ml_string(91, "Peso unità di volume acqua =")
        Label15.Text = ml_string(111, "Dist. tra le flange delle travi doppie a valle:")
        Label3.Text = ml_string(108, "Dist. tra le flange delle travi doppie a monte:")
        Label16.Text = ml_string(67, "cm²")
        Label132.Text = ml_string(87, "Coesioni:")
        LblGeotech.Text = ml_string(71, "CARATTERISTICHE GEOTECNICHE DEI TERRENI")
        Lblgeometria.Text = ml_string(72, "GEOMETRIA DEL TIRANTE")
        Label5.Text = ml_string(76, "γ")
        LblUdrauliche.Text = ml_string(70, "CARATTERISTICHE IDRAULICHE DEI TERRENI")
        Label4.Text = ml_string(107, "μ")
        Label51.Text = ml_string(93, "Costante di Blench-Altovskij α =")
        Label2.Text = ml_string(104, "Interasse orizzontale b₁:")
        Label133.Text = ml_string(88, "Peso unità di volume saturo:")
        Label40.Text = ml_string(100, "Permeabilità Orizz.:")
        Label124.Text = ml_string(78, "Angolo di attrito terreno asciutto:")
        Label14.Text = ml_string(69, "Sezione aggiuntiva interna:")
        Label23.Text = ml_string(113, "Spessore flange delle travi:")
        Label17.Text = ml_string(112, "Presso di collaudo:")
        Label38.Text = ml_string(96, "Permeabilità Verticale:")
    End Sub
End Class
