''' <summary>
''' Solves gate, weir and open-channel relations for an unknown level or depth, mostly by
''' Newton-Raphson on a residual such as flow minus computed discharge, or computed energy minus a
''' target energy. Each iterative solver repeats the same pass: it evaluates the residual and its
''' derivative, takes one step, then re-evaluates the residual at the new point. It loops until the
''' residual (or its change, in SolveFlowRate) is within tolerance or 100 passes are used, and
''' returns the last iterate either way. The remaining routines move channel inputs and results
''' between callers and ReportUtilities.ProjectInfo and SlopeData, and total the section area.
''' </summary>
Module HydraulicSolver

    ''' <summary>
    ''' Returns a water level, not a depth, at which the discharge equals flow. Regime 1 uses Q =
    ''' 0.385*width*h*sqrt(19.612*h) with h = bd - sillLevel. Any other regime uses
    ''' width*0.7*sqrt(19.612*H)*((crestLevel - sillLevel) + 2/3*H) with H = bd - crestLevel, where
    ''' 0.4666... is 0.7*2/3 and 19.612 is 2*9.806. Example: width 2, sillLevel 0, regime 1 and flow
    ''' 3.41 give h near 1, since 0.385*2*1*sqrt(19.612) is about 0.77*4.429, or 3.41.
    ''' </summary>
    Public Function SolveSluiceGateDepth(ByRef flow As Double, ByRef sillLevel As Double, ByRef width As Double, ByRef regime As Short, ByRef crestLevel As Double) As Double
        Dim errore As Double
        Dim eps1 As Double
        Dim its As Short
        Dim kmax As Short
        Dim bd As Double
        Dim ixd As Double
        Dim d1 As Double
        Dim az As Double
        Dim azNew As Double
        Dim dQdh As Double
        Dim deltaz As Double

        ' its counts passes and kmax caps them at 100. eps1 is the residual tolerance in discharge
        ' units, and errore starts large so that the loop runs at least once.
        its = 0
        kmax = 100
        eps1 = 0.000001
        errore = 1000.0#

        If regime = 1 Then
            ' Starting 0.01 above the sill keeps h positive, so the h^-0.5 term in the derivative
            ' is finite on the first pass.
            bd = sillLevel + 0.01
            Do While Math.Abs(errore) > eps1 And its < kmax
                If bd - sillLevel >= 0 Then
                    ixd = 0.385 * width * (bd - sillLevel) * (19.612 * (bd - sillLevel)) ^ 0.5
                End If
                ' d1 is fixed at 1, so this division leaves ixd unchanged.
                d1 = 1
                If d1 <> 0 Then
                    az = flow - ixd / d1
                End If

                'CALCOLO DELLA DERIVATA DELLA FUNZIONE
                If bd - sillLevel >= 0 Then
                    ' Product rule: d/dh[h*sqrt(19.612*h)] = sqrt(19.612*h) +
                    ' h*9.806/sqrt(19.612*h), where the 0.5*(...)^-0.5*2*9.806 factor is the chain
                    ' rule on the square root.
                    ixd = 0.385 * width * ((19.612 * (bd - sillLevel)) ^ 0.5 + (bd - sillLevel) * 0.5 * (19.612 * (bd - sillLevel)) ^ -0.5 * 2 * 9.806)
                End If
                d1 = 1
                If d1 <> 0 Then
                    dQdh = ixd / d1
                End If

                'NEWTON RAPHSON
                deltaz = az / dQdh
                ' dQdh is dQ/dh, so adding az / dQdh is the Newton step for flow − Q(h) = 0.
                bd = bd + deltaz
                ' The residual is re-evaluated at the updated level, and its magnitude, not the
                ' step size, decides convergence.
                If bd - sillLevel >= 0 Then
                    ixd = 0.385 * width * (bd - sillLevel) * (19.612 * (bd - sillLevel)) ^ 0.5
                End If
                d1 = 1
                If d1 <> 0 Then
                    azNew = flow - ixd / d1
                End If

                errore = Math.Abs(azNew)
                its = its + 1
            Loop
        Else
            ' Starting 0.01 above the crest keeps H positive for the same reason as in regime 1.
            bd = 0.01 + crestLevel
            Do While Math.Abs(errore) > eps1 And its < kmax
                If bd - crestLevel >= 0 Then
                    ixd = 0.7 * (crestLevel - sillLevel) * (19.612 * (bd - crestLevel)) ^ 0.5
                    ixd = ixd + 0.4666666666666666 * (bd - crestLevel) * (19.612 * (bd - crestLevel)) ^ 0.5
                End If
                ixd = ixd * width
                d1 = 1
                If d1 <> 0 Then
                    az = flow - ixd / d1
                End If

                'CALCOLO DELLA DERIVATA DELLA FUNZIONE
                If bd - crestLevel >= 0 Then
                    ' The derivative of the weir form with respect to H is (P +
                    ' 2/3*H)*9.806/sqrt(19.612*H) + 2/3*sqrt(19.612*H) with P = crestLevel -
                    ' sillLevel, and the 0.7*width factor is applied just below.
                    ixd = 0.5 * (19.612 * (bd - crestLevel)) ^ -0.5 * 2 * 9.806 * (crestLevel - sillLevel + 2 / 3 * (bd - crestLevel))
                    ixd = ixd + (19.612 * (bd - crestLevel)) ^ 0.5 * 2 / 3
                End If
                ixd = ixd * width * 0.7
                d1 = 1
                If d1 <> 0 Then
                    dQdh = ixd / d1
                End If

                'NEWTON RAPHSON
                If dQdh <> 0 Then
                    ' When the slope is zero, deltaz keeps its value from the previous pass (0 on
                    ' the first pass), so the level repeats that step or stays put.
                    deltaz = az / dQdh
                End If
                bd = bd + deltaz
                If bd - crestLevel >= 0 Then
                    ixd = 0.7 * (crestLevel - sillLevel) * (19.612 * (bd - crestLevel)) ^ 0.5
                    ixd = ixd + 0.4666666666666666 * (bd - crestLevel) * (19.612 * (bd - crestLevel)) ^ 0.5
                End If
                ixd = ixd * width
                If d1 <> 0 Then
                    azNew = flow - ixd / d1
                End If

                errore = Math.Abs(azNew)
                its = its + 1
            Loop
        End If

        SolveSluiceGateDepth = bd
    End Function

    ''' <summary>
    ''' Solves for the level bd that makes the discharge through an opening topped at topLevel equal
    ''' flow. Raising bd shrinks the opening, so discharge falls as bd rises. bd starts at an
    ''' absolute 0.01, not relative to any input level. Regime 1 uses 0.385*width*a*sqrt(19.612*a)
    ''' with a = topLevel - bd.
    ''' </summary>
    Public Function SolveCulvertDepth(ByRef flow As Double, ByRef topLevel As Double, ByRef width As Double, ByRef regime As Short, ByRef crestLevel As Double) As Double
        Dim errore As Double
        Dim eps1 As Double
        Dim its As Short
        Dim kmax As Short
        Dim bd As Double
        Dim ixd As Double
        Dim d1 As Double
        Dim az As Double
        Dim azNew As Double
        Dim dQdh As Double
        Dim deltaz As Double

        its = 0
        kmax = 100
        eps1 = 0.000001
        errore = 1000.0#
        bd = 0.01

        If regime = 1 Then
            Do While Math.Abs(errore) > eps1 And its < kmax
                If topLevel - bd >= 0 Then
                    ixd = 0.385 * (topLevel - bd) * width * (19.612 * (topLevel - bd)) ^ 0.5
                End If
                d1 = 1
                If d1 <> 0 Then
                    az = flow - ixd / d1
                End If

                'CALCOLO DELLA DERIVATA DELLA FUNZIONE
                If topLevel - bd >= 0 Then
                    ' This derivative is taken with respect to bd. It is negative because raising
                    ' bd shrinks the opening topLevel − bd, and adding az / dQdh is still the
                    ' Newton step.
                    ixd = 0.385 * width * (-((19.612 * (topLevel - bd)) ^ 0.5) + (topLevel - bd) * (0.5 * (19.612 * (topLevel - bd)) ^ -0.5 * -19.612))
                End If
                d1 = 1
                If d1 <> 0 Then
                    dQdh = ixd / d1
                End If

                'NEWTON RAPHSON
                deltaz = az / dQdh
                bd = bd + deltaz
                If topLevel - bd >= 0 Then
                    ixd = 0.385 * (topLevel - bd) * width * (19.612 * (topLevel - bd)) ^ 0.5
                End If
                d1 = 1
                If d1 <> 0 Then
                    azNew = flow - ixd / d1
                End If

                errore = Math.Abs(azNew)
                its = its + 1
            Loop
        Else
            Do While Math.Abs(errore) > eps1 And its < kmax
                If topLevel - bd >= 0 Then
                    ' Here discharge is linear in bd: 0.7*width*S*((crestLevel - bd) +
                    ' 2/3*(topLevel - crestLevel)) with S = sqrt(19.612*(topLevel - crestLevel)).
                    ' One Newton step therefore lands on the root, and the residual check normally
                    ' ends the loop on that pass. Example: topLevel - crestLevel = 1, width 2 and
                    ' flow 6.2 give 0.7*2*4.429 = 6.2, so bd = crestLevel + 0.667 - 1, about
                    ' crestLevel - 0.333.
                    ixd = 0.7 * (crestLevel - bd) * (19.612 * (topLevel - crestLevel)) ^ 0.5
                    ixd = ixd + 0.4666666666666666 * (topLevel - crestLevel) * (19.612 * (topLevel - crestLevel)) ^ 0.5
                End If
                ixd = ixd * width
                d1 = 1
                If d1 <> 0 Then
                    az = flow - ixd / d1
                End If

                'CALCOLO DELLA DERIVATA DELLA FUNZIONE
                ixd = -0.7 * width * (19.612 * (topLevel - crestLevel)) ^ 0.5
                d1 = 1
                If d1 <> 0 Then
                    dQdh = ixd / d1
                End If

                'NEWTON RAPHSON
                deltaz = az / dQdh
                bd = bd + deltaz
                If topLevel - crestLevel >= 0 Then
                    ixd = 0.7 * (crestLevel - bd) * (19.612 * (topLevel - crestLevel)) ^ 0.5
                    ixd = ixd + 0.4666666666666666 * (topLevel - crestLevel) * (19.612 * (topLevel - crestLevel)) ^ 0.5
                End If
                ixd = ixd * width
                If d1 <> 0 Then
                    azNew = flow - ixd / d1
                End If

                'test di convergenza
                errore = Math.Abs(azNew)
                its = its + 1
            Loop
        End If

        SolveCulvertDepth = bd
    End Function

    ''' <summary>
    ''' Regime 1 iterates the same weir form as the non-1 branch of SolveSluiceGateDepth, with a
    ''' quarter of gateLevel as the crest. Any other regime returns a closed-form level without
    ''' iterating.
    ''' </summary>
    Public Function SolveOutletDepth(ByRef flow As Double, ByRef sillLevel As Double, ByRef width As Double, ByVal gateLevel As Double, ByRef regime As Short,
         ByRef waterLevel As Double, ByRef sideAngle As Double) As Double
        Dim errore As Double
        Dim eps1 As Double
        Dim its As Short
        Dim kmax As Short
        Dim dz As Double
        Dim ixd As Double
        Dim d1 As Double
        Dim az As Double
        Dim azNew As Double
        Dim dQdh As Double
        Dim deltaz As Double

        its = 0
        kmax = 100
        eps1 = 0.000001
        errore = 1000.0#

        If regime = 1 Then
            ' gateLevel is ByVal, so quartering it changes only the local copy and leaves the
            ' caller's value alone.
            gateLevel = gateLevel / 4
            dz = gateLevel + 0.01
            Do While Math.Abs(errore) > eps1 And its < kmax
                If dz - gateLevel >= 0 Then
                    ixd = 0.7 * (gateLevel - sillLevel) * (19.612 * (dz - gateLevel)) ^ 0.5
                    ixd = ixd + 0.4666666666666666 * (dz - gateLevel) * (19.612 * (dz - gateLevel)) ^ 0.5
                End If
                ixd = ixd * width
                d1 = 1
                If d1 <> 0 Then
                    az = flow - ixd / d1
                End If

                'CALCOLO DELLA DERIVATA DELLA FUNZIONE RISPETTO A DZ
                If dz - gateLevel >= 0 Then
                    ' The derivative with respect to dz is P*9.806/sqrt(19.612*H) +
                    ' 2/3*(sqrt(19.612*H) + H*9.806/sqrt(19.612*H)) with H = dz - gateLevel, and
                    ' it is scaled by 0.7*width below.
                    ixd = (gateLevel - sillLevel) * 1 / 2 * (19.612 * (dz - gateLevel)) ^ -0.5 * 2 * 9.806
                    ixd = ixd + 2 / 3 * ((19.612 * (dz - gateLevel)) ^ 0.5 + (dz - gateLevel) * 0.5 * (19.612 * (dz - gateLevel)) ^ -0.5 * 2 * 9.806)
                End If
                ixd = ixd * 0.7 * width
                d1 = 1
                If d1 <> 0 Then
                    dQdh = ixd / d1
                End If

                'NEWTON RAPHSON
                If dQdh <> 0 Then
                    deltaz = az / dQdh
                End If
                dz = dz + deltaz
                If dz - gateLevel >= 0 Then
                    ixd = 0.7 * (gateLevel - sillLevel) * (19.612 * (dz - gateLevel)) ^ 0.5
                    ixd = ixd + 0.4666666666666666 * (dz - gateLevel) * (19.612 * (dz - gateLevel)) ^ 0.5
                End If
                ixd = ixd * width
                If d1 <> 0 Then
                    azNew = flow - ixd / d1
                End If

                errore = Math.Abs(azNew)
                its = its + 1
            Loop
        Else
            ' Non-iterative branch. With h = waterLevel - sillLevel and t the tangent of the
            ' converted side angle, ixd is the trapezoid area h*width + t*h^2 and d1 is the top
            ' width width + 2*t*h. The result is waterLevel + area/(2*top width). Example: width
            ' 2, t = 1 and h = 1 give area 3 and top width 4, so the result is waterLevel + 0.375.
            ixd = (waterLevel - sillLevel) * width + 2 * (waterLevel - sillLevel) * Math.Tan(ReportUtilities.ToRadians(sideAngle)) * (waterLevel - sillLevel) / 2
            d1 = width + 2 * Math.Tan(ReportUtilities.ToRadians(sideAngle)) * (waterLevel - sillLevel)
            ' If the top width is zero, dz keeps its default of 0 and that is returned.
            If d1 <> 0 Then
                dz = sillLevel + (waterLevel - sillLevel) + ixd / (2 * d1)
            End If
        End If

        SolveOutletDepth = dz
    End Function

    ''' <summary>
    ''' Finds the depth whose specific energy d + Q^2/(2*9.806*width^2*d^2) in a rectangular channel
    ''' equals that of the depth level - bedLevel at the same flow. Example: width 1, flow 1 and
    ''' level - bedLevel = 1 give a target of about 1.051, and the shallower depth sharing that
    ''' energy is about 0.253.
    ''' </summary>
    Public Function SolveTailwaterDepth(ByRef level As Double, ByRef bedLevel As Double, ByRef width As Double, ByRef flow As Double, ByRef offset As Double) As Double
        Dim errore As Double
        Dim eps1 As Double
        Dim its As Short
        Dim kmax As Short
        Dim energy As Double
        Dim depth As Double
        Dim fx As Double
        Dim d1 As Double
        Dim az As Double
        Dim azNew As Double
        Dim dEdh As Double
        Dim deltaz As Double

        its = 0
        kmax = 100
        eps1 = 0.000001
        errore = 1000.0#

        ' If level equals bedLevel, energy stays at 0 and the loop aims for a zero target.
        If level - bedLevel <> 0 Then
            energy = level - bedLevel + flow * flow / 2 / 9.806 / width / width / (level - bedLevel) / (level - bedLevel)
        End If

        ' The energy curve is convex. Newton steps from a point below the shallow root rise
        ' steadily toward it, so a small start yields the shallower of the two depths that share
        ' the energy.
        depth = 0.01 + offset
        Do While Math.Abs(errore) > eps1 And its < kmax
            If depth <> 0 Then
                fx = depth + flow * flow / 2 / 9.806 / width / width / depth / depth
            End If
            d1 = 1
            If d1 <> 0 Then
                az = fx / d1 - energy
            End If

            'CALCOLO DELLA DERIVATA DELLA FUNZIONE
            If depth <> 0 Then
                ' dE/dd = 1 - Q^2/(9.806*width^2*d^3), which is negative below critical depth.
                fx = 1 - flow * flow / 2 / 9.806 / width / width * (2 / depth / depth / depth)
            End If
            d1 = 1
            If d1 <> 0 Then
                dEdh = fx / d1
            End If

            'NEWTON RAPHSON
            deltaz = -az / dEdh
            depth = depth + deltaz
            If depth <> 0 Then
                fx = depth + flow * flow / 2 / 9.806 / width / width / depth / depth
            End If
            d1 = 1
            If d1 <> 0 Then
                azNew = fx / d1 - energy
            End If

            errore = Math.Abs(azNew)
            its = its + 1
        Loop

        SolveTailwaterDepth = depth
    End Function

    ''' <summary>
    ''' Solves the uniform-flow relation Q = coeff*(b*h)^(5/3)/(b + 2*h)^(2/3) for the depth h of a
    ''' rectangular section of bottom width b, with coeff = sqrt(slope)/roughness. Example: b = 2,
    ''' slope 0.001 and roughness 0.02 give coeff of about 1.581, and at h = 1, Q is about
    ''' 1.581*3.175/2.520, or 1.99.
    ''' </summary>
    Public Function SolveFlowRate(ByRef flow As Double, ByRef bottomWidth As Double, ByRef slope As Double, ByRef roughness As Double) As Double
        'Scrivo la universale di Strickler Gauckler.
        Dim errore As Double
        Dim eps1 As Double
        Dim its As Short
        Dim kmax As Short
        Dim n As Double
        Dim coeff As Double
        Dim k As Double
        Dim depth As Double
        Dim fx As Double
        Dim d1 As Double
        Dim az As Double
        Dim azNew As Double
        Dim dQdh As Double
        Dim deltaz As Double

        n = roughness
        If n <> 0 Then
            coeff = 1 / n * slope ^ 0.5
        Else
            ' After the message, coeff stays 0, so k and the derivative are 0 and the step is
            ' skipped. azNew then equals az, and the loop exits on its first pass returning the
            ' 0.01 start.
            MsgBox(AppHelper.Translate(100342, ResourceStrings.LookupString(8305)))
        End If
        ' k folds in b^(5/3), so k*h^(5/3) is coeff times the area raised to 5/3.
        k = coeff * bottomWidth ^ (5 / 3)

        errore = 1000.0#
        ' The tolerance is far tighter than in the other solvers because convergence is tested on
        ' the change in residual between evaluations, not on the residual itself.
        eps1 = 0.000000000001
        kmax = 100
        ' Starting above 0 keeps the derivative nonzero on the first pass.
        depth = 0.01

        Do While errore > eps1 And its < kmax
            fx = 0
            If depth >= 0 Then
                fx = k * depth ^ (5 / 3)
            End If
            d1 = (bottomWidth + 2 * depth) ^ (2 / 3)
            If d1 <> 0 Then
                az = flow - fx / d1
            End If

            'CALCOLO DELLA DERIVATA DELLA FUNZIONE
            If depth >= 0 Then
                ' Quotient-rule numerator 5/3*h^(2/3)*P^(2/3) - h^(5/3)*2/3*P^(-1/3)*2 with P = b
                ' + 2*h, scaled by k and then divided by P^(4/3), the square of the denominator.
                fx = 5 / 3 * depth ^ (2 / 3) * (bottomWidth + 2 * depth) ^ (2 / 3)
                fx = fx - depth ^ (5 / 3) * 2 / 3 * (bottomWidth + 2 * depth) ^ (-1 / 3) * 2
                fx = fx * k
            End If
            d1 = (bottomWidth + 2 * depth) ^ (4 / 3)
            If d1 <> 0 Then
                dQdh = fx / d1
            End If

            'NEWTON RAPHSON
            If dQdh <> 0 Then
                deltaz = az / dQdh
            End If
            depth = depth + deltaz
            fx = 0
            If depth >= 0 Then
                fx = k * depth ^ (5 / 3)
            End If
            d1 = (bottomWidth + 2 * depth) ^ (2 / 3)
            If d1 <> 0 Then
                azNew = flow - fx / d1
            End If

            ' The loop stops when a step barely changes the computed discharge, and the size of
            ' the residual is not checked directly.
            errore = Math.Abs(azNew - az)
            its = its + 1
        Loop

        SolveFlowRate = depth
    End Function

    ''' <summary>
    ''' Returns the depth at which flow = sqrt(g)*A^1.5/sqrt(T), with area A = bottomWidth*h +
    ''' ta*h^2 and top width T = bottomWidth + 2*ta*h.
    ''' </summary>
    Public Function ComputeCriticalDepth(ByRef flow As Double, ByRef bottomWidth As Double, ByRef sideAngle As Double) As Double
        Dim errore As Double
        Dim eps1 As Double
        Dim its As Short
        Dim kmax As Short
        Dim ta As Double
        Dim depth As Double
        Dim fx As Double
        Dim d1 As Double
        Dim az As Double
        Dim azNew As Double
        Dim dQdh As Double
        Dim deltaz As Double

        its = 0
        kmax = 100

        ' A side angle of exactly 90 takes the rectangular closed form h = (Q^2/(9.8*b^2))^(1/3)
        ' and skips the iteration. Example: flow 2 and bottomWidth 1 give (4/9.8)^(1/3), about
        ' 0.742.
        If sideAngle = 90 Then
            ComputeCriticalDepth = (flow ^ 2 / (9.8 * bottomWidth ^ 2)) ^ (1 / 3)
            Exit Function
        End If

        ta = Math.Tan(ReportUtilities.ToRadians(sideAngle))
        eps1 = 0.000001
        errore = 1000.0#
        depth = 0.01

        Do While Math.Abs(errore) > eps1 And its < kmax
            fx = 9.806 ^ 0.5 * (bottomWidth * depth + ta * depth * depth) ^ 1.5
            If bottomWidth + 2 * ta * depth >= 0 Then
                d1 = (bottomWidth + 2 * ta * depth) ^ 0.5
            End If
            If d1 <> 0 Then
                az = flow - fx / d1
            End If

            'CALCOLO DELLA DERIVATA DELLA FUNZIONE
            If bottomWidth * depth + ta * depth * depth >= 0 And bottomWidth + 2 * ta * depth >= 0 Then
                ' Quotient rule for A^1.5/T^0.5, using dA/dh = T and dT/dh = 2*ta: the numerator
                ' is 1.5*A^0.5*T*T^0.5 - A^1.5*0.5*T^-0.5*2*ta, and it is divided by T below.
                fx = 1.5 * (bottomWidth * depth + ta * depth * depth) ^ 0.5 * (bottomWidth + 2 * ta * depth) * (bottomWidth + 2 * ta * depth) ^ 0.5
            End If
            If bottomWidth * depth + ta * depth * depth >= 0 And bottomWidth + 2 * ta * depth >= 0 Then
                fx = fx - (bottomWidth * depth + ta * depth * depth) ^ 1.5 * 0.5 * (bottomWidth + 2 * ta * depth) ^ -0.5 * 2 * ta
            End If
            ' 3.1314533367112465 equals 9.806^0.5, the same square-root factor used in the
            ' residual.
            fx = fx * 3.1314533367112465
            d1 = bottomWidth + 2 * ta * depth
            If d1 <> 0 Then
                dQdh = fx / d1
            End If

            'NEWTON RAPHSON
            deltaz = az / dQdh
            depth = depth + deltaz
            If bottomWidth * depth + ta * depth * depth >= 0 Then
                fx = 9.806 ^ 0.5 * (bottomWidth * depth + ta * depth * depth) ^ 1.5
            End If
            d1 = (bottomWidth + 2 * ta * depth) ^ 0.5
            If d1 <> 0 Then
                azNew = flow - fx / d1
            End If

            errore = Math.Abs(azNew)
            its = its + 1
        Loop

        ComputeCriticalDepth = depth
    End Function

    ''' <summary>
    ''' Returns the total head bedLevel + depth + Q^2/(2*9.806*A^2) for area A = bottomWidth*depth +
    ''' ta*depth^2. A negative area returns 0, and a zero area with nonzero flow gives positive
    ''' infinity from Double division. Example: bottomWidth 2, ta 1, depth 1, flow 3 and bedLevel 10
    ''' give A = 3 and 11 + 9/(19.612*9), about 11.051.
    ''' </summary>
    Public Function ComputeSpecificEnergy(ByRef flow As Double, ByRef bottomWidth As Double, ByRef sideAngle As Double, ByRef depth As Double, ByRef bedLevel As Double) As Double
        Dim energy As Double
        Dim ta As Double
        Dim validArea As Boolean

        ta = Math.Tan(0.017453292519444445 * sideAngle)
        validArea = bottomWidth * depth + ta * depth * depth >= 0
        If validArea Then
            energy = depth + flow * flow / 2 / 9.806 / (bottomWidth * depth + ta * depth * depth) ^ 2 + bedLevel
        End If

        ComputeSpecificEnergy = energy
    End Function

    ''' <summary>
    ''' Overwrites every ByRef argument with values read from ReportUtilities.SlopeData and
    ''' ReportUtilities.ProjectInfo, so callers pass variables only to receive results.
    ''' </summary>
    Public Sub LoadChannelParameters(ByRef flow As Double, ByRef bedLevel As Double, ByRef slope As Double, ByRef roughness As Double, ByRef bankHeight As Double, ByRef bottomWidth As Double, ByRef netArea As Double, ByRef gateOpening As Double, ByRef gateWidth As Double, ByRef sideAngle As Double, ByRef gateHeight As Double, ByRef coefficient As Double)
        flow = ReportUtilities.SlopeData.Discharge
        bedLevel = ReportUtilities.SlopeData.BedLevel
        ' The absolute value keeps the slope non-negative whichever end of the reach is higher.
        slope = Math.Abs(ReportUtilities.SlopeData.UpstreamLevel - ReportUtilities.SlopeData.DownstreamLevel) / ReportUtilities.SlopeData.ReachLength
        roughness = ReportUtilities.ProjectInfo.Roughness
        bankHeight = ReportUtilities.ProjectInfo.BankHeight
        bottomWidth = ReportUtilities.SlopeData.BottomWidth
        ' The net area follows the same Mode rule as ComputeSectionTotal.
        netArea = ComputeSectionTotal()
        gateOpening = ReportUtilities.ProjectInfo.Gate.Opening
        gateWidth = ReportUtilities.ProjectInfo.Gate.Width
        sideAngle = ReportUtilities.SlopeData.SideAngle
        gateHeight = ReportUtilities.ProjectInfo.Gate.Height
        coefficient = ReportUtilities.ProjectInfo.Coefficient
    End Sub

    ''' <summary>
    ''' Copies results(1) through results(11) into Result1 through Result11. Element 0 is ignored,
    ''' and the array needs an upper bound of at least 11 or an IndexOutOfRangeException is thrown.
    ''' </summary>
    Public Sub StoreChannelResults(ByRef results() As Double)
        ReportUtilities.ProjectInfo.Result1 = results(1)
        ReportUtilities.ProjectInfo.Result2 = results(2)
        ReportUtilities.ProjectInfo.Result3 = results(3)
        ReportUtilities.ProjectInfo.Result4 = results(4)
        ReportUtilities.ProjectInfo.Result5 = results(5)
        ReportUtilities.ProjectInfo.Result6 = results(6)
        ReportUtilities.ProjectInfo.Result7 = results(7)
        ReportUtilities.ProjectInfo.Result8 = results(8)
        ReportUtilities.ProjectInfo.Result9 = results(9)
        ReportUtilities.ProjectInfo.Result10 = results(10)
        ReportUtilities.ProjectInfo.Result11 = results(11)
    End Sub

    ''' <summary>
    ''' In Mode 1 returns the base area. Otherwise it sums Shape.Area over Items from index 1 to the
    ''' upper bound and subtracts the areas of the first ExcludedCount items. Example: areas 5, 3
    ''' and 2 at indices 1 to 3 with ExcludedCount 1 give 10 - 5 = 5.
    ''' </summary>
    Public Function ComputeSectionTotal() As Double
        Dim k As Short
        Dim total As Double
        Dim excluded As Double
        Dim singleArea As Boolean

        total = 0.0#
        singleArea = ReportUtilities.ProjectInfo.Mode = 1
        If singleArea Then
            total = ReportUtilities.ProjectInfo.Base.Area
        Else
            For k = 1 To UBound(ReportUtilities.ProjectInfo.Sections.Items)
                total = total + ReportUtilities.ProjectInfo.Sections.Items(k).Shape.Area
            Next
            ' The excluded entries are the leading items starting at index 1, not a separate list,
            ' and index 0 is skipped by both loops.
            For k = 1 To ReportUtilities.ProjectInfo.Sections.ExcludedCount
                excluded = excluded + ReportUtilities.ProjectInfo.Sections.Items(k).Shape.Area
            Next
            total = total - excluded
        End If

        ComputeSectionTotal = total
    End Function

    ''' <summary>
    ''' Reports how many steps of interval, in scale units, fit between lower and upper, plus a
    ''' leftover. A zero interval or zero scale sets errorFlag to 1 and returns with count and
    ''' remainder unchanged.
    ''' </summary>
    Private Sub ComputeDivisions(ByVal scale As Single, ByVal upper As Single, ByVal lower As Single, ByVal interval As Single,
        ByRef count As Short, ByRef remainder As Single, ByRef errorFlag As Short)
        Dim ratio As Single
        Dim zeroInterval As Boolean

        errorFlag = 0
        zeroInterval = interval = 0
        If zeroInterval Then
            errorFlag = 1
            Exit Sub
        End If
        If scale = 0 Then
            errorFlag = 1
            Exit Sub
        End If

        ratio = scale * (upper - lower) / interval
        ' CShort rounds to the nearest value, with ties going to even, so count can exceed the
        ' exact ratio and the remainder can turn negative. Example: scale 2, upper 10, lower 0 and
        ' interval 3 give a ratio of 6.667, a count of 7 and a remainder of 10 - 7*3/2 = -0.5.
        count = CShort(ratio)
        remainder = upper - count * interval / scale
    End Sub

End Module
