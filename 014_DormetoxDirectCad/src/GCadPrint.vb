' Runs a modal print-preview dialog for a DirectCAD drawing, either a clone of the whole source or
' a list of object pages that the user can step through and pick by number. The constructors
' validate input, fill a localized string table and set the labels; the Load handler builds the
' preview document dPrint, fills the option lists, derives a scale ratio when none is given and
' draws the first preview. Option edits write into the shared GCadPrintSettings instance and go
' back into dPrint through updateK, ResizePaper or the position handler. formCreated and Loaded
' gate the event handlers so nothing runs before the form is built and loaded. ERROR_BACKCOLOR on
' a textbox doubles as its validation state, which printing and page navigation read back.
Imports Dormeto.xDirectCad.DormeToCad
Imports Dormeto.xDirectCad.DormeToCad.Objects
Imports Dormeto.xDirectCad.PrintValues
Imports System.Globalization

Partial Public Class GCadPrint

    ''' <summary>
    ''' Maps each unit abbreviation shown in CB_MeasureUnit to the value PrintValues.GetConvVal
    ''' gives for that unit; the keys fill the combo list and the value of the chosen key is written
    ''' into TB_ConversionK.
    ''' </summary>
    Private ReadOnly conversions As Dictionary(Of String, Single) = New Dictionary(Of String, Single) From {
        {"m", GetConvVal(DrawMeasureUnits.METERS)},
        {"dm", GetConvVal(DrawMeasureUnits.DECIMETERS)},
        {"cm", GetConvVal(DrawMeasureUnits.CENTIMETERS)},
        {"mm", GetConvVal(DrawMeasureUnits.MILLIMETERS)},
        {"inches", GetConvVal(DrawMeasureUnits.INCHES)}
    }

    ''' <summary>
    ''' The calling DirectCAD
    ''' </summary>
    Private ReadOnly dSrc As DirectCAD ' Sorgente

    ''' <summary>
    ''' The DirectCAD that is used for the print preview
    ''' </summary>
    Private dPrint As DirectCAD ' COnterrà la ghost image del CAD per la stampa

    ''' <summary>
    ''' Set only at the end of GCadPrint_Load; until then updateK and the radio and multipage
    ''' handlers skip redrawing, because the combo and textbox events raised while the lists are
    ''' filled would otherwise drive dPrint before its scale and lists are ready.
    ''' </summary>
    Private Loaded As Boolean = False
    ''' <summary>
    ''' A textbox holding this back color is treated as invalid: B_Print_Handler refuses to print
    ''' and the Back and Next buttons refuse to move while any checked box has it.
    ''' </summary>
    Private ReadOnly ERROR_BACKCOLOR As Color = Color.Tomato
    ''' <summary>
    ''' Localized UI strings keyed 0 to 23; every key is read with Item, so each language branch in
    ''' the constructor has to add all of them.
    ''' </summary>
    Private textDict As New Dictionary(Of Integer, String)()

    ''' <summary>
    ''' One object list per page; stays Nothing when the single-page constructor is used, which
    ''' makes Load clone the whole source drawing and makes printing use the single-page call.
    ''' </summary>
    Private pagesObj As List(Of List(Of GCadObjBase))

    ''' <summary>
    ''' settings is ByRef, so when the caller passes Nothing the default settings created here are
    ''' written back into the caller's variable as well as stored in the form.
    ''' </summary>
    Public Sub New(e As DirectCAD, ByRef settings As GCadPrintSettings)
        MyBase.New()

        ' Check never returns False, since it throws on a null DirectCAD, so a null source ends
        ' construction with an ArgumentException.
        If Not Check(e) Then Return

        ' Defaults are English, meters, scale ratio 100, zoom 100, centered, one copy and
        ' conversion constant 1.
        If settings Is Nothing Then
            settings = New GCadPrintSettings(
                "EN",
                DrawMeasureUnits.METERS,
                100.0F,
                100.0F,
                DrawingPosition.CENTER,
                1,
                1)
        End If

        Me.settings = settings

        dSrc = e

        ' The Language setter upper-cases its value, so "it" or "It" also selects the Italian
        ' table; any unlisted code, including "EN", falls to the English table.
        Select Case settings.Language
            Case "IT"
                textDict.Add(0, "Anteprima di stampa")
                textDict.Add(1, "Stampante:")
                textDict.Add(2, "Copie:")
                textDict.Add(3, "Pagina:")
                textDict.Add(4, "Impostazioni del documento")
                textDict.Add(5, "Unità di misura disegno:")
                textDict.Add(6, "Cost. di conversione:")
                textDict.Add(7, "Rapporto:")
                textDict.Add(8, "Zoom:")
                textDict.Add(9, "Orizzontale")
                textDict.Add(10, "Verticale")
                textDict.Add(11, "Altro...")
                textDict.Add(12, "Impostazioni pagina")
                textDict.Add(13, "Valori errati")
                textDict.Add(14, "Non è possibile avviare la procedura di stampa con i valori inseriti. Modifica i dati delle caselle evidenziate e riprova.")
                textDict.Add(15, "Pagine da stampare")
                textDict.Add(16, "Tutto")
                textDict.Add(17, "Pagine")
                textDict.Add(18, "Immettere i numeri di pagina" + Environment.NewLine +
                             "separati da "","" o gli intervalli" + Environment.NewLine +
                             "di pagina separati da ""-""" + Environment.NewLine +
                             Environment.NewLine +
                             "Es: 1, 3, 5-7")
                textDict.Add(19, "Stampa")
                textDict.Add(20, "Posizione:")
                textDict.Add(21, "Centrato")
                textDict.Add(22, "Angolo")
                textDict.Add(23, "Dimensione automatica")
                Exit Select
            Case "ES"
                textDict.Add(0, "Vista preliminar")
                textDict.Add(1, "Impresora:")
                textDict.Add(2, "Copias:")
                textDict.Add(3, "Página:")
                textDict.Add(4, "Configuración del documento")
                textDict.Add(5, "Unid. de medida diseño:")
                textDict.Add(6, "Const. de conversión:")
                textDict.Add(7, "Relación:")
                textDict.Add(8, "Zoom:")
                textDict.Add(9, "Horizontal")
                textDict.Add(10, "Vertical")
                textDict.Add(11, "Más...")
                textDict.Add(12, "Configuración página")
                textDict.Add(13, "Valores errados")
                textDict.Add(14, "No se puede iniciar la impresión con los valores insertados. Modificar los datos de las casillas indicadas y volver a probar.")
                textDict.Add(15, "Páginas a imprimir")
                textDict.Add(16, "Todo")
                textDict.Add(17, "Páginas")
                textDict.Add(18, "Indicar los números de página" + Environment.NewLine +
                             "separados por "","" o los intervalos" + Environment.NewLine +
                             "separados por ""-""" + Environment.NewLine +
                             Environment.NewLine +
                             "Ex: 1, 3, 5-7")
                textDict.Add(19, "Imprimir")
                textDict.Add(20, "Posición:")
                textDict.Add(21, "Centro")
                textDict.Add(22, "Esquina")
                textDict.Add(23, "Tamaño automático")
                Exit Select
            Case "RO"
                textDict.Add(0, "Previzualizare înainte de printare")
                textDict.Add(1, "Imprimantă:")
                textDict.Add(2, "Copii:")
                textDict.Add(3, "Pagină:")
                textDict.Add(4, "Setări document")
                textDict.Add(5, "Desen unitate de măsură:")
                textDict.Add(6, "Const. Conversiei:")
                textDict.Add(7, "Scara:")
                textDict.Add(8, "Zoom:")
                textDict.Add(9, "Orizontal")
                textDict.Add(10, "Vertical")
                textDict.Add(11, "Altul...")
                textDict.Add(12, "Setări pagină")
                textDict.Add(13, "Valori greșite")
                textDict.Add(14, "Nu puteți începe procesul de imprimare cu valorile introduse. Editați datele casetelor evidențiate și încercați din nou.")
                textDict.Add(15, "Pagini de imprimat")
                textDict.Add(16, "Tot")
                textDict.Add(17, "Pagini")
                textDict.Add(18, "•" + vbTab + "introduceți numerele de pagină" + Environment.NewLine +
                             "separate prin "","" sau intervalele" + Environment.NewLine +
                             "de pagini separate prin ""-""" + Environment.NewLine +
                             Environment.NewLine +
                             "Ex: 1, 3, 5-7")
                textDict.Add(19, "Printare")
                textDict.Add(20, "Poziția:")
                textDict.Add(21, "Centru")
                textDict.Add(22, "Colțul foii")
                textDict.Add(23, "Dimensiune automată")
                Exit Select
            Case Else
                textDict.Add(0, "Print preview")
                textDict.Add(1, "Printer:")
                textDict.Add(2, "Copies:")
                textDict.Add(3, "Page:")
                textDict.Add(4, "Document settings")
                textDict.Add(5, "Draw measure unit:")
                textDict.Add(6, "Conversion k:")
                textDict.Add(7, "Scale ratio:")
                textDict.Add(8, "Zoom:")
                textDict.Add(9, "Landscape")
                textDict.Add(10, "Portrait")
                textDict.Add(11, "Other...")
                textDict.Add(12, "Page settings")
                textDict.Add(13, "Wrong values")
                textDict.Add(14, "Its not possible to start the printing procedure with the entered values. Please, check the highlighted boxes numbers and try again.")
                textDict.Add(15, "Pages to print")
                textDict.Add(16, "All")
                textDict.Add(17, "Pages")
                textDict.Add(18, "Enter page numbers" + Environment.NewLine +
                             "separated by "","" " + " or" + Environment.NewLine +
                             "page ranges separated" + Environment.NewLine +
                             "by  ""-""" + Environment.NewLine +
                             Environment.NewLine +
                             "Ex: 1, 3, 5-7")
                textDict.Add(19, "Print")
                textDict.Add(20, "Position:")
                textDict.Add(21, "Center")
                textDict.Add(22, "Corner")
                textDict.Add(23, "Auto size")
        End Select
        InitializeComponent()
        ' In trial mode the print button is disabled and a notice is shown; B_Print_Handler checks
        ' Trial again in case the handler is reached another way.
        If e.Cnvs.Trial Then
            Me.B_Print.Enabled = False
            Me.L_Trial.Visible = True
        End If
        Me.Text = textDict.Item(0)
        L_Printer.Text = textDict.Item(1)
        L_Copies.Text = textDict.Item(2)
        L_Page.Text = textDict.Item(3)
        GB_DocSettings.Text = textDict.Item(4)
        L_DrawMU.Text = textDict.Item(5)
        L_ConstK.Text = textDict.Item(6)
        L_Ratio.Text = textDict.Item(7)
        L_Zoom.Text = textDict.Item(8)
        B_PageSetting.Text = textDict(12)
        GB_Multipage.Text = textDict(15)
        RB_AllMultipage.Text = textDict(16)
        RB_PagesMultipage.Text = textDict(17)
        B_Print.Text = textDict(19)
        L_Position.Text = textDict(20)

        ' Set last, after InitializeComponent and the label texts, so every handler that checks it
        ' ignores events raised while the form is still being built.
        formCreated = True
    End Sub

    ''' <summary>
    ''' Returns True or throws; it has no False path.
    ''' </summary>
    Private Function Check(e As DirectCAD) As Boolean
        If e Is Nothing Then
            Throw New ArgumentException("A null DirectCad cannot be printed")
        End If
        Return True
    End Function

    ''' <summary>
    ''' Runs the settings constructor first, then stores the page lists; navigation controls and the
    ''' page-selection radio button are enabled only when there is more than one page.
    ''' </summary>
    Public Sub New(e As DirectCAD, l As List(Of List(Of GCadObjBase)), Optional ByRef settings As GCadPrintSettings = Nothing)
        Me.New(e, settings)
        If Not formCreated Then Return

        If l Is Nothing Then
            Throw New ArgumentException("A null list of Cad objects cannot be printed")
        End If

        If l.Count = 0 Then
            Throw New ArgumentException("An empty list of Cad objects cannot be printed")
        End If

        ' The caller's list is kept by reference, not copied, and is indexed directly by the
        ' navigation handlers and passed whole to dPrint.Print.
        pagesObj = l

        If pagesObj.Count > 1 Then
            NextButton.Visible = True
            BackButton.Visible = True
            PageCounter.Visible = True
            RB_PagesMultipage.Enabled = True
            updateCountText()
        End If

        ' Holds the zero-based page indices chosen through TB_Multipage; it is created even for
        ' one page because the navigation guards and loadQueue read it.
        queueMulti = New Queue(Of Short)()
    End Sub

    ''' <summary>
    ''' Lists every installed printer and selects the one already named in the settings'
    ''' PrintDocument; setting SelectedIndex raises CB_SelectedIndexChanged, which runs
    ''' changePrinter and so ResizePaper. If no name matches, nothing is selected.
    ''' </summary>
    Private Sub LoadPrinters(cb As ComboBox)
        Dim printer As String = settings.PrintDoc.PrinterSettings.PrinterName
        For Each printerName As String In Printing.PrinterSettings.InstalledPrinters
            cb.Items.Add(printerName)
            If printerName = printer Then cb.SelectedIndex = cb.Items.Count - 1
        Next
    End Sub

    ''' <summary>
    ''' Adds the unit abbreviations, then the localized "Other" entry as the last item, which the
    ''' selection handler treats as CUSTOM.
    ''' </summary>
    Private Sub LoadMeasureUnits(cb As ComboBox)
        For Each item As String In conversions.Keys
            cb.Items.Add(item)
        Next
        cb.Items.Add(textDict.Item(11))
        ' The enum value is used directly as the list index, so the list order has to match the
        ' DrawMeasureUnits values, with CUSTOM at the last index; only for CUSTOM is the stored
        ' constant put into TB_ConversionK here, the other units get theirs from the selection
        ' handler.
        cb.SelectedIndex = settings.MeasureUnit
        If settings.MeasureUnit = DrawMeasureUnits.CUSTOM Then
            TB_ConversionK.Text = settings.ConversionK.ToString()
        End If
    End Sub

    ''' <summary>
    ''' Offers 10 to 200 in steps of 10 (20 entries) and 250 to 500 in steps of 50 (6 entries), then
    ''' "Other" at index 26; a ZoomFactor not exactly equal to one of these selects "Other" and
    ''' shows the value in TB_CustomZoom, e.g. 75 gives index 26 with "75".
    ''' </summary>
    Private Sub LoadZooms(cb As ComboBox)
        Dim selIndex As Integer = -1
        For i = 10 To 200 Step 10
            cb.Items.Add(i)
            If i = settings.ZoomFactor Then selIndex = cb.Items.Count - 1
        Next
        For i = 250 To 500 Step 50
            cb.Items.Add(i)
            If i = settings.ZoomFactor Then selIndex = cb.Items.Count - 1
        Next
        cb.Items.Add(textDict.Item(11))
        If selIndex = -1 Then
            selIndex = cb.Items.Count - 1
            TB_CustomZoom.Text = settings.ZoomFactor.ToString()
        End If

        cb.SelectedIndex = selIndex
    End Sub

    ''' <summary>
    ''' Index 0 is Center and index 1 is Corner, matching the mapping in
    ''' CB_Position_SelectedIndexChanged; the selection comes straight from the DrawingPosition
    ''' value in settings.
    ''' </summary>
    Private Sub LoadPosition(cb As ComboBox)
        cb.Items.Add(textDict.Item(21))
        cb.Items.Add(textDict.Item(22))
        cb.SelectedIndex = settings.DrawPositioning
    End Sub

    ''' <summary>
    ''' Closes at once if construction did not finish; otherwise it builds the preview document,
    ''' fills the lists, derives the scale and triggers the first zoom, in that order.
    ''' </summary>
    Private Sub GCadPrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not formCreated Then
            Close()
            Return
        End If

        ' The source's ruler and background settings are changed only while its objects are copied
        ' into the preview and are restored straight afterwards, so the caller's view ends as it
        ' started.
        PPCanvas.AllowMouseFunct = False
        Dim cadBack As Color = dSrc.BackColor
        Dim showRulers As Boolean = dSrc.ShowRulers
        dSrc.ShowRulers = False
        dSrc.BackColor = Color.White

        dPrint = PPCanvas.ActiveDocument
        dPrint.Name = dSrc.Name + "PrintPreview"
        dPrint.License = dSrc.License
        ' The preview document becomes the default CAD while the dialog is open; FormClosing and a
        ' finished print hand that role back to dSrc.
        dPrint.SetAsDefaultCad()
        If pagesObj Is Nothing Then
            dPrint.CloneObjects(dSrc, False)
        Else
            ' In multipage mode only the current page, page 0 on load, is imported; currentList
            ' records which list is shown so navigation can skip importing the same list again.
            dPrint.ImportObjects(pagesObj.Item(currentPage), False)
            currentList = pagesObj.Item(currentPage)
        End If

        dPrint.ShowRulers = False
        dPrint.PrintPreview = False
        ' Starts the user scale at 1; updateK at the end of Load replaces it with the value from
        ' the conversion constant, scale ratio and zoom.
        dPrint.PrinterScaleUser = 1.0!

        dSrc.ShowRulers = showRulers
        dSrc.BackColor = cadBack

        LoadPrinters(CB_PrintersList)
        LoadMeasureUnits(CB_MeasureUnit)
        LoadZooms(CB_Zoom)
        LoadPosition(CB_Position)

        ' A ScaleRatio of 0 asks for the smallest whole ratio that fits the drawing extent on the
        ' paper, along whichever side limits it given the paper's orientation.
        If settings.ScaleRatio = 0 Then
            Dim ugap As Single = 0.0F
            Dim max_dx, max_dy As Single
            Dim ls_Portrait As Boolean
            Dim paperWidth, paperHeight As Single
            With dPrint.MaxExtendRect
                max_dx = .Width
                max_dy = .Height
            End With

            ' ls_Portrait is True when the drawing extent is wider than it is tall.
            ls_Portrait = max_dy < max_dx

            ' An empty or flat extent skips the calculation, and the ratio then stays 0 until the
            ' fallback below.
            If max_dx > 0 And max_dy > 0 Then
                With settings.PrintDoc.DefaultPageSettings
                    If Not .Landscape Then
                        ' PaperSize reports hundredths of an inch, so both sides go through
                        ' Geometry.Inch100ToMm before being compared with the converted drawing
                        ' size.
                        paperWidth = Geometry.Inch100ToMm(.PaperSize.Width)
                        paperHeight = Geometry.Inch100ToMm(.PaperSize.Height)

                        If ls_Portrait Then
                            ' E.g. a 20 x 10 extent on portrait paper 210 mm wide with a
                            ' conversion value of 1000 gives Ceiling(20 * 1000 / 210) =
                            ' Ceiling(95.24) = 96.
                            settings.ScaleRatio = Math.Ceiling((dPrint.MaxExtendRect.Width * PrintValues.GetConvVal(settings.MeasureUnit) / (paperWidth - ugap)))
                        Else
                            ' When the drawing's height-to-width ratio exceeds the paper's, height
                            ' is the limiting side, so the ratio comes from height; otherwise
                            ' width limits it.
                            If max_dy / max_dx > paperHeight / paperWidth Then
                                settings.ScaleRatio = Math.Ceiling((dPrint.MaxExtendRect.Height * PrintValues.GetConvVal(settings.MeasureUnit) / (paperHeight - ugap)))
                            Else
                                settings.ScaleRatio = Math.Ceiling((dPrint.MaxExtendRect.Width * PrintValues.GetConvVal(settings.MeasureUnit) / (paperWidth - ugap)))
                            End If
                        End If
                    Else
                        ' For landscape paper the reported width and height are swapped so that
                        ' paperWidth is the long horizontal side.
                        paperWidth = Geometry.Inch100ToMm(.PaperSize.Height)
                        paperHeight = Geometry.Inch100ToMm(.PaperSize.Width)

                        If Not ls_Portrait Then
                            settings.ScaleRatio = Math.Ceiling((dPrint.MaxExtendRect.Height * PrintValues.GetConvVal(settings.MeasureUnit) / (paperHeight - ugap)))
                        Else
                            ' Compares width-to-height aspects for landscape paper; a drawing
                            ' wider in proportion than the paper is fitted by width, otherwise by
                            ' height.
                            If max_dx / max_dy > paperWidth / paperHeight Then
                                settings.ScaleRatio = Math.Ceiling((dPrint.MaxExtendRect.Width * PrintValues.GetConvVal(settings.MeasureUnit) / (paperWidth - ugap)))
                            Else
                                settings.ScaleRatio = Math.Ceiling((dPrint.MaxExtendRect.Height * PrintValues.GetConvVal(settings.MeasureUnit) / (paperHeight - ugap)))
                            End If
                        End If
                    End If
                End With
            End If
        End If

        ' Keeps updateK from dividing by zero when no ratio could be derived.
        If settings.ScaleRatio = 0 Then
            settings.ScaleRatio = 1.0F
        End If

        ' Setting these texts raises KValuesTB_TextChanged, which parses them and writes the same
        ' values back into settings.
        TB_ScaleRatio.Text = CStr(settings.ScaleRatio)
        TB_Copies.Text = CStr(settings.Copies)

        ' Loaded must be set before updateK, which returns early otherwise; this is the first call
        ' that applies the scale to dPrint.
        Loaded = True
        updateK()
        posPagesControls()
    End Sub


    ''' <summary>
    ''' Carries the print options shared between the caller and the dialog, together with the
    ''' PrintDocument whose printer and page settings the dialog edits.
    ''' </summary>
    Public Class GCadPrintSettings
        ''' <summary>
        ''' Snapshot of the constructor arguments that Reset restores; the private parameterless
        ''' constructor builds it without a PrintDocument or snapshot of its own.
        ''' </summary>
        Private backUp As GCadPrintSettings
        Private _language As String
        Public Property Language As String
            Get
                Return _language
            End Get
            Set(value As String)
                ' Upper-cased so the form constructor's language Select matches regardless of
                ' case.
                _language = value.ToUpper()
            End Set
        End Property
        Public Property MeasureUnit As DrawMeasureUnits
        Public Property ScaleRatio As Single
        Public Property ZoomFactor As Single
        Public Property DrawPositioning As DrawingPosition
        Public Property Copies As Short
        Public Property ConversionK As Single


        ''' <summary>
        ''' Printer name, copy count and page settings chosen in the dialog are stored on this
        ''' object, and it is handed to dPrint when printing.
        ''' </summary>
        Public PrintDoc As Printing.PrintDocument

        ''' <summary>
        ''' A scaleRatio of 0, the default, makes the dialog compute a fitting ratio when it loads.
        ''' </summary>
        Public Sub New(language As String, measureUnit As DrawMeasureUnits,
                       Optional scaleRatio As Single = 0.0F,
                       Optional zoomFactor As Single = 100.0F,
                       Optional drawPositioning As DrawingPosition = DrawingPosition.CENTER,
                       Optional Copies As Short = 1,
                       Optional conversionK As Single = 1.0F)
            Me.Language = language
            Me.MeasureUnit = measureUnit
            Me.ScaleRatio = scaleRatio
            Me.ZoomFactor = zoomFactor
            Me.DrawPositioning = drawPositioning
            Me.Copies = Copies
            Me.ConversionK = conversionK
            PrintDoc = New Printing.PrintDocument()

            backUp = New GCadPrintSettings() With {
                .Language = language,
                .MeasureUnit = measureUnit,
                .ScaleRatio = scaleRatio,
                .ZoomFactor = zoomFactor,
                .DrawPositioning = drawPositioning,
                .Copies = Copies,
                .ConversionK = conversionK
            }
        End Sub

        ''' <summary>
        ''' Restores the constructor values and disposes the PrintDocument, replacing it with a new
        ''' one, so any printer or page choice made since is dropped.
        ''' </summary>
        Public Sub Reset()
            Language = backUp.Language
            MeasureUnit = backUp.MeasureUnit
            ScaleRatio = backUp.ScaleRatio
            ZoomFactor = backUp.ZoomFactor
            DrawPositioning = backUp.DrawPositioning
            Copies = backUp.Copies
            ConversionK = backUp.ConversionK

            PrintDoc.Dispose()
            PrintDoc = New Printing.PrintDocument()
        End Sub

        Private Sub New()
        End Sub
    End Class


    Private settings As GCadPrintSettings

    ''' <summary>
    ''' Position in the current navigation sequence: an index into pagesObj when All is checked, an
    ''' index into queueMulti when specific pages are chosen.
    ''' </summary>
    Private currentPage As Short = 0
    ''' <summary>
    ''' Applied after whitespace is removed: numbers joined by "-" or ","; the lookahead rejects a
    ''' leading chain such as 1-2-3, while a later chain reaches addRangeToQueue, whose two-part
    ''' check refuses it.
    ''' </summary>
    Private patternMulti As String = "^(?!([ \d]*-){2})\d+(?: *[-,] *\d+)*$"
    Private queueMulti As Queue(Of Short)
    ''' <summary>
    ''' Compared by reference so navigation only re-imports objects when the target page is a
    ''' different list.
    ''' </summary>
    Private currentList As List(Of GCadObjBase)

    Private formCreated As Boolean

    ''' <summary>
    ''' Sizes the preview canvas to the paper's aspect inside the right panel, draws its shadow,
    ''' updates the paper label and re-initialises dPrint's viewport; it does nothing before Load
    ''' has created dPrint.
    ''' </summary>
    Private Sub ResizePaper()
        Dim ls_Portrait As Boolean

        If dPrint Is Nothing Then
            Return
        End If

        Dim pp As SplitterPanel = SplitContainer1.Panel2

        With settings.PrintDoc.DefaultPageSettings
            Dim width = .PaperSize.Width
            Dim height = .PaperSize.Height
            ' Integer sizes divided with "/" give a Double; 0 x 0 paper yields NaN and a zero
            ' height yields 0, and both raise an ArgumentException.
            Dim ratio As Double = height / width
            If Double.IsNaN(height / width) OrElse ratio = 0 Then
                Throw New ArgumentException(String.Format("Cannot print on a {0} x {1} page", width, height))

            End If
            dPrint.PrintPreviewPage = New RectangleF(0, 0, Geometry.Inch100ToMm(.PaperSize.Width), Geometry.Inch100ToMm(.PaperSize.Height))

            If Not .Landscape Then
                dPrint.PrinterOrientation = PrintValues.PageOrientation.PORTRAIT
                ls_Portrait = True
                ' E.g. A4 reported as 827 x 1169 gives ratio about 1.414; a 700-pixel-high panel
                ' makes the canvas 600 high and about 424 wide.
                PPCanvas.Height = pp.Height - 100
                PPCanvas.Width = PPCanvas.Height / ratio
            Else
                dPrint.PrinterOrientation = PrintValues.PageOrientation.LANDSCAPE
                ls_Portrait = False
                ' In landscape the panel width minus 100 sets the canvas width and the height is
                ' divided by the same ratio, giving a wide, short canvas.
                PPCanvas.Width = pp.Width - 100
                PPCanvas.Height = PPCanvas.Width / ratio
            End If

            ' Centers the canvas in the panel; the shadow below is the same size, offset 10 pixels
            ' right and down.
            PPCanvas.Left = pp.Width * 0.5 - PPCanvas.Width * 0.5
            PPCanvas.Top = pp.ClientRectangle.Height * 0.5 - PPCanvas.Height * 0.5

            'ombreggiata
            Shadow.Width = PPCanvas.Width
            Shadow.Height = PPCanvas.Height
            Shadow.Left = PPCanvas.Left + 10
            Shadow.Top = PPCanvas.Top + 10

            Dim orientationString As String
            If .Landscape Then
                orientationString = " - " + textDict.Item(9)
            Else
                orientationString = " - " + textDict.Item(10)
            End If
            pageInfo.Text = (settings.PrintDoc.DefaultPageSettings.PaperSize.Kind.ToString() + orientationString)

            '0------------------ VIEWPORT -------------------------------
            dPrint.Init(PPCanvas)

            If Not .Landscape Then dPrint.SetBoxViewPort(0, 0, PPCanvas.Width, PPCanvas.Height)
            ' In landscape the viewport receives the canvas height and width swapped.
            If .Landscape Then dPrint.SetBoxViewPort(0, 0, CSng(PPCanvas.Height), CSng(PPCanvas.Width))
            dPrint.Zoom(DirectCAD.CmdViewing.VIEW_ZOOM_PRINTING)
        End With
    End Sub


    ''' <summary>
    ''' Shared handler for the printer, unit and zoom lists, dispatched on the sender's Name.
    ''' </summary>
    Private Sub CB_SelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles CB_MeasureUnit.SelectedIndexChanged, CB_PrintersList.SelectedIndexChanged,
                CB_Zoom.SelectedIndexChanged

        If Not formCreated Then Return

        Dim myCB As ComboBox = CType(sender, ComboBox)
        Select Case myCB.Name
            Case CB_PrintersList.Name
                changePrinter()

            Case CB_MeasureUnit.Name
                ' The last item is "Other": the unit becomes CUSTOM and the user types the
                ' constant into TB_ConversionK.
                If CB_MeasureUnit.SelectedIndex = CB_MeasureUnit.Items.Count - 1 Then
                    settings.MeasureUnit = DrawMeasureUnits.CUSTOM
                    TB_ConversionK.Enabled = True
                Else
                    ' The list index is cast to DrawMeasureUnits, relying on the list order
                    ' matching the enum.
                    settings.MeasureUnit = CB_MeasureUnit.SelectedIndex
                    If TB_ConversionK.Enabled Then
                        TB_ConversionK.Enabled = False
                    End If
                    ' Writing the text raises KValuesTB_TextChanged, which stores the value in
                    ' settings.ConversionK before updateK below reads it.
                    TB_ConversionK.Text = CStr(conversions(CStr(CB_MeasureUnit.SelectedItem)))
                End If
                updateK()

            Case CB_Zoom.Name
                ' Choosing "Other" only enables the custom box; ZoomFactor changes once a positive
                ' value is typed there.
                If CB_Zoom.SelectedIndex = CB_Zoom.Items.Count - 1 Then
                    TB_CustomZoom.Enabled = True
                Else
                    settings.ZoomFactor = CSng(CB_Zoom.SelectedItem)
                    If TB_CustomZoom.Enabled Then
                        TB_CustomZoom.Enabled = False
                        ' Clearing the box makes KValuesTB_TextChanged see 0, but because a preset
                        ' is selected it only clears any error color.
                        TB_CustomZoom.Text = ""
                    End If
                End If
                updateK()

            Case Else
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Copying the new printer's default page settings makes paper size and orientation follow the
    ''' printer before the preview is resized.
    ''' </summary>
    Private Sub changePrinter()
        settings.PrintDoc.PrinterSettings.PrinterName = CStr(CB_PrintersList.SelectedItem)
        settings.PrintDoc.DefaultPageSettings = settings.PrintDoc.PrinterSettings.DefaultPageSettings
        ResizePaper()
    End Sub

    ''' <summary>
    ''' Shared parser for the four numeric boxes: a value that is not a positive number marks the
    ''' box with ERROR_BACKCOLOR, a valid one clears the mark, updates its setting and refreshes the
    ''' scale.
    ''' </summary>
    Private Sub KValuesTB_TextChanged(senderOb As Object, e As EventArgs) _
        Handles TB_CustomZoom.TextChanged, TB_Copies.TextChanged, TB_ScaleRatio.TextChanged, TB_ConversionK.TextChanged

        If Not formCreated Then Return

        Dim val As Single = 0.0F
        Dim sender As TextBox = CType(senderOb, TextBox)
        ' Commas are turned into dots and parsed with the invariant culture, so "1,5" and "1.5"
        ' both give 1.5; a failed parse leaves val at 0, which counts as invalid.
        Single.TryParse(sender.Text.Replace(",", "."), NumberStyles.Any, CultureInfo.InvariantCulture, val)
        If val <= 0 Then
            ' The custom zoom box is allowed to be empty or invalid while a preset zoom is
            ' selected, since its text is not used then.
            If sender Is TB_CustomZoom AndAlso CB_Zoom.SelectedIndex <> CB_Zoom.Items.Count - 1 Then
                If sender.BackColor = ERROR_BACKCOLOR Then
                    sender.BackColor = Color.FromKnownColor(KnownColor.Window)
                End If
            Else
                sender.BackColor = ERROR_BACKCOLOR
            End If

        Else
            If sender.BackColor = ERROR_BACKCOLOR Then
                sender.BackColor = Color.FromKnownColor(KnownColor.Window)
            End If


            If sender Is TB_ScaleRatio Then
                settings.ScaleRatio = val
            ElseIf sender Is TB_Copies Then
                settings.Copies = val
            ElseIf sender Is TB_ConversionK Then
                settings.ConversionK = val
            ElseIf sender Is TB_CustomZoom Then
                ' A typed custom zoom is only stored while "Other" is the selected zoom.
                If CB_Zoom.SelectedIndex = CB_Zoom.Items.Count - 1 Then
                    settings.ZoomFactor = val
                End If
            End If
            updateK()
        End If
    End Sub


    ''' <summary>
    ''' Sets dPrint's user scale to ConversionK / ScaleRatio * zoom / 100 and re-zooms the preview;
    ''' e.g. K 1000, ratio 100 and zoom 50 give 1000 / 100 * 0.5 = 5.
    ''' </summary>
    Private Sub updateK()
        If Not Loaded Then Return
        Dim scale As Single, zoom As Single
        If CB_Zoom.SelectedIndex < CB_Zoom.Items.Count - 1 Then
            zoom = CSng(CB_Zoom.SelectedItem)
        Else

            ' Reads the custom box directly; unparsable text leaves zoom at 0 and so a scale of 0.
            Single.TryParse(TB_CustomZoom.Text.Replace(",", "."), NumberStyles.Any, CultureInfo.InvariantCulture, zoom)
        End If
        scale = settings.ConversionK / settings.ScaleRatio * (zoom / 100.0F)
        dPrint.PrinterScaleUser = scale
        dPrint.Zoom(DirectCAD.CmdViewing.VIEW_ZOOM_PRINTING)
    End Sub

    ''' <summary>
    ''' Hides Form.Show so the dialog can only be used modally through ShowDialog.
    ''' </summary>
    Public Shadows Sub Show()
        Throw New InvalidOperationException("Show() is not allowed on GCadPrint. Use ShowDialog() instead.")
    End Sub

    Private Sub FormClosing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        If Not formCreated Then Return

        ' Gives the default-CAD role back to the source that the Load handler moved to the
        ' preview.
        dSrc.SetAsDefaultCad()
    End Sub

    Private Sub GCadPrint_SizeChanged(sender As Object, e As System.EventArgs) Handles MyBase.SizeChanged
        ResizePaper()
    End Sub

    ''' <summary>
    ''' Attached to MouseUp, not Click, so printing starts when the mouse button is released over
    ''' the button.
    ''' </summary>
    Private Sub B_Print_Handler(sender As System.Object, e As System.EventArgs) Handles B_Print.MouseUp
        If dSrc.Cnvs.Trial Then
            MessageBox.Show("Print not allowed", "Trial", MessageBoxButtons.OK, MessageBoxIcon.[Error])
            Return
        End If
        ' Any box still marked with ERROR_BACKCOLOR blocks printing; TB_Multipage is cleared of
        ' the mark when disabled, so a stale page list does not block printing all pages.
        If TB_Copies.BackColor = ERROR_BACKCOLOR Or TB_ConversionK.BackColor = ERROR_BACKCOLOR Or TB_ScaleRatio.BackColor = ERROR_BACKCOLOR Or TB_CustomZoom.BackColor = ERROR_BACKCOLOR Or TB_Multipage.BackColor = ERROR_BACKCOLOR Then
            MessageBox.Show(Me, textDict.Item(14), textDict.Item(13), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        dPrint.PrintDocument = settings.PrintDoc
        dPrint.PrintDocument.PrinterSettings.Copies = settings.Copies

        ' Replaces the on-screen viewport with one the size of the whole paper before printing.
        dPrint.SetBoxViewPort(0, 0, Geometry.Inch100ToMm(settings.PrintDoc.DefaultPageSettings.PaperSize.Width), Geometry.Inch100ToMm(settings.PrintDoc.DefaultPageSettings.PaperSize.Height))
        dPrint.SetViewPort()

        If dPrint.PrintDocument.PrinterSettings.IsValid Then
            If Not pagesObj Is Nothing Then
                ' With All checked the queue is rebuilt as 0 to Count - 1, so every page prints in
                ' order whatever TB_Multipage holds.
                If RB_AllMultipage.Checked Then
                    queueMulti.Clear()

                    For iPage As Short = 0 To pagesObj.Count - 1 Step 1
                        queueMulti.Enqueue(iPage)
                    Next
                End If
                dPrint.Print(pagesObj, queueMulti)
            Else
                dPrint.Print(False, 0, 0)
            End If
            ' After sending the job the default CAD goes back to the source and the form is
            ' disposed, which also closes it.
            dSrc.SetAsDefaultCad()
            Dispose()
        Else
            MessageBox.Show("Printer is invalid!")
        End If


    End Sub

    ''' <summary>
    ''' AllowMargins is False so only paper and orientation can be changed; the dialog edits
    ''' settings.PrintDoc.DefaultPageSettings in place, and the preview is resized whether the
    ''' dialog was confirmed or cancelled.
    ''' </summary>
    Private Sub B_PageSetting_Click(sender As Object, e As EventArgs) Handles B_PageSetting.Click
        Using pageSetupDialog As New System.Windows.Forms.PageSetupDialog()
            pageSetupDialog.Document = settings.PrintDoc
            pageSetupDialog.PageSettings = settings.PrintDoc.DefaultPageSettings
            pageSetupDialog.AllowMargins = False
            pageSetupDialog.ShowDialog()
        End Using

        ResizePaper()
    End Sub


    ''' <summary>
    ''' In page-selection mode nothing moves while the queue is empty or the page list is marked
    ''' invalid.
    ''' </summary>
    Private Sub BackButton_Click(sender As System.Object, e As System.EventArgs) Handles BackButton.Click
        If Not RB_AllMultipage.Checked AndAlso (queueMulti.Count <= 0 Or TB_Multipage.BackColor = ERROR_BACKCOLOR) Then
            Return
        End If
        If currentPage - 1 >= 0 Then
            currentPage -= 1

            If RB_AllMultipage.Checked Then
                ' In All mode currentPage indexes pagesObj directly; otherwise it indexes
                ' queueMulti, whose entry is the page index to show.
                If Not pagesObj.Item(currentPage) Is currentList Then
                    dPrint.ImportObjects(pagesObj.Item(currentPage), False)
                    currentList = pagesObj.Item(currentPage)
                End If
            Else
                If Not pagesObj.Item(queueMulti(currentPage)) Is currentList Then
                    dPrint.ImportObjects(pagesObj.Item(queueMulti(currentPage)), False)
                    currentList = pagesObj.Item(queueMulti(currentPage))
                End If
            End If

            dPrint.DrawAll()

            updateCountText()

            ' Reaching the first position greys out and disables Back; Next is re-enabled because
            ' a step back always leaves a later position.
            If currentPage = 0 Then
                BackButton.BackColor = Color.DimGray
                BackButton.Enabled = False
            End If

            If Not NextButton.Enabled Then
                NextButton.BackColor = Color.SteelBlue
                NextButton.Enabled = True
            End If

        End If
        ' Runs even when no step was taken, so calls from the radio and multipage handlers still
        ' refresh the zoom.
        dPrint.Zoom(DirectCAD.CmdViewing.VIEW_ZOOM_PRINTING)
    End Sub

    ''' <summary>
    ''' Moves one position forward in pagesObj or queueMulti, reloading objects only when the target
    ''' list differs from currentList.
    ''' </summary>
    Private Sub NextButton_Click(sender As System.Object, e As System.EventArgs) Handles NextButton.Click
        If Not RB_AllMultipage.Checked AndAlso (queueMulti.Count <= 0 Or TB_Multipage.BackColor = ERROR_BACKCOLOR) Then
            Return
        End If

        Dim lastPage As Boolean
        If RB_AllMultipage.Checked Then
            ' Here lastPage is True when a further position exists; after the step it is
            ' reassigned to mean the new position is the last one.
            lastPage = currentPage + 1 < pagesObj.Count
        Else
            lastPage = (currentPage + 1) < queueMulti.Count
        End If

        If lastPage Then
            currentPage += 1

            If RB_AllMultipage.Checked Then
                If Not pagesObj.Item(currentPage) Is currentList Then
                    dPrint.ImportObjects(pagesObj.Item(currentPage), False)
                    currentList = pagesObj.Item(currentPage)
                End If
            Else
                If Not pagesObj.Item(queueMulti(currentPage)) Is currentList Then
                    dPrint.ImportObjects(pagesObj.Item(queueMulti(currentPage)), False)
                    currentList = pagesObj.Item(queueMulti(currentPage))
                End If
                dPrint.ImportObjects(pagesObj.Item(queueMulti(currentPage)), False)
            End If
            dPrint.DrawAll()

            updateCountText()

            If RB_AllMultipage.Checked Then
                lastPage = currentPage = pagesObj.Count - 1
            Else
                lastPage = (currentPage = queueMulti.Count - 1)
            End If

            If lastPage Then
                NextButton.BackColor = Color.DimGray
                NextButton.Enabled = False
            End If

            If Not BackButton.Enabled Then
                BackButton.BackColor = Color.SteelBlue
                BackButton.Enabled = True
            End If

        End If

        dPrint.Zoom(DirectCAD.CmdViewing.VIEW_ZOOM_PRINTING)
    End Sub

    ''' <summary>
    ''' E.g. with pages 4, 5 and 6 chosen, the queue holds 3, 4, 5, and at position 1 the text is "2
    ''' / 3 (5)", the number in brackets being the one-based page shown.
    ''' </summary>
    Private Sub updateCountText()
        If RB_AllMultipage.Checked Then
            PageCounter.Text = CStr((currentPage + 1)) + " / " + CStr(pagesObj.Count)
        Else
            PageCounter.Text = CStr((currentPage + 1)) + " / " + CStr(queueMulti.Count) + " (" + CStr(queueMulti(currentPage) + 1) + ")"
        End If
    End Sub


    ''' <summary>
    ''' Re-centres the navigation controls only when a page list exists.
    ''' </summary>
    Private Sub SplitContainer1_Panel2_Resize(sender As Object, e As EventArgs) Handles SplitContainer1.Panel2.Resize
        If pagesObj Is Nothing OrElse pagesObj.Count < 1 Then Return
        posPagesControls()
    End Sub

    ''' <summary>
    ''' Puts Back and Next 20 pixels in from each side at mid height, and the counter centred 20
    ''' pixels above the bottom edge.
    ''' </summary>
    Private Sub posPagesControls()
        BackButton.Left = 20
        NextButton.Left = SplitContainer1.Panel2.Width - 20 - NextButton.Width
        BackButton.Top = (SplitContainer1.Panel2.Height / 2) - (BackButton.Height / 2)
        NextButton.Top = (SplitContainer1.Panel2.Height / 2) - (NextButton.Height / 2)

        PageCounter.Left = (SplitContainer1.Panel2.Width / 2) - (PageCounter.Width / 2)
        PageCounter.Top = SplitContainer1.Panel2.Height - PageCounter.Height - 20
    End Sub

#Region "Multipage Management"

    ''' <summary>
    ''' Enables the page list and its info icon; setting currentPage to 1 and calling
    ''' BackButton_Click steps back to position 0, which redraws the first page of the new sequence.
    ''' </summary>
    Private Sub L_PagesMultipage_CheckedChanged(sender As Object, e As EventArgs) Handles RB_PagesMultipage.CheckedChanged
        If Not formCreated Then Return

        If RB_PagesMultipage.Checked Then
            TB_Multipage.Enabled = True
            PB_info.Enabled = True
            PB_info.Image = My.Resources.info15
            RB_AllMultipage.Checked = False
            If Not Loaded Then Return
            currentPage = 1
            BackButton_Click(Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Disables the page list, which through TB_Multipage_EnabledChanged also clears its error
    ''' mark, then resets the view to the first page the same way.
    ''' </summary>
    Private Sub L_AllMultipage_CheckedChanged(sender As Object, e As EventArgs) Handles RB_AllMultipage.CheckedChanged
        If Not formCreated Then Return

        If RB_AllMultipage.Checked Then
            RB_PagesMultipage.Checked = False
            TB_Multipage.Enabled = False
            PB_info.Enabled = False
            PB_info.Image = My.Resources.info15Disabled
            If Not Loaded Then Return
            currentPage = 1
            BackButton_Click(Nothing, Nothing)
        End If
    End Sub


    ''' <summary>
    ''' Shows the localized page-list help 30 pixels below the cursor, in form coordinates.
    ''' </summary>
    Private Sub PB_info_MouseHover(sender As Object, e As EventArgs) Handles PB_info.MouseHover
        Dim pt As Drawing.Point = Me.PointToClient(System.Windows.Forms.Control.MousePosition)
        TT_Multipage.Show(textDict.Item(18), Me, pt.X, pt.Y + 30)
    End Sub

    Private Sub PB_info_MouseLeave(sender As Object, e As EventArgs) Handles PB_info.MouseLeave
        TT_Multipage.Hide(Me)
    End Sub

    ''' <summary>
    ''' Rebuilds the queue from the text; an empty text, a text failing patternMulti or a page out
    ''' of range turns the box ERROR_BACKCOLOR, and a valid one resets the view to the first chosen
    ''' page.
    ''' </summary>
    Private Sub TB_Multipage_TextChanged(sender As Object, e As EventArgs) Handles TB_Multipage.TextChanged
        If Not formCreated Then Return

        Dim res As Boolean
        ' All whitespace is stripped before matching, so "1, 3, 5-7" is checked as "1,3,5-7".
        Dim multiText As String = System.Text.RegularExpressions.Regex.Replace(TB_Multipage.Text, "\s", "")
        If TB_Multipage.Text.Length = 0 OrElse System.Text.RegularExpressions.Regex.IsMatch(multiText, patternMulti) Then
            res = loadQueue(multiText)
        Else
            res = False
        End If

        If res Then
            TB_Multipage.BackColor = Color.FromKnownColor(KnownColor.Window)
            If Not Loaded Then Return
            currentPage = 1
            BackButton_Click(Nothing, Nothing)
        Else
            TB_Multipage.BackColor = ERROR_BACKCOLOR

        End If

    End Sub

    ''' <summary>
    ''' Clears the queue, then adds each comma part as one page or a range, e.g. "1,3,5-7" gives 0,
    ''' 2, 4, 5, 6; an empty text yields one empty part, which fails to parse and returns False. On
    ''' failure the entries already added stay, but the caller marks the box invalid, which blocks
    ''' navigation and printing.
    ''' </summary>
    Private Function loadQueue(t As String) As Boolean
        queueMulti.Clear()
        Dim parts() As String = t.Split(","c)
        For Each itm In parts
            If itm.Contains("-") Then
                If Not addRangeToQueue(System.Text.RegularExpressions.Regex.Replace(itm, "\s", "")) Then
                    Return False
                End If
            Else
                If Not addPageToQueue(itm) Then
                    Return False
                End If

            End If
        Next

        Return True
    End Function
    ''' <summary>
    ''' Expands "a-b" into zero-based indices from a - 1 to b - 1, counting down when b is less than
    ''' a: "5-7" gives 4, 5, 6 and "7-5" gives 6, 5, 4.
    ''' </summary>
    Private Function addRangeToQueue(s As String) As Boolean

        Dim interval() As String = s.Split("-"c)
        ' More than one "-" gives more than two parts, and such a range is refused.
        If Not interval.Length = 2 Then
            Return False
        End If

        Dim lower, higher As Short
        ' Values that are not numbers, or that overflow Short, fail TryParse and refuse the range.
        If Not Short.TryParse(interval(0), lower) Then
            Return False
        Else
            If Not Short.TryParse(interval(1), higher) Then
                Return False
            Else
                ' Both ends must be non-zero and no greater than the page count; negative ends
                ' cannot arrive because "-" is the split character.
                If Not (lower <> 0 AndAlso higher <> 0 AndAlso lower <= pagesObj.Count) OrElse higher > pagesObj.Count Then
                    Return False
                Else
                    Dim ascending As Short = 1
                    If higher < lower Then
                        ascending = -1
                    End If

                    For i As Short = lower - 1 To higher - 1 Step ascending
                        queueMulti.Enqueue(i)
                    Next
                    Return True
                End If
            End If
        End If

    End Function
    ''' <summary>
    ''' Adds one one-based page number as a zero-based index; 0, a number above the page count or
    ''' text that is not a Short returns False.
    ''' </summary>
    Private Function addPageToQueue(s As String) As Boolean
        Dim [single] As Short
        If Short.TryParse(s, [single]) Then
            If [single] = 0 OrElse [single] > pagesObj.Count Then
                Return False
            Else
                queueMulti.Enqueue([single] - 1)
            End If

        Else
            Return False

        End If
        Return True
    End Function


    ''' <summary>
    ''' Disabling the box clears its error color so a stale invalid list cannot block printing in
    ''' All mode; enabling it revalidates the current text.
    ''' </summary>
    Private Sub TB_Multipage_EnabledChanged(sender As Object, e As EventArgs) Handles TB_Multipage.EnabledChanged
        If Not formCreated Then Return
        If Not TB_Multipage.Enabled Then
            TB_Multipage.BackColor = Color.FromKnownColor(KnownColor.Window)
        Else
            TB_Multipage_TextChanged(Nothing, Nothing)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Index 1 (Corner) maps to DrawingPosition.STANDARD; any other index, including 0, maps to
    ''' CENTER, and the choice goes to both settings and the preview.
    ''' </summary>
    Private Sub CB_Position_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_Position.SelectedIndexChanged
        If Not formCreated Then Return
        Select Case CB_Position.SelectedIndex
            Case 1
                settings.DrawPositioning = DrawingPosition.STANDARD
                dPrint.PrinterDrawPositioning = DrawingPosition.STANDARD
            Case Else 'case 0
                settings.DrawPositioning = DrawingPosition.CENTER
                dPrint.PrinterDrawPositioning = DrawingPosition.CENTER
        End Select
        dPrint.Zoom(DirectCAD.CmdViewing.VIEW_ZOOM_PRINTING)
    End Sub

End Class
