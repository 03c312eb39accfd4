''' <summary>
''' Fills a TX Text Control document with the sections of a calculation report, and can load a
''' localized template file into the shared printer control. Most section methods first install the
''' same four tab stops on the control; one of them uses a different first stop. They then write a
''' heading through TextPrinting.WriteAligned, usually mark it with TextPrinting.InsertBookmark, and
''' append label/value text or grids built as string matrices for TextPrinting.PrintMatrix. Values
''' come from shared state in ReportUtilities.ProjectInfo, ReportUtilities.SlopeData and
''' FrameSolver.Model, so that state must be filled before any section is written. Several sections
''' skip themselves when their data is zero or a category, mode or flag rules them out.
''' </summary>
Module ReportPrinter
    ''' <summary>
    ''' Passed to every PrintMatrix call in this module together with HeaderColor; it is only read
    ''' here, so every grid gets the same header treatment.
    ''' </summary>
    Private HighlightHeader As Boolean = True
    ''' <summary>
    ''' RGB packs red + green*256 + blue*65536, so this stores 192 + 49152 + 12582912 = 12632256, a
    ''' light grey used as the header colour for every grid printed here.
    ''' </summary>
    Private HeaderColor As Long = RGB(192, 192, 192)

    ''' <summary>
    ''' Builds the template path from a stored registry setting, the current translation language
    ''' and a readiness flag, checks the path, and loads the file into the shared
    ''' TextPrinting._printer control when the file exists.
    ''' </summary>
    Public Sub OpenLocalizedDocument(ByRef e As TXTextControl.TextControl)
        Dim templateKey As String
        Dim language As Object
        Dim templateName As String
        Dim isReady As Boolean
        Dim path As String

        ' GetSetting reads the stored template key from the application's registry area named by
        ' Aggiornamenti.KeyReg, with section and key names taken from the string table; a missing
        ' entry yields the default given as the last argument, which is then passed on to
        ' ResolveTemplateName.
        templateKey = GetSetting(TORMERIX.ClassPub.Aggiornamenti.KeyReg, ResourceStrings.LookupString(52391), ResourceStrings.LookupString(52414), "")
        ' CurrentLanguage is held as Object and only turned into text with CStr when the path is
        ' built, so whatever it holds must convert to a string.
        language = Dormeto.Translation.ClassTranslate.Translate().CurrentLanguage
        templateName = AppHelper.ResolveTemplateName(templateKey, "")
        ' ReportUtilities.IsReady picks which of two folder strings goes between the application
        ' directory and the template name; the rest of the path is identical in both branches.
        isReady = ReportUtilities.IsReady
        If isReady Then
            ' Path shape: application directory, folder part, template name, a separator string,
            ' the language text, then a suffix string; the code adds no separators of its own, so
            ' each lookup must carry any slashes or dots it needs.
            path = My.Application.Info.DirectoryPath & ResourceStrings.LookupString(52401) & templateName & ResourceStrings.LookupString(52356) & CStr(language) & ResourceStrings.LookupString(52378)
        Else
            path = My.Application.Info.DirectoryPath & ResourceStrings.LookupString(52381) & templateName & ResourceStrings.LookupString(52356) & CStr(language) & ResourceStrings.LookupString(52378)
        End If
        ' When ReportUtilities.CheckTemplatePath rejects the path, the method returns before
        ' touching the file system and leaves the printer control as it was.
        If Not ReportUtilities.CheckTemplatePath(path) Then Exit Sub

        Dim fileName As String = path
        ' Even after the path check passes, a missing file is skipped without an error; the method
        ' returns normally either way.
        If IO.File.Exists(fileName) Then
            TextPrinting._printer.LoadDoc(fileName)
        End If
    End Sub

    ''' <summary>
    ''' Writes the section-coefficient summary: a bookmarked heading, then one combined text block
    ''' of label/value pairs taken from ReportUtilities.ProjectInfo.Section and
    ''' ReportUtilities.SlopeData.
    ''' </summary>
    Public Sub BuildSummaryReport(ByRef e As TXTextControl.TextControl)
        ' Only element 1 of this 21-element buffer is used; it holds the heading before it is
        ' written.
        Dim lines(20) As String
        ' tabs is indexed (stop, field) from 1, so row 0 and column 0 stay at zero. The four
        ' filled rows give each stop a first value in column 1 (0.5, 12, 12.1, 12.2) and a second
        ' value in column 2 (1, 2, 1, 1); most methods below repeat this exact layout.
        Dim tabs(4, 2) As Single
        Dim index As Short
        Dim text As String
        Dim control As Object

        tabs(1, 1) = 0.5F
        tabs(1, 2) = 1
        tabs(2, 1) = 12
        tabs(2, 2) = 2
        tabs(3, 1) = 12.1F
        tabs(3, 2) = 1
        tabs(4, 1) = 12.2F
        tabs(4, 2) = 1
        ' The control is handed to ApplyTabStops through an Object variable and cast back. If the
        ' call replaces the instance that variable holds, the cast picks up the replacement, and
        ' because e is ByRef the caller's variable is reassigned too. The cast throws if the
        ' variable no longer holds a TextControl.
        control = e
        TextPrinting.ApplyTabStops(control, tabs)
        e = CType(control, TXTextControl.TextControl)

        index = 0
        ' Heading shape: lookup prefix, the translated title in upper case, then a lookup suffix.
        ' It is written with the second argument True, unlike the body text below, then bookmarked
        ' with a separately translated label (id 399) rather than the heading text.
        lines(index + 1) = ResourceStrings.LookupString(51697) & UCase(AppHelper.Translate(400, ResourceStrings.LookupString(51700))) & ResourceStrings.LookupString(51498)
        TextPrinting.WriteAligned(e, lines(index + 1), True, False, False, 0)
        TextPrinting.InsertBookmark(e, AppHelper.Translate(399, ResourceStrings.LookupString(52826)), 0)
        index += 1
        text = ""

        ' Section coefficients are read in a fixed order that does not follow their numbering (11,
        ' 10, 9, 8, 4, 5, 2, 3, 1, 7, 6). The printed order follows these lines, so reordering
        ' them reorders the report; every value uses the same format lookup 52778.
        With ReportUtilities.ProjectInfo.Section
            ' The first pair starts from its own lookup string rather than a translated label.
            ' Each following pair repeats the pattern separator, translated label, separator,
            ' formatted value, closing string.
            text = ResourceStrings.LookupString(51502) & Format(.Coefficient11, ResourceStrings.LookupString(52778)) & ResourceStrings.LookupString(52781)
            text = text & ResourceStrings.LookupString(52936) & AppHelper.Translate(421, ResourceStrings.LookupString(51510)) & ResourceStrings.LookupString(52936) & Format(.Coefficient10, ResourceStrings.LookupString(52778)) & ResourceStrings.LookupString(52781)
            text = text & ResourceStrings.LookupString(52936) & AppHelper.Translate(422, ResourceStrings.LookupString(52788)) & ResourceStrings.LookupString(52936) & Format(.Coefficient09, ResourceStrings.LookupString(52778)) & ResourceStrings.LookupString(52781)
            text = text & ResourceStrings.LookupString(52936) & AppHelper.Translate(423, ResourceStrings.LookupString(52765)) & ResourceStrings.LookupString(52936) & Format(.Coefficient08, ResourceStrings.LookupString(52778)) & ResourceStrings.LookupString(52781)
            text = text & ResourceStrings.LookupString(52936) & AppHelper.Translate(424, ResourceStrings.LookupString(51482)) & ResourceStrings.LookupString(52936) & Format(.Coefficient04, ResourceStrings.LookupString(52778)) & ResourceStrings.LookupString(52781)
            text = text & ResourceStrings.LookupString(52936) & AppHelper.Translate(425, ResourceStrings.LookupString(51553)) & ResourceStrings.LookupString(52936) & Format(.Coefficient05, ResourceStrings.LookupString(52778)) & ResourceStrings.LookupString(52781)
            text = text & ResourceStrings.LookupString(52936) & AppHelper.Translate(426, ResourceStrings.LookupString(52845)) & ResourceStrings.LookupString(52936) & Format(.Coefficient02, ResourceStrings.LookupString(52778)) & ResourceStrings.LookupString(52781)
            ' Coefficient03 is closed with the 52802 lookup instead of 52781; that is the same
            ' closing used for the two SlopeData values below.
            text = text & ResourceStrings.LookupString(52936) & AppHelper.Translate(427, ResourceStrings.LookupString(52850)) & ResourceStrings.LookupString(52936) & Format(.Coefficient03, ResourceStrings.LookupString(52778)) & ResourceStrings.LookupString(52802)
            text = text & ResourceStrings.LookupString(52936) & AppHelper.Translate(428, ResourceStrings.LookupString(52942)) & ResourceStrings.LookupString(52936) & Format(.Coefficient01, ResourceStrings.LookupString(52778)) & ResourceStrings.LookupString(52781)
            text = text & ResourceStrings.LookupString(52936) & AppHelper.Translate(429, ResourceStrings.LookupString(52774)) & ResourceStrings.LookupString(52936) & Format(.Coefficient07, ResourceStrings.LookupString(52778)) & ResourceStrings.LookupString(52781)
            text = text & ResourceStrings.LookupString(52936) & AppHelper.Translate(430, ResourceStrings.LookupString(51618)) & ResourceStrings.LookupString(52936) & Format(.Coefficient06, ResourceStrings.LookupString(52778)) & ResourceStrings.LookupString(52781)
        End With
        ' These two values come from ReportUtilities.SlopeData, outside the With block. They are
        ' appended to the same text, so the whole summary reaches WriteAligned in one call.
        text = text & ResourceStrings.LookupString(52936) & AppHelper.Translate(670, ResourceStrings.LookupString(51645)) & ResourceStrings.LookupString(52936) & Format(ReportUtilities.SlopeData.PoreRatio, ResourceStrings.LookupString(52778)) & ResourceStrings.LookupString(52802)
        text = text & ResourceStrings.LookupString(52936) & AppHelper.Translate(671, ResourceStrings.LookupString(51612)) & ResourceStrings.LookupString(52936) & Format(ReportUtilities.SlopeData.Inclination, ResourceStrings.LookupString(52778)) & ResourceStrings.LookupString(52802)

        ' One write of the whole accumulated block with the second argument False, placed after
        ' the heading and bookmark.
        TextPrinting.WriteAligned(e, text, False, False, False, 0)
    End Sub

    ''' <summary>
    ''' Writes the geometry section: a bookmarked heading and subheading, a grid of segments, a
    ''' heading and grid of supports, then a text block with the totals and the two SlopeData
    ''' values.
    ''' </summary>
    Public Sub BuildDetailTable(ByRef e As TXTextControl.TextControl)
        Dim lines(20) As String
        Dim tabs(4, 2) As Single
        Dim index As Short
        Dim row As Short
        Dim table(,) As String
        Dim heading As String
        Dim summary As String
        Dim control As Object

        tabs(1, 1) = 0.5F
        tabs(1, 2) = 1
        tabs(2, 1) = 12
        tabs(2, 2) = 2
        tabs(3, 1) = 12.1F
        tabs(3, 2) = 1
        tabs(4, 1) = 12.2F
        tabs(4, 2) = 1
        control = e
        TextPrinting.ApplyTabStops(control, tabs)
        e = CType(control, TXTextControl.TextControl)

        index = 0
        lines(index + 1) = ResourceStrings.LookupString(51366) & UCase(AppHelper.Translate(431, ResourceStrings.LookupString(51385))) & ResourceStrings.LookupString(51355)
        TextPrinting.WriteAligned(e, lines(index + 1), True, False, False, 0)
        ' The bookmark label comes from translation id 432, separate from the heading's id 431, so
        ' the two texts can differ.
        TextPrinting.InsertBookmark(e, AppHelper.Translate(432, ResourceStrings.LookupString(51359)), 0)
        ' The subheading uses the 51370 lookup as its prefix; the same string is later used as the
        ' separator in the summary block.
        TextPrinting.WriteAligned(e, ResourceStrings.LookupString(51370) & UCase(AppHelper.Translate(434, ResourceStrings.LookupString(51368))), False, False, False, 0)

        ' Rows run 0..UBound(Segments)+1 and columns run 0..5. Row 1 is the header and segment k
        ' lands in row k+1, so with UBound 3 the grid has header row 1 and data rows 2 to 4, while
        ' row 0 and column 0 stay Nothing. Segment element 0 is never read.
        ReDim table(UBound(ReportUtilities.ProjectInfo.Details.Segments) + 1, 5)
        With e
            table(1, 1) = AppHelper.Translate(433, ResourceStrings.LookupString(51427))
            table(1, 2) = ResourceStrings.LookupString(51528)
            table(1, 3) = ResourceStrings.LookupString(51523)
            table(1, 4) = ResourceStrings.LookupString(51526)
            table(1, 5) = AppHelper.Translate(378, ResourceStrings.LookupString(51545)) & ResourceStrings.LookupString(51539)
            ' When Segments has upper bound 0, the loop body never runs and only the header row is
            ' filled.
            For row = 1 To UBound(ReportUtilities.ProjectInfo.Details.Segments)
                table(row + 1, 1) = ReportUtilities.ProjectInfo.Details.Segments(row).Label
                ' Numeric cells in both grids use lookup 51363 or 51441 as their Format pattern,
                ' so changing either string changes every column that uses it.
                table(row + 1, 2) = Format(ReportUtilities.ProjectInfo.Details.Segments(row).Length, ResourceStrings.LookupString(51363))
                table(row + 1, 3) = Format(ReportUtilities.ProjectInfo.Details.Segments(row).Length, ResourceStrings.LookupString(51363))
                table(row + 1, 4) = Format(ReportUtilities.ProjectInfo.Details.Segments(row).Width, ResourceStrings.LookupString(51363))
                table(row + 1, 5) = Format(ReportUtilities.ProjectInfo.Details.Segments(row).Depth, ResourceStrings.LookupString(51363))
            Next
            ' PrintMatrix receives the whole array, including the empty row 0 and column 0, with
            ' the module-wide header colour and highlight flag; every grid in this module also
            ' passes the same literal arguments 0 and False.
            TextPrinting.PrintMatrix(e, table, HeaderColor, HighlightHeader, 0, False)

            heading = ResourceStrings.LookupString(51447) & UCase(AppHelper.Translate(435, ResourceStrings.LookupString(51403))) & ResourceStrings.LookupString(51355)
            ' The supports heading is written with the second argument False and gets no bookmark.
            TextPrinting.WriteAligned(e, heading, False, False, 0, 0)

            ' The array is re-dimensioned without Preserve, which drops the segment grid already
            ' handed to PrintMatrix. The supports grid has four columns and one row per support,
            ' starting from index 1.
            ReDim table(UBound(ReportUtilities.ProjectInfo.Details.Supports) + 1, 4)
            table(1, 1) = ResourceStrings.LookupString(51404)
            table(1, 2) = AppHelper.Translate(436, ResourceStrings.LookupString(51430))
            table(1, 3) = ResourceStrings.LookupString(51449)
            table(1, 4) = ResourceStrings.LookupString(51452)
            For row = 1 To UBound(ReportUtilities.ProjectInfo.Details.Supports)
                table(row + 1, 1) = Format(ReportUtilities.ProjectInfo.Details.Supports(row).Position, ResourceStrings.LookupString(51441))
                ' Each support refers to a Segment object whose Label is printed, so every support
                ' must have its Segment set or this line fails.
                table(row + 1, 2) = ReportUtilities.ProjectInfo.Details.Supports(row).Segment.Label
                table(row + 1, 3) = Format(ReportUtilities.ProjectInfo.Details.Supports(row).Span, ResourceStrings.LookupString(51363))
                table(row + 1, 4) = Format(ReportUtilities.ProjectInfo.Details.Supports(row).Offset, ResourceStrings.LookupString(51441))
            Next
            TextPrinting.PrintMatrix(e, table, HeaderColor, HighlightHeader, 0, False)
        End With

        ' The summary is built from an empty string. Its first piece is a standalone pair of
        ' lookups, followed by the width, length, pore ratio and inclination pairs, all using the
        ' 51363 format.
        summary = ""
        summary = summary & ResourceStrings.LookupString(51370) & ResourceStrings.LookupString(51393)
        summary = summary & ResourceStrings.LookupString(51370) & AppHelper.Translate(1037, ResourceStrings.LookupString(51398)) & ResourceStrings.LookupString(51370) & Format(ReportUtilities.ProjectInfo.Details.TotalWidth, ResourceStrings.LookupString(51363)) & ResourceStrings.LookupString(51243)
        summary = summary & ResourceStrings.LookupString(51370) & AppHelper.Translate(1038, ResourceStrings.LookupString(51205)) & ResourceStrings.LookupString(51370) & Format(ReportUtilities.ProjectInfo.Details.TotalLength, ResourceStrings.LookupString(51363)) & ResourceStrings.LookupString(51243)
        ' PoreRatio and Inclination also appear in BuildSummaryReport, where they use a different
        ' format and closing lookup, so the two sections can render them differently.
        summary = summary & ResourceStrings.LookupString(51370) & AppHelper.Translate(670, ResourceStrings.LookupString(51221)) & ResourceStrings.LookupString(51370) & Format(ReportUtilities.SlopeData.PoreRatio, ResourceStrings.LookupString(51363)) & ResourceStrings.LookupString(51213)
        summary = summary & ResourceStrings.LookupString(51370) & AppHelper.Translate(671, ResourceStrings.LookupString(51244)) & ResourceStrings.LookupString(51370) & Format(ReportUtilities.SlopeData.Inclination, ResourceStrings.LookupString(51363)) & ResourceStrings.LookupString(51213)
        TextPrinting.WriteAligned(e, summary, False, False, False, 0)
    End Sub

    ''' <summary>
    ''' Writes the three-parameter header section only for projects whose Category is below 2; for
    ''' other projects it still applies the tab stops but writes nothing.
    ''' </summary>
    Public Sub AppendHeaderSection(ByRef e As TXTextControl.TextControl)
        Dim tabs(4, 2) As Single
        Dim control As Object
        Dim isSingleSpan As Boolean
        Dim text As String

        tabs(1, 1) = 0.5F
        tabs(1, 2) = 1
        tabs(2, 1) = 12
        tabs(2, 2) = 2
        tabs(3, 1) = 12.1F
        tabs(3, 2) = 1
        tabs(4, 1) = 12.2F
        tabs(4, 2) = 1
        ' Same Object round-trip as in BuildSummaryReport, done before the category test.
        control = e
        TextPrinting.ApplyTabStops(control, tabs)
        e = CType(control, TXTextControl.TextControl)

        Dim lines(20) As String
        Dim index As Short = 0
        ' Category 0 or 1 counts as single span here; any higher value, such as 2, returns at the
        ' next line.
        isSingleSpan = ReportUtilities.ProjectInfo.Category < 2
        If Not isSingleSpan Then Exit Sub

        text = ResourceStrings.LookupString(51316) & UCase(AppHelper.Translate(226, ResourceStrings.LookupString(51273))) & ResourceStrings.LookupString(51266)
        TextPrinting.WriteAligned(e, text, True, False, 0, 0)
        ' The heading and the bookmark both use translation id 226 but with different fallback
        ' lookups, so the bookmark label can differ from the visible heading.
        TextPrinting.InsertBookmark(e, AppHelper.Translate(226, ResourceStrings.LookupString(52125)), 0)
        ' ParamA, ParamB and ParamC share the 52143 format. ParamB closes with 52130, while the
        ' other two close with 52144.
        text = ResourceStrings.LookupString(51270) & AppHelper.Translate(439, ResourceStrings.LookupString(52154)) & ResourceStrings.LookupString(51270) & Format(ReportUtilities.ProjectInfo.ParamA, ResourceStrings.LookupString(52143)) & ResourceStrings.LookupString(52144)
        text = text & ResourceStrings.LookupString(51270) & AppHelper.Translate(440, ResourceStrings.LookupString(51268)) & ResourceStrings.LookupString(51270) & Format(ReportUtilities.ProjectInfo.ParamB, ResourceStrings.LookupString(52143)) & ResourceStrings.LookupString(52130)
        text = text & ResourceStrings.LookupString(51270) & AppHelper.Translate(441, ResourceStrings.LookupString(52105)) & ResourceStrings.LookupString(51270) & Format(ReportUtilities.ProjectInfo.ParamC, ResourceStrings.LookupString(52143)) & ResourceStrings.LookupString(52144)
        TextPrinting.WriteAligned(e, text, False, False, 0, 0)
    End Sub

    ''' <summary>
    ''' Writes up to two blocks under one bookmarked heading: a load block when Coefficient14 is
    ''' positive, and a second block when Coefficient16 or Coefficient17 is nonzero. The heading
    ''' appears at most once.
    ''' </summary>
    Public Sub AddTotalsSection(ByRef e As TXTextControl.TextControl)
        Dim lines(20) As String
        Dim tabs(4, 2) As Single
        Dim index As Short
        Dim text As String
        Dim headerWritten As Boolean
        Dim control As Object
        Dim hasLoads As Boolean

        tabs(1, 1) = 0.5F
        tabs(1, 2) = 1
        tabs(2, 1) = 12
        tabs(2, 2) = 2
        tabs(3, 1) = 12.1F
        tabs(3, 2) = 1
        tabs(4, 1) = 12.2F
        tabs(4, 2) = 1
        control = e
        TextPrinting.ApplyTabStops(control, tabs)
        e = CType(control, TXTextControl.TextControl)

        index = 0
        ' Only a strictly positive Coefficient14 counts; zero or a negative value such as -1 skips
        ' the first block.
        hasLoads = ReportUtilities.ProjectInfo.Section.Coefficient14 > 0
        If hasLoads Then
            ' Set before anything is written, so the second block knows the heading is already in
            ' the document.
            headerWritten = True
            text = ResourceStrings.LookupString(52016) & UCase(AppHelper.Translate(442, ResourceStrings.LookupString(52181))) & ResourceStrings.LookupString(52021)
            TextPrinting.WriteAligned(e, text, True, False, 0, 0)
            TextPrinting.InsertBookmark(e, AppHelper.Translate(442, ResourceStrings.LookupString(52181)), 0)
            text = ResourceStrings.LookupString(52118) & UCase(AppHelper.Translate(443, ResourceStrings.LookupString(51977))) & ResourceStrings.LookupString(52021)
            TextPrinting.WriteAligned(e, text, False, False, 0, 0)
            text = ResourceStrings.LookupString(52118) & AppHelper.Translate(444, ResourceStrings.LookupString(52190)) & ResourceStrings.LookupString(52118) & Format(ReportUtilities.ProjectInfo.Section.Coefficient14, ResourceStrings.LookupString(52222)) & ResourceStrings.LookupString(52209)
            text = text & ResourceStrings.LookupString(52118) & AppHelper.Translate(445, ResourceStrings.LookupString(52116)) & ResourceStrings.LookupString(52118) & Format(ReportUtilities.ProjectInfo.Section.Coefficient13, ResourceStrings.LookupString(52222)) & ResourceStrings.LookupString(52209)
            text = text & ResourceStrings.LookupString(52118) & AppHelper.Translate(446, ResourceStrings.LookupString(52170)) & ResourceStrings.LookupString(52118) & Format(ReportUtilities.ProjectInfo.Section.Coefficient12, ResourceStrings.LookupString(52222)) & ResourceStrings.LookupString(52209)
            TextPrinting.WriteAligned(e, text, False, False, 0, 0)
        End If

        ' Both values must be exactly zero to leave: Coefficient16 = 0 with Coefficient17 = 0.5
        ' still writes the block. Coefficient18 and Coefficient19 are printed below but play no
        ' part in this test.
        If ReportUtilities.ProjectInfo.Section.Coefficient16 = 0 And ReportUtilities.ProjectInfo.Section.Coefficient17 = 0 Then Exit Sub

        ' Without the first block, the heading and bookmark are written here instead, using the
        ' same text and id 442, so any path that reaches the second block yields exactly one
        ' heading.
        If Not headerWritten Then
            text = ResourceStrings.LookupString(52016) & UCase(AppHelper.Translate(442, ResourceStrings.LookupString(52181))) & ResourceStrings.LookupString(52021)
            TextPrinting.WriteAligned(e, text, True, False, 0, 0)
            TextPrinting.InsertBookmark(e, AppHelper.Translate(442, ResourceStrings.LookupString(52181)), 0)
        End If

        ' Here the subheading and all four label/value pairs go into one text and one WriteAligned
        ' call, whereas the first block writes its subheading separately.
        text = ResourceStrings.LookupString(52090) & UCase(AppHelper.Translate(447, ResourceStrings.LookupString(52094))) & ResourceStrings.LookupString(52021)
        text = text & ResourceStrings.LookupString(52118) & AppHelper.Translate(448, ResourceStrings.LookupString(51985)) & ResourceStrings.LookupString(52118) & Format(ReportUtilities.ProjectInfo.Section.Coefficient16, ResourceStrings.LookupString(52222)) & ResourceStrings.LookupString(52209)
        text = text & ResourceStrings.LookupString(52118) & AppHelper.Translate(449, ResourceStrings.LookupString(52041)) & ResourceStrings.LookupString(52118) & Format(ReportUtilities.ProjectInfo.Section.Coefficient17, ResourceStrings.LookupString(52222)) & ResourceStrings.LookupString(52209)
        text = text & ResourceStrings.LookupString(52118) & AppHelper.Translate(450, ResourceStrings.LookupString(51980)) & ResourceStrings.LookupString(52118) & Format(ReportUtilities.ProjectInfo.Section.Coefficient18, ResourceStrings.LookupString(52222)) & ResourceStrings.LookupString(52209)
        text = text & ResourceStrings.LookupString(52118) & AppHelper.Translate(451, ResourceStrings.LookupString(52050)) & ResourceStrings.LookupString(52118) & Format(ReportUtilities.ProjectInfo.Section.Coefficient19, ResourceStrings.LookupString(52222)) & ResourceStrings.LookupString(52209)
        TextPrinting.WriteAligned(e, text, False, False, 0, 0)
    End Sub

    ''' <summary>
    ''' Writes the item section from ProjectInfo.Item and names its Mode through a translated text;
    ''' Mode 4 suppresses the section, and only Category below 2 prints it.
    ''' </summary>
    Public Sub AddItemSection(ByRef e As TXTextControl.TextControl)
        Dim tabs(4, 2) As Single
        Dim modeText As String
        Dim showItem As Boolean
        Dim text As String
        Dim control As Object
        Dim printDetails As Boolean

        tabs(1, 1) = 0.5F
        tabs(1, 2) = 1
        tabs(2, 1) = 12
        tabs(2, 2) = 2
        tabs(3, 1) = 12.1F
        tabs(3, 2) = 1
        tabs(4, 1) = 12.2F
        tabs(4, 2) = 1
        control = e
        TextPrinting.ApplyTabStops(control, tabs)
        e = CType(control, TXTextControl.TextControl)

        Dim lines(20) As String
        showItem = True
        ' Mode picks the text shown beside the numeric mode. A value outside 1 to 4 matches no
        ' case and leaves modeText as Nothing, which concatenates as an empty string while the
        ' number is still printed.
        Select Case ReportUtilities.ProjectInfo.Item.Mode
            Case 1
                modeText = AppHelper.Translate(453, ResourceStrings.LookupString(51873))
            Case 2
                modeText = AppHelper.Translate(454, ResourceStrings.LookupString(51867))
            Case 3
                modeText = AppHelper.Translate(455, ResourceStrings.LookupString(51957))
            Case 4
                modeText = AppHelper.Translate(456, ResourceStrings.LookupString(51748))
                ' Mode 4 clears showItem and returns at once, so printDetails below is only ever
                ' evaluated with showItem True.
                showItem = False
                If Not showItem Then Exit Sub
        End Select

        ' With showItem True at this point, the outcome rests on Category alone: 0 or 1 prints,
        ' while 2 or more prints nothing after the tab stops have already been applied.
        printDetails = showItem And ReportUtilities.ProjectInfo.Category < 2
        If printDetails Then
            Dim index As Short = 0
            text = ResourceStrings.LookupString(50564) & UCase(AppHelper.Translate(452, ResourceStrings.LookupString(51738))) & ResourceStrings.LookupString(50585)
            TextPrinting.WriteAligned(e, text, True, False, 0, 0)
            TextPrinting.InsertBookmark(e, AppHelper.Translate(452, ResourceStrings.LookupString(51738)), 0)
            ' The mode line shows the translated mode text, then the mode number formatted with
            ' lookup 50670 between two further lookups; for example, Mode 2 shows its text
            ' followed by the formatted 2.
            text = ResourceStrings.LookupString(51811) & AppHelper.Translate(457, ResourceStrings.LookupString(50589)) & ResourceStrings.LookupString(51811) & modeText & ResourceStrings.LookupString(50665) & Format(ReportUtilities.ProjectInfo.Item.Mode, ResourceStrings.LookupString(50670)) & ResourceStrings.LookupString(50668)
            text = text & ResourceStrings.LookupString(51811) & AppHelper.Translate(458, ResourceStrings.LookupString(51806)) & ResourceStrings.LookupString(51811) & Format(ReportUtilities.ProjectInfo.Item.FactorA, ResourceStrings.LookupString(51778)) & ResourceStrings.LookupString(51781)
            text = text & ResourceStrings.LookupString(51811) & AppHelper.Translate(459, ResourceStrings.LookupString(50592)) & ResourceStrings.LookupString(51811) & Format(ReportUtilities.ProjectInfo.Item.FactorB, ResourceStrings.LookupString(51778)) & ResourceStrings.LookupString(51781)
            text = text & ResourceStrings.LookupString(51811) & AppHelper.Translate(460, ResourceStrings.LookupString(51809)) & ResourceStrings.LookupString(51811) & Format(ReportUtilities.ProjectInfo.Item.FactorC, ResourceStrings.LookupString(51778)) & ResourceStrings.LookupString(51781)
            text = text & ResourceStrings.LookupString(51811) & AppHelper.Translate(461, ResourceStrings.LookupString(50629)) & ResourceStrings.LookupString(51811) & Format(ReportUtilities.ProjectInfo.Item.Limit, ResourceStrings.LookupString(51778)) & ResourceStrings.LookupString(51781)
            text = text & ResourceStrings.LookupString(51811) & AppHelper.Translate(462, ResourceStrings.LookupString(50677)) & ResourceStrings.LookupString(51811) & Format(ReportUtilities.ProjectInfo.Item.Rating, ResourceStrings.LookupString(51778)) & ResourceStrings.LookupString(51781)
            text = text & ResourceStrings.LookupString(51811) & AppHelper.Translate(463, ResourceStrings.LookupString(50656)) & ResourceStrings.LookupString(51811) & Format(ReportUtilities.ProjectInfo.Item.Rating, ResourceStrings.LookupString(51778)) & ResourceStrings.LookupString(51781)
            text = text & ResourceStrings.LookupString(51811) & AppHelper.Translate(464, ResourceStrings.LookupString(50644)) & ResourceStrings.LookupString(51811) & Format(ReportUtilities.ProjectInfo.Item.Rating, ResourceStrings.LookupString(51778)) & ResourceStrings.LookupString(51781)
            TextPrinting.WriteAligned(e, text, False, False, 0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Prints a fixed grid of one header row and two data rows, filled from the first two entries
    ''' of FrameSolver.Model.Adjustments, under a bookmarked heading and a spacer line. It sets no
    ''' tab stops, so it uses whatever stops the control already has.
    ''' </summary>
    Public Sub FillAdjustmentTable(ByRef e As TXTextControl.TextControl)
        Dim lines(20) As String
        Dim index As Short
        Dim title As String
        Dim table(,) As String
        Dim hasAdjustments As Boolean

        index = 0
        title = ResourceStrings.LookupString(50439) & UCase(AppHelper.Translate(465, ResourceStrings.LookupString(50436))) & ResourceStrings.LookupString(50455)
        TextPrinting.WriteAligned(e, title, True, False, False, 0)
        TextPrinting.InsertBookmark(e, AppHelper.Translate(465, ResourceStrings.LookupString(50436)), 0)
        ' The lookup used as the heading prefix is also written on its own, with the second
        ' argument False, before the grid.
        TextPrinting.WriteAligned(e, ResourceStrings.LookupString(50439), False, False, False, 0)

        ' table(3, 7) gives rows 0..3 and columns 0..7: row 1 is the header, rows 2 and 3 hold
        ' data, and row 0 and column 0 stay empty.
        ReDim table(3, 7)
        With e
            table(1, 1) = AppHelper.Translate(433, ResourceStrings.LookupString(50519))
            table(1, 2) = AppHelper.Translate(378, ResourceStrings.LookupString(50525)) & ResourceStrings.LookupString(50533)
            table(1, 3) = AppHelper.Translate(379, ResourceStrings.LookupString(50538)) & ResourceStrings.LookupString(50533)
            table(1, 4) = AppHelper.Translate(380, ResourceStrings.LookupString(50453)) & ResourceStrings.LookupString(50446)
            table(1, 5) = AppHelper.Translate(1048, ResourceStrings.LookupString(50546)) & ResourceStrings.LookupString(50505)
            table(1, 6) = AppHelper.Translate(381, ResourceStrings.LookupString(50491)) & ResourceStrings.LookupString(50446)
            table(1, 7) = AppHelper.Translate(382, ResourceStrings.LookupString(50502)) & ResourceStrings.LookupString(50505)

            ' An upper bound above zero means element 1 exists; element 0 is never read. With
            ' upper bound 0, the data rows stay Nothing.
            hasAdjustments = UBound(FrameSolver.Model.Adjustments) > 0
            If hasAdjustments Then
                ' Both data rows format every value with lookup 50346, including the Adesione
                ' column.
                table(2, 1) = FrameSolver.Model.Adjustments(1).Name.TrimStart()
                table(2, 2) = Format(FrameSolver.Model.Adjustments(1).Value1, ResourceStrings.LookupString(50346))
                table(2, 3) = Format(FrameSolver.Model.Adjustments(1).Value2, ResourceStrings.LookupString(50346))
                table(2, 4) = Format(FrameSolver.Model.Adjustments(1).Value3, ResourceStrings.LookupString(50346))
                table(2, 5) = Format(FrameSolver.Model.Adjustments(1).Value4, ResourceStrings.LookupString(50346))
                table(2, 6) = Format(FrameSolver.Model.Adjustments(1).Value5, ResourceStrings.LookupString(50346))
                table(2, 7) = Format(FrameSolver.Model.Adjustments(1).Adesione, ResourceStrings.LookupString(50346))
                table(3, 1) = FrameSolver.Model.Adjustments(2).Name
                table(3, 2) = Format(FrameSolver.Model.Adjustments(2).Value1, ResourceStrings.LookupString(50346))
                table(3, 3) = Format(FrameSolver.Model.Adjustments(2).Value2, ResourceStrings.LookupString(50346))
                table(3, 4) = Format(FrameSolver.Model.Adjustments(2).Value3, ResourceStrings.LookupString(50346))
                table(3, 5) = Format(FrameSolver.Model.Adjustments(2).Value4, ResourceStrings.LookupString(50346))
                table(3, 6) = Format(FrameSolver.Model.Adjustments(2).Value5, ResourceStrings.LookupString(50346))
                table(3, 7) = Format(FrameSolver.Model.Adjustments(2).Adesione, ResourceStrings.LookupString(50346))
            End If
        End With
        ' The grid is printed outside the If, so the header row is printed even when there are no
        ' adjustments.
        TextPrinting.PrintMatrix(e, table, HeaderColor, HighlightHeader, 0, False)
    End Sub

    ''' <summary>
    ''' Writes a bookmarked heading and three values from FrameSolver.Model (CoverValueA, B and C)
    ''' in one text block, all with format 50325 and closing 50408.
    ''' </summary>
    Public Sub BuildCoverPage(ByRef e As TXTextControl.TextControl)
        Dim lines(20) As String
        Dim tabs(4, 2) As Single
        Dim index As Short
        Dim text As String
        Dim control As Object

        tabs(1, 1) = 0.5F
        tabs(1, 2) = 1
        tabs(2, 1) = 12
        tabs(2, 2) = 2
        tabs(3, 1) = 12.1F
        tabs(3, 2) = 1
        tabs(4, 1) = 12.2F
        tabs(4, 2) = 1
        control = e
        TextPrinting.ApplyTabStops(control, tabs)
        e = CType(control, TXTextControl.TextControl)

        index = 0
        text = ResourceStrings.LookupString(50239) & UCase(AppHelper.Translate(466, ResourceStrings.LookupString(50349))) & ResourceStrings.LookupString(50236)
        TextPrinting.WriteAligned(e, text, True, False, 0, 0)
        TextPrinting.InsertBookmark(e, AppHelper.Translate(466, ResourceStrings.LookupString(50349)), 0)
        text = ResourceStrings.LookupString(50365) & AppHelper.Translate(1049, ResourceStrings.LookupString(50355)) & ResourceStrings.LookupString(50365) & Format(FrameSolver.Model.CoverValueA, ResourceStrings.LookupString(50325)) & ResourceStrings.LookupString(50408)
        text = text & ResourceStrings.LookupString(50365) & AppHelper.Translate(1050, ResourceStrings.LookupString(50401)) & ResourceStrings.LookupString(50365) & Format(FrameSolver.Model.CoverValueB, ResourceStrings.LookupString(50325)) & ResourceStrings.LookupString(50408)
        text = text & ResourceStrings.LookupString(50365) & AppHelper.Translate(1051, ResourceStrings.LookupString(50395)) & ResourceStrings.LookupString(50365) & Format(FrameSolver.Model.CoverValueC, ResourceStrings.LookupString(50325)) & ResourceStrings.LookupString(50408)
        TextPrinting.WriteAligned(e, text, False, False, 0, 0)
    End Sub

    ''' <summary>
    ''' Writes the three ratios of one layer under a one-line heading with no bookmark;
    ''' PrintItemReport calls it once per layer, before that layer's grid.
    ''' </summary>
    Public Sub AppendItemDetails(ByRef e As TXTextControl.TextControl, ByRef layer As ReportUtilities.SoilLayer)
        Dim lines(20) As String
        Dim tabs(4, 2) As Single
        Dim index As Short
        Dim text As String
        Dim control As Object

        ' The first stop's first value is 0.8 here instead of the 0.5 used elsewhere.
        ' PrintItemReport does not reapply its own stops after calling this method, so its layer
        ' grid follows with these stops last applied.
        tabs(1, 1) = 0.8F
        tabs(1, 2) = 1
        tabs(2, 1) = 12
        tabs(2, 2) = 2
        tabs(3, 1) = 12.1F
        tabs(3, 2) = 1
        tabs(4, 1) = 12.2F
        tabs(4, 2) = 1
        control = e
        TextPrinting.ApplyTabStops(control, tabs)
        e = CType(control, TXTextControl.TextControl)

        index = 0
        text = ResourceStrings.LookupString(50300)
        TextPrinting.WriteAligned(e, text, True, False, 0, 0)
        ' All three ratios use format 50275; RatioA and RatioB close with 51114, and RatioC closes
        ' with 50277.
        text = ResourceStrings.LookupString(50224) & AppHelper.Translate(100314, ResourceStrings.LookupString(51107)) & ResourceStrings.LookupString(50224) & Format(layer.RatioA, ResourceStrings.LookupString(50275)) & ResourceStrings.LookupString(51114)
        text = text & ResourceStrings.LookupString(50224) & AppHelper.Translate(100315, ResourceStrings.LookupString(50289)) & ResourceStrings.LookupString(50224) & Format(layer.RatioB, ResourceStrings.LookupString(50275)) & ResourceStrings.LookupString(51114)
        text = text & ResourceStrings.LookupString(50224) & AppHelper.Translate(100315, ResourceStrings.LookupString(50230)) & ResourceStrings.LookupString(50224) & Format(layer.RatioC, ResourceStrings.LookupString(50275)) & ResourceStrings.LookupString(50277)
        TextPrinting.WriteAligned(e, text, False, False, 0, 0)
    End Sub

    ''' <summary>
    ''' Writes the price and parameters section: a bookmarked heading, then one text block that
    ''' mixes a ratio computed from SlopeData, values scaled by 100, and Price fields from
    ''' ProjectInfo, with special handling for Price10.
    ''' </summary>
    Public Sub AppendPriceRows(ByRef e As TXTextControl.TextControl)
        Dim ratio As Single
        Dim tabs(4, 2) As Single
        Dim counter As Short
        Dim text As String
        Dim control As Object
        Dim hasCenter As Boolean
        Dim noPrice As Boolean

        tabs(1, 1) = 0.5F
        tabs(1, 2) = 1
        tabs(2, 1) = 12
        tabs(2, 2) = 2
        tabs(3, 1) = 12.1F
        tabs(3, 2) = 1
        tabs(4, 1) = 12.2F
        tabs(4, 2) = 1
        control = e
        TextPrinting.ApplyTabStops(control, tabs)
        e = CType(control, TXTextControl.TextControl)

        Dim lines(20) As String
        counter = 0
        text = ResourceStrings.LookupString(51179) & UCase(AppHelper.Translate(467, ResourceStrings.LookupString(51077))) & ResourceStrings.LookupString(51176)
        TextPrinting.WriteAligned(e, text, True, False, 0, 0)
        TextPrinting.InsertBookmark(e, AppHelper.Translate(467, ResourceStrings.LookupString(51077)), 0)
        counter += 1

        With ReportUtilities.SlopeData
            ' CenterX is the divisor below. When it is exactly zero, the ratio is not computed and
            ' keeps its Single default of 0, which is then printed like any other value.
            hasCenter = Not (.CenterX = 0)
            ' ratio = (SoilWeight - CriticalRadius) / CenterX * 100; for example, SoilWeight 18,
            ' CriticalRadius 15 and CenterX 12 give 3 / 12 * 100 = 25. CSng narrows the Double
            ' result to Single.
            If hasCenter Then ratio = CSng((.SoilWeight - .CriticalRadius) / .CenterX * 100)
        End With

        text = ResourceStrings.LookupString(51180) & AppHelper.Translate(100285, ResourceStrings.LookupString(50931)) & ResourceStrings.LookupString(51180) & Format(ratio, ResourceStrings.LookupString(51139)) & ResourceStrings.LookupString(50956)
        ' Price12 here and Spacing two lines below are multiplied by 100 before formatting, so a
        ' stored 0.35 prints as 35 under its format lookup; Precision is printed unscaled with its
        ' own format, 50916.
        text = text & ResourceStrings.LookupString(51180) & AppHelper.Translate(468, ResourceStrings.LookupString(50982)) & ResourceStrings.LookupString(51180) & Format(ReportUtilities.ProjectInfo.Price12 * 100, ResourceStrings.LookupString(51139)) & ResourceStrings.LookupString(50956)
        text = text & ResourceStrings.LookupString(51180) & AppHelper.Translate(1076, ResourceStrings.LookupString(50838)) & ResourceStrings.LookupString(51180) & Format(ReportUtilities.Precision, ResourceStrings.LookupString(50916)) & ResourceStrings.LookupString(50938)
        text = text & ResourceStrings.LookupString(51180) & AppHelper.Translate(1077, ResourceStrings.LookupString(50893)) & ResourceStrings.LookupString(51180) & Format(ReportUtilities.Spacing * 100, ResourceStrings.LookupString(50900)) & ResourceStrings.LookupString(50956)
        ' The Price fields are printed in the order 01, 02, 03, 04, 05, 08, 11, 06, 09, then 10
        ' and 07; the report follows this sequence, not the numbering.
        text = text & ResourceStrings.LookupString(51180) & AppHelper.Translate(469, ResourceStrings.LookupString(51028)) & ResourceStrings.LookupString(51180) & Format(ReportUtilities.ProjectInfo.Price01, ResourceStrings.LookupString(51139)) & ResourceStrings.LookupString(51141)
        text = text & ResourceStrings.LookupString(51180) & AppHelper.Translate(470, ResourceStrings.LookupString(51071)) & ResourceStrings.LookupString(51180) & Format(ReportUtilities.ProjectInfo.Price02, ResourceStrings.LookupString(51139)) & ResourceStrings.LookupString(51141)
        text = text & ResourceStrings.LookupString(51180) & AppHelper.Translate(471, ResourceStrings.LookupString(51053)) & ResourceStrings.LookupString(51180) & Format(ReportUtilities.ProjectInfo.Price03, ResourceStrings.LookupString(51139)) & ResourceStrings.LookupString(51141)
        text = text & ResourceStrings.LookupString(51180) & AppHelper.Translate(472, ResourceStrings.LookupString(50733)) & ResourceStrings.LookupString(51180) & Format(ReportUtilities.ProjectInfo.Price04, ResourceStrings.LookupString(51139)) & ResourceStrings.LookupString(51141)
        text = text & ResourceStrings.LookupString(51180) & AppHelper.Translate(473, ResourceStrings.LookupString(50949)) & ResourceStrings.LookupString(51180) & Format(ReportUtilities.ProjectInfo.Price05, ResourceStrings.LookupString(51139)) & ResourceStrings.LookupString(51141)
        text = text & ResourceStrings.LookupString(51180) & AppHelper.Translate(474, ResourceStrings.LookupString(51170)) & ResourceStrings.LookupString(51180) & Format(ReportUtilities.ProjectInfo.Price08, ResourceStrings.LookupString(51139)) & ResourceStrings.LookupString(51141)
        text = text & ResourceStrings.LookupString(51180) & AppHelper.Translate(475, ResourceStrings.LookupString(51016)) & ResourceStrings.LookupString(51180) & Format(ReportUtilities.ProjectInfo.Price11, ResourceStrings.LookupString(51139)) & ResourceStrings.LookupString(51141)
        text = text & ResourceStrings.LookupString(51180) & AppHelper.Translate(476, ResourceStrings.LookupString(50868)) & ResourceStrings.LookupString(51180) & Format(ReportUtilities.ProjectInfo.Price06, ResourceStrings.LookupString(51139)) & ResourceStrings.LookupString(51141)
        text = text & ResourceStrings.LookupString(51180) & AppHelper.Translate(477, ResourceStrings.LookupString(51166)) & ResourceStrings.LookupString(51180) & Format(ReportUtilities.ProjectInfo.Price09, ResourceStrings.LookupString(51139)) & ResourceStrings.LookupString(51141)

        ' A zero or negative Price10 prints its label followed by the 50704 lookup and no number;
        ' a positive value such as 4.5 prints normally with format 51139.
        noPrice = ReportUtilities.ProjectInfo.Price10 <= 0
        If noPrice Then
            text = text & ResourceStrings.LookupString(51180) & AppHelper.Translate(478, ResourceStrings.LookupString(50741)) & ResourceStrings.LookupString(50704)
        Else
            text = text & ResourceStrings.LookupString(51180) & AppHelper.Translate(478, ResourceStrings.LookupString(50741)) & ResourceStrings.LookupString(51180) & Format(ReportUtilities.ProjectInfo.Price10, ResourceStrings.LookupString(51139)) & ResourceStrings.LookupString(51141)
        End If
        text = text & ResourceStrings.LookupString(51180) & AppHelper.Translate(479, ResourceStrings.LookupString(50798)) & ResourceStrings.LookupString(51180) & Format(ReportUtilities.ProjectInfo.Price07, ResourceStrings.LookupString(51139)) & ResourceStrings.LookupString(51141)
        TextPrinting.WriteAligned(e, text, False, False, 0, 0)
    End Sub

    ''' <summary>
    ''' Writes the per-layer report from FrameSolver.Model.Layers. First come a bookmarked heading
    ''' and the layer count, then, for each layer, a heading, its ratios and a cell grid. After that
    ''' come a summary grid and a pass/fail grid covering all layers. Last comes either a
    ''' depth/modulus grid when SlopeData.ConvergenceFlag is 0, or a soil-property grid when the
    ''' flag is 1 and WeightBuffer has a nonzero bound.
    ''' </summary>
    Public Sub PrintItemReport(ByRef e As TXTextControl.TextControl)
        Dim tabs(4, 2) As Single
        Dim passText As String
        Dim failText As String
        Dim layerIndex As Short
        Dim row As Short
        Dim text As String
        Dim table(,) As String
        Dim control As Object
        Dim hasHeight As Boolean
        Dim validDensity As Boolean
        Dim i As Integer
        Dim minModulus As Double
        Dim minRatio As Double

        tabs(1, 1) = 0.5F
        tabs(1, 2) = 1
        tabs(2, 1) = 12
        tabs(2, 2) = 2
        tabs(3, 1) = 12.1F
        tabs(3, 2) = 1
        tabs(4, 1) = 12.2F
        tabs(4, 2) = 1
        ' passText and failText fill every pass/fail cell below. Both use the same fallback
        ' lookup, so only translation ids 485 and 486 set them apart.
        passText = AppHelper.Translate(485, ResourceStrings.LookupString(49563))
        failText = AppHelper.Translate(486, ResourceStrings.LookupString(49563))
        control = e
        TextPrinting.ApplyTabStops(control, tabs)
        e = CType(control, TXTextControl.TextControl)

        Dim lines(400) As String
        Dim counter As Short = 0
        text = ResourceStrings.LookupString(50760) & UCase(AppHelper.Translate(480, ResourceStrings.LookupString(49556))) & ResourceStrings.LookupString(49658)
        TextPrinting.WriteAligned(e, text, True, False, 0, 0)
        ' Unlike the other sections, the bookmark label here is the full heading text, including
        ' the prefix and suffix lookups.
        TextPrinting.InsertBookmark(e, text, 0)
        ' Prints UBound(Layers), the index of the last layer; the loops below likewise run from 1
        ' and never read element 0.
        text = ResourceStrings.LookupString(49662) & AppHelper.Translate(481, ResourceStrings.LookupString(49660)) & ResourceStrings.LookupString(49662) & Format(UBound(FrameSolver.Model.Layers), ResourceStrings.LookupString(49593)) & ResourceStrings.LookupString(50760)
        TextPrinting.WriteAligned(e, text, False, False, 0, 0)

        With e
            ' Each pass writes a layer heading and the 50760 lookup on its own, both with a third
            ' argument of 2 instead of 0, then the ratios and cell grid of that layer.
            For layerIndex = 1 To UBound(FrameSolver.Model.Layers)
                text = ResourceStrings.LookupString(50760) & AppHelper.Translate(301, ResourceStrings.LookupString(49576)) & ResourceStrings.LookupString(49595) & Format(FrameSolver.Model.Layers(layerIndex).LayerNumber, ResourceStrings.LookupString(49593)) & ResourceStrings.LookupString(49599) & FrameSolver.Model.Layers(layerIndex).LayerName & ResourceStrings.LookupString(49586)
                TextPrinting.WriteAligned(e, text, True, False, 2, 0)
                TextPrinting.WriteAligned(e, ResourceStrings.LookupString(50760), False, False, 2, 0)
                ' The array element is passed ByRef, so AppendItemDetails reads that layer's
                ' ratios directly; it also reapplies the tab stops with a 0.8 first stop.
                AppendItemDetails(e, FrameSolver.Model.Layers(layerIndex))

                ' Cell grid: rows 0..UBound(Cells)+1 and columns 0..6, with the header in row 1
                ' and cell k in row k+1. The columns hold ValueA, ValueB, ValueE, ValueC and
                ' ValueD in that order, so the header lookups must follow the same order.
                ReDim table(UBound(FrameSolver.Model.Layers(layerIndex).Cells) + 1, 6)
                table(1, 1) = AppHelper.Translate(433, ResourceStrings.LookupString(49584))
                table(1, 2) = ResourceStrings.LookupString(49547)
                table(1, 3) = ResourceStrings.LookupString(50765)
                table(1, 4) = ResourceStrings.LookupString(50778)
                table(1, 5) = ResourceStrings.LookupString(50775)
                table(1, 6) = ResourceStrings.LookupString(49618)
                For row = 1 To UBound(FrameSolver.Model.Layers(layerIndex).Cells)
                    table(row + 1, 1) = FrameSolver.Model.Layers(layerIndex).Cells(row).Label
                    table(row + 1, 2) = Format(FrameSolver.Model.Layers(layerIndex).Cells(row).ValueA, ResourceStrings.LookupString(49536))
                    table(row + 1, 3) = Format(FrameSolver.Model.Layers(layerIndex).Cells(row).ValueB, ResourceStrings.LookupString(49536))
                    table(row + 1, 4) = Format(FrameSolver.Model.Layers(layerIndex).Cells(row).ValueE, ResourceStrings.LookupString(49536))
                    table(row + 1, 5) = Format(FrameSolver.Model.Layers(layerIndex).Cells(row).ValueC, ResourceStrings.LookupString(49536))
                    table(row + 1, 6) = Format(FrameSolver.Model.Layers(layerIndex).Cells(row).ValueD, ResourceStrings.LookupString(49536))
                Next
                TextPrinting.PrintMatrix(e, table, HeaderColor, HighlightHeader, 0, False)
                ' After the grid, a second bookmark reuses the layer heading text with a last
                ' argument of 1, where every other bookmark in this module passes 0.
                TextPrinting.InsertBookmark(e, text, 1)
                ' DoEvents processes pending window messages between layers, so the interface
                ' keeps responding while a report with many layers is built.
                Application.DoEvents()
            Next
        End With

        TextPrinting.WriteAligned(e, ResourceStrings.LookupString(50760), False, False, 0, 0)
        With e
            ' Summary grid: one row per layer, holding the number, Area, Load, Force and Moment,
            ' then Height with its Remarks, then Pressure.
            ReDim table(UBound(FrameSolver.Model.Layers) + 2, 7)
            table(1, 1) = AppHelper.Translate(301, ResourceStrings.LookupString(49576))
            table(1, 2) = AppHelper.Translate(1052, ResourceStrings.LookupString(49529)) & ResourceStrings.LookupString(49415)
            table(1, 3) = AppHelper.Translate(1053, ResourceStrings.LookupString(49458)) & ResourceStrings.LookupString(49415)
            table(1, 4) = AppHelper.Translate(1054, ResourceStrings.LookupString(49475)) & ResourceStrings.LookupString(49506)
            table(1, 5) = AppHelper.Translate(1055, ResourceStrings.LookupString(49437)) & ResourceStrings.LookupString(49506)
            table(1, 6) = AppHelper.Translate(1056, ResourceStrings.LookupString(49451)) & ResourceStrings.LookupString(49445)
            table(1, 7) = AppHelper.Translate(1057, ResourceStrings.LookupString(49490)) & ResourceStrings.LookupString(49445)
            For row = 1 To UBound(FrameSolver.Model.Layers)
                table(row + 1, 1) = Format(FrameSolver.Model.Layers(row).LayerNumber, ResourceStrings.LookupString(49593))
                table(row + 1, 2) = Format(FrameSolver.Model.Layers(row).Area, ResourceStrings.LookupString(49536))
                table(row + 1, 3) = Format(FrameSolver.Model.Layers(row).Load, ResourceStrings.LookupString(49536))
                table(row + 1, 4) = Format(FrameSolver.Model.Layers(row).Force, ResourceStrings.LookupString(49536))
                table(row + 1, 5) = Format(FrameSolver.Model.Layers(row).Moment, ResourceStrings.LookupString(49536))
                ' Height and Pressure are shown only when strictly positive; zero or a negative
                ' value gives the 49313 lookup, the placeholder used for every empty value in
                ' these grids. A positive Height is followed by the 50760 lookup and then the
                ' layer's Remarks.
                hasHeight = FrameSolver.Model.Layers(row).Height > 0
                If hasHeight Then
                    table(row + 1, 6) = Format(FrameSolver.Model.Layers(row).Height, ResourceStrings.LookupString(49536)) & ResourceStrings.LookupString(50760) & FrameSolver.Model.Layers(row).Remarks
                Else
                    table(row + 1, 6) = ResourceStrings.LookupString(49313)
                End If
                If FrameSolver.Model.Layers(row).Pressure > 0 Then
                    table(row + 1, 7) = Format(FrameSolver.Model.Layers(row).Pressure, ResourceStrings.LookupString(49536))
                Else
                    table(row + 1, 7) = ResourceStrings.LookupString(49313)
                End If
            Next
            TextPrinting.PrintMatrix(e, table, HeaderColor, HighlightHeader, 0, False)
        End With

        TextPrinting.WriteAligned(e, ResourceStrings.LookupString(50760), False, False, 0, 0)
        With e
            ' The depth grid is built only when ConvergenceFlag is exactly 0; any other value,
            ' including 1, skips it.
            If ReportUtilities.SlopeData.ConvergenceFlag = 0 Then
                ReDim table(UBound(FrameSolver.Model.Layers) + 1, 6)
                table(1, 1) = AppHelper.Translate(301, ResourceStrings.LookupString(49576))
                table(1, 2) = AppHelper.Translate(1058, ResourceStrings.LookupString(49318)) & ResourceStrings.LookupString(49334)
                table(1, 3) = AppHelper.Translate(1059, ResourceStrings.LookupString(49288)) & ResourceStrings.LookupString(49334)
                table(1, 4) = AppHelper.Translate(1060, ResourceStrings.LookupString(49305)) & ResourceStrings.LookupString(49334)
                table(1, 5) = AppHelper.Translate(1061, ResourceStrings.LookupString(49384)) & ResourceStrings.LookupString(49334)
                table(1, 6) = AppHelper.Translate(1062, ResourceStrings.LookupString(49393)) & ResourceStrings.LookupString(49334)
                For row = 1 To UBound(FrameSolver.Model.Layers)
                    table(row + 1, 1) = Format(FrameSolver.Model.Layers(row).LayerNumber, ResourceStrings.LookupString(49593))
                    If FrameSolver.Model.Layers(row).Thickness > 0 Then
                        table(row + 1, 2) = Format(FrameSolver.Model.Layers(row).Thickness, ResourceStrings.LookupString(49536))
                    Else
                        table(row + 1, 2) = ResourceStrings.LookupString(49313)
                    End If
                    If FrameSolver.Model.Layers(row).TopDepth > 0 Then
                        table(row + 1, 3) = Format(FrameSolver.Model.Layers(row).TopDepth, ResourceStrings.LookupString(49536))
                    Else
                        table(row + 1, 3) = ResourceStrings.LookupString(49313)
                    End If
                    If FrameSolver.Model.Layers(row).BottomDepth > 0 Then
                        table(row + 1, 4) = Format(FrameSolver.Model.Layers(row).BottomDepth, ResourceStrings.LookupString(49536))
                    Else
                        table(row + 1, 4) = ResourceStrings.LookupString(49313)
                    End If
                    ' Both running values restart at 100000000 for every layer. Each array element
                    ' is passed, together with the current running value, to
                    ' ReportUtilities.ChooseValue, and its result becomes the new running value.
                    minModulus = 100000000.0
                    minRatio = 100000000.0
                    ' Columns 5 and 6 are filled only for Category 2 or 3 with a Supports upper
                    ' bound above 1; otherwise they stay Nothing for that row.
                    If ReportUtilities.ProjectInfo.Category = 2 Or ReportUtilities.ProjectInfo.Category = 3 Then
                        If UBound(ReportUtilities.ProjectInfo.Details.Supports) > 1 Then
                            ' The loop bound comes from Moduli and is used for Ratios as well, so
                            ' Ratios needs at least as many elements. If Moduli has upper bound 0,
                            ' the loop is skipped and the starting value 100000000 is what gets
                            ' formatted.
                            For i = 1 To UBound(FrameSolver.Model.Layers(row).Moduli)
                                minModulus = ReportUtilities.ChooseValue(FrameSolver.Model.Layers(row).Moduli(i), minModulus)
                                minRatio = ReportUtilities.ChooseValue(FrameSolver.Model.Layers(row).Ratios(i), minRatio)
                            Next
                            ' A result of zero or less prints the placeholder instead of a number.
                            If minModulus > 0 Then
                                table(row + 1, 5) = Format(minModulus, ResourceStrings.LookupString(49536))
                            Else
                                table(row + 1, 5) = ResourceStrings.LookupString(49313)
                            End If
                            If minRatio > 0 Then
                                table(row + 1, 6) = Format(minRatio, ResourceStrings.LookupString(49536))
                            Else
                                table(row + 1, 6) = ResourceStrings.LookupString(49313)
                            End If
                        End If
                    End If
                Next
                TextPrinting.PrintMatrix(e, table, HeaderColor, HighlightHeader, 0, False)
            End If
        End With

        TextPrinting.WriteAligned(e, ResourceStrings.LookupString(50760), False, False, 0, 0)
        With e
            ' Pass/fail grid: each measured value that is positive is compared with its limit from
            ' SlopeData; a value of zero or less gets the placeholder rather than a verdict.
            ReDim table(UBound(FrameSolver.Model.Layers) + 1, 6)
            table(1, 1) = AppHelper.Translate(301, ResourceStrings.LookupString(49576))
            table(1, 2) = AppHelper.Translate(482, ResourceStrings.LookupString(49375))
            table(1, 3) = AppHelper.Translate(483, ResourceStrings.LookupString(49194))
            table(1, 4) = AppHelper.Translate(484, ResourceStrings.LookupString(49451))
            table(1, 5) = AppHelper.Translate(635, ResourceStrings.LookupString(49190))
            table(1, 6) = AppHelper.Translate(636, ResourceStrings.LookupString(49162))
            For row = 1 To UBound(FrameSolver.Model.Layers)
                table(row + 1, 1) = Format(FrameSolver.Model.Layers(row).LayerNumber, ResourceStrings.LookupString(49593))
                If FrameSolver.Model.Layers(row).Thickness > 0 Then
                    ' Thickness passes when it is at least SliceCount; for example, Thickness 1.4
                    ' against SliceCount 1.2 gives passText, while 1.0 gives failText. TopDepth
                    ' and BottomDepth below are checked the same way against ShearStrength and
                    ' NormalStress.
                    If FrameSolver.Model.Layers(row).Thickness >= ReportUtilities.SlopeData.SliceCount Then
                        table(row + 1, 2) = passText
                    Else
                        table(row + 1, 2) = failText
                    End If
                Else
                    table(row + 1, 2) = ResourceStrings.LookupString(49313)
                End If
                If FrameSolver.Model.Layers(row).TopDepth > 0 Then
                    If FrameSolver.Model.Layers(row).TopDepth >= ReportUtilities.SlopeData.ShearStrength Then
                        table(row + 1, 3) = passText
                    Else
                        table(row + 1, 3) = failText
                    End If
                Else
                    table(row + 1, 3) = ResourceStrings.LookupString(49313)
                End If
                If FrameSolver.Model.Layers(row).BottomDepth > 0 Then
                    If FrameSolver.Model.Layers(row).BottomDepth >= ReportUtilities.SlopeData.NormalStress Then
                        table(row + 1, 4) = passText
                    Else
                        table(row + 1, 4) = failText
                    End If
                Else
                    table(row + 1, 4) = ResourceStrings.LookupString(49313)
                End If
                ' Same restart and fold as in the depth grid. Ratios is folded before Moduli here,
                ' which changes nothing, because the two running values are independent.
                minModulus = 100000000.0
                minRatio = 100000000.0
                If ReportUtilities.ProjectInfo.Category = 2 Or ReportUtilities.ProjectInfo.Category = 3 Then
                    If UBound(ReportUtilities.ProjectInfo.Details.Supports) > 1 Then
                        For i = 1 To UBound(FrameSolver.Model.Layers(row).Moduli)
                            minRatio = ReportUtilities.ChooseValue(FrameSolver.Model.Layers(row).Ratios(i), minRatio)
                            minModulus = ReportUtilities.ChooseValue(FrameSolver.Model.Layers(row).Moduli(i), minModulus)
                        Next
                        ' The folded values are judged against 1: a positive 0.8 fails, 1.0 or
                        ' more passes, and zero or a negative value prints the placeholder.
                        If minModulus > 0 Then
                            If minModulus >= 1 Then
                                table(row + 1, 5) = passText
                            Else
                                table(row + 1, 5) = failText
                            End If
                        Else
                            table(row + 1, 5) = ResourceStrings.LookupString(49313)
                        End If
                        If minRatio > 0 Then
                            If minRatio >= 1 Then
                                table(row + 1, 6) = passText
                            Else
                                table(row + 1, 6) = failText
                            End If
                        Else
                            table(row + 1, 6) = ResourceStrings.LookupString(49313)
                        End If
                    End If
                End If
            Next
            TextPrinting.PrintMatrix(e, table, HeaderColor, HighlightHeader, 0, False)
        End With

        TextPrinting.WriteAligned(e, ResourceStrings.LookupString(50760), False, False, 0, 0)
        ' The soil-property grid needs ConvergenceFlag to be exactly 1, so it never appears
        ' together with the depth grid above, which needs 0.
        If ReportUtilities.SlopeData.ConvergenceFlag <> 1 Then Exit Sub
        ' The grid is also skipped when both WeightBuffer bounds are zero; one nonzero bound is
        ' enough to continue.
        If WeightMath.WeightBuffer.Upper = 0 And WeightMath.WeightBuffer.Lower = 0 Then Exit Sub

        With e
            ' This title is written with the second argument False and bookmarked with its own
            ' text.
            text = AppHelper.Translate(1040, ResourceStrings.LookupString(49976)) & ResourceStrings.LookupString(50760)
            TextPrinting.WriteAligned(e, text, False, False, 0, 0)
            TextPrinting.InsertBookmark(e, text, 0)
            ReDim table(UBound(FrameSolver.Model.Layers) + 1, 8)
            table(1, 1) = AppHelper.Translate(1063, ResourceStrings.LookupString(49576))
            table(1, 2) = AppHelper.Translate(1064, ResourceStrings.LookupString(49171))
            table(1, 3) = AppHelper.Translate(1065, ResourceStrings.LookupString(50131))
            table(1, 4) = AppHelper.Translate(1066, ResourceStrings.LookupString(50098))
            table(1, 5) = AppHelper.Translate(1067, ResourceStrings.LookupString(49245))
            table(1, 6) = AppHelper.Translate(1068, ResourceStrings.LookupString(49278))
            table(1, 7) = AppHelper.Translate(1069, ResourceStrings.LookupString(50050))
            table(1, 8) = AppHelper.Translate(100347, ResourceStrings.LookupString(50071)) & ResourceStrings.LookupString(50112)
            For row = 1 To UBound(FrameSolver.Model.Layers)
                table(row + 1, 1) = Format(FrameSolver.Model.Layers(row).LayerNumber, ResourceStrings.LookupString(49593))
                ' Density, Cohesion and Friction are printed when they are zero or more, and a
                ' negative value prints the placeholder; zero is a printed value here, unlike in
                ' the positive-only tests of the earlier grids.
                validDensity = FrameSolver.Model.Layers(row).Density >= 0
                If validDensity Then
                    table(row + 1, 2) = Format(FrameSolver.Model.Layers(row).Density, ResourceStrings.LookupString(49536))
                Else
                    table(row + 1, 2) = ResourceStrings.LookupString(49313)
                End If
                If FrameSolver.Model.Layers(row).Cohesion >= 0 Then
                    table(row + 1, 3) = Format(FrameSolver.Model.Layers(row).Cohesion, ResourceStrings.LookupString(49536))
                Else
                    table(row + 1, 3) = ResourceStrings.LookupString(49313)
                End If
                If FrameSolver.Model.Layers(row).Friction >= 0 Then
                    table(row + 1, 4) = Format(FrameSolver.Model.Layers(row).Friction, ResourceStrings.LookupString(49536))
                Else
                    table(row + 1, 4) = ResourceStrings.LookupString(49313)
                End If
                ' The pass/fail columns are judged even when the value was negative and shown as
                ' the placeholder. Density is compared with SlopeData.Tolerance and Cohesion with
                ' SlopeData.Damping; for example, Density 17 against Tolerance 16 passes.
                If FrameSolver.Model.Layers(row).Density >= ReportUtilities.SlopeData.Tolerance Then
                    table(row + 1, 5) = passText
                Else
                    table(row + 1, 5) = failText
                End If
                If FrameSolver.Model.Layers(row).Cohesion >= ReportUtilities.SlopeData.Damping Then
                    table(row + 1, 6) = passText
                Else
                    table(row + 1, 6) = failText
                End If
                ' SoilType 1 selects the label from translation id 1031; every other value,
                ' including 0, selects id 1032.
                If FrameSolver.Model.Layers(row).SoilType = 1 Then
                    table(row + 1, 7) = AppHelper.Translate(1031, ResourceStrings.LookupString(49971))
                Else
                    table(row + 1, 7) = AppHelper.Translate(1032, ResourceStrings.LookupString(49928))
                End If
                ' Thickness, BottomDepth and TopDepth, in that order, are rounded to two decimals
                ' and joined by the 49925 lookup; for example, 1.236, 4.5 and 0.75 become 1.24,
                ' 4.5 and 0.75. CStr drops trailing zeros and uses the current culture's decimal
                ' separator.
                table(row + 1, 8) = CStr(Math.Round(FrameSolver.Model.Layers(row).Thickness, 2)) & ResourceStrings.LookupString(49925) & CStr(Math.Round(FrameSolver.Model.Layers(row).BottomDepth, 2)) & ResourceStrings.LookupString(49925) & CStr(Math.Round(FrameSolver.Model.Layers(row).TopDepth, 2))
            Next
            TextPrinting.PrintMatrix(e, table, HeaderColor, HighlightHeader, 0, False)
        End With
    End Sub

    ''' <summary>
    ''' Accepts a text and a control by reference but has an empty body, so a call writes nothing
    ''' and leaves both arguments as they were.
    ''' </summary>
    Public Sub NoOpPrint(ByRef text As String, ByRef control As TXTextControl.TextControl)
    End Sub

    ''' <summary>
    ''' Writes three depth-related lines under an upper-cased heading, but only when
    ''' ReportUtilities.MinDepth lies strictly between 0 and 500; it sets no tab stops and adds no
    ''' bookmark.
    ''' </summary>
    Public Sub PrintFooter(ByRef e As TXTextControl.TextControl)
        Dim lines(20) As String
        Dim index As Short
        Dim showDepths As Boolean

        ' Both bounds are exclusive: a MinDepth of 0 or 500 prints nothing, while 0.1 or 499
        ' prints the block.
        showDepths = ReportUtilities.MinDepth > 0 And ReportUtilities.MinDepth < 500
        If Not showDepths Then Exit Sub

        index = 0
        ' The translated heading is upper-cased with String.ToUpper, which follows the current
        ' culture, and is wrapped by the same lookup on both sides.
        lines(index + 1) = ResourceStrings.LookupString(49947) & AppHelper.Translate(644, ResourceStrings.LookupString(49944)).ToUpper() & ResourceStrings.LookupString(49947)
        TextPrinting.WriteAligned(e, lines(index + 1), True, False, 0, 0)
        index += 1
        ' Each line is the translated label, the 49990 lookup, the value formatted with 50009, and
        ' the 50012 lookup; the values appear in the order MaxDepth, Tolerance, MinDepth.
        lines(index + 1) = AppHelper.Translate(641, ResourceStrings.LookupString(49829)) & ResourceStrings.LookupString(49990) & Format(ReportUtilities.MaxDepth, ResourceStrings.LookupString(50009)) & ResourceStrings.LookupString(50012)
        TextPrinting.WriteAligned(e, lines(index + 1), False, False, 0, 0)
        lines(index + 2) = AppHelper.Translate(642, ResourceStrings.LookupString(50000)) & ResourceStrings.LookupString(49990) & Format(ReportUtilities.Tolerance, ResourceStrings.LookupString(50009)) & ResourceStrings.LookupString(50012)
        TextPrinting.WriteAligned(e, lines(index + 2), False, False, 0, 0)
        lines(index + 3) = AppHelper.Translate(643, ResourceStrings.LookupString(50017)) & ResourceStrings.LookupString(49990) & Format(ReportUtilities.MinDepth, ResourceStrings.LookupString(50009)) & ResourceStrings.LookupString(50012)
        TextPrinting.WriteAligned(e, lines(index + 3), False, False, 0, 0)
        index += 3
    End Sub
End Module
