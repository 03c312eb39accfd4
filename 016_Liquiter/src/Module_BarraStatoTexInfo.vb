' Interprets text typed into a status-bar info box as commands. BarraStato_TxtInfo_KeyPress cleans
' the entry and dispatches it: it starts external programs whose paths come from saved settings,
' opens web pages, sends keystrokes, or prompts for drawing values. Those values are kept in the
' public fields for other code to read. BarraStato_TxtInfo_Change proposes a full command name
' from a partial entry. UltimoComando keeps the last circle entry between calls.
Imports System.IO

Module Module_BarraStatoTexInfo
    Public User_CommandY!
    Public User_CommandX!
    Public User_CommandR!
    Public SpessoreLinee!
    Dim UltimoComando$
    Public Function BarraStato_TxtInfo_KeyPress(ByRef FB2$) As String
        Dim Tmp As Object, path$
        Dim ss$, FB$
        ss = ""
        ' Any runtime error, such as a non-numeric InputBox reply converted to Single, skips that
        ' statement and carries on.
        On Error Resume Next
        FB2 = Replace(FB2, vbNewLine, "")
        FB2 = Trim(FB2)
        FB = Replace(FB2, ">", "")
        FB = Replace(FB, "<", "")
        FB = Trim(FB)
        FB = Replace(FB, "http://", "")
        FB = UCase(FB)
        ' InStr matches "CON" anywhere in the entry. For "CONV 5", the word after the first space,
        ' "5", is passed as an argument. Only when the saved converter path exists does the
        ' function exit here; otherwise the Select below still runs.
        If InStr(UCase(FB), "CON") Then
            Tmp = Split(FB, " ")
            If UBound(Tmp) > 0 Then ss = Tmp(1)
            path = GetSetting("Converter", "Settings", "Path", "")
            If File.Exists(path) Then
                Shell(path & " " & ss, AppWinStyle.NormalFocus)
                Exit Function
            End If
        End If
        Select Case FB
            Case "END"
                My.Forms.MDIFORM1.Close()
            Case "ABOUT"
            Case "RSS"
                Dim LinguaLast As String = GetSetting(ClassPub.KEY_REG, "Settings", "language", "EN")
                Dim LinkaDown As String
                If LinguaLast = "EN" Then
                    LinkaDown = "http://www.software.example/latest-versions-feed/?language=en_US"
                Else
                    LinkaDown = "http://www.software.example/latest-versions-feed/?language=" & LCase(LinguaLast) & "_" & UCase(LinguaLast)
                End If
                System.Diagnostics.Process.Start(LinkaDown)
            Case "EXCEL", "NOTEPAD", "WORD", "WORDPAD", "WINWORD", "MSPAINT", "PAINT"
                If FB = "PAINT" Then FB = "MSPAINT"
                FB = ""
            Case "HELP", "AIUTO"
                FB = ""
            Case "SPLASH", "SWP", "SP"
            Case "F1"
                SendKeys.Send("{F1}")
                FB = ""
            Case "ONLINE", "FAQ"
                System.Diagnostics.Process.Start("http://support.software.example")
            Case "DORMETO PS", "SRTM", "DORMETO ONLINE", "GEO", "DORMETO", "GEOSTR"
                System.Diagnostics.Process.Start("https://apps.software.example")
                FB = ""
            Case "LOADCAP", "SLOPE", "PARATIE", "MDC", "TRISPACE", "RLGM", "STRATIGRAPHER", "GFAS", "MP", "CVSOIL", "SPW", "GEOROCK", "GEOROCK3D", "DYNAMIC", "DINAMIC", "STATIC", "MASW", "HVSR"
                ' Clearing FB when the helper returns 1 skips the generic handling after the
                ' Select.
                If BarraStato_ExcuteProgramm(FB) = 1 Then FB = ""
            Case "SPESSORE", "THICKNESS", "THICK", "SPESS"
                ' The reply is converted to Single, and the default is 1.
                SpessoreLinee = InputBox("Thick lines", My.Application.Info.Title, 1)
            Case "CIRCLE"
                ' The first prompt defaults to "0|0|0", and each reply becomes the next default.
                ' "10|20|5" sets X=10, Y=20, R=5. A reply with fewer than three parts fails at the
                ' missing index, and that field keeps its earlier value.
                If Len(UltimoComando) <= 0 Then UltimoComando = "0|0|0"
                UltimoComando = InputBox("CIRCLE", My.Application.Info.Title, UltimoComando)
                Tmp = Split(UltimoComando, "|")
                User_CommandX = Tmp(0)
                User_CommandY = Tmp(1)
                User_CommandR = Tmp(2)
            Case "PS"
                System.Diagnostics.Process.Start("https://apps.example/parametrisismici2018/")
            Case "CONV", "CONVERSIONE", "CONVERSION", "CONVERTER", "CONVERTI"
                path = GetSetting("Dormeto Converter", "Settings", "Path", "")
                If File.Exists(path) Then ' File esiste
                    Shell(path, AppWinStyle.NormalFocus)
                End If
            Case "LISTA", "LIST", "COMANDI"
            Case "SCALA", "SCALE"
        End Select
        ' Branches that emptied FB stop here. Any other entry is tried as a web address, a help
        ' request, or a one-letter shortcut.
        If FB = "" Then Exit Function
        If Left(FB, 3) = "WWW" Then
            System.Diagnostics.Process.Start("http://" & FB)
        ElseIf Right(FB, 1) = "?" Then
            Help.ShowHelp(Nothing, ClassPub.HelpFile, HelpNavigator.Index, "")
        ElseIf Len(FB) = 1 Then
            SendKeys.Send("^" & LCase(FB))
        End If
    End Function
    ''' <summary>
    ''' Reads the path stored under the settings key "DORMETO " plus the trimmed, uppercased name.
    ''' </summary>
    Function BarraStato_ExcuteProgramm(ByRef FB$) As Short
        On Error Resume Next
        Dim tmp As Object = 0, path$
        Dim nome = "DORMETO " & UCase(Trim(FB))
        path = GetSetting(nome, "Settings", "path", "")
    End Function
    Public Function BarraStato_TxtInfo_Change(ByRef FB$)
        On Error Resume Next
        Dim RETURN_STRING As String
        RETURN_STRING = ""
        FB = LCase(FB)
        If InStr(FB, "www.software.example/a") Then
            RETURN_STRING = "www.software.example/apps"
        ElseIf InStr(FB, "www.goog") Then
            RETURN_STRING = "www.google.com"
        ElseIf InStr(FB, "spl") Then
            RETURN_STRING = "Splash"
        ElseIf InStr(FB, "@") Then
            RETURN_STRING = "info@software.example?"
        ElseIf InStr(FB, "dormeto p") Then
            RETURN_STRING = "dormeto ps"
        ElseIf InStr(FB, "tri") Then
            RETURN_STRING = "TRISPACE"
        ElseIf InStr(FB, "load") Then
            RETURN_STRING = "LOADCAP"
        ElseIf InStr(FB, "md") Then
            RETURN_STRING = "MDC"
        ElseIf InStr(FB, "sl") Then
            RETURN_STRING = "SLOPE"
        ElseIf InStr(FB, "spw") Then
            RETURN_STRING = "SPW"
        ElseIf InStr(FB, "srt") Then
            RETURN_STRING = "SRTM"
        ElseIf InStr(FB, "online") Then
            RETURN_STRING = "DORMETO ONLINE"
        ElseIf InStr(FB, "gfa") Then
            RETURN_STRING = "GFAS"
        ElseIf InStr(FB, "cv") Then
            RETURN_STRING = "CVSOIL"
        End If
        Return RETURN_STRING
    End Function
End Module
