' Defines the value types for coordinates and bounding boxes used by the drawing code, and a
' logger that appends timestamped lines to a daily file. The coordinate structures convert into
' one another by copying x and y, and Box grows from coordinates after starting at the BIG
' sentinels. The logger writes only while the module-level dcTemp exists and has DebugOn set.
Imports System.IO

Namespace DormeToCad
' ========== COORDINATE ========= 26 Agosto 2005
<Serializable()> Public Structure Coord
    Dim x As Double
    Dim y As Double
    Dim z As Double
    Dim Xs As Single
    Dim Ys As Single
    ''' <summary>
    ''' Only x and y are read, and text with no comma leaves the value unchanged. The numbers are
    ''' read with the point as decimal separator whatever the culture: "1.5,2" gives x = 1.5.
    ''' </summary>
    Sub FromString(ByVal t As String)
        Dim tk() As String = t.Split(",")
        If tk.Length = 1 Then Return
        x = Double.Parse(tk(0), Globalization.CultureInfo.InvariantCulture)
        If tk.Length > 1 Then y = Double.Parse(tk(1), Globalization.CultureInfo.InvariantCulture)
    End Sub
End Structure

<Serializable()> Public Structure Coord2
    Dim x As Double
    Dim y As Double
    Dim t As Integer

    Function ToCoord() As Coord
        Dim c As Coord
        ' CInt rounds to the nearest whole number with ties to even, so x = 2.5 becomes 2 and 3.5
        ' becomes 4; z, Xs and Ys stay zero.
        c.x = CInt(x)
        c.y = CInt(y)
        Return c
    End Function
    ''' <summary>
    ''' Changes this instance and returns a boxed copy of it as Object.
    ''' </summary>
    Function FromPoint(ByVal _x As Double, ByVal _y As Double) As Object
        x = _x
        y = _y
        Return Me
    End Function
End Structure

<Serializable()> Public Structure Coord3
    Dim x As Double
    Dim y As Double
    Dim z As Double
    Dim t As Double
    Dim m As String
    Dim cs As Coord ' Coordinate system

    Function ToCoord2() As Coord2
        Dim c As Coord2
        ' Only x and y are copied; t stays 0, and z, m and cs are dropped.
        c.x = x
        c.y = y
        Return c
    End Function
    Function ToCoord() As Coord
        Dim c As Coord
        c.x = CInt(x)
        c.y = CInt(y)
        Return c
    End Function
End Structure

Public Structure Box
    Dim Max As Coord
    Dim Min As Coord
    ''' <summary>
    ''' Only x and y are checked, so z keeps whatever Init or FromRectangleF set; without Init, the
    ''' zero defaults keep the origin inside the box.
    ''' </summary>
    Sub EvaluateCoord(ByVal c As Coord)
        If c.x < Min.x Then Min.x = c.x
        If c.y < Min.y Then Min.y = c.y
        If c.x > Max.x Then Max.x = c.x
        If c.y > Max.y Then Max.y = c.y
    End Sub
    Sub Init()
        Max.x = -BIG
        Max.y = -BIG
        Max.z = -BIG
        Min.x = BIG
        Min.y = BIG
        Min.z = BIG
    End Sub
    ''' <summary>
    ''' Max takes Right and Bottom and Min takes Left and Top, so a rectangle with a positive size
    ''' gives Min below Max on both axes.
    ''' </summary>
    Sub FromRectangleF(ByVal r As RectangleF)
        Max.x = r.Right
        Max.y = r.Bottom
        Max.z = 0
        Min.x = r.Left
        Min.y = r.Top
        Min.z = 0
    End Sub
    Function ToRectangleF() As RectangleF
        Dim r As New RectangleF(Min.x, Min.y, Width, Height)
        Return r
    End Function
    ''' <summary>
    ''' Abs keeps the size positive even when Min exceeds Max, as after Init with no coordinates,
    ''' where the width is 2E+30.
    ''' </summary>
    Function Width() As Double
        Return Math.Abs(Max.x - Min.x)
    End Function
    Function Height() As Double
        Return Math.Abs(Max.y - Min.y)
    End Function
End Structure

Public Class _Logger
    Public FileName As String
    Public Sub New()
        'FOR DEVELOPMENT PURPOSES
        If dcTemp IsNot Nothing AndAlso dcTemp.DebugOn = False Then Exit Sub
        ' One file per day in the application base folder, with the date as yyyyMMdd in the name.
        FileName = AppDomain.CurrentDomain.BaseDirectory & "\DirectCad_" & Date.Now.ToString("yyyyMMdd") & ".log"
        Info("== Application Thread Started")
    End Sub
    Private Function IsAppend() As Boolean
        If File.Exists(FileName) Then Return True
        Return False
    End Function
    Private Sub Add(ByVal tipo As String, ByVal msg As String)
        ' Writes only when dcTemp exists with DebugOn set; any exception while opening or writing
        ' is swallowed, so logging never stops the caller.
        If dcTemp Is Nothing Then Exit Sub
        If dcTemp.DebugOn = False Then Exit Sub
        Try
            ' IsAppend makes the first write of the day create the file and later writes append to
            ' it.
            Using sw As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(FileName, IsAppend)
                sw.WriteLine(Date.Now.ToString("hh:mm:ss:fff") & "|" & tipo & "|" & msg)
                sw.Close()
            End Using
        Catch ex As Exception

        End Try
    End Sub
    Public Sub Info(ByVal msg As String)
        Add("INF", msg)
    End Sub
    Public Sub Debug(ByVal msg As String)
        Add("DBG", msg)
    End Sub
    Public Sub Warn(ByVal msg As String)
        Add("WRN", msg)
    End Sub
    Public Sub Err(ByVal msg As String)
        Add("ERR", msg)
    End Sub
End Class
End Namespace
