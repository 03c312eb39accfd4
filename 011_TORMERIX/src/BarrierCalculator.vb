' Holds Single parameters with default values and combines them with caller-supplied gradients,
' distances and selectors into force, load, moment and shear values, which are returned through
' ByRef arguments. Validate rebuilds ValidationMessage and checks that Pitch, Slope, Depth and
' Length are positive and that Diameter is not negative. The compute methods never call Validate
' themselves. ComputeRatio can also write ValidationMessage, and a later Validate call wipes that
' text. Force and load both use the half-area term PiValue*Pitch*Depth.
Imports System.Math

Friend Class BarrierCalculator
#Region "Variabili"
    Public Pitch As Single
    Public Slope As Single
    Public Depth As Single
    Public Height As Single
    Public Length As Single
    Public Diameter As Single
    Public Angle As Single
    Public Density As Single
    ''' <summary>
    ''' Validate fills this, and ComputeRatio also writes it when its denominator is zero. An empty
    ''' string means no problem was found.
    ''' </summary>
    Public ValidationMessage As String

    ''' <summary>
    ''' A fixed-precision pi used for the area terms. For the defaults, PiValue*0.2*8 ≈ 5.03.
    ''' </summary>
    Const PiValue As Double = 3.1415926535
#End Region

#Region "Costruttori"
    Public Sub New()
        InitializeDefaults()
    End Sub

    Private Sub InitializeDefaults()
        With Me
            .Slope = 0.5
            .Pitch = 0.2
            .ValidationMessage = ""
            .Depth = 8
            .Length = 19.5
            .Diameter = 28
            .Height = 40
            .Angle = 20
            .Density = 30
        End With
    End Sub

#End Region

#Region "Metodi pubblici"
    ''' <summary>
    ''' Returns (1+s)/(1-s), where s is the sine of the converted Diameter. For example, s = 0.5
    ''' gives 3. If s is exactly 1, it returns 0 and stores a looked-up message instead.
    ''' </summary>
    Private Function ComputeRatio() As Single
        Dim numerator As Single
        Dim denominator As Single
        Dim isValid As Boolean

        ComputeRatio = 0
        numerator = 1 + Sin(ReportUtilities.ToRadians(Diameter))
        denominator = 1 - Sin(ReportUtilities.ToRadians(Diameter))
        isValid = denominator <> 0
        If isValid Then
            ComputeRatio = numerator / denominator
        Else
            ValidationMessage = ResourceStrings.LookupString(32196)
        End If

    End Function


    Public Sub ComputeForce(ByVal pgradph As Single, ByVal pgradpv As Single, ByRef pvalue As Single)

        Dim sinFactor As Single
        Dim reducedThrust As Single
        Dim thrust As Single
        Dim fullArea As Single
        Dim halfArea As Single
        Dim totalThrust As Single


        sinFactor = 1 - Sin(ReportUtilities.ToRadians(Diameter))
        thrust = Length * pgradpv
        reducedThrust = thrust * sinFactor
        fullArea = 2 * PiValue * Pitch * Depth
        halfArea = fullArea / 2
        ' pvalue = PiValue*Pitch*Depth * (Length*pgradpv*(1-s)*tan + pgradph*Angle).
        totalThrust = reducedThrust * Tan(ReportUtilities.ToRadians(Diameter)) + pgradph * Angle
        pvalue = halfArea * totalThrust

    End Sub


    Public Sub ComputeLoad(ByVal pgradph As Single, ByVal pgradpv As Single, ByRef pvalue As Single)
        Dim coefficient As Single
        Dim area As Single

        ' pgradpv is passed as the selector and pgradph as the gradient, in that order.
        coefficient = ComputeCoefficient(pgradpv, pgradph)
        coefficient = coefficient * 1000
        area = 2 * PiValue * Pitch * Depth
        area = area / 2
        pvalue = coefficient * area
    End Sub

    ''' <summary>
    ''' A selector other than 1 or 2 falls back to 1. When Diameter is 0 and Angle is 0 or less,
    ''' neither branch assigns a value, so the result stays 0.
    ''' </summary>
    Private Function ComputeCoefficient(ByVal paltenance As Object, ByVal pgradph As Single) As Single
        Dim outOfRange As Boolean

        outOfRange = paltenance <> 1 And paltenance <> 2
        If outOfRange Then
            paltenance = 1
        End If

        If Diameter <> 0 Then
            ' Default Diameter is 28, so this branch normally applies. For example, pgradph 2
            ' gives 0.2.
            ComputeCoefficient = pgradph / 10
        ElseIf Angle > 0 Then
            Select Case paltenance
                Case 1
                    ComputeCoefficient = 0.033 + 0.067 * pgradph
                Case 2
                    ComputeCoefficient = 0.095 + 0.085 * pgradph
            End Select

            ' If the linear value falls below 0.5, a proportional formula replaces it. For
            ' example, selector 1 with pgradph 2 gives 0.167, which becomes 0.266.
            If ComputeCoefficient < 0.5 Then
                Select Case paltenance
                    Case 1
                        ComputeCoefficient = 0.133 * pgradph
                    Case 2
                        ComputeCoefficient = 0.275 * pgradph
                End Select
            End If
        End If

    End Function

#End Region

    Public Sub ComputeMoment(ByVal pdistance As Single, ByVal pSoil_type As Object, ByRef pvalue As Single)
        Dim isFirstType As Boolean
        Dim moment As Single

        ' Only a selector equal to 1 takes the first formula; any other value takes the second.
        isFirstType = pSoil_type = 1
        If isFirstType Then
            moment = pdistance * Pitch * (pdistance / (18 * Density * Pitch * Pitch) + Slope / Pitch + 1.5)
        Else
            ' With the defaults, Depth/Pitch is 40, so (7200-10.125)*30*0.008 ≈ 1725.6.
            moment = (4.5 * (Depth / Pitch) * (Depth / Pitch) - 10.125) * Density * Pitch * Pitch * Pitch
        End If
        pvalue = moment
    End Sub

    Public Sub ComputeShear(ByVal pdistance As Single, ByVal pSoil_type As Object, ByRef pvalue As Single)

        Dim isFirstType As Boolean
        Dim ratio As Single
        Dim influence As Single
        Dim shear As Single

        isFirstType = pSoil_type = 1
        If isFirstType Then
            ' When the ratio is 0, the division below produces an infinite value.
            ratio = ComputeRatio()
            influence = 0.816 * Math.Sqrt(pdistance / ratio / Length / Pitch)
            shear = pdistance * (Slope + 0.6666666666666666 * influence)
        Else
            shear = 0.6666666666666666 * pdistance * Depth
        End If
        pvalue = shear

    End Sub

    Public Function Validate() As Boolean
        Dim invalidPitch As Boolean

        ' Every check runs, so the message lists each failing field on its own line.
        Validate = True
        ValidationMessage = ""
        invalidPitch = Pitch <= 0

        If invalidPitch Then
            ValidationMessage &= "Specific weight of soil not validate" & vbNewLine
        End If
        If Slope <= 0 Then
            ValidationMessage &= "Height of the soil wedge not validate" & vbNewLine
        End If
        If Depth <= 0 Then
            ValidationMessage &= "Width of the soil wedge not validate" & vbNewLine
        End If
        If Length <= 0 Then
            ValidationMessage &= "Acceleration in correspondence of the center of mass not validate" & vbNewLine
        End If
        If Diameter < 0 Then
            ValidationMessage &= "Angle of the wall heel with the vertical not validate" & vbNewLine
        End If
        If ValidationMessage <> "" Then
            Validate = False
        End If
    End Function

End Class
