Partial Module HydraulicSolver

    ''' <summary>
    ''' The channel data the calculation reads must be usable: a discharge, a bottom width, a reach
    ''' length and a roughness above zero; else the user is told and nothing is computed.
    ''' </summary>
    Public Function ValidateInput() As Boolean
        Dim valid As Boolean = ReportUtilities.SlopeData.Discharge > 0 _
            And ReportUtilities.SlopeData.BottomWidth > 0 _
            And ReportUtilities.SlopeData.ReachLength > 0 _
            And ReportUtilities.ProjectInfo.Roughness > 0
        If Not valid Then MsgBox(AppHelper.Translate(100333, ResourceStrings.LookupString(64669)), MsgBoxStyle.Exclamation)
        Return valid
    End Function

    ''' <summary>
    ''' Results 1 to 11: normal depth, critical depth, specific energy at each, water level and
    ''' freeboard at normal depth, depth under the gate, tailwater depth, wet area, mean velocity,
    ''' net section area.
    ''' </summary>
    Public Sub Calculate()
        Dim flow, bedLevel, slope, roughness, bankHeight, bottomWidth, netArea As Double
        Dim gateOpening, gateWidth, sideAngle, gateHeight, coefficient As Double
        Dim results(11) As Double
        Dim regime As Short = 1
        Dim gateLevel As Double

        LoadChannelParameters(flow, bedLevel, slope, roughness, bankHeight, bottomWidth, netArea, gateOpening, gateWidth, sideAngle, gateHeight, coefficient)
        results(1) = SolveFlowRate(flow, bottomWidth, slope, roughness)
        results(2) = ComputeCriticalDepth(flow, bottomWidth, sideAngle)
        results(3) = ComputeSpecificEnergy(flow, bottomWidth, sideAngle, results(1), bedLevel)
        results(4) = ComputeSpecificEnergy(flow, bottomWidth, sideAngle, results(2), bedLevel)
        results(5) = bedLevel + results(1)
        results(6) = bankHeight - results(1)
        If gateWidth > 0 Then
            gateLevel = bedLevel + gateOpening
            results(7) = SolveSluiceGateDepth(flow, bedLevel, gateWidth, regime, gateLevel)
            results(8) = SolveTailwaterDepth(results(5), bedLevel, gateWidth, flow, gateHeight)
        End If
        results(9) = bottomWidth * results(1) + Math.Tan(0.017453292519444445 * sideAngle) * results(1) ^ 2
        If results(9) > 0 Then results(10) = flow / results(9)
        results(11) = netArea
        StoreChannelResults(results)
    End Sub

End Module
