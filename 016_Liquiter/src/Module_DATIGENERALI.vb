' Builds and prints the report's general-data section from module-wide fields that other code
' fills in before DatiGeneraliStampa runs. The method first gathers every line to print in a
' Collection, skipping any empty or non-positive value. It then sets up tabs on the given
' TextControl through Manage_TabTx and only after that writes the heading and the gathered lines
' through StampaF. Adding a report line means adding a field here and a matching guarded
' Testo.Add.
Imports TXTextControl

Module Module_DATIGENERALI
    Public DatiGenerali_AmplificazioneSpettraleF0 As Single
    ''' <summary>
    ''' A value of zero or less hides the whole surface-load block in the printout, including base,
    ''' length, method and Poisson values.
    ''' </summary>
    Public DatiGenerali_FondazioneCarico As Single
    Public DatiGenerali_FondazioneBase As Single
    Public DatiGenerali_FattoreS As Single
    ''' <summary>
    ''' The printout reads Profonditafaldagenerale, not this field.
    ''' </summary>
    Public DatiGenerali_ProfonditaFalda As Single
    Public FattoreSicurezzaNormativa As Single
    Public DatiGenerali_DistanzaEpicentrale As Single
    Public DatiGenerali_FattoreST As Single
    Public DatiGenerali_FondazioneLunghezza As Single
    Public DatiGenerali_FondazionePoisson As Single
    Public DatiGenerali_AccelerazioneBedRock As Single

    Public Datigenerali_Morfologia As Short
    Public DatiGenerali_TipoSuolo As Short
    Public DatiGenerali_Normativa As Short
    Public DatiGenerali_FondazioneMetodoStatoTensionale As Short
    Public DatiGenerali_Indirizzo, DatiGenerali_Cliente, DatiGenerali_TitoloLavoro, DatiGenerali_CodiceIdentificativo As String
    Public DatiGenerali_Note, DatiGenerali_Data, DatiGenerali_Longitudine, DatiGenerali_Latitudine As String
    Public DatiGenerali_TipoSuoloDescr, Datigenerali_MorfologiaDescr As String
    ''' <summary>
    ''' Declared without a type, so it is Object; the Len test and concatenation below rely on late
    ''' binding.
    ''' </summary>
    Public DatiGenerali_NormativaDescr
    Public RobertsonMSFSeed As Short
    ''' <summary>
    ''' Also untyped Object; the "&gt; 0" test is evaluated by late binding.
    ''' </summary>
    Public Profonditafaldagenerale
    Public Accelerazionemax As Single
    Public Magnitudo1 As Single
    '''''''''''''''''''''''''''''''''''''
    Sub DatiGeneraliStampa(TXTextControl2 As TextControl)
        Dim TestoStampa As String
        Dim stringa

        ' Lines are gathered first so that all of them are printed after the tab setup below.
        Dim Testo As New Collection

        ' The heading appears only with a title, code or address, so a client or date alone prints
        ' without it; Len of an unset string is 0, so Nothing counts as empty.
        If Len(DatiGenerali_TitoloLavoro) > 0 Or Len(DatiGenerali_CodiceIdentificativo) > 0 Or Len(DatiGenerali_Indirizzo) > 0 Then
            Testo.Add(Lr(169, "PROGETTO E LOCALIZZAZIONE"))
        End If

        If Len(DatiGenerali_TitoloLavoro) > 0 Then
            Testo.Add(Lr(170, "Titolo lavoro") & ": " & DatiGenerali_TitoloLavoro)
        End If

        If Len(DatiGenerali_CodiceIdentificativo) > 0 Then
            Testo.Add(Lr(171, "Codice identivicativo") & vbTab & DatiGenerali_CodiceIdentificativo)
        End If

        If Len(DatiGenerali_Cliente) > 0 Then
            Testo.Add(Lr(172, "Cliente") & ": " & DatiGenerali_Cliente)
        End If

        If Len(DatiGenerali_Indirizzo) > 0 Then
            Testo.Add(Lr(173, "Indirizzo") & ": " & DatiGenerali_Indirizzo)
        End If

        If Len(DatiGenerali_Data) > 0 Then
            Testo.Add(Lr(174, "Data") & vbTab & DatiGenerali_Data)
        End If

        If Len(DatiGenerali_Note) > 0 Then
            Testo.Add(" ")
            Testo.Add(Lr(175, "Note") & ": " & DatiGenerali_Note)
        End If

        If Len(DatiGenerali_NormativaDescr) > 0 Then
            Testo.Add(Lr(176, "Normativa") & ": " & DatiGenerali_NormativaDescr)
        End If


        ' Concatenating a Single uses the current culture's decimal separator, for example 1.25
        ' may print as "1,25".
        If FattoreSicurezzaNormativa > 0 Then
            Testo.Add("")
            Testo.Add(Lr(177, "Fattore sicurezza normativa") & vbTab & FattoreSicurezzaNormativa)
        End If


        If Profonditafaldagenerale > 0 Then
            Testo.Add(" ")
            Testo.Add(UCase(Lr(178, "Falda")))
            Testo.Add(Lr(179, "Profondità falda idrica") & vbTab & Profonditafaldagenerale & vbTab & "m")
        End If

        If DatiGenerali_FondazioneCarico > 0 Then
            Testo.Add(Lr(180, "CARICHO SUL PIANO CAMPAGNA"))
            Testo.Add(Lr(181, "Base") & vbTab & DatiGenerali_FondazioneBase & vbTab & "m")
            Testo.Add(Lr(182, "Lunghezza") & vbTab & DatiGenerali_FondazioneLunghezza & vbTab & "m")
            Testo.Add(Lr(183, "Carico in superficie") & vbTab & DatiGenerali_FondazioneCarico & vbTab & "kPa")
            ' Only 0 selects Bussinesq; any other value, including negatives, prints Westergaard.
            If DatiGenerali_FondazioneMetodoStatoTensionale = 0 Then
                Testo.Add(Lr(184, "Metodo calcolo stato tensionale") & vbTab & "Bussinesq")
            Else
                Testo.Add(Lr(184, "Metodo calcolo stato tensionale") & vbTab & "Westergaard")
            End If

            Testo.Add(Lr(185, "Coefficiente di Poisson") & vbTab & DatiGenerali_FondazionePoisson)
        End If

        ' Any one of these three values opens the seismic block; items inside are each printed
        ' only when positive, while the blank lines at 107 and 115 are always added.
        If DatiGenerali_AccelerazioneBedRock > 0 Or Len(DatiGenerali_TipoSuoloDescr) > 0 Or Accelerazionemax > 0 Then
            Testo.Add("")
            Testo.Add(Lr(186, "DATI SIMICI"))

            If DatiGenerali_AccelerazioneBedRock > 0 Then
                Testo.Add(Lr(187, "Accelerazione Bedrock") & vbTab & DatiGenerali_AccelerazioneBedRock)
            End If

            If DatiGenerali_AmplificazioneSpettraleF0 > 0 Then
                Testo.Add(Lr(188, "Fattore amplificazione") & vbTab & DatiGenerali_AmplificazioneSpettraleF0)
            End If
            Testo.Add("")
            If Len(DatiGenerali_TipoSuoloDescr) > 0 Then
                Testo.Add(Lr(189, "Tipo Suolo") & ": " & DatiGenerali_TipoSuoloDescr)
            End If

            If Len(Datigenerali_MorfologiaDescr) > 0 Then
                Testo.Add(Lr(190, "Morfologia") & ": " & Datigenerali_MorfologiaDescr)
            End If
            Testo.Add(" ")

            If DatiGenerali_FattoreS > 0 Then
                Testo.Add(Lr(191, "Coefficiente amplificazione stratigrafica") & " (SS)" & vbTab & DatiGenerali_FattoreS)
            End If

            If DatiGenerali_FattoreST > 0 Then
                Testo.Add(Lr(192, "Coefficiente amplificazione topografica") & " (ST)" & vbTab & DatiGenerali_FattoreST)
            End If

            If Magnitudo1 > 0 Then
                Testo.Add(Lr(193, "Magnitudo momento sismico") & " (Mw)" & vbTab & Magnitudo1)
            End If

            If DatiGenerali_DistanzaEpicentrale > 0 Then
                Testo.Add(Lr(194, "Distanza epicentro") & vbTab & DatiGenerali_DistanzaEpicentrale & vbTab & "Km")
            End If

            If Accelerazionemax > 0 Then
                Testo.Add(Lr(195, "Peak ground acceleration") & " (PGA)" & vbTab & Accelerazionemax)
            End If

        End If
        ' Indices run 0 to 2; only the entries at 1 and 2 are set, and the rest stay 0 when the
        ' array goes to Manage_TabTx.
        Dim tabella(2, 2) As Single
        tabella(1, 1) = 10
        tabella(1, 2) = 2
        tabella(2, 1) = 10.2
        tabella(2, 2) = 1

        Manage_TabTx(TXTextControl2, tabella)
        ' Lets pending window messages run before text is written to the control.
        Application.DoEvents()

        StampaF(TXTextControl2, vbCrLf, False, False, 0, 0)
        TestoStampa = UCase(Lr(168, "DATI GENERALI"))
        ' The heading is the only write with the first flag set to True.
        StampaF(TXTextControl2, TestoStampa, True, False, 0, 0)
        StampaF(TXTextControl2, vbCrLf & vbCrLf, False, False, 0, 0)
        ' Lines print in the order they were added; each gets its own line break.
        For Each stringa In Testo
            StampaF(TXTextControl2, stringa & vbCrLf, False, False, 0, 0)
        Next

    End Sub

End Module
