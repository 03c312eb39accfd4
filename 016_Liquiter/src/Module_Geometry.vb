Module Module_Geometry

    ''' <summary>
    ''' Intersects segment A-B with segment C-D in the XY plane and interpolates Z along A-B.
    ''' trovato becomes 1 only on a hit; otherwise Px, Py and Pz are left untouched.
    ''' </summary>
    Sub Inters(ByRef Ax As Double, ByRef Ay As Double, ByRef az As Double, ByRef bx As Double, ByRef By As Double, ByRef bz As Double, ByRef Cx As Double, ByRef Cy As Double, ByRef dx As Double, ByRef dy As Double, ByRef Px As Double, ByRef Py As Double, ByRef Pz As Double, ByRef trovato As Short)
        Dim r As Double, S As Double
        trovato = 0
        ' A zero denominator means parallel or degenerate segments, and the divisions below would
        ' divide by zero.
        If (bx - Ax) * (dy - Cy) - (By - Ay) * (dx - Cx) = 0.0# Then Exit Sub
        ' r is the position along A-B and S the position along C-D. Example: A(0,0) B(2,0) C(1,-1)
        ' D(1,1) give denominator 4, r=0.5, S=0.5, P=(1,0).
        r = ((Ay - Cy) * (dx - Cx) - (Ax - Cx) * (dy - Cy)) / ((bx - Ax) * (dy - Cy) - (By - Ay) * (dx - Cx))
        S = ((Ay - Cy) * (bx - Ax) - (Ax - Cx) * (By - Ay)) / ((bx - Ax) * (dy - Cy) - (By - Ay) * (dx - Cx))
        ' The bounds are strict, so segments that meet only at an endpoint are not reported.
        If r > 0.0# And r < 1.0# And S > 0.0# And S < 1.0# Then
            trovato = 1
            Px = Ax + r * (bx - Ax)
            Py = Ay + r * (By - Ay)
            Pz = az + r * (bz - az) : Exit Sub
        End If
    End Sub
    Function SEGMENT_INTERSECT(ByRef x1 As Double, ByRef y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef X3 As Double, ByRef Y3 As Double, ByRef x4 As Double, ByRef y4 As Double) As Boolean
        ' Two vertical or two horizontal segments fall through and return False, even when they
        ' overlap.
        If (x1 = X2 And X3 = x4 Or y1 = Y2 And Y3 = y4) Then
        Else
            Dim TEST1 As Boolean
            If x1 = X2 Then
                TEST1 = (X3 <= x1 And x4 >= x1 Or X3 >= x1 And x4 <= x1) 'OR TEST (ON COLINEAR)SEPARARE I TESTI
            ElseIf y1 = Y2 Then
                TEST1 = (Y3 <= y1 And y4 >= y1 Or Y3 >= y1 And y4 <= y1) 'OR TEST (ON COLINEAR)SEPARARE I TESTI
            Else
                TEST1 = ((X3 - x1) * (Y2 - y1) >= (Y3 - y1) * (X2 - x1) And (x4 - x1) * (Y2 - y1) <= (y4 - y1) * (X2 - x1) Or (X3 - x1) * (Y2 - y1) <= (Y3 - y1) * (X2 - x1) And (x4 - x1) * (Y2 - y1) >= (y4 - y1) * (X2 - x1))
            End If
            Dim TEST2 As Boolean
            If X3 = x4 Then
                TEST2 = (x1 <= X3 And X2 >= X3 Or x1 >= X3 And X2 <= X3)  'OR TEST (ON COLINEAR)SEPARARE I TESTI
            ElseIf Y3 = y4 Then
                TEST2 = (y1 <= Y3 And Y2 >= Y3 Or y1 >= Y3 And Y2 <= Y3)  'OR TEST (ON COLINEAR)SEPARARE I TESTI
            Else
                TEST2 = ((x1 - X3) * (y4 - Y3) >= (y1 - Y3) * (x4 - X3) And (X2 - X3) * (y4 - Y3) <= (Y2 - Y3) * (x4 - X3) Or (x1 - X3) * (y4 - Y3) <= (y1 - Y3) * (x4 - X3) And (X2 - X3) * (y4 - Y3) >= (Y2 - Y3) * (x4 - X3))
            End If
            ' Each segment must straddle the other's line. Either test alone also accepts
            ' crossings beyond a segment end.
            Return TEST1 And TEST2
        End If
    End Function
    ''' <summary>
    ''' Intersects the infinite lines through 1-2 and 3-4. True means there is no single point (both
    ''' lines vertical, or equal slopes including coincident lines), and xi, yi are left unchanged.
    ''' False means xi, yi hold the point.
    ''' </summary>
    Function LINE_INTERSECTION(ByRef x1 As Double, ByRef y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef X3 As Double, ByRef Y3 As Double, ByRef x4 As Double, ByRef y4 As Double, ByRef xi As Double, ByRef yi As Double) As Boolean
        Dim m1 As Double, m2 As Double, c1 As Double, c2 As Double
        If x1 = X2 Then 'TEST X VERTICAL
            If X3 = x4 Then ' IF LINES ARE VERTICAL, NO SOLUTION
                Return True 'QUESTA è LA CONDIZIONE DI RITORNO DI LINE_INTERSECTION
            End If
            xi = x1 'QUESTA VALE SE NON è LA TEST YES
            yi = (y4 - Y3) * (xi - X3) / (x4 - X3) + Y3 'QUESTA VALE SE NON è LA TEST YES
        ElseIf X3 = x4 Then 'TEST X VERTICAL 2
            xi = X3 ' SE TEST YES
            yi = (Y2 - y1) * (xi - x1) / (X2 - x1) + y1 ' SE TEST YES
        Else
            m1 = (Y2 - y1) / (X2 - x1) ' SE TEST NO FOR BOTH I CALCOLI SOTTOSTANTI
            c1 = y1 - x1 * m1       'SE TEST NO FOR BOTH  I CALCOLI SOTTOSTANTI
            m2 = (y4 - Y3) / (x4 - X3) ' SE TEST NO FOR BOTH  I CALCOLI SOTTOSTANTI
            c2 = Y3 - X3 * m2   ' SE TEST NO FOR BOTH  I CALCOLI SOTTOSTANTI: SE AQUESTO PUNTO TEST LINEE PARALLELE YES RITORNA TRUE
            If m1 = m2 Then 'PARALLEL LINES
                Return True
            Else
                ' Example: y=x and y=-x+2 give m1=1, c1=0, m2=-1, c2=2, so xi=2/2=1 and yi=1.
                xi = (c2 - c1) / (m1 - m2)   'SE TEST NO FOR BOTH     CALCOLI SOTTOSTANTI
                yi = xi * m1 + c1          'SE TEST NO FOR BOTH     CALCOLI SOTTOSTANTI
            End If
        End If
    End Function

End Module
