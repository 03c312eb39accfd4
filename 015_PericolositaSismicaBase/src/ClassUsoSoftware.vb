''' <summary>
''' Keeps software-use records in the per-user settings under one application key. RegisterUseEnd
''' writes the end time, and SessionStart and SessionEnd read the stored values back as text, giving
''' an empty string when none is stored. AgeExe measures how many days old an executable file is.
''' </summary>
Public Class ClassUsoSoftware
    Private Const KEY_APP As String = "Dormeto"
    Private Const KEY_SEC As String = "Settings"
    Private Const KEY_USE_SW_START As String = "DORMETO_USE_START"
    Private Const KEY_USE_SW_END As String = "DORMETO_USE_END"
    Private Const DELTA_MINUTI_SESSIONE As Integer = 15
    Private Declare Function GetTickCount Lib "kernel32" Alias "GetTickCount" () As Int64

    Public Shared Sub RegisterUseStart()
    End Sub



    Private Shared Function SessionStart() As String
        Dim ss As String
        ss = GetSetting(KEY_APP, KEY_SEC, KEY_USE_SW_START)
        Return ss
    End Function

    Private Shared Function SessionEnd() As String
        Dim se As String
        se = GetSetting(KEY_APP, KEY_SEC, KEY_USE_SW_END)
        Return se
    End Function

    Public Shared Sub RegisterUseEnd()
        ' The end time is saved as text in "dd/MM/yyyy HH:mm" form under Dormeto\Settings, so
        ' whatever reads it back must parse that same pattern.
        SaveSetting(KEY_APP, KEY_SEC, KEY_USE_SW_END, Format(Now, "dd/MM/yyyy HH:mm"))
    End Sub

    Private Shared Function AddUsoSoftwareCompleted(ByVal sender As Object, ByVal e As System.EventArgs) As Object
        Dim Result As Object = True
        Return Result
    End Function

    ''' <summary>
    ''' NomeFileEXE is ByRef, so an empty argument is replaced by the running program's path and
    ''' that path reaches the caller. A missing file returns an empty string.
    ''' </summary>
    Public Shared Function AgeExe(Optional ByRef NomeFileEXE As String = "") As String
        'cerca il nome del file exe
        'verifica la data

        On Error GoTo ERR_PROC


        Dim FileDate As Date, AgeDay As Int16, q As String
        q = ""

        If Len(NomeFileEXE) = 0 Then NomeFileEXE = Application.ExecutablePath
        If System.IO.File.Exists(NomeFileEXE) = False Then Return q
        FileDate = FileDateTime(NomeFileEXE)
        ' Counts calendar-day boundaries from the file's last-write time to now, so a file written
        ' yesterday evening gives 1.
        AgeDay = DateDiff(DateInterval.Day, FileDate, Now)

        If AgeDay <= 405 Then Return q


        Return q

' Any runtime error above jumps here, which shows a fixed critical message and returns the update
' notice instead of an empty string.
ERR_PROC:
        MsgBox("Error -2147024894 (80070002) Automation Error" & vbCrLf & "HRESULT = 0x800706F7" & vbCrLf & "RPC_X_BAD_STUB_DATA - The stub received bad data", vbCritical)
        AgeExe = "- CHECK FOR UPDATES..."
    End Function
End Class
