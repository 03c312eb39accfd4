' Copies a project's data between `_currentProject` and the input controls, and draws its
' trapezoidal cross-section on the CAD canvas. `NewFile` swaps in a fresh project and calls
' `CaricaDati` to fill the controls. `SalvaDati` writes every control back into the project and
' reports whether the key geometry is usable. `DrawAll` reads only `_currentProject.Geometria`, so
' the drawing shows edited values only after `SalvaDati` has run. `DrawAll` stores the profile and
' seepage-line points in `_profileX`/`_profileY` and `_auxiliaryX`/`_auxiliaryY`, and labels them
' through `QuotaV`, `QuotaH` and `QuotaAngle`. Localisation images travel as PNG byte arrays
' through `ConvertImageToByte` and `ConvertByteToImage`.
Imports Dormeto.xDirectCad
Imports Dormeto.xDirectCad.DormeToCad.Objects
Imports Dormeto.xDirectCad.DormeToCad.DirectCAD
Imports Dormeto.xDirectCad.geom
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Partial Public Class MDI
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' With New1 True the save prompt is skipped entirely; otherwise the reset goes ahead unless
    ''' the user cancels the prompt.
    ''' </summary>
    Private Sub NewFile(Optional ByVal New1 As Boolean = False)
        If New1 = True OrElse ShowMsgSaveBeforeClose() <> DialogResult.Cancel Then
            C1DockingTab1.SelectedIndex = 0
            ' The flags are cleared before the new project is created, so the empty project starts
            ' as unmodified and `CaricaDati` can set `_isLoaded` for its own duration.
            _hasUnsavedChanges = False
            _isLoaded = False
            _currentProject = New ClassProgetto
            GsControlWebBrowser1.NavigateUrl("")
            ' Fills every control from the freshly constructed project's default values.
            CaricaDati()
        End If
    End Sub

    ''' <summary>
    ''' carica dati nei controlli dedicati
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CaricaDati()

        _isLoaded = True 'proprieta' di caricamento, mette il programma nello stato di caricamento per cui evita di verificare le modifiche

        'DATI LOCALIZZAZIONE
        With UserControlLocalizzazione1
            .TbDescrizioneZona.Text = _currentProject.Localizzazione.DescrizioneZona
            .TbLatitudine.Text = CStr(_currentProject.Localizzazione.Latitudine)
            .TbLongitudine.Text = CStr(_currentProject.Localizzazione.Longitudine)
            .TbAltitudine.Text = CStr(_currentProject.Localizzazione.Altitudine)
        End With



        'Carica immagine localizzazione
        If _currentProject.Localizzazione.ImageByte IsNot Nothing AndAlso UBound(_currentProject.Localizzazione.ImageByte) > 0 Then
            ' The image is restored only when the array has at least two bytes (UBound > 0), so
            ' the one-byte placeholder that `SalvaDati` stores when no view was captured is
            ' skipped here.
            GsControlWebBrowser1.setImage(ConvertByteToImage(_currentProject.Localizzazione.ImageByte))

            ' `LocalizzazioneImage` is read back from the browser control rather than taken from
            ' the decoded bytes, so it matches what `SalvaDati` would later capture.
            LocalizzazioneImage = GsControlWebBrowser1.getImage()


            ' Marking the view as captured makes the next `SalvaDati` re-encode this image instead
            ' of replacing it with the placeholder.
            GsControlWebBrowser1.VistaCatturata = True
        End If

        'DATI GENERALI
        With UserControlDatiGenerali2
            .TbDescrizione.Text = _currentProject.DatiGenerali.Descrizione
            .TbAccMax.Text = CStr(_currentProject.DatiGenerali.Amax)
            .TbCoeffSiSmOrizz.Text = CStr(_currentProject.DatiGenerali.CoeffSismaH)
            .TbCoeffSiSmaVert.Text = CStr(_currentProject.DatiGenerali.CoeffSismaV)

            .TB_FS_SP.Text = CStr(_currentProject.DatiGenerali.CoeffSicurezza.SerbatoioPieno)
            .TB_FS_SV.Text = CStr(_currentProject.DatiGenerali.CoeffSicurezza.SerbatoioVuoto)
            .TB_FS_SRS.Text = CStr(_currentProject.DatiGenerali.CoeffSicurezza.SerbatoioRapidamenteSvuotato)
            .TB_FS_SF.Text = CStr(_currentProject.DatiGenerali.CoeffSicurezza.Sifonamento)

            ' The stored `Normativa` is the combo's item index, as `SalvaDati` writes it back, so
            ' reordering the combo items changes the meaning of saved projects.
            .CmbNormativa.SelectedIndex = _currentProject.DatiGenerali.Normativa
        End With

        'GEOMETRIA

        With UserControlGeometria2
            .TBRS.Text = CStr(_currentProject.Geometria.RsValue)
            .TBPianoCampagna.Text = CStr(_currentProject.Geometria.PianoCampagnaLivello)

            .TBb1.Text = CStr(_currentProject.Geometria.LarghezzaCoronamentoB1)
            .TBH.Text = CStr(_currentProject.Geometria.AltezzaMassimoInvasoH)
            .TBFranco.Text = CStr(_currentProject.Geometria.FrancoF)

            .TBAngoloMonte.Text = CStr(_currentProject.Geometria.InclinazioneMonteAlfa)
            .TBAngoloValle.Text = CStr(_currentProject.Geometria.InclinazionevalleBeta)

            .TBPUVSaturo.Text = CStr(_currentProject.Geotech.Gamma_s)
            .TBPUVAcqua.Text = CStr(_currentProject.Geotech.Gamma_w)
            .TBPUVAsciutto.Text = CStr(_currentProject.Geotech.Gamma_a)
            .TBFiCD.Text = CStr(_currentProject.Geotech.FrictionAngle)
            .TBFiCU.Text = CStr(_currentProject.Geotech.UndrainedFrictionAngle)
            .TBCoesioneCD.Text = CStr(_currentProject.Geotech.Coesione)
            .TBCoesioneCU.Text = CStr(_currentProject.Geotech.UndrainedCohesion)

            .TBPermeabilitaVert.Text = CStr(_currentProject.Permeabilita.VerticalPermeability)
            .TBPermeabilitaOrizz.Text = CStr(_currentProject.Permeabilita.HorizontalPermeability)
            .TBCostanteBling.Text = CStr(_currentProject.Permeabilita.PermeabilityCoefficient)
        End With

        ' Cleared only after every control has been filled, so the text changes made above are not
        ' taken as user edits.
        _isLoaded = False

    End Sub

    ''' <summary>
    ''' The return type is Object, so callers such as `SalvaDati` must cast the result to Byte();
    ''' the image is always encoded as PNG whatever its source format.
    ''' </summary>
    Public Function ConvertImageToByte(ByVal myimage As Image)
        Dim xms As New MemoryStream()
        myimage.Save(xms, ImageFormat.Png)
        Return xms.ToArray()
    End Function

    Public Function ConvertByteToImage(ByVal mybytearray As Byte()) As Object

        ' The stream is not closed here, because `Image.FromStream` needs its stream open for the
        ' lifetime of the returned image.
        Dim ms As New MemoryStream(mybytearray)
        Return DirectCast(Image.FromStream(ms), Image)

    End Function

    ''' <summary>
    ''' Salva i dati dei vari controlli nella struttura della classe
    '''  true = salvataggio effettuato
    ''' </summary>
    ''' <remarks></remarks>
    Public Function SalvaDati() As Boolean

        ' Starts False, and the early Exit Function below returns this default, so only the final
        ' line reports success.
        Dim Validato As Boolean
        'DATI LOCALIZZAZIONE
        With UserControlLocalizzazione1
            _currentProject.Localizzazione.DescrizioneZona = .TbDescrizioneZona.Text
            ' Empty or non-numeric text gives 0, as ValR does for the other fields, so it does not
            ' stop SalvaDati; ClassPub.Valr keeps the coordinates in double precision.
            _currentProject.Localizzazione.Longitudine = ClassPub.Valr(.TbLongitudine.Text)
            _currentProject.Localizzazione.Latitudine = ClassPub.Valr(.TbLatitudine.Text)
            _currentProject.Localizzazione.Altitudine = ClassPub.Valr(.TbAltitudine.Text)

            If GsControlWebBrowser1.VistaCatturata = True Then
                ' `getImage()` is called twice, once for the stored bytes and once for
                ' `LocalizzazioneImage`.
                _currentProject.Localizzazione.ImageByte = CType(ConvertImageToByte(GsControlWebBrowser1.getImage()), Byte())
                LocalizzazioneImage = GsControlWebBrowser1.getImage()
            Else
                ' A one-element array marks "no image"; `CaricaDati` ignores it because its UBound
                ' is 0.
                _currentProject.Localizzazione.ImageByte = New Byte(0) {}
                LocalizzazioneImage = Nothing
            End If
        End With

        'DATI GENERALI
        With UserControlDatiGenerali2

            _currentProject.DatiGenerali.Descrizione = .TbDescrizione.Text
            _currentProject.DatiGenerali.Amax = ValR(.TbAccMax.Text)
            _currentProject.DatiGenerali.CoeffSismaH = ValR(.TbCoeffSiSmOrizz.Text)
            _currentProject.DatiGenerali.CoeffSismaV = ValR(.TbCoeffSiSmaVert.Text)

            ' Stores the combo index as is, so with no selection the value is -1, which
            ' `CaricaDati` assigns back to `SelectedIndex` on reload.
            _currentProject.DatiGenerali.Normativa = .CmbNormativa.SelectedIndex

            _currentProject.DatiGenerali.CoeffSicurezza.SerbatoioPieno = ValR(.TB_FS_SP.Text)
            _currentProject.DatiGenerali.CoeffSicurezza.SerbatoioVuoto = ValR(.TB_FS_SV.Text)
            _currentProject.DatiGenerali.CoeffSicurezza.SerbatoioRapidamenteSvuotato = ValR(.TB_FS_SRS.Text)
            _currentProject.DatiGenerali.CoeffSicurezza.Sifonamento = ValR(.TB_FS_SF.Text)

        End With

        ' GEOMETRIA
        With UserControlGeometria2
            ' `LineaSaturazioneTraslazioneSinistra`, which `DrawAll` reads, is not among these
            ' fields and keeps whatever value the project already holds.
            _currentProject.Geometria.RsValue = ValR(.TBRS.Text)
            _currentProject.Geometria.LarghezzaCoronamentoB1 = ValR(.TBb1.Text)
            _currentProject.Geometria.AltezzaMassimoInvasoH = ValR(.TBH.Text)
            _currentProject.Geometria.FrancoF = ValR(.TBFranco.Text)
            _currentProject.Geometria.InclinazioneMonteAlfa = ValR(.TBAngoloMonte.Text)
            _currentProject.Geometria.InclinazionevalleBeta = ValR(.TBAngoloValle.Text)
            _currentProject.Geometria.PianoCampagnaLivello = ValR(.TBPianoCampagna.Text)

        End With


        With _currentProject.Geotech
            ' Geotechnical and permeability values are also read from the geometry control, though
            ' they are stored in separate project sections.
            .Gamma_s = ValR(UserControlGeometria2.TBPUVSaturo.Text)
            .Gamma_w = ValR(UserControlGeometria2.TBPUVAcqua.Text)
            .Gamma_a = ValR(UserControlGeometria2.TBPUVAsciutto.Text)
            .FrictionAngle = ValR(UserControlGeometria2.TBFiCD.Text)
            .UndrainedFrictionAngle = ValR(UserControlGeometria2.TBFiCU.Text)
            .Coesione = ValR(UserControlGeometria2.TBCoesioneCD.Text)
            .UndrainedCohesion = ValR(UserControlGeometria2.TBCoesioneCU.Text)
        End With

        With _currentProject.Permeabilita
            .HorizontalPermeability = ValR(UserControlGeometria2.TBPermeabilitaOrizz.Text)
            .VerticalPermeability = ValR(UserControlGeometria2.TBPermeabilitaVert.Text)
            .PermeabilityCoefficient = ValR(UserControlGeometria2.TBCostanteBling.Text)
        End With

        ' Every field has already been written to the project at this point, so a False result
        ' still leaves the project holding the invalid values. Non-short-circuit And evaluates all
        ' four tests; a crown width of 0 alone is enough to fail.
        If _currentProject.Geometria.LarghezzaCoronamentoB1 > 0 And _currentProject.Geometria.AltezzaMassimoInvasoH > 0 _
        And _currentProject.Geotech.Gamma_a > 0 And _currentProject.Geotech.FrictionAngle > 0 Then
        Else
            ' Leaving here returns the Boolean default, False.
            Exit Function
        End If

        Validato = True
        Return Validato

    End Function

    Public Sub DrawAll()
        ' These literals are overwritten straight away by the With block below, so they never
        ' reach the drawing.
        Dim Franco As Single = 2
        Dim b1 As Single = 6
        Dim RS As Single = 20
        Dim h As Single = 24
        Dim Alfa As Single = 35
        Dim beta As Single = 45
        Dim lineasat As Single = 6
        Dim Piano_campagna As Double = 4

        With _currentProject.Geometria
            Franco = .FrancoF
            b1 = .LarghezzaCoronamentoB1
            RS = .RsValue
            ' The drawn height includes the freeboard: for example, a maximum water height of 22
            ' plus a freeboard of 2 gives h = 24.
            h = .AltezzaMassimoInvasoH + Franco
            Alfa = .InclinazioneMonteAlfa
            beta = .InclinazionevalleBeta
            lineasat = .LineaSaturazioneTraslazioneSinistra
            Piano_campagna = .PianoCampagnaLivello
        End With

        ' Only the magnitude of the ground level is used, so -4 and 4 draw the same line.
        Piano_campagna = Math.Abs(Piano_campagna)

        If Canvas1.ActiveDocument IsNot Nothing Then

            Dim zoom_start As Boolean = False

            ' Zoom-to-fit happens only when the canvas was empty before this redraw, so later
            ' redraws keep the user's current view.
            If Canvas1.ActiveDocument.Entities.Count = 0 Then
                zoom_start = True
            End If
            Canvas1.ActiveDocument.NewDocument(True)
            Canvas1.ActiveDocument.PenWidth = 1
            Canvas1.ActiveDocument.ShowRulers = True
            Dim X(5) As Single
            Dim Y(5) As Single

            ' These are the horizontal runs of the two slopes: with h = 24 and Alfa = 45 the run
            ' is dx1 = 24, and with Alfa = 35 it is about 34.28.
            Dim dx1 As Single = h / Math.Tan(ToRadians(Alfa))
            Dim dx2 As Single = h / Math.Tan(ToRadians(beta))

            ' Index 0 is unused, and points 1 to 5 are traced left to right. With RS=20, dx1=24,
            ' b1=6, dx2=24, X = 0, 20, 44, 50, 74 and Y = 0, 0, 24, 24, 0.
            X(1) = 0
            Y(1) = 0
            X(2) = X(1) + RS
            Y(2) = Y(1)
            X(3) = X(2) + dx1
            Y(3) = Y(2) + h
            X(4) = X(3) + b1
            Y(4) = Y(3)
            X(5) = X(4) + dx2
            Y(5) = Y(2)

            ' (a, b) is where the downstream slope sits Piano_campagna below the crown, and c is
            ' 70% of the way across that slope. With the numbers above and a ground level of 4,
            ' a=54, b=20 and c=66.8.
            Dim a As Double = X(4) + Piano_campagna / Math.Tan(ToRadians(beta))
            Dim b As Double = Y(4) - Piano_campagna
            Dim c As Double = X(4) + (X(5) - X(4)) * 0.7

            ' Arrays are reference types, so these fields share the same array objects as X and Y
            ' rather than copies.
            _profileX = X
            _profileY = Y

            Dim i As Integer

            'SINISTRA
            For i = 1 To UBound(X) - 2
                ' For i = 1 to 3 this draws the base from X1 to X2, the upstream slope and the
                ' crown; the downstream slope is drawn separately below.
                Canvas1.ActiveDocument.AddLine(X(i), Y(i), X(i + 1), Y(i + 1), Color.Black)
            Next i

            If Piano_campagna = 0 Then
                Canvas1.ActiveDocument.AddLine(X(4), Y(4), X(5), Y(5), Color.Black)
            Else
                Dim t, u, Px, Py As Single
                ' The downstream slope is intersected with a horizontal line at height b. Above
                ' the crossing the slope is drawn solid, below it dashed, and when t or u falls
                ' outside 0..1 no downstream slope is drawn. With the sample numbers the crossing
                ' is (54, 20) with t ≈ 0.167.
                Intersezionirette(X(4), Y(4), X(5), Y(5), X(4), b, X(5), b, Px, Py, t, u)
                If t >= 0 And t <= 1 And u >= 0 And u <= 1 Then
                    Canvas1.ActiveDocument.AddLine(X(4), Y(4), Px, Py, Color.Black)
                    Canvas1.ActiveDocument.AddLine(Px, Py, X(5), Y(5), Color.Black).DashStyle = Drawing2D.DashStyle.Dash
                End If
            End If
            ' The body's footprint from the upstream toe to the downstream toe is drawn dashed,
            ' while the base line drawn above stops at X2.
            Canvas1.ActiveDocument.AddLine(X(2), Y(2), X(5), Y(5), Color.BlueViolet).DashStyle = Drawing2D.DashStyle.Dash

            ' QHL is the water level (crown minus freeboard), and QHLT is where that level meets
            ' the upstream slope. With X3=44, F=2 and Alfa=45 this gives QHL=22 and QHLT=42.
            Dim QHL As Double = Y(3) - Franco
            Dim QHLT As Double = X(3) - Franco / Math.Tan(ToRadians(Alfa))

            Canvas1.ActiveDocument.AddPoint(QHLT, QHL, Color.Red, 0.1F)
            Canvas1.ActiveDocument.AddLine(X(1), QHL, QHLT, QHL, Color.Blue).Colore = Color.Blue

            Dim XB(5) As Double
            Dim YB(5) As Double
            ' The polygon runs from the left edge at water level, down to the origin, along to the
            ' upstream toe, up to the waterline point and back to the start; index 5 is left at
            ' zero.
            XB(0) = X(1)
            YB(0) = QHL
            XB(1) = X(1)
            YB(1) = Y(1)
            XB(2) = X(2)
            YB(2) = Y(2)
            XB(3) = QHLT
            YB(3) = QHL
            XB(4) = X(1)
            YB(4) = QHL
            Dim PlD As GCadPoligon = Canvas1.ActiveDocument.AddPolyGon(XB, YB, Color.Blue)
            PlD.BorderWidth = 1
            PlD.FillMode = ClassEnum.EnumFill.Gradient
            PlD.GradientColor1 = Color.Blue
            PlD.GradientColor2 = Color.White
            PlD.GradientMode = LinearGradientMode.Horizontal


            ' The label height follows `_scaleFactor`, like the other texts, so it scales with the
            ' drawing.
            Canvas1.ActiveDocument.AddText(MLString.ml_string(203, "Acqua"), XB(0), YB(0), 1.2 * _scaleFactor, 0, Color.Fuchsia,
                                                             TypeName(DormeToCad.xDirectCAD_Entities.TextEntity3D))

            ' The seepage line leaves the downstream slope at a third of the total height. With
            ' h=24 and beta=45, dxi=8, giving the exit point (66, 8).
            Dim dxi As Double = h / 3
            Dim X7 As Double = X(5) - dxi / Math.Tan(ToRadians(beta))
            Dim Y7 As Double = Y(5) + dxi
            ' The dashed straight line starts `lineasat` to the left of the waterline point, while
            ' the Bezier starts at the waterline point itself with a first control point offset by
            ' (+2, -2).
            Dim X5 As Double = QHLT - lineasat
            Dim Y5 As Double = QHL
            Canvas1.ActiveDocument.AddLine(X5, Y5, X7, Y7, Color.Blue).DashStyle = Drawing2D.DashStyle.Dash
            Canvas1.ActiveDocument.AddBezier(QHLT, QHL, QHLT + 2, QHL - 2, X7, Y7, X7, Y7, Color.Blue)


            ' Index 0 is unused; the three stored points are the left edge at water level, the
            ' shifted start and the exit point on the downstream slope.
            Dim a5(3) As Single
            Dim b5(3) As Single
            a5(1) = X(1)
            b5(1) = Y5
            a5(2) = X5
            b5(2) = Y5
            a5(3) = X7
            b5(3) = Y7
            _auxiliaryX = a5
            _auxiliaryY = b5

            'QUOTE VERTICALI
            QuotaV(X(5) + 3, Y(5), Y7, Y7.ToString("0.00"), "fill QUOTE")

            Canvas1.ActiveDocument.AddLayer("TEXTQUOTE")


            ' The total height is dimensioned 12 units left of the origin; 8 units left it is
            ' split into water depth and freeboard, 22 and 2 in the example.
            QuotaV(X(1) - 12, Y(2), Y(3), h.ToString, "fill QUOTE")
            Dim X_Schema As Double = X(1) - 8
            QuotaV(X_Schema, Y(2), QHL, (h - Franco).ToString, "fill QUOTE")
            QuotaV(X_Schema, QHL, Y(3), Franco.ToString, "fill QUOTE")


            Dim Y_ As Double = Y(1) - 5
            ' Horizontal dimensions are stacked 5, 10 and 14 units below the base: the waterline
            ' reach (22), then the three profile spans (24, 6, 24), then the overall footprint
            ' (54).
            QuotaH(Y_, X(2), QHLT, (QHLT - X(2)).ToString("0.00"), 1, 1)

            Dim Y_10 As Double = Y(1) - 10
            QuotaH(Y_10, X(2), X(3), dx1.ToString("0.00"), 1, 1)
            QuotaH(Y_10, X(3), X(4), b1.ToString("0.00"), 1, 1)
            QuotaH(Y_10, X(4), X(5), dx2.ToString("0.00"), 1, 1)

            Dim Y_14 As Double = Y(1) - 14
            QuotaH(Y_14, X(2), X(5), (X(5) - X(2)).ToString("0.00"), 1, 1)

            QuotaAngle(X(2), Y(2), 0, Alfa, Alfa.ToString & " °")
            ' For beta = 45 the downstream angle range is 135 to 180.
            QuotaAngle(X(5), Y(5), 180 - beta, 180, beta.ToString & " °")
            If Piano_campagna = 0 Then
            Else
                ' The ground line runs from the slope at (a, b) to c. Its two dimensions at X5+6
                ' give the depth below the crown and the ground elevation above the base, 4 and 20
                ' in the example.
                Canvas1.ActiveDocument.AddLine(a, b, c, b, Color.Brown)
                Canvas1.ActiveDocument.AddText(MLString.ml_string(182, "PIANO CAMPAGNA"), a, b, 1.1 * _scaleFactor, 0, Color.Brown, TypeName(DormeToCad.xDirectCAD_Entities.TextEntity3D))
                QuotaV(X(5) + 6, b, Y(4), Piano_campagna.ToString("0.00"), "fill QUOTE")
                QuotaV(X(5) + 6, Y(5), b, b.ToString("0.00"), "fill QUOTE")
            End If
            Canvas1.ActiveDocument.DrawAll()

            If zoom_start Then
                ' The zoom runs after `DrawAll` so that it fits the entities that have just been
                ' added.
                Canvas1.ActiveDocument.Zoom(CmdViewing.ZOOM_ALL)
            End If

        End If

    End Sub

    Sub Intersezionirette(ByVal Ax As Single, ByVal Ay As Single, ByVal bx As Single, ByVal By As Single, ByVal Cx As Single, ByVal Cy As Single, ByVal dx As Single, ByVal dy As Single, ByRef Px As Single, ByRef Py As Single, ByRef R As Single, ByRef S As Single)
        '-------------------------------------------------------------------------
        ' I   ritorno Px, Py + R, S
        ' I   R vale -1: R e S non definiti / Parallele coincidenti
        ' I        vale -2: Parallele distinte
        ' I        tra 0 e 1: Px = Ax + R * (Bx - Ax)
        ' I   Py = Ay + R * (By - Ay)
        ' I   S vale tra 0 e 1: intersezione compresa tra punti estremi
        '---------------------------------------------------------------------------
        '
        R = -1
        S = -1
        ' The denominator is the cross product of the two direction vectors. When it is zero, R
        ' and S stay -1 and Px and Py are left as passed in, so the 0..1 range test in `DrawAll`
        ' fails.
        If (bx - Ax) * (dy - Cy) - (By - Ay) * (dx - Cx) <> 0 Then
            '
            R = ((Ay - Cy) * (dx - Cx) - (Ax - Cx) * (dy - Cy)) / ((bx - Ax) * (dy - Cy) - (By - Ay) * (dx - Cx))
            ' S is the same kind of parameter along C to D, and only R is used to compute the
            ' point.
            S = ((Ay - Cy) * (bx - Ax) - (Ax - Cx) * (By - Ay)) / ((bx - Ax) * (dy - Cy) - (By - Ay) * (dx - Cx))
            '
            Px = Ax + R * (bx - Ax)
            Py = Ay + R * (By - Ay)
            '
        End If
        '
    End Sub


    Sub QuotaV(ByVal x As Double, ByVal y1 As Double, ByVal y2 As Double, ByVal hq As String, ByVal LAYER As String)
        Dim quoteText As Dormeto.xDirectCad.DormeToCad.Objects.GCadText
        Dim p_text As Dormeto.xDirectCad.DormeToCad.Objects.GCadPoint
        Dim hTickLeft As Single
        Dim hTickRight As Single
        ' Everything added below goes onto the layer passed in, not onto the layer that was active
        ' before the call.
        Canvas1.ActiveDocument.ActiveLAyer = LAYER
        With Canvas1
            ' Both ends carry arrow caps, so one line shows the span in both directions.
            With .ActiveDocument.AddLine(x, y1, x, y2, Color.Black)
                .EndCap = LineCap.ArrowAnchor
                .StartCap = LineCap.ArrowAnchor
            End With
            quoteText = .ActiveDocument.AddText(hq, x, (y1 + y2) * 0.5,
                                           _scaleFactor, 0, Color.Black,
                                           TypeName(DormeToCad.xDirectCAD_Entities.TextEntity3D))

            p_text = quoteText.InsertPoint
            ' The label's insertion y is lowered by half the text height, as measured by the
            ' document, so the label is centred on the midpoint of the span.
            p_text.y -= .ActiveDocument.TextHeight(quoteText.Text, quoteText.Height) * 0.5F

            ' The end ticks are asymmetric, reaching 1 unit left and 2 units right of the
            ' dimension line.
            hTickLeft = 1
            hTickRight = 2
            .ActiveDocument.AddLine(x - hTickLeft, y1, x + hTickRight, y1, Color.Black)
            .ActiveDocument.AddLine(x - hTickLeft, y2, x + hTickRight, y2, Color.Black)
        End With
    End Sub

End Class
