' Builds a printable profile sheet of a soil investigation on a VectorDraw canvas. It shows a
' coloured stratigraphic column beside up to four charts of per-layer or per-depth values (NSPT,
' Qc, Vs and a safety factor), with the water table marked. Fill_Matrix_SE must run first: it
' copies the layer data and the chosen series into the module's shared arrays and counts the chart
' slots. Draw_mod then lays out the page header, works out the depth scale Plscala, the depth-0
' line Yop and the slot width, draws the column, and calls DrawGrafico once for each series that
' has data. DrawGrafico reads Plscala, Yop, ProfonditaProva, Hstrato, Y_Titoli_Grafici and Qfalda
' as the other two leave them.
Imports C1.Win.C1FlexGrid
Imports VectorDraw.Geometry
Imports VectorDraw.Professional.vdCollections
Imports VectorDraw.Professional.ActionUtilities
Imports VectorDraw.Professional.vdPrimaries
Imports VectorDraw.Professional.Constants

''' <summary>
''' Modulo grafici
''' </summary>
''' <remarks></remarks>
Module Module_Grafici

    ''' <summary>
    ''' Scala plot prof
    ''' </summary>
    ''' <remarks></remarks>
    Public Plscala As Single


    ''' <summary>
    ''' yop
    ''' </summary>
    ''' <remarks></remarks>
    Public Yop As Single


    ''' <summary>
    ''' Struttura dei QiQs
    ''' </summary>
    ''' <remarks></remarks>
    Public Structure QiQs
        ''' <summary>
        ''' Qi
        ''' </summary>
        ''' <remarks></remarks>
        Public Qi As Single
        ''' <summary>
        ''' Qs
        ''' </summary>
        ''' <remarks></remarks>
        Public Qs As Single
    End Structure

    Public IsPrinting As Boolean

    ''' <summary>
    ''' One entry per water band, indexed from 1. Qi and Qs are the depths in centimetres of its top
    ''' and bottom; both the charts and the column draw every entry.
    ''' </summary>
    Public Qfalda() As QiQs
    ''' <summary>
    ''' Numero grafici
    ''' </summary>
    ''' <remarks></remarks>
    Public NumeroGrafici As Short

    ''' <summary>
    ''' Altezza Strato n cm
    ''' </summary>
    ''' <remarks></remarks>
    Public Hstrato() As Single

    ''' <summary>
    ''' COlor Strato
    ''' </summary>
    ''' <remarks></remarks>
    Public ColorStrato() As Integer

    ''' <summary>
    ''' Texture path for each layer, indexed like Hstrato and passed together with ColorStrato when
    ''' the column draws that layer's rectangle.
    ''' </summary>
    Public PathTexture() As String

    ''' <summary>
    ''' DescrizioneStrato Strato
    ''' </summary>
    ''' <remarks></remarks>
    Public DescrizioneStrato() As String

    ''' <summary>
    ''' Profondita prova x1
    ''' </summary>
    ''' <remarks></remarks>
    Public ProfonditaProva As Short

    ''' <summary>
    ''' Data della prova x1
    ''' </summary>
    ''' <remarks></remarks>
    Public DataProva

    ''' <summary>
    ''' True if falda riscontrata su almeno uin sondaggio
    ''' </summary>
    ''' <remarks></remarks>
    Public FaldaPresente As Boolean

    ''' <summary>
    ''' Record intestazione
    ''' </summary>
    ''' <remarks></remarks>
    Public I_UtenteRiga(5) As String
    ''' <summary>
    ''' Record intestazione
    ''' </summary>
    ''' <remarks></remarks>
    Public I_TitoloRiga2 As String
    ''' <summary>
    ''' Record intestazione
    ''' </summary>
    ''' <remarks></remarks>
    Public I_TitoloRiga1 As String
    ''' <summary>
    ''' Record intestazione
    ''' </summary>
    ''' <remarks></remarks>
    Public I_TitoloRiga3 As String
    ''' <summary>
    ''' Record intestazione
    ''' </summary>
    ''' <remarks></remarks>
    Public I_Localita As String
    ''' <summary>
    ''' Record intestazione
    ''' </summary>
    ''' <remarks></remarks>
    Public I_Committente As String
    ''' <summary>
    ''' Record intestazione
    ''' </summary>
    ''' <remarks></remarks>
    Public I_Cantiere As String
    ''' <summary>
    ''' Record intestazione
    ''' </summary>
    ''' <remarks></remarks>
    Public I_Data As String


    ''' <summary>
    ''' Settings for series 1, read by DrawGrafico: 0 title, 1 marker shape (0 circle, 1 square), 2
    ''' marker colour, 3 segment colour, 4 value labels when -1, 5 drawing mode (1 joined points, 2
    ''' bars), 6 fixed full scale when above 0, 7 bar colour, 8 threshold when above 0. V2p to V4p
    ''' use the same layout.
    ''' </summary>
    Public V1p(8)
    Public V2p(8)
    Public V3p(8)
    Public V4p(8)
    Public V5P(8)
    Public V6P(8)
    Public V7P(8)

    ''' <summary>
    ''' Values of series 1, indexed from 1; an upper bound of 0 makes Draw_mod skip this chart.
    ''' </summary>
    Public v1()
    ''' <summary>
    ''' Row i pairs with v1(i): column 1 is the depth in centimetres where the point sits, column 2
    ''' is the height in centimetres of its bar.
    ''' </summary>
    Public Vz1(,) As Single
    Public v2()
    Public Vz2(,) As Single
    Public v3()
    Public Vz3(,) As Single
    Public v4()
    Public Vz4(,) As Single
    Public V5() As Single
    Public Vz5() As Single
    Public V6() As Single
    Public Vz6() As Single
    Public V7()
    Public Vz7() As Single
    Public ViewSpessoreStrati As Boolean

    ''' <summary>
    ''' Y of the title row above the charts, set by Draw_mod before any DrawGrafico call.
    ''' </summary>
    Public Y_Titoli_Grafici As Single

    ' The drawing page Draw_mod lays the charts on: A4 portrait in centimetres (21 x 29.7).
    Public Printer_ScaleWidth As Single = 21
    Public Printer_ScaleHeight As Single = 29.7

    Public Sub RiempiRettangolo(ByRef canvas As Object, ByRef x1 As Object, ByRef y1 As Object, ByRef x2 As Object, ByRef y2 As Object, ByRef scala As Object, ByRef Picture As Image, Optional ByRef bordato As Boolean = False)

    End Sub

    ''' <summary>
    ''' Returns -1 when Dir$ finds a match for the name and 0 otherwise. A blank name returns 0
    ''' without calling Dir$, and an error from Dir$ is absorbed by On Error Resume Next and also
    ''' gives 0. Since Dir$ takes patterns, a name with wildcards returns -1 if any file matches.
    ''' </summary>
    Public Function FileExists(ByRef FileName As String) As Short
        On Error Resume Next

        If Len(Trim$(FileName)) = 0 Then Exit Function
        Dim I As Short
        I = Len(Dir$(FileName))
        If Err.Number Or I = 0 Then
            FileExists = 0
        Else
            FileExists = -1
        End If
    End Function

    ''' <summary>
    ''' scalaFont
    ''' </summary>
    ''' <param name="df">df</param>
    ''' <param name="canvas">canvas</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ScalaFont(ByVal df As Single, ByRef canvas As Object) As Single

    End Function

    ''' <summary>
    ''' The value passes through a Single temporary, so what was in B reaches a as a Single.
    ''' </summary>
    Public Sub Swap(ByRef a, ByRef B)
        Dim X As Single
        X = B
        B = a
        a = X
    End Sub

    ''' <summary>
    ''' Disegna grafico
    ''' </summary>
    ''' <param name="canvas">canvas</param>
    ''' <param name="DXX">Diametro</param>
    ''' <param name="Xop2">Xop2</param>
    ''' <param name="Yop">Yop</param>
    ''' <param name="V1p">V1p</param>
    ''' <param name="v1">v1</param>
    ''' <param name="Vz1">Vz1</param>
    ''' <param name="canvasVD">canvasVD</param>
    ''' <remarks></remarks>
    Public Sub DrawGrafico(ByRef canvas As Object, ByRef DXX As Single, ByRef Xop2 As Single, ByRef Yop As Single, ByRef V1p() As Object _
                           , ByRef v1() As Object, ByRef Vz1(,) As Single, Optional ByRef canvasVD As Class_VD = Nothing)

        ' Draws one chart in a slot DXX wide starting at Xop2: the title, five scale ticks with
        ' dashed guides, and a line at each layer bottom. Each value is then placed at x = Xop2 +
        ' DXX * value / Scala and y = Yop + depth / Plscala, followed by an optional threshold
        ' line and the water table lines.
        Dim Qs As Single, temp_ppp1 As Single, X4 As Single
        Dim Temp_pp2 As Single, x5 As Single, X6 As Single, x7 As Single
        Dim Temp_pp3 As Single, Temp_pp4 As Single, temp_pp5 As Single, Scala As Single
        Dim CountTick As Single, y As Single, X2 As Short, X3 As Short, X1 As Short, T As String, z As Integer, X As Short
        Dim ni As Single, Q As Single
        Dim a As Single, b As Single, J As Single, K As Single
        ' Colour for the dashed scale guides and the layer lines.
        z = QBColor(7)
        'Zero
        On Error Resume Next

        ' A very low floor, so the loop finds the largest value even when all values are negative.
        Scala = -320000

        'intervallo super e min di x
        For X1 = 1 To UBound(v1)
            If v1(X1) > Scala Then
                Scala = v1(X1)
            End If
        Next

        ' A threshold above every value widens the scale so that its red line still fits inside
        ' the chart.
        If Scala < V1p(8) Then Scala = V1p(8)

        'Disegno grafico
        With canvasVD
            .Forecolor = OpzioniGrafici_Intestazione_FontColor
            .CurrentX = Xop2
            .CurrentY = Y_Titoli_Grafici
            .Fontsize = OpzioniGrafici_TestiFontSize
            .PrintVB(CStr(V1p(0)))

            .CurrentX = Xop2
            .CurrentY = Yop - 0.1 - .TextHeight("A")
            .Forecolor = 0
            .PrintVB("0")

            Dim Ws As Single = DXX / 5
            Temp_pp4 = Xop2

            ' Adds 10% headroom and rounds up to a whole number: a maximum of 23 gives Int(25.3 +
            ' 0.99) = 26. An all-zero series gives 0 unless V1p(6) sets a fixed scale.
            Scala = Int(Scala * 1.1 + 0.99)
            If V1p(6) > 0 Then Scala = V1p(6)

            ' Each of the five ticks is worth Scala / 5, so with Scala 26 the labels read 5.2,
            ' 10.4 and so on up to 26.0.
            CountTick = Scala / 5

            .Fontsize = OpzioniGrafici_TestiFontSize
            ' The position advances before each tick, so ticks fall at Ws through 5 Ws. The
            ' half-step margin in the test stops the loop after the fifth tick despite rounding,
            ' and the last label equals Scala.
            Do While Temp_pp4 <= DXX + Xop2 - Ws * 0.5
                X = X + 1
                Temp_pp4 = Temp_pp4 + Ws
                T = Format(X * CountTick, "#0.0")
                .CurrentX = Temp_pp4
                .CurrentY = Yop - 0.1 - .TextHeight("A")

                .PrintVB(T)
                ' Each dashed guide runs from just above the top line down to the full probe
                ' depth.
                CType(.DwLine(Temp_pp4, Yop - 0.1, Temp_pp4, Yop + ProfonditaProva / Plscala, z), vdFigure).LineType = .Activedocument.LineTypes.DPIDash

            Loop

            .DwLine(Xop2, Yop, Xop2 + DXX, Yop)

            '       Asse prof e strati
            temp_pp5 = Yop
            x5 = .Textwidth("A") * 0.8

            Q = .TextHeight("A")
            ' temp_pp5 tracks the drawn y of each layer bottom, while Temp_pp3 keeps the same
            ' depth in centimetres for the label, which is printed in metres.
            For X2 = 1 To UBound(Hstrato)
                temp_pp5 = Hstrato(X2) / Plscala + temp_pp5
                .DwLine(Xop2, temp_pp5, Xop2 + DXX, temp_pp5, QBColor(7))
                .CurrentX = Xop2
                .CurrentY = temp_pp5 - Q
                Temp_pp3 = Hstrato(X2) + Temp_pp3
                If OpzioniGrafici_EtichetteProfondita = 0 Then
                    T = " (" & VB6_Format(Temp_pp3 / 100, "0.00", "") & ")"
                    .PrintVB(T)
                Else
                    ' With a step set, only bottoms at whole multiples of it get a label: a step
                    ' of 100 with 150 cm layers labels 3.00 but not 1.50.
                    If Temp_pp3 Mod OpzioniGrafici_EtichetteProfondita = 0 Then
                        T = " (" & VB6_Format(Temp_pp3 / 100, "0.00", "") & ")"
                        .PrintVB(T)
                    End If
                End If
            Next
            ' A zero scale would divide by zero below, so the chart stops here with its top axis
            ' and layer lines but no values, threshold, left axis or water lines.
            If Scala = 0 Then Exit Sub

            'disegno % valori
            For X3 = 1 To UBound(Vz1)
                X4 = v1(X3)

                ' Temp_pp2 and temp_ppp1 hold the next point. On the last row they are not updated
                ' and still hold the previous row's look-ahead, which is this row's own point, so
                ' its segment has zero length. With a single row, Temp_pp2 stays 0 and no segment
                ' is drawn.
                If X3 < UBound(Vz1) Then
                    Temp_pp2 = v1(X3 + 1)
                End If
                ' Example: DXX 4, Scala 26 and a value of 13 put the point at Xop2 + 2.
                ni = Xop2 + DXX * X4 / Scala
                J = Xop2 + DXX * Temp_pp2 / Scala
                y = Yop + Vz1(X3, 1) / Plscala
                ' b and a are the top and bottom of the layer band, half the thickness either side
                ' of the mid-depth, so a bar covers exactly the layer it belongs to.
                b = Yop + (Vz1(X3, 1) - Vz1(X3, 2) * 0.5) / Plscala
                a = Yop + (Vz1(X3, 1) + Vz1(X3, 2) * 0.5) / Plscala

                If X3 < UBound(Vz1) Then temp_ppp1 = Yop + Vz1(X3 + 1, 1) / Plscala
                ' Segments join only positive values; a bar needs only its own. A zero value also
                ' gets no marker or label in the checks below.
                If X4 > 0 Then

                    If V1p(5) = 1 And Temp_pp2 > 0 Then
                        .DwLine(ni, y, J, temp_ppp1, CInt(V1p(3)))

                        ' Linea iniziale 
                        If X3 = 1 And V1p(8) = 0 Then
                            ' Without a threshold, the first point is also joined to the chart
                            ' origin at depth 0.
                            .DwLine(Xop2, Yop, ni, y, CInt(V1p(3)))
                        End If
                    End If
                    If V1p(5) = 2 Then
                        ' The bar runs from the left axis to the value, spanning the layer band.
                        .DwRect(Xop2, b, ni, a, 0, V1p(7), "", 0)
                    End If
                End If
                If X4 <> 0 Then
                    X6 = ni
                    ' Shape 0 is a circle of radius x5 and shape 1 a square of side x5. X6 moves
                    ' past the marker so the label starts beside it; any other shape leaves X6 at
                    ' the point.
                    Select Case V1p(1)
                        Case 0
                            .dwCircle(ni, y, x5, 0, CInt(V1p(2)), 0)
                            X6 = ni + x5
                        Case 1
                            .DwRect(ni - x5 * 0.5F, y - x5 * 0.5F, ni + x5 * 0.5F, y + x5 * 0.5F, 0, 0, "", 0)
                            X6 = ni + x5 * 0.5
                    End Select

                End If
                If V1p(4) = -1 And v1(X3) <> 0 Then
                    .Forecolor = 0
                    'PrintVB e' obbligatorio in quanto ci sono problemi sulla stampa
                    .CurrentX = X6
                    .CurrentY = y - Q
                    .PrintVB(" (" & Format(v1(X3), "0.00") & ")")
                End If
                ' Redraws the marker against the threshold: green above it, red when equal or
                ' below.
                If V1p(8) > 0 And X4 > 0 Then
                    If v1(X3) > V1p(8) Then
                        T = ""
                        .dwCircle(ni, y, x5, 0, Color.Green.ToArgb, 0)
                    Else
                        T = ""
                        .dwCircle(ni, y, x5, 0, Color.Red.ToArgb, 0)
                    End If
                    .PrintVB(T)
                End If
            Next X3
            If V1p(8) > 0 Then
                ' Red vertical line at the threshold value, on the same horizontal scale as the
                ' points.
                x7 = Xop2 + DXX * V1p(8) / Scala
                .DwLine(x7, Yop, x7, Yop + ProfonditaProva / Plscala, ColorTranslator.ToOle(Color.Red))
            End If
            .DwLine(Xop2, Yop, Xop2, Yop + ProfonditaProva / Plscala)
            If FaldaPresente Then
                ' Each water band becomes two blue lines across the chart, at its top and bottom
                ' depths.
                For X2 = 1 To UBound(Qfalda)
                    T = Format(Qfalda(X2).Qi, "#0.0")
                    temp_pp5 = Yop + Qfalda(X2).Qi / Plscala
                    temp_ppp1 = Yop + Qfalda(X2).Qs / Plscala
                    .DwLine(Xop2, temp_pp5, Xop2 + DXX, temp_pp5, Color.Blue.ToArgb)
                    .DwLine(Xop2, temp_ppp1, Xop2 + DXX, temp_ppp1, Color.Blue.ToArgb)
                Next X2
            End If

        End With
    End Sub

    ''' <summary>
    ''' intestazione
    ''' </summary>
    ''' <param name="Obj">oggetto</param>
    ''' <param name="COM">risultati</param>
    ''' <param name="Qfalda">risultati</param>
    ''' <param name="Data">data</param>
    ''' <param name="Cantiere">cantiere</param>
    ''' <param name="Localita">localita</param>
    ''' <param name="DXF">dxf</param>
    ''' <remarks></remarks>
    Public Sub Intestazione(ByRef Obj As Object, ByRef COM As String, ByRef Qfalda As Single, ByRef Data As Object, ByRef Cantiere As String, ByRef Localita As String, Optional ByRef DXF As Boolean = False)
        ' Prints a header on Obj with VB-style Print and TAB: a blank line, the client label at
        ' column 24 with its value at column 47, the date from x 13, the location in the same
        ' columns as the client, and a closing blank line.
        Dim TabTitolo, TabDestra As Object
        Dim Residuo As String
        Dim Vincolo As String
        Dim riga As Integer
        Dim V As String
        Dim H As Single
        Dim critico As String
        Dim STR3 As String
        Dim STR36 As String
        Dim STR37 As String
        Dim STR38 As String

        STR36 = "Committente:"
        STR37 = "Data:"
        STR38 = "Cantiere:"
        STR3 = "Località:"
        V = ""
        Residuo = ""
        TabTitolo = 800
        TabDestra = 24
        riga = 12
        critico = ""

        Obj.Print("")
        Obj.CurrentX = 0

        H = Obj.CurrentY

        Obj.Print(TAB(TabDestra), STR36, TAB(TabDestra + 23), Trim$(COM))

        Obj.CurrentX = 13
        Obj.Print(STR37 & VB6_Format(Data, "", ""))
        Obj.Print(TAB(TabDestra), STR3, TAB(TabDestra + 23), Trim$(Localita))
        Obj.Print("")


    End Sub

    ''' <summary>
    ''' Controllo DWGS
    ''' </summary>
    ''' <param name="canvas">canvas</param>
    ''' <param name="canvasVD">Class_Vd</param>
    ''' <param name="Autore">autore</param>
    ''' <param name="Data">data</param>
    ''' <remarks></remarks>
    Public Sub Draw_mod(ByRef canvas As Object, Optional ByRef canvasVD As Class_VD = Nothing, Optional ByRef Autore As String = "", Optional ByRef Data As String = "")

        ' Lays out the sheet from top to bottom on canvasVD, in centimetres: logo and company
        ' lines, a rule, up to four field lines, a second rule, then the depth scale, the chart
        ' slots, the stratigraphic column and the charts. canvas is only passed on to DrawGrafico.
        Dim T As String
        Dim X4 As Single
        Dim V2_ As String
        Dim V As Object

        Dim R As String
        Dim X5 As Single, Q As Single, Xmax As Single, X6 As Single, Y6 As Single
        Dim Prof As Single, Yop1 As Single, X2 As Single, X3 As Single
        Dim X1 As Single, Y As Single
        Dim a As Single, h5 As Single, s As VectorDraw.Professional.vdFigures.vdText
        Dim i As Short, GWidth As Single, GHeight As Single, WLine As Single, ScaleLine As Single
        Dim y1 As Single, GLeft As Single, GTop As Single, wIm As Single, hIm As Single
        Dim SR As System.Drawing.Rectangle
        Dim Scala1 As Single, Scala2 As Single, Scala3 As Single, diam As Single
        Dim b1 As Single, Scala4 As Single, XopN() As Single, Altezza As Single
        Dim Mg As Single, Maxx As Single, Mg_FaldaN As Single, X2_Falda As Single
        Dim Xop3 As Double, Qs_Falda As Single, Qi_Falda As Single
        Dim Cant As Single, Colonna As Short, ProfCorrente As Single
        Dim Xtesto As Single, Ytesto As Single


        V2_ = ""
        ' The thickness labels and the thickness divider in the column are drawn only while this
        ' is set.
        ViewSpessoreStrati = True

        Prof = UBound(Hstrato)

        ' Total probe depth in centimetres, summed from the layer thicknesses. The floor of 1
        ' keeps the depth scale computed below at least 1 for an empty profile.
        ProfonditaProva = 0
        For i = 1 To UBound(Hstrato)
            ProfonditaProva = ProfonditaProva + Hstrato(i)
        Next
        If ProfonditaProva <= 0 Then ProfonditaProva = 1


        ' ScaleLine is the side margin in centimetres and WLine the logo width.
        ScaleLine = 1.5
        GWidth = Printer_ScaleWidth
        GHeight = Printer_ScaleHeight

        canvasVD.FontName = OpzioniGraficiFontNameGenerale
        canvasVD.SetStyle(OpzioniGraficiFontNameGenerale, OpzioniGraficiDatiSocietaFontSize, 0)

        GLeft = ScaleLine
        y1 = 0.5
        WLine = 2.5

        'Disegno logo
        If IO.File.Exists(LogoFileName) Then

            ' With the logo on the right, it sits left of the widest company line, so that text
            ' printed after it still ends inside the right margin: GLeft = 21 - 1.5 - 2.75 -
            ' widest width.
            If LogoPosizione = 1 Then
                Dim maxW As Single = 0.0, w As Single
                For i = 1 To UBound(OpzioniGraficiDatiSocieta)
                    w = canvasVD.Textwidth(OpzioniGraficiDatiSocieta(i))
                    If w > maxW Then maxW = w
                Next
                GLeft = GWidth - ScaleLine - WLine * 1.1 - maxW
            End If
        End If
        canvasVD.dwImage(LogoFileName, GLeft, y1, WLine, Altezza)
        canvasVD.PrintVB("")
        canvasVD.PrintVB("")
        If Len(OpzioniGraficiDatiSocieta(1)) > 0 Then

            canvasVD.Forecolor = OpzioniGraficiDatiSocietaFontColor
            canvasVD.Fontsize = OpzioniGraficiDatiSocietaFontSize
            canvasVD.CurrentX = GLeft + WLine + 0.1
            canvasVD.CurrentY = y1 - Altezza
            canvasVD.PrintVB(OpzioniGraficiDatiSocieta(1).TrimStart)

            If Len(OpzioniGraficiDatiSocieta(2)) > 0 Then
                canvasVD.PrintVB(OpzioniGraficiDatiSocieta(2).TrimStart)
            End If
            If Len(OpzioniGraficiDatiSocieta(3)) > 0 Then
                canvasVD.PrintVB(OpzioniGraficiDatiSocieta(3).TrimStart)
            End If
            If Len(OpzioniGraficiDatiSocieta(4)) > 0 Then
                canvasVD.PrintVB(OpzioniGraficiDatiSocieta(4).TrimStart)
            End If
            canvasVD.Forecolor = 0
        End If

        ' If printing left the cursor above the logo top, the rule is pushed just below y1.
        If canvasVD.CurrentY < y1 Then canvasVD.CurrentY = y1 + 0.1

        canvasVD.DwLine(ScaleLine, canvasVD.CurrentY, GWidth - ScaleLine, canvasVD.CurrentY)

        ' Disegno prove

        canvasVD.CurrentY = canvasVD.CurrentY + canvasVD.TextHeight("A") * 0.5
        canvasVD.CurrentX = ScaleLine


        ' Each field text goes through ShortCodeParse before printing. Y remembers the row where
        ' the last printed field starts; h5 keeps it for the closing text at the end.
        If Len(OpzioniGrafici_FieldText(1)) > 0 Then
            T = OpzioniGrafici_FieldText(1).TrimStart
            V = ShortCodeParse(T)
            canvasVD.Fontsize = OpzioniGrafici_FieldFontSize
            canvasVD.Forecolor = OpzioniGrafici_FieldFontColor

            'Riga relativa alla commessa
            Y = canvasVD.CurrentY

            canvasVD.CurrentX = 2 * ScaleLine
            canvasVD.PrintVB(V)
            canvasVD.PrintVB(" ")
        End If

        If Len(OpzioniGrafici_FieldText(2)) > 0 Then
            T = OpzioniGrafici_FieldText(2).TrimStart
            V = ShortCodeParse(T)
            Y = canvasVD.CurrentY

            canvasVD.PrintVB(V)
            canvasVD.PrintVB(" ")
        End If

        If Len(OpzioniGrafici_FieldText(3)) > 0 Then
            T = OpzioniGrafici_FieldText(3).TrimStart
            V = ShortCodeParse(T)
            Y = canvasVD.CurrentY
            canvasVD.CurrentX = 2 * ScaleLine

            canvasVD.PrintVB(V)
            canvasVD.PrintVB(" ")
        End If

        If Len(OpzioniGrafici_FieldText(4)) > 0 Then
            T = OpzioniGrafici_FieldText(4).TrimStart
            V = ShortCodeParse(T)
            canvasVD.CurrentX = 2 * ScaleLine
            Y = canvasVD.CurrentY

            canvasVD.PrintVB(V)
        End If
        canvasVD.Forecolor = 0

        h5 = Y
        canvasVD.PrintVB("")
        canvasVD.Fontsize = OpzioniGrafici_Intestazione_FontSize
        canvasVD.DwLine(ScaleLine, canvasVD.CurrentY, GWidth - ScaleLine, canvasVD.CurrentY)

        canvasVD.PrintVB("")
        canvasVD.CurrentX = ScaleLine


        Scala2 = 1

        ' Usable width is the page less both margins and five 1 cm gaps, shared among
        ' NumeroGrafici slots (the column plus each series). With three slots, each is (21 - 3 -
        ' 5) / 3 = 4.33 cm.
        Scala4 = (GWidth - ScaleLine * 2) - 5 * Scala2
        diam = Scala4 / NumeroGrafici

        'Distanza iniziale
        Scala3 = ScaleLine - diam
        ReDim XopN(NumeroGrafici)

        ' XopN(0) starts one slot left of the margin, so XopN(1), the column's left edge, lands at
        ' ScaleLine + Scala2 = 2.5.
        XopN(0) = Scala3
        For i = 1 To NumeroGrafici
            XopN(i) = XopN(i - 1) + diam + Scala2
        Next

        Y_Titoli_Grafici = canvasVD.CurrentY
        canvasVD.CurrentX = Cant
        V = vbCrLf
        canvasVD.PrintVB(" ")

        canvasVD.CurrentY = canvasVD.CurrentY + 0.2
        ' Yop is the y of depth 0 for the column and every chart, one text line below the titles.
        Yop = canvasVD.CurrentY + canvasVD.TextHeight("B")

        ' Plscala is the centimetres of depth per drawing unit: the depth divided by the height
        ' left below Yop, rounded up to a whole number. Example: 2000 cm with Yop at 8 leaves 19.7
        ' units, so Plscala = Int(101.5 + 0.99) = 102 and the profile takes about 19.6 units.
        Plscala = Int(ProfonditaProva / (Printer_ScaleHeight - Yop - ScaleLine - 0.5) + 0.99)

        Yop = canvasVD.CurrentY + canvasVD.TextHeight("B")

        canvasVD.Fontsize = OpzioniGrafici_Intestazione_FontSize
        canvasVD.Forecolor = OpzioniGrafici_Intestazione_FontColor

        Dim RR As Single

        Colonna = 1
        'Disegno colonna stratigrafica e successivamente prove

        If OpzioniGrafici_Nascondi_Stratigrafia = 1 Then
            Colonna = 0
            Scala4 = (GWidth - ScaleLine * 2) - 5 * Scala2
            diam = Scala4 / (NumeroGrafici - 1)
        Else
            V = COLONNASTRATIGRAFICA_RES
            canvasVD.CurrentY = Y_Titoli_Grafici
            canvasVD.CurrentX = XopN(1)
            canvasVD.PrintVB(V)
            canvasVD.PrintVB("")

            X6 = Yop
            Q = canvasVD.TextHeight("A")

            'Stampa colonna stratigrafica con spessore cm
            Scala1 = diam / 5
            If Scala1 <= 1 Then Scala1 = 1

            canvasVD.Forecolor = 0

            ProfCorrente = 0

            For i = 1 To UBound(Hstrato)
                ProfCorrente = ProfCorrente + Hstrato(i)
                RR = X6
                ' RR and X6 are the top and bottom y of layer i, stacked down from Yop.
                X6 = RR + Hstrato(i) / Plscala

                canvasVD.DwRect(XopN(1), RR, XopN(1) + Scala1, X6, 0, ColorStrato(i), PathTexture(i), 0)
                X5 = XopN(1) + Scala1 * 0.5
                Y = (RR + X6) * 0.5
                canvasVD.CurrentX = X5
                canvasVD.CurrentY = Y
                canvasVD.PrintVB(CStr(i)).HorJustify = CType(105, VdConstHorJust)

                ' From left to right: X2 to X3 is a 0.5 cm strip for the thickness. X3 to X4 is a
                ' further 0.5 cm for the water table, present only when there is one; otherwise X4
                ' equals X3. X4 to X1 is the description box, ending at the slot's right edge.
                X2 = XopN(1) + Scala1
                X3 = X2 + 0.5
                X4 = X2 + 1
                X1 = X2 + diam - Scala1

                If FaldaPresente = False Then
                    X4 = X3
                End If

                canvasVD.DwRect(X2, RR, X3, X6, 0, Color.White.ToArgb, "", 0)

                If FaldaPresente Then
                    canvasVD.DwRect(X3, RR, X4, X6, 0, Color.White.ToArgb, "", 0)
                End If

                ' Thickness in whole metres. Xtesto and Ytesto offset the insertion point so that
                ' the text, rotated 90 degrees, sits centred in the thickness strip.
                T = Format(Hstrato(i) / 100, "#0")
                b1 = (X2 + X3) * 0.5
                a = (RR + X6) * 0.5
                Xtesto = b1 - canvasVD.TextHeight(T)
                Ytesto = a + canvasVD.Textwidth(T) * 0.5

                ' The rotated label is drawn only if "0" plus the label plus "0" fits within the
                ' layer's drawn height, so thin layers get none.
                If ViewSpessoreStrati And canvasVD.Textwidth("0" & T & "0") < Hstrato(i) / Plscala Then
                    canvasVD.Fontsize = OpzioniGrafici_TestiFontSize
                    canvasVD.PrintVD(T, Xtesto, Ytesto, canvasVD.FontsizeUser, 90, 0, VdConstVerJust.VdTextVerBaseLine, VdConstHorJust.VdTextHorLeft)
                End If

                canvasVD.Fontsize = OpzioniGrafici_TestiFontSize
                ' The top depth 0.00 is written once; every layer then gets its bottom depth in
                ' metres, just above its lower edge.
                If i = 1 Then
                    canvasVD.CurrentX = X2
                    canvasVD.CurrentY = RR
                    canvasVD.PrintVB(" 0.00")
                End If

                canvasVD.CurrentX = X2
                canvasVD.CurrentY = X6 - canvasVD.TextHeight("A")
                canvasVD.PrintVB(" " & Format(ProfCorrente / 100, "0.0"))

                canvasVD.Fontsize = OpzioniGrafici_ColonnaStratigraficaFontsize

                If ViewSpessoreStrati Then
                    canvasVD.DwLine(b1, RR, b1, X6, QBColor(7))

                End If

                canvasVD.DwRect(X4, RR, X1, X6, 0, Color.Transparent.ToArgb(), "", 0)
                ' Stampa Testo Descrizione Strato
                canvasVD.dwPrintToRect(DescrizioneStrato(i), X4 + 0.1, RR + 0.1, X1 - 0.1, X6 - 0.1, canvasVD.FontsizeUser, 0, 0, 0)

            Next i

            ' Uses the X3 and X4 left by the last layer to place the water strip, inset 0.1 cm
            ' each side. Each band is shaded from Qi to Qs with its top depth in metres above it;
            ' the first band also gets a vertical FALDA label centred on it.
            If FaldaPresente And (UBound(Hstrato) > 0) Then
                X2_Falda = X3 + 0.1
                X1 = X4 - 0.1
                b1 = (X2_Falda + X1) * 0.5
                canvasVD.Fontsize = OpzioniGrafici_TestiFontSize

                For i = 1 To UBound(Qfalda)
                    T = Format(Qfalda(i).Qi / 100, "#0.0")
                    Qi_Falda = Yop + Qfalda(i).Qi / Plscala
                    Qs_Falda = Yop + Qfalda(i).Qs / Plscala
                    canvasVD.DwRect(X2_Falda, Qi_Falda, X1, Qs_Falda, 0, 16744576, "", 0)
                    canvasVD.CurrentX = b1 - canvasVD.Textwidth(T) * 0.5
                    canvasVD.CurrentY = Qi_Falda - canvasVD.TextHeight(T)
                    canvasVD.PrintVB(T)
                    canvasVD.CurrentX = b1 - canvasVD.Textwidth(T) * 0.5
                    canvasVD.CurrentY = Qs_Falda
                    If i = 1 Then
                        Xop3 = (Qi_Falda + Qs_Falda) * 0.5
                        Mg_FaldaN = Xop3 + canvasVD.Textwidth("FALDA") * 0.5
                        b1 = (b1 - canvasVD.TextHeight("A") * 0.5)
                        canvasVD.PrintVD("FALDA", b1, Mg_FaldaN, CSng(canvasVD.FontsizeUser), 90, 0, VdConstVerJust.VdTextVerBaseLine, VdConstHorJust.VdTextHorLeft)
                    End If
                Next i

            End If

        End If

        ' Each present series moves Maxx along by one slot plus a gap. With the column shown, the
        ' first chart starts at 2.5 + diam + 1, to the right of the column; with it hidden,
        ' Colonna is 0 for the first chart only.
        Maxx = ScaleLine + Scala2
        If UBound(v1) > 0 Then
            Maxx = Maxx + Colonna * diam + Scala2
            DrawGrafico(canvas, diam, Maxx, Yop, V1p, v1, Vz1, canvasVD)
            Colonna = 1
        End If

        If UBound(v2) > 0 Then
            Maxx = Maxx + Colonna * diam + Scala2
            DrawGrafico(canvas, diam, Maxx, Yop, V2p, v2, Vz2, canvasVD)
            Colonna = 1
        End If

        If UBound(v3) > 0 Then
            Maxx = Maxx + Colonna * diam + Scala2
            DrawGrafico(canvas, diam, Maxx, Yop, V3p, v3, Vz3, canvasVD)
            Colonna = 1
        End If

        If UBound(v4) > 0 Then
            Maxx = Maxx + Colonna * diam + Scala2
            DrawGrafico(canvas, diam, Maxx, Yop, V4p, v4, Vz4, canvasVD)
            Colonna = 1
        End If

        V = ""

        ' Right-aligns V against the right margin, on the row kept in h5.
        canvasVD.CurrentX = GWidth - ScaleLine - canvasVD.Textwidth(V)
        canvasVD.CurrentY = h5
        canvasVD.PrintVB(V)

    End Sub

    Public Sub Fill_Matrix_SE(ByRef grtemp As C1.Win.C1FlexGrid.C1FlexGrid, ByRef ChkVistaFs_Value As Short, ByRef ChkVistaVs_Value As Short, ByRef ChKVistaQc_Value As Short, ByRef ChkVistaNspt_Value As Short, ByRef ChkVistaValori_Value As Short)

        ' Fills the shared arrays from Strato, NstratiGenerale and the checkbox values, where 1
        ' means shown; the safety factor series also reads grtemp. It must run before Draw_mod.
        Dim N As Short, i As Short
        Dim Q As Short, Lt As Single
        Dim LL As String
        On Error Resume Next

        ' Every series starts with an upper bound of 0, so Draw_mod skips any series not filled
        ' below.
        ReDim v1(0), Vz1(0, 0), v2(0), Vz2(0, 0), v3(0), Vz3(0, 0), v4(0), Vz4(0, 0), V5(0), Vz5(0), V6(0), Vz6(0), V7(0), Vz7(0)

        LL = ""

        ' The title names each chosen series, in NSPT, Qc, Vs, Fs order.
        If ChkVistaNspt_Value = 1 Then LL = LL & " " & NSPT_RES
        If ChKVistaQc_Value = 1 Then LL = LL & " " & QC_RES
        If ChkVistaVs_Value = 1 Then LL = LL & " " & VS_RES
        If ChkVistaFs_Value = 1 Then LL = LL & " " & FS_RES

        I_TitoloRiga3 = Lr(469, "Diagrammi") & LL

        ' Index 0 of the layer arrays stays 0; the depth sums below read Hstrato(0) for the first
        ' layer.
        ReDim Hstrato(NstratiGenerale)
        ReDim PathTexture(NstratiGenerale)
        ReDim ColorStrato(NstratiGenerale)
        ReDim DescrizioneStrato(NstratiGenerale)

        ' Starts at 1 for the stratigraphic column's slot; each series with data adds one.
        NumeroGrafici = 1

        Lt = 0
        For i = 1 To NstratiGenerale

            Hstrato(i) = (Strato(i).Qf - Strato(i).Qi) * 100
            DescrizioneStrato(i) = Strato(i).Descrizione
            PathTexture(i) = Strato(i).PathTexture
            ColorStrato(i) = Strato(i).Colore

            Lt = Lt + (Hstrato(i))
        Next i

        ' Fills a single band from the water table depth, converted to centimetres, down to the
        ' bottom of the profile (Lt, the total thickness). It is filled even without water;
        ' FaldaPresente decides whether it is drawn.
        FaldaPresente = Profonditafaldagenerale > 0

        ReDim Qfalda(1)
        Qfalda(1).Qi = Profonditafaldagenerale * 100
        Qfalda(1).Qs = Lt

        '*** is Nspt Checked? ***
        If ChkVistaNspt_Value = 1 Then

            NumeroGrafici = NumeroGrafici + 1

            V1p(0) = NSPT_RES
            ' NSPT uses circle markers and bars (mode 2), with fill and border colours taken from
            ' the options.
            V1p(1) = 0
            V1p(2) = ColorTranslator.ToOle(Color.Blue)
            If ChkVistaValori_Value = 1 Then
                V1p(4) = -1
            Else
                V1p(4) = 0
            End If

            V1p(5) = 2
            V1p(3) = OpzioniGrafici_ColoreRiempimento
            V1p(7) = OpzioniGrafici_ColoreBordo
            Lt = 0
            ' Lt sums the thicknesses above layer i, so Vz1 holds each layer's mid-depth: layers
            ' of 200 and 300 cm give 100 and 350.
            ReDim v1(NstratiGenerale)
            ReDim Vz1(NstratiGenerale, 2)
            For i = 1 To NstratiGenerale
                v1(i) = Strato(i).Numerocolpi
                Lt = Lt + Hstrato(i - 1)
                Vz1(i, 1) = Lt + (Hstrato(i) * 0.5)

                Vz1(i, 2) = Hstrato(i)
            Next i

        End If

        '*** is Qc checked? ***
        If ChKVistaQc_Value = 1 Then

            NumeroGrafici = NumeroGrafici + 1

            V2p(0) = QC_RES + " (kPa)"
            V2p(1) = 0
            V2p(2) = ColorTranslator.ToOle(Color.Blue)
            If ChkVistaValori_Value = 1 Then
                V2p(4) = -1
            Else
                V2p(4) = 0
            End If

            ' Qc uses mode 1, with points joined by segments in the border colour.
            V2p(5) = 1
            V2p(3) = OpzioniGrafici_ColoreBordo

            Lt = 0
            ReDim v2(NstratiGenerale)
            ReDim Vz2(NstratiGenerale, 2)

            For i = 1 To NstratiGenerale
                v2(i) = Strato(i).ResistenzaQc

                Lt = Lt + Hstrato(i - 1)
                Vz2(i, 1) = Lt + (Hstrato(i) * 0.5)
                Vz2(i, 2) = Hstrato(i)
            Next i
        End If

        '*** is Vs checked? ***
        If ChkVistaVs_Value = 1 Then

            NumeroGrafici = NumeroGrafici + 1

            V3p(0) = VS_RES + " (m/s)"
            V3p(1) = 0

            V3p(2) = ColorTranslator.ToOle(Color.Blue)
            If ChkVistaValori_Value = 1 Then
                V3p(4) = -1
            Else
                V3p(4) = 0
            End If

            ' Vs uses bars, like NSPT.
            V3p(5) = 2

            V3p(3) = OpzioniGrafici_ColoreRiempimento
            V3p(7) = OpzioniGrafici_ColoreBordo

            Lt = 0
            ReDim v3(NstratiGenerale)
            ReDim Vz3(NstratiGenerale, 2)
            For i = 1 To NstratiGenerale
                v3(i) = Strato(i).VelocitaVs
                Lt = Lt + Hstrato(i - 1)
                Vz3(i, 1) = Lt + (Hstrato(i) * 0.5)
                Vz3(i, 2) = Hstrato(i)
            Next i

        End If


        '*** is Fs checked? ***
        If ChkVistaFs_Value = 1 Then

            ' Safety factor: lime markers, joined points, an automatic scale, and the regulatory
            ' factor as threshold, so markers turn green or red against it.
            V4p(0) = FATTORESICUREZZA_RES
            V4p(1) = 0
            V4p(2) = ColorTranslator.ToOle(Color.Lime)
            V4p(5) = 1
            V4p(3) = OpzioniGrafici_ColoreBordo
            V4p(6) = 0
            If ChkVistaValori_Value = 1 Then
                V4p(4) = -1
            Else
                V4p(4) = 0
            End If
            V4p(8) = FattoreSicurezzaNormativa
            ' Row 0 of grtemp is skipped as a header. Column 1 is a depth in metres, turned into
            ' centimetres, and column 2 is the value. Bar height is 0, so each row is a single
            ' point, and no slot is added when the grid has only the header row.
            N = grtemp.Rows.Count - 1

            If N > 0 Then

                NumeroGrafici = NumeroGrafici + 1
                ReDim v4(N)
                ReDim Vz4(N, 2)
                For i = 1 To N

                    Vz4(i, 1) = ValR((grtemp(i, 1))) * 100
                    Vz4(i, 2) = 0
                    v4(i) = ValR((grtemp(i, 2)))

                Next i

            End If

        End If

    End Sub

End Module
