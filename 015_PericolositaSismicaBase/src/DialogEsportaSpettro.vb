''' <summary>
''' Modal dialog that asks which spectrum (elastic or design, horizontal or vertical) and which
''' limit state to export. Load fills both combo boxes. OK casts their selected indices into the two
''' public properties and closes with OK, while Cancel closes and leaves them unchanged, so their
''' values reflect the user's choice only after an OK result.
''' </summary>
Public Class DialogEsportaSpettro

    ''' <summary>
    ''' Member order must match the item order added in Load, since OK casts SelectedIndex directly:
    ''' index 2 becomes ProgettoHor.
    ''' </summary>
    Public Enum ETipoEsportazioneSpettro         '  TIPO ESPORTAZIONE SPETTRO
        ElasticoHor
        ElasticoVer
        ProgettoHor
        ProgettoVer
    End Enum
    ''' <summary>
    ''' Same rule: index 3 in the limit-state combo becomes SLC.
    ''' </summary>
    Public Enum ETipoEsportazioneStatoLimite
        SLO
        SLD
        SLV
        SLC
    End Enum

    Public Property EsportazioneSpettro As ETipoEsportazioneSpettro = ETipoEsportazioneSpettro.ElasticoHor
    Public Property EsportazioneStatoLimite As ETipoEsportazioneStatoLimite = ETipoEsportazioneStatoLimite.SLO

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1ButtonOK.Click
        Me.EsportazioneSpettro = CType(ComboBoxTipoSpettro.SelectedIndex, ETipoEsportazioneSpettro)
        Me.EsportazioneStatoLimite = CType(ComboBoxStatoLimite.SelectedIndex, ETipoEsportazioneStatoLimite)

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1ButtonAnnulla.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub DialogEsportaSpettro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ComboBoxTipoSpettro.Items.Clear()
        ComboBoxTipoSpettro.Items.Add("Spettro elastico della componente orizzontale")
        ComboBoxTipoSpettro.Items.Add("Spettro elastico della componente Verticale")
        ComboBoxTipoSpettro.Items.Add("Spettro di progetto della componente orizzontale")
        ComboBoxTipoSpettro.Items.Add("Spettro di progetto della componente Verticale")

        ' Starting at index 0 keeps SelectedIndex from being -1, which would cast to no defined
        ' member.
        ComboBoxTipoSpettro.SelectedIndex = 0

        ComboBoxStatoLimite.Items.Clear()
        ComboBoxStatoLimite.Items.Add("SLO")
        ComboBoxStatoLimite.Items.Add("SLD")
        ComboBoxStatoLimite.Items.Add("SLV")
        ComboBoxStatoLimite.Items.Add("SLC")

        ComboBoxStatoLimite.SelectedIndex = 0
    End Sub
End Class
