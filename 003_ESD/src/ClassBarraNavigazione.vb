' Builds, on construction, a private list of files whose paths are stored under one registry
' setting for each of 37 application names. Separately, it turns status-bar text into a message by
' testing resource strings against it in a fixed order. The lookup function does not touch the
' list, so the two parts share no state and can be called in any order.
Imports System.IO

Public Class ClassBarraNavigazione
    ''' <summary>
    ''' Application names for GetSetting. The bound 36 gives 37 slots, 0 through 36, and the loop
    ''' below walks the same bound, so adding a name means raising both.
    ''' </summary>
    Private tabellaRegistro(36) As String
    ''' <summary>
    ''' One found file: Name is the file name without folder or extension, and Path is the full path
    ''' as stored.
    ''' </summary>
    Private Structure Prog
        Public Name, Path As String
    End Structure
    Private striscia As ArrayList
    Sub New()
        tabellaRegistro(0) = StringResources.GetString(9954)
        tabellaRegistro(1) = StringResources.GetString(9879)
        tabellaRegistro(2) = StringResources.GetString(9807)
        tabellaRegistro(3) = StringResources.GetString(9815)
        tabellaRegistro(4) = StringResources.GetString(10132)
        tabellaRegistro(5) = StringResources.GetString(10163)
        tabellaRegistro(6) = StringResources.GetString(10972)
        tabellaRegistro(7) = StringResources.GetString(11004)
        tabellaRegistro(8) = StringResources.GetString(1776)
        tabellaRegistro(9) = StringResources.GetString(1702)
        tabellaRegistro(10) = StringResources.GetString(7542)
        tabellaRegistro(11) = StringResources.GetString(7428)
        tabellaRegistro(12) = StringResources.GetString(1586)
        tabellaRegistro(13) = StringResources.GetString(1764)
        tabellaRegistro(14) = "DormeTo"
        tabellaRegistro(15) = "Programmi_24B622AE66C7276B"
        tabellaRegistro(16) = StringResources.GetString(10001)
        tabellaRegistro(17) = "Programmi_98B622AE1F7452C9"
        tabellaRegistro(18) = "Programmi_EC8D85A9CA3BB7A1"
        tabellaRegistro(19) = "1"
        tabellaRegistro(20) = "Programmi_EC8D85A9CA3BB7B6"
        tabellaRegistro(21) = "2"
        tabellaRegistro(22) = "Programmi_EC8D85A9CA3BB4DE"
        tabellaRegistro(23) = "3"
        tabellaRegistro(24) = "Programmi_6109ACD4DCF2B068"
        tabellaRegistro(25) = "4"
        tabellaRegistro(26) = "Programmi_6109ACD4DCF2B5A4"
        tabellaRegistro(27) = "5"
        tabellaRegistro(28) = "Programmi_6109ACD4DCF2B087"
        tabellaRegistro(29) = "6"
        tabellaRegistro(30) = "Programmi_6109ACD4DCF2BC92"
        tabellaRegistro(31) = "7"
        tabellaRegistro(32) = "Programmi_CDD31F0E4E265784"
        tabellaRegistro(33) = "8"
        tabellaRegistro(34) = "Programmi_0782574858F49A6C"
        tabellaRegistro(35) = "9"
        tabellaRegistro(36) = "Programmi_DBCDE6DE1449B47C"
        Dim scelta As String = "Toolbars"
        Dim registro As String = "Generale_A55712ED9AAE002E"
        Dim nomefile As String = ""
        striscia = New ArrayList
        ' GetSetting reads the per-user Visual Basic program settings and returns the empty
        ' default when the name, section or key is absent. File.Exists is False for an empty path
        ' or a deleted file, so those entries are skipped silently, while two names pointing at
        ' one file add it twice.
        For i = 0 To 36

            nomefile = GetSetting(tabellaRegistro(i), scelta, registro, "")
            If File.Exists(nomefile) Then
                Dim striscia1 As Prog
                ' For example, a stored value C:\Tools\Report.exe gives Name Report and Path
                ' C:\Tools\Report.exe.
                striscia1.Name = Path.GetFileNameWithoutExtension(nomefile)
                striscia1.Path = nomefile
                striscia.Add(striscia1)
            End If

        Next


    End Sub

    ''' <summary>
    ''' Returns the message paired with the first resource search string found inside the lowercased
    ''' text, or an empty string when none occurs. InStr gives a 1-based position, or 0 when there
    ''' is no match, so each test means contains. Order decides ties: text containing both the first
    ''' and the fifth search strings returns only the first branch's message. Only A is lowercased,
    ''' so a search string holding capital letters never matches.
    ''' </summary>
    Public Function BarraStato_TxtInfo_Change(A As String) As String

        BarraStato_TxtInfo_Change = ""
        A = LCase(A)
        If InStr(A, StringResources.GetString(1003)) <> 0 Then
            BarraStato_TxtInfo_Change = StringResources.GetString(1018)
        ElseIf InStr(A, StringResources.GetString(30846)) <> 0 Then
            BarraStato_TxtInfo_Change = StringResources.GetString(30896)
        ElseIf InStr(A, StringResources.GetString(31557)) <> 0 Then
            BarraStato_TxtInfo_Change = StringResources.GetString(31692)
        ElseIf InStr(A, StringResources.GetString(31699)) <> 0 Then
            BarraStato_TxtInfo_Change = StringResources.GetString(30579)
        ElseIf InStr(A, StringResources.GetString(28585)) <> 0 Then
            BarraStato_TxtInfo_Change = StringResources.GetString(27490)
        ElseIf InStr(A, StringResources.GetString(27519)) <> 0 Then
            BarraStato_TxtInfo_Change = StringResources.GetString(27507)
        ElseIf InStr(A, StringResources.GetString(27402)) <> 0 Then
            BarraStato_TxtInfo_Change = StringResources.GetString(27405)
        ElseIf InStr(A, StringResources.GetString(27397)) <> 0 Then
            BarraStato_TxtInfo_Change = StringResources.GetString(27420)
        ElseIf InStr(A, StringResources.GetString(27408)) <> 0 Then
            BarraStato_TxtInfo_Change = StringResources.GetString(27433)
        ElseIf InStr(A, StringResources.GetString(27451)) <> 0 Then
            BarraStato_TxtInfo_Change = StringResources.GetString(27593)
        ElseIf InStr(A, StringResources.GetString(27597)) <> 0 Then
            BarraStato_TxtInfo_Change = StringResources.GetString(27605)
        ElseIf InStr(A, StringResources.GetString(27624)) <> 0 Then
            BarraStato_TxtInfo_Change = StringResources.GetString(27617)
        ElseIf InStr(A, StringResources.GetString(25048)) <> 0 Then
            BarraStato_TxtInfo_Change = StringResources.GetString(24606)
        ElseIf InStr(A, StringResources.GetString(24635)) <> 0 Then
            BarraStato_TxtInfo_Change = StringResources.GetString(24632)
        ElseIf InStr(A, StringResources.GetString(24625)) <> 0 Then
            BarraStato_TxtInfo_Change = StringResources.GetString(24628)
        End If

    End Function


End Class
