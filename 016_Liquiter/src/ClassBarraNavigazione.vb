' Builds a list of installed companion programs from per-program registry settings, then turns
' text typed in a status-bar box into actions. The constructor reads a Path value under the
' Settings section for each of thirty registry keys. It keeps only entries whose file exists and
' names each by its file name without extension. BarraStato_TxtInfo_Change maps partial input to a
' suggested command, and BarraStato_TxtInfo_KeyPress executes a command. For names it does not
' recognise, it calls BarraStato_ExcuteProgramm, which launches a matching entry from the list the
' constructor filled.
Imports Dormeto.Framework
Public Class ClassBarraNavigazione

  ''' <summary>
  ''' Thirty application names, indices 0 to 29, used as the application key for GetSetting; the
  ''' constructor loop stops after index 29, so that bound and this array size must agree.
  ''' </summary>
  Private KEY_REG(29) As String
  ''' <summary>
  ''' One discovered program: Nome is the executable's file name without extension and is what typed
  ''' commands are matched against, and path is the full file path that gets launched.
  ''' </summary>
  Private Structure Prog
    Public Nome As String
    Public path As String
  End Structure
  ''' <summary>
  ''' Holds Prog values boxed as objects; it is filled only in the constructor and only read
  ''' afterwards.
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
      KEY_REG(26) = "DormeTo Stratigrapher"
      KEY_REG(27) = "DormeTo Trispace"
      KEY_REG(28) = "Dormeto Wells TA"
      KEY_REG(29) = "Dormeto Converter"
      Dim sSezione As String = "Settings", sSettings As String = "Path", StringaDaAggiungere As String
      Programmi = New ArrayList()
      Dim txt As String
    Dim Path As String
    Dim con As Integer = 0
    ' Visits every index 0 through 29. GetSetting returns the empty default when nothing is
    ' stored, and File.Exists is false for that, so absent or stale entries are skipped. Example:
    ' a stored path C:\Tools\Calc.exe adds an entry named Calc.
    Do
      txt = GetSetting(KEY_REG(con), sSezione, sSettings, "")
      If System.IO.File.Exists(txt) Then
        Path = IO.Path.GetFileNameWithoutExtension(txt)

        Dim Programma As New Prog
        Programma.Nome = Path
        Programma.path = txt
        Programmi.Add(Programma)
      End If
      con += 1
    Loop Until con > 29
  End Sub

''' <summary>
''' Lower-cases the input and returns the result of the first substring test that matches, in the
''' order written, or the empty string when none does. Order decides overlaps: "splash" yields
''' "Splash" before the later "sl" test is reached. InStr returns a position, and a nonzero position
''' converts to True.
''' </summary>
Public Function BarraStato_TxtInfo_Change(ByVal A As String) As String
  'INIZIALIZZAZIONE VARIABILI

    BarraStato_TxtInfo_Change = ""

    A = LCase(A)

    If InStr(A, "www.geost") Then
      BarraStato_TxtInfo_Change = "www.softwarehouse.example?"
    ElseIf InStr(A, "www.goog") Then
      BarraStato_TxtInfo_Change = "www.google.com"
    ElseIf InStr(A, "spl") Then
      BarraStato_TxtInfo_Change = "Splash"
    ElseIf InStr(A, "@") Then
      BarraStato_TxtInfo_Change = "info@softwarehouse.example"
    ElseIf InStr(A, "dormeto p") Then
      BarraStato_TxtInfo_Change = "dormeto ps"

  ElseIf InStr(A, "tri") Then
      BarraStato_TxtInfo_Change = "TRISPACE"
    ElseIf InStr(A, "load") Then
      BarraStato_TxtInfo_Change = "LOADCAP"
    ElseIf InStr(A, "md") Then
      BarraStato_TxtInfo_Change = "MDC"
    ElseIf InStr(A, "sl") Then
      BarraStato_TxtInfo_Change = "SLOPE"
    ElseIf InStr(A, "spw") Then
      BarraStato_TxtInfo_Change = "SPW"

  ElseIf InStr(A, "srt") Then
      BarraStato_TxtInfo_Change = "SRTM"

    ElseIf InStr(A, "online") Then
      BarraStato_TxtInfo_Change = "DORMETO ONLINE"
    ElseIf InStr(A, "gfa") Then
      BarraStato_TxtInfo_Change = "GFAS"
    ElseIf InStr(A, "cv") Then
      BarraStato_TxtInfo_Change = "CVSOIL"
    ElseIf InStr(A, "conv") Then
      BarraStato_TxtInfo_Change = "CONVERTER"
    End If
End Function


    ''' <summary>
    ''' Cleans the text by removing line breaks, angle brackets and the web scheme prefix, then
    ''' upper-cases it. Known names open editors, help or web pages; anything else is tried as a
    ''' discovered program. A name still non-empty afterwards is handled by its form: a WWW prefix
    ''' opens it as a web address, a trailing question mark searches the help keyword index, and a
    ''' single character is sent as a Ctrl shortcut, so "s" becomes ^s. On Error Resume Next makes
    ''' failed launches silent.
    ''' </summary>
    Public Sub BarraStato_TxtInfo_KeyPress(ByVal A As String)


        On Error Resume Next


        A = Replace(A, Chr(13) & Chr(10), "")

        A = Trim(A)

        Dim NOMEPROGRAMMA As String = Replace(A, ">", "")

        NOMEPROGRAMMA = Replace(NOMEPROGRAMMA, "<", "")

        NOMEPROGRAMMA = Trim(NOMEPROGRAMMA)

        NOMEPROGRAMMA = Replace(NOMEPROGRAMMA, "http://", "")

        NOMEPROGRAMMA = UCase(NOMEPROGRAMMA)
        Select Case NOMEPROGRAMMA
            Case "EXCEL", "NOTEPAD", "WORD", "WORDPAD", "WINWORD", "MSPAINT" 'EDITOR
                Process.Start(NOMEPROGRAMMA)
                NOMEPROGRAMMA = ""
            Case "HELP", "AIUTO"
                Call Help.ShowHelp(MDIFORM1, ClassPub.HelpFile)
                NOMEPROGRAMMA = ""
            ' SPLASH stays non-empty but matches none of the later forms, so nothing further
            ' happens.
            Case "SPLASH"
            Case "F1"
                SendKeys.Send("{F1}")
                NOMEPROGRAMMA = ""
            Case "ONLINE", "FAQ"
                Process.Start("http://www.softwarehouse.example/")
            Case "DORMETO PS", "SRTM", "DORMETO ONLINE"
                Process.Start("http://www.softwarehouse.example/geoapp")
            Case Else
                If BarraStato_ExcuteProgramm(NOMEPROGRAMMA) = 1 Then
                    NOMEPROGRAMMA = ""
                End If
        End Select
        If NOMEPROGRAMMA = "" Then
        ElseIf Left(NOMEPROGRAMMA, 3) = "WWW" Then
            Process.Start("http://" & NOMEPROGRAMMA)
        Else
            If Right(NOMEPROGRAMMA, 1) = "?" Then
                ' The keyword is the trimmed original text A with question marks removed, so the
                ' user's letter case is kept.
                Help.ShowHelp(MDIFORM1, ClassPub.HelpFile, HelpNavigator.KeywordIndex, Replace(A, "?", ""))
            Else
                If Len(NOMEPROGRAMMA) = 1 Then
                    SendKeys.Send("^" & LCase(NOMEPROGRAMMA))
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Returns 1 when a discovered program whose name matches A, ignoring case, is started, and 0
    ''' otherwise. When no name matches, PathProg stays empty and File.Exists is false. Clearing Err
    ''' before Process.Start lets Err.Number reflect only this launch under On Error Resume Next.
    ''' </summary>
    Public Function BarraStato_ExcuteProgramm(ByVal A As String) As Integer
        On Error Resume Next

        Dim PathProg As String = ""

        ' If two stored paths share a file name, the first one in the list wins.
        For I = 0 To Programmi.Count - 1
            Dim P As Prog = Programmi(I)

            If P.Nome.ToUpper = A.ToUpper Then
                PathProg = CType(Programmi(I), Prog).path
                Exit For
            End If
        Next

        If System.IO.File.Exists(PathProg) Then
            Err.Clear()
            Process.Start(PathProg)
            If Err.Number = 0 Then BarraStato_ExcuteProgramm = 1
        End If

    End Function

End Class
