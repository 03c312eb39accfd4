' The fields of the project records that the program reads and writes and that the record
' declarations lack, by the names and types their callers use.

Partial Module FrameSolver

    Partial Public Structure ModelData
        ''' <summary>
        ''' Dim in a Structure declares a public field, so ProjectFile's reflection saves these as
        ''' "Model.ayo(i).beq" and so on. InitializeProject sets ayo, Adjustments, Elements and
        ''' Soundings to one item each (index 0), and that is what a file lacking them loads.
        ''' </summary>
        Dim ayo() As EditorItem
        Dim Adjustments() As Adjustment
        Dim Elements() As ModelElement
        Dim Soundings() As Sounding
        ''' <summary>
        ''' Plain values, saved as "Model.CoverValueA=…". A new ModelData starts them at 0.
        ''' </summary>
        Dim CoverValueA As Double
        Dim CoverValueB As Double
        Dim CoverValueC As Double
    End Structure

    ' One item of the item editor: its name and nine values.
    Public Structure EditorItem
        ''' <summary>
        ''' The only text of an item. Write drops its carriage returns and turns line feeds into
        ''' spaces, and a Nothing value is not written at all.
        ''' </summary>
        Dim beq As String
        Dim bes As Double
        Dim bet As Double
        Dim beu As Double
        Dim bfd As Double
        Dim bfe As Double
        Dim bff As Double
        Dim bfg As Double
        Dim bfh As Double
        Dim bfi As Double
    End Structure

    Public Structure Adjustment
        Dim Name As String
        Dim Value1 As Double
        Dim Value2 As Double
        Dim Value3 As Double
        Dim Value4 As Double
        Dim Value5 As Double
        Dim Adesione As Double
    End Structure

    Public Structure ModelElement
        Dim Value As Double
        ''' <summary>
        ''' An array inside an array item. It is saved as "Model.Elements(i).Coefficients=upper
        ''' bound", then "Model.Elements(i).Coefficients(j)". Array items are read with no start
        ''' value, so an item loaded from a file lacking that bound keeps Nothing here.
        ''' </summary>
        Dim Coefficients() As Double
    End Structure

    Public Structure Sounding
        ''' <summary>
        ''' A record with a single field still gets a path of its own, e.g. "Model.Soundings(0).Z".
        ''' </summary>
        Dim Z As Double
    End Structure

End Module

Partial Module ConstantLookup

    Partial Public Structure SampleRecord
        Dim baj As Double
        Dim bak As Double
        Dim bal As Double
        Dim bam As Double
    End Structure

End Module

Partial Module WeightMath

    Partial Public Structure WeightBlock
        ''' <summary>
        ''' ProjectFile treats Single as a primitive. It writes these with the invariant culture,
        ''' using a point as the decimal separator, and parses them back the same way.
        ''' </summary>
        Dim Upper As Single
        Dim Lower As Single
        Dim avp As Single
        Dim avq As Single
        Dim avu As Single
        Dim awb As Single
    End Structure

End Module

Partial Module ReportUtilities

    Partial Public Structure LabelSet
        Public CloudAccount As String
        Public CloudFolder As String
        Public Language As String
        Public LocalizationKey As String
    End Structure

    Partial Public Structure PrintOptions
        ''' <summary>
        ''' Enum fields are saved as their number and read back with Enum.ToObject, so a number with
        ''' no named member still loads.
        ''' </summary>
        Public Sheet As SheetKind
        Public CurrentSheet As SheetKind
        Public Edge As PageEdge
        Public CurrentEdge As PageEdge
        ''' <summary>
        ''' Booleans are written as True or False and parsed back by Convert.ChangeType.
        ''' </summary>
        Public RibbonEnabled As Boolean
        Public ShowBorder As Boolean
    End Structure

    Partial Public Structure ResultSummary
        ''' <summary>
        ''' Integers of the Summary record. InitializeProject(True) replaces Summary with a new
        ''' ResultSummary, so each starts at 0, and 0 is what a file lacking one loads.
        ''' </summary>
        Public AccentColor As Integer
        Public BorderColor As Integer
        Public FillColor As Integer
        Public GridColor As Integer
        Public HeaderColor As Integer
        Public HighlightColor As Integer
        Public LineColor As Integer
        Public TextColor As Integer
        Public TitleColor As Integer
        Public ValueColor As Integer
        Public bly As String
        Public blz As Integer
        Public bma As Integer
        ''' <summary>
        ''' Short values are parsed by Convert.ChangeType, so a number in the file outside -32768 to
        ''' 32767 makes Load throw.
        ''' </summary>
        Public bmf As Short
        Public bmg As Integer
        Public bmh As Integer
    End Structure

    Partial Public Structure SlopeParameters
        ''' <summary>
        ''' InitializeProject replaces SlopeData with a new SlopeParameters, so every field here is
        ''' 0 before a file is read.
        ''' </summary>
        Public BedLevel As Double
        Public BottomWidth As Double
        Public Discharge As Double
        Public Depth As Double
        Public UpstreamLevel As Double
        Public DownstreamLevel As Double
        Public ReachLength As Double
        Public SideAngle As Double
        Public BottomDepthLimit As Double
        Public TopDepthLimit As Double
        Public ThicknessLimit As Double
        Public DensityLimit As Double
        Public CohesionLimit As Double
        Public CheckMode As Short
        Public Mode As Short
        Public ShowGrid As Short
        Public bkd As Double
        Public bkj As Double
        Public bkk As Short
        Public bko As Short
    End Structure

    Partial Public Structure Segment
        ''' <summary>
        ''' InitializeProject gives ProjectInfo.Surface.Segments one item of this type. Items are
        ''' saved as "ProjectInfo.Surface.Segments(i).bhy" and so on.
        ''' </summary>
        Public bhy As Double
        Public bhz As Double
        Public bib As Double
    End Structure

    ' A row of a layer's result table.
    Partial Public Structure ProfileItem
        Public Label As String
        Public ValueA As Double
        Public ValueB As Double
        Public ValueC As Double
        Public ValueD As Double
        Public ValueE As Double
    End Structure

    Partial Public Structure SurfacePoint
        ''' <summary>
        ''' InitializeProject gives ProjectInfo.Surface.Points one item of this type.
        ''' </summary>
        Public bik As Double
        Public bil As Double
    End Structure

    Partial Public Structure ProjectData2
        ''' <summary>
        ''' A nested record. Its fields are saved as "ProjectInfo.bja.bha" and so on, and a new
        ''' ProjectData2 starts them at 0.
        ''' </summary>
        Public bja As SectionShape
        Public bjd As Short
        ''' <summary>
        ''' Dates are written and parsed back with the invariant culture. A new ProjectData2 leaves
        ''' them at Date's default, which is also what a file lacking them loads.
        ''' </summary>
        Public bje As Date
        Public bjf As Date
        Public bjg As Date
        Public Category As Short
        Public Mode As Short
        Public DisplayMode As Short
        Public LayeringMode As Short
        Public ReportMode As Short
        Public ViewMode As Short
        Public SectionType As Short
        Public CalculationMode As Short
        Public Roughness As Double
        Public BankHeight As Double
        Public Coefficient As Double
        Public ParamA As Double
        Public ParamB As Double
        Public ParamC As Double
        Public Price01 As Double
        Public Price02 As Double
        Public Price03 As Double
        Public Price04 As Double
        Public Price05 As Double
        Public Price06 As Double
        Public Price07 As Double
        Public Price08 As Double
        Public Price09 As Double
        Public Price10 As Double
        Public Price11 As Double
        Public Price12 As Double
        Public Result1 As Double
        Public Result2 As Double
        Public Result3 As Double
        Public Result4 As Double
        Public Result5 As Double
        Public Result6 As Double
        Public Result7 As Double
        Public Result8 As Double
        Public Result9 As Double
        Public Result10 As Double
        Public Result11 As Double
        ''' <summary>
        ''' Each nested record from here on is saved field by field under its own name, e.g.
        ''' "ProjectInfo.Gate.Opening".
        ''' </summary>
        Public Base As AreaValue
        Public Gate As GateData
        Public Geometry As GeometryData
        Public Item As ItemData
        Public Parameters As CheckParameters
        ''' <summary>
        ''' InitializeProject resets the Strata array to one item. Each stratum's Geometry record is
        ''' saved as "ProjectInfo.Profile.Strata(i).Geometry.Thickness" and so on.
        ''' </summary>
        Public Profile As ProfileData
        ''' <summary>
        ''' InitializeProject resets Items to one item. ExcludedCount is a plain Short saved beside
        ''' it.
        ''' </summary>
        Public Sections As SectionSet
        ''' <summary>
        ''' InitializeProject resets Segments and Supports to one item each.
        ''' </summary>
        Public Details As DetailData
    End Structure

    ' The cross-section data of the section panel.
    Public Structure SectionShape
        Public bha As Double
        Public bhd As Double
        Public bhe As Double
        Public bhg As Double
        Public bhh As Double
        Public bhk As Double
        Public bhl As Double
        Public bhm As Double
        Public bhn As Double
        Public bho As Double
        Public bhq As Double
        Public bhr As Double
        Public bhs As Double
    End Structure

    Public Structure AreaValue
        Public Area As Double
    End Structure

    Public Structure GateData
        Public Height As Double
        Public Opening As Double
        Public Width As Double
    End Structure

    Public Structure GeometryData
        Public ShapeType As Short
        Public Thickness As Double
    End Structure

    Public Structure ItemData
        Public Mode As Short
        Public FactorA As Double
        Public FactorB As Double
        Public FactorC As Double
        Public Limit As Double
        Public Rating As Double
    End Structure

    Public Structure CheckParameters
        Public CheckType As Short
        Public BuildingHeight As Double
        Public ColumnSpacing As Double
        Public Displacement As Double
        Public FoundationDepth As Double
        Public ReferenceLevel As Double
    End Structure

    Public Structure Stratum
        Public Geometry As GeometryData
    End Structure

    Public Structure ProfileData
        Public Strata() As Stratum
    End Structure

    Public Structure SectionPart
        ''' <summary>
        ''' A part holds only an AreaValue, so its one saved line is
        ''' "ProjectInfo.Sections.Items(i).Shape.Area".
        ''' </summary>
        Public Shape As AreaValue
    End Structure

    Public Structure SectionSet
        Public Items() As SectionPart
        Public ExcludedCount As Short
    End Structure

    Public Structure DetailSegment
        Public Label As String
        Public Length As Double
        Public Width As Double
        Public Depth As Double
    End Structure

    Public Structure DetailSupport
        Public Position As Double
        Public Offset As Double
        Public Span As Double
        ''' <summary>
        ''' A support carries a whole DetailSegment, saved under "…Supports(i).Segment." apart from
        ''' the Segments array.
        ''' </summary>
        Public Segment As DetailSegment
    End Structure

    Public Structure DetailData
        Public Segments() As DetailSegment
        Public Supports() As DetailSupport
        Public TotalLength As Double
        Public TotalWidth As Double
    End Structure

End Module
