' Loads soil layer data from two text file layouts into the shared strati array and a C1FlexGrid
' layer table. Both loaders fill strati from index 1, store each layer's thickness in Pr, rebuild
' top and bottom depths by summing thicknesses, and write one grid row per layer. Where no pattern
' image is shown, a layer gets a gradient back color. The key/value loader also sets the global
' layer count and resizes and marks valid the per-topic layer arrays Strato through Strato12,
' while the depth-list loader resizes only Strato.
Imports C1.Win.C1FlexGrid

Module Module_ImportaDati

    ''' <summary>
    ''' One soil layer's values as read from a file; Pr holds the layer thickness in both loaders,
    ''' not its depth, and the grid derives depths from it.
    ''' </summary>
    Structure Materiale

        Public m As Single
        Public cs As Single
        Public ID As Short
        Public Colore As Integer
        Public Attr As Single
        Public Peso As Single
        Public PesoSat As Single
        Public Coes As Single
        Public Cu As Single
        Public Pf As Single
        Public e As Single
        Public Pr As Single
        Public RR As Single
        Public PatRetini As String
        Public Descrizione As String
        Public Nspt As Single
        Public NsptCorretto As Single
        'PER TENER CONTO DELLE ROCCE
        Public TipoTerr As Byte    '0=COESIVO 1=Coesivo 2= Incoerente
        Public cv As Single
        Public Rqd As Single
        Public Cr As Single
        Public RifPr As Short
        Public Poisson As Single

        Public OCR_E0_IPL_G_CC_Alfa As String

    End Structure
    ''' <summary>
    ''' Shared layer list filled by both loaders; index 0 is left unused so strati(n) matches layer
    ''' n and grid row n.
    ''' </summary>
    Public strati() As Materiale

    ''' <summary>
    ''' Layer-specific keys apply to the most recently opened layer, so "SPESSORE DELLO STRATO" must
    ''' come before the other keys of each layer. Tipofile is ByRef and returns the value of the
    ''' "FILE" key, which later chooses the grid columns.
    ''' </summary>
    Public Sub Open_Prova_PenetrometricaE(ByRef NameP As String, ByRef gr1e As C1FlexGrid, ByRef Tipofile As String)
        Dim ProfonditaStrati As Single
        Dim file As Short
        Dim c(0) As Short
        Dim Profondita As Single
        Dim Prof As Single
        Dim param As String = String.Empty
        Dim valore As String = String.Empty
        Dim n As Short, Colonna As Short, i As Short
        Dim Profond As Object
        Dim r As C1.Win.C1FlexGrid.CellRange = New C1.Win.C1FlexGrid.CellRange()

        On Error GoTo MyError

        file = FreeFile()

        i = 0
        Colonna = 0

        ' Opening is checked on its own so a missing or locked file shows its message and stops
        ' before anything is changed.
        On Error Resume Next
        FileOpen(file, NameP, OpenMode.Input)
        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Information)
            Exit Sub
        End If
        ' From here any failing statement goes to MyError, which shows the message and resumes
        ' with the next statement, so one bad value does not stop the import.
        On Error GoTo MyError

        Do While Not EOF(file)
            ' Each Input call reads one comma-separated field, so the file is read as alternating
            ' key and value fields.
            Input(file, param)
            Input(file, valore)
            Select Case Trim(param)
                Case "FILE"
                    Tipofile = Trim(valore)
                Case "PROFONDITA' DELLA PROVA"
                    Profondita = ValR(valore)
                Case "PASSO DELLE LETTURE"
                    Prof = ValR(valore)
                Case "[LETTURE STRUMENTALI]"
                    'colonne grafico
                Case "NCOLPI"
                    Colonna = Colonna + 1
                    ReDim Preserve c(Colonna)
                    c(Colonna) = Val(valore)
                Case "VALORE MAX LETTURA"
                Case "NUMERO DEGLI STRATI"
                    Profond = Val(valore)
                    ReDim Preserve strati(Profond)
                Case "SPESSORE DELLO STRATO"
                    i = i + 1 'CONTATORE PER ESAGONARE LE OPERAZIONI GENERALI SULLO STRATO
                    ' Each thickness key starts a new layer: the array grows to i and the entry is
                    ' reset, so the final upper bound is the number of thickness keys even if the
                    ' declared count differs.
                    ReDim Preserve strati(i)
                    strati(i) = New Materiale()
                    strati(i).Pr = ValR(valore)
                Case "PATH RETINI"
                    strati(i).PatRetini = Trim(valore)
                Case "COLORE DELLO STRATO"
                    strati(i).Colore = CInt(valore)
                Case "TIPO COESIVO O INCOERENTE"
                    ' File code 2 becomes TipoTerr 1 and codes 1 or 3 become TipoTerr 2; any other
                    ' code leaves the default 0.
                    Select Case Val(CStr(Val(valore)))
                        Case 2
                            strati(i).TipoTerr = 1
                        Case 1, 3
                            strati(i).TipoTerr = 2
                    End Select
                Case "NSPT"
                    strati(i).Nspt = ValR(valore)
                Case "NSPT CORRETTO"
                    strati(i).NsptCorretto = Val(valore)
                Case "GAMMA"
                    strati(i).Peso = ValR(valore)
                Case "GAMMA SATURO"
                    strati(i).PesoSat = Val(valore)
                Case "ANGOLO DI ATTRITO"
                    strati(i).Attr = ValR(valore)
                Case "COESIONE"
                    strati(i).Coes = ValR(valore)
                Case "CU"
                    strati(i).Cu = ValR(valore)
                Case "EY"
                    strati(i).e = ValR(valore)
                Case "ED"
                    strati(i).m = ValR(valore)
                Case "POISSON"
                    strati(i).Poisson = ValR(valore)
                Case "DESCRIZIONE DELLO STRATO"
                    strati(i).Descrizione = valore
            End Select
        Loop

        FileClose(file)

        Profond = UBound(strati)
        Dim p As Short = UBound(strati)

        For n = 1 To p
            ' And binds tighter than Or, so a layer is recolored when it has neither an existing
            ' pattern file nor a color, and every layer is recolored when there are more than 20.
            ' Example: layer 3 gives t = 6 and RGB(200, 249, 6); t reaches its cap of 255 from
            ' layer 128.
            If Not FileExists(strati(n).PatRetini) And strati(n).Colore = 0 Or Profond > 20 Then
                Dim t As Short
                t = n * 2
                If t > 255 Then  'NON SI DEVE SUPERARE 255 CHE E' IL VALORE MASSIMO DI INTENSITA PER IL COLORE ROSSO
                    t = 255
                End If
                strati(n).Colore = RGB(200, 255 - t, t)
            End If
        Next

        ' The global layer count sizes the Strato arrays below and bounds the grid loop.
        NstratiGenerale = Profond

        ReDim Strato(NstratiGenerale)

        'PROVA STATICA E PENETROMETRICA
        ReDim Strato1(NstratiGenerale)
        ' Each per-topic layer array starts with every layer marked valid; some also get a default
        ' Consistenza or TipoSuolo of 1.
        For n = 1 To NstratiGenerale 'PROVA STATICA
            Strato1(n).Validita = 1
        Next
        'ORIENTAMENTO DELLE PROVE
        ReDim Strato2(NstratiGenerale)
        For n = 1 To NstratiGenerale  'PROVA STATICA
            Strato2(n).Validita = 1
        Next
        'LITOTIPO
        ReDim Strato3(NstratiGenerale)
        For n = 1 To NstratiGenerale  'PROVA STATICA
            Strato3(n).Validita = 1
            Strato3(n).Consistenza = 1
        Next
        'GRANULOMETRIA
        ReDim Strato4(NstratiGenerale)
        For n = 1 To NstratiGenerale  'PROVA STATICA
            Strato4(n).Validita = 1
        Next
        'RESISTENZA
        ReDim Strato5(NstratiGenerale)
        For n = 1 To NstratiGenerale 'PROVA STATICA
            Strato5(n).Validita = 1
        Next
        'MECCANICA
        ReDim Strato6(NstratiGenerale)
        For n = 1 To NstratiGenerale 'PROVA STATICA
            Strato6(n).Validita = 1
            Strato6(n).TipoSuolo = 1
        Next
        'DEFORMABILITA'
        ReDim Strato7(NstratiGenerale)
        For n = 1 To NstratiGenerale  'PROVA STATICA
            Strato7(n).Validita = 1
            Strato7(n).TipoSuolo = 1
        Next
        'CONSOLIDAZIONE
        ReDim Strato8(NstratiGenerale)
        For n = 1 To NstratiGenerale  'PROVA STATICA
            Strato8(n).Validita = 1
            Strato8(n).TipoSuolo = 1
        Next
        'ANGOLO DI ATTRITO
        ReDim Strato9(NstratiGenerale)
        For n = 1 To NstratiGenerale  'PROVA STATICA
            Strato9(n).Validita = 1
            Strato9(n).TipoSuolo = 1
        Next
        'AGGRESSIVITA'
        ReDim Strato10(NstratiGenerale)
        For n = 1 To NstratiGenerale  'PROVA STATICA
            Strato10(n).Validita = 1
        Next

        'Cedimento
        ReDim Strato11(NstratiGenerale)
        For n = 1 To NstratiGenerale  'PROVA STATICA
            Strato11(n).Validita = 1
        Next

        'FINE PROVA STATICA

        ReDim Strato12(NstratiGenerale)
        For n = 1 To NstratiGenerale 'PROVA STATICA
            Strato12(n).Validita = 1
        Next

        ' ProfonditaStrati sums thicknesses, so a layer's top is the running total minus its own
        ' thickness. Example: thicknesses 1.5 and 2.0 give rows from 0 to 1.5 and from 1.5 to 3.5.
        For n = 1 To NstratiGenerale 'PROVA STATICA
            gr1e(n, 0) = CStr(n)
            ProfonditaStrati = ProfonditaStrati + strati(n).Pr
            gr1e(n, 1) = strati(n).Descrizione
            gr1e(n, 2) = strati(n).Descrizione
            gr1e(n, 3) = Math.Round(CDbl(ProfonditaStrati - strati(n).Pr), 2)
            gr1e(n, 4) = Math.Round(CDbl(ProfonditaStrati), 2)
            gr1e(n, 5) = Math.Round(CDbl(strati(n).Peso), 2)
            gr1e(n, 6) = Math.Round(CDbl(strati(n).PesoSat), 2)
            ' The comparison is exact and case-sensitive; when the FILE value is neither, columns
            ' 7, 9 and 10 are left as they were.
            If Tipofile = "DYNAMIC" Then
                gr1e(n, 7) = strati(n).Nspt
            ElseIf Tipofile = "STATIC" Then
                gr1e(n, 9) = Math.Round(strati(n).Nspt * 98.06655, 2)
                gr1e(n, 10) = Math.Round(strati(n).NsptCorretto * 98.06655, 2)
            End If
            gr1e(n, 8) = 0
            gr1e(n, 11) = 0
            If FileExists(strati(n).PatRetini) Then
                gr1e(n, 14) = strati(n).PatRetini
                ' The image is copied into a new Bitmap before it is disposed, so the grid keeps
                ' its picture while the file is released.
                Using img As Image = Image.FromFile(strati(n).PatRetini)
                    gr1e.SetCellImage(n, 13, New Bitmap(img))
                End Using
            Else
                ' A color of 0 counts as no color, so such a layer gets no back color here.
                If strati(n).Colore > 0 Then
                    gr1e(n, 12) = strati(n).Colore
                    r = gr1e.GetCellRange(n, 12, n, 12)
                    r.StyleNew.BackColor = ColorTranslator.FromOle(strati(n).Colore)
                End If
            End If
        Next


        Exit Sub
MyError:
        MsgBox(Err.Description, MsgBoxStyle.Information)
        Resume Next

    End Sub
    ''' <summary>
    ''' Reads records of five comma-separated fields, using the first as a layer's bottom depth and
    ''' the second and third as its Nspt and NsptCorretto. Unlike the key/value loader it resets
    ''' strati first and sizes only Strato, leaving Strato1 through Strato12 as they were.
    ''' </summary>
    Public Sub Open_File_D_Qc_Fs_U2_FrE(ByRef NameP As String, ByRef gr1e As C1.Win.C1FlexGrid.C1FlexGrid, ByRef Tipofile As String)
        Dim file As Short
        Dim Profondita As Single

        Dim Col1 As Object = Nothing 'PROFONDITA
        Dim Col2 As Object = Nothing 'NOME DEL PATH DEL MATERIALE
        Dim Col3 As Object = Nothing 'NOME DEL MATERIALE DA utilizzare NEI REPORT
        Dim Col4 As Object = Nothing 'NUMERO COLPI
        Dim Col5 As Object = Nothing 'NUMERO COLPI CORRETTI
        Dim Col6 As Object = Nothing 'CU

        Dim RifMat As Object = Nothing
        Dim ColoreCelle As Object = Nothing

        ReDim strati(0)

        file = FreeFile()
        ' Errors are ignored from here to the end; if the file fails to open, aperto is False, no
        ' layer is read and NstratiGenerale becomes 0.
        On Error Resume Next

        FileOpen(file, NameP, OpenMode.Input)
        Dim aperto As Boolean = (Err.Number = 0)

        Do While aperto AndAlso Not EOF(file)
            Input(file, Col1)
            Input(file, Col2)
            Input(file, Col3)
            Input(file, Col4)
            Input(file, Col5)

            ' RifMat starts as Nothing, which late binding treats as 0, so the first record
            ' becomes layer 1.
            RifMat = RifMat + 1
            ReDim Preserve strati(RifMat)
            ' Thickness is this depth minus the previous one, with Profondita starting at 0.
            ' Example: depths 1.2 and 3.0 give thicknesses 1.2 and 1.8.
            strati(RifMat).Pr = ValR(CStr(Col1)) - Profondita
            Profondita = ValR(CStr(Col1))
            strati(RifMat).Nspt = ValR(CStr(Col2))
            strati(RifMat).NsptCorretto = ValR(CStr(Col3))

            ' Same red-to-blue gradient as the other loader, applied here to every layer.
            ColoreCelle = RifMat * 2
            If ColoreCelle > 255 Then  'NON SI DEVE SUPERARE 255 CHE E' IL VALORE MASSIMO DI INTENSITA PER IL COLORE ROSSO
                ColoreCelle = 255
            End If
            strati(RifMat).Colore = RGB(200, 255 - ColoreCelle, ColoreCelle)
        Loop
        FileClose(file)

        'RESTITUISCO I DATI AL PROGRAMMA

        NstratiGenerale = UBound(strati)
        ReDim Strato(NstratiGenerale)

        Dim Profndit As Single
        Dim r As C1.Win.C1FlexGrid.CellRange = New C1.Win.C1FlexGrid.CellRange()   'QUESTA VARIABILE SERVE PER INSERIRE IL COLORE SVILUPPATO CONDITIO CELL FORMATTING
        For j = 1 To NstratiGenerale
            gr1e(j, 0) = CStr(j)
            ' Summing thicknesses rebuilds the read depths as bottom values, and each top is the
            ' previous bottom.
            Profndit = Profndit + strati(j).Pr
            gr1e(j, 3) = Math.Round(CDbl(Profndit - strati(j).Pr), 2)
            gr1e(j, 4) = Math.Round(CDbl(Profndit), 2)
            ' Values are scaled by 1000 here, where the key/value loader scales static values by
            ' 98.06655.
            gr1e(j, 9) = Math.Round(strati(j).Nspt * 1000, 2)
            gr1e(j, 10) = Math.Round(strati(j).NsptCorretto * 1000, 2)
            gr1e(j, 8) = 0
            gr1e(j, 11) = 0
            gr1e(j, 12) = strati(j).Colore
            r = gr1e.GetCellRange(j, 12, j, 12)
            ' FromOle reads the integer with red in the low byte, matching how RGB built it.
            r.StyleNew.BackColor = ColorTranslator.FromOle(strati(j).Colore)
        Next

    End Sub

End Module
