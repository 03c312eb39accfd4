' Reads a list of recent-file paths from per-application registry settings when constructed,
' keeping only paths that still exist, and maps a status-bar label to a descriptive hint text. The
' two parts share no state: the constructor fills RecentList, while the hint lookup reads only its
' argument.
Option Compare Text
Imports System.IO

Public Class ClassBarraNavigazione

    ''' <summary>
    ''' Pairs the display name (file name without extension) with the full path of one recent entry.
    ''' </summary>
    Private Structure RecentFile
        Dim FileName As String
        Dim path As String
    End Structure
    ''' <summary>
    ''' Application names under which recent-file settings are read; entry i holds the text of i +
    ''' 11, so index 0 is "11" and index 36 is "47".
    ''' </summary>
    Private keySection() As String
    ''' <summary>
    ''' Holds boxed RecentFile values, one per stored path that still exists on disk, in keySection
    ''' order.
    ''' </summary>
    Private RecentList As ArrayList

    Sub New()
        ' ReDim with upper bound 36 gives 37 slots, matching the 0 To 36 loop below.
        ReDim keySection(36)

        keySection(0) =  "11"
        keySection(1) =  "12"
        keySection(2) =  "13"
        keySection(3) =  "14"
        keySection(4) =  "15"
        keySection(5) =  "16"
        keySection(6) =  "17"
        keySection(7) =  "18"
        keySection(8) =  "19"
        keySection(9) =  "20"
        keySection(10) =  "21"
        keySection(11) =  "22"
        keySection(12) =  "23"
        keySection(13) =  "24"
        keySection(14) =  "25"
        keySection(15) =  "26"
        keySection(16) =  "27"
        keySection(17) =  "28"
        keySection(18) =  "29"
        keySection(19) =  "30"
        keySection(20) =  "31"
        keySection(21) =  "32"
        keySection(22) =  "33"
        keySection(23) =  "34"
        keySection(24) =  "35"
        keySection(25) =  "36"
        keySection(26) =  "37"
        keySection(27) =  "38"
        keySection(28) =  "39"
        keySection(29) =  "40"
        keySection(30) =  "41"
        keySection(31) =  "42"
        keySection(32) =  "43"
        keySection(33) =  "44"
        keySection(34) =  "45"
        keySection(35) =  "46"
        keySection(36) =  "47"


        Dim Destra, Sinistra As String


        Destra = "Files"
        Sinistra = "RecentList"

        Dim stringata As String


        Dim recentItem As RecentFile
        RecentList = New ArrayList()

        ' Each iteration reads the RecentList value of the Files section for one application name
        ' through the VB registry settings API; a missing value returns the empty default, which
        ' File.Exists rejects, so absent and deleted entries are both skipped.
        For index As Integer = 0 To 36
            stringata = GetSetting(keySection(index), Destra, Sinistra, "")
            If (File.Exists(stringata)) Then
                recentItem = New RecentFile()
                ' For example, a stored path C:\data\site.asc yields FileName site.
                recentItem.FileName = Path.GetFileNameWithoutExtension(stringata)
                recentItem.path = stringata
                RecentList.Add(recentItem)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns a hint for the status bar by testing A for keywords in a fixed order; the first
    ''' keyword found wins and an unmatched string returns the empty string.
    ''' </summary>
    Public Function BarraStato_TxtInfo_Change(ByVal A As String) As String
        Dim boPosto As Boolean
        BarraStato_TxtInfo_Change = ""
        '8888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888
        '8                                      										LIQUEFAZIONE																						8
        '8888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888
        A = LCase(A)
        ' Because Option Compare Text makes InStr case-insensitive, lowercasing A does not stop
        ' these capitalised keywords from matching.
        boPosto = InStr(A, "Liquefaction") <> 0
        If boPosto Then
            BarraStato_TxtInfo_Change = "Analysis and evaluation of the liquification process of soils."
        ElseIf InStr(A, "Valutazione") <> 0 Then
            BarraStato_TxtInfo_Change = "Dati per la valutazione della Liquefazione"
        ElseIf InStr(A, "Avancée") <> 0 Then
            BarraStato_TxtInfo_Change = "Impostazioni Avanzate per la Gestione della Liquefazione di Strati di Terreno"
        ElseIf InStr(A, ".asc") <> 0 Then
            BarraStato_TxtInfo_Change = "Selezionare il file *.Asc per la generazione degli spessori flat"
        ElseIf InStr(A, "Layers") <> 0 Then
            BarraStato_TxtInfo_Change = "Indicare il file contenente il numero di strati di terreno del sito in esame"
        ElseIf InStr(A, "Blows") <> 0 Then
            BarraStato_TxtInfo_Change = "Indicare il file contenente i valori della resistenza alla penetrazione N e dello spessore corrispondente"
        ElseIf InStr(A, "Granulometry") <> 0 Then
            BarraStato_TxtInfo_Change = "Indicare il file contenente la Granulometria degli strati di terreno (modello D'Appolonia)"
        ElseIf InStr(A, "Saturation") <> 0 Then
            BarraStato_TxtInfo_Change = "Indicare il file contenente la Saturazione degli Strati di Terreno"
        ElseIf InStr(A, "Hydraulic Gradient") <> 0 Then
            BarraStato_TxtInfo_Change = "Indicare il file contenente i valori del gradiente idraulico per ogni strato"
        ElseIf InStr(A, "Unit") <> 0 Then
            BarraStato_TxtInfo_Change = "Indicare il file contenente il peso di volume totale dei terreni"
        ElseIf InStr(A, "Water") <> 0 Then
            BarraStato_TxtInfo_Change = "Indicare il file contenente i valori che esprimono l'altezza della falda rispetto al piano campagna"
        ElseIf InStr(A, "Plasticity") <> 0 Then
            BarraStato_TxtInfo_Change = "Indicare il file contenente la percentuale di materiali a plasticità ridotta per ogni strato di terreno"
        ElseIf InStr(A, "Earthquakes") <> 0 Then
            BarraStato_TxtInfo_Change = "Indicare il file contenente i valori delle accelerazioni sismiche al suolo"
        ElseIf InStr(A, "[chiave 14]") <> 0 Then
            BarraStato_TxtInfo_Change = "[descrizione 14]"
        ElseIf InStr(A, "[chiave 15]") <> 0 Then
            BarraStato_TxtInfo_Change = "[descrizione 15]"
        End If
        '8888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888888
    End Function

End Class
