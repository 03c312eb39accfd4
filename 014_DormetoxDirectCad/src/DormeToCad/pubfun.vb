' Holds module-wide state and helpers shared across the drawing code: the active DirectCAD
' instance that gates logging, the logger, memory monitoring, number and size formatting, font
' building, a point-on-segment test, and conversions between 16-color indices, RGB values and a
' second color numbering. The helpers are independent functions. FreeMemory and DebugMemory report
' through Logger, so their output appears only while debugging is on.
Imports System.Drawing
Imports System.Math
Imports System.Drawing.Drawing2D
Imports Dormeto.xDirectCad.DormeToCad

Namespace DormeToCad
Module PubFun

    ''' <summary>
    ''' Shared instance that _Logger reads to decide whether anything is written; until it is set,
    ''' logging does nothing.
    ''' </summary>
    Public dcTemp As DirectCAD
    Public Logger As New _Logger
    Public IsInverted As Boolean ' Sopprime segno negativo per capisaldi WGS84
    Public FattoreCalibrazioneFont As Single

    Public Sub FreeMemory()
        Dim bb As Long = GC.GetTotalMemory(False)
        Logger.Debug("Memory used: " & BytesToString(bb))
        ' MinMemory starts at 0, so the first call that sees any allocated memory collects; after
        ' that, collection happens only above 10,000,000 bytes.
        If bb > MinMemory Then
            Logger.Debug(" WARN** Garbage collection required ")
            GC.Collect()
            Dim aa As Long = GC.GetTotalMemory(True)
            Logger.Debug("Memory used after collection: " & BytesToString(aa))
            MinMemory = 10000000
        End If

    End Sub
    Private MinMemory As Long
    Public Const Pi As Double = 3.1415926535897931     ' costante PI
    'DB BIG DOUBLE is used as default coordinate value
    Public Const BIG As Double = 1.0E+30 ' Valore Max coordinata
    Public LPrt As rPrinter   'Printer
    Public GloDXFFilter As rGloDXFFilter

    Public Function ConvDBL(ByVal value As String) As Double
        ' Commas become points before Val, which reads the leading number with a point as
        ' separator and stops at the first other character: 1,5 gives 1.5 and 12ab gives 12.
        Return Val(value.Replace(",", "."))
    End Function
    Public Function CreateFont(ByVal fontName As String, ByVal fontSize As Single, ByVal isBold As Boolean, ByVal isItalic As Boolean, ByVal isStrikeout As Boolean) As Drawing.Font
        Dim fs As FontStyle = FontStyle.Regular
        If isBold Then fs = fs Or FontStyle.Bold
        If isItalic Then fs = fs Or FontStyle.Italic
        If isStrikeout Then fs = fs Or FontStyle.Strikeout
        Dim f As New Font(fontName, fontSize, fs)
        Return f
    End Function
    ''' <summary>
    ''' Starts Max at -BIG and Min at BIG so the first coordinate compared replaces both, the same
    ''' as Box.Init.
    ''' </summary>
    Public Function InitBox() As Box
        Dim Box As Box
        Box.Max.x = -BIG
        Box.Max.y = -BIG
        Box.Max.z = -BIG
        Box.Min.x = BIG
        Box.Min.y = BIG
        Box.Min.z = BIG
        Return Box
    End Function
    Public Function BytesToString(ByVal byteCount As Long) As String
        Dim suf() As String = {"B", "KB", "MB", "GB", "TB", "PB", "EB"} 'Longs run out around EB
        ' Zero is handled first because the logarithm of 0 is not finite.
        If (byteCount = 0) Then
            Return "0" + suf(0)
        End If
        Dim bytes As Long = Math.Abs(byteCount)
        ' Example: 1536 bytes gives a base-1024 logarithm of about 1.06, so place is 1 and num is
        ' 1.5, returning 1.5KB; a negative count gets its sign back at the end.
        Dim place As Integer = Convert.ToInt32(Math.Floor(Math.Log(bytes, 1024)))
        Dim num As Double = Math.Round(bytes / Math.Pow(1024, place), 1)
        Return (Math.Sign(byteCount) * num) & (suf(place))
    End Function
    ''' <summary>
    ''' Compares only the four channels, so a named color and one built from the same ARGB values
    ''' count as equal, unlike Color equality.
    ''' </summary>
    Public Function ColorsEQ(ByVal c1 As Color, ByVal c2 As Color) As Boolean
        If c1.A = c2.A AndAlso c1.R = c2.R AndAlso c1.G = c2.G AndAlso c1.B = c2.B Then
            Return True
        End If
        Return False
    End Function
    Public Sub DebugMemory(ByVal ctx As String)
        Dim myProcess As Process = Process.GetCurrentProcess
        Dim msg As String = _
            "Mem Usage: " & BytesToString(myProcess.WorkingSet64) & _
            "   Paged Memory: " & BytesToString(myProcess.PagedMemorySize64)
        Logger.Debug(ctx & "|" & msg)
    End Sub

    ''' <summary>
    ''' Sloped segments require x0 &lt;= x1, since any x_t outside x0..x1 returns False. Example:
    ''' segment (0, 0)-(10, 10), point (5, 5.2), tol 1: tol becomes 0.5, Temp is 5, and the gap of
    ''' 0.2 is below 0.5, so the result is True.
    ''' </summary>
    Public Function Intersect(ByVal x0 As Single, ByVal y0 As Single, ByVal x1 As Single, ByVal y1 As Single, ByVal x_t As Single, ByVal y_t As Single, ByVal tol As Single) As Boolean
        ' Check if the point (x_t,y_t) interface the segment(x0,y0; x1,y1)
        ' with tolerance tol
        Intersect = False
        tol = tol / 2
        Dim Temp As Single
        Dim X0s As Single, Y0s As Single, X1s As Single, Y1s As Single
        X0s = x0
        Y0s = y0
        X1s = x1
        Y1s = y1
        Dim YMn As Single, YMx As Single
        If y0 <= y1 Then
            YMn = y0
            YMx = y1
        Else
            YMn = y1
            YMx = y0
        End If

        ' A vertical segment is tested by its horizontal distance to x0 and by the y range, which
        ' avoids a division by zero in the slope.
        If x0 - x1 = 0 Then    ' Linea verticale
            If Abs(x_t - x0) < tol Then Intersect = True Else Intersect = False
            If y_t < YMn OrElse y_t > YMx Then Intersect = False
            Exit Function
        End If

        If x_t < x0 OrElse x_t > x1 Then Return False
        Temp = (y1 - y0) / (x1 - x0) * (x_t - x0) + y0
        If Math.Abs(Temp - y_t) < tol Then Intersect = True
        If Temp < YMn OrElse Temp > YMx Then Intersect = False
    End Function
    Public Function Fmt(ByVal v As Double, Optional ByVal ndc As Integer = 2, Optional ByVal Segno As Byte = 1 _
                         ) As String
        '========== Formatta ========== 2001
        '========== Formatta ========== 15 Maggio 2010
        Dim p As Short = ndc
        Dim s As Double
        Dim sValore As String
        ' Segno 0 drops the sign; the nudge of 0.00001 toward the sign's direction lifts values
        ' just below a rounding boundary, so 2.004999 with two decimals formats as 2.01.
        If Segno = 0 Then
            s = Math.Abs(v)
        Else
            s = v
        End If
        sValore = ConvStr(Format(s + 0.00001 * Math.Sign(s), "0." & New String("0", p)), 0)
        ' A trailing point is removed, so 3. becomes 3.
        If Len(sValore) > 1 Then
            If Right(sValore, 1) = "." Then
                sValore = Mid(sValore, 1, Len(sValore) - 1)
            End If
        End If
        Fmt = sValore
    End Function


    Public Function GetQBColor(ByRef Rg As Integer) As Short
        Dim i As Object, b As Short, g As Short, r As Short
        Dim Min As Double, ind As Integer, cs As cCIE, csRif As cCIE
        Dim v As Double
        ' -2 passes through unchanged; an exact match among the 16 QBColor values returns its
        ' index, and otherwise the index whose RGB2CIExyz values are nearest by Dist3 wins, with
        ' the first one kept on ties.
        If Rg = -2 Then GetQBColor = -2 : Exit Function
        For i = 0 To 15
            If QBColor(i) = Rg Then GetQBColor = i : Exit Function
        Next
        GetRGB(Rg, r, g, b)
        csRif = RGB2CIExyz(r, g, b)
        Min = BIG
        For i = 0 To 15
            GetRGB(QBColor(i), r, g, b)
            cs = RGB2CIExyz(r, g, b)
            v = Dist3(cs.x, cs.y, cs.z, csRif.x, csRif.y, csRif.z)
            If v < Min Then ind = i : Min = v
        Next
        GetQBColor = ind
    End Function
    Public Function RGB2CIExyz(ByRef R As Short, ByRef G As Short, ByRef B As Short) As cCIE
        ' Each output is a fixed weighted sum of the three channels.
        RGB2CIExyz.x = 0.431 * R + 0.342 * G + 0.178 * B
        RGB2CIExyz.y = 0.222 * R + 0.707 * G + 0.071 * B
        RGB2CIExyz.z = 0.02 * R + 0.13 * G + 0.939 * B
    End Function


    Public Function VB2ACADColor(ByRef VBColor As Short) As Short
        ' Indices 1 to 6 map to the same values as 9 to 14, so each dark and bright pair shares
        ' one target; anything outside 0 to 15 is returned unchanged.
        Select Case VBColor
            Case 0 : Return 250
            Case 15 : Return 7
            Case 7 : Return 9
            Case 8 : Return 8
            Case 9 : Return 5
            Case 10 : Return 3
            Case 11 : Return 4
            Case 12 : Return 1
            Case 13 : Return 6
            Case 14 : Return 2

            Case 1 : Return 5
            Case 2 : Return 3
            Case 3 : Return 4
            Case 4 : Return 1
            Case 5 : Return 6
            Case 6 : Return 2
            Case Else
                Return VBColor
        End Select

    End Function

    Public Function ConvColor(ByRef Colore As Int32) As Int32
        ' Ranges fold wide spans into single indices, so 100 gives 10; a value that no case
        ' matches, such as 256 or a negative number, returns 0 as the function's default.
        Select Case Colore
            Case 10 To 39 : ConvColor = 12
            Case 40 To 69 : ConvColor = 14
            Case 70 To 119 : ConvColor = 10
            Case 120 To 149 : ConvColor = 9
            Case 150 To 199 : ConvColor = 11
            Case 200 To 249 : ConvColor = 13
            Case 250 : ConvColor = 0
            ' 0 = BYBLOCK / 256 = BYLYAER
            Case 7, 255 : ConvColor = 15
            Case 9, 251, 252 : ConvColor = 7
            Case 8, 253, 254 : ConvColor = 8
            Case 5 : ConvColor = 9
            Case 3 : ConvColor = 10
            Case 4 : ConvColor = 11
            Case 1 : ConvColor = 12
            Case 6 : ConvColor = 13
            Case 2 : ConvColor = 14
            Case 0 : ConvColor = 0
        End Select
    End Function

End Module
End Namespace
