' Declares shared data shapes with no logic of their own: an enumeration of four states (ESLO,
' ESLD, ESLV, ESLC), whose SLO/SLD/SLV/SLC stems prefix most fields below, and plain value
' structures for per-state node values, elastic and design spectrum results, seismic coefficients,
' and a site point with four neighbouring grid points. Option Strict Off lets this file use
' implicit narrowing conversions and late binding when values are assigned.
Option Strict Off
Option Explicit On


Public Class ClassDefinizioni
#Region "Enumerativi"
    ''' <summary>
    ''' No explicit values are given, so members number 0 to 3 in declaration order, from ESLO = 0
    ''' to ESLC = 3.
    ''' </summary>
    Public Enum EStatoLimite
        ESLO
        ESLD
        ESLV
        ESLC
    End Enum

#End Region
#Region "Strutture"
    ''' <summary>Definizione di nodo del reticolo</summary>
    Public Structure Nodo
        'Tr del quale si è interessati
        Public Tr As Double
        'Probabilità di eccedenza
        Public Pvr As Double
        'ag di base
        Public Ag As Double
        'Fo
        Public F0 As Double
        'Tc
        Public Tc_star As Double
    End Structure
    ''' <summary>
    ''' Holds seven values (S, eta, TB, TC, TD, se_0, se_TB) for each of the four states, in two
    ''' sets, _hor and _ver, for 56 fields in all. Names follow state_parameter_direction, so adding
    ''' one parameter means adding eight fields.
    ''' </summary>
    Public Structure TipoOutSpettroElastico
        Public SLO_S_hor As Double
        Public SLO_eta_hor As Double
        Public SLO_TB_hor As Double
        Public SLO_TC_hor As Double
        Public SLO_TD_hor As Double
        Public SLO_se_0_hor As Double
        Public SLO_se_TB_hor As Double
        Public SLD_S_hor As Double
        Public SLD_eta_hor As Double
        Public SLD_TB_hor As Double
        Public SLD_TC_hor As Double
        Public SLD_TD_hor As Double
        Public SLD_se_0_hor As Double
        Public SLD_se_TB_hor As Double
        Public SLV_S_hor As Double
        Public SLV_eta_hor As Double
        Public SLV_TB_hor As Double
        Public SLV_TC_hor As Double
        Public SLV_TD_hor As Double
        Public SLV_se_0_hor As Double
        Public SLV_se_TB_hor As Double
        Public SLC_S_hor As Double
        Public SLC_eta_hor As Double
        Public SLC_TB_hor As Double
        Public SLC_TC_hor As Double
        Public SLC_TD_hor As Double
        Public SLC_se_0_hor As Double
        Public SLC_se_TB_hor As Double
        ''' <summary>
        ''' The vertical set repeats the horizontal layout field for field.
        ''' </summary>
        Public SLO_S_ver As Double
        Public SLO_eta_ver As Double
        Public SLO_TB_ver As Double
        Public SLO_TC_ver As Double
        Public SLO_TD_ver As Double
        Public SLO_se_0_ver As Double
        Public SLO_se_TB_ver As Double
        Public SLD_S_ver As Double
        Public SLD_eta_ver As Double
        Public SLD_TB_ver As Double
        Public SLD_TC_ver As Double
        Public SLD_TD_ver As Double
        Public SLD_se_0_ver As Double
        Public SLD_se_TB_ver As Double
        Public SLV_S_ver As Double
        Public SLV_eta_ver As Double
        Public SLV_TB_ver As Double
        Public SLV_TC_ver As Double
        Public SLV_TD_ver As Double
        Public SLV_se_0_ver As Double
        Public SLV_se_TB_ver As Double
        Public SLC_S_ver As Double
        Public SLC_eta_ver As Double
        Public SLC_TB_ver As Double
        Public SLC_TC_ver As Double
        Public SLC_TD_ver As Double
        Public SLC_se_0_ver As Double
        Public SLC_se_TB_ver As Double
    End Structure
    ''' <summary>
    ''' A single set rather than one per state: the same parameters as the elastic layout plus q,
    ''' with sd_ in place of se_, for a horizontal and a vertical group of eight fields each. Suffix
    ''' casing differs between fields (_HOR, _hor, _Ver, _ver), which matters wherever fields are
    ''' referenced by name.
    ''' </summary>
    Public Structure TipoOutSpettroProgetto
        Public S_Hor As Double
        Public q_HOR As Double
        Public eta_HOR As Double
        Public TB_HOR As Double
        Public TC_HOR As Double
        Public TD_HOR As Double
        Public sd_0_hor As Double
        Public sd_TB_hor As Double
        Public S_Ver As Double
        Public q_Ver As Double
        Public eta_Ver As Double
        Public TB_Ver As Double
        Public TC_Ver As Double
        Public TD_Ver As Double
        Public sd_0_ver As Double
        Public sd_TB_ver As Double
    End Structure
    ''' <summary>
    ''' Starts with three strings and a flag, then seven coefficients per state (Ss, Cc, Amax, Beta,
    ''' St, Kh, Kv, 28 fields), then Ag, Fo and Tc per state, then the two Paratie values.
    ''' </summary>
    Public Structure TipoParametriSismici
        Public CategoriaSuolo As String
        Public Categoriatopografica As String
        Public ContestoAnalisi As String
        Public AmaxUtente As Boolean
        Public SLO_Ss As Double
        Public SLO_Cc As Double
        Public SLO_Amax As Double
        Public SLO_Beta As Double
        Public SLO_St As Double
        Public SLO_Kh As Double
        Public SLO_Kv As Double
        Public SLD_Ss As Double
        Public SLD_Cc As Double
        Public SLD_Amax As Double
        Public SLD_Beta As Double
        Public SLD_St As Double
        Public SLD_Kh As Double
        Public SLD_Kv As Double
        Public SLV_Ss As Double
        Public SLV_Cc As Double
        Public SLV_Amax As Double
        Public SLV_Beta As Double
        Public SLV_St As Double
        Public SLV_Kh As Double
        Public SLV_Kv As Double
        Public SLC_Ss As Double
        Public SLC_Cc As Double
        Public SLC_Amax As Double
        Public SLC_Beta As Double
        Public SLC_St As Double
        Public SLC_Kh As Double
        Public SLC_Kv As Double
        ''' <summary>
        ''' These twelve fields repeat per state in Ag, Fo, Tc order but use mixed-case prefixes
        ''' (Slo, Sld, Slv, Slc), unlike the SLO_ style above.
        ''' </summary>
        Public SloAg As Double
        Public SloFo As Double
        Public SloTc As Double
        Public SldAg As Double
        Public SldFo As Double
        Public SldTc As Double
        Public SlvAg As Double
        Public SlvFo As Double
        Public SlvTc As Double
        Public SlcAg As Double
        Public SlcFo As Double
        Public SlcTc As Double
        Public ParatieH As Double
        Public Paratieus As Double
    End Structure
    ''' <summary>
    ''' A site point holding its name, coordinates, class number, the Cu, Vr and Vn values, one Nodo
    ''' per state, and four PuntoSondagio neighbours.
    ''' </summary>
    Public Structure TipoPuntoSismico
        Public nome As String
        Public Latitudine As Double
        Public Longitudine As Double
        Public ClasseNr As Integer
        Public Cu As Double 'Coefficiente d'uso
        Public Vr As Double 'Vita di riferimento
        Public Vn As Double 'Vita Nominale
        ''' <summary>
        ''' Each Nodo carries that state's Tr and Pvr together with its Ag, F0 and Tc_star values.
        ''' </summary>
        Public SLO As Nodo
        Public SLD As Nodo
        Public SLV As Nodo
        Public SLC As Nodo
        ''' <summary>
        ''' The four neighbours are separate fields rather than an array, so code that walks them
        ''' must name each one; note the mixed casing of PuntoVicino1 and Puntovicino2.
        ''' </summary>
        Public PuntoVicino1 As PuntoSondagio
        Public Puntovicino2 As PuntoSondagio
        Public PuntoVicino3 As PuntoSondagio
        Public Puntovicino4 As PuntoSondagio
    End Structure

    ''' <summary>
    ''' Inside a Structure, Dim declares Public fields, so every member here is public, just like
    ''' those declared with Public above.
    ''' </summary>
    Structure PuntoSondagio
        Dim ID As Integer
        Dim Latitudine As Double
        Dim Longitudine As Double
        ''' <summary>
        ''' Nine TR groups (30, 50, 72, 101, 140, 201, 475, 975 and 2475), each with an ag, F0 and
        ''' TC value, for 27 fields named TR_number_parameter.
        ''' </summary>
        Dim TR_30_ag As Double
        Dim TR_30_F0 As Double
        Dim TR_30_TC As Double
        Dim TR_50_ag As Double
        Dim TR_50_F0 As Double
        Dim TR_50_TC As Double
        Dim TR_72_ag As Double
        Dim TR_72_F0 As Double
        Dim TR_72_TC As Double
        Dim TR_101_ag As Double
        Dim TR_101_F0 As Double
        Dim TR_101_TC As Double
        Dim TR_140_ag As Double
        Dim TR_140_F0 As Double
        Dim TR_140_TC As Double
        Dim TR_201_ag As Double
        Dim TR_201_F0 As Double
        Dim TR_201_TC As Double
        Dim TR_475_ag As Double
        Dim TR_475_F0 As Double
        Dim TR_475_TC As Double
        Dim TR_975_ag As Double
        Dim TR_975_F0 As Double
        Dim TR_975_TC As Double
        Dim TR_2475_ag As Double
        Dim TR_2475_F0 As Double
        Dim TR_2475_TC As Double
        Dim Dist_Da_P As Double
        ''' <summary>
        ''' The same four per-state Nodo slots as in TipoPuntoSismico.
        ''' </summary>
        Dim SLO As Nodo
        Dim SLD As Nodo
        Dim SLV As Nodo
        Dim SLC As Nodo
    End Structure


#End Region
End Class
