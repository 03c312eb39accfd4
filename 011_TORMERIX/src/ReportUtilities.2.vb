Partial Module ReportUtilities

    ''' <summary>
    ''' The options of the options panel: account, port, notes, host and the option values joined
    ''' by "*".
    ''' </summary>
    Public Structure ConnectionSettings
        Public User As String
        Public Port As String
        Public Notes As String
        Public Host As String
        Public OptionValues As String
    End Structure

    Public Structure OptionSet
        Public UseDefaults As Short
    End Structure

    Public AppSettings As ConnectionSettings
    Public AppOptions As OptionSet

    ''' <summary>
    ''' Puts the project back to its start: empty lists (index 0 only), the model's default loads
    ''' and factor layers, nothing to save. resetAll also resets the drawing colours and options.
    ''' </summary>
    Public Sub InitializeProject(ByVal resetAll As Boolean)
        ProjectInfo = New ProjectData2
        ProjectInfo.Surface.Segments = New Segment(0) {}
        ProjectInfo.Surface.Points = New SurfacePoint(0) {}
        ProjectInfo.Profile.Strata = New Stratum(0) {}
        ProjectInfo.Sections.Items = New SectionPart(0) {}
        ProjectInfo.Details.Segments = New DetailSegment(0) {}
        ProjectInfo.Details.Supports = New DetailSupport(0) {}
        SlopeData = New SlopeParameters
        FrameSolver.Model = New FrameSolver.ModelData
        FrameSolver.LoadModelDefaults(1)
        FrameSolver.Model.ColumnRecords = New ColumnRecord(0) {}
        FrameSolver.Model.ayo = New FrameSolver.EditorItem(0) {}
        FrameSolver.Model.Adjustments = New FrameSolver.Adjustment(0) {}
        FrameSolver.Model.Elements = New FrameSolver.ModelElement(0) {}
        FrameSolver.Model.Soundings = New FrameSolver.Sounding(0) {}
        InitializeLayers()
        If resetAll Then
            Summary = New ResultSummary
            Options = New PrintOptions
        End If
        ShowGrid = False
        IsSaved = False
    End Sub

    ''' <summary>
    ''' The options kept in the program's settings from one run to the next.
    ''' </summary>
    Public Sub LoadSettings(ByVal reset As Boolean)
        Dim key As String = TORMERIX.ClassPub.Aggiornamenti.KeyReg
        Dim section As String = TORMERIX.ClassPub.Aggiornamenti.KeySectionSettings
        If reset Then
            AppSettings = New ConnectionSettings
        Else
            AppSettings.User = GetSetting(key, section, "User", "")
            AppSettings.Port = GetSetting(key, section, "Port", "")
            AppSettings.Notes = GetSetting(key, section, "Notes", "")
            AppSettings.Host = GetSetting(key, section, "Host", "")
            AppSettings.OptionValues = GetSetting(key, section, "OptionValues", "")
        End If
    End Sub

    Public Function IsValidFile(ByVal fileName As String) As Boolean
        Return fileName <> "" AndAlso IO.File.Exists(fileName)
    End Function

    ''' <summary>
    ''' A report template path is usable when its folder exists.
    ''' </summary>
    Public Function CheckTemplatePath(ByVal path As String) As Boolean
        Dim folder As String = IO.Path.GetDirectoryName(path)
        Return folder <> "" AndAlso IO.Directory.Exists(folder)
    End Function

    ''' <summary>
    ''' The factor layers of the chosen standard; the tables of the second standard are not in the
    ''' project, so both give the default ones.
    ''' </summary>
    Public Sub LoadLayers()
        InitializeLayers()
    End Sub

    Public Sub LoadLayersAlternate()
        InitializeLayers()
    End Sub

    Public Sub InitializeLayersAlternate()
        InitializeLayers()
    End Sub

End Module
