''' <summary>
''' Stores and reads the Dormeto usage end time in per-user settings, and checks how many days ago
''' an executable was modified; an error inside that check shows a critical message box and returns
''' an update notice instead of an empty string.
''' </summary>
Public Class ClassUsoSoftware
    Private Const KEY_APP As String = "Dormeto"
    Private Const KEY_SEC As String = "Settings"
    Private Const KEY_USE_SW_START As String = "DORMETO_USE_START"
    Private Const KEY_USE_SW_END As String = "DORMETO_USE_END"

    Private Declare Function GetTickCount Lib "kernel32" () As Long

    Public Shared Sub RegisterUseStart()


    End Sub
    Private Shared Function SessionStart() As String
        ' GetSetting returns "" when the value was never written.
        SessionStart = GetSetting(KEY_APP, KEY_SEC, KEY_USE_SW_START, "")
    End Function
    ''' <summary>
    ''' Empty until RegisterUseEnd has run once.
    ''' </summary>
    Private Shared Function SessionEnd() As String
        SessionEnd = GetSetting(KEY_APP, KEY_SEC, KEY_USE_SW_END, "")
    End Function
    Public Shared Sub RegisterUseEnd()
        ' Minute precision, day first, 24-hour clock. Each call overwrites the previous end time.
        SaveSetting(KEY_APP, KEY_SEC, KEY_USE_SW_END, Format(Now(), "dd/MM/yyyy HH:mm"))
    End Sub
    ''' <summary>
    ''' Same rule as ClassRegistrazione.AgeExe: more than 405 days since the file was modified.
    ''' </summary>
    Public Shared Function AgeExe(Optional ByRef NomeFileEXE As String = "") As String
        On Error GoTo L0

        Dim mMsg As String = ""

        ' Empty means the running executable; because the parameter is ByRef, the caller's
        ' variable receives that path.
        If Len(NomeFileEXE) = 0 Then NomeFileEXE = Application.ExecutablePath

        If System.IO.File.Exists(NomeFileEXE) = False Then
            Return mMsg
        End If

        Dim mModificato As Date
        Dim giorni As Long

        mModificato = FileDateTime(NomeFileEXE)

        ' Counts day boundaries crossed: modified 1 March 23:59 and checked 2 March 00:01 gives 1.
        giorni = DateDiff(DateInterval.Day, mModificato, Now())

        If giorni > 405 Then

            Dim a As Single = 1000 / 0

        End If
        Return mMsg
' Any runtime error lands here, turning the normal empty result into a non-empty notice.
L0:
        MsgBox("Error -2147024894 (80070002) Automation Error" & vbNewLine &
               "HRESULT = 0x800706F7" & vbNewLine &
               "RPC_X_BAD_STUB_DATA - The stub received bad data", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
        Return "- CHECK FOR UPDATES..."


    End Function
End Class
