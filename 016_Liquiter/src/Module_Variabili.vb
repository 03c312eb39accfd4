Imports C1.Win.C1FlexGrid
''' <summary>
''' Values the forms share: layer count, stresses of the current depth step, analysis and chart
''' options, post-seismic, drain and lateral spreading data, the calculation engine objects and
''' the command codes of the context menus.
''' </summary>
Module Module_Variabili
    Public Language As String = "IT"
    Public NstratiGenerale As Short
    ''' <summary>Number of 0.2 m steps from the water table down to the last layer (20 m at most).</summary>
    Public Rtot As Integer
    Public Profonditastrato, Pressionetotale, Pressioneeffettiva As Single
    Public SforzoTaglio, Resistenza, Coefficienteriduttivo, coefficientecorrettivo As Single
    Public N160, Vs1, CE, CB, er, er1, Costantef, indiceliquefazione, CoefficienteA, Numerocicli As Single
    Public CalcolaSeed, CalcolaIwasaki, CalcolaTokimatsu, CalcolaFinn, CalcolaCorte, CalcolaNTC As Boolean
    Public CalcolaEC8SPT, CalcolaEC8CPT, CalcolaEC8Vs, CalcolaAndrus, CalcolaDreni As Boolean
    Public OpenWindowsOut, TeoriaInclusa As Boolean

    ' Analysis options (FRM_OPZIONI_ANALISI)
    Public OpzAnalisi_Autore_Seed, OpzAnalisi_Autore_Iwasa, OpzAnalisi_Autore_Toki, OpzAnalisi_Autore_Finn As Short
    Public OpzAnalisi_Autore_Corte, OpzAnalisi_Autore_Robert, OpzAnalisi_Autore_Andrus, OpzAnalisi_Autore_Ec8_SPT As Short
    Public OpzAnalisi_Autore_Ec8_CPT, OpzAnalisi_Autore_Ec8_Vs, OpzAnalisi_Autore_NTC, OpzAnalisi_Autore_Boulanger As Short
    Public OpzAnalisi_EsclVerifLiq_Accelerazione, OpzAnalisi_EsclVerifLiq_Magnitudo, OpzAnalisi_EsclVerifLiq_Falda As Short
    Public OpzAnalisi_EsclVerifLiq_N160, OpzAnalisi_EsclVerifLiq_qc1, OpzAnalisi_EsclVerifLiq_Granulometria As Short
    Public OpzAnalisi_EsclVerifLiq_Accelerazione_valore As String = ""
    Public OpzAnalisi_EsclVerifLiq_Magnitudo_Valore, OpzAnalisi_EsclVerifLiq_Falda_Valore As Single
    Public OpzAnalisi_EsclVerifLiq_N160_Valore, OpzAnalisi_EsclVerifLiq_qc1_Valore As Single
    Public OpzAnalisi_MetodoCinese, OpzAnalisi_MetodoFrancese, OpzAnalisi_MetodoYould, OpzAnalisi_MetodoDistanzaEpicentrale As Short
    Public OpzAnalisi_MSFSelezionaMetodoAuto As Short
    Public OpzAnalisi_MSFAndruss, OpzAnalisi_MSFIdriss, OpzAnalisi_MSFBoulanger, OpzAnalisi_MSFAssegnato As Boolean
    Public OpzAnalisi_MSFAssegnato_Valore As Single
    Public OpzAnalisi_MetodoIPLAutore As Short
    Public OpzAnalisi_MetodoIPLprofcritica As Single = 20

    ' Chart options (FRM_OPZIONI)
    Public OpzioniGrafici_FieldText(5) As String
    Public OpzioniGraficiDatiSocieta(4) As String
    Public OpzioniGraficiFontNameGenerale As String = "Arial"
    Public OpzioniGraficiDatiSocietaFontColor, OpzioniGrafici_ColoreBordo, OpzioniGrafici_ColoreRiempimento As Integer
    Public OpzioniGrafici_FieldTextFontColor, OpzioniGrafici_Intestazione_FontColor, OpzioniGrafici_FieldFontColor As Integer
    Public OpzioniGraficiDatiSocietaFontSize, OpzioniGrafici_ColonnaStratigraficaFontsize, OpzioniGrafici_FieldFontSize As Single
    Public OpzioniGrafici_Intestazione_FontSize, OpzioniGrafici_TestiFontSize, OpzioniGrafici_EtichetteProfondita As Single
    Public OpzioniGrafici_EtichetteValori, OpzioniGrafici_Nascondi_Stratigrafia As Short
    Public LogoFileName As String = ""
    Public LogoPosizione As Short

    ' Lateral spreading, drains, post-seismic settlements
    Public LateralSpreading_Spessore, LateralSpreading_ContenutoMedioFini, LateralSpreading_DimensioneGrani As Single
    Public LateralSpreading_PendenzaTerreno, LateralSpreading_magnitudo, LateralSpreading_DistanzaEpicentrale As Single
    Public LateralSpreading_Tb_RapportoHL, LateralSpreading_Valore As Single
    Public Diametrodreni, Interasse, Permeabilita, compressibilita, Distanzaepicentrale As Single
    Public Disposizione As Short
    Public indiceporiiniziale, indiceporifinale As Single
    Public CedimentiPostSismiciWtot As Single
    Public CedimentiPostSismiciAutoreFS As Short

    Structure CedimentoPostSismicoStratigrafiaStruct
        Public DescrizioneStrato As String
        Public TipoTerreno As Short
        Public IndiceDiPlasticità As Single
        Public IndiceVuoti As Single
        Public IndiceCompressione As Single
        Public ModuloDiTaglio As Single
        Public GradoSovraconsolidazione As Single
        Public Cu As Single
    End Structure
    Structure CedimentoPostSismicoCalcoloStruct
        Public ProfonditaMediaStrato, TensioneTotale, TensioneEffettiva, FsLiquefazione As Single
        Public DeformazioneVerticale, CedimetoStrato, IncrementoDiPressione_DU As Single
    End Structure
    Public CedimentoPostSismicoStratigrafia() As CedimentoPostSismicoStratigrafiaStruct
    Public CedimentoPostSismicoCalcolo() As CedimentoPostSismicoCalcoloStruct

    ' Calculation engine
    Public GSPressure As New LiquiterCore.cPressure
    Public GSMSF As New LiquiterCore.cMSF
    Public GSMethodNSPT As New LiquiterCore.CMethodNSPT
    Public GSMethodCPT As New LiquiterCore.CMethodCPT
    Public GSMethodVs As New LiquiterCore.CMethodVS
    Public GSSeismicSettlement As New LiquiterCore.cSeismicSettlement

    ' Command codes the context menus carry in their Tag (the ID_ values of CreateContextMenu's items)
    Public Const stampa_Schema As Integer = ID_FILE_STAMPA, stampa_grassetto As Integer = ID_EDITOR_FORMATO_GRASSETTO
    Public Const stampa_corsivo As Integer = ID_EDITOR_FORMATO_CORSIVO, stampa_allineasinistra As Integer = ID_EDITOR_FORMATO_ALLINEASINISTRA
    Public Const stampa_allineadestra As Integer = ID_EDITOR_FORMATO_ALLINEADESTRA, stampa_allineacentro As Integer = ID_EDITOR_FORMATO_CENTRATO
    Public Const ChiudiFinestra As Integer = ID_CHIUDI
    Public Const stampa_Anteprima As Integer = 2101, stampa_pagina_setup As Integer = 2102, Grafico_Mostra_Coordinate As Integer = 2103
    Public Const Grafico_Snap As Integer = 2104, zoomRealtime As Integer = 2105, Grafico_copia As Integer = 2106
    Public Const Grafico_taglia As Integer = 2107, Grafico_incolla As Integer = 2108

    Public Enum Options
        Assegna_tutti = ID_ASSEGNA_TUTTI
    End Enum
    Public Enum ComandoFlex
        Taglia = ID_EDIT_CUT
        copia = ID_EDIT_COPY
        incolla = ID_EDIT_PASTE
    End Enum
    Public Enum ComandoVd
        ZoomPiu = ID_VISUALIZZA_ZOOMP
        ZoomMeno = ID_VISUALIZZA_ZOOMM
        ZoomE = ID_VISUALIZZA_ZOOLARG
        Pan = ID_VISUALIZZA_SPOSTA
        ZoomT = ID_VISUALIZZA_ZOOMT
    End Enum
    Public Enum opzione
        OPZIONEdisattiva = 0
        OPZIONEattiva = 1
    End Enum

    ''' <summary>
    ''' Sizes the method tables Strato1..Strato12 to the layer count, keeping what they hold; a new
    ''' layer starts valid (Validita, Consistenza and TipoSuolo "1", other texts empty).
    ''' </summary>
    Public Sub DimensionaStrati()
        Dimensiona(Strato1) : Dimensiona(Strato2) : Dimensiona(Strato3) : Dimensiona(Strato4)
        Dimensiona(Strato5) : Dimensiona(Strato6) : Dimensiona(Strato7) : Dimensiona(Strato8)
        Dimensiona(Strato9) : Dimensiona(Strato10) : Dimensiona(Strato11) : Dimensiona(Strato12)
    End Sub

    Private Sub Dimensiona(Of T As Structure)(ByRef a() As T)
        ReDim Preserve a(NstratiGenerale)
        For i = 1 To NstratiGenerale
            Dim o As ValueType = a(i)
            For Each f In GetType(T).GetFields()
                If f.FieldType Is GetType(String) AndAlso f.GetValue(o) Is Nothing Then
                    f.SetValue(o, If(f.Name = "Validita" Or f.Name = "Consistenza" Or f.Name = "TipoSuolo", "1", ""))
                End If
            Next
            a(i) = CType(o, T)
        Next
    End Sub

    Public Function Lr(ByVal ID As Integer, Optional ByVal [Default] As String = "") As String
        Return Dormeto.Translation.ClassTranslate.Translate().Lr(ID, [Default])
    End Function

    Public Function Log10(ByVal x As Double) As Double
        Return Math.Log10(x)
    End Function

    ''' <summary>Index of the layer holding depth z (the last one below the stratigraphy).</summary>
    Public Function FindStrato(ByVal z As Single) As Short
        Dim i As Short
        If NstratiGenerale = 0 Then Return 0
        For i = 1 To NstratiGenerale
            If z <= Strato(i).Qf Then Return i
        Next
        Return NstratiGenerale
    End Function

    ''' <summary>
    ''' Liquefaction potential index (Iwasaki): the sum over the depth steps of (1 - FS) times the
    ''' weight 10 - 10 z / zc, times the step thickness, for steps with 0 &lt; FS &lt; 1 above the
    ''' critical depth zc.
    ''' </summary>
    Public Function IndicePotenzialeLiquefazione(ByVal Prof() As Single, ByVal FS() As Single) As String
        Dim zc As Single = OpzAnalisi_MetodoIPLprofcritica
        If zc <= 0 Then zc = 20
        Dim ipl As Double = 0
        For i = 1 To UBound(Prof)
            Dim dz As Single = Prof(i) - Prof(i - 1)
            If i = 1 Or dz <= 0 Then dz = 0.2
            If FS(i) > 0 And FS(i) < 1 And Prof(i) <= zc Then ipl += (1 - FS(i)) * (10 - 10 * Prof(i) / zc) * dz
        Next
        Return VB6_Format(ipl, "0.00")
    End Function

    Public Sub Flex_PrintSelectionE(ByRef Fg As C1FlexGrid, ByVal Row1 As Integer, ByVal col1 As Integer, ByVal Row2 As Integer, ByVal col2 As Integer)
        Flex_PrintSelection(Fg, Row1, col1, Row2, col2)
    End Sub

    ''' <summary>Hands the ribbon's Click of every button in items (and their sub-items) to handler.</summary>
    Public Sub AddItemHandler(ByVal items As C1.Win.C1Ribbon.RibbonItemCollection, ByVal handler As System.EventHandler)
        For Each it As C1.Win.C1Ribbon.RibbonItem In items
            AddHandler it.Click, handler
        Next
    End Sub

    ''' <summary>
    ''' Checks the input a method needs: at least one layer, each with its field (NSPT, CPT or
    ''' VS) above zero, and column 1 of the method's grid filled for each layer. Shows what is
    ''' missing; with visualerrore also says when all is right. True when the input is complete.
    ''' </summary>
    Public Function VerificaInputE(ByVal nomecampo As String, ByVal visualerrore As Boolean, ByVal gr As C1FlexGrid) As Boolean
        Dim msg As New System.Text.StringBuilder
        If NstratiGenerale = 0 OrElse Strato Is Nothing Then
            msg.AppendLine(Lr(9001, "Stratigrafia mancante: inserire almeno uno strato"))
        Else
            For i = 1 To NstratiGenerale
                Dim v As Single
                Select Case UCase(nomecampo)
                    Case "NSPT" : v = Strato(i).Numerocolpi
                    Case "CPT" : v = Strato(i).ResistenzaQc
                    Case Else : v = Strato(i).VelocitaVs
                End Select
                If v <= 0 Then msg.AppendLine(Lr(9002, "Strato") & " " & i & ": " & nomecampo & " " & Lr(9003, "mancante"))
                If gr IsNot Nothing AndAlso i < gr.Rows.Count AndAlso Len(Trim(CStr(gr(i, 1) & ""))) = 0 Then
                    msg.AppendLine(Lr(9002, "Strato") & " " & i & ": " & Lr(9004, "campo vuoto") & " (" & gr(0, 1) & ")")
                End If
            Next
        End If
        If msg.Length > 0 Then
            MessageBox.Show(msg.ToString, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        If visualerrore Then MessageBox.Show(Lr(9005, "Dati completi"), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return True
    End Function
End Module
