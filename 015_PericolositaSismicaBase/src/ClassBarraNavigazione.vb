''' <summary>
''' Collects installed companion programs when constructed, reading the Settings\Path value of each
''' of 29 registry names and keeping only paths that are existing files, then answers typed text
''' commands. BarraStato_TxtInfo_Change turns partial text into a suggested command, and
''' BarraStato_TxtInfo_KeyPress runs a submitted one. A command can start a named system program,
''' open help or the splash form, open a web page or send a Ctrl shortcut. It can also launch a
''' listed program through BarraStato_ExcuteProgramm, which searches the list that New fills.
''' </summary>
Public Class ClassBarraNavigazione
    ''' <summary>
    ''' The bound 28 gives 29 names, matching the 0 To 28 loop in New, so adding a name means
    ''' changing both.
    ''' </summary>
    Private KEY_REG(28) As String
    ''' <summary>
    ''' Holds one Prog for each name whose stored path is an existing file, in KEY_REG order.
    ''' </summary>
    Private Programmi As ArrayList

    Sub New()
        KEY_REG(0) = "DormeTo CVSOILS"
        KEY_REG(1) = "Dormeto DownHole"

        KEY_REG(2) = "Dinamic Probing"
        KEY_REG(3) = "Dormeto EdificiCA"
        KEY_REG(4) = "Dormeto Fondazioni in CA"
        KEY_REG(5) = "Dormeto TORMERIX"

        KEY_REG(6) = "Dormeto Georock"
        KEY_REG(7) = "Dormeto Georock 3D"
        KEY_REG(8) = "Dormeto Geoutility"
        KEY_REG(9) = "DORMETO GFAS"

        KEY_REG(10) = "Hydrologic-Risk"

        KEY_REG(11) = "Dormeto Liquiter"
        KEY_REG(12) = "Dormeto Fondazioni"
        KEY_REG(13) = "Dormeto Muri"
        KEY_REG(14) = "Dormeto MP"
        KEY_REG(15) = "Dormeto MRE"
        KEY_REG(16) = "Dormeto Paratie"
        KEY_REG(17) = "Dormeto SPW"

        KEY_REG(18) = "DormeTo PDM"
        KEY_REG(19) = "Dormeto RC-SEC"
        KEY_REG(20) = "Dormeto Rock Mechanics"
        KEY_REG(21) = "Dormeto RockPlane"

        KEY_REG(22) = "Dormeto Scatolari"
        KEY_REG(23) = "Dormeto CSA"
        KEY_REG(24) = "Dormeto Slope"
        KEY_REG(25) = "Static"

        KEY_REG(26) = "DormeTo Stratigrapher v6"

        KEY_REG(27) = "DormeTo Trispace"
        KEY_REG(28) = "Dormeto Wells TA"


        Dim Key As String, Sezione As String, VOCE As String, q As String
        Dim t_Esiste As Boolean

        Sezione = "Settings"
        VOCE = "Path"

        Programmi = New ArrayList

        For n As Integer = 0 To 28

            ' A missing value returns the empty default, which File.Exists then rejects.
            q = GetSetting(KEY_REG(n), Sezione, VOCE, "")


            t_Esiste = System.IO.File.Exists(q)
            If t_Esiste Then
                ' For example, a stored path ending in Slope.exe gives Nome "Slope", which the
                ' typed command SLOPE later matches.
                Key = System.IO.Path.GetFileNameWithoutExtension(q)


                Dim P As New Prog() With {.Nome = Key, .path = q}
                Programmi.Add(P)
            End If
        Next n
    End Sub

    Public Sub BarraStato_TxtInfo_KeyPress(ByVal A As String)

        On Error Resume Next

        A = Replace(A, vbCrLf, "")
        A = Trim(A)

        Dim q As String

        q = Replace(A, ">", "")
        q = Replace(q, "<", "")
        q = Trim(q)
        q = Replace(q, "http://", "")
        q = UCase(q)

        ' Cases that leave q set, such as SPLASH or ONLINE, fall through to the tests below, which
        ' do nothing more for those words.
        Select Case q
            Case "EXCEL", "NOTEPAD", "WORD", "WORDPAD", "WINWORD", "MSPAINT"
                Process.Start(q)
                q = ""
            Case "HELP", "AIUTO"
                Call Help.ShowHelp(MDI, ClassPub.HelpFile)
                q = ""
            Case "SPLASH"
                Call FormSplsh.Show()

            Case "F1"
                Call SendKeys.Send("{F1}")
                q = ""
            Case "ONLINE", "FAQ"
                Process.Start("http://www.vendor.example/")
            Case "VALSAREN", "SRTM", "DORMETO ONLINE"
                Process.Start("http://www.vendor.example/geoapp")

            Case "LOADCAP", "SLOPE", "PARATIE", "MDC", "TRISPACE", "RLGM", "STRATIGRAPHER", "GFAS", "CVSOIL"
                If BarraStato_ExcuteProgramm(q) = 1 Then q = ""

        End Select

        If q = "" Then Exit Sub

        ' A WWW prefix opens the text as a web address. A trailing ? searches the help keyword
        ' index with the original-case text minus the ?. A single character is sent as Ctrl plus
        ' that letter, so "S" sends "^s".
        If Left(q, 3) = "WWW" Then
            Call Process.Start(("http://" + q))
        ElseIf Right(q, 1) = "?" Then
            Call Help.ShowHelp(MDI, ClassPub.HelpFile, HelpNavigator.KeywordIndex, Replace(A, "?", ""))
        ElseIf Len(q) = 1 Then
            Call SendKeys.Send("^" & LCase(q))
        End If

    End Sub

    Public Function BarraStato_ExcuteProgramm(ByVal A As String) As Integer

        On Error Resume Next

        BarraStato_ExcuteProgramm = 0
        Dim FILE_APP As String = ""

        ' The first match in list order wins; with no match, FILE_APP stays empty, File.Exists
        ' fails and 0 is returned.
        For n As Integer = 0 To Programmi.Count - 1
            Dim p As Prog = CType(Programmi.Item(n), Prog)
            If p.Nome.ToUpper = A.ToUpper Then
                FILE_APP = p.path
                Exit For
            End If
        Next

        If System.IO.File.Exists(FILE_APP) Then
            ' Clearing Err first makes Err.Number reflect only the Process.Start call, because On
            ' Error Resume Next hides the error instead of raising it.
            Err.Clear()
            Process.Start(FILE_APP)
            If Err.Number = 0 Then BarraStato_ExcuteProgramm = 1
        End If

    End Function

    ''' <summary>
    ''' Suggests a command from partial text by substring tests in a fixed order, returning the
    ''' first hit or an empty string. The order matters: "spl" is tested before "sl", so "splash"
    ''' gives "Splash" rather than "SLOPE", while "cvsoil" fails every earlier test until "cv" gives
    ''' "CVSOIL". Most suggestions are words that BarraStato_TxtInfo_KeyPress handles when
    ''' submitted.
    ''' </summary>
    Public Function BarraStato_TxtInfo_Change(ByVal A As String)
        BarraStato_TxtInfo_Change = ""
        A = LCase(A)
        If InStr(A, "www.vend") <> 0 Then
            BarraStato_TxtInfo_Change = "www.vendor.example?"
            Exit Function
        End If
        If InStr(A, "www.goog") <> 0 Then
            BarraStato_TxtInfo_Change = "www.google.com"
            Exit Function
        End If
        If InStr(A, "spl") <> 0 Then
            BarraStato_TxtInfo_Change = "Splash"
            Exit Function
        End If
        If InStr(A, "@") <> 0 Then
            BarraStato_TxtInfo_Change = "info@vendor.example?"
            Exit Function
        End If

        If InStr(A, "dormeto p") <> 0 Then
            BarraStato_TxtInfo_Change = "valsaren"
            Exit Function
        End If

        If InStr(A, "tri") <> 0 Then
            BarraStato_TxtInfo_Change = "TRISPACE"
            Exit Function
        End If
        If InStr(A, "load") <> 0 Then
            BarraStato_TxtInfo_Change = "LOADCAP"
            Exit Function
        End If
        If InStr(A, "md") <> 0 Then
            BarraStato_TxtInfo_Change = "MDC"
            Exit Function
        End If
        If InStr(A, "sl") <> 0 Then
            BarraStato_TxtInfo_Change = "SLOPE"
            Exit Function
        End If

        If InStr(A, "spw") <> 0 Then
            BarraStato_TxtInfo_Change = "SPW"
            Exit Function
        End If
        If InStr(A, "srt") <> 0 Then
            BarraStato_TxtInfo_Change = "SRTM"
            Exit Function
        End If
        If InStr(A, "online") <> 0 Then
            BarraStato_TxtInfo_Change = "DORMETO ONLINE"
            Exit Function
        End If
        If InStr(A, "gfa") <> 0 Then
            BarraStato_TxtInfo_Change = "GFAS"
            Exit Function
        End If
        If InStr(A, "cv") <> 0 Then
            BarraStato_TxtInfo_Change = "CVSOIL"
            Exit Function
        End If
    End Function
    ''' <summary>
    ''' Nome is the file name without extension used for matching, and path is the full path passed
    ''' to Process.Start.
    ''' </summary>
    Private Structure Prog
        Public Nome As String
        Public path As String
    End Structure
End Class
