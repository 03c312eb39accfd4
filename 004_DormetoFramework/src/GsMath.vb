''' <summary>
''' Provides standalone numeric helpers for plane geometry: degree/radian conversion, minimum and
''' maximum, a fixed-size 2x2 matrix product, a value swap, and the intersection of two infinite
''' lines, each given by two points. No method calls another or keeps state, so they may be called
''' in any order, and array helpers read from index 1 upward.
''' </summary>
Public Class GSMath

    Private Const BIG As Double = 1.0E+30
    Public Function Log10(ByRef x) As Double
        Dim L As Double
        L = Math.Log(x) / Math.Log(10)
        Log10 = L
    End Function

    Public Function Divisione(ByRef v1 As Double, ByRef v2 As Double) As Single
        ' A zero divisor exits before dividing, so the function returns its default value 0.
        If v2 = 0 Then Exit Function
        Divisione = v1 / v2
    End Function

    Public Shared Function Rad(ByRef Angle As Single) As Single
        Rad = Angle * Math.PI / 180
    End Function

    Public Shared Function Degrees(ByRef Angle As Single) As Single
        Degrees = Angle * 180 / Math.PI
    End Function

    Public Function Funrad(ByRef an As Single) As Single
        Funrad = an * Math.PI / 180
    End Function

    Public Shared Function MassimoIntero(ByRef Pr As Single, ByRef Sec As Single) As Short
        If Pr > Sec Then
            ' The Single is converted to Short using banker's rounding, so 2.5 gives 2 and 3.7
            ' gives 4, and values outside -32768 to 32767 raise an overflow.
            MassimoIntero = Pr
        Else
            MassimoIntero = Sec
        End If
    End Function

    Public Shared Function VectorMax(ByRef VV() As Single) As Single
        Dim c As Short
        Dim t As Single, M As Single
        ' The result is the largest absolute value from index 1 upward, so element 0 is ignored,
        ' and it is 0 when the array has no other elements or all are zero; for {9, -5, 3} it is
        ' 5.
        M = 0 : VectorMax = 0
        On Error Resume Next
        For c = 1 To UBound(VV)
            t = Math.Abs(VV(c))
            If t > M Then M = t
        Next c
        VectorMax = M
    End Function

    ''' <summary>
    ''' Computes c = a·B using only indices 1 and 2. c must not be the same array as a or B, because
    ''' zeroing c(i, j) would overwrite an input that is still needed.
    ''' </summary>
    Public Sub ProdMat(ByRef a(,) As Single, ByRef B(,) As Single, ByRef c(,) As Single)
        Dim i, j, k As Short
        For i = 1 To 2
            For j = 1 To 2
                c(i, j) = 0
                For k = 1 To 2
                    c(i, j) = c(i, j) + a(i, k) * B(k, j)
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Because B is Object, it receives a boxed Single, and a receives B's old value converted to
    ''' Single.
    ''' </summary>
    Public Shared Sub Swap(ByRef a As Single, ByRef B As Object)
        Dim Temp
        Temp = B
        B = a
        a = Temp
    End Sub

    Public Shared Function TrafGrRad(ByVal an) As Single
        TrafGrRad = (an * Math.PI) / 180
    End Function

    Public Shared Function TrafRadGr(ByVal an) As Single
        TrafRadGr = (an * 180) / Math.PI
    End Function

    Public Function MinimoAB(ByRef Pr As Single, ByRef Sec As Single) As Single
        If Pr > Sec Then
            MinimoAB = Sec
        Else
            MinimoAB = Pr
        End If
    End Function

    Public Function MaxAB(ByRef a As Single, ByRef B As Single) As Single
        If a > B Then
            MaxAB = a
        Else
            MaxAB = B
        End If
    End Function

    Public Shared Function LINE_INTERSECTION(ByRef x1 As Double,
                                      ByRef y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef X3 As Double,
                                      ByRef Y3 As Double, ByRef x4 As Double, ByRef y4 As Double, ByRef Xi As Double,
                                      ByRef yi As Double) As Boolean
        Dim m1, q1, m2, q2 As Double
        Dim Nessuna As Boolean
        ' If both lines are vertical, they are reported as having no intersection, even when they
        ' coincide.
        If x1 = X2 Then
            If X3 = x4 Then
                Nessuna = True
            Else
                Xi = x1
                ' For x1 = X2 = 2 and a second line through (0,0) and (4,4), this gives Xi = 2 and
                ' yi = 2.
                yi = (y4 - Y3) * (Xi - X3) / (x4 - X3) + Y3
            End If
        Else
            If X3 = x4 Then
                Xi = X3
                yi = (Y2 - y1) * (Xi - x1) / (X2 - x1) + y1
            Else
                ' Each line is rewritten as y = m·x + q.
                m1 = (Y2 - y1) / (X2 - x1)
                q1 = y1 - x1 * m1
                m2 = (y4 - Y3) / (x4 - X3)
                q2 = Y3 - X3 * m2
                If m1 = m2 Then
                    Nessuna = True
                Else
                    ' For y = x and y = -x + 4, Xi = (4 - 0) / (1 + 1) = 2 and yi = 2.
                    Xi = (q2 - q1) / (m1 - m2)
                    yi = Xi * m1 + q1
                End If
            End If
        End If
        ' Returns True when there is no single intersection, and in that case Xi and yi keep their
        ' incoming values.
        LINE_INTERSECTION = Nessuna
    End Function
End Class
