' Wraps a VectorDraw document hosted in a VectorDrawBaseControl and offers simple calls that build
' lines, arcs, circles, rectangles, polylines, images, dimensions and multiline text, plus zoom,
' print, save, export and clipboard operations. InitializeDocument must run before the other
' members, because it captures the control and its active document into _document, resets that
' document and stores the invertY flag in HasChanges. Each shape builder creates an entity,
' registers it with the control's active document and applies defaults. It negates incoming Y
' values when HasChanges is True, then appends the entity to the active layout's entities. The
' text builders share _fontFile, _textSize and _penColorArgb, and AddMText also uses a text cursor
' (_offsetX, _lineY) that it advances one line per call.
Imports VectorDraw.Geometry
Imports VectorDraw.Professional.ActionUtilities
Imports VectorDraw.Professional.Constants
Imports VectorDraw.Professional.Control
Imports VectorDraw.Professional.vdFigures
Imports VectorDraw.Professional.vdObjects
Imports VectorDraw.Professional.vdPrimaries

Friend Class DrawingController
    ''' <summary>
    ''' Acts as the Y-inversion flag, set from invertY in InitializeDocument. When True, every
    ''' builder that reads it places points at (x, -y), so a caller's y = 5 lands at -5.
    ''' </summary>
    Public HasChanges As Boolean
    Public Caption As String
    ''' <summary>
    ''' Read only through ScaledBaseSize, which divides it by 10.
    ''' </summary>
    Public BaseSize As Single

    ''' <summary>
    ''' Used in ConfigureLight as a percentage: the light's Z is raised by this fraction of itself.
    ''' </summary>
    Private Const TEXT_SPACING As Integer = 20

    Public Control As VectorDrawBaseControl
    ''' <summary>
    ''' X of the text cursor used by AddMText. It is set only through OffsetX and never advanced.
    ''' </summary>
    Private _offsetX As Single
    ''' <summary>
    ''' Y of the text cursor. InitializeDocument resets it to 0, and each AddMText call moves it
    ''' down by 1.2 times the text height.
    ''' </summary>
    Private _lineY As Single
    ''' <summary>
    ''' Font file written into the document's Standard text style on every text creation or
    ''' measurement. It therefore affects every text that uses Standard, not only the new entity.
    ''' </summary>
    Private _fontFile As String
    Private _textSize As Single
    ''' <summary>
    ''' Packed ARGB pen colour used only by AddMText. The other text builders take their colour as a
    ''' parameter.
    ''' </summary>
    Private _penColorArgb As Integer
    ''' <summary>
    ''' Captured from Control.ActiveDocument in InitializeDocument. It is Nothing until then, so
    ''' most members would throw if called earlier.
    ''' </summary>
    Private _document As vdDocument

#Region "DEVICE adattato per tormerixCAD"
    Public Sub ExportToFileWithDialog()
        Dim dialog As System.Windows.Forms.SaveFileDialog
        Dim fileName As String
        Dim hasFileName As Boolean
        ' The ShowDialog result is ignored. On cancel, FileName stays empty, and the length check
        ' below then skips the export.
        dialog = New System.Windows.Forms.SaveFileDialog
        dialog.Filter = ResourceStrings.LookupString(31875)
        dialog.ShowDialog()
        fileName = dialog.FileName
        hasFileName = fileName.Length > 0
        If hasFileName Then
            _document.ExportToFile(fileName)
        End If
    End Sub
#Region "Printer"
    ''' <summary>
    ''' Prints the drawing to the named printer. Extents are set first and the print window is
    ''' widened by 5. Scale-to-fit runs after that, so the widened window, not the bare extents, is
    ''' fitted to the page before PrintOut sends the job.
    ''' </summary>
    Public Sub ConfigurePrinter(ByVal ps As String)
        _document.Model.Printer.PrinterName = ps
        _document.Model.Printer.PrintExtents()
        _document.Model.Printer.PrintWindow.AddWidth(5)
        _document.Model.Printer.PrintScaleToFit()
        _document.Model.Printer.PrintOut()
    End Sub
#End Region
#End Region

    Public Sub SaveDocumentAs(ByRef ps As String)
        _document.SaveAs(ps)
    End Sub

    ''' <summary>
    ''' Stored only. It takes effect the next time a text method copies it into the Standard text
    ''' style.
    ''' </summary>
    Public WriteOnly Property FontFile() As String
        Set(ByVal value As String)
            _fontFile = value
        End Set
    End Property

    Public WriteOnly Property PenColorArgb() As Integer
        Set(ByVal value As Integer)
            _penColorArgb = value
        End Set
    End Property

    ''' <summary>
    ''' Accepts any value that CSng can convert and stores it as a Single. A value that cannot be
    ''' converted raises an exception here, not later at drawing time.
    ''' </summary>
    Public WriteOnly Property TextSize() As Object
        Set(ByVal value As Object)
            _textSize = CSng(PassThrough(value))
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored Single boxed as Object, without the 0/greater-than-2 reset that AddMText
    ''' applies.
    ''' </summary>
    Public ReadOnly Property CurrentTextSize() As Object
        Get
            Return _textSize
        End Get
    End Property

    Public Property LineY() As Single
        Get
            Return _lineY
        End Get
        Set(ByVal value As Single)
            _lineY = value
        End Set
    End Property

    Public WriteOnly Property OffsetX() As Single
        Set(ByVal value As Single)
            _offsetX = value
        End Set
    End Property

    ''' <summary>
    ''' Returns its argument unchanged. It is used only to hand a value to CSng.
    ''' </summary>
    Private Function PassThrough(ByRef value As Object) As Object
        Return value
    End Function

    ''' <summary>
    ''' Must be the first call. It binds Control and _document and copies invertY into HasChanges,
    ''' which all later builders read. It then clears the document with New, restores defaults, sets
    ''' a white background, disables auto grips and shows the UCS axis.
    ''' </summary>
    Public Sub InitializeDocument(ByRef baseControl As VectorDrawBaseControl, ByRef invertY As Boolean)
        Dim textStyle, decoratedStyle As vdTextstyle

        Control = baseControl
        _document = Control.ActiveDocument
        HasChanges = invertY
        _lineY = 0
        _document.[New]()
        _document.EnsureDefaults()
        _document.ActiveLayOut.BkColorEx = Color.White
        _document.EnableAutoGripOn = False
        _document.ActiveLayOut.Refresh()
        _document.ShowUCSAxis = True

        ' The first style is created detached, registered and given defaults, and only then added
        ' with AddItem. The second is created and added in one step by TextStyles.Add, then has
        ' underline, strike-out and its font set after it is already in the collection.
        textStyle = New vdTextstyle
        textStyle.SetUnRegisterDocument(Control.ActiveDocument)
        textStyle.setDocumentDefaults()
        textStyle.Name = ResourceStrings.LookupString(31968)
        textStyle.FontFile = ResourceStrings.LookupString(31997)
        Control.ActiveDocument.TextStyles.AddItem(textStyle)

        decoratedStyle = Control.ActiveDocument.TextStyles.Add(ResourceStrings.LookupString(31989))
        decoratedStyle.Extra.IsUnderLine = True
        decoratedStyle.Extra.IsStrikeOut = True
        decoratedStyle.FontFile = ResourceStrings.LookupString(31892)
    End Sub

    Public Sub CopyToClipboard()
        System.Windows.Forms.Clipboard.Clear()
        _document.CommandAction.CmdClipCopy(ResourceStrings.LookupString(31938), 0)
    End Sub

    ''' <summary>
    ''' Late-bound COM lookup. It creates an object from a resource ProgID and reads one property
    ''' with explode_bmp as argument. It then follows two more property reads on the result. Returns
    ''' "" when the first read yields Nothing.
    ''' </summary>
    Public Function GetLateBoundText(ByRef explode_bmp As Object) As String
        Dim currentExplodeDir As String
        Dim hasData As Boolean
        Dim host As Object = CreateObject(ResourceStrings.LookupString(31942), "")
        Dim arguments() As Object = {explode_bmp}
        Dim data As Object = CallByName(host, ResourceStrings.LookupString(31956), CallType.Get, arguments)
        ' CallByName receives the arguments array, so any value the call writes back lands in the
        ' array. Copying element 0 back makes the ByRef parameter reflect it.
        explode_bmp = arguments(0)
        currentExplodeDir = ""
        hasData = data IsNot Nothing
        If hasData Then
            Dim inner As Object = CallByName(data, ResourceStrings.LookupString(31778), CallType.Get)
            currentExplodeDir = CStr(CallByName(inner, ResourceStrings.LookupString(31781), CallType.Get))
        End If
        Return currentExplodeDir
    End Function

#Region "IMAGE"
    ''' <summary>
    ''' Creates an image entity for the given file but does not add it to any layout. The caller
    ''' gets it as Object and receives its bounding-box width and height through currX and currY.
    ''' </summary>
    Public Function CreateImage(ByVal currImg As String, ByRef currX As Single, ByRef currY As Single) As Object
        Dim result As Object
        Dim imag As vdImage
        Dim rc As Box
        imag = New vdImage
        imag.SetUnRegisterDocument(_document)
        imag.setDocumentDefaults()
        ' Images.Add registers the file as an image definition in the document even though the
        ' entity itself is not placed.
        imag.ImageDefinition = Control.ActiveDocument.Images.Add(currImg)
        rc = imag.BoundingBox
        currX = CSng(rc.Right - rc.Left)
        currY = CSng(rc.Top - rc.Bottom)
        result = imag
        Return result
    End Function
#End Region

    ''' <summary>
    ''' Places an image at (currX, currY), or (currX, -currY) when HasChanges is True. The width is
    ''' set and aspect is kept, so the height follows the image's proportions. After insertion,
    ''' imageWidth and imageHeight are overwritten with the real bounding-box size; currX and currY
    ''' stay unchanged.
    ''' </summary>
    Public Function CreateImageEntity(ByRef imageFile As String, ByRef currX As Single, ByRef currY As Single, ByRef imageWidth As Single, _
               ByRef imageHeight As Single) As vdImage
        Dim result, imag As vdImage
        Dim rc As Box
        Dim keepProp As Boolean

        imag = New vdImage
        imag.SetUnRegisterDocument(Control.ActiveDocument)
        imag.setDocumentDefaults()
        imag.ImageDefinition = Control.ActiveDocument.Images.Add(imageFile)
        imag.Width = imageWidth
        imag.KeepAspect = True
        imag.Display = CType(17, VdConstImg)
        keepProp = HasChanges
        If keepProp Then
            imag.InsertionPoint = New gPoint(currX, -currY)
        Else
            imag.InsertionPoint = New gPoint(currX, currY)
        End If
        _document.ActiveLayOut.Entities.AddItem(imag)
        rc = imag.BoundingBox
        imageWidth = CSng(rc.Right - rc.Left)
        imageHeight = CSng(rc.Top - rc.Bottom)
        result = imag
        Return result
    End Function

    ''' <summary>
    ''' Returns whatever FindName yields for the name in the control's active document's style
    ''' collection.
    ''' </summary>
    Public Function FindTextStyle(ByRef styleName As String) As vdTextstyle
        Dim result, textS As vdTextstyle
        textS = Control.ActiveDocument.TextStyles.FindName(styleName)
        result = textS
        Return result
    End Function

    ''' <summary>
    ''' Aggiorna finestra grafica
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Redraw()
        Control.Redraw()
    End Sub

    ''' <summary>
    ''' Places a shadow-casting light from the model extents. X and Y are read as components 0 and 1
    ''' of the extents object, and Z as component 2 raised by TEXT_SPACING percent, so Z = 10
    ''' becomes 12. An existing light of that name is reused, otherwise one is added. baseprogetto
    ''' only switches it on or off. Always returns True as Object.
    ''' </summary>
    Public Function ConfigureLight(ByVal baseprogetto As Boolean) As Object
        Dim extents As Object
        Dim light As vdLight
        Dim x, y, z As Double
        Dim isMissing, enableLight As Boolean

        ' Reads extents through RibbonHelper.DrawingHost rather than _document, so the light
        ' position depends on whichever document that host holds.
        extents = RibbonHelper.DrawingHost.Document.Model.GetExtents()
        x = CDbl(CallByName(extents, ResourceStrings.LookupString(31800), CallType.Get, 0))
        y = CDbl(CallByName(extents, ResourceStrings.LookupString(31800), CallType.Get, 1))
        z = CDbl(CallByName(extents, ResourceStrings.LookupString(31800), CallType.Get, 2))
        z += z * TEXT_SPACING / 100
        light = Control.ActiveDocument.Lights.FindName(ResourceStrings.LookupString(31804))
        isMissing = light Is Nothing
        If isMissing Then
            light = Control.ActiveDocument.Lights.Add(ResourceStrings.LookupString(31804))
        End If
        light.ApplyShadow = True
        light.Position = New gPoint(x, y, z)
        light.SpotFallOff = 70
        light.SpotDirection = New VectorDraw.Geometry.Vector(-1, -1, -1)
        enableLight = baseprogetto
        If enableLight Then
            light.Enable = True
        Else
            light.Enable = False
        End If

        RibbonHelper.DrawingHost.RedrawView()
        Return True
    End Function

    ''' <summary>
    ''' Builds a polyline with one vertex per index of afX, taking the matching entries of afY and,
    ''' if given, afAltitude. Both arrays must cover afX's index range. With HasChanges set, each Y
    ''' is negated: point (3, 4) becomes (3, -4).
    ''' </summary>
    Public Function AddPolyline(ByRef afX() As Double, ByRef afY() As Double, ByRef ColorLineSystem As Integer, ByRef ColorFillSystem As Integer, Optional ByRef CanvasNameFillSystem As String = "", Optional ByRef afAltitude() As Double = Nothing) As vdPolyline
        Dim poly As New vdPolyline
        Dim flipY As Boolean
        Dim imaDef As vdImageDef
        poly.SetUnRegisterDocument(Control.ActiveDocument)
        poly.setDocumentDefaults()
        poly.PenColor.SystemColor = Color.FromArgb(ColorLineSystem)
        flipY = HasChanges
        If flipY Then
            For i As Integer = afX.GetLowerBound(0) To afX.GetUpperBound(0)
                If afAltitude IsNot Nothing Then
                    poly.VertexList.Add(New gPoint(afX(i), -afY(i), afAltitude(i)))
                Else
                    poly.VertexList.Add(New gPoint(afX(i), -afY(i)))
                End If
            Next i
        Else
            For i As Integer = afX.GetLowerBound(0) To afX.GetUpperBound(0)
                If afAltitude IsNot Nothing Then
                    poly.VertexList.Add(New gPoint(afX(i), afY(i), afAltitude(i)))
                Else
                    poly.VertexList.Add(New gPoint(afX(i), afY(i)))
                End If
            Next i
        End If

        ' Fill priority: an existing image file wins and becomes an image hatch scaled to the
        ' render's pixel size. Otherwise a nonzero ARGB fill gives a solid fill. An empty path
        ' makes File.Exists return False, and a fill value of 0 leaves the polyline unfilled.
        If IO.File.Exists(CanvasNameFillSystem) Then
            imaDef = New vdImageDef(_document)
            imaDef.FileName = CanvasNameFillSystem
            _document.Images.Add(imaDef)
            poly.HatchProperties = New vdHatchProperties
            poly.HatchProperties.FillMode = CType(8, VdConstFill)
            poly.HatchProperties.HatchImage = imaDef
            poly.HatchProperties.HatchScale = _document.ActiveRender.PixelSize
        ElseIf ColorFillSystem <> 0 Then
            poly.HatchProperties = New vdHatchProperties
            poly.HatchProperties.FillMode = VdConstFill.vdFillModeSolid
            poly.HatchProperties.FillColor.SystemColor = Color.FromArgb(ColorFillSystem)
        End If

        _document.ActiveLayOut.Entities.AddItem(poly)
        Return poly
    End Function

    ''' <summary>
    ''' Builds a rectangle from two corners. Width uses the absolute X difference, but Height keeps
    ''' its sign after any flip. With HasChanges set, y1 = 2 and y2 = 5 become -2 and -5, giving
    ''' Height -3 below the insertion point.
    ''' </summary>
    Public Function AddRectangle(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByRef ColorLineSystem As Integer, Optional ByRef CanvasNameFillSystem As String = "", Optional ByRef altitude As Single = 0) As vdRect
        Dim hasImage As Boolean
        Dim rect As New vdRect
        Dim keepProp As Boolean
        Dim imaDef As vdImageDef
        rect.SetUnRegisterDocument(Control.ActiveDocument)
        rect.setDocumentDefaults()
        keepProp = HasChanges
        If keepProp Then
            y1 = -y1
            y2 = -y2
        End If
        rect.InsertionPoint = New gPoint(x1, y1)
        rect.Width = Math.Abs(x2 - x1)
        rect.Height = y2 - y1
        rect.PenColor.SystemColor = Color.FromArgb(ColorLineSystem)
        ' Same fill priority as AddPolyline: an existing image file gives an image hatch.
        ' Otherwise a nonzero ColorLineSystem gives a solid fill in that same colour, with
        ' AlphaBlending set to 100.
        hasImage = IO.File.Exists(CanvasNameFillSystem)

        If hasImage Then
            imaDef = New vdImageDef(_document)
            imaDef.FileName = CanvasNameFillSystem
            _document.Images.Add(imaDef)
            rect.HatchProperties = New vdHatchProperties
            rect.HatchProperties.FillMode = CType(8, VdConstFill)
            rect.HatchProperties.HatchImage = imaDef
            rect.HatchProperties.HatchScale = _document.ActiveRender.PixelSize
        ElseIf ColorLineSystem <> 0 Then
            rect.HatchProperties = New vdHatchProperties
            rect.HatchProperties.FillMode = VdConstFill.vdFillModeSolid
            rect.HatchProperties.FillColor.AlphaBlending = 100
            rect.HatchProperties.FillColor.SystemColor = Color.FromArgb(ColorLineSystem)
        End If

        _document.ActiveLayOut.Entities.AddItem(rect)
        Return rect
    End Function

    ''' <summary>
    ''' Interprets the integer as packed ARGB, so &amp;HFFFF0000 yields opaque red and 0 yields a
    ''' colour with alpha 0.
    ''' </summary>
    Public Function ToColor(ByVal afValue As Integer) As System.Drawing.Color
        Dim result As System.Drawing.Color
        result = Color.FromArgb(afValue)
        Return result
    End Function

    ''' <summary>
    ''' Opens the print preview dialog in landscape after initialising the preview form options and
    ''' updating the printer settings.
    ''' </summary>
    Public Sub ShowPrintPreview()
        _document.ActiveLayOut.Printer.LandScape = True
        _document.ActiveLayOut.Printer.InitializePreviewFormProperties(True, True, True, False)
        _document.ActiveLayOut.Printer.Update()
        _document.ActiveLayOut.Printer.DialogPreview()
    End Sub

    ''' <summary>
    ''' Only currX is used: it becomes the new _textSize. The string and colour are ignored.
    ''' </summary>
    Public Sub SetTextValues(ByRef currString As String, ByRef currX As Single, ByRef colorValue As Integer)
        _textSize = CSng(PassThrough(currX))
    End Sub

    ''' <summary>
    ''' Writes one line at the text cursor and then advances it. A size of 0 or above 2 is replaced
    ''' by 0.1 first. With size 0.5 and _lineY = 0, the text sits at Y 0 (or -0 when flipped), and
    ''' _lineY becomes 0.6 for the next call.
    ''' </summary>
    Public Function AddMText(ByRef currString As String) As vdMText
        Dim result As vdMText
        Dim posY, posX As Single
        Dim z As vdMText
        Dim resetSize, flipY As Boolean

        posX = _offsetX
        posY = _lineY
        ' Negative sizes pass this check unchanged; the Abs in the cursor step keeps the line
        ' advance positive for them.
        resetSize = _textSize = 0 Or _textSize > 2
        If resetSize Then _textSize = 0.1F

        z = New vdMText
        z.SetUnRegisterDocument(Control.ActiveDocument)
        z.setDocumentDefaults()
        z.TextString = currString
        flipY = HasChanges
        If flipY Then
            z.InsertionPoint = New gPoint(posX, -posY)
        Else
            z.InsertionPoint = New gPoint(posX, posY)
        End If
        z.PenColor.SystemColor = Color.FromArgb(_penColorArgb)
        z.VerJustify = VdConstVerJust.vdVerBaseLine
        ' The font is applied to the document's Standard style rather than to the entity, so every
        ' text using Standard changes font with it.
        _document.TextStyles.Standard.FontFile = _fontFile
        z.Height = _textSize
        _document.ActiveLayOut.Entities.AddItem(z)
        _lineY = CSng(_lineY + Math.Abs(_textSize) * 1.2)
        result = z
        Return result
    End Function

    ''' <summary>
    ''' Measures a single-line text of the current _textSize without adding it to the drawing. The
    ''' text box is transformed by the entity's ECS matrix first, so the width is measured in world
    ''' axes.
    ''' </summary>
    Public Function MeasureText(ByRef currString As String) As Single
        Dim xl As Single
        Dim ql As vdText
        Dim bounds As Box

        ql = New vdText
        ql.SetUnRegisterDocument(Control.ActiveDocument)
        ql.setDocumentDefaults()
        ql.TextString = currString
        ql.Height = _textSize
        _document.TextStyles.Standard.FontFile = _fontFile
        bounds = ql.TextBox
        bounds.TransformBy(ql.ECSMatrix)
        xl = CSng(bounds.Width)
        Return xl
    End Function

    ''' <summary>
    ''' Returns the shared text size; the string argument does not affect the result.
    ''' </summary>
    Public Function GetTextSize(ByRef currString As String) As Single
        Return _textSize
    End Function

    ''' <summary>
    ''' Returns the default Integer value 0 regardless of its arguments.
    ''' </summary>
    Public Function GetEmptyInt(ByRef s As String, ByRef currX As Single, ByRef currY As Single, ByVal value As Single, ByRef w As Single, ByRef colorValue As Integer) As Integer
        Dim result As Integer
        Return result
    End Function

    ''' <summary>
    ''' Places rotated, baseline-justified multiline text at the given point, flipping Y when
    ''' HasChanges is True. Height, colour and rotation come from the parameters; only the font
    ''' comes from shared state.
    ''' </summary>
    Public Function AddRotatedMText(ByRef s As String, ByRef currX As Single, ByRef currY As Single, ByVal textHeight As Single, ByRef rotation As Single, ByRef penColor As Integer) As vdMText
        Dim result, z As vdMText
        Dim flipY As Boolean

        z = New vdMText
        z.SetUnRegisterDocument(Control.ActiveDocument)
        z.setDocumentDefaults()
        z.TextString = s
        flipY = HasChanges
        If flipY Then
            z.InsertionPoint = New gPoint(currX, -currY)
        Else
            z.InsertionPoint = New gPoint(currX, currY)
        End If
        z.PenColor.SystemColor = Color.FromArgb(penColor)
        z.Height = textHeight
        z.VerJustify = VdConstVerJust.vdVerBaseLine
        z.Rotation = rotation
        _document.TextStyles.Standard.FontFile = _fontFile
        _document.ActiveLayOut.Entities.AddItem(z)
        result = z
        Return result
    End Function

    ''' <summary>
    ''' Performs the same steps as AddRotatedMText with the same parameters.
    ''' </summary>
    Public Function AddMTextVariant(ByRef s As String, ByRef currX As Single, ByRef currY As Single, ByVal textHeight As Single, ByRef rotation As Single, ByRef penColor As Integer) As vdMText
        Dim result, z As vdMText
        Dim flipY As Boolean

        z = New vdMText
        z.SetUnRegisterDocument(Control.ActiveDocument)
        z.setDocumentDefaults()
        z.TextString = s
        flipY = HasChanges
        If flipY Then
            z.InsertionPoint = New gPoint(currX, -currY)
        Else
            z.InsertionPoint = New gPoint(currX, currY)
        End If
        z.PenColor.SystemColor = Color.FromArgb(penColor)
        z.Height = textHeight
        z.VerJustify = VdConstVerJust.vdVerBaseLine
        z.Rotation = rotation
        _document.TextStyles.Standard.FontFile = _fontFile
        _document.ActiveLayOut.Entities.AddItem(z)
        result = z
        Return result
    End Function

    ''' <summary>
    ''' Measures multiline text by briefly adding it at the origin to the active layout, reading its
    ''' TextBox size into boxWidth and boxHeight, and then removing it again.
    ''' </summary>
    Public Sub MeasureTextBox(ByRef s As String, ByRef textHeight As Double, ByRef boxWidth As Double, ByRef boxHeight As Double)
        Dim figu As vdMText

        figu = New vdMText
        figu.SetUnRegisterDocument(Control.ActiveDocument)
        figu.setDocumentDefaults()
        figu.TextString = s
        figu.Height = textHeight
        '....set inseriment point
        figu.InsertionPoint = New gPoint(0, 0)
        Control.ActiveDocument.ActiveLayOut.Entities.AddItem(figu)
        boxWidth = figu.TextBox.Width
        boxHeight = figu.TextBox.Height
        '...toglie testo dal disegno
        _document.ActiveLayOut.Entities.RemoveItem(figu)
    End Sub

    ''' <summary>
    ''' ritorna rettangolo di inclusione del testo
    ''' </summary>
    Public Function GetTextBox(ByRef s As String, ByRef textHeight As Double) As Box
        ' The entity is added and removed before TextBox is read, so the box is taken from an
        ' entity that is no longer in the layout, placed at the origin.
        Dim x2 As Box
        Dim Text As vdMText

        Text = New vdMText
        Text.SetUnRegisterDocument(Control.ActiveDocument)
        Text.setDocumentDefaults()
        Text.TextString = s
        '....set height
        Text.Height = textHeight
        '....set inseriment point
        Text.InsertionPoint = New gPoint(0, 0)
        Control.ActiveDocument.ActiveLayOut.Entities.AddItem(Text)
        '...toglie testo dal disegno
        _document.ActiveLayOut.Entities.RemoveItem(Text)
        x2 = Text.TextBox
        Return x2
    End Function

    ''' <summary>
    ''' Returns the control's current active document, which is the same object as _document only
    ''' while the control still holds the document captured by InitializeDocument.
    ''' </summary>
    Public ReadOnly Property Document() As vdDocument
        Get
            Return Control.ActiveDocument
        End Get
    End Property

    ''' <summary>
    ''' Creates a line between two points, negating both Y values when HasChanges is True. A
    ''' nonempty jpegfile only triggers a lookup of a fixed line type by resource name; the file
    ''' name itself is never read.
    ''' </summary>
    Public Function AddLine(ByRef x1 As Single, ByRef y1 As Single, ByRef x2 As Single, ByRef y2 As Single, Optional ByRef ColorLineSystem As Integer = 0, _
                Optional ByVal jpegfile As String = "") As vdLine
        Dim result As vdLine
        Dim CreateNormal As vdLine
        Dim keepProp As Boolean
        Dim hasLineType As Boolean

        keepProp = HasChanges
        If keepProp Then
            CreateNormal = New vdLine(New gPoint(x1, -y1), New gPoint(x2, -y2))
        Else
            CreateNormal = New vdLine(New gPoint(x1, y1), New gPoint(x2, y2))
        End If
        CreateNormal.SetUnRegisterDocument(Control.ActiveDocument)
        CreateNormal.setDocumentDefaults()
        CreateNormal.PenColor.SystemColor = Color.FromArgb(ColorLineSystem)
        hasLineType = jpegfile <> ""
        If hasLineType Then
            CreateNormal.LineType = Control.ActiveDocument.LineTypes.FindName(ResourceStrings.LookupString(31755))
        End If
        '..... add entity to entity manager
        _document.ActiveLayOut.Entities.AddItem(CreateNormal)
        result = CreateNormal
        Return result
    End Function

    ''' <summary>
    ''' Divides BaseSize by ten, so 25 gives 2.5.
    ''' </summary>
    Private Function ScaledBaseSize() As Single
        Return BaseSize / 10
    End Function

    ''' <summary>
    ''' Returns the default Integer value 0 regardless of its arguments.
    ''' </summary>
    Public Function ComputeEmptyCode(ByRef afX As Single, ByRef afY As Single, ByVal msg As String, ByRef textHeight As Double, ByRef altezza As Double, Optional ByRef altitude As Object = 0, _
                Optional ByRef nHorJustify As Integer = 0, _
                Optional ByRef nVerJustify As Integer = -1, _
                Optional ByRef nHorAlignment As Integer = -1) As Integer
        Dim result As Integer
        Return result
    End Function

    ''' <summary>
    ''' Places multiline text whose box width is width minus x, so width acts as the right edge: x =
    ''' 10 and width = 50 give a 40-unit box. Y is flipped as in the other builders.
    ''' </summary>
    Public Function AddTextWithStyle(ByRef msg As String, _
                ByVal x As Single, _
                ByVal y As Single, _
                ByVal width As Single, _
                ByVal height As Single, _
                ByVal textHeight As Single, _
                ByRef rotation As Single, _
                ByRef ColorLineSystem As Integer, _
                Optional ByRef lineSpacing As Integer = 0) As vdMText
        Dim result As vdMText
        Dim MText As vdMText
        Dim flipY As Boolean

        MText = New vdMText
        MText.SetUnRegisterDocument(Control.ActiveDocument)
        MText.setDocumentDefaults()
        MText.TextString = msg
        MText.BoxWidth = width - x
        flipY = HasChanges
        If flipY Then
            MText.InsertionPoint = New gPoint(x, -y)
        Else
            MText.InsertionPoint = New gPoint(x, y)
        End If
        MText.PenColor.SystemColor = Color.FromArgb(ColorLineSystem)
        MText.Height = textHeight
        MText.VerJustify = VdConstVerJust.vdVerBaseLine
        MText.Rotation = rotation
        _document.TextStyles.Standard.FontFile = _fontFile
        _document.ActiveLayOut.Entities.AddItem(MText)
        result = MText
        Return result
    End Function

    ''' <summary>
    ''' Creates an arc with its centre flipped when HasChanges is True. Radius and angles pass
    ''' through unchanged, and the result is returned as Object.
    ''' </summary>
    Public Function AddArc(ByVal x1 As Double, ByVal y1 As Double, ByVal Radius As Double, ByVal startAngle As Double, ByVal endAngle As Double, Optional ByVal ColorSystem As Integer = 0) As Object
        Dim result As Object
        Dim Circle As vdArc
        Dim keepProp As Boolean

        Circle = New vdArc()
        Circle.SetUnRegisterDocument(Control.ActiveDocument)
        Circle.setDocumentDefaults()
        keepProp = HasChanges
        If keepProp Then
            Circle.Center = New gPoint(x1, -y1)
        Else
            Circle.Center = New gPoint(x1, y1)
        End If
        Circle.Radius = Radius
        Circle.StartAngle = startAngle
        Circle.EndAngle = endAngle
        Circle.SetUnRegisterDocument(Control.ActiveDocument)
        Circle.setDocumentDefaults()
        Circle.PenColor.SystemColor = System.Drawing.Color.FromArgb(ColorSystem)
        _document.ActiveLayOut.Entities.AddItem(Circle)
        result = Circle
        Return result
    End Function

    ''' <summary>
    ''' Creates a circle with a black outline and a solid fill in the given ARGB colour. Only the
    ''' centre's Y is flipped; the radius is used as given.
    ''' </summary>
    Public Function AddCircle(ByRef x1 As Single, ByRef y1 As Single, ByRef Radius As Single, ByRef ColorSystem As Integer) As vdCircle
        Dim result As vdCircle
        Dim Circle As New vdCircle()
        Dim flipY As Boolean

        flipY = HasChanges
        If flipY Then
            Circle.Center = New gPoint(x1, -y1)
        Else
            Circle.Center = New gPoint(x1, y1)
        End If
        Circle.Radius = Radius
        Circle.SetUnRegisterDocument(Control.ActiveDocument)
        Circle.setDocumentDefaults()
        Circle.PenColor.SystemColor = Color.Black
        Circle.HatchProperties = New vdHatchProperties
        Circle.HatchProperties.FillMode = VdConstFill.vdFillModeSolid
        '......comunica colore circle
        Circle.HatchProperties.FillColor.SystemColor = System.Drawing.Color.FromArgb(ColorSystem)
        _document.ActiveLayOut.Entities.AddItem(Circle)
        result = Circle
        Return result
    End Function

    ''' <summary>
    ''' Runs the same landscape preview sequence as ShowPrintPreview and ends in the preview dialog.
    ''' </summary>
    Public Sub ShowPrintSetup()
        _document.ActiveLayOut.Printer.LandScape = True
        _document.ActiveLayOut.Printer.InitializePreviewFormProperties(True, True, True, False)
        _document.ActiveLayOut.Printer.Update()
        _document.ActiveLayOut.Printer.DialogPreview()
    End Sub

    Public Sub ResetState()
    End Sub

    Public ReadOnly Property ViewSize() As Double
        Get
            Return _document.ViewSize
        End Get
    End Property

    ''' <summary>
    ''' Removes every entity from the active layout. Styles, image definitions and lights already
    ''' added to the document stay.
    ''' </summary>
    Public Sub ClearEntities()
        _document.ActiveLayOut.Entities.RemoveAll()
    End Sub

    ''' <summary>
    ''' Builds a dimension between the two points. The line position is placed DimText away from the
    ''' first point along an angle of -0.785…, which is numerically -π/4, and the rotation is
    ''' 1.5707…, which is π/2. Unlike the other builders it never reads HasChanges.
    ''' </summary>
    Public Function AddDimension(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal lineColor As Integer, _
                            ByVal TextHeight As Double, ByVal ArrowSize As Double, ByVal DimText As Double) As vdDimension
        Dim result As vdDimension
        Dim CreateNormal As vdDimension

        CreateNormal = New vdDimension()
        CreateNormal.SetUnRegisterDocument(Control.ActiveDocument)
        CreateNormal.setDocumentDefaults()
        CreateNormal.PenColor.SystemColor = System.Drawing.Color.FromArgb(lineColor)
        CreateNormal.dimType = CType(1, VdConstDimType)
        CreateNormal.DefPoint1 = New gPoint(x1, y1)
        CreateNormal.DefPoint2 = New gPoint(x2, y2)
        CreateNormal.LinePosition = gPoint.Polar(New gPoint(x1, y1), -0.7853981633974, DimText)
        CreateNormal.Rotation = 1.5707963267948
        '.....setting lunghezza frecce
        CreateNormal.ArrowSize = ArrowSize
        '....settaggio dell'altezza del testo
        CreateNormal.TextHeight = TextHeight
        _document.ActiveLayOut.Entities.AddItem(CreateNormal)
        result = CreateNormal
        Return result
    End Function

    Public Sub ApplyZoomCommand(ByRef ps As String, Optional ByVal x1 As Double = 0, _
           Optional ByVal y1 As Double = 0, _
           Optional ByVal x2 As Double = 0, _
           Optional ByVal y2 As Double = 0)

        Dim txt As String
        Dim re As Box

        ' Lower-cases the command and writes it back through the ByRef parameter, so the caller's
        ' string changes too. Matching against the resource strings relies on their lower-case
        ' form.
        ps = LCase(ps)
        txt = ps

        Select Case txt
            Case ResourceStrings.LookupString(31746)
                ' The two scale factors are reciprocals (1.111… × 0.9 = 1), so applying one after
                ' the other restores the original scale.
                _document.CommandAction.Zoom(ResourceStrings.LookupString(31863), 1.1111111111111112, Nothing)
            Case ResourceStrings.LookupString(31744)
                _document.CommandAction.Zoom(ResourceStrings.LookupString(31863), 0.9, Nothing)
            Case ResourceStrings.LookupString(31750), ResourceStrings.LookupString(31748)
                _document.CommandAction.Zoom(ResourceStrings.LookupString(31861), Nothing, Nothing)
            Case ResourceStrings.LookupString(31768), ResourceStrings.LookupString(31774)
                _document.CommandAction.Zoom(ResourceStrings.LookupString(31768), Nothing, Nothing)
            Case ResourceStrings.LookupString(31765), ResourceStrings.LookupString(31851)
                _document.CommandAction.Zoom(ResourceStrings.LookupString(31765), Nothing, Nothing)
            Case ResourceStrings.LookupString(31852), ResourceStrings.LookupString(31842)
                _document.CommandAction.Zoom(ResourceStrings.LookupString(31852), Nothing, Nothing)
            Case ResourceStrings.LookupString(31866), ResourceStrings.LookupString(31864)
                re = _document.ActiveLayOut.GetExtents()
                ' Zooms to a window whose left-top is the layout's minimum X and maximum Y plus
                ' 0.1, and whose right-bottom is the maximum X at a fixed Y of -10.
                _document.ActiveLayOut.ZoomWindow(New gPoint(re.Min.x, re.Max.y + 0.1), New gPoint(re.Max.x, -10))
                _document.Redraw(False)
            Case ResourceStrings.LookupString(31868)
                ' Uses the optional coordinates as window corners; they default to 0 when the
                ' caller omits them.
                _document.CommandAction.Zoom(ResourceStrings.LookupString(31819), New gPoint(x1, y1), New gPoint(x2, y2))
            Case ResourceStrings.LookupString(31857)
                _document.Redraw(False)
        End Select
    End Sub

    ''' <summary>
    ''' Proposes the current file name in the save dialog and saves only when the dialog returns a
    ''' name instead of Nothing.
    ''' </summary>
    Public Sub PromptSaveDocument()
        Dim fileName As String
        Dim hasFile As Boolean
        Dim selectedFilter As String

        selectedFilter = ""
        fileName = _document.GetSaveFileNameDlg(Control.ActiveDocument.FileName, selectedFilter)
        hasFile = fileName IsNot Nothing
        If hasFile Then
            _document.SaveAs(fileName)
        End If
    End Sub

    ''' <summary>
    ''' Redraws the control and returns the default Integer 0.
    ''' </summary>
    Public Function RedrawView() As Integer
        Dim TotalPaperPages As Integer
        Control.Redraw()
        Return TotalPaperPages
    End Function

    ''' <summary>
    ''' Zooms through a resource-named command and returns the default Integer 0; CancelCommand and
    ''' PanView below follow the same return pattern.
    ''' </summary>
    Public Function ZoomAll() As Integer
        Dim totaPages As Integer
        _document.CommandAction.Zoom(ResourceStrings.LookupString(31817), Nothing, Nothing)
        Return totaPages
    End Function

    Public Function CancelCommand() As Integer
        Dim TotalPaperPages As Integer
        _document.CommandAction.Cancel()
        Return TotalPaperPages
    End Function

    Public Function PanView() As Integer
        Dim TotalPaperPages As Integer
        _document.CommandAction.Pan()
        Return TotalPaperPages
    End Function

    ''' <summary>
    ''' Despite the parameter names, (x1, y1) and (z1, z2) are the two window corners, both at Z 0.
    ''' </summary>
    Public Sub ZoomWindow(ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef z2 As Double)
        _document.ActiveLayOut.ZoomWindow(New gPoint(x1, y1, 0), New gPoint(z1, z2, 0))
    End Sub

    Public Sub RotateView3D()
        vdCommandAction.View3D_Vrot(_document)
    End Sub

    ''' <summary>
    ''' Checks _document before clearing, which avoids a NullReferenceException when called before
    ''' InitializeDocument.
    ''' </summary>
    Public Sub ExecuteEntityCommand()
        Dim hasDocument As Boolean
        hasDocument = _document IsNot Nothing
        If hasDocument Then
            ClearEntities()
        End If
    End Sub
End Class
