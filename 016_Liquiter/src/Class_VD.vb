''' <summary>
''' Wraps a VectorDraw control and its active document behind drawing, text, measuring, zoom, 3D
''' view, print and export calls that take plain numbers and integer colors. Init must run first: it
''' binds the control, copies its active document into doc, resets the document and makes the active
''' layout the drawing target LayoutC, which SetLayout can later point at a newly added layout. Most
''' dw-style methods build an entity, attach it to the document, set its properties and add it to
''' LayoutC, to doc.ActiveLayOut or to a block passed in, and then return it. When IsInverted is
''' set, many of them negate y before use. Text calls share the font name, height and color fields,
''' and PrintVB also advances a vertical text cursor kept in the class.
''' </summary>
Friend Class Class_VD
    Public VDFontName As String
    ''' <summary>
    ''' Read only by getDrawWidth, which returns a tenth of it.
    ''' </summary>
    Public VDDrawWidth As Single
    ''' <summary>
    ''' Control bound in Init. Several methods reach the document through VD.ActiveDocument, which
    ''' Init also copies into doc.
    ''' </summary>
    Private VD As VectorDraw.Professional.Control.VectorDrawBaseControl
    ''' <summary>
    ''' Horizontal start of PrintVB text. It is set through CurrentX and only read by PrintVB, which
    ''' never changes it.
    ''' </summary>
    Private m_CurrentX As Single
    ''' <summary>
    ''' Vertical cursor of PrintVB. Init sets it to 0 and each PrintVB call moves it on by 1.3 times
    ''' the text height.
    ''' </summary>
    Private m_CurrentY As Single
    ''' <summary>
    ''' Font file name that the text methods write into the document's Standard text style. Init
    ''' sets it to Tahoma.
    ''' </summary>
    Private m_fontname As String
    ''' <summary>
    ''' Text height in drawing units. Init sets 0.2, SetStyle stores a converted value, Fontsize
    ''' stores the value as given, and PrintVB replaces a zero with 0.1.
    ''' </summary>
    Private m_height As Single
    ''' <summary>
    ''' Color integer that PrintVB reads with Color.FromArgb, so it is taken as AARRGGBB.
    ''' </summary>
    Private m_fontcolor As Integer
    ''' <summary>
    ''' Becomes True after Rotate or View3D Rot and False after View3D Top. Every other view command
    ''' leaves it unchanged.
    ''' </summary>
    Dim m_view3D As Boolean
    ''' <summary>
    ''' Set from the control's ActiveDocument in Init and Nothing until then. A member access on
    ''' Nothing throws, so only Zoom, which checks for Nothing and returns, is usable before Init.
    ''' </summary>
    Dim doc As VectorDraw.Professional.vdObjects.vdDocument
    ''' <summary>
    ''' Target layout of most drawing methods. Init sets it to the active layout and SetLayout
    ''' replaces it, while some overloads add to doc.ActiveLayOut instead, so after SetLayout the
    ''' two targets can differ.
    ''' </summary>
    Dim LayoutC As VectorDraw.Professional.vdPrimaries.vdLayout
    ''' <summary>
    ''' When True, y values are negated before use, so y = 10 is placed at -10. Overloads with no
    ''' IsInverted branch use y as given.
    ''' </summary>
    Public IsInverted As Boolean

    ''' <summary>
    ''' With no printer name, asks for a .pdf path and passes that path in as the printer name.
    ''' Cancelling the dialog returns without printing. Otherwise one page of the active layout is
    ''' sent with PrintOutPage.
    ''' </summary>
    Public Sub PrintAll(Optional ByVal PrinterName As String = "")
        Dim fPdf As New SaveFileDialog()
        If PrinterName.Length = 0 Then
            fPdf.Filter = "File di testo (*.pdf)|*.pdf"
            If fPdf.ShowDialog = DialogResult.OK Then
                PrinterName = fPdf.FileName
            Else
                Return
            End If
        End If
        ' The print window is taken from the drawing extents and widened by 5 before
        ' PrintScaleToFit is applied to it, so the added width is part of what is fitted.
        With doc.ActiveLayOut
            .Printer.PrinterName = PrinterName
            .Printer.PrintExtents()
            .Printer.PrintWindow.AddWidth(5)
            .Printer.PrintScaleToFit()
            .Printer.PrintOutPage()
        End With
    End Sub

    ''' <summary>
    ''' Asks for a file name and exports the whole document to it. An empty name, as left by a
    ''' cancelled dialog, writes nothing, and the dialog is disposed at the end.
    ''' </summary>
    Public Sub ExportGraphic()

        Dim fSave As New SaveFileDialog()
        fSave.Filter = "Files|*.bmp;*.jpg;*.png;*.pdf"
        ' Only this filter is in effect when the dialog opens. Its first entry, FilterIndex 1, is
        ' DXF.
        fSave.Filter = "DXF File (*.dxf)|*.dxf|vdml file (*.vdml)|*.vdml"
        fSave.ShowDialog()

        Dim fName As String = fSave.FileName

        If fName.Length > 0 Then
            If fSave.FilterIndex = 1 Then '.dxf
                doc.ExportToFile(fName)
            Else
                doc.ExportToFile(fName)
            End If
        End If
        fSave.Dispose()
    End Sub

    ''' <summary>
    ''' Prints the active layout to the given name, or to a .pdf path asked from the user when none
    ''' is given. An empty name after the dialog prints nothing. The window steps match PrintAll,
    ''' but this method finishes with PrintOut instead of PrintOutPage.
    ''' </summary>
    Public Sub Pdf(Optional ByVal Pdfname As String = "")
        If Pdfname.Length = 0 Then
            Dim oFile As New SaveFileDialog()
            oFile.Filter = "File PDF (*.pdf)|*.pdf"
            oFile.ShowDialog()
            Pdfname = oFile.FileName
        End If
        If Pdfname.Length > 0 Then
            With doc.ActiveLayOut
                .Printer.PrinterName = Pdfname
                .Printer.PrintExtents()
                .Printer.PrintWindow.AddWidth(5)
                .Printer.PrintScaleToFit()
                .Printer.PrintOut()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Prints every layout of the document into one job through a vdPrint configured by the printer
    ''' setup dialog. The method returns unless that dialog answers OK. Pdfname is only used as the
    ''' PrintDocument's DocumentName.
    ''' </summary>
    Public Sub PdfAll(Optional ByVal Pdfname As String = "")
        Dim printDlg As New VectorDraw.Professional.vdObjects.vdPrint()
        If printDlg.PrinterSetup() <> DialogResult.OK Then Return
        printDlg.SetUnRegisterDocument(doc)
        Dim document As System.Drawing.Printing.PrintDocument
        document = printDlg.UpdatePrinterFromProperties

        Dim printEvent As New System.Drawing.Printing.PrintEventArgs()
        document.DocumentName = Pdfname
        document.PrinterSettings.PrinterName = printDlg.PrinterName
        ' The paper rectangle 827 by 1169 and landscape are set on printDlg before
        ' UpdatePropertiesFromPrinter is called with the document.
        printDlg.paperSize = New Rectangle(0, 0, 827, 1169)
        printDlg.LandScape = True
        printDlg.UpdatePropertiesFromPrinter(document)

        ' OnStartPrint and OnEndPrint bracket the loop, so each layout's PrintOutPage runs between
        ' one start and one end of the same PrintDocument.
        document.PrintController.OnStartPrint(document, printEvent)
        ' For each layout in doc.LayOuts, the loop selects it, applies margins 20, 20, 20, 120,
        ' fits its extents to the paper, centers it and prints it with PrintOutPage. A document
        ' with three layouts therefore makes three PrintOutPage calls.
        For Each layout As VectorDraw.Professional.vdPrimaries.vdLayout In doc.LayOuts
            printDlg.SetLayout(layout)
            printDlg.margins = New VectorDraw.Professional.vdObjects.MARGINS(20, 20, 20, 120)
            printDlg.PrintExtents()
            printDlg.PrintScaleToFit()
            printDlg.CenterDrawingToPaper()
            printDlg.PrintOutPage()
        Next
        document.PrintController.OnEndPrint(document, printEvent)

    End Sub

    ''' <summary>
    ''' file_name is ByRef, so when the dialog supplies a path the caller's variable receives it.
    ''' doc.SaveAs runs only for a non-empty name, so a cancelled dialog saves nothing.
    ''' </summary>
    Public Sub ExportImage(Optional ByRef file_name As String = "")
        If file_name.Length = 0 Then
            Dim oPict As New SaveFileDialog
            oPict.Filter = "Files|*.bmp;*.jpg;*.png;*.pdf"
            oPict.ShowDialog()
            file_name = oPict.FileName
            oPict.Dispose()
        End If
        If file_name.Length > 0 Then doc.SaveAs(file_name)

    End Sub

    ''' <summary>
    ''' Stores the font name without touching the document. It takes effect at the next text call
    ''' that copies m_fontname into the Standard style.
    ''' </summary>
    Public WriteOnly Property FontName() As String
        Set(ByVal Value As String)
            m_fontname = Value
        End Set
    End Property

    ''' <summary>
    ''' Raw color integer for PrintVB, which reads it with Color.FromArgb.
    ''' </summary>
    Public WriteOnly Property Forecolor() As Integer
        Set(ByVal value As Integer)
            m_fontcolor = value
        End Set
    End Property

    ''' <summary>
    ''' Stores and returns the height unchanged, unlike SetStyle, which converts its size first.
    ''' </summary>
    Public Property Fontsize() As Single
        Get
            Return m_height
        End Get
        Set(ByVal Value As Single)
            m_height = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the factor that SetStyle applies to a size: 0.75 times the current pixel size. This
    ''' equals TrasformaPuntiInUser(1), because 1 * 72 / 96 = 0.75.
    ''' </summary>
    Public Function Scalafont() As Single
        Return 0.75 * doc.ActiveRender.PixelSize
    End Function

    ''' <summary>
    ''' Returns the same m_height as Fontsize, read-only and typed as Object because no type is
    ''' declared.
    ''' </summary>
    Public ReadOnly Property FontsizeUser()
        Get
            Return m_height
        End Get
    End Property

    ''' <summary>
    ''' Setting this value positions the next PrintVB line. Reading it after PrintVB gives the
    ''' position where the following line will go.
    ''' </summary>
    Public Property CurrentY() As Single
        Get
            Return m_CurrentY
        End Get
        Set(ByVal value As Single)
            m_CurrentY = value
        End Set
    End Property

    ''' <summary>
    ''' Horizontal start used by every PrintVB call until it is set again.
    ''' </summary>
    Public WriteOnly Property CurrentX() As Single
        Set(ByVal value As Single)
            m_CurrentX = value
        End Set
    End Property

    ''' <summary>
    ''' Scales h by 72/96 and then by the active render's pixel size. For h = 12 and PixelSize 0.5
    ''' the result is 12 * 72 / 96 * 0.5 = 4.5. The ByRef h is read but not changed.
    ''' </summary>
    Private Function TrasformaPuntiInUser(ByRef h As Single) As Single
        Return ((h * 72) / 96) * doc.ActiveRender.PixelSize
    End Function

    ''' <summary>
    ''' Returns the same doc as Activedocument.
    ''' </summary>
    Public ReadOnly Property ActivedocumentP As VectorDraw.Professional.vdObjects.vdDocument
        Get
            Return doc
        End Get
    End Property

    ''' <summary>
    ''' Resets the document and reapplies defaults, a white background and no auto grips, as Init
    ''' does. This method does not touch LayoutC, the text styles or the axis setting.
    ''' </summary>
    Public Sub newDocument()
        doc.[New]()
        doc.EnsureDefaults()
        doc.ActiveLayOut.BkColorEx = Color.White
        doc.EnableAutoGripOn = False
        doc.ActiveLayOut.Refresh()
    End Sub


    ''' <summary>
    ''' Adds a new white layout with the given name, the UCS axis hidden and printer paper not
    ''' shown, and makes it LayoutC. This method does not make it the active layout, so overloads
    ''' that add to doc.ActiveLayOut still draw into the previous one.
    ''' </summary>
    Public Sub SetLayout(ByVal name As String)
        Dim oLayOut As New VectorDraw.Professional.vdPrimaries.vdLayout()
        ' Every new object in this class is attached to the document with SetUnRegisterDocument
        ' before setDocumentDefaults runs, and is configured and added only after that.
        oLayOut.SetUnRegisterDocument(doc)
        oLayOut.setDocumentDefaults()
        oLayOut.Name = name
        oLayOut.ShowUCSAxis = False
        oLayOut.BkColorEx = Color.White
        oLayOut.DisableShowPrinterPaper = True
        doc.LayOuts.AddItem(oLayOut)
        LayoutC = oLayOut
    End Sub

    ''' <summary>
    ''' Must run before the other methods. It binds the control, copies its active document into
    ''' doc, stores Invert (ByRef but only read), and sets height 0.2, font Tahoma and cursor Y 0.
    ''' It then resets the document and adds two text styles.
    ''' </summary>
    Public Sub Init(ByRef v As VectorDraw.Professional.Control.VectorDrawBaseControl, ByRef Invert As Boolean, Optional ByVal ShowAxis As Boolean = True)

        VD = v
        doc = VD.ActiveDocument
        IsInverted = Invert
        m_height = 0.2
        m_fontname = "Tahoma"
        m_CurrentY = 0

        ' The document is reset before its active layout is read, so LayoutC is a layout of the
        ' reset document.
        doc.[New]()
        doc.EnsureDefaults()
        LayoutC = doc.ActiveLayOut
        LayoutC.BkColorEx = Color.White

        doc.EnableAutoGripOn = False
        ' Only Init sets ShowUCSAxis on the document. newDocument does not touch it.
        doc.ShowUCSAxis = ShowAxis
        LayoutC.Refresh()
        ' Creates two named styles: TextStyle1 uses Verdana and is added with AddItem, and
        ' Textstyle2 is created by TextStyles.Add, underlined and struck out, with Wingdings 2.
        ' getStyle can find either by name.
        Dim MY_STYLE As New VectorDraw.Professional.vdPrimaries.vdTextstyle()

        With MY_STYLE
            .SetUnRegisterDocument(VD.ActiveDocument)
            .setDocumentDefaults()
            .Name = "TextStyle1"
            .FontFile = "Verdana"
            VD.ActiveDocument.TextStyles.AddItem(MY_STYLE)
            Dim MY_STYLE1 As VectorDraw.Professional.vdPrimaries.vdTextstyle = VD.ActiveDocument.TextStyles.Add("Textstyle2")
            MY_STYLE1.Extra.IsUnderLine = True
            MY_STYLE1.Extra.IsStrikeOut = True
            MY_STYLE1.FontFile = "Wingdings 2"
        End With
        MY_STYLE.Dispose()
    End Sub

    ''' <summary>
    ''' Pastes the clipboard contents through the document's command action with the insertion point
    ''' at the origin (0, 0).
    ''' </summary>
    Public Sub Paste()
        Dim InsertionPoint As New VectorDraw.Geometry.gPoint(0, 0)
        doc.CommandAction.CmdClipPaste(InsertionPoint)
        InsertionPoint.Dispose()
    End Sub

    ''' <summary>
    ''' The Windows clipboard is emptied before the document copy, so afterwards it holds only what
    ''' CmdClipCopy puts there.
    ''' </summary>
    Public Sub Copy()
        System.Windows.Forms.Clipboard.Clear()
        ' All documet:
        doc.CommandAction.CmdClipCopy("all", 0)
    End Sub

    ''' <summary>
    ''' Looks up a Windows special folder through the late-bound Shell.Application COM object,
    ''' passing SpecialFolder to Namespace unchanged. Returns an empty string when Namespace gives
    ''' Nothing, and the folder's Self.Path otherwise. The late binding needs Option Strict Off.
    ''' </summary>
    Public Function GetSpecialFolderPath(ByRef SpecialFolder) As String
        Dim objShell As Object
        Dim objFolder As Object
        objShell = CreateObject("Shell.Application")
        With objShell

            objFolder = .Namespace(SpecialFolder)
        End With
        GetSpecialFolderPath = ""
        If objFolder IsNot Nothing Then GetSpecialFolderPath = objFolder.Self.Path
    End Function

    ''' <summary>
    ''' Builds an image entity from a file and registers the file in the document's image list, but
    ''' adds the entity to no layout, so the caller places it. wu and hu end up holding the entity's
    ''' bounding-box width and height. The return type is Object because none is declared.
    ''' </summary>
    Public Function Loadpicture(ByVal file As String, ByRef wu As Single, ByRef hu As Single)
        Dim IMGD As New VectorDraw.Professional.vdFigures.vdImage()
        IMGD.SetUnRegisterDocument(doc)
        IMGD.setDocumentDefaults()
        IMGD.ImageDefinition = VD.ActiveDocument.Images.Add(file)
        Dim BB As VectorDraw.Geometry.Box = IMGD.BoundingBox
        hu = IMGD.ImageDefinition.Height * doc.ActiveRender.PixelSize
        wu = IMGD.ImageDefinition.Width * doc.ActiveRender.PixelSize
        wu = BB.Right - BB.Left
        hu = BB.Top - BB.Bottom
        Return IMGD
    End Function

    Public Sub DwPdf(ByVal Pdfname As String)
        doc.Model.Printer.PrinterName = Pdfname
        doc.Model.Printer.PrintExtents()
        doc.Model.Printer.PrintWindow.AddWidth(5)
        doc.Model.Printer.PrintScaleToFit()
        doc.Model.Printer.PrintOut()
    End Sub

    ''' <summary>
    ''' Embeds a Bitmap into a new image definition and places an image of width W at (x, y) in
    ''' LayoutC. This overload has no IsInverted branch, so y is used as given. Display defaults to
    ''' 17 and is passed straight to the entity.
    ''' </summary>
    Public Function dwImage(ByRef bmp As Bitmap, ByRef x As Single, ByRef y As Single, ByRef W As Single, Optional ByVal Display As VectorDraw.Professional.Constants.VdConstImg = 17) As VectorDraw.Professional.vdFigures.vdImage
        Dim imageDef As New VectorDraw.Professional.vdPrimaries.vdImageDef
        ' The definition is loaded from bmp, updated and embedded before the image entity is given
        ' it.
        imageDef.Image.SelectImage(bmp)
        imageDef.Update()
        imageDef.EmbedImage()
        Dim IMGD As New VectorDraw.Professional.vdFigures.vdImage

        IMGD.SetUnRegisterDocument(VD.ActiveDocument)
        IMGD.setDocumentDefaults()
        CType(IMGD, VectorDraw.Professional.vdFigures.vdRect).InsertionPoint = New VectorDraw.Geometry.gPoint(x, y)
        IMGD.Width = W
        IMGD.ImageDefinition = imageDef
        IMGD.Display = Display
        LayoutC.Entities.AddItem(IMGD)
        Return IMGD
    End Function

    ''' <summary>
    ''' Places an image from a file in LayoutC with width W and aspect kept, then writes the placed
    ''' size back through the ByRef W and H. When inverted, the insertion y is -y - Height, so the
    ''' top edge sits at -y: y = 5 with Height 2 gives insertion y -7 and top edge -5.
    ''' </summary>
    Public Function dwImage(ByRef FileName As String, ByRef x As Single, ByRef y As Single, ByRef W As Single, ByRef H As Single) As VectorDraw.Professional.vdFigures.vdImage
        Dim VDImage As New VectorDraw.Professional.vdFigures.vdImage

        VDImage.SetUnRegisterDocument(VD.ActiveDocument)
        VDImage.setDocumentDefaults()
        VDImage.ImageDefinition = VD.ActiveDocument.Images.Add(FileName)
        VDImage.Width = W
        VDImage.KeepAspect = True
        VDImage.Display = CType(17, VectorDraw.Professional.Constants.VdConstImg)
        ' Height is read only after Width and KeepAspect have been set.
        If IsInverted Then
            CType(VDImage, VectorDraw.Professional.vdFigures.vdRect).InsertionPoint = New VectorDraw.Geometry.gPoint(x, -y - VDImage.Height)
        Else
            CType(VDImage, VectorDraw.Professional.vdFigures.vdRect).InsertionPoint = New VectorDraw.Geometry.gPoint(x, y)
        End If
        LayoutC.Entities.AddItem(VDImage)
        ' The bounding box is read after the entity has been added, and its width and height
        ' replace the caller's W and H.
        Dim BB As VectorDraw.Geometry.Box = VDImage.BoundingBox

        W = BB.Right - BB.Left
        H = BB.Top - BB.Bottom
        Return VDImage
    End Function

    ''' <summary>
    ''' Looks up a text style by name in the control's document, for example the TextStyle1 or
    ''' Textstyle2 that Init creates.
    ''' </summary>
    Public Function getStyle(ByRef TextStyleName As String) As VectorDraw.Professional.vdPrimaries.vdTextstyle
        Dim TST1 As VectorDraw.Professional.vdPrimaries.vdTextstyle
        TST1 = VD.ActiveDocument.TextStyles.FindName(TextStyleName)

        Return TST1
    End Function

    ''' <summary>
    ''' Only redraws the control and removes no entities, unlike dwCLS.
    ''' </summary>
    Public Sub VD_Clear()
        VD.Redraw()
    End Sub

    ''' <summary>
    ''' Builds a polyline over x's index range, so y must cover the same indexes, and adds it to
    ''' LayoutC. An existing BITMAP file gives an image hatch; otherwise a non-zero Col gives a
    ''' solid ARGB fill with AlphaBlending 100, and Col = 0 leaves the shape unfilled. File.Exists
    ''' returns False for an empty path, so the default BITMAP goes to the color test.
    ''' </summary>
    Public Function dwPolyGon(ByRef x() As Double, ByRef y() As Double, ByVal nv As Integer, ByRef Col As Integer, Optional ByRef BITMAP As String = "") As VectorDraw.Professional.vdFigures.vdPolyline
        Dim PL As New VectorDraw.Professional.vdFigures.vdPolyline()
        PL.SetUnRegisterDocument(VD.ActiveDocument)
        PL.setDocumentDefaults()

        Dim myPoint As VectorDraw.Geometry.gPoint

        ' When inverted, each vertex (x, y) is stored as (x, -y).
        If IsInverted Then
            For I As Integer = x.GetLowerBound(0) To x.GetUpperBound(0)
                myPoint = New VectorDraw.Geometry.gPoint(x(I), -y(I))
                PL.VertexList.Add(myPoint)
                myPoint.Dispose()
            Next
        Else
            For I As Integer = x.GetLowerBound(0) To x.GetUpperBound(0)
                myPoint = New VectorDraw.Geometry.gPoint(x(I), y(I))
                PL.VertexList.Add(myPoint)
                myPoint.Dispose()
            Next
        End If

        If System.IO.File.Exists(BITMAP) Then
            ' The image definition is added to doc.Images and used as the hatch image. Its
            ' HatchScale is the render's pixel size at the time of the call.
            Dim objImgDef As New VectorDraw.Professional.vdPrimaries.vdImageDef(doc)
            objImgDef.FileName = BITMAP
            doc.Images.Add(objImgDef)

            PL.HatchProperties = New VectorDraw.Professional.vdObjects.vdHatchProperties
            PL.HatchProperties.FillMode = CType(8, VectorDraw.Professional.Constants.VdConstFill)
            PL.HatchProperties.HatchImage = objImgDef
            PL.HatchProperties.HatchScale = doc.ActiveRender.PixelSize
            Dim final = doc.ViewSize

        ElseIf Not Col = 0 Then
            PL.HatchProperties = New VectorDraw.Professional.vdObjects.vdHatchProperties
            PL.HatchProperties.FillMode = CType(1, VectorDraw.Professional.Constants.VdConstFill)
            PL.HatchProperties.FillColor.AlphaBlending = 100
            PL.HatchProperties.FillColor.SystemColor = System.Drawing.Color.FromArgb(Col)
        End If

        LayoutC.Entities.AddItem(PL)
        Return PL
    End Function

    ''' <summary>
    ''' Draws a W by H rectangle from (x1, y1) in LayoutC with pen ColorB, thickness 1 and the given
    ''' line weight, with no IsInverted branch. A non-zero FillMode only switches the fill on; the
    ''' mode applied is the constant 2, in ColorFill with AlphaBlending 100.
    ''' </summary>
    Public Sub DwRect(ByVal x1 As Double, ByVal y1 As Double, ByVal W As Double, ByVal H As Double, ByVal ColorB As Color, ByVal ColorFill As Color, ByVal lineWeight As VectorDraw.Professional.Constants.VdConstLineWeight, ByVal FillMode As VectorDraw.Professional.Constants.VdConstFill)
        Dim R As New VectorDraw.Professional.vdFigures.vdRect()
        R.SetUnRegisterDocument(VD.ActiveDocument)
        R.setDocumentDefaults()
        R.InsertionPoint = New VectorDraw.Geometry.gPoint(x1, y1)
        R.Width = W
        R.Height = H
        CType(R, VectorDraw.Professional.vdPrimaries.vdFigure).PenColor.SystemColor = ColorB
        R.Thickness = 1
        CType(R, VectorDraw.Professional.vdPrimaries.vdFigure).LineWeight = lineWeight
        If Not FillMode = 0 Then
            R.HatchProperties = New VectorDraw.Professional.vdObjects.vdHatchProperties()
            R.HatchProperties.FillMode = CType(2, VectorDraw.Professional.Constants.VdConstFill)
            R.HatchProperties.FillColor.AlphaBlending = 100
            R.HatchProperties.FillColor.SystemColor = ColorFill
        End If
        LayoutC.Entities.AddItem(R)
        R.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the rectangle with corners (x1, y1) and (x2, y2) in LayoutC. Width is |x2 - x1| but
    ''' Height keeps the sign of y2 - y1 after any inversion: inverted y1 = 2 and y2 = 5 become -2
    ''' and -5, giving Height -3. The pen color is read as an OLE color.
    ''' </summary>
    Public Function DwRect(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByRef ColB As Integer, ByVal ColFill As Integer, Optional ByRef filetexture As String = "", Optional ByRef Angle As Single = 0) As VectorDraw.Professional.vdFigures.vdRect
        Dim R As New VectorDraw.Professional.vdFigures.vdRect()
        R.SetUnRegisterDocument(VD.ActiveDocument)
        R.setDocumentDefaults()
        If IsInverted Then
            y1 = -y1
            y2 = -y2
        End If
        R.InsertionPoint = New VectorDraw.Geometry.gPoint(x1, y1)
        R.Width = Math.Abs(x2 - x1)
        R.Height = y2 - y1
        CType(R, VectorDraw.Professional.vdPrimaries.vdFigure).PenColor.SystemColor = ColorTranslator.FromOle(ColB)
        ' A .gif texture maps to a hatch pattern only when a .pat file with the same path exists
        ' and its name contains an underscore. For C:\t\wall_BRICK.gif the method checks
        ' C:\t\wall_BRICK.pat and takes the pattern name BRICK, the part between the first
        ' underscore and any second one. In every other case myPattern ends up empty.
        Dim myPattern As String
        myPattern = filetexture
        If myPattern.Contains(".gif") Then
            myPattern = Replace(filetexture, ".gif", ".pat")
            If Not System.IO.File.Exists(myPattern) Then
                myPattern = ""
            Else
                If System.IO.Path.GetFileNameWithoutExtension(myPattern).Contains("_") Then
                    myPattern = System.IO.Path.GetFileNameWithoutExtension(myPattern).Split("_")(1)
                Else
                    myPattern = ""
                End If
            End If
        Else
            myPattern = ""
        End If

        ' Fills are chosen in this order: a derived pattern, then the texture file as an image
        ' hatch, then a solid color. The pattern background reads ColFill as ARGB, while the solid
        ' fill reads it as an OLE color, and ColFill = 0 skips both.
        If myPattern.Length > 0 Then
            R.HatchProperties = New VectorDraw.Professional.vdObjects.vdHatchProperties()
            R.HatchProperties.FillMode = CType(12, VectorDraw.Professional.Constants.VdConstFill)
            If Not ColFill = 0 Then R.HatchProperties.FillBkColor.SystemColor = Color.FromArgb(ColFill)
            ' The derived name is looked up in the document's hatch patterns and drawn at scale 1.
            R.HatchProperties.HatchPattern = doc.HatchPatterns.FindName(myPattern)
            R.HatchProperties.HatchScale = 1
        ElseIf System.IO.File.Exists(filetexture) Then
            Dim objImgDef As New VectorDraw.Professional.vdPrimaries.vdImageDef(doc)
            objImgDef.FileName = filetexture
            doc.Images.Add(objImgDef)

            R.HatchProperties = New VectorDraw.Professional.vdObjects.vdHatchProperties
            R.HatchProperties.FillMode = CType(8, VectorDraw.Professional.Constants.VdConstFill)
            R.HatchProperties.HatchImage = objImgDef
            R.HatchProperties.HatchScale = doc.ActiveRender.PixelSize
            Dim final = doc.ViewSize

        ElseIf Not ColFill = 0 Then
            R.HatchProperties = New VectorDraw.Professional.vdObjects.vdHatchProperties
            R.HatchProperties.FillMode = CType(1, VectorDraw.Professional.Constants.VdConstFill)
            R.HatchProperties.FillColor.SystemColor = ColorTranslator.FromOle(ColFill)
        End If
        LayoutC.Entities.AddItem(R)
        Return R
    End Function

    ''' <summary>
    ''' Reads the integer as AARRGGBB, as the ARGB-based methods here do. For example, -1 gives
    ''' opaque white.
    ''' </summary>
    Public Function ColorIntegerToColor(ByVal colore As Integer) As System.Drawing.Color
        ColorIntegerToColor = System.Drawing.Color.FromArgb(colore)
    End Function

    ''' <summary>
    ''' Shows the print preview of the active layout in portrait with PrintAsAPIWhenPossible off.
    ''' DwPreview does the same in landscape with a different third preview flag.
    ''' </summary>
    Public Sub PrintPreview()
        doc.ActiveLayOut.Printer.PrintAsAPIWhenPossible = False
        doc.ActiveLayOut.Printer.LandScape = False
        doc.ActiveLayOut.Printer.InitializePreviewFormProperties(True, True, False, False)
        doc.ActiveLayOut.Printer.Update()
        doc.ActiveLayOut.Printer.DialogPreview()
    End Sub

    ''' <summary>
    ''' Stores the font name, the color and a converted height. hFont goes through
    ''' TrasformaPuntiInUser, so hFont 10 with PixelSize 0.1 stores 10 * 0.75 * 0.1 = 0.75. None of
    ''' the ByRef arguments is changed.
    ''' </summary>
    Public Sub SetStyle(ByRef VDFontName As String, ByRef hFont As Single, ByRef fontcolor As Integer)

        m_height = TrasformaPuntiInUser(hFont)
        m_fontname = VDFontName
        m_fontcolor = fontcolor

    End Sub

    ''' <summary>
    ''' Writes one text line at (CurrentX, CurrentY) into LayoutC and moves the cursor on by 1.3
    ''' times the height. With height 0.2 and CurrentY 1, the text goes at y = 1 (or -1 when
    ''' inverted) and CurrentY becomes 1.26, so inverted lines run downward and plain ones upward.
    ''' </summary>
    Public Function PrintVB(ByRef Text As String) As VectorDraw.Professional.vdFigures.vdMText
        Dim x, y As Single
        x = m_CurrentX
        y = m_CurrentY
        ' A zero height is replaced by 0.1 and kept in m_height for later calls.
        If m_height = 0 Then m_height = 0.1
        Dim vdText As New VectorDraw.Professional.vdFigures.vdMText()
        vdText.SetUnRegisterDocument(VD.ActiveDocument)
        vdText.setDocumentDefaults()
        vdText.TextString = Text

        If IsInverted Then
            vdText.InsertionPoint = New VectorDraw.Geometry.gPoint(x, -y)
        Else
            vdText.InsertionPoint = New VectorDraw.Geometry.gPoint(x, y)
        End If

        CType(vdText, VectorDraw.Professional.vdPrimaries.vdFigure).PenColor.SystemColor = Color.FromArgb(m_fontcolor)
        vdText.VerJustify = 0
        ' The font is set on the document's Standard style rather than on this entity, so it is
        ' document-wide state and the last call to set it wins.
        doc.TextStyles.Standard.FontFile = m_fontname
        vdText.Height = m_height
        LayoutC.Entities.AddItem(vdText)
        ' Math.Abs makes a negative height advance the cursor in the same direction as a positive
        ' one.
        m_CurrentY = m_CurrentY + Math.Abs(m_height) * 1.3

        Return vdText
    End Function

    ''' <summary>
    ''' Measures text at the current m_height with a temporary vdText that is never added to a
    ''' layout. The text box is transformed by the entity's ECS matrix and its width returned. As a
    ''' side effect, the Standard style's font becomes m_fontname.
    ''' </summary>
    Public Function Textwidth(ByRef text As String) As Single
        Dim W_pixels As Double
        Dim H_pixels As Double
        Dim vdText As New VectorDraw.Professional.vdFigures.vdText()
        vdText.SetUnRegisterDocument(VD.ActiveDocument)
        vdText.setDocumentDefaults()
        vdText.TextString = text
        vdText.Height = m_height
        doc.TextStyles.Standard.FontFile = m_fontname

        Dim bbox As VectorDraw.Geometry.Box = vdText.TextBox
        bbox.TransformBy(vdText.ECSMatrix)
        W_pixels = bbox.Width
        H_pixels = bbox.Height
        Textwidth = W_pixels
        Dim Altezza = H_pixels
        vdText.Dispose()
    End Function

    ''' <summary>
    ''' Works the same way as Textwidth but returns the height of the transformed text box, with the
    ''' same side effect on the Standard style's font.
    ''' </summary>
    Public Function TextHeight(ByRef Text As String) As Single
        Dim vdText As New VectorDraw.Professional.vdFigures.vdText()

        vdText.SetUnRegisterDocument(VD.ActiveDocument)
        vdText.setDocumentDefaults()

        vdText.TextString = Text
        vdText.Height = m_height
        doc.TextStyles.Standard.FontFile = m_fontname
        Dim bbox As VectorDraw.Geometry.Box = vdText.TextBox
        bbox.TransformBy(vdText.ECSMatrix)
        vdText.Dispose()
        TextHeight = bbox.Height
    End Function

    ''' <summary>
    ''' Commands for View3D. Each member has its own case there except Line, which only triggers the
    ''' final redraw.
    ''' </summary>
    Enum ViewVD3D
        Cancel
        Render
        Shade
        ShadeOn
        Hide
        Wire
        Wire2D
        Rot
        World
        Back
        Top
        Bottom
        Front
        Left
        Right
        Line
        Vine
        Winw
        Vise
        ViseW
    End Enum

    ''' <summary>
    ''' Places multi-line text with explicit height, rotation, ARGB color and justification in
    ''' LayoutC, negating y when inverted. It also copies m_fontname into the Standard style.
    ''' </summary>
    Public Function PrintVD(ByRef Text As String, ByRef x As Single, ByRef y As Single, ByVal height As Single, ByRef Angle As Single, ByRef Col As Integer, Optional ByVal VerJustify As VectorDraw.Professional.Constants.VdConstVerJust = 0, Optional ByVal HorJustify As VectorDraw.Professional.Constants.VdConstHorJust = 0) As VectorDraw.Professional.vdFigures.vdMText
        Dim vdText As New VectorDraw.Professional.vdFigures.vdMText()
        vdText.SetUnRegisterDocument(VD.ActiveDocument)
        vdText.setDocumentDefaults()
        vdText.TextString = Text


        If IsInverted Then
            vdText.InsertionPoint = New VectorDraw.Geometry.gPoint(x, -y)
        Else
            vdText.InsertionPoint = New VectorDraw.Geometry.gPoint(x, y)
        End If

        CType(vdText, VectorDraw.Professional.vdPrimaries.vdFigure).PenColor.SystemColor = Color.FromArgb(Col)
        vdText.Height = height
        vdText.VerJustify = VerJustify
        vdText.HorJustify = HorJustify
        vdText.Rotation = Angle
        doc.TextStyles.Standard.FontFile = m_fontname
        LayoutC.Entities.AddItem(vdText)

        Return vdText
    End Function

    ''' <summary>
    ''' Measures text by adding a temporary vdMText at the origin to LayoutC, reading its TextBox
    ''' size, then removing and disposing it, so LayoutC ends with the entities it had before. The
    ''' entity is in the layout while TextBox is read.
    ''' </summary>
    Public Sub StringMeasure(ByRef Text As String, ByRef Htext As Single, ByRef w As Double, ByRef h As Double)
        Dim vdText As New VectorDraw.Professional.vdFigures.vdMText()
        vdText.SetUnRegisterDocument(VD.ActiveDocument)
        vdText.setDocumentDefaults()
        vdText.TextString = Text

        vdText.Height = Htext
        vdText.InsertionPoint = New VectorDraw.Geometry.gPoint(0, 0)
        LayoutC.Entities.AddItem(vdText)
        w = vdText.TextBox.Width
        h = vdText.TextBox.Height
        LayoutC.Entities.RemoveItem(vdText)

        vdText.Dispose()
    End Sub

    ''' <summary>
    ''' Returns the same doc as ActivedocumentP.
    ''' </summary>
    Public ReadOnly Property Activedocument As VectorDraw.Professional.vdObjects.vdDocument
        Get
            Return doc
        End Get
    End Property

    ''' <summary>
    ''' For example, VDDrawWidth 15 gives 1.5.
    ''' </summary>
    Private Function getDrawWidth() As Single
        Return VDDrawWidth / 10
    End Function

    ''' <summary>
    ''' Sets the document limits, grid visibility, spacing, colors, style and measure labels, then
    ''' redraws. GridStyle defaults to value 1 of the enum, and the measure line weight 100 and
    ''' placement 2 are passed as given.
    ''' </summary>
    Public Sub Grid(ByVal visibile As Boolean, ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal Sx As Double, ByVal Sy As Double, ByVal ColG As System.Drawing.Color, ByVal ColT As System.Drawing.Color, Optional GridStyle As VectorDraw.Render.vdRender.GridDrawingStyle = CType(1, VectorDraw.Render.vdRender.GridDrawingStyle))
        Dim lim As VectorDraw.Geometry.Box
        Dim pt1 As New VectorDraw.Geometry.gPoint(x1, y1)
        Dim pt2 As New VectorDraw.Geometry.gPoint(x2, y2)
        ' A zero width or height (x2 = x1 or y2 = y1) makes the limits the active layout's extents
        ' instead of the given box.
        If x2 - x1 = 0 Or y2 - y1 = 0 Then
            lim = doc.ActiveLayOut.GetExtents()
        Else
            lim = New VectorDraw.Geometry.Box(pt1, pt2)
        End If
        doc.Limits = lim
        doc.GridMode = visibile
        doc.GridSpaceX = Sx
        doc.GridSpaceY = Sy
        doc.GlobalRenderProperties.GridColor = ColG
        doc.GridStyle = GridStyle
        doc.Model.GridMeasure.TextColor = New VectorDraw.Professional.vdObjects.vdColor(ColT)
        doc.Model.GridMeasure.LineWeight = CType(100, VectorDraw.Professional.Constants.VdConstLineWeight)
        doc.Model.GridMeasure.Placement = CType(2, VectorDraw.Professional.vdObjects.GridMeasured.GridMeasuredValuesPlacementFlag)
        pt1.Dispose()
        pt2.Dispose()

        doc.Redraw(False)
    End Sub

    ''' <summary>
    ''' Places text at (x1, y1) in LayoutC, wrapped to width x2 - x1 when x2 &gt; x1. Text = Nothing
    ''' is also True for "" in VB, so empty text returns Nothing. When x2 and y2 are both 0 they are
    ''' set to the text's far corner in caller coordinates: x1 = 1 and y1 = 2 with a 3 by 0.5 box
    ''' give x2 = 4 and y2 = 2.5.
    ''' </summary>
    Public Function dwPrintToRect(ByRef Text As String, ByVal x1 As Single, ByVal y1 As Single, ByRef x2 As Single, ByRef y2 As Single, ByVal height As Single, ByRef Angle As Single, ByRef Col As Integer, Optional ByRef Align As Integer = 0) As VectorDraw.Professional.vdFigures.vdMText
        If Text = Nothing Then Return Nothing
        Dim Wtext, Htext As Double
        Dim vdText As New VectorDraw.Professional.vdFigures.vdMText()
        vdText.SetUnRegisterDocument(VD.ActiveDocument)
        vdText.setDocumentDefaults()
        vdText.TextString = Text
        If x2 > x1 Then
            vdText.BoxWidth = x2 - x1
        End If
        Dim P As VectorDraw.Geometry.gPoint
        If IsInverted Then
            P = New VectorDraw.Geometry.gPoint(x1, -y1)
        Else
            P = New VectorDraw.Geometry.gPoint(x1, y1)
        End If
        vdText.InsertionPoint = P
        CType(vdText, VectorDraw.Professional.vdPrimaries.vdFigure).PenColor.SystemColor = Color.FromArgb(Col)
        vdText.Height = height
        vdText.VerJustify = 0
        vdText.Rotation = Angle
        ' The Standard font changes only when a font name has been set.
        If Not m_fontname.Length = 0 Then doc.TextStyles.Standard.FontFile = m_fontname
        LayoutC.Entities.AddItem(vdText)

        Wtext = vdText.TextBox.Width
        Htext = vdText.TextBox.Height
        If x2 = 0 And y2 = 0 Then
            x2 = x1 + Wtext
            y2 = y1 + Htext
        End If

        Return vdText
    End Function

    ''' <summary>
    ''' Draws a circle at (x, y), with y negated when inverted, and reads the pen color ColC as
    ''' ARGB. A non-zero ColI adds a solid fill. AlphaBlending is applied only when it is non-zero,
    ''' so the default 0 keeps the fill's own blending.
    ''' </summary>
    Public Function dwCircle(ByRef x As Single, ByRef y As Single, ByRef Radius As Single, ByRef ColC As Integer, ByRef ColI As Integer, Optional ByVal AlphaBlending As Byte = 0) As VectorDraw.Professional.vdFigures.vdCircle
        Dim vdCircle As New VectorDraw.Professional.vdFigures.vdCircle()
        vdCircle.SetUnRegisterDocument(VD.ActiveDocument)
        vdCircle.setDocumentDefaults()
        Dim Center As VectorDraw.Geometry.gPoint
        If IsInverted Then
            Center = New VectorDraw.Geometry.gPoint(x, -y)
        Else
            Center = New VectorDraw.Geometry.gPoint(x, y)
        End If
        vdCircle.Center = Center
        vdCircle.Radius = Radius
        CType(vdCircle, VectorDraw.Professional.vdPrimaries.vdFigure).PenColor.SystemColor = Color.FromArgb(ColC)
        If Not ColI = 0 Then
            vdCircle.HatchProperties = New VectorDraw.Professional.vdObjects.vdHatchProperties()
            vdCircle.HatchProperties.FillMode = CType(1, VectorDraw.Professional.Constants.VdConstFill)
            If AlphaBlending = 0 Then
            Else
                vdCircle.HatchProperties.FillColor.AlphaBlending = AlphaBlending
            End If
            vdCircle.HatchProperties.FillColor.SystemColor = Color.FromArgb(ColI)
        End If

        LayoutC.Entities.AddItem(vdCircle)
        Center.Dispose()
        Return vdCircle
    End Function

    ''' <summary>
    ''' Shows the print preview of the active layout in landscape.
    ''' </summary>
    Public Sub DwPreview()
        doc.ActiveLayOut.Printer.LandScape = True
        doc.ActiveLayOut.Printer.InitializePreviewFormProperties(True, True, True, False)
        doc.ActiveLayOut.Printer.Update()
        doc.ActiveLayOut.Printer.DialogPreview()
    End Sub

    Public Sub GetViewSize()

    End Sub
    ''' <summary>
    ''' Reads the document's view size each time it is accessed.
    ''' </summary>
    Public ReadOnly Property ViewSize As Double
        Get
            Return doc.ViewSize
        End Get
    End Property

    ''' <summary>
    ''' Removes every entity from LayoutC and redraws. Entities in blocks, or in doc.ActiveLayOut
    ''' when it is a different layout, stay.
    ''' </summary>
    Public Sub dwCLS()

        LayoutC.Entities.RemoveAll()

        doc.Redraw(False)

    End Sub

    ''' <summary>
    ''' Adds a dimension of type 1 between (x1, y1) and (x2, y2) to the active layout, with two
    ''' decimals and no IsInverted branch. The dimension line passes through the point at distance
    ''' offset from (x1, y1) at angle about -π/4, so offset 1 from (0, 0) gives about (0.707,
    ''' -0.707). Rotation is about π/2.
    ''' </summary>
    Public Sub DwDimension(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal Col As Integer, ByVal Htext As Double, ByVal ArrowSize As Double, ByVal offset As Double)
        Dim [DIM] As New VectorDraw.Professional.vdFigures.vdDimension()
        With [DIM]
            .SetUnRegisterDocument(VD.ActiveDocument)
            .setDocumentDefaults()
            CType([DIM], VectorDraw.Professional.vdPrimaries.vdFigure).PenColor.SystemColor = Color.FromArgb(Col)
            .dimType = CType(1, VectorDraw.Professional.Constants.VdConstDimType)
            .DecimalPrecision = 2
            .DefPoint1 = New VectorDraw.Geometry.gPoint(x1, y1)
            .DefPoint2 = New VectorDraw.Geometry.gPoint(x2, y2)
            Dim op3 = New VectorDraw.Geometry.gPoint(x1, y1)
            .LinePosition = VectorDraw.Geometry.gPoint.Polar(op3, -0.7853981633974, offset)
            .Rotation = 1.5707963267948
            .ArrowSize = ArrowSize
            .TextHeight = Htext
            doc.ActiveLayOut.Entities.AddItem([DIM])

            [DIM].Dispose()
            op3.Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Runs a zoom command chosen by a letter or word. C is ByRef and lowered in place, so the
    ''' caller's string becomes lower case. "+" scales by 1/0.9 and "-" by 0.9, so one of each
    ''' returns to the same scale. Unknown codes do nothing.
    ''' </summary>
    Public Sub Zoom(ByRef C As String, Optional ByVal x1 As Double = 0, Optional ByVal y1 As Double = 0, Optional ByVal x2 As Double = 0, Optional ByVal y2 As Double = 0)
        C = LCase(C)
        If doc Is Nothing Then Return
        Dim p1 As VectorDraw.Geometry.gPoint = Nothing
        Dim p2 As VectorDraw.Geometry.gPoint = Nothing
        Select Case C
            Case "+"
                doc.CommandAction.Zoom("s", 1.1111111111111112, Nothing)
            Case "-"
                doc.CommandAction.Zoom("s", 0.9, Nothing)
            Case "a", "all"
                doc.CommandAction.Zoom("A", Nothing, Nothing)
            Case "p", "previous"
                doc.CommandAction.Zoom("p", Nothing, Nothing)
            Case "w", "window"
                doc.CommandAction.Zoom("w", Nothing, Nothing)
            Case "e", "extends"
                doc.CommandAction.Zoom("e", Nothing, Nothing)
            ' Zooms to a window from the left edge and 0.1 above the top of the extents, down to y
            ' = -10 at their right edge.
            Case "l", "100"
                Dim bb As VectorDraw.Geometry.Box = doc.ActiveLayOut.GetExtents
                p1 = New VectorDraw.Geometry.gPoint(bb.Min.x, bb.Max.y + 0.1)
                p2 = New VectorDraw.Geometry.gPoint(bb.Max.x, -10)
                doc.ActiveLayOut.ZoomWindow(p1, p2)
                doc.Redraw(False)

            ' The two corner arguments are used as given, with no inversion.
            Case "wp"
                p1 = New VectorDraw.Geometry.gPoint(x1, y1)
                p2 = New VectorDraw.Geometry.gPoint(x2, y2)
                doc.CommandAction.Zoom("W", p1, p2)
            Case "r"
                doc.Redraw(False)
        End Select
        ' Only the l, 100 and wp cases create points, so only those points are disposed.
        If p1 IsNot Nothing Then p1.Dispose()
        If p2 IsNot Nothing Then p2.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the document's save dialog with the current file name as its start. Only a result
    ''' other than Nothing is saved with SaveAs.
    ''' </summary>
    Public Sub DwSaveAs()
        Dim FileName As String = ""
        Dim NewFile As String = doc.GetSaveFileNameDlg(VD.ActiveDocument.FileName, FileName)
        If NewFile IsNot Nothing Then
            doc.SaveAs(NewFile)
        End If
    End Sub

    ''' <summary>
    ''' Redraws the control and returns 0, the default of an Integer function with no Return.
    ''' </summary>
    Public Function DwRedraw() As Integer
        VD.Redraw()

    End Function

    ''' <summary>
    ''' Zooms to everything and returns the Integer default 0.
    ''' </summary>
    Public Function DwZoomAll() As Integer
        doc.CommandAction.Zoom("A", Nothing, Nothing)
    End Function

    ''' <summary>
    ''' Starts the document's pan command and returns the Integer default 0.
    ''' </summary>
    Public Function Pan() As Integer
        doc.CommandAction.Pan()

    End Function

    ''' <summary>
    ''' Zooms the active layout to the window with corners (x1, y1) and (x2, y2) at z = 0. No
    ''' inversion is applied.
    ''' </summary>
    Public Sub ZoomScale(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double)

        Dim p1 As New VectorDraw.Geometry.gPoint(x1, y1, 0)
        Dim p2 As New VectorDraw.Geometry.gPoint(x2, y2, 0)

        doc.ActiveLayOut.ZoomWindow(p1, p2)
        p1.Dispose()
        p2.Dispose()

    End Sub

    ''' <summary>
    ''' Adds a line to LayoutC, with y negated when inverted and the pen given as a Color. Any
    ''' non-empty T switches the line type to DASHDOT0 from the document's line types.
    ''' </summary>
    Public Function DwLine(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal color As Color, Optional ByVal T As String = "") As VectorDraw.Professional.vdFigures.vdLine
        Dim Line As VectorDraw.Professional.vdFigures.vdLine
        Dim P1 As VectorDraw.Geometry.gPoint
        Dim P2 As VectorDraw.Geometry.gPoint
        If IsInverted Then
            P1 = New VectorDraw.Geometry.gPoint(x1, -y1)
            P2 = New VectorDraw.Geometry.gPoint(x2, -y2)
        Else
            P1 = New VectorDraw.Geometry.gPoint(x1, y1)
            P2 = New VectorDraw.Geometry.gPoint(x2, y2)
        End If
        Line = New VectorDraw.Professional.vdFigures.vdLine(P1, P2)
        Line.SetUnRegisterDocument(VD.ActiveDocument)
        Line.setDocumentDefaults()
        CType(Line, VectorDraw.Professional.vdPrimaries.vdFigure).PenColor.SystemColor = color
        If T <> "" Then
            Line.LineType = doc.LineTypes.FindName("DASHDOT0")
        End If
        LayoutC.Entities.AddItem(Line)
        P1.Dispose()
        P2.Dispose()
        Return Line
    End Function

    ''' <summary>
    ''' Same as the Color overload but with an ARGB integer, so the default Col 0 gives FromArgb(0),
    ''' with every byte zero.
    ''' </summary>
    Public Function DwLine(ByRef x1 As Single, ByRef y1 As Single, ByRef x2 As Single, ByRef y2 As Single, Optional ByRef Col As Integer = 0) As VectorDraw.Professional.vdFigures.vdLine
        Dim Line As VectorDraw.Professional.vdFigures.vdLine
        Dim P1 As VectorDraw.Geometry.gPoint
        Dim P2 As VectorDraw.Geometry.gPoint
        If IsInverted Then
            P1 = New VectorDraw.Geometry.gPoint(x1, -y1)
            P2 = New VectorDraw.Geometry.gPoint(x2, -y2)
        Else
            P1 = New VectorDraw.Geometry.gPoint(x1, y1)
            P2 = New VectorDraw.Geometry.gPoint(x2, y2)
        End If
        Line = New VectorDraw.Professional.vdFigures.vdLine(P1, P2)
        Line.SetUnRegisterDocument(VD.ActiveDocument)
        Line.setDocumentDefaults()
        CType(Line, VectorDraw.Professional.vdPrimaries.vdFigure).PenColor.SystemColor = Color.FromArgb(Col)
        P1.Dispose()
        P2.Dispose()
        LayoutC.Entities.AddItem(Line)
        Return Line
    End Function

    ''' <summary>
    ''' Adds the line to blk instead of a layout. The y inversion still applies.
    ''' </summary>
    Public Function DwLine(ByVal blk As VectorDraw.Professional.vdPrimaries.vdBlock, ByRef x1 As Single, ByRef y1 As Single, ByRef x2 As Single, ByRef y2 As Single, Optional ByRef Col As Integer = 0) As VectorDraw.Professional.vdFigures.vdLine
        Dim Line As VectorDraw.Professional.vdFigures.vdLine
        Dim P1 As VectorDraw.Geometry.gPoint
        Dim P2 As VectorDraw.Geometry.gPoint
        If IsInverted Then
            P1 = New VectorDraw.Geometry.gPoint(x1, -y1)
            P2 = New VectorDraw.Geometry.gPoint(x2, -y2)
            Line = New VectorDraw.Professional.vdFigures.vdLine(P1, P2)
        Else
            P1 = New VectorDraw.Geometry.gPoint(x1, y1)
            P2 = New VectorDraw.Geometry.gPoint(x2, y2)
            Line = New VectorDraw.Professional.vdFigures.vdLine(P1, P2)
        End If
        Line.SetUnRegisterDocument(VD.ActiveDocument)
        Line.setDocumentDefaults()
        CType(Line, VectorDraw.Professional.vdPrimaries.vdFigure).PenColor.SystemColor = Color.FromArgb(Col)

        blk.Entities.AddItem(Line)
        P1.Dispose()
        P2.Dispose()

        Return Line
    End Function

    ''' <summary>
    ''' Adds a polyline built from x and y, with no inversion, to blk. It is closed with flag 1 when
    ''' close is set and uses flag 0 otherwise, and the pen is read as an OLE color. On Error Resume
    ''' Next makes a failing statement pass on to the next, so a y array shorter than x adds only
    ''' the vertices y covers.
    ''' </summary>
    Public Function dwPolyLine(ByVal blk As VectorDraw.Professional.vdPrimaries.vdBlock, ByRef x() As Double, ByRef y() As Double, ByRef Color As Integer, Optional ByVal close As Boolean = False) As VectorDraw.Professional.vdFigures.vdPolyline
        On Error Resume Next
        Dim PL As New VectorDraw.Professional.vdFigures.vdPolyline()
        PL.SetUnRegisterDocument(VD.ActiveDocument)
        PL.setDocumentDefaults()


        For I As Integer = x.GetLowerBound(0) To x.GetUpperBound(0)
            PL.VertexList.Add(New VectorDraw.Geometry.gPoint(x(I), y(I)))
        Next
        If close Then
            PL.Flag = CType(1, VectorDraw.Professional.Constants.VdConstPlineFlag)
        Else
            PL.Flag = CType(0, VectorDraw.Professional.Constants.VdConstPlineFlag)

        End If

        CType(PL, VectorDraw.Professional.vdPrimaries.vdFigure).PenColor.SystemColor = ColorTranslator.FromOle(Color)
        blk.Entities.AddItem(PL)
        Return PL
    End Function

    ''' <summary>
    ''' Adds single-line blue text at (x1, y1) to LayoutC with no inversion. Its font and height
    ''' come from setting Verdana and HT on the document's Standard style, which changes them for
    ''' all Standard text, and m_fontname is not applied.
    ''' </summary>
    Public Sub DwText(ByVal x1 As Double, ByVal y1 As Double, ByVal T As String, ByVal HT As Single)
        Dim Text As New VectorDraw.Professional.vdFigures.vdText()
        Text.SetUnRegisterDocument(VD.ActiveDocument)
        Text.setDocumentDefaults()
        CType(Text, VectorDraw.Professional.vdPrimaries.vdFigure).PenColor.SystemColor = Color.Blue
        Text.TextString = T
        VD.ActiveDocument.TextStyles.Standard.FontFile = "Verdana"
        VD.ActiveDocument.TextStyles.Standard.Height = HT
        Text.InsertionPoint = New VectorDraw.Geometry.gPoint(x1, y1)
        LayoutC.Entities.AddItem(Text)
        Text.Dispose()
    End Sub

    ''' <summary>
    ''' Adds 3D multi-line text to the active layout rather than LayoutC, negating y when inverted
    ''' and keeping z. The Standard font changes only when m_fontname is not empty.
    ''' </summary>
    Public Function DwText(ByRef Text As String, ByRef x As Double, ByRef y As Double, ByRef z As Double, ByVal height As Single, ByRef Angle As Single, ByRef Col As Integer) As VectorDraw.Professional.vdFigures.vdMText
        Dim vdText As New VectorDraw.Professional.vdFigures.vdMText()
        vdText.SetUnRegisterDocument(VD.ActiveDocument)
        vdText.setDocumentDefaults()

        vdText.TextString = Text

        If IsInverted Then
            vdText.InsertionPoint = New VectorDraw.Geometry.gPoint(x, -y, z)
        Else
            vdText.InsertionPoint = New VectorDraw.Geometry.gPoint(x, y, z)
        End If

        CType(vdText, VectorDraw.Professional.vdPrimaries.vdFigure).PenColor.SystemColor = Color.FromArgb(Col)
        vdText.Height = height
        vdText.VerJustify = 0
        vdText.Rotation = Angle
        If Not m_fontname = "" Then doc.TextStyles.Standard.FontFile = m_fontname
        doc.ActiveLayOut.Entities.AddItem(vdText)

        Return vdText
    End Function

    ''' <summary>
    ''' Adds multi-line text to blk, negating y when inverted. Color and angle default to 0.
    ''' </summary>
    Public Function DwText(ByVal blk As VectorDraw.Professional.vdPrimaries.vdBlock, ByRef Text As String, ByRef x As Single, ByRef y As Single, ByVal height As Single, Optional ByRef Col As Integer = 0, Optional ByRef Angle As Single = 0) As VectorDraw.Professional.vdFigures.vdMText
        Dim vdText As New VectorDraw.Professional.vdFigures.vdMText()
        vdText.SetUnRegisterDocument(VD.ActiveDocument)
        vdText.setDocumentDefaults()

        vdText.TextString = Text

        If IsInverted Then
            vdText.InsertionPoint = New VectorDraw.Geometry.gPoint(x, -y)
        Else
            vdText.InsertionPoint = New VectorDraw.Geometry.gPoint(x, y)
        End If

        CType(vdText, VectorDraw.Professional.vdPrimaries.vdFigure).PenColor.SystemColor = Color.FromArgb(Col)
        vdText.Height = height
        vdText.VerJustify = 0
        vdText.Rotation = Angle
        If Not m_fontname = "" Then doc.TextStyles.Standard.FontFile = m_fontname
        blk.Entities.AddItem(vdText)

        Return vdText
    End Function

    ''' <summary>
    ''' Measures exactly like the other StringMeasure overload, with the temporary entity placed in
    ''' LayoutC and removed again.
    ''' </summary>
    Public Sub StringMeasure(ByVal blk As VectorDraw.Professional.vdPrimaries.vdBlock, ByRef Text As String, ByRef Htext As Single, ByRef w As Double, ByRef h As Double)
        Dim vdText As New VectorDraw.Professional.vdFigures.vdMText()
        vdText.SetUnRegisterDocument(VD.ActiveDocument)
        vdText.setDocumentDefaults()
        vdText.TextString = Text
        vdText.Height = Htext
        vdText.InsertionPoint = New VectorDraw.Geometry.gPoint(0, 0)
        LayoutC.Entities.AddItem(vdText)
        w = vdText.TextBox.Width
        h = vdText.TextBox.Height
        LayoutC.Entities.RemoveItem(vdText)

        vdText.Dispose()
    End Sub

    ''' <summary>
    ''' Adds a rectangle to blk with no inversion. A texture file gives an image hatch; otherwise a
    ''' non-zero Col gives a solid fill. Col is read as ARGB for the pen and as OLE for the fill, so
    ''' 255 gives a blue pen with alpha 0 but a red fill.
    ''' </summary>
    Public Function DwRect(ByVal blk As VectorDraw.Professional.vdPrimaries.vdBlock, ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByRef Col As Integer, Optional ByRef filetexture As String = "", Optional ByRef Angle As Single = 0) As VectorDraw.Professional.vdFigures.vdRect
        Dim R As New VectorDraw.Professional.vdFigures.vdRect()
        R.SetUnRegisterDocument(VD.ActiveDocument)
        R.setDocumentDefaults()
        R.InsertionPoint = New VectorDraw.Geometry.gPoint(x1, y1)
        R.Width = Math.Abs(x2 - x1)
        R.Height = y2 - y1
        CType(R, VectorDraw.Professional.vdPrimaries.vdFigure).PenColor.SystemColor = Color.FromArgb(Col)

        If System.IO.File.Exists(filetexture) Then
            Dim objImgDef As New VectorDraw.Professional.vdPrimaries.vdImageDef(doc)
            objImgDef.FileName = filetexture
            doc.Images.Add(objImgDef)

            R.HatchProperties = New VectorDraw.Professional.vdObjects.vdHatchProperties
            R.HatchProperties.FillMode = CType(8, VectorDraw.Professional.Constants.VdConstFill)
            R.HatchProperties.HatchImage = objImgDef
            R.HatchProperties.HatchScale = doc.ActiveRender.PixelSize
            Dim final = doc.ViewSize

        ElseIf Not Col = 0 Then
            R.HatchProperties = New VectorDraw.Professional.vdObjects.vdHatchProperties
            R.HatchProperties.FillMode = CType(1, VectorDraw.Professional.Constants.VdConstFill)
            R.HatchProperties.FillColor.AlphaBlending = 100
            R.HatchProperties.FillColor.SystemColor = ColorTranslator.FromOle(Col)
        End If
        blk.Entities.AddItem(R)
        Return R
    End Function

    ''' <summary>
    ''' Inserts a block reference at (x, y) into the active layout, using the block named BlockName
    ''' when it is non-empty and blk otherwise. The pen color index is 55 and no inversion is
    ''' applied.
    ''' </summary>
    Public Sub BlockInsert(ByVal x As Double, ByVal y As Double, ByVal BlockName As String, ByVal blk As VectorDraw.Professional.vdPrimaries.vdBlock)

        Dim VBinsertX As VectorDraw.Professional.vdFigures.vdInsert
        VBinsertX = New VectorDraw.Professional.vdFigures.vdInsert

        With VBinsertX
            .SetUnRegisterDocument(doc)
            .setDocumentDefaults()
            If (BlockName.Length > 0) Then .Block = doc.Blocks.FindName(BlockName) Else .Block = blk
            .InsertionPoint = New VectorDraw.Geometry.gPoint(x, y)
            CType(VBinsertX, VectorDraw.Professional.vdPrimaries.vdFigure).PenColor.ColorIndex = 55

            doc.ActiveLayOut.Entities.AddItem(VBinsertX)
            VBinsertX.Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Sets the 3D flag before starting the view rotation command, the same as View3D with Rot.
    ''' </summary>
    Public Sub Rotate()
        m_view3D = True
        VectorDraw.Professional.ActionUtilities.vdCommandAction.View3D_Vrot(doc)
    End Sub

    ''' <summary>
    ''' Returns the flag that Rotate and View3D keep.
    ''' </summary>
    Public Function Getview3D() As Boolean
        Return m_view3D
    End Function

    ''' <summary>
    ''' Runs the chosen view command on doc, and every path ends with doc.Redraw(True). Only Rot and
    ''' Top change the flag that Getview3D returns.
    ''' </summary>
    Public Sub View3D(ByVal c As ViewVD3D)
        Select Case c
            Case ViewVD3D.Cancel
                doc.CommandAction.Cancel()

            Case ViewVD3D.Render
                VectorDraw.Professional.ActionUtilities.vdCommandAction.View3D_Render(doc)
            Case ViewVD3D.Shade
                VectorDraw.Professional.ActionUtilities.vdCommandAction.View3D_Shade(doc)
            Case ViewVD3D.ShadeOn
                VectorDraw.Professional.ActionUtilities.vdCommandAction.View3D_ShadeOn(doc)
            Case ViewVD3D.Hide
                VectorDraw.Professional.ActionUtilities.vdCommandAction.View3D_Hide(doc)
            Case ViewVD3D.Wire
                VectorDraw.Professional.ActionUtilities.vdCommandAction.View3D_Wire(doc)
            Case ViewVD3D.Wire2D
                VectorDraw.Professional.ActionUtilities.vdCommandAction.View3D_Wire2d(doc)
            Case ViewVD3D.Rot
                VectorDraw.Professional.ActionUtilities.vdCommandAction.View3D_Vrot(doc)
                m_view3D = True
            Case ViewVD3D.World
                VectorDraw.Professional.ActionUtilities.vdCommandAction.View3D_VWorld(doc)
            Case ViewVD3D.Back
                VectorDraw.Professional.ActionUtilities.vdCommandAction.View3D_VBack(doc)
            Case ViewVD3D.Top
                VectorDraw.Professional.ActionUtilities.vdCommandAction.View3D_VTop(doc)
                m_view3D = False
            Case ViewVD3D.Bottom
                VectorDraw.Professional.ActionUtilities.vdCommandAction.View3D_VBottom(doc)
            Case ViewVD3D.Front
                VectorDraw.Professional.ActionUtilities.vdCommandAction.View3D_VFront(doc)
            Case ViewVD3D.Left
                VectorDraw.Professional.ActionUtilities.vdCommandAction.View3D_VLeft(doc)
            Case ViewVD3D.Right
                VectorDraw.Professional.ActionUtilities.vdCommandAction.View3D_VRight(doc)
            Case ViewVD3D.Vine
                VectorDraw.Professional.ActionUtilities.vdCommandAction.View3D_VINE(doc)
            Case ViewVD3D.Winw
                VectorDraw.Professional.ActionUtilities.vdCommandAction.View3D_VINW(doc)
            Case ViewVD3D.Vise
                VectorDraw.Professional.ActionUtilities.vdCommandAction.View3D_VISE(doc)
            Case ViewVD3D.ViseW
                VectorDraw.Professional.ActionUtilities.vdCommandAction.View3D_VISW(doc)

        End Select
        doc.Redraw(True)
    End Sub

    ''' <summary>
    ''' Adds 3D multi-line text to the active layout, negating y when inverted. VerJustify = Nothing
    ''' assigns the enum's default value 0.
    ''' </summary>
    Public Function PrintVD(ByRef Text As String, ByRef x As Single, ByRef y As Single, ByVal z As Single, ByVal height As Single, ByRef Angle As Single, ByRef Col As Integer) As VectorDraw.Professional.vdFigures.vdMText
        Dim vdText As New VectorDraw.Professional.vdFigures.vdMText()
        vdText.SetUnRegisterDocument(VD.ActiveDocument)
        vdText.setDocumentDefaults()

        vdText.TextString = Text
        If IsInverted Then
            vdText.InsertionPoint = New VectorDraw.Geometry.gPoint(x, -y, z)
        Else
            vdText.InsertionPoint = New VectorDraw.Geometry.gPoint(x, y, z)
        End If

        CType(vdText, VectorDraw.Professional.vdPrimaries.vdFigure).PenColor.SystemColor = Color.FromArgb(Col)
        vdText.Height = height
        vdText.VerJustify = Nothing
        vdText.Rotation = Angle
        doc.TextStyles.Standard.FontFile = m_fontname
        doc.ActiveLayOut.Entities.AddItem(vdText)
        Return vdText
    End Function

    ''' <summary>
    ''' Adds a 3D line to the active layout rather than LayoutC, negating y when inverted and
    ''' keeping z.
    ''' </summary>
    Public Function DwLine(ByRef x1 As Double, ByRef y1 As Double, ByVal z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByVal z2 As Double, Optional ByRef Col As Integer = 0) As VectorDraw.Professional.vdFigures.vdLine
        Dim Line As VectorDraw.Professional.vdFigures.vdLine
        Dim P1 As VectorDraw.Geometry.gPoint
        Dim P2 As VectorDraw.Geometry.gPoint
        If IsInverted Then
            P1 = New VectorDraw.Geometry.gPoint(x1, -y1, z1)
            P2 = New VectorDraw.Geometry.gPoint(x2, -y2, z2)
            Line = New VectorDraw.Professional.vdFigures.vdLine(P1, P2)
        Else
            P1 = New VectorDraw.Geometry.gPoint(x1, y1, z1)
            P2 = New VectorDraw.Geometry.gPoint(x2, y2, z2)
            Line = New VectorDraw.Professional.vdFigures.vdLine(P1, P2)
        End If
        P1.Dispose()
        P2.Dispose()
        Line.SetUnRegisterDocument(VD.ActiveDocument)
        Line.setDocumentDefaults()
        CType(Line, VectorDraw.Professional.vdPrimaries.vdFigure).PenColor.SystemColor = Color.FromArgb(Col)

        doc.ActiveLayOut.Entities.AddItem(Line)

        Return Line
    End Function

    ''' <summary>
    ''' Works like the 2D DwDimension, with z, a chosen precision and the same -π/4 offset and π/2
    ''' rotation, but adds to LayoutC and returns the dimension.
    ''' </summary>
    Public Function DwDimension(ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double, ByVal Col As Integer, ByVal Htext As Double, ByVal ArrowSize As Double, ByVal offset As Double, Optional ByVal DecimalPrecision As Short = 2) As VectorDraw.Professional.vdFigures.vdDimension
        Dim [DIM] As New VectorDraw.Professional.vdFigures.vdDimension()
        With [DIM]
            .SetUnRegisterDocument(VD.ActiveDocument)
            .setDocumentDefaults()
            CType([DIM], VectorDraw.Professional.vdPrimaries.vdFigure).PenColor.SystemColor = Color.FromArgb(Col)
            .dimType = CType(1, VectorDraw.Professional.Constants.VdConstDimType)
            .DefPoint1 = New VectorDraw.Geometry.gPoint(x1, y1, z1)
            .DefPoint2 = New VectorDraw.Geometry.gPoint(x2, y2, z2)
            Dim op3 = New VectorDraw.Geometry.gPoint(x1, y1, z1)
            .LinePosition = VectorDraw.Geometry.gPoint.Polar(op3, -0.7853981633974, offset)
            .Rotation = 1.5707963267948
            .ArrowSize = ArrowSize
            .TextHeight = Htext
            .DecimalPrecision = DecimalPrecision
            LayoutC.Entities.AddItem([DIM])
            op3.Dispose()
            [DIM].Dispose()
        End With
        Return [DIM]
    End Function

    ''' <summary>
    ''' Draws a 3D circle into LayoutC, negating y when inverted. Thickness is set only when it is
    ''' non-zero, and a non-zero ColF adds a solid ARGB fill.
    ''' </summary>
    Public Function dwCircle(ByRef x As Double, ByRef y As Double, ByVal z As Double, ByRef Radius As Double, ByVal Thickness As Double, ByRef ColB As Integer, ByVal ColF As Integer) As VectorDraw.Professional.vdFigures.vdCircle
        Dim vdCircle As New VectorDraw.Professional.vdFigures.vdCircle()
        vdCircle.SetUnRegisterDocument(VD.ActiveDocument)
        vdCircle.setDocumentDefaults()
        If IsInverted Then
            vdCircle.Center = New VectorDraw.Geometry.gPoint(x, -y, z)
        Else
            vdCircle.Center = New VectorDraw.Geometry.gPoint(x, y, z)
        End If

        vdCircle.Radius = Radius
        CType(vdCircle, VectorDraw.Professional.vdPrimaries.vdFigure).PenColor.SystemColor = Color.FromArgb(ColB)
        If Not Thickness = 0 Then vdCircle.Thickness = Thickness

        If Not ColF = 0 Then
            vdCircle.HatchProperties = New VectorDraw.Professional.vdObjects.vdHatchProperties()
            vdCircle.HatchProperties.FillMode = CType(1, VectorDraw.Professional.Constants.VdConstFill)
            vdCircle.HatchProperties.FillColor.SystemColor = Color.FromArgb(ColF)
        End If
        LayoutC.Entities.AddItem(vdCircle)
        Return vdCircle
    End Function

    ''' <summary>
    ''' Adds a 3D polyline over x's index range, so y and z must cover the same indexes, to the
    ''' active layout with no inversion and an OLE pen color. On Error Resume Next skips any failing
    ''' statement.
    ''' </summary>
    Public Function dwPolyLine(ByRef x() As Double, ByRef y() As Double, ByVal z() As Double, ByRef Color As Integer, Optional ByVal close As Boolean = False) As VectorDraw.Professional.vdFigures.vdPolyline
        On Error Resume Next
        Dim PL As New VectorDraw.Professional.vdFigures.vdPolyline()
        PL.SetUnRegisterDocument(VD.ActiveDocument)
        PL.setDocumentDefaults()


        For I As Integer = x.GetLowerBound(0) To x.GetUpperBound(0)
            PL.VertexList.Add(New VectorDraw.Geometry.gPoint(x(I), y(I), z(I)))

        Next

        If close Then
            PL.Flag = CType(1, VectorDraw.Professional.Constants.VdConstPlineFlag)
        Else
            PL.Flag = CType(0, VectorDraw.Professional.Constants.VdConstPlineFlag)
        End If


        CType(PL, VectorDraw.Professional.vdPrimaries.vdFigure).PenColor.SystemColor = ColorTranslator.FromOle(Color)

        doc.ActiveLayOut.Entities.AddItem(PL)
        Return PL
    End Function

    ''' <summary>
    ''' Draws an L by H rectangle at (x1, y1, z1) in the active layout with no inversion, setting
    ''' Thickness through the vdCurve view. Col is read as OLE for the pen but as ARGB for the solid
    ''' fill.
    ''' </summary>
    Public Function DwRect(ByVal x1 As Single, ByVal y1 As Single, ByVal z1 As Single, ByVal L As Single, ByVal H As Single, ByVal Thickness As Single, ByRef Col As Integer, Optional ByRef filetexture As String = "", Optional ByRef Angle As Single = 0) As VectorDraw.Professional.vdFigures.vdRect
        Dim R As New VectorDraw.Professional.vdFigures.vdRect()
        R.SetUnRegisterDocument(VD.ActiveDocument)
        R.setDocumentDefaults()
        R.InsertionPoint = New VectorDraw.Geometry.gPoint(x1, y1, z1)
        R.Width = L
        R.Height = H
        CType(R, VectorDraw.Professional.vdPrimaries.vdFigure).PenColor.SystemColor = ColorTranslator.FromOle(Col)
        CType(R, VectorDraw.Professional.vdFigures.vdCurve).Thickness = Thickness


        If System.IO.File.Exists(filetexture) Then
            Dim objImgDef As New VectorDraw.Professional.vdPrimaries.vdImageDef(doc)
            objImgDef.FileName = filetexture
            doc.Images.Add(objImgDef)

            R.HatchProperties = New VectorDraw.Professional.vdObjects.vdHatchProperties
            R.HatchProperties.FillMode = CType(8, VectorDraw.Professional.Constants.VdConstFill)
            R.HatchProperties.HatchImage = objImgDef
            R.HatchProperties.HatchScale = doc.ActiveRender.PixelSize
            Dim final = doc.ViewSize

        ElseIf Not Col = 0 Then
            R.HatchProperties = New VectorDraw.Professional.vdObjects.vdHatchProperties
            R.HatchProperties.FillMode = CType(1, VectorDraw.Professional.Constants.VdConstFill)
            R.HatchProperties.FillColor.AlphaBlending = 100
            R.HatchProperties.FillColor.SystemColor = Color.FromArgb(Col)
        End If
        doc.ActiveLayOut.Entities.AddItem(R)
        Return R
    End Function

    ''' <summary>
    ''' Builds a 3D polygon into LayoutC, negating y when inverted, and sets Thickness only when it
    ''' is positive. The fill is chosen in this order: a named pattern, then a BITMAP image, then a
    ''' solid ColFill.
    ''' </summary>
    Public Function dwPolyGon(ByRef x() As Double, ByRef y() As Double, ByVal Z() As Double, ByVal Thickness As Double, ByRef ColB As Integer, ByRef ColFill As Integer, Optional ByRef BITMAP As String = "", Optional ByVal PatterName As String = "", Optional ByVal PatterScale As Single = 1, Optional ByVal PatterColorI As Integer = -1) As VectorDraw.Professional.vdFigures.vdPolyline
        Dim PL As New VectorDraw.Professional.vdFigures.vdPolyline()
        ' A scale of zero or less becomes 1, and the result is used by both the pattern and the
        ' image branches.
        If PatterScale <= 0 Then PatterScale = 1
        PL.SetUnRegisterDocument(VD.ActiveDocument)
        PL.setDocumentDefaults()

        Dim myPoint As VectorDraw.Geometry.gPoint
        If IsInverted Then
            For I As Integer = x.GetLowerBound(0) To x.GetUpperBound(0)
                myPoint = New VectorDraw.Geometry.gPoint(x(I), -y(I), Z(I))
                PL.VertexList.Add(myPoint)
                myPoint.Dispose()
            Next
        Else
            For I As Integer = x.GetLowerBound(0) To x.GetUpperBound(0)

                myPoint = New VectorDraw.Geometry.gPoint(x(I), y(I), Z(I))
                PL.VertexList.Add(myPoint)
                myPoint.Dispose()
            Next
        End If
        If Thickness > 0 Then PL.Thickness = Thickness
        CType(PL, VectorDraw.Professional.vdPrimaries.vdFigure).PenColor.SystemColor = Color.FromArgb(ColB)


        If PatterName.Length > 0 Then
            PL.HatchProperties = New VectorDraw.Professional.vdObjects.vdHatchProperties()
            PL.HatchProperties.FillMode = CType(12, VectorDraw.Professional.Constants.VdConstFill)
            ' A value of -1 in PatterColorI or ColFill leaves the pattern's own fill or background
            ' color in place.
            If Not PatterColorI = -1 Then PL.HatchProperties.FillColor.SystemColor = Color.FromArgb(PatterColorI)
            If Not ColFill = -1 Then PL.HatchProperties.FillBkColor.SystemColor = Color.FromArgb(ColFill)
            PL.HatchProperties.HatchPattern = doc.HatchPatterns.FindName(PatterName)
            PL.HatchProperties.HatchScale = PatterScale
        ElseIf System.IO.File.Exists(BITMAP) Then
            Dim objImgDef As New VectorDraw.Professional.vdPrimaries.vdImageDef(doc)
            objImgDef.FileName = BITMAP
            doc.Images.Add(objImgDef)


            PL.HatchProperties = New VectorDraw.Professional.vdObjects.vdHatchProperties
            PL.HatchProperties.FillMode = CType(8, VectorDraw.Professional.Constants.VdConstFill)
            PL.HatchProperties.HatchImage = objImgDef
            ' The image hatch scale is the pixel size times PatterScale, so PixelSize 0.01 with
            ' PatterScale 2 gives 0.02.
            PL.HatchProperties.HatchScale = doc.ActiveRender.PixelSize * PatterScale
            Dim final = doc.ViewSize

        ElseIf Not ColFill = 0 Then
            PL.HatchProperties = New VectorDraw.Professional.vdObjects.vdHatchProperties
            PL.HatchProperties.FillMode = CType(1, VectorDraw.Professional.Constants.VdConstFill)
            PL.HatchProperties.FillColor.AlphaBlending = 100
            PL.HatchProperties.FillColor.SystemColor = Color.FromArgb(ColFill)
        End If
        LayoutC.Entities.AddItem(PL)
        Return PL
    End Function


End Class
