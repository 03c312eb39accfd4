' Keeps program-wide state in public module fields, which every caller shares, together with small
' helpers. The helpers pick the help location from the current translation language, take the text
' after the last separator, parse numbers, swap two values or pick the larger or smaller, convert
' and compute angles, and copy arrays element by element. InitializeLayers allocates the Layers
' array of FrameSolver.Model and fills indices 1 to 10 with names and factor values. The
' structures and enums at the end describe layers, surfaces, project data and print options. Their
' array fields stay Nothing until some code allocates them.
Option Explicit On

Module ReportUtilities

    ''' <summary>
    ''' Module fields live once for the whole program and start at their type defaults (False, 0,
    ''' Nothing for strings, zeroed structures) until code assigns them.
    ''' </summary>
    Public Scale As Single
    Public ShowGrid As Boolean
    Public ProjectName As String
    Public OutputFolder As String
    Public UseMetric As Boolean
    Public IsSaved As Boolean
    Public IsLocked As Boolean
    Public ShowLegend As Boolean

    Public PageWidth As Short
    Public PageHeight As Short

    Public MinDepth As Double
    Public MaxDepth As Double
    Public Tolerance As Double

    Public Precision As Short

    Public Spacing As Single

    ''' <summary>
    ''' Structure fields are held by value. Assigning one to another variable copies its numeric
    ''' fields, but its array fields, such as Surface.Segments, are references and stay shared
    ''' between the two copies.
    ''' </summary>
    Public ProjectInfo As ProjectData2
    Public Summary As ResultSummary
    Public Options As PrintOptions

    Public SlopeData As SlopeParameters

    Public Labels As LabelSet
    Public IsReady As Boolean

    ''' <summary>
    ''' Zone starts as ZoneKind.None, the member whose value is 0.
    ''' </summary>
    Public Zone As ZoneKind

#Region "Funzioni Strutture Grafiche"

    ''' <summary>
    ''' Sets TORMERIX.ClassPub.HelpFile and returns the chosen language code through the ByRef
    ''' argument. Every branch of the Select overwrites languageCode, so the "IT" default only
    ''' supplies a value when the caller omits the argument.
    ''' </summary>
    Public Sub ResolveHelpFile(Optional ByRef languageCode As String = "IT")

        Dim language As Dormeto.Report.ClassPrintReport.ELanguage
        Dim currentLanguage As String = Dormeto.Translation.ClassTranslate.Translate().CurrentLanguage

        ' Each Case copies the same resource string it matched into languageCode, so the code
        ' passed on equals the matching language. Any language without a Case falls through to
        ' Case Else and gets that branch's code.
        Select Case Dormeto.Translation.ClassTranslate.Translate().CurrentLanguage
            Case ResourceStrings.LookupString(54194)
                languageCode = ResourceStrings.LookupString(54194)
                language = CType(1, Dormeto.Report.ClassPrintReport.ELanguage)
            Case ResourceStrings.LookupString(54199)
                languageCode = ResourceStrings.LookupString(54199)
                language = CType(2, Dormeto.Report.ClassPrintReport.ELanguage)
            Case ResourceStrings.LookupString(54196)
                languageCode = ResourceStrings.LookupString(54196)
                language = CType(3, Dormeto.Report.ClassPrintReport.ELanguage)
            Case ResourceStrings.LookupString(54153)
                languageCode = ResourceStrings.LookupString(54153)
                language = CType(2, Dormeto.Report.ClassPrintReport.ELanguage)
            Case ResourceStrings.LookupString(54158)
                languageCode = ResourceStrings.LookupString(54158)
                language = CType(5, Dormeto.Report.ClassPrintReport.ELanguage)
            Case Else
                languageCode = ResourceStrings.LookupString(54199)
                language = CType(1, Dormeto.Report.ClassPrintReport.ELanguage)
        End Select

        ' helpMode is fixed at 2, so useOnlineHelp becomes True and the URL branch below is the
        ' one that runs. The local-file branch runs only if helpMode is set to another value.
        Dim helpMode As Integer = 2
        Dim useOnlineHelp As Boolean = False
        If helpMode = 2 Then useOnlineHelp = True

        Dim helpUrl As String

        ' Every path and URL here removes one resource string from the product name before joining
        ' it with the other pieces. This first local path stays in HelpFile only until one of the
        ' branches below replaces it.
        TORMERIX.ClassPub.HelpFile = System.Windows.Forms.Application.StartupPath & ResourceStrings.LookupString(54147) &
                System.Windows.Forms.Application.ProductName.Replace(ResourceStrings.LookupString(54148), "") & ResourceStrings.LookupString(54170)

        If useOnlineHelp Then

            ' The URL joins a prefix, the trimmed product name, a separator, languageCode and a
            ' suffix. It is stored without any existence check, unlike the local paths below.
            helpUrl = ResourceStrings.LookupString(54162) &
                   System.Windows.Forms.Application.ProductName.Replace(ResourceStrings.LookupString(54148), "") &
                   ResourceStrings.LookupString(54266) & languageCode & ResourceStrings.LookupString(54264)

            TORMERIX.ClassPub.HelpFile = helpUrl

        Else

            ' The local lookup tries up to three names in order: a language-specific file, then a
            ' generic name, then the same name set at the start. Each later name is tried only
            ' when File.Exists returns False for the one before it. The last name is kept even if
            ' that file is missing too.
            TORMERIX.ClassPub.HelpFile = System.Windows.Forms.Application.StartupPath & ResourceStrings.LookupString(54147) &
                   System.Windows.Forms.Application.ProductName.Replace(ResourceStrings.LookupString(54148), "") &
                   ResourceStrings.LookupString(54260) & languageCode & ResourceStrings.LookupString(54218)

            If Not System.IO.File.Exists(TORMERIX.ClassPub.HelpFile) Then

                TORMERIX.ClassPub.HelpFile = System.Windows.Forms.Application.StartupPath & ResourceStrings.LookupString(54147) &
                       System.Windows.Forms.Application.ProductName.Replace(ResourceStrings.LookupString(54148), "") &
                       ResourceStrings.LookupString(54221)

            End If

            If Not System.IO.File.Exists(TORMERIX.ClassPub.HelpFile) Then

                TORMERIX.ClassPub.HelpFile = System.Windows.Forms.Application.StartupPath & ResourceStrings.LookupString(54147) &
                       System.Windows.Forms.Application.ProductName.Replace(ResourceStrings.LookupString(54148), "") &
                       ResourceStrings.LookupString(54170)

            End If

        End If

        ' Lowercasing applies to the whole path or URL, so any code comparing HelpFile against a
        ' string must compare it in lowercase.
        TORMERIX.ClassPub.HelpFile = TORMERIX.ClassPub.HelpFile.ToLower()

    End Sub

    ''' <summary>
    ''' Returns the part of text after the last occurrence of a separator resource string, or text
    ''' unchanged when the separator does not occur. Example: the separator sits at positions 4 and
    ''' 9 of a 12-character text. The loop visits 4, then 9, then InStr returns 0, which leaves
    ''' lastPosition at 9. Mid from 10 then returns the last 3 characters.
    ''' </summary>
    Public Function GetTextAfterSeparator(ByRef text As String) As String

        Dim result As String
        ' Positions are Integers, the same type InStr returns.
        Dim lastPosition As Integer
        Dim position As Integer = 0

        ' Each pass saves the previous hit and searches again from one character past it. When
        ' InStr finds nothing it returns 0, which ends the loop with lastPosition on the last
        ' match, or 0 if there was none.
        Do
            lastPosition = position
            ' CompareMethod.Binary makes the match case-sensitive.
            position = InStr(position + 1, text, ResourceStrings.LookupString(54213), CompareMethod.Binary)
        Loop While position > 0

        If lastPosition > 0 Then

            ' Starting at lastPosition + 1 skips only the first character of the match, so the
            ' result begins right after the separator only when the separator is one character
            ' long. Len(text) as the length is enough to reach the end, because Mid stops at the
            ' end of the string.
            result = Mid(text, lastPosition + 1, Len(text))

        Else
            result = text
        End If

        Return result

    End Function

    ''' <summary>
    ''' Rebuilds the ten factor entries of FrameSolver.Model.Layers with their names and default
    ''' values. Running it again discards any values set on them since.
    ''' </summary>
    Public Sub InitializeLayers()

        Dim firstSuffix, secondSuffix As String

        ' Both suffixes start with the same resource string and end with a translated text. Names
        ' 1 to 5 end with the first suffix and names 6 to 10 with the second.
        firstSuffix = ResourceStrings.LookupString(54107) & AppHelper.Translate(100310, ResourceStrings.LookupString(54105))
        secondSuffix = ResourceStrings.LookupString(54107) & AppHelper.Translate(100311, ResourceStrings.LookupString(53934))

        With FrameSolver.Model

            ' New SoilLayer(10) gives indices 0 to 10. Element 0 keeps Nothing arrays and no name,
            ' so loops over Layers must start at 1.
            .Layers = New SoilLayer(10) {}

            ' Writing .Layers(i).Field changes the array element in place, because an indexed
            ' element of a structure array is a variable. Copying an element to a local, editing
            ' the local and not writing it back would leave the array unchanged.
            .Layers(1).LayerName = ResourceStrings.LookupString(54074) & firstSuffix
            .Layers(2).LayerName = ResourceStrings.LookupString(54030) & firstSuffix
            .Layers(3).LayerName = ResourceStrings.LookupString(54034) & firstSuffix
            .Layers(4).LayerName = ResourceStrings.LookupString(54118) & firstSuffix
            .Layers(5).LayerName = ResourceStrings.LookupString(54090) & firstSuffix

            ' Entries 6 to 10 reuse the five base names of entries 1 to 5 in the same order, so
            ' entry i and entry i + 5 differ only in their suffix.
            .Layers(6).LayerName = ResourceStrings.LookupString(54074) & secondSuffix
            .Layers(7).LayerName = ResourceStrings.LookupString(54030) & secondSuffix
            .Layers(8).LayerName = ResourceStrings.LookupString(54034) & secondSuffix
            .Layers(9).LayerName = ResourceStrings.LookupString(54118) & secondSuffix
            .Layers(10).LayerName = ResourceStrings.LookupString(54090) & secondSuffix

            ' New Double(13) gives indices 0 to 13. Only indices 1 to 13 are written below, so
            ' index 0 of each Strains array stays 0.
            FrameSolver.Model.Layers(1).Strains = New Double(13) {}
            FrameSolver.Model.Layers(2).Strains = New Double(13) {}
            FrameSolver.Model.Layers(3).Strains = New Double(13) {}
            FrameSolver.Model.Layers(4).Strains = New Double(13) {}
            FrameSolver.Model.Layers(5).Strains = New Double(13) {}
            FrameSolver.Model.Layers(6).Strains = New Double(13) {}
            FrameSolver.Model.Layers(7).Strains = New Double(13) {}
            FrameSolver.Model.Layers(8).Strains = New Double(13) {}
            FrameSolver.Model.Layers(9).Strains = New Double(13) {}
            FrameSolver.Model.Layers(10).Strains = New Double(13) {}

            For index As Integer = 1 To 10

                ' Stresses gets indices 0 to 6 and Weights gets 0 to 4, which match the
                ' VBFixedArray sizes declared in SoilLayer. As with Strains, index 0 is never
                ' written.
                FrameSolver.Model.Layers(index).Stresses = New Double(6) {}
                FrameSolver.Model.Layers(index).Weights = New Double(4) {}

            Next

            ' Every Weights value is 1. Stresses(3) and Stresses(4) are 1.25 for entries 3, 4, 5,
            ' 8, 9 and 10, and every other Stresses value is 1.
            .Layers(1).Strains(1) = 1
            .Layers(1).Strains(2) = 0
            .Layers(1).Strains(3) = 0
            .Layers(1).Strains(4) = 0
            .Layers(1).Strains(5) = 1.5
            .Layers(1).Strains(6) = 1.5
            .Layers(1).Strains(7) = 0
            .Layers(1).Strains(8) = 0
            .Layers(1).Strains(9) = 0
            .Layers(1).Strains(10) = 0
            .Layers(1).Strains(11) = 0
            .Layers(1).Strains(12) = 1.5
            .Layers(1).Strains(13) = 0
            .Layers(1).Stresses(1) = 1
            .Layers(1).Stresses(2) = 1
            .Layers(1).Stresses(3) = 1
            .Layers(1).Stresses(4) = 1
            .Layers(1).Stresses(5) = 1
            .Layers(1).Stresses(6) = 1
            .Layers(1).Weights(1) = 1
            .Layers(1).Weights(2) = 1
            .Layers(1).Weights(3) = 1
            .Layers(1).Weights(4) = 1

            .Layers(2).Strains(1) = 1.3
            .Layers(2).Strains(2) = 0
            .Layers(2).Strains(3) = 0
            .Layers(2).Strains(4) = 1.5
            .Layers(2).Strains(5) = 1.5
            .Layers(2).Strains(6) = 1.5
            .Layers(2).Strains(7) = 1.5
            .Layers(2).Strains(8) = 0
            .Layers(2).Strains(9) = 0
            .Layers(2).Strains(10) = 0
            .Layers(2).Strains(11) = 1.5
            .Layers(2).Strains(12) = 0
            .Layers(2).Strains(13) = 1.5
            .Layers(2).Stresses(1) = 1
            .Layers(2).Stresses(2) = 1
            .Layers(2).Stresses(3) = 1
            .Layers(2).Stresses(4) = 1
            .Layers(2).Stresses(5) = 1
            .Layers(2).Stresses(6) = 1
            .Layers(2).Weights(1) = 1
            .Layers(2).Weights(2) = 1
            .Layers(2).Weights(3) = 1
            .Layers(2).Weights(4) = 1

            .Layers(3).Strains(1) = 1
            .Layers(3).Strains(2) = 0
            .Layers(3).Strains(3) = 0
            .Layers(3).Strains(4) = 0
            .Layers(3).Strains(5) = 1.3
            .Layers(3).Strains(6) = 1.3
            .Layers(3).Strains(7) = 0
            .Layers(3).Strains(8) = 0
            .Layers(3).Strains(9) = 0
            .Layers(3).Strains(10) = 0
            .Layers(3).Strains(11) = 0
            .Layers(3).Strains(12) = 1.3
            .Layers(3).Strains(13) = 0
            .Layers(3).Stresses(1) = 1
            .Layers(3).Stresses(2) = 1
            .Layers(3).Stresses(3) = 1.25
            .Layers(3).Stresses(4) = 1.25
            .Layers(3).Stresses(5) = 1
            .Layers(3).Stresses(6) = 1
            .Layers(3).Weights(1) = 1
            .Layers(3).Weights(2) = 1
            .Layers(3).Weights(3) = 1
            .Layers(3).Weights(4) = 1

            .Layers(4).Strains(1) = 1
            .Layers(4).Strains(2) = 0
            .Layers(4).Strains(3) = 0
            .Layers(4).Strains(4) = 1.3
            .Layers(4).Strains(5) = 1.3
            .Layers(4).Strains(6) = 1.3
            .Layers(4).Strains(7) = 1.3
            .Layers(4).Strains(8) = 0
            .Layers(4).Strains(9) = 0
            .Layers(4).Strains(10) = 0
            .Layers(4).Strains(11) = 1.3
            .Layers(4).Strains(12) = 0
            .Layers(4).Strains(13) = 1.3
            .Layers(4).Stresses(1) = 1
            .Layers(4).Stresses(2) = 1
            .Layers(4).Stresses(3) = 1.25
            .Layers(4).Stresses(4) = 1.25
            .Layers(4).Stresses(5) = 1
            .Layers(4).Stresses(6) = 1
            .Layers(4).Weights(1) = 1
            .Layers(4).Weights(2) = 1
            .Layers(4).Weights(3) = 1
            .Layers(4).Weights(4) = 1

            .Layers(5).Strains(1) = 0.9
            .Layers(5).Strains(2) = 0
            .Layers(5).Strains(3) = 0
            .Layers(5).Strains(4) = 0
            .Layers(5).Strains(5) = 1.5
            .Layers(5).Strains(6) = 1.5
            .Layers(5).Strains(7) = 0
            .Layers(5).Strains(8) = 0
            .Layers(5).Strains(9) = 0
            .Layers(5).Strains(10) = 0
            .Layers(5).Strains(11) = 1.3
            .Layers(5).Strains(12) = 1.5
            .Layers(5).Strains(13) = 0
            .Layers(5).Stresses(1) = 1
            .Layers(5).Stresses(2) = 1
            .Layers(5).Stresses(3) = 1.25
            .Layers(5).Stresses(4) = 1.25
            .Layers(5).Stresses(5) = 1
            .Layers(5).Stresses(6) = 1
            .Layers(5).Weights(1) = 1
            .Layers(5).Weights(2) = 1
            .Layers(5).Weights(3) = 1
            .Layers(5).Weights(4) = 1

            ' Each entry from 6 to 10 equals the entry five below it except in Strains(2) and
            ' Strains(3). Example: entry 6 has Strains(2) = 1.5, where entry 1 has 0.
            .Layers(6).Strains(1) = 1
            .Layers(6).Strains(2) = 1.5
            .Layers(6).Strains(3) = 0
            .Layers(6).Strains(4) = 0
            .Layers(6).Strains(5) = 1.5
            .Layers(6).Strains(6) = 1.5
            .Layers(6).Strains(7) = 0
            .Layers(6).Strains(8) = 0
            .Layers(6).Strains(9) = 0
            .Layers(6).Strains(10) = 0
            .Layers(6).Strains(11) = 0
            .Layers(6).Strains(12) = 1.5
            .Layers(6).Strains(13) = 0
            .Layers(6).Stresses(1) = 1
            .Layers(6).Stresses(2) = 1
            .Layers(6).Stresses(3) = 1
            .Layers(6).Stresses(4) = 1
            .Layers(6).Stresses(5) = 1
            .Layers(6).Stresses(6) = 1
            .Layers(6).Weights(1) = 1
            .Layers(6).Weights(2) = 1
            .Layers(6).Weights(3) = 1
            .Layers(6).Weights(4) = 1

            .Layers(7).Strains(1) = 1.3
            .Layers(7).Strains(2) = 1.5
            .Layers(7).Strains(3) = 1.5
            .Layers(7).Strains(4) = 1.5
            .Layers(7).Strains(5) = 1.5
            .Layers(7).Strains(6) = 1.5
            .Layers(7).Strains(7) = 1.5
            .Layers(7).Strains(8) = 0
            .Layers(7).Strains(9) = 0
            .Layers(7).Strains(10) = 0
            .Layers(7).Strains(11) = 1.5
            .Layers(7).Strains(12) = 0
            .Layers(7).Strains(13) = 1.5
            .Layers(7).Stresses(1) = 1
            .Layers(7).Stresses(2) = 1
            .Layers(7).Stresses(3) = 1
            .Layers(7).Stresses(4) = 1
            .Layers(7).Stresses(5) = 1
            .Layers(7).Stresses(6) = 1
            .Layers(7).Weights(1) = 1
            .Layers(7).Weights(2) = 1
            .Layers(7).Weights(3) = 1
            .Layers(7).Weights(4) = 1

            .Layers(8).Strains(1) = 1
            .Layers(8).Strains(2) = 1.3
            .Layers(8).Strains(3) = 1
            .Layers(8).Strains(4) = 0
            .Layers(8).Strains(5) = 1.3
            .Layers(8).Strains(6) = 1.3
            .Layers(8).Strains(7) = 0
            .Layers(8).Strains(8) = 0
            .Layers(8).Strains(9) = 0
            .Layers(8).Strains(10) = 0
            .Layers(8).Strains(11) = 0
            .Layers(8).Strains(12) = 1.3
            .Layers(8).Strains(13) = 0
            .Layers(8).Stresses(1) = 1
            .Layers(8).Stresses(2) = 1
            .Layers(8).Stresses(3) = 1.25
            .Layers(8).Stresses(4) = 1.25
            .Layers(8).Stresses(5) = 1
            .Layers(8).Stresses(6) = 1
            .Layers(8).Weights(1) = 1
            .Layers(8).Weights(2) = 1
            .Layers(8).Weights(3) = 1
            .Layers(8).Weights(4) = 1

            .Layers(9).Strains(1) = 1
            .Layers(9).Strains(2) = 1
            .Layers(9).Strains(3) = 1
            .Layers(9).Strains(4) = 1.3
            .Layers(9).Strains(5) = 1.3
            .Layers(9).Strains(6) = 1.3
            .Layers(9).Strains(7) = 1.3
            .Layers(9).Strains(8) = 0
            .Layers(9).Strains(9) = 0
            .Layers(9).Strains(10) = 0
            .Layers(9).Strains(11) = 1.3
            .Layers(9).Strains(12) = 0
            .Layers(9).Strains(13) = 1.3
            .Layers(9).Stresses(1) = 1
            .Layers(9).Stresses(2) = 1
            .Layers(9).Stresses(3) = 1.25
            .Layers(9).Stresses(4) = 1.25
            .Layers(9).Stresses(5) = 1
            .Layers(9).Stresses(6) = 1
            .Layers(9).Weights(1) = 1
            .Layers(9).Weights(2) = 1
            .Layers(9).Weights(3) = 1
            .Layers(9).Weights(4) = 1

            .Layers(10).Strains(1) = 0.9
            .Layers(10).Strains(2) = 1.1
            .Layers(10).Strains(3) = 0
            .Layers(10).Strains(4) = 0
            .Layers(10).Strains(5) = 1.5
            .Layers(10).Strains(6) = 1.5
            .Layers(10).Strains(7) = 0
            .Layers(10).Strains(8) = 0
            .Layers(10).Strains(9) = 0
            .Layers(10).Strains(10) = 0
            .Layers(10).Strains(11) = 1.3
            .Layers(10).Strains(12) = 1.5
            .Layers(10).Strains(13) = 0
            .Layers(10).Stresses(1) = 1
            .Layers(10).Stresses(2) = 1
            .Layers(10).Stresses(3) = 1.25
            .Layers(10).Stresses(4) = 1.25
            .Layers(10).Stresses(5) = 1
            .Layers(10).Stresses(6) = 1
            .Layers(10).Weights(1) = 1
            .Layers(10).Weights(2) = 1
            .Layers(10).Weights(3) = 1
            .Layers(10).Weights(4) = 1

            ' LayerNumber equals the array index for entries 1 to 10, while entry 0 keeps
            ' LayerNumber 0.
            .Layers(1).LayerNumber = 1
            .Layers(2).LayerNumber = 2
            .Layers(3).LayerNumber = 3
            .Layers(4).LayerNumber = 4
            .Layers(5).LayerNumber = 5
            .Layers(6).LayerNumber = 6
            .Layers(7).LayerNumber = 7
            .Layers(8).LayerNumber = 8
            .Layers(9).LayerNumber = 9
            .Layers(10).LayerNumber = 10

        End With

    End Sub

    Public Sub ReserveSlot(ByRef item As Object, ByRef slot As Short)

    End Sub

#End Region

    Public Sub AttachForm(ByRef form As Form, ByRef owner As Object)

    End Sub

    ''' <summary>
    ''' Toggles the ByRef name between two translated texts. If name equals text 605, it becomes
    ''' text 606; any other value, including text 606, becomes text 605. So two calls starting from
    ''' text 605 end back at text 605.
    ''' </summary>
    Public Sub ValidateName(ByRef name As String)

        Dim matchesDefault As Boolean
        matchesDefault = (name = AppHelper.Translate(605, ResourceStrings.LookupString(52560)))

        If matchesDefault Then
            name = AppHelper.Translate(606, ResourceStrings.LookupString(52395))
        Else
            name = AppHelper.Translate(605, ResourceStrings.LookupString(52560))
        End If

    End Sub

    ''' <summary>
    ''' Returns 0 both for text that fails IsNumeric and for text that really is zero, so a caller
    ''' cannot tell the two apart from the result.
    ''' </summary>
    Public Function ParseNumber(ByRef text As String) As Double

        Dim result As Double

        If IsNumeric(text) Then

            ' Val ignores the current culture, reads a period as the decimal point and stops at
            ' the first character it cannot read. For example, Val("12.5x") gives 12.5. The
            ' resource-string replacement runs over the whole text before Val sees it.
            result = Val(Replace(text, ResourceStrings.LookupString(52387), ResourceStrings.LookupString(52385), 1, -1, CompareMethod.Binary))

        Else
            ' Assigning Nothing to a Double stores 0.
            result = Nothing

        End If

        Return result

    End Function

    ''' <summary>
    ''' Swaps the two ByRef values whatever their order. Example: first = 3 and second = 7 leave
    ''' first = 7 and second = 3. Calling it twice restores the original values.
    ''' </summary>
    Public Sub ClampRange(ByRef first As Double, ByRef second As Double)

        Dim savedSecond, savedFirst As Double

        savedSecond = second
        savedFirst = first
        second = savedFirst
        first = savedSecond

    End Sub

    ''' <summary>
    ''' Returns the larger of the two values. On a tie, or when a comparison with NaN is False, it
    ''' returns first.
    ''' </summary>
    Public Function ResolveBoundary(ByRef first As Double, ByRef second As Double) As Double

        Dim result As Double
        Dim isGreater As Boolean

        result = first
        isGreater = second > first
        If isGreater Then
            result = second
        End If

        Return result

    End Function

    ''' <summary>
    ''' Example: 180 gives Math.PI, and 90 gives about 1.5708.
    ''' </summary>
    Public Function ToRadians(ByRef degrees As Double) As Double
        Return degrees * Math.PI / 180
    End Function

    ''' <summary>
    ''' Returns the smaller of the two values. On a tie, or when either value is NaN, the comparison
    ''' is False and first is returned.
    ''' </summary>
    Public Function ChooseValue(ByRef first As Double, ByRef second As Double) As Double

        Dim result As Double
        Dim isSmaller As Boolean

        result = first
        isSmaller = second < first
        If isSmaller Then
            result = second
        End If

        Return result

    End Function

    ''' <summary>
    ''' Copies source into target over target's own bounds. Source must therefore cover at least
    ''' those indices, or the read throws IndexOutOfRangeException. Elements are copied only when
    ''' rank is greater than 1.
    ''' </summary>
    Public Sub CopyIntMatrix(ByRef target As Integer(,), ByRef source As Integer(,), ByRef rank As Short)

        Dim row, column As Short

        ' The Short loop counters overflow when an upper bound exceeds 32767.
        For row = LBound(target, 1) To UBound(target, 1)

            ' rank is tested inside the row loop, so with a rank of 1 or less the rows are still
            ' walked but nothing is written.
            If rank > 1 Then

                For column = LBound(target, 2) To UBound(target, 2)

                    target(row, column) = source(row, column)

                Next

            End If

        Next

    End Sub

    ''' <summary>
    ''' Uses the same bounds and rank rules as CopyIntMatrix but converts each Double with CInt.
    ''' </summary>
    Public Sub CopyRoundedMatrix(ByRef target As Integer(,), ByRef source As Double(,), ByRef rank As Short)

        Dim row, column As Short

        For row = LBound(target, 1) To UBound(target, 1)

            If rank > 1 Then

                For column = LBound(target, 2) To UBound(target, 2)

                    ' CInt rounds to the nearest integer and sends halves to the even neighbour,
                    ' so 2.5 gives 2 and 3.5 gives 4. A value outside the Integer range throws
                    ' OverflowException.
                    target(row, column) = CInt(source(row, column))

                Next

            End If

        Next

    End Sub

    ''' <summary>
    ''' Uses the same bounds and rank rules as CopyIntMatrix, copying Double values unchanged.
    ''' </summary>
    Public Sub CopyMatrix(ByRef target As Double(,), ByRef source As Double(,), ByRef rank As Short)

        Dim row, column As Short

        For row = LBound(target, 1) To UBound(target, 1)

            If rank > 1 Then

                For column = LBound(target, 2) To UBound(target, 2)

                    target(row, column) = source(row, column)

                Next

            End If

        Next

    End Sub

    Public Sub CopyVector(ByRef target As Double(), ByRef source As Double(), ByRef rank As Short)

        Dim row, column As Short

        For row = LBound(target, 1) To UBound(target, 1)

            ' Elements are written only when rank is 1 or less, each by the same index in source.
            ' For a larger rank the inner loop walks target's last dimension without writing
            ' anything.
            If rank > 1 Then

                For column = LBound(target, target.Rank) To UBound(target, target.Rank)
                Next

            Else

                target(row) = source(row)

            End If

        Next

    End Sub

    ''' <summary>
    ''' Returns the angle of the point (x, y) in radians, with y passed first. Zero and negative x
    ''' are handled before Atan(y / x) is divided, so the division never has a zero divisor. The
    ''' result lies from -pi to pi and is narrowed to Single.
    ''' </summary>
    Public Function ComputeAngle(ByRef y As Single, ByRef x As Single) As Single

        Dim angle As Single
        Dim pi, halfPi As Double
        Dim xIsZero As Boolean

        ' 4 * Atan(1) equals pi, because Atan(1) is pi / 4.
        pi = 4 * Math.Atan(1)
        halfPi = pi / 2
        xIsZero = (x = 0)

        ' On the vertical axis the result is pi / 2 above the origin and -pi / 2 below it. The
        ' origin itself gives 0.
        If xIsZero Then
            If y > 0 Then
                angle = halfPi
            ElseIf y < 0 Then
                angle = -halfPi
            Else
                angle = 0
            End If
        ElseIf y = 0 Then
            If x < 0 Then
                angle = pi
            Else
                angle = 0
            End If
        ElseIf x < 0 Then
            If y > 0 Then
                angle = Math.Atan(y / x) + pi
            Else
                angle = Math.Atan(y / x) - pi
            End If
        Else
            angle = Math.Atan(y / x)
        End If

        Return angle

    End Function

    ''' <summary>
    ''' The array fields stay Nothing in a new SoilLayer until they are allocated. Initialize
    ''' allocates only Stresses and Weights, and InitializeLayers allocates Strains, Stresses and
    ''' Weights directly instead of calling Initialize.
    ''' </summary>
    Public Structure SoilLayer
        ''' <summary>
        ''' VBFixedArray only sets the size used by VB file functions such as FileGet and FilePut.
        ''' It does not allocate the array, and a size of 6 means indices 0 to 6.
        ''' </summary>
        <Microsoft.VisualBasic.VBFixedArray(6)> Public Stresses() As Double
        Public Strains() As Double
        <Microsoft.VisualBasic.VBFixedArray(4)> Public Weights() As Double
        Public Cells() As ProfileItem
        Public LayerCode As String
        Public LayerName As String
        Public LayerNumber As Short
        Public Thickness As Double
        Public TopDepth As Double
        Public BottomDepth As Double
        Public Density As Double
        Public Cohesion As Double
        Public SoilType As Short
        Public Friction As Single
        Public Moduli() As Double
        Public Ratios() As Double
        Public Pressure As Double
        Public Stress As Double
        Public Area As Double
        Public Load As Double
        Public Force As Double
        Public Moment As Double
        Public Shear As Double
        Public Height As Double
        Public Width As Double
        Public Depth As Double
        Public Remarks As String
        Public SampleA() As Single
        Public SampleB() As Single
        Public SampleC() As Single
        Public SampleD() As Single
        Public SampleE() As Single
        Public SampleF() As Single
        Public SampleG() As Single
        Public RatioA As Single
        Public RatioB As Single
        Public RatioC As Single
        Public RatioD As Single
        Public RatioE As Single
        Public Flag As Short
        Public Index As Integer
        Public Rank As Integer

        ''' <summary>
        ''' Calling Initialize again replaces both arrays with new zero-filled ones, which discards
        ''' any values stored in them.
        ''' </summary>
        Public Sub Initialize()

            Stresses = New Double(6) {}
            Weights = New Double(4) {}

        End Sub

    End Structure

    Public Structure ProfileItem
        Public Kind As Short
        Public Code As String
        Public Description As String
        Public Alpha As Double
        Public Beta As Double
        Public Gamma As Double
        Public Delta As Double
        Public Epsilon As Double
    End Structure

    Public Structure ColumnRecord

        Public Order As Short
        Public Label As String
        Public Ratio As Double

    End Structure
    Public Structure LabelSet

        Public Title As String
        Public Subtitle As String
        Public Author As String
        ''' <summary>
        ''' Date is in brackets because it is a Visual Basic keyword.
        ''' </summary>
        Public [Date] As String
        Public Client As String
        Public Site As String
        Public Engineer As String
        Public Revision As String
        Public Notes As String

    End Structure
    Public Structure DesignParameters

        Public Id As Short
        Public Length As Double
        Public Width As Double
        Public Height As Double
        Public Diameter As Double
        Public Spacing As Double
        Public Offset As Double
        Public Slope As Double
        Public FrictionAngle As Double
        Public CohesionValue As Double
        Public Rows As Short
        Public Columns As Short

    End Structure
    Public Structure SectionValues

        Public Coefficient01 As Double
        Public Coefficient02 As Double
        Public Coefficient03 As Double
        Public Coefficient04 As Double
        Public Coefficient05 As Double
        Public Coefficient06 As Double
        Public Coefficient07 As Double
        Public Coefficient08 As Double
        Public Coefficient09 As Double
        Public Coefficient10 As Double
        Public Coefficient11 As Double
        Public Coefficient12 As Double
        Public Coefficient13 As Double
        Public Coefficient14 As Double
        Public Coefficient15 As Double
        Public Coefficient16 As Double
        Public Coefficient17 As Double
        Public Coefficient18 As Double
        Public Coefficient19 As Double
        Public Coefficient20 As Double
        Public Coefficient21 As Double
        Public FirstCode As Short
        Public SecondCode As Short

    End Structure

    Public Structure Segment

        Public Name As String
        Public X1 As Double
        Public Y1 As Double
        Public X2 As Double
        Public Y2 As Double
        Public SegmentLength As Double

        Public Angle As Double
        Public Zone As Short
        Public StartValue As Double
        Public EndValue As Double
        Public FirstIndex As Short
        Public LastIndex As Short

    End Structure
    Public Structure SurfacePoint

        Public Number As Short
        Public Level As Short
        Public Elevation As Double
        ''' <summary>
        ''' Segment is embedded by value, so each SurfacePoint carries its own copy. Changing an
        ''' entry in SurfaceData.Segments does not update it.
        ''' </summary>
        Public Segment As Segment
        Public OffsetValue As Double
        Public WidthValue As Double
        Public StartPosition As Short
        Public EndPosition As Short

    End Structure

    Public Structure SurfaceData

        ''' <summary>
        ''' Segments and Points are Nothing until allocated. PointCount is a separate field, so
        ''' nothing here keeps it equal to the length of Points.
        ''' </summary>
        Public Segments() As Segment
        Public Points() As SurfacePoint
        Public MinX As Double
        Public MaxX As Double
        Public MinY As Double
        Public MaxY As Double
        Public SurfaceDepth As Double
        Public PointCount As Short
        Public SurfaceKind As Short

    End Structure

    Public Structure ProjectData2

        Public Section As SectionValues
        Public Surface As SurfaceData
        Public Design As DesignParameters
        Public ProjectType As Short
        Public Factor01 As Double
        Public Factor02 As Double
        Public Factor03 As Double
        Public Factor04 As Double
        Public Factor05 As Double
        Public Factor06 As Double
        Public Factor07 As Double
        Public Factor08 As Double
        Public Factor09 As Double
        Public Factor10 As Double
        Public Factor11 As Double
        Public Factor12 As Double
        Public Factor13 As Double
        Public Factor14 As Double
        Public Factor15 As Double
        Public Factor16 As Double
        Public Factor17 As Double
        Public StatusCode As Short
        Public RevisionNumber As Short

    End Structure
    Public Structure SlopeParameters

        Public SlopeAngle As Double
        Public SafetyFactor As Double
        Public WaterLevel As Double
        Public SoilWeight As Double
        Public CriticalRadius As Double
        Public CenterX As Double
        Public CenterY As Double
        Public SliceWidth As Double
        Public SliceCount As Double
        Public ShearStrength As Double
        Public NormalStress As Double
        Public PoreRatio As Double
        Public Inclination As Double
        Public MethodCode As Short
        Public IterationLimit As Short
        Public Tolerance As Double
        Public Damping As Double
        Public ConvergenceFlag As Short
        Public SurfaceIndex As Short
        Public SliceIndex As Short
        Public RunNumber As Short
        Public ResultCode As Short

    End Structure

    Public Structure SoilNode

        Public Top As Double
        Public Bottom As Double
        Public Left As Double
        Public Right As Double
        Public NodeIndex As Integer

    End Structure
    Public Structure StructuralModel

        ''' <summary>
        ''' Every array field of StructuralModel is Nothing until allocated. NodeCount and Dimension
        ''' are separate fields, so nothing here keeps them equal to the lengths of those arrays.
        ''' </summary>
        Public Nodes() As SoilNode
        Public NodeCount As Integer
        Public Stiffness(,) As Double
        Public Flexibility(,) As Double
        Public Connectivity(,) As Integer
        Public Dimension As Integer
        Public Mapping(,) As Integer
        Public Loads() As Double
        Public Displacements() As Double
        Public Reactions() As Double

    End Structure
    Public Enum SheetKind

        ''' <summary>
        ''' Numbering starts at 1 and each following member adds 1, so Header is 2, Top is 10 and
        ''' Landscape is 17.
        ''' </summary>
        Title = 1
        Header
        Footer
        Margin
        Legend
        Table
        Chart
        Note
        Logo
        Top
        Bottom
        Front
        Back
        Left
        Right
        Isometric
        Landscape

    End Enum
    Public Enum PageEdge

        Top = 1
        Bottom
        Left
        Right

    End Enum
    Public Structure PrintOptions

        ''' <summary>
        ''' A new PrintOptions has Section and Orientation at 0. That value is no named member of
        ''' SheetKind or PageEdge, because both enums start at 1.
        ''' </summary>
        Public Section As SheetKind
        Public Orientation As PageEdge
        Public IsVisible As Boolean

    End Structure
    Public Structure ResultSummary

        Public Total As Integer
        Public Passed As Integer
        Public Failed As Integer
        Public Warnings As Integer
        Public Skipped As Integer
        Public Errors As Integer
        Public Retries As Integer
        Public Completed As Integer
        Public Pending As Integer
        Public Cancelled As Integer

    End Structure

    ''' <summary>
    ''' Members take the values 0 to 7 in order, so None is 0 and is the default value, Pan is 4 and
    ''' ZoomMovimento is 7.
    ''' </summary>
    Public Enum ZoneKind
        None
        Low
        Medium
        High
        Pan
        Third
        ZoomReal
        ZoomMovimento
    End Enum

End Module
