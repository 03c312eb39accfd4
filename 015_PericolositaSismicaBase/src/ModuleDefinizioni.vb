''' <summary>
''' Module members are shared and visible across the namespace without the module name, so these
''' types are used as EnumTipoSpettro, TipoOutSpettroProgetto and TipoOutSpettroElastico.
''' </summary>
Public Module ModuleDefinizioni


    ''' <summary>
    ''' EElastico is 0 and EProgetto is 1, so a new or zeroed variable of this type reads as
    ''' EElastico.
    ''' </summary>
    Public Enum EnumTipoSpettro
        EElastico
        EProgetto
    End Enum

    ''' <summary>
    ''' Runtime serialization of a Serializable type records its fields by name, so renaming or
    ''' removing one breaks reading data saved with the old layout. Fields declared with Dim in
    ''' a Structure are Public. As a value type, every assignment or ByVal pass copies all 64
    ''' Doubles, which is 512 bytes.
    ''' </summary>
    <Serializable()> _
    Public Structure TipoOutSpettroProgetto
        ''' <summary>
        ''' This first group has no limit-state suffix, unlike the SLD, SLV and SLC groups that
        ''' follow. Each group is 8 horizontal and 8 vertical fields: 4 × 16 = 64 in all.
        ''' </summary>
        Dim S_Hor As Double
        Dim q_HOR As Double
        Dim eta_HOR As Double
        Dim TB_HOR As Double
        Dim TC_HOR As Double
        Dim TD_HOR As Double
        'Accelerazione massima al sito dal sisma orizzontale
        Dim sd_0_hor As Double
        'Accelerazione massima al sito dal sisma orizzontale
        Dim sd_TB_hor As Double

        'vericale
        Dim S_Ver As Double
        Dim q_Ver As Double
        Dim eta_Ver As Double
        Dim TB_Ver As Double
        Dim TC_Ver As Double
        Dim TD_Ver As Double
        'Accelerazione massima al sito dal sisma verticale
        Dim sd_0_ver As Double
        'Accelerazione massima al sito dal sisma verticale
        Dim sd_TB_ver As Double


        'SLD

        'orizzontale
        Dim S_Hor_SLD As Double
        Dim q_HOR_SLD As Double
        Dim eta_HOR_SLD As Double
        Dim TB_HOR_SLD As Double
        Dim TC_HOR_SLD As Double
        Dim TD_HOR_SLD As Double
        'Accelerazione massima al sito dal sisma orizzontale
        Dim sd_0_hor_SLD As Double
        'Accelerazione massima al sito dal sisma orizzontale
        Dim sd_TB_hor_SLD As Double

        'vericale
        Dim S_Ver_SLD As Double
        Dim q_Ver_SLD As Double
        Dim eta_Ver_SLD As Double
        Dim TB_Ver_SLD As Double
        Dim TC_Ver_SLD As Double
        Dim TD_Ver_SLD As Double
        'Accelerazione massima al sito dal sisma verticale
        Dim sd_0_ver_SLD As Double
        'Accelerazione massima al sito dal sisma verticale
        Dim sd_TB_ver_SLD As Double

        'SLV

        'orizzontale
        Dim S_Hor_SLV As Double
        Dim q_HOR_SLV As Double
        Dim eta_HOR_SLV As Double
        Dim TB_HOR_SLV As Double
        Dim TC_HOR_SLV As Double
        Dim TD_HOR_SLV As Double
        'Accelerazione massima al sito dal sisma orizzontale
        Dim sd_0_hor_SLV As Double
        'Accelerazione massima al sito dal sisma orizzontale
        Dim sd_TB_hor_SLV As Double

        'vericale
        Dim S_Ver_SLV As Double
        Dim q_Ver_SLV As Double
        Dim eta_Ver_SLV As Double
        Dim TB_Ver_SLV As Double
        Dim TC_Ver_SLV As Double
        Dim TD_Ver_SLV As Double
        'Accelerazione massima al sito dal sisma verticale
        Dim sd_0_ver_SLV As Double
        'Accelerazione massima al sito dal sisma verticale
        Dim sd_TB_ver_SLV As Double

        'SLC

        'orizzontale
        Dim S_Hor_SLC As Double
        Dim q_HOR_SLC As Double
        Dim eta_HOR_SLC As Double
        Dim TB_HOR_SLC As Double
        Dim TC_HOR_SLC As Double
        Dim TD_HOR_SLC As Double
        'Accelerazione massima al sito dal sisma orizzontale
        Dim sd_0_hor_SLC As Double
        'Accelerazione massima al sito dal sisma orizzontale
        Dim sd_TB_hor_SLC As Double

        'vericale
        Dim S_Ver_SLC As Double
        Dim q_Ver_SLC As Double
        Dim eta_Ver_SLC As Double
        Dim TB_Ver_SLC As Double
        Dim TC_Ver_SLC As Double
        Dim TD_Ver_SLC As Double
        'Accelerazione massima al sito dal sisma verticale
        Dim sd_0_ver_SLC As Double
        'Accelerazione massima al sito dal sisma verticale
        Dim sd_TB_ver_SLC As Double
    End Structure

    ' appoggi per l' elaborazione
    <Serializable()> _
    Public Structure TipoOutSpettroElastico

        ''' <summary>
        ''' Eight groups of 7 Doubles: the four limit states horizontal, then the same four
        ''' vertical. That is 56 fields, 448 bytes, copied whole on assignment. A new instance
        ''' is all zeros, so 0.0 does not show whether a value was ever computed.
        ''' </summary>
        Dim SLO_S_hor As Double
        Dim SLO_eta_hor As Double
        Dim SLO_TB_hor As Double
        Dim SLO_TC_hor As Double
        Dim SLO_TD_hor As Double
        Dim SLO_se_0_hor As Double
        Dim SLO_se_TB_hor As Double

        Dim SLD_S_hor As Double
        Dim SLD_eta_hor As Double
        Dim SLD_TB_hor As Double
        Dim SLD_TC_hor As Double
        Dim SLD_TD_hor As Double
        Dim SLD_se_0_hor As Double
        Dim SLD_se_TB_hor As Double

        Dim SLV_S_hor As Double
        Dim SLV_eta_hor As Double
        Dim SLV_TB_hor As Double
        Dim SLV_TC_hor As Double
        Dim SLV_TD_hor As Double
        Dim SLV_se_0_hor As Double
        Dim SLV_se_TB_hor As Double

        Dim SLC_S_hor As Double
        Dim SLC_eta_hor As Double
        Dim SLC_TB_hor As Double
        Dim SLC_TC_hor As Double
        Dim SLC_TD_hor As Double
        Dim SLC_se_0_hor As Double
        Dim SLC_se_TB_hor As Double

        Dim SLO_S_ver As Double
        Dim SLO_eta_ver As Double
        Dim SLO_TB_ver As Double
        Dim SLO_TC_ver As Double
        Dim SLO_TD_ver As Double
        Dim SLO_se_0_ver As Double
        Dim SLO_se_TB_ver As Double

        Dim SLD_S_ver As Double
        Dim SLD_eta_ver As Double
        Dim SLD_TB_ver As Double
        Dim SLD_TC_ver As Double
        Dim SLD_TD_ver As Double
        Dim SLD_se_0_ver As Double
        Dim SLD_se_TB_ver As Double

        Dim SLV_S_ver As Double
        Dim SLV_eta_ver As Double
        Dim SLV_TB_ver As Double
        Dim SLV_TC_ver As Double
        Dim SLV_TD_ver As Double
        Dim SLV_se_0_ver As Double
        Dim SLV_se_TB_ver As Double

        Dim SLC_S_ver As Double
        Dim SLC_eta_ver As Double
        Dim SLC_TB_ver As Double
        Dim SLC_TC_ver As Double
        Dim SLC_TD_ver As Double
        Dim SLC_se_0_ver As Double
        Dim SLC_se_TB_ver As Double

    End Structure
End Module
