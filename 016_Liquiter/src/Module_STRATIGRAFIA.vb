Imports TXTextControl

Module Module_STRATIGRAFIA
    ''' <summary>
    ''' The As clause covers every name in the list, so Ksigma, Diametroforo and
    ''' EC8_SPT_Energy_Ratio_ER are all Single and start at 0.
    ''' </summary>
    Public Ksigma, Diametroforo, EC8_SPT_Energy_Ratio_ER As Single
    ''' <summary>
    ''' Both flags are Boolean for the same reason and start as False.
    ''' </summary>
    Public Campionatorestandard, Campionatorenonstandard As Boolean
    Structure Strato3Struct
        ''' <summary>
        ''' Dim inside a Structure declares a public field, so ID_Strato here and in the other layer
        ''' structures is as reachable as a Public member; being Short, it holds values up to 32767.
        ''' </summary>
        Dim ID_Strato As Short
        Dim Consistenza As String
        Dim Validita As String
    End Structure

    Structure Strato1Struct
        Dim ID_Strato As Short
        Dim dr As Single
        Dim Validita As String
    End Structure

    Structure Strato10Struct
        Dim ID_Strato As Short
        Dim Validita As String
    End Structure

    ''' <summary>
    ''' Strato6Struct to Strato9Struct repeat the same six fields, yet each is a separate type, so a
    ''' value of one cannot be assigned to another and must be copied field by field.
    ''' </summary>
    Structure Strato9Struct
        Dim ID_Strato As Short
        Dim Frazionelimosa As Single
        Dim Frazioneargillosa As Single
        Dim IP As String
        Dim TipoSuolo As String
        Dim Validita As String
    End Structure

    Structure Strato2Struct
        Dim ID_Strato As Short
        Dim Validita As String
    End Structure

    Structure Strato4Struct
        Dim ID_Strato As Short
        Dim Validita As String

    End Structure

    Structure Strato8Struct
        Dim ID_Strato As Short
        Dim Frazionelimosa As Single
        Dim Frazioneargillosa As Single
        Dim IP As String
        Dim TipoSuolo As String
        Dim Validita As String
    End Structure

    Structure Strato6Struct
        Dim ID_Strato As Short
        Dim Frazionelimosa As Single
        Dim Frazioneargillosa As Single
        Dim IP As String
        Dim TipoSuolo As String
        Dim Validita As String
    End Structure

    Structure Strato7Struct

        Dim ID_Strato As Short
        Dim Frazionelimosa As Single
        Dim Frazioneargillosa As Single
        Dim IP As String
        Dim TipoSuolo As String
        Dim Validita As String
    End Structure

    Structure Strato5Struct
        Dim ID_Strato As Short
        Dim Validita As String
    End Structure

    ''' <summary>
    ''' StratigrafiaStampa prints ten of these fields, and its headers read Qi and Qf as metres,
    ''' Gamma and Gammasaturo as kN per cubic metre, ResistenzaQc and AttritoLaterale as kPa and
    ''' VelocitaVs as m/s.
    ''' </summary>
    Structure StratoStruct
        Dim ID_Strato As Short
        Public DB As String
        Public DescrizioneInt As String 'ID json
        Public Descrizione As String
        Public Qi As Single
        Public Qf As Single
        Public Gamma As Single
        Public Gammasaturo As Single
        Public Numerocolpi As Single
        Public D50 As Single
        Public Densita As Single
        Public ResistenzaQc As Single
        Public AttritoLaterale As Single
        Public VelocitaVs As Single
        Public Colore As Integer
        Public PathTexture As String
    End Structure

    Structure Strato11Struct
        Dim ID_Strato As Short
        Dim Frazionefine As Single
        Dim Validita As String
    End Structure
    ''' <summary>
    ''' These arrays are declared without a size, so each is Nothing until it is sized with ReDim;
    ''' indexing one before that throws a NullReferenceException.
    ''' </summary>
    Public Strato3() As Strato3Struct, Strato1() As Strato1Struct, Strato10() As Strato10Struct, Strato9() As Strato9Struct, Strato2() As Strato2Struct
    Public Strato4() As Strato4Struct, Strato8() As Strato8Struct, Strato6() As Strato6Struct, Strato7() As Strato7Struct, Strato5() As Strato5Struct
    ''' <summary>
    ''' Strato12 reuses Strato11Struct. Strato is read from index 1, so it needs at least
    ''' NstratiGenerale + 1 elements.
    ''' </summary>
    Public Strato11() As Strato11Struct, Strato12() As Strato11Struct, Strato() As StratoStruct

    Public StratigrafiaDescrizione As String
    ''' <summary>
    ''' StratigrafiaStampa does not read these three Short fields, so it prints the Nspt, qc and Vs
    ''' columns whatever they hold.
    ''' </summary>
    Public Stratigrafia_VistaNSPT As Short
    Public Stratigrafia_VistaQc As Short
    Public Stratigrafia_VistaVS As Short
    ''' <summary>
    ''' Writes a title, an empty line and then a table of the layers in Strato from 1 to
    ''' NstratiGenerale to the given TextControl; every header text comes from Lr, called with a
    ''' number and a fallback text.
    ''' </summary>
    Public Sub StratigrafiaStampa(ByRef TXTextControl1 As TextControl)

        Dim I As Short
        Dim Intestazione As String
        Dim Stratigrafia(,) As String
        ' The title ends in vbCrLf and the next StampaF call adds one more, so an empty line
        ' separates the title from the table.
        Intestazione = Lr(282, "Parametri geotecnici") & vbCrLf
        StampaF(TXTextControl1, Intestazione)
        Intestazione = vbCrLf
        StampaF(TXTextControl1, Intestazione)

        ' Row 0 is the header and rows 1 to NstratiGenerale hold the layers. Row NstratiGenerale +
        ' 1 and column 11 are never filled, so they stay Nothing. With zero layers only the header
        ' row gets filled.
        ReDim Stratigrafia(NstratiGenerale + 1, 11)
        ' The vbCrLf inside each header cell gives a two-line header, with the name above the
        ' unit.
        Stratigrafia(0, 0) = Lr(284, "Strato") & vbCrLf & "Nr"
        Stratigrafia(0, 1) = Lr(283, "Descrizione")
        Stratigrafia(0, 2) = Lr(285, "Quota iniziale") & vbCrLf & "(m)"
        Stratigrafia(0, 3) = Lr(286, "Quota finale") & vbCrLf & "(m)"
        Stratigrafia(0, 4) = Lr(287, "Peso unià volume") & vbCrLf & "(KN/mc)"
        Stratigrafia(0, 5) = Lr(288, "Peso unità volume saturo") & vbCrLf & "(KN/mc)"
        Stratigrafia(0, 6) = Lr(289, "Numero colpi medio") & vbCrLf & "(Nspt)"
        Stratigrafia(0, 7) = Lr(290, "D50 granuli") & vbCrLf & "(mm)"
        Stratigrafia(0, 8) = Lr(291, "Resistenza qc") & vbCrLf & "(KPa)"
        Stratigrafia(0, 9) = Lr(292, "Resistenza attrito laterale fs") & vbCrLf & "(KPa)"
        Stratigrafia(0, 10) = Lr(293, "Velocità onde di taglio Vs") & vbCrLf & "(m/s)"
        For I = 1 To NstratiGenerale

            Stratigrafia(I, 0) = I
            Stratigrafia(I, 1) = Strato(I).Descrizione
            ' The Single values become strings through implicit conversion, which uses the current
            ' culture. On an Italian system 1.5 prints as "1,5". Colore and PathTexture are not
            ' printed.
            Stratigrafia(I, 2) = Strato(I).Qi
            Stratigrafia(I, 3) = Strato(I).Qf
            Stratigrafia(I, 4) = Strato(I).Gamma
            Stratigrafia(I, 5) = Strato(I).Gammasaturo
            Stratigrafia(I, 6) = Strato(I).Numerocolpi
            Stratigrafia(I, 7) = Strato(I).D50
            Stratigrafia(I, 8) = Strato(I).ResistenzaQc
            Stratigrafia(I, 9) = Strato(I).AttritoLaterale
            Stratigrafia(I, 10) = Strato(I).VelocitaVs
        Next I
        ' The whole array goes in, including its unfilled last row and column, with
        ' ColoreIntestazione1 and ReportOpzioniStampaTabelleBordi as they stand at call time.
        TxInserisciTabella(TXTextControl1, Stratigrafia, ColoreIntestazione1, ReportOpzioniStampaTabelleBordi)
        ' DoEvents lets pending UI messages run here, so event handlers can fire before this
        ' returns.
        Application.DoEvents()

    End Sub


End Module
