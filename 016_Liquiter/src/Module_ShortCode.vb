''' <summary>
''' Keeps seventeen placeholder tags and swaps them for project values inside a text. ShortCodeInit
''' must run first to fill slots 1 to 17 (slot 0 stays unused). ShortCodeSingleRows then lays out
''' four summary rows that still hold the raw tags, and ShortCodeParse replaces the tags with the
''' current general data, stratigraphy, water table and the author and verification strings kept
''' here.
''' </summary>
Module Module_ShortCode
    Public SHORTCODE(17) As String
    Public ShortCodeAutore As String
    Public ShortCodeVerifica As String
    Public Sub ShortCodeInit()
        SHORTCODE(1) = "<JOB TITLE>"
        SHORTCODE(2) = "<JOB CODE>"
        SHORTCODE(3) = "<ADDRESS>"
        SHORTCODE(4) = "<DATE>"
        SHORTCODE(5) = "<STANDARD>"
        SHORTCODE(6) = "<ACCELERATION BEDROCK>"
        SHORTCODE(7) = "<MAGNITUDE>"
        SHORTCODE(8) = "<EPICENTRAL DISTANCE>"
        SHORTCODE(9) = "<SOIL TYPE>"
        SHORTCODE(10) = "<CATEGORY TOPOGRAPHIC>"
        SHORTCODE(11) = "<CATEGORY STRATIGRAPHIC>"
        SHORTCODE(12) = "<PEAK GROUND ACCELERATION>"
        SHORTCODE(13) = "<AUTHOR>"
        SHORTCODE(14) = "<VERIFICATION>"
        SHORTCODE(15) = "<POTENTIAL LIQUEFACTION>"
        SHORTCODE(16) = "<STRATIGRAPHIC>"
        SHORTCODE(17) = "<WATER TABLE>"
    End Sub
    ''' <summary>
    ''' Every row is built from the placeholder tags, not from values, so each row only shows real
    ''' data after it goes through ShortCodeParse.
    ''' </summary>
    Public Sub ShortCodeSingleRows(ByRef r1 As String, ByRef r2 As String, ByRef r3 As String, ByRef r4 As String)
        r1 = SHORTCODE(1) + " " + SHORTCODE(2) + " " + SHORTCODE(3) + " " + SHORTCODE(4)
        r2 = SHORTCODE(5) + " Ac. Bedrock: " + SHORTCODE(6) + " Mw: " + SHORTCODE(7) + " Distance Epicentral:" + SHORTCODE(8)
        r3 = "Soil: " + SHORTCODE(9) + " T: " + SHORTCODE(10) + " PGA: " + SHORTCODE(12)
        r4 = SHORTCODE(13) + " " + SHORTCODE(14) + " "
    End Sub
    ''' <summary>
    ''' Changes t in place through ByRef and also returns it. Tags are handled in slot order 1 to
    ''' 17, so if a value put in early holds a later tag, that tag is replaced too. Replace compares
    ''' case-sensitively here, so only upper-case tags in t match. Slot 15 has no Case and stays as
    ''' written.
    ''' </summary>
    Public Function ShortCodeParse(ByRef t As String)
        Dim ts As String

        ts = ""
        For i As Short = 1 To 17
            ' The switch matches on the tag text rather than the index, so reordering the slots in
            ' ShortCodeInit does not change which value each tag receives.
            Select Case UCase(SHORTCODE(i))
                Case "<JOB TITLE>"
                    t = Replace(t, SHORTCODE(i), DatiGenerali_TitoloLavoro)
                Case "<JOB CODE>"
                    t = Replace(t, SHORTCODE(i), DatiGenerali_CodiceIdentificativo)
                Case "<ADDRESS>"
                    t = Replace(t, SHORTCODE(i), DatiGenerali_Indirizzo)
                Case "<DATE>"
                    t = Replace(t, SHORTCODE(i), DatiGenerali_Data)
                Case "<STANDARD>"
                    t = Replace(t, SHORTCODE(i), DatiGenerali_NormativaDescr)
                Case "<ACCELERATION BEDROCK>"
                    t = Replace(t, SHORTCODE(i), DatiGenerali_AccelerazioneBedRock)
                Case "<MAGNITUDE>"
                    t = Replace(t, SHORTCODE(i), Magnitudo1)
                Case "<EPICENTRAL DISTANCE>"
                    t = Replace(t, SHORTCODE(i), DatiGenerali_DistanzaEpicentrale)
                Case "<SOIL TYPE>"
                    t = Replace(t, SHORTCODE(i), DatiGenerali_TipoSuoloDescr)
                Case "<CATEGORY TOPOGRAPHIC>"
                    t = Replace(t, SHORTCODE(i), Datigenerali_MorfologiaDescr)
                ' Gets the same soil-type description as <SOIL TYPE>.
                Case "<CATEGORY STRATIGRAPHIC>"
                    t = Replace(t, SHORTCODE(i), DatiGenerali_TipoSuoloDescr)
                Case "<PEAK GROUND ACCELERATION>"
                    t = Replace(t, SHORTCODE(i), Accelerazionemax)
                Case "<AUTHOR>"
                    t = Replace(t, SHORTCODE(i), ShortCodeAutore)
                Case "<VERIFICATION>"
                    t = Replace(t, SHORTCODE(i), ShortCodeVerifica)
                Case "<STRATIGRAPHIC>"
                    t = Replace(t, SHORTCODE(i), StratigrafiaDescrizione)
                Case "<WATER TABLE>"
                    t = Replace(t, SHORTCODE(i), Profonditafaldagenerale)
            End Select
        Next
        Return t
    End Function
End Module
