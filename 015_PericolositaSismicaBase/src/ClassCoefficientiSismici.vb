''' <summary>
''' Classe con coefficenti sismici,
''' come funzione di ag e coefficiente categoria suolo
''' </summary>
<Serializable()> Public Class ClassCoefficientiSismici

    Public Property CategoriaSottosuolo As Integer = 0
    Public Property CategoriaTopografica As Integer = 0

    ''' <summary>
    ''' Damping, default 5, which Eta reads; at 5 Eta is sqrt(10/10) = 1.
    ''' </summary>
    Public Property Smorzamento As Single = 5

#Region "SSt_CcSLx"
    Public Property SLO_Ss As Single = 1
    Public Property SLO_Cc As Single = 1
    Public Property SLO_St As Single = 1

    Public Property SLD_Ss As Single = 1
    Public Property SLD_Cc As Single = 1
    Public Property SLD_St As Single = 1

    Public Property SLV_Ss As Single = 1
    Public Property SLV_Cc As Single = 1
    Public Property SLV_St As Single = 1

    Public Property SLC_Ss As Single = 1
    Public Property SLC_Cc As Single = 1
    Public Property SLC_St As Single = 1
#End Region

#Region "DATI_SISMICI_SLx"

    ''' <summary>
    ''' The ag, F0 and Tc of each limit state start at 0, and nothing in this class computes them.
    ''' </summary>
    Public Property SLO_ag As Single = 0
    Public Property SLO_F0 As Single = 0
    Public Property SLO_Tc As Single = 0

    Public Property SLD_ag As Single = 0
    Public Property SLD_F0 As Single = 0
    Public Property SLD_Tc As Single = 0

    Public Property SLV_ag As Single = 0
    Public Property SLV_F0 As Single = 0
    Public Property SLV_Tc As Single = 0

    Public Property SLC_ag As Single = 0
    Public Property SLC_F0 As Single = 0
    Public Property SLC_Tc As Single = 0


#End Region

#Region "PROPRIETA"
    'Output
    Public Property SLO_beta As Single() = New Single(6) {}
    ''' <summary>
    ''' Each of these output arrays is New Single(6), so it has seven elements, indices 0 to 6, all
    ''' starting at 0.
    ''' </summary>
    Public Property SLO_kh As Single() = New Single(6) {}
    Public Property SLO_kv As Single() = New Single(6) {}
    Public Property SLO_Amax As Single = 0

    Public Property SLD_beta As Single() = New Single(6) {}
    Public Property SLD_kh As Single() = New Single(6) {}
    Public Property SLD_kv As Single() = New Single(6) {}
    Public Property SLD_Amax As Single = 0

    Public Property SLC_beta As Single() = New Single(6) {}
    Public Property SLC_kh As Single() = New Single(6) {}
    Public Property SLC_kv As Single() = New Single(6) {}
    Public Property SLC_Amax As Single = 0


    Public Property SLV_beta As Single() = New Single(6) {}
    Public Property SLV_kh As Single() = New Single(6) {}
    Public Property SLV_kv As Single() = New Single(6) {}
    Public Property SLV_Amax As Single = 0

#End Region


    Public Property H As Single = 3
    ''' <summary>
    ''' The value is taken from H's initial value when the object is built: 0.005 × 3 = 0.015.
    ''' Setting H later does not change us.
    ''' </summary>
    Public Property us As Single = 0.005 * H
    Public Property FattoreStrutturaQ_hor As Single = 1.5
    Public Property FattoreStrutturaQ_ver As Single = 1.5


    Public Property StatoLimiteProgetto As Integer
    Public ReadOnly Property Eta As Single
        Get
            ' Computes sqrt(10 / (5 + damping)), then clamps it from below at 0.55. For damping 5
            ' the result is 1. The floor applies once damping is about 28.06 or more, because 10 /
            ' 0.3025 ≈ 33.06.
            Dim d As Single = Math.Sqrt(10 / (5 + Smorzamento))
            If d < 0.55 Then d = 0.55
            Try
                Return d
            Catch ex As Exception
                Return d
            End Try
        End Get
    End Property

    Public ReadOnly Property EtaHProgetto As Single
        Get
            ' Reading this property has a side effect: a non-positive factor is written back as
            ' 1.5 before the reciprocal is taken. So q = 1.5 gives 0.667.
            If FattoreStrutturaQ_hor <= 0 Then FattoreStrutturaQ_hor = 1.5
            Return 1 / FattoreStrutturaQ_hor
        End Get
    End Property
    Public ReadOnly Property EtaVProgetto As Single
        Get
            ' Same rule for the vertical factor: a non-positive value is stored back as 1.5, and
            ' 1/q is returned.
            If FattoreStrutturaQ_ver <= 0 Then FattoreStrutturaQ_ver = 1.5
            Return 1 / FattoreStrutturaQ_ver
        End Get
    End Property

    Public Property Khi As Single = 0
    Public Property Kv As Single = 0
    Public Property Khi_SLD As Single = 0
    Public Property Kv_SLD As Single = 0
    Public Property Khi_SLV As Single = 0
    Public Property Kv_SLV As Single = 0
    Public Property Khi_SLC As Single = 0
    Public Property Kv_SLC As Single = 0

    ''' <summary>
    ''' No As clause, so the property is typed Object. It holds an array of seven Objects, and
    ''' entries the constructor does not set stay Nothing.
    ''' </summary>
    Public Property CalcoloAbilitato = New Object(6) {}

    Public Property PeriodoRiferimento As Single = 1

    Public Sub New()
        ' Indexes the array by EOpera values, so every value used here must lie between 0 and 6.
        ' The constructor switches on seven entries.
        CalcoloAbilitato(EOpera.MuriSostegno) = True
        CalcoloAbilitato(EOpera.MuriSostegnoNoSpostamenti) = True
        CalcoloAbilitato(EOpera.PAratie) = True
        CalcoloAbilitato(EOpera.StabilitaPendiiFondazioni) = True
        CalcoloAbilitato(EOpera.MuriSostegno2018) = True
        CalcoloAbilitato(EOpera.FrontiScavoRilevati) = True
        CalcoloAbilitato(EOpera.PAratie2018) = True

    End Sub


End Class
