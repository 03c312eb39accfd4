' Builds the list of force items acting on a section and turns them into sums, ratios and a
' foundation bearing capacity. ComputeStateArrays first sets referenceAngle, then fills slots 1 to
' 13 of a caller-supplied item array by calling the element routines in a fixed order. Each
' routine scales its result by the layer.Strains factor of its own slot. It then appends items
' from Model.ProfileItems and Model.ColumnRecords. The integral and sum functions reduce that
' array, and FillResultTable packs inputs for ComputeCoefficients. LoadModelDefaults(1) must run
' first to size the shared Model arrays these routines index.
Partial Module FrameSolver

	''' <summary>
	''' Pi to ten decimals, used in the copy routines' angle conversion and in the bearing-factor
	''' formulas. The seismic angle code uses the literal 3.141592 instead, so angles from the two
	''' paths differ slightly.
	''' </summary>
	Public Const Pi As Double = 3.1415926535

	''' <summary>
	''' Shared model state, held in the module-wide Model field. LoadModelDefaults(1) sizes its
	''' arrays, and the routines read them by 1-based index, so index 0 is never used.
	''' </summary>
	Public Structure ModelData
		''' <summary>
		''' After LoadModelDefaults there are thirteen items, one per load slot, with Kind and Code
		''' equal to their index.
		''' </summary>
		Dim Nodes() As ReportUtilities.ProfileItem
		''' <summary>
		''' ComputeStateArrays copies an entry when its Gamma lies inside the level window. The
		''' default array has only the unused index 0, so nothing is copied.
		''' </summary>
		Dim ProfileItems() As ReportUtilities.ProfileItem
		''' <summary>
		''' Each record appends one thrust item in ComputeStateArrays, sized by its Ratio.
		''' </summary>
		Dim ColumnRecords() As ReportUtilities.ColumnRecord
		Dim Layers() As ReportUtilities.SoilLayer
		''' <summary>
		''' Source array for CopyElementResults, which divides the values into a caller array.
		''' LoadModelDefaults gives it two entries.
		''' </summary>
		Dim Records() As ConstantLookup.SampleRecord
		''' <summary>
		''' Target of CopySectionProperties. Its upper bound decides how many records are copied in.
		''' </summary>
		Dim Members() As ConstantLookup.SampleRecord

		''' <summary>
		''' ComputeLayerThrust reads Length as kh and Width as kv for its seismic angle. It uses
		''' Height as the multiplier of the lever arm of the seismic increment.
		''' </summary>
		Dim Length As Double
		Dim Width As Double
		Dim Height As Double
		''' <summary>
		''' SelectSectionFactor returns Area for mode 0 and Inertia for mode 1.
		''' </summary>
		Dim Area As Double
		Dim Inertia As Double
	End Structure

	Public ElementScaleX As Single
	Public ElementScaleY As Single
	Public ReportText As String
	Public Model As ModelData
	''' <summary>
	''' Set from ReportUtilities.SlopeData.bkj at the start of ComputeStateArrays.
	''' ComputeElementForces, ComputeSnowLoad and the column-record loop read it, so called on their
	''' own they use whatever angle was last stored.
	''' </summary>
	Private referenceAngle As Double
	Public NodalForces(18) As Double
	Public ResultantForce As Double
	Public Eccentricity As Double


	''' <summary>
	''' Each ProfileItem holds Alpha (horizontal force), Beta (vertical force), Epsilon (added
	''' directly into the moment sums), the application point Gamma/Delta, a Kind and texts. items
	''' must already reach index 13, and layer.Strains must cover every index written. Arguments are
	''' positional, and most callee parameters carry different names from the caller's.
	''' </summary>
	Public Function ComputeStateArrays(ByRef xCoords() As Double, ByRef yCoords() As Double, ByRef unitWeight As Double, ByRef phi As Double, ByRef cohesion As Double, ByRef gamma As Double, ByRef beta As Double, ByRef gammaSat As Double, ByRef delta As Double,
					   ByRef height As Double, ByRef layer As ReportUtilities.SoilLayer, ByRef depth As Double, ByRef baseDepth As Double, ByRef stressX() As Double, ByRef stressY() As Double, ByRef loadWidth As Double, ByRef loadIntensity As Double, ByRef phiBase As Double,
					   ByRef slope As Double, ByRef surcharge As Double, ByRef waterLevel As Double, ByRef waterDepth As Double, ByRef spanLength As Double, ByRef spanDepth As Double, ByRef seismicFactor As Double, ByRef thermalFactor As Double, ByRef items() As ReportUtilities.ProfileItem, ByRef coefficientA As Single,
					   ByRef coefficientB As Single, ByRef coefficientC As Single) As Boolean

		Dim result As Boolean
		Dim itemIndex As Short
		Dim upperLevel As Double
		Dim lowerLevel As Double
		Dim coefficient As Single
		Dim loadValue As Double
		Dim depthValue As Double
		Dim isSpecialMode As Boolean
		Dim mode As Byte
		Dim index As Short
		Dim offset As Double
		Dim tributaryWidth As Double
		Dim thickness As Double
		Dim pointCount As Short

		' offset carries seismicFactor as the seismic parameter of the pressure-coefficient calls
		' in slots 2, 6 and 7.
		offset = seismicFactor
		' This must precede the element calls, because ComputeElementForces and ComputeSnowLoad
		' read referenceAngle.
		referenceAngle = ReportUtilities.SlopeData.bkj
		' Slot 1 holds the self weight of the xCoords/yCoords polygon with unitWeight.
		ComputeElementProperties(xCoords, yCoords, unitWeight, layer, items(1))
		' Slot 2. The caller's gamma, beta, gammaSat, delta and height arrive as phiLower,
		' slopeAngle, slopeLower, gamma and gammaLower, and depth and baseDepth become the upper
		' and lower heights. coefficientA receives the upper active coefficient back.
		ComputeElementForces(phi, cohesion, gamma, beta, gammaSat, delta, height, layer, items(2), depth, baseDepth, offset, coefficientA)
		' Reset because ComputeElementStresses takes it ByRef as area and overwrites it with the
		' stressX/stressY polygon area. That area then reaches ComputeCrossSectionLoads as its
		' factor.
		tributaryWidth = 0
		ComputeElementStresses(stressX, stressY, delta, layer, items(3), tributaryWidth)
		' Slot 4 gets a zero vertical force and a description here, so it is defined even when
		' ShowLegend is off and ComputeCrossSectionLoads is skipped. Its other fields keep what
		' the caller left.
		items(4).Beta = 0
		items(4).Description = AppHelper.Translate(557, ResourceStrings.LookupString(8783))
		If ReportUtilities.ShowLegend Then
			loadValue = 10
			' The multiplier is passed ByRef; 10 is also what a zero would be replaced with.
			ComputeCrossSectionLoads(loadWidth, loadIntensity, layer, items(4), tributaryWidth, loadValue)
		End If

		' Slot 5 gets total height depth + baseDepth, baseDepth as the height used by the IsLocked
		' branch, loadIntensity as the extra height, and pressure 10.
		loadValue = depth + baseDepth
		depthValue = 10
		ComputeWindLoad(loadValue, baseDepth, loadIntensity, layer, items(5), depthValue)
		' Slots 6 and 7 come from one call. slope and phiBase arrive as kh and kv, and
		' coefficientB and coefficientC return the seismic coefficient and its increment.
		ComputeSnowLoad(slope, phiBase, phi, gamma, beta, gammaSat, delta, height, depth, baseDepth, layer, items(6), items(7), surcharge, offset, coefficientB, coefficientC)
		depthValue = 10
		' Slot 8 holds the water thrust over waterLevel + waterDepth with unit weight 10.
		ComputeSeismicLoad(waterLevel, waterDepth, layer, items(8), depthValue)
		' Slot 9. gamma, gammaSat, height and waterLevel arrive as phi, slope, unitWeight and
		' height. A non-zero thermalFactor divides the force.
		ComputeThermalLoad(gamma, gammaSat, height, waterLevel, layer, items(9), 0, thermalFactor)
		' Slots 10 and 11. spanDepth becomes the x position of the vertical part in slot 11.
		ComputeWaveLoad(slope, phiBase, gamma, gammaSat, height, waterLevel, layer, items(10), items(11), spanDepth, surcharge, 0)
		depthValue = depth + baseDepth
		loadValue = 10
		' Slot 12 is filled from depth + baseDepth, loadIntensity, both water values and
		' spanDepth, with 10 passed last.
		ComputeSurchargeLoad(depthValue, loadIntensity, waterLevel, waterDepth, spanDepth, layer, items(12), loadValue)
		loadValue = 10
		' Slot 13 holds the vertical load over spanLength, placed from loadWidth.
		ComputeCurrentLoad(loadIntensity, spanLength, layer, loadWidth, items(13), loadValue)
		' Sentinels for the level window that filters Model.ProfileItems by Gamma. When bjd is 2
		' or 3 they are folded with every surface point below.
		upperLevel = -1000000.0
		lowerLevel = 1000000.0
		thickness = 0
		isSpecialMode = ReportUtilities.ProjectInfo.bjd = 2 Or ReportUtilities.ProjectInfo.bjd = 3

		If isSpecialMode Then
			pointCount = CShort(UBound(ReportUtilities.ProjectInfo.Surface.Points))
			For index = 1 To pointCount
				' The top of a point is Elevation + Level × Segment.bhy. Elevation 2, Level 1.5
				' and bhy 2 give a top of 5, which goes through ResolveBoundary, while the
				' elevation goes through ChooseValue.
				thickness = ReportUtilities.ProjectInfo.Surface.Points(index).Level * ReportUtilities.ProjectInfo.Surface.Points(index).Segment.bhy
				lowerLevel = ReportUtilities.ChooseValue(lowerLevel, ReportUtilities.ProjectInfo.Surface.Points(index).Elevation)
				loadValue = ReportUtilities.ProjectInfo.Surface.Points(index).Elevation + thickness
				upperLevel = ReportUtilities.ResolveBoundary(upperLevel, loadValue)
			Next
		Else
			' For any other bjd the window runs from -1 up to bja.bha.
			lowerLevel = -1
			upperLevel = ReportUtilities.ProjectInfo.bja.bha
		End If

		' The test is inclusive at both ends and starts at index 1. Each match grows items by one,
		' so with items sized to 13 the copies start at slot 14.
		For index = 1 To UBound(Model.ProfileItems)
			If Model.ProfileItems(index).Gamma >= lowerLevel And Model.ProfileItems(index).Gamma <= upperLevel Then
				ReDim Preserve items(UBound(items) + 1)
				itemIndex = CShort(UBound(items))
				' The new item index is also the index into layer.Strains, so Strains must reach
				' that far. Kind is offset by 13 to follow the fixed slots. Code is the formatted
				' index plus a resource suffix.
				items(itemIndex).Alpha = Model.ProfileItems(index).Alpha * layer.Strains(itemIndex)
				items(itemIndex).Beta = Model.ProfileItems(index).Beta * layer.Strains(itemIndex)
				items(itemIndex).Kind = Model.ProfileItems(index).Kind + 13
				items(itemIndex).Code = Format(itemIndex, ResourceStrings.LookupString(8793)) & ResourceStrings.LookupString(8799)
				items(itemIndex).Epsilon = Model.ProfileItems(index).Epsilon * layer.Strains(itemIndex)
				items(itemIndex).Description = Model.ProfileItems(index).Description
				items(itemIndex).Gamma = Model.ProfileItems(index).Gamma
				items(itemIndex).Delta = Model.ProfileItems(index).Delta
			End If
		Next

		' Each column record adds one horizontal thrust item.
		For index = 1 To UBound(Model.ColumnRecords)
			ReDim Preserve items(UBound(items) + 1)
			itemIndex = CShort(UBound(items))
			' ReDim Preserve keeps the existing strain factors and gives the new index a factor of
			' 0.
			ReDim Preserve layer.Strains(itemIndex)
			mode = 0
			' The arguments do not change inside the loop (mode 0, no seismic angle,
			' referenceAngle, beta), so every record gets the same coefficient.
			coefficient = CSng(ComputePressureCoefficient(mode, 0, CSng(phi), CSng(referenceAngle), CSng(beta), CSng(seismicFactor)))
			' With coefficient 0.3, Ratio 2, depth + baseDepth 5 and strain 1, Alpha is 3, applied
			' at mid-height 2.5 with no vertical part.
			items(itemIndex).Alpha = coefficient * Model.ColumnRecords(index).Ratio * (depth + baseDepth) * layer.Strains(itemIndex)
			items(itemIndex).Beta = 0
			items(itemIndex).Kind = itemIndex
			items(itemIndex).Code = Format(itemIndex, ResourceStrings.LookupString(8793)) & ResourceStrings.LookupString(8799)
			items(itemIndex).Epsilon = 0
			items(itemIndex).Description = Model.ColumnRecords(index).Label
			items(itemIndex).Gamma = 0
			items(itemIndex).Delta = (depth + baseDepth) / 2
		Next

		Return result
	End Function

	''' <summary>
	''' Copies records 1 to UBound(Model.Members) into Model.Members, dividing each property by its
	''' own Stresses factor (indices 1 to 6). records must be at least as long as Model.Members.
	''' </summary>
	Public Sub CopySectionProperties(ByRef records() As ConstantLookup.SampleRecord, ByRef layer As ReportUtilities.SoilLayer)
		Dim index As Short
		Dim lastIndex As Short

		lastIndex = CShort(UBound(Model.Members))
		For index = 1 To lastIndex
			Model.Members(index).Label = records(index).Label
			Model.Members(index).Code = records(index).Code
			Model.Members(index).Minimum = records(index).Minimum / layer.Stresses(1)
			Model.Members(index).Maximum = records(index).Maximum / layer.Stresses(2)
			' Mean is treated as an angle and reduced through its tangent. Mean 30° with
			' Stresses(3) 1.25 gives tan 0.577 / 1.25 = 0.462, about 24.8°. A factor of 1 returns
			' the angle unchanged for values within ±90°.
			Model.Members(index).Mean = 180 / Pi * Math.Atan(Math.Tan(ReportUtilities.ToRadians(records(index).Mean)) / layer.Stresses(3))
			Model.Members(index).Spread = records(index).Spread / layer.Stresses(4)
			Model.Members(index).Offset = records(index).Offset / layer.Stresses(5)
			Model.Members(index).Adesione = records(index).Adesione / layer.Stresses(6)
		Next
	End Sub

	''' <summary>
	''' Mode 1 returns the stored bja.bho. Otherwise it returns the average of Segment.bib over all
	''' surface points, weighted by Level × bhy × bhz.
	''' </summary>
	Public Function ComputeShearCentre(ByRef mode As Short) As Double
		Dim index As Short
		Dim momentSum As Double
		Dim weightSum As Double
		Dim lastIndex As Short
		Dim result As Double

		If mode = 1 Then
			result = ReportUtilities.ProjectInfo.bja.bho
		Else
			lastIndex = CShort(UBound(ReportUtilities.ProjectInfo.Surface.Points))
			For index = 1 To lastIndex
				' Two points with weights 2 and 6 and bib 1 and 3 give (2 + 18) / 8 = 2.5. If all
				' weights are zero, the Double division gives NaN rather than raising an error.
				momentSum += ReportUtilities.ProjectInfo.Surface.Points(index).Level * ReportUtilities.ProjectInfo.Surface.Points(index).Segment.bhy * ReportUtilities.ProjectInfo.Surface.Points(index).Segment.bhz * ReportUtilities.ProjectInfo.Surface.Points(index).Segment.bib
				weightSum += ReportUtilities.ProjectInfo.Surface.Points(index).Level * ReportUtilities.ProjectInfo.Surface.Points(index).Segment.bhy * ReportUtilities.ProjectInfo.Surface.Points(index).Segment.bhz
			Next
			result = momentSum / weightSum
		End If

		Return result
	End Function

	''' <summary>
	''' Sums bhz over the points after Surface.PointCount (mode 0) or up to it (mode 1). kind 1 reads the
	''' stored value instead, and any other mode gives 0.
	''' </summary>
	Public Function ComputeMoment(ByRef mode As Short, ByRef kind As Short) As Double
		Dim index As Short
		Dim total As Double

		total = 0
		Select Case mode
			Case 0
				If kind = 1 Then
					total = ReportUtilities.ProjectInfo.bja.bhh
				Else
					' Runs from the point after PointCount to the last one. If PointCount equals
					' the upper bound, the loop is empty and the total stays 0.
					For index = CShort(ReportUtilities.ProjectInfo.Surface.PointCount + 1) To UBound(ReportUtilities.ProjectInfo.Surface.Points)
						total += ReportUtilities.ProjectInfo.Surface.Points(index).Segment.bhz
					Next
				End If
			Case 1
				If kind = 1 Then
					total = ReportUtilities.ProjectInfo.bja.bhd
				Else
					' Same loop as ComputeTorsion's non-stored branch.
					For index = 1 To CShort(ReportUtilities.ProjectInfo.Surface.PointCount)
						total += ReportUtilities.ProjectInfo.Surface.Points(index).Segment.bhz
					Next
				End If
		End Select

		Return total
	End Function

	''' <summary>
	''' Mode 1 returns bja.bha. Otherwise it returns the larger of Surface.MaxX and the first
	''' point's bhy × Level: MaxX 3 with bhy 2 and Level 2 gives 4.
	''' </summary>
	Public Function ComputeAxialStress(ByRef mode As Short) As Double
		Dim result As Double
		Dim candidate As Double
		Dim isGreater As Boolean

		If mode = 1 Then
			result = ReportUtilities.ProjectInfo.bja.bha
		Else
			result = ReportUtilities.ProjectInfo.Surface.MaxX
			candidate = ReportUtilities.ProjectInfo.Surface.Points(1).Segment.bhy * ReportUtilities.ProjectInfo.Surface.Points(1).Level
			isGreater = candidate > result
			If isGreater Then result = candidate
		End If

		Return result
	End Function

	''' <summary>
	''' Reverse direction of CopySectionProperties: Model.Records are divided by the same Stresses
	''' factors into records. The loop is bounded by records, so Model.Records must be at least as
	''' long. Nothing happens when Model.Records has no entry past index 0.
	''' </summary>
	Public Sub CopyElementResults(ByRef records() As ConstantLookup.SampleRecord, ByRef layer As ReportUtilities.SoilLayer)
		Dim index As Short
		Dim lastIndex As Short

		If UBound(Model.Records) > 0 Then
			lastIndex = CShort(UBound(records))
			For index = 1 To lastIndex
				records(index).Label = Model.Records(index).Label
				records(index).Code = Model.Records(index).Code
				records(index).Minimum = Model.Records(index).Minimum / layer.Stresses(1)
				records(index).Maximum = Model.Records(index).Maximum / layer.Stresses(2)
				records(index).Mean = 180 / Pi * Math.Atan(Math.Tan(ReportUtilities.ToRadians(Model.Records(index).Mean)) / layer.Stresses(3))
				records(index).Spread = Model.Records(index).Spread / layer.Stresses(4)
				records(index).Offset = Model.Records(index).Offset / layer.Stresses(5)
				records(index).Adesione = Model.Records(index).Adesione / layer.Stresses(6)
			Next
		End If
	End Sub

	''' <summary>
	''' When bjd is 1 it reads the stored bja.bhd. Otherwise it sums bhz over the first PointCount
	''' points, matching ComputeMoment(1, kind other than 1).
	''' </summary>
	Public Function ComputeTorsion() As Double
		Dim total As Double
		Dim index As Short

		If ReportUtilities.ProjectInfo.bjd = 1 Then
			total = ReportUtilities.ProjectInfo.bja.bhd
		Else
			For index = 1 To CShort(ReportUtilities.ProjectInfo.Surface.PointCount)
				total += ReportUtilities.ProjectInfo.Surface.Points(index).Segment.bhz
			Next
		End If

		Return total
	End Function

	''' <summary>
	''' Mode 1 reads bja.bhk. Otherwise it returns Level × bhy of the last surface point.
	''' </summary>
	Public Function ComputeBendingStress(ByRef mode As Short) As Double
		Dim result As Double

		If mode = 1 Then
			result = ReportUtilities.ProjectInfo.bja.bhk
		Else
			result = ReportUtilities.ProjectInfo.Surface.Points(UBound(ReportUtilities.ProjectInfo.Surface.Points)).Level * ReportUtilities.ProjectInfo.Surface.Points(UBound(ReportUtilities.ProjectInfo.Surface.Points)).Segment.bhy
		End If

		Return result
	End Function

	''' <summary>
	''' Mode 1 reads bja.bhg. Otherwise it returns the Elevation of the last surface point.
	''' </summary>
	Public Function ComputeShearStress(ByRef mode As Short) As Double
		Dim result As Double

		If mode = 1 Then
			result = ReportUtilities.ProjectInfo.bja.bhg
		Else
			result = ReportUtilities.ProjectInfo.Surface.Points(UBound(ReportUtilities.ProjectInfo.Surface.Points)).Elevation
		End If

		Return result
	End Function

	''' <summary>
	''' Any mode other than 0 or 1 falls through and returns 0.
	''' </summary>
	Public Function SelectSectionFactor(ByRef mode As Short) As Double
		Dim result As Double

		Select Case mode
			Case 0
				result = Model.Area
			Case 1
				result = Model.Inertia
		End Select

		Return result
	End Function

	''' <summary>
	''' Sums the magnitudes of one sign class: positive Alpha × Delta, negative Beta × (level −
	''' Gamma), and, for items past slot 13, negative Epsilon. ComputePositiveAreaIntegral takes the
	''' opposite signs, so any non-zero contribution lands in exactly one of the two.
	''' </summary>
	Public Function ComputeNegativeAreaIntegral(ByRef items() As ReportUtilities.ProfileItem, ByRef level As Double) As Double
		Dim total As Double
		Dim index As Short
		Dim arm As Double
		Dim lastIndex As Short
		Dim isPositive As Boolean
		Dim isNegative As Boolean

		total = 0
		lastIndex = CShort(UBound(items))
		For index = 1 To lastIndex
			isPositive = items(index).Alpha * items(index).Delta > 0
			If isPositive Then total += Math.Abs(items(index).Alpha * items(index).Delta)
			' Beta 5 at Gamma 3 with level 1 gives arm −2 and product −10, so 10 is added here.
			arm = level - items(index).Gamma
			isNegative = items(index).Beta * arm < 0
			If isNegative Then total += Math.Abs(items(index).Beta * arm)
			' Only appended items are checked for Epsilon. The fixed slots write it as 0 anyway.
			If index > 13 Then
				If items(index).Epsilon < 0 Then total += Math.Abs(items(index).Epsilon)
			End If
		Next

		Return total
	End Function

	''' <summary>
	''' Mirror of ComputeNegativeAreaIntegral. Alpha −4 at Delta 2 adds 8 here, and Beta 5 at Gamma
	''' 0 with level 2 adds 10.
	''' </summary>
	Public Function ComputePositiveAreaIntegral(ByRef items() As ReportUtilities.ProfileItem, ByRef level As Double) As Double
		Dim total As Double
		Dim index As Short
		Dim arm As Double
		Dim lastIndex As Short
		Dim isNegative As Boolean
		Dim isPositive As Boolean

		total = 0
		lastIndex = CShort(UBound(items))
		For index = 1 To lastIndex
			isNegative = items(index).Alpha * items(index).Delta < 0
			If isNegative Then total += Math.Abs(items(index).Alpha * items(index).Delta)
			arm = level - items(index).Gamma
			isPositive = items(index).Beta * arm > 0
			If isPositive Then total += Math.Abs(items(index).Beta * arm)
			If index > 13 Then
				If items(index).Epsilon > 0 Then total += Math.Abs(items(index).Epsilon)
			End If
		Next

		Return total
	End Function

	''' <summary>
	''' Returns numerator / denominator. A zero denominator shows a translated message instead and
	''' returns 0.
	''' </summary>
	Public Function ComputeRatioMessage(ByRef denominator As Double, ByRef numerator As Double) As Double
		Dim result As Double

		If denominator <> 0 Then
			result = numerator / denominator
		Else
			MsgBox(AppHelper.Translate(553, ResourceStrings.LookupString(8791)), MsgBoxStyle.Information)
		End If

		Return result
	End Function

	''' <summary>
	''' Only positive Alpha counts. Negative thrusts, such as the one ComputeSeismicLoad writes, are
	''' left out.
	''' </summary>
	Public Function ComputeLoadSum(ByRef items() As ReportUtilities.ProfileItem) As Double
		Dim index As Short
		Dim total As Double
		Dim lastIndex As Short
		Dim isPositive As Boolean

		total = 0
		lastIndex = CShort(UBound(items))
		For index = 1 To lastIndex
			isPositive = items(index).Alpha > 0
			If isPositive Then total += items(index).Alpha
		Next

		Return total
	End Function

	''' <summary>
	''' Adds the magnitude of all negative Alpha, the friction from the absolute Beta total, and
	''' width × adhesion. Betas 100 and 20 with Offset 30° give 69.3; width 2 with Adesione 5 gives
	''' 10; an Alpha of −15 adds 15; the total is 94.3.
	''' </summary>
	Public Function ComputeEquivalentLoad(ByRef items() As ReportUtilities.ProfileItem, ByRef records() As ConstantLookup.SampleRecord, ByRef width As Double) As Double
		Dim result As Double
		Dim frictionForce As Double
		Dim adhesionForce As Double
		Dim horizontalSum As Double
		Dim verticalSum As Double
		Dim total As Double
		Dim otherSum As Double
		Dim index As Short
		Dim lastIndex As Short
		Dim isNegative As Boolean

		horizontalSum = 0
		otherSum = 0
		verticalSum = 0
		lastIndex = CShort(UBound(items))
		For index = 1 To lastIndex
			isNegative = items(index).Alpha < 0
			If isNegative Then verticalSum += Math.Abs(items(index).Alpha)
		Next
		For index = 1 To UBound(items)
			horizontalSum += items(index).Beta
		Next
		horizontalSum = Math.Abs(horizontalSum)
		' records(2) must exist. LoadModelDefaults provides two entries.
		frictionForce = horizontalSum * Math.Tan(ReportUtilities.ToRadians(records(2).Offset))
		adhesionForce = width * records(2).Adesione
		total = Math.Abs(verticalSum) + Math.Abs(adhesionForce) + Math.Abs(frictionForce)
		result = total

		Return result
	End Function

	''' <summary>
	''' Divides only when the denominator is strictly positive. Zero or negative shows a message
	''' made from ReportText and three resource strings, and returns 0.
	''' </summary>
	Public Function BuildReportText(ByRef numerator As Double, ByRef denominator As Double) As Double
		Dim result As Double
		Dim message As String
		Dim isPositive As Boolean

		message = ""
		isPositive = denominator > 0
		If isPositive Then
			result = numerator / denominator
		Else
			message = ReportText & ResourceStrings.LookupString(56800)
			message = message & AppHelper.Translate(554, ResourceStrings.LookupString(56715)) & ResourceStrings.LookupString(56800)
			message = message & AppHelper.Translate(100302, ResourceStrings.LookupString(56805))
			MsgBox(message, MsgBoxStyle.OkOnly)
		End If

		Return result
	End Function

	''' <summary>
	''' With span 2, load 4, position 1 and factor 1: 4/2 − 6·4·1/4 + 12·4·1/8 = 2 − 6 + 6 = 2. A
	''' zero span shows a message and returns 0.
	''' </summary>
	Public Function ComputeDeflectionTerm(ByRef span As Double, ByRef load As Double, ByRef position As Double, ByRef factor As Double) As Double
		Dim result As Double

		If span <> 0 Then
			result = load / span - 6 * load * position / span / span + 12 * load * position / span / span / span * factor
		Else
			MsgBox(AppHelper.Translate(555, ResourceStrings.LookupString(57315)), MsgBoxStyle.OkOnly)
		End If

		Return result
	End Function

	''' <summary>
	''' Packs twelve inputs into values(1..12) in the order ComputeCoefficients unpacks them; that
	''' routine writes values(13..18). Returns the capacity and writes a factor summary into
	''' summary.
	''' </summary>
	Public Function FillResultTable(ByRef items() As ReportUtilities.ProfileItem, ByRef records() As ConstantLookup.SampleRecord, ByRef width As Double, ByRef length As Double,
			   ByRef eccentricityB As Double, ByRef eccentricityL As Double, ByRef horizontalLoad As Double, ByRef verticalLoad As Double, ByRef waterFlag As Short,
			   ByRef summary As String) As Double
		Dim result As Double
		Dim values() As Double
		Dim capacity As Double
		Dim nq As Double
		Dim nGamma As Double
		Dim nc As Double
		Dim sq As Double
		Dim sc As Double
		Dim sGamma As Double
		Dim iq As Double
		Dim ic As Double
		Dim iGamma As Double
		Dim effectiveWidth As Double
		Dim factorsText As String
		Dim shapeText As String
		Dim inclinationText As String
		Dim isSpecialMode As Boolean

		ReDim values(18)
		' Mean is passed unchanged as the angle in degrees. Minimum, Spread, records(1).Minimum
		' and both loads are divided by 9.806.
		values(1) = records(2).Mean
		values(2) = records(2).Minimum / 9.806
		values(3) = records(2).Spread / 9.806
		' When bjd is 2, Surface.MinY is the depth input; for any other value, bja.bhe is used.
		isSpecialMode = ReportUtilities.ProjectInfo.bjd = 2
		If isSpecialMode Then
			values(4) = ReportUtilities.ProjectInfo.Surface.MinY
		Else
			values(4) = ReportUtilities.ProjectInfo.bja.bhe
		End If
		values(5) = records(1).Minimum / 9.806
		values(6) = width
		values(7) = length
		values(8) = eccentricityB
		values(9) = eccentricityL
		values(10) = horizontalLoad / 9.806
		values(11) = verticalLoad / 9.806
		values(12) = waterFlag
		ComputeCoefficients(values, capacity, nq, nGamma, nc, sq, sc, sGamma, iq, ic, iGamma, effectiveWidth)
		result = capacity
		' Each text joins three factors rounded to two decimals with resource separators. summary
		' joins the three texts with resource 57102 between them.
		factorsText = ResourceStrings.LookupString(57134) & Math.Round(nq, 2) & ResourceStrings.LookupString(57122) & Math.Round(nGamma, 2) & ResourceStrings.LookupString(57124) & Math.Round(nc, 2)
		shapeText = ResourceStrings.LookupString(57150) & Math.Round(sq, 2) & ResourceStrings.LookupString(57138) & Math.Round(sc, 2) & ResourceStrings.LookupString(57140) & Math.Round(sGamma, 2)
		inclinationText = ResourceStrings.LookupString(57310) & Math.Round(iq, 2) & ResourceStrings.LookupString(57298) & Math.Round(ic, 2) & ResourceStrings.LookupString(57300) & Math.Round(iGamma, 2)
		summary = factorsText & ResourceStrings.LookupString(57102) & shapeText & ResourceStrings.LookupString(57102) & inclinationText

		Return result
	End Function

	''' <summary>
	''' Writes the four corners of one point's band. levels(1..4) are bottom, top, top, bottom, and
	''' depths are the cumulative bhz above the point twice, then including it twice. With bhz 2, 3,
	''' 4 and Number 3, depths are 5, 5, 9, 9. With Elevation 1, Level 2 and bhy 1.5, levels are 1,
	''' 4, 4, 1.
	''' </summary>
	Public Sub ComputeNodalLoads(ByRef point As ReportUtilities.SurfacePoint, ByRef levels() As Double, ByRef depths() As Double)
		Dim index As Short
		Dim total As Double
		Dim lastIndex As Short

		levels(1) = point.Elevation
		levels(2) = point.Elevation + point.Level * point.Segment.bhy
		levels(3) = levels(2)
		levels(4) = levels(1)
		total = 0
		lastIndex = point.Number
		For index = 1 To lastIndex
			total += ReportUtilities.ProjectInfo.Surface.Points(index).Segment.bhz
		Next
		depths(1) = total - point.Segment.bhz
		depths(2) = depths(1)
		depths(3) = total
		depths(4) = depths(3)
	End Sub


	Public Sub ComputeElementProperties(ByRef xCoords() As Double, ByRef yCoords() As Double, ByRef unitWeight As Double, ByRef layer As ReportUtilities.SoilLayer, ByRef item As ReportUtilities.ProfileItem)
		Dim centroidX As Single
		Dim centroidY As Single
		Dim area As Single
		Dim extraArea As Single
		Dim isSpecialMode As Boolean

		ComputeCentroid(xCoords, yCoords, area, centroidX, centroidY)
		' Alpha is written as 0 × strain, so it is zero for any finite strain.
		item.Alpha = 0 * layer.Strains(1)
		isSpecialMode = ReportUtilities.ProjectInfo.bjd = 2 Or ReportUtilities.ProjectInfo.bjd = 3
		' When bjd is 2 or 3, MaxX × MinY is added to the area. Area 6, MaxX 2, MinY 0.5,
		' unitWeight 20 and strain 1 give Beta 140, at the polygon centroid.
		If isSpecialMode Then extraArea = CSng(ReportUtilities.ProjectInfo.Surface.MaxX * ReportUtilities.ProjectInfo.Surface.MinY)
		item.Beta = (area + extraArea) * unitWeight * layer.Strains(1)
		item.Epsilon = 0
		item.Gamma = centroidX
		item.Delta = centroidY
		item.Kind = 1
		item.Code = ResourceStrings.LookupString(57091)
		item.Description = AppHelper.Translate(569, ResourceStrings.LookupString(57095))
	End Sub


	Public Sub ComputeElementForces(ByRef phi As Double, ByVal cohesion As Double, ByRef phiLower As Double, ByRef slopeAngle As Double, ByRef slopeLower As Double, ByRef gamma As Double, ByRef gammaLower As Double, ByRef layer As ReportUtilities.SoilLayer,
				  ByRef item As ReportUtilities.ProfileItem, ByRef height As Double, ByRef heightLower As Double, ByRef seismicFactor As Double, ByRef activeCoefficient As Single)
		Dim kaLower As Double
		Dim horizontalUpper As Double
		Dim verticalUpper As Double
		Dim horizontalLower As Double
		Dim verticalLower As Double
		Dim horizontalTotal As Double
		Dim verticalTotal As Double
		Dim momentUpper As Double
		Dim momentLower As Double
		Dim pointX As Double
		Dim pointY As Double
		Dim triangularLower As Double
		Dim rectangularLower As Double
		Dim mode As Byte
		Dim isNegative As Boolean
		Dim hasHorizontal As Boolean

		mode = 0
		' The mode-0 coefficient of the upper part. It is also written back through
		' activeCoefficient, which is ByRef.
		activeCoefficient = CSng(ComputePressureCoefficient(mode, 0, CSng(phi), CSng(referenceAngle), CSng(slopeAngle), CSng(seismicFactor)))
		' Upper part: 0.5γH²Ka resolved along slopeAngle + referenceAngle, minus the cohesion term
		' 2Hc√Ka. γ 18, H 3, Ka 0.33, c 0 and both angles 0 give 26.73 horizontal and 0 vertical.
		horizontalUpper = 0.5 * gamma * height ^ 2 * activeCoefficient * Math.Cos(ReportUtilities.ToRadians(slopeAngle) + ReportUtilities.ToRadians(referenceAngle)) - 2 * height * cohesion * Math.Sqrt(activeCoefficient)
		verticalUpper = 0.5 * gamma * height ^ 2 * activeCoefficient * Math.Sin(ReportUtilities.ToRadians(slopeAngle) + ReportUtilities.ToRadians(referenceAngle))
		' Only the horizontal part is clipped at 0. The vertical part has no cohesion term.
		isNegative = horizontalUpper < 0
		If isNegative Then horizontalUpper = 0
		mode = 0
		' The lower coefficient uses angle 0 in place of referenceAngle.
		kaLower = ComputePressureCoefficient(mode, 0, CSng(phiLower), 0, CSng(slopeLower), CSng(seismicFactor))
		' Lower part: a rectangle of the upper overburden γH over heightLower, plus a triangle
		' from the lower unit weight.
		rectangularLower = gamma * height * heightLower * kaLower
		triangularLower = 0.5 * gammaLower * heightLower * heightLower * kaLower
		horizontalLower = (rectangularLower + triangularLower) * Math.Cos(ReportUtilities.ToRadians(slopeLower))
		verticalLower = (rectangularLower + triangularLower) * Math.Sin(ReportUtilities.ToRadians(slopeLower))
		horizontalTotal = horizontalUpper + horizontalLower
		verticalTotal = verticalUpper + verticalLower
		' Moments are taken about the bottom: the upper force acts at H/3 + heightLower, the
		' rectangle at h/2 and the triangle at h/3. Continuing the example with heightLower 2,
		' kaLower 0.33 and gammaLower 10: rectangle 35.64, triangle 6.6, moments 80.19 + 40.04,
		' total 68.97, so pointY is about 1.74.
		momentUpper = horizontalUpper * (0.3333333333333333 * height + heightLower)
		momentLower = rectangularLower * heightLower / 2 + triangularLower * heightLower / 3
		pointX = 0
		hasHorizontal = horizontalTotal <> 0
		' pointY stays 0 when there is no net horizontal force.
		If hasHorizontal Then pointY = (momentUpper + momentLower) / horizontalTotal
		item.Alpha = horizontalTotal * layer.Strains(2)
		item.Beta = verticalTotal * layer.Strains(2)
		item.Epsilon = 0
		item.Gamma = pointX
		item.Delta = pointY
		item.Kind = 2
		item.Code = ResourceStrings.LookupString(57106)
		item.Description = AppHelper.Translate(570, ResourceStrings.LookupString(57110))
	End Sub


	Public Sub ComputeElementStresses(ByRef xCoords() As Double, ByRef yCoords() As Double, ByRef unitWeight As Double, ByRef layer As ReportUtilities.SoilLayer, ByRef item As ReportUtilities.ProfileItem, ByRef area As Double)
		Dim pointY As Double
		Dim centroidX As Single
		Dim centroidY As Single
		Dim areaValue As Single
		Dim isLegendShown As Boolean
		Dim weight As Double
		Dim pointX As Double

		' ComputeCentroid resets area before summing, so the incoming value has no effect. The
		' absolute polygon area is written back to the caller.
		areaValue = CSng(area)
		ComputeCentroid(xCoords, yCoords, areaValue, centroidX, centroidY)
		area = areaValue
		isLegendShown = ReportUtilities.ShowLegend
		' ShowLegend adds 10 to the unit weight. unitWeight 24 and area 2 give 68 instead of 48.
		If isLegendShown Then
			weight = (unitWeight + 10) * area
		Else
			weight = unitWeight * area
		End If
		pointX = centroidX
		pointY = centroidY
		item.Alpha = 0 * layer.Strains(3)
		item.Beta = weight * layer.Strains(3)
		item.Epsilon = 0
		item.Gamma = pointX
		item.Delta = pointY
		item.Kind = 3
		item.Code = ResourceStrings.LookupString(57164)
		item.Description = AppHelper.Translate(556, ResourceStrings.LookupString(57209))
	End Sub

	''' <summary>
	''' Slot 4 is a vertical strip load, multiplier × width × intensity, at half the width. factor ×
	''' 10 is added only when Strains(3) is 0. Multiplier 10, width 2 and intensity 1.5 give 30;
	''' with Strains(3) = 0 and factor 2 the result is 50.
	''' </summary>
	Public Sub ComputeCrossSectionLoads(ByRef width As Double, ByRef intensity As Double, ByRef layer As ReportUtilities.SoilLayer, ByRef item As ReportUtilities.ProfileItem, ByVal factor As Double, ByRef multiplier As Double)
		Dim load As Double
		Dim pointX As Double
		Dim pointY As Double
		Dim extra As Single
		Dim isZero As Boolean

		' A zero multiplier is replaced, and the 10 is written back to the caller through ByRef.
		If multiplier = 0 Then
			multiplier = 10
		End If
		load = multiplier * width * intensity
		extra = 0
		isZero = layer.Strains(3) = 0
		If isZero Then extra = CSng(factor * 10)
		pointX = width / 2
		pointY = 0
		item.Alpha = 0 * layer.Strains(4)
		item.Beta = (load + extra) * layer.Strains(4)
		item.Epsilon = 0
		item.Gamma = pointX
		item.Delta = pointY
		item.Kind = 4
		item.Code = ResourceStrings.LookupString(57170)
		item.Description = AppHelper.Translate(557, ResourceStrings.LookupString(57152))
	End Sub

	Public Sub ComputeWindLoad(ByRef height As Double, ByRef lockedHeight As Double, ByRef extraHeight As Double, ByRef layer As ReportUtilities.SoilLayer, ByRef item As ReportUtilities.ProfileItem, Optional ByRef pressure As Double = 10)
		Dim pointX As Double
		Dim pointY As Double
		Dim load As Double
		Dim topPressure As Object
		Dim bottomPressure As Object

		' With ShowLegend the load is a trapezoid. Otherwise, with IsLocked, it is a triangle over
		' lockedHeight. When neither applies, load and point stay 0.
		If ReportUtilities.ShowLegend Then
			pointX = 0
			pointY = 0.3333333333333333 * (height + extraHeight)
			load = 0.5 * pressure * (height + extraHeight) ^ 2 * layer.Strains(5)
			' Pressure runs from pressure × extraHeight at the top to pressure × (height +
			' extraHeight) at the bottom of height.
			topPressure = pressure * extraHeight
			bottomPressure = pressure * (height + extraHeight)
			load = (topPressure + bottomPressure) * height / 2
			' Measured from the base: the rectangle acts at h/2 and the triangle at h/3. Pressure
			' 10, height 3 and extra 1 give top 10, bottom 40, load 75 and pointY (45 + 45) / 75 =
			' 1.2.
			pointY = (topPressure * height * height / 2 + (bottomPressure - topPressure) * height / 2 * height / 3) / (topPressure * height + (bottomPressure - topPressure) * height * 0.5)
		ElseIf ReportUtilities.IsLocked Then
			pointX = 0
			' lockedHeight 3 with pressure 10 gives 45 acting at 1.
			pointY = 0.3333333333333333 * lockedHeight
			load = 0.5 * pressure * lockedHeight ^ 2
		End If
		item.Alpha = load * layer.Strains(5)
		item.Beta = 0 * layer.Strains(5)
		item.Epsilon = 0
		item.Gamma = pointX
		item.Delta = pointY
		item.Kind = 5
		item.Code = ResourceStrings.LookupString(57022)
		item.Description = AppHelper.Translate(558, ResourceStrings.LookupString(57175))
	End Sub

	Public Sub ComputeSnowLoad(ByRef kh As Double, ByRef kv As Double, ByRef phi As Double, ByRef phiLower As Double, ByRef slope As Double, ByRef slopeLower As Double, ByRef gamma As Double, ByRef gammaLower As Double,
				  ByRef height As Double, ByRef heightLower As Double, ByRef layer As ReportUtilities.SoilLayer, ByRef activeItem As ReportUtilities.ProfileItem, ByRef passiveItem As ReportUtilities.ProfileItem, ByRef surcharge As Double, ByRef seismicParameter As Double,
				  ByRef aeCoefficient As Single, ByRef deltaCoefficient As Single)
		Dim theta As Single
		Dim ka As Single
		Dim kae As Single
		Dim kaLower As Single
		Dim kaeLower As Single
		Dim horizontalUpper As Single
		Dim horizontalLower As Single
		Dim verticalUpper As Single
		Dim verticalLower As Single
		Dim pointX As Single
		Dim pointY As Single
		Dim dkLower As Single
		Dim mode As Byte

		' Angle in degrees from kh and kv. kh 0.1 with kv 0 gives about 5.71°.
		theta = CSng(Math.Atan(kh / (1 + kv)) * 180 / 3.141592)
		mode = 0
		kae = CSng(ComputePressureCoefficient(mode, theta, CSng(phi), CSng(referenceAngle), CSng(slope), CSng(seismicParameter)))
		mode = 0
		ka = CSng(ComputePressureCoefficient(mode, 0, CSng(phi), CSng(referenceAngle), CSng(slope), CSng(seismicParameter)))
		' Both coefficients go back to the caller through ByRef. The increment is kae(1 + kv) −
		' ka, and it drives the forces below.
		aeCoefficient = CSng(kae * (1 + kv))
		deltaCoefficient = CSng(kae * (1 + kv) - ka)
		horizontalUpper = CSng(0.5 * gamma * height ^ 2 * deltaCoefficient * Math.Cos(ReportUtilities.ToRadians(slope) + ReportUtilities.ToRadians(referenceAngle)))
		verticalUpper = CSng(0.5 * gamma * height ^ 2 * deltaCoefficient * Math.Sin(ReportUtilities.ToRadians(slope) + ReportUtilities.ToRadians(referenceAngle)))
		mode = 0
		' The lower layer uses angle 0 instead of referenceAngle, as in ComputeElementForces.
		kaeLower = CSng(ComputePressureCoefficient(mode, theta, CSng(phiLower), 0, CSng(slopeLower), CSng(seismicParameter)))
		mode = 0
		kaLower = CSng(ComputePressureCoefficient(mode, 0, CSng(phiLower), 0, CSng(slopeLower), CSng(seismicParameter)))
		dkLower = CSng(kaeLower * (1 + kv) - kaLower)
		horizontalLower = CSng(0.5 * gammaLower * heightLower ^ 2 * dkLower * Math.Cos(ReportUtilities.ToRadians(slopeLower)))
		verticalLower = CSng(0.5 * gammaLower * heightLower ^ 2 * dkLower * Math.Sin(ReportUtilities.ToRadians(slopeLower)))
		pointX = 0
		' surcharge acts as a fraction of the total height: 0.5 over heights 4 and 2 gives 3. Both
		' items share this point.
		pointY = CSng(surcharge * (heightLower + height))

		' Slot 6 holds only the horizontal part and slot 7 only the vertical part.
		activeItem.Alpha = (horizontalUpper + horizontalLower) * layer.Strains(6)
		activeItem.Beta = 0 * layer.Strains(6)
		activeItem.Epsilon = 0
		activeItem.Gamma = pointX
		activeItem.Delta = pointY
		activeItem.Kind = 6
		activeItem.Code = ResourceStrings.LookupString(56990)
		activeItem.Description = AppHelper.Translate(560, ResourceStrings.LookupString(56977))

		passiveItem.Alpha = 0 * layer.Strains(7)
		passiveItem.Beta = (verticalUpper + verticalLower) * layer.Strains(7)
		passiveItem.Epsilon = 0
		passiveItem.Gamma = pointX
		passiveItem.Delta = pointY
		passiveItem.Kind = 7
		passiveItem.Code = ResourceStrings.LookupString(57010)
		passiveItem.Description = AppHelper.Translate(559, ResourceStrings.LookupString(57013))
	End Sub


	Public Sub ComputeSeismicLoad(ByRef waterHeight As Double, ByRef extraHeight As Double, ByRef layer As ReportUtilities.SoilLayer, ByRef item As ReportUtilities.ProfileItem, Optional ByRef unitWeight As Double = 10)
		Dim force As Double
		Dim pointX As Double
		Dim pointY As Double

		' Triangular water pressure. waterHeight 2, extraHeight 1 and unit weight 10 give 45 at
		' height 1, stored with a negative sign.
		force = 0.5 * (waterHeight + extraHeight) ^ 2 * unitWeight
		pointX = 0
		pointY = 0.3333333333333333 * (waterHeight + extraHeight)
		item.Alpha = -force * layer.Strains(8)
		item.Beta = 0 * layer.Strains(8)
		item.Epsilon = 0
		item.Gamma = pointX
		item.Delta = pointY
		item.Kind = 8
		item.Code = ResourceStrings.LookupString(57082)
		item.Description = AppHelper.Translate(561, ResourceStrings.LookupString(57086))
	End Sub

	Public Sub ComputeThermalLoad(ByRef phi As Double, ByRef slope As Double, ByRef unitWeight As Double, ByRef height As Double, ByRef layer As ReportUtilities.SoilLayer, ByRef item As ReportUtilities.ProfileItem, ByVal seismicParameter As Double, ByRef divisor As Double)
		Dim force As Double
		Dim coefficient As Double
		Dim pointX As Double
		Dim pointY As Double
		Dim mode As Byte
		Dim hasDivisor As Boolean

		mode = 1
		' Uses the mode-1 coefficient, with the seismic parameter passed by the caller (0 from
		' ComputeStateArrays).
		coefficient = ComputePressureCoefficient(mode, 0, CSng(phi), 0, CSng(slope), CSng(seismicParameter))
		force = 0.5 * unitWeight * height ^ 2 * coefficient
		pointX = 0
		pointY = 0.3333333333333333 * height
		' A zero divisor means the force is used undivided. Alpha is the negative cosine part and
		' Beta the positive sine part.
		hasDivisor = divisor <> 0
		If hasDivisor Then
			item.Alpha = -force / divisor * Math.Cos(ReportUtilities.ToRadians(slope)) * layer.Strains(9)
			item.Beta = force / divisor * Math.Sin(ReportUtilities.ToRadians(slope)) * layer.Strains(9)
		Else
			item.Alpha = -force * Math.Cos(ReportUtilities.ToRadians(slope)) * layer.Strains(9)
			item.Beta = force * Math.Sin(ReportUtilities.ToRadians(slope)) * layer.Strains(9)
		End If
		item.Epsilon = 0
		item.Gamma = pointX
		item.Delta = pointY
		item.Kind = 9
		item.Code = ResourceStrings.LookupString(57029)
		item.Description = AppHelper.Translate(562, ResourceStrings.LookupString(57049))
	End Sub

	Public Sub ComputeWaveLoad(ByRef kh As Double, ByRef kv As Double, ByRef phi As Double, ByRef slope As Double, ByRef unitWeight As Double, ByRef height As Double, ByRef layer As ReportUtilities.SoilLayer, ByRef activeItem As ReportUtilities.ProfileItem,
				  ByRef passiveItem As ReportUtilities.ProfileItem, ByRef pointXValue As Double, ByRef surcharge As Double, ByVal seismicParameter As Double)
		Dim kae As Double
		Dim ka As Double
		Dim deltaK As Double
		Dim force As Double
		Dim theta As Double
		Dim pointX As Double
		Dim pointY As Double
		Dim mode As Byte

		' The same angle formula as ComputeSnowLoad. Both coefficients use mode 1 and angle 0.
		theta = Math.Atan(kh / (1 + kv)) * 180 / 3.141592
		mode = 1
		kae = ComputePressureCoefficient(mode, CSng(theta), CSng(phi), 0, CSng(slope), CSng(seismicParameter))
		mode = 1
		ka = ComputePressureCoefficient(mode, 0, CSng(phi), 0, CSng(slope), CSng(seismicParameter))
		deltaK = kae * (1 + kv) - ka
		force = 0.5 * unitWeight * height ^ 2 * deltaK
		pointX = 0
		pointY = surcharge * height

		' The horizontal part goes into slot 10 with a negative sign at height surcharge × height.
		' The vertical part goes into slot 11 at x = pointXValue on the base.
		activeItem.Alpha = -force * Math.Cos(ReportUtilities.ToRadians(slope)) * layer.Strains(10)
		activeItem.Beta = 0 * layer.Strains(10)
		activeItem.Epsilon = 0
		activeItem.Gamma = pointX
		activeItem.Delta = pointY
		activeItem.Kind = 10
		activeItem.Code = ResourceStrings.LookupString(56885)
		activeItem.Description = AppHelper.Translate(563, ResourceStrings.LookupString(56876))

		pointX = pointXValue
		pointY = 0
		passiveItem.Alpha = 0 * layer.Strains(11)
		passiveItem.Beta = force * Math.Sin(ReportUtilities.ToRadians(slope)) * layer.Strains(11)
		passiveItem.Epsilon = 0
		passiveItem.Gamma = pointX
		passiveItem.Delta = pointY
		passiveItem.Kind = 11
		passiveItem.Code = ResourceStrings.LookupString(56840)
		passiveItem.Description = AppHelper.Translate(564, ResourceStrings.LookupString(56835))
	End Sub

	Public Sub ComputeCurrentLoad(ByRef pressure As Double, ByRef thickness As Double, ByRef layer As ReportUtilities.SoilLayer, ByRef baseLevel As Double, ByRef item As ReportUtilities.ProfileItem, Optional ByRef factor As Double = 10)
		Dim force As Double
		Dim pointX As Double
		Dim pointY As Double

		' pressure 5, thickness 2 and factor 10 give a vertical 100 at baseLevel + 1.
		force = pressure * thickness * factor
		pointX = baseLevel + thickness / 2
		pointY = 0
		item.Alpha = 0 * layer.Strains(13)
		item.Beta = force * layer.Strains(13)
		item.Epsilon = 0
		item.Gamma = pointX
		item.Delta = pointY
		item.Kind = 13
		item.Code = ResourceStrings.LookupString(56899)
		item.Description = AppHelper.Translate(566, ResourceStrings.LookupString(56944))
	End Sub

	Public Sub LoadModelDefaults(ByRef mode As Short)
		Dim index As Short

		' Only mode 1 does anything; other modes leave Model as it was.
		If mode = 1 Then
			Model.Area = 0
			Model.Inertia = 0
			Model.Length = 0
			Model.Width = 0
			Model.Height = 0
			ReDim Model.Layers(1)
			Model.Layers(1).Initialize()
			Model.Layers(1).LayerName = ResourceStrings.LookupString(56896)
			' Strains 1 to 13 match the slot numbers. Setting them to 1 leaves every slot's force
			' unscaled.
			ReDim Model.Layers(1).Strains(13)
			For index = 1 To UBound(Model.Layers(1).Strains)
				Model.Layers(1).Strains(index) = 1
			Next
			' The upper bound comes from Initialize. Factors of 1 make both copy routines pass
			' values through unchanged.
			For index = 1 To UBound(Model.Layers(1).Stresses)
				Model.Layers(1).Stresses(index) = 1
			Next
			Model.Layers(1).LayerNumber = 1

			ReDim Model.Nodes(13)
			' ProfileItems has only index 0, so nothing is appended from it. Records and Members
			' get two entries each, as the routines reading index 2 need.
			ReDim Model.ProfileItems(0)
			ReDim Model.Records(2)
			ReDim Model.Members(2)
			Model.Records(1).Label = AppHelper.Translate(567, ResourceStrings.LookupString(56915))
			Model.Records(2).Label = AppHelper.Translate(568, ResourceStrings.LookupString(55720))
			Model.Members(1).Label = AppHelper.Translate(567, ResourceStrings.LookupString(56915))
			Model.Members(2).Label = AppHelper.Translate(568, ResourceStrings.LookupString(55720))
			For index = 1 To UBound(Model.Nodes)
				Model.Nodes(index).Alpha = 0
				Model.Nodes(index).Beta = 0
				' Kind is set equal to the slot number.
				Model.Nodes(index).Kind = index
				Model.Nodes(index).Epsilon = 0
				Model.Nodes(index).Gamma = 0
				Model.Nodes(index).Delta = 0
			Next

			Model.Nodes(1).Code = CStr(1)
			Model.Nodes(1).Description = AppHelper.Translate(569, ResourceStrings.LookupString(55592))
			Model.Nodes(2).Code = CStr(2)
			Model.Nodes(2).Description = AppHelper.Translate(570, ResourceStrings.LookupString(55625))
			Model.Nodes(3).Code = CStr(3)
			Model.Nodes(3).Description = AppHelper.Translate(571, ResourceStrings.LookupString(55654))
			Model.Nodes(4).Code = CStr(4)
			Model.Nodes(4).Description = AppHelper.Translate(572, ResourceStrings.LookupString(55572))
			Model.Nodes(5).Code = CStr(5)
			Model.Nodes(5).Description = AppHelper.Translate(573, ResourceStrings.LookupString(55701))
			Model.Nodes(6).Code = CStr(6)
			Model.Nodes(6).Description = AppHelper.Translate(574, ResourceStrings.LookupString(55717))
			Model.Nodes(7).Code = CStr(7)
			Model.Nodes(7).Description = AppHelper.Translate(575, ResourceStrings.LookupString(55644))
			Model.Nodes(8).Code = CStr(8)
			Model.Nodes(8).Description = AppHelper.Translate(576, ResourceStrings.LookupString(55694))
			Model.Nodes(9).Code = CStr(9)
			Model.Nodes(9).Description = AppHelper.Translate(577, ResourceStrings.LookupString(55749))
			Model.Nodes(10).Code = CStr(10)
			Model.Nodes(10).Description = AppHelper.Translate(578, ResourceStrings.LookupString(55555))
			Model.Nodes(11).Code = CStr(11)
			Model.Nodes(11).Description = AppHelper.Translate(579, ResourceStrings.LookupString(55804))
			Model.Nodes(12).Code = CStr(12)
			Model.Nodes(12).Description = AppHelper.Translate(580, ResourceStrings.LookupString(55611))
			Model.Nodes(13).Code = CStr(13)
			Model.Nodes(13).Description = AppHelper.Translate(581, ResourceStrings.LookupString(55461))
		End If
	End Sub


	Public Sub InitializePaths()
		ReportUtilities.ShowGrid = False
		ReportUtilities.ProjectName = ""
		' The output folder is the resource path appended to the application directory.
		ReportUtilities.OutputFolder = My.Application.Info.DirectoryPath & ResourceStrings.LookupString(55472)
	End Sub

	Public Function CalculateInterpolation(ByRef ratio As Double, ByRef value As Double) As Double
		Dim scaled As Double

		' For ratio below 1 the result is value + 10 × ratio: ratio 0.25 and value 6 give 0.8
		' scaled and 8.5 returned. For ratio 1 or more, scaled stays 0 and the result is 10 ×
		' ratio.
		If 1 - ratio > 0 Then
			scaled = value / (1 - ratio) / 10
		End If

		Return (1 - ratio) * scaled * 10 + ratio * 10
	End Function

	''' <summary>
	''' Totals the thrusts and weights of the points from layerIndex down. horizontalForce and
	''' verticalForce start at 0, but moment is added onto whatever the caller passes in.
	''' </summary>
	Private Sub ComputeLayerThrust(ByRef layerIndex As Short, ByRef unitWeight As Double, ByRef phi As Double, ByRef slope As Double, ByRef surchargeWeight As Double, ByRef phiLower As Double, ByRef slopeLower As Double, ByRef horizontalForce As Double, ByRef verticalForce As Double, ByRef moment As Double, ByRef layer As ReportUtilities.SoilLayer, Optional ByRef waterWeight As Double = 10)
		Dim index As Short
		Dim totalDepth As Double
		Dim force As Double
		Dim arm As Double
		Dim topDepth As Double
		Dim bottomDepth As Double
		Dim pressureBottom As Double
		Dim pressureTop As Double
		Dim ka As Double
		Dim kae As Double
		Dim dka As Double
		Dim kaLower As Double
		Dim kaeLower As Double
		Dim dkaLower As Double
		Dim kpLower As Double
		Dim kpeLower As Double
		Dim dkpLower As Double
		Dim theta As Double
		Dim kh As Double
		Dim kv As Double
		Dim mode As Byte
		Dim lastIndex As Short
		Dim rectangularForce As Double
		Dim triangularForce As Double
		Dim triangularArm As Double
		Dim rectangularArm As Double
		Dim weights(,) As Double
		Dim totalWeight As Double
		Dim totalMoment As Double
		Dim centroidLevel As Double
		Dim shift As Double
		Dim weight As Double

		horizontalForce = 0
		verticalForce = 0
		topDepth = 0
		bottomDepth = 0
		' The seismic angle comes from Model.Length and Model.Width. Every coefficient call here
		' passes 0 as the seismic parameter.
		kh = Model.Length
		kv = Model.Width
		theta = Math.Atan(kh / (1 + kv)) * 180 / 3.141592
		mode = 0
		ka = ComputePressureCoefficient(mode, 0, CSng(phi), 0, CSng(slope), 0)
		mode = 0
		kae = ComputePressureCoefficient(mode, CSng(theta), CSng(phi), 0, CSng(slope), 0)
		mode = 0
		kaLower = ComputePressureCoefficient(mode, 0, CSng(phiLower), 0, CSng(slopeLower), 0)
		mode = 0
		kaeLower = ComputePressureCoefficient(mode, CSng(theta), CSng(phiLower), 0, CSng(slopeLower), 0)
		mode = 1
		kpLower = ComputePressureCoefficient(mode, 0, CSng(phiLower), 0, CSng(slopeLower), 0)
		mode = 1
		kpeLower = ComputePressureCoefficient(mode, CSng(theta), CSng(phiLower), 0, CSng(slopeLower), 0)
		dka = kae * (1 + kv) - ka
		dkaLower = kaeLower * (1 + kv) - kaLower
		dkpLower = kpeLower * (1 + kv) - kpLower

		With ReportUtilities.ProjectInfo.Surface
			lastIndex = CShort(UBound(.Points))
			' Depths are cumulative bhz from the top; totalDepth covers all points.
			For index = 1 To lastIndex
				totalDepth += .Points(index).Segment.bhz
			Next

			' When layerIndex is at or below PointCount, there is a single triangle from the depth
			' of layerIndex. With bhz 2, 3, 4 and layerIndex 2, the top is 5 and the thickness 4,
			' so the force is γ·4·ka·4/2 with arm 4/3.
			If .PointCount <= layerIndex Then
				For index = 1 To layerIndex
					topDepth += .Points(index).Segment.bhz
				Next
				bottomDepth = totalDepth
				pressureBottom = unitWeight * (totalDepth - topDepth) * ka
				pressureTop = 0
				force = (pressureBottom - pressureTop) * (bottomDepth - topDepth) / 2
				arm = 0.3333333333333333 * (bottomDepth - topDepth)
				horizontalForce = horizontalForce + force * layer.Strains(2) * Math.Cos(ReportUtilities.ToRadians(slope))
				verticalForce = verticalForce + force * layer.Strains(2) * Math.Sin(ReportUtilities.ToRadians(slope))
				moment = moment + force * layer.Strains(2) * Math.Cos(ReportUtilities.ToRadians(slope)) * arm
			Else
				' Otherwise the part below PointCount is a triangle whose arm is shifted up by the
				' depth of the points through layerIndex. With bhz 2, 3, 4, PointCount 2 and
				' layerIndex 1, the arm is 4/3 + 5 − 2 ≈ 4.33.
				topDepth = 0
				For index = 1 To CShort(.PointCount)
					topDepth += .Points(index).Segment.bhz
				Next
				bottomDepth = totalDepth
				pressureBottom = unitWeight * (bottomDepth - topDepth) * ka
				pressureTop = 0
				force = (bottomDepth - topDepth) * (pressureBottom - pressureTop) / 2
				arm = 0.3333333333333333 * (bottomDepth - topDepth) + topDepth
				For index = 1 To layerIndex
					arm -= .Points(index).Segment.bhz
				Next
				horizontalForce = horizontalForce + force * layer.Strains(2) * Math.Cos(ReportUtilities.ToRadians(slope))
				verticalForce = verticalForce + force * layer.Strains(2) * Math.Sin(ReportUtilities.ToRadians(slope))
				moment = moment + force * layer.Strains(2) * Math.Cos(ReportUtilities.ToRadians(slope)) * arm
				' The band between layerIndex and PointCount gets a rectangle from the weight
				' below it plus a triangle from surchargeWeight. The arm is their combined
				' centroid, kept from the previous value when the force is zero.
				bottomDepth = topDepth
				topDepth = 0
				For index = 1 To layerIndex
					topDepth += .Points(index).Segment.bhz
				Next
				pressureTop = unitWeight * (totalDepth - bottomDepth) * kaLower
				pressureBottom = pressureTop + surchargeWeight * (bottomDepth - topDepth) * kaLower
				triangularForce = (pressureBottom - pressureTop) * (bottomDepth - topDepth) / 2
				triangularArm = (bottomDepth - topDepth) / 3
				rectangularForce = pressureTop * (bottomDepth - topDepth)
				rectangularArm = (bottomDepth - topDepth) / 2
				force = triangularForce + rectangularForce
				If force <> 0 Then arm = (triangularForce * triangularArm + rectangularForce * rectangularArm) / force
				horizontalForce = horizontalForce + force * layer.Strains(2) * Math.Cos(ReportUtilities.ToRadians(slopeLower))
				verticalForce = verticalForce + force * layer.Strains(2) * Math.Sin(ReportUtilities.ToRadians(slopeLower))
				moment = moment + force * layer.Strains(2) * Math.Cos(ReportUtilities.ToRadians(slopeLower)) * arm
			End If

			' With ShowLegend, a water triangle below layerIndex uses ka and Strains(5) and adds
			' to the horizontal force only.
			If ReportUtilities.ShowLegend Then
				topDepth = 0
				bottomDepth = totalDepth
				For index = 1 To layerIndex
					topDepth += .Points(index).Segment.bhz
				Next
				pressureBottom = waterWeight * (bottomDepth - topDepth) * ka
				pressureTop = 0
				force = (pressureBottom - pressureTop) * (bottomDepth - topDepth) / 2
				arm = (bottomDepth - topDepth) / 3
				horizontalForce = horizontalForce + force * layer.Strains(5)
				moment = moment + force * layer.Strains(5) * arm
			End If

			' The seismic increment uses the same split with dka and dkaLower, scaled by
			' Strains(6). Here the arm is Model.Height × thickness.
			If .PointCount <= layerIndex Then
				topDepth = 0
				For index = 1 To layerIndex
					topDepth += .Points(index).Segment.bhz
				Next
				bottomDepth = totalDepth
				pressureTop = unitWeight * (bottomDepth - topDepth) * dka
				pressureBottom = 0
				force = (pressureTop - pressureBottom) * (bottomDepth - topDepth) / 2
				arm = (bottomDepth - topDepth) * Model.Height
				horizontalForce = horizontalForce + force * layer.Strains(6) * Math.Cos(ReportUtilities.ToRadians(slope))
				verticalForce = verticalForce + force * layer.Strains(6) * Math.Sin(ReportUtilities.ToRadians(slope))
				moment = moment + force * layer.Strains(6) * Math.Cos(ReportUtilities.ToRadians(slope)) * arm
			Else
				topDepth = 0
				For index = 1 To CShort(.PointCount)
					topDepth += .Points(index).Segment.bhz
				Next
				bottomDepth = totalDepth
				pressureTop = unitWeight * (bottomDepth - topDepth) * dka
				pressureBottom = 0
				force = (pressureTop - pressureBottom) * (bottomDepth - topDepth) / 2
				arm = Model.Height * (bottomDepth - topDepth) + topDepth
				For index = 1 To layerIndex
					arm -= .Points(index).Segment.bhz
				Next
				horizontalForce = horizontalForce + force * layer.Strains(6) * Math.Cos(ReportUtilities.ToRadians(slope))
				verticalForce = verticalForce + force * layer.Strains(6) * Math.Sin(ReportUtilities.ToRadians(slope))
				moment = moment + force * layer.Strains(6) * Math.Cos(ReportUtilities.ToRadians(slope)) * arm
				bottomDepth = topDepth
				topDepth = 0
				For index = 1 To layerIndex
					topDepth += .Points(index).Segment.bhz
				Next
				pressureTop = unitWeight * (totalDepth - bottomDepth) * dkaLower
				pressureBottom = pressureTop + surchargeWeight * (bottomDepth - topDepth) * dkaLower
				triangularForce = (pressureTop - pressureBottom) * (bottomDepth - topDepth) / 2
				triangularArm = (bottomDepth - topDepth) / 3
				rectangularForce = pressureBottom * (bottomDepth - topDepth)
				rectangularArm = (bottomDepth - topDepth) / 2
				force = triangularForce + rectangularForce
				arm = 0
				If force <> 0 Then arm = (triangularForce * triangularArm + rectangularForce * rectangularArm) / force
				horizontalForce = horizontalForce + force * layer.Strains(6) * Math.Cos(ReportUtilities.ToRadians(slopeLower))
				verticalForce = verticalForce + force * layer.Strains(6) * Math.Sin(ReportUtilities.ToRadians(slopeLower))
				moment = moment + force * layer.Strains(6) * Math.Cos(ReportUtilities.ToRadians(slopeLower)) * arm
			End If

			' Row 1 holds bhy × bhz × bib × Level and row 2 the mid-height level. Only points from
			' layerIndex to the last are filled; the others stay 0 and add nothing to the sums.
			ReDim weights(2, UBound(.Points))
			For index = CShort(UBound(.Points)) To layerIndex Step -1
				weight = 0
				weight += .Points(index).Segment.bhy * .Points(index).Segment.bhz * .Points(index).Segment.bib * .Points(index).Level
				weights(1, index) = weight
				weights(2, index) = .Points(index).Elevation + .Points(index).Segment.bhy * .Points(index).Level / 2
			Next
			totalWeight = 0
			totalMoment = 0
			For index = 1 To UBound(weights, 2)
				totalWeight += weights(1, index)
				totalMoment += weights(1, index) * weights(2, index)
			Next
			' The weighted mean level is shifted relative to the mid-height of the layerIndex
			' point. A zero total weight makes it NaN.
			centroidLevel = totalMoment / totalWeight
			shift = centroidLevel - (.Points(layerIndex).Elevation + .Points(layerIndex).Segment.bhy * .Points(layerIndex).Level / 2)
			totalMoment += totalWeight * shift
			verticalForce = verticalForce + totalWeight * layer.Strains(1)
			moment = moment + totalMoment * layer.Strains(1)
		End With
	End Sub

	Public Sub ComputeRatio(ByRef denominator As Double, ByRef numerator As Double)
		Dim ratio As Double

		' A zero denominator shows a translated message instead of dividing.
		If denominator <> 0 Then
			ratio = numerator / denominator
		Else
			MsgBox(AppHelper.Translate(608, ResourceStrings.LookupString(54476)), MsgBoxStyle.OkOnly)
		End If
	End Sub

	''' <summary>
	''' values(1..12) holds phi in degrees, gammaBelow, cohesion, depth, gammaAbove, width, length,
	''' both eccentricities, horizontal and vertical load, and the water flag. values(13) and (14)
	''' receive the effective sizes, and values(15..18) the capacity terms.
	''' </summary>
	Public Sub ComputeCoefficients(ByRef values() As Double, ByRef capacity As Double, ByRef nq As Double, ByRef nGamma As Double, ByRef nc As Double, ByRef sq As Double, ByRef sc As Double, ByRef sGamma As Double, ByRef iq As Double, ByRef ic As Double, ByRef iGamma As Double, ByRef effectiveWidth As Double)
		Dim termGamma As Double
		Dim termQ As Double
		Dim loadAngle As Double
		Dim mB As Double
		Dim length As Double
		Dim verticalLoad As Double
		Dim eccentricityL As Double
		Dim width As Double
		Dim foundationDepth As Double
		Dim gammaBelow As Double
		Dim loadRatio As Double
		Dim phi As Double
		Dim cohesion As Double
		Dim gammaAbove As Double
		Dim eccentricityB As Double
		Dim horizontalLoad As Double
		Dim waterFlag As Double
		Dim mL As Double
		Dim exponentM As Double
		Dim termC As Double
		Dim termWater As Double
		Dim shortSide As Double
		Dim phiRadians As Double
		Dim effectiveLength As Double
		Dim tanTerm As Double
		Dim longSide As Double
		Dim canIncline As Boolean

		phi = values(1)
		gammaBelow = values(2)
		cohesion = values(3)
		foundationDepth = values(4)
		gammaAbove = values(5)
		width = values(6)
		length = values(7)
		eccentricityB = Math.Abs(values(8))
		eccentricityL = Math.Abs(values(9))
		horizontalLoad = Math.Abs(values(10))
		verticalLoad = Math.Abs(values(11))
		waterFlag = values(12)
		capacity = 0
		nq = 0
		nGamma = 0
		nc = 0
		sq = 0
		sc = 0
		sGamma = 0
		iq = 0
		ic = 0
		iGamma = 0
		effectiveWidth = 0
		effectiveLength = 0
		' A zero vertical load leaves every output at 0 and does not touch values(13..18).
		If verticalLoad = 0 Then Exit Sub

		phiRadians = Pi * phi / 180
		nc = 5.1415926535
		nq = 1
		nGamma = 0
		' φ 30 gives nq = e^(π·0.577) × 3 ≈ 18.40, nc = 17.40 / 0.577 ≈ 30.14 and nGamma = 2 ×
		' 19.40 × 0.577 ≈ 22.40. For φ ≤ 0 the starting values are kept.
		If phi > 0 Then
			tanTerm = Math.Tan(0.785398163375 + phiRadians / 2) ^ 2
			nq = Math.Exp(Pi * Math.Tan(phiRadians)) * tanTerm
			If phiRadians = 0 Then
				nc = 5.1415926535
			Else
				nc = (nq - 1) * 1 / Math.Tan(phiRadians)
			End If
			nGamma = 2 * (1 + nq) * Math.Tan(phiRadians)
		End If

		' Each side loses twice its eccentricity: width 3 with eccentricityB 0.5 gives 2. These
		' are stored before being clamped at 0.
		effectiveWidth = width - 2 * eccentricityB
		effectiveLength = length - 2 * eccentricityL
		values(13) = effectiveWidth
		values(14) = effectiveLength
		sq = 1
		sGamma = 1
		sc = 1
		If length > 0 Then
			If effectiveWidth < 0 Then effectiveWidth = 0
			If effectiveLength < 0 Then effectiveLength = 0
			shortSide = effectiveWidth
			longSide = effectiveLength
			' ClampRange is called with the pair when the long side is the smaller one.
			If longSide < shortSide Then ReportUtilities.ClampRange(shortSide, longSide)
			If longSide > 0 Then
				' shortSide 2, longSide 4 and φ 30 give sq ≈ 1.289, sGamma 0.8 and sc ≈ 1 + 0.5 ×
				' 0.610 ≈ 1.305.
				sq = 1 + shortSide / longSide * Math.Tan(phiRadians)
				sGamma = 1 - 0.4 * shortSide / longSide
				sc = 1 + shortSide / longSide * (nq / nc)
				If phi = 0 Then sc = 1 + 0.2 * shortSide / longSide
			End If
		End If
		' A zero length keeps all shape factors at 1.
		If length = 0 Then
			sq = 1
			sGamma = 1
			sc = 1
		End If

		iq = 1
		iGamma = 1
		ic = 1
		If length > 0 Then
			If effectiveWidth > 0 Then
				If 1 + effectiveLength / effectiveWidth > 0 Then mB = (2 + effectiveLength / effectiveWidth) / (1 + effectiveLength / effectiveWidth)
			End If
			If effectiveLength > 0 Then
				If 1 + effectiveWidth / effectiveLength > 0 Then mL = (2 + effectiveWidth / effectiveLength) / (1 + effectiveWidth / effectiveLength)
			End If
			loadAngle = 1.57079632675
			' At this loadAngle cos² is practically 0 and sin² practically 1, so exponentM is
			' essentially mL. B'/L' 0.5 gives mL = 2.5 / 1.5 ≈ 1.667.
			exponentM = mB * Math.Cos(loadAngle) ^ 2 + mL * Math.Sin(loadAngle) ^ 2
			iq = 1
			iGamma = 1
			ic = 1
			' H 50, V 200 and cohesion 0 give loadRatio 0.75, iq ≈ 0.619 and iGamma ≈ 0.464.
			' Inclination applies only for φ > 0 and a positive ratio.
			loadRatio = 1 - horizontalLoad / (verticalLoad + effectiveWidth * 1 * cohesion / Math.Tan(phiRadians))
			canIncline = phiRadians > 0 And loadRatio > 0
			If canIncline Then
				iq = loadRatio ^ exponentM
				iGamma = loadRatio ^ (exponentM + 1)
				ic = iq - (1 - iq) / (nq - 1)
			End If
		End If
		' A zero length uses exponent 2, and ic is computed from nc·tanφ instead of nq − 1.
		If length = 0 Then
			exponentM = 2
			iq = 1
			iGamma = 1
			ic = 1
			If phiRadians > 0 Then
				iq = (1 - horizontalLoad / (verticalLoad + effectiveWidth * cohesion / Math.Tan(phiRadians))) ^ exponentM
				iGamma = (1 - horizontalLoad / (verticalLoad + effectiveWidth * cohesion / Math.Tan(phiRadians))) ^ (exponentM + 1)
				ic = iq - (1 - iq) / (nc * Math.Tan(phiRadians))
			End If
		End If
		' Both factors are floored at 0.2.
		If iq < 0.2 Then iq = 0.2
		If iGamma < 0.2 Then iGamma = 0.2
		' φ = 0 resets iq and iGamma to 1. With positive cohesion, ic = 1 − 2H / (B'·c·nc).
		If phiRadians = 0 Then
			iq = 1
			iGamma = 1
			If cohesion > 0 Then ic = 1 - 2 * horizontalLoad / (effectiveWidth * cohesion * nc)
		End If

		' Flag 1 lowers both unit weights by 1 and adds the depth as a term. Any flag other than 0
		' or 1 leaves all terms at 0, so the capacity is 0.
		If waterFlag = 0 Then
			termQ = nq * sq * gammaAbove * foundationDepth * iq
			termC = nc * sc * cohesion * ic
			termGamma = nGamma * sGamma * gammaBelow * effectiveWidth / 2 * iGamma
			termWater = 0
		End If
		If waterFlag = 1 Then
			termQ = nq * sq * (gammaAbove - 1) * foundationDepth * iq
			termC = nc * sc * cohesion * ic
			termGamma = nGamma * sGamma * (gammaBelow - 1) * effectiveWidth / 2 * iGamma
			termWater = 1 * foundationDepth
		End If
		values(15) = termQ
		values(16) = termC
		values(17) = termGamma
		values(18) = termWater
		capacity = termQ + termC + termGamma + termWater
	End Sub

	''' <summary>
	''' Applies the shoelace sum to consecutive pairs from index 1 to the last. The polygon must
	''' repeat its first point at the end, because there is no wrap-around; index 0 is ignored. A
	''' zero area leaves the centroid arguments as passed. The area is returned as an absolute
	''' value, while the centroid uses the signed area and so works for either vertex order.
	''' </summary>
	Public Sub ComputeCentroid(ByRef xCoords() As Double, ByRef yCoords() As Double, ByRef area As Single, ByRef centroidX As Single, ByRef centroidY As Single)
		Dim partialArea As Single
		Dim xMoment As Single
		Dim yMoment As Single
		Dim index As Short
		Dim lastIndex As Short

		area = 0
		yMoment = 0
		xMoment = 0
		lastIndex = CShort(UBound(xCoords) - 1)
		For index = 1 To lastIndex
			' The square (0,0), (2,0), (2,2), (0,2), (0,0) gives partial areas 0, 2, 2, 0, so the
			' area is 4. Both moments are 4, so the centroid is (1, 1).
			partialArea = CSng((-xCoords(index + 1) * yCoords(index) + xCoords(index) * yCoords(index + 1)) / 2)
			area = area + partialArea
			xMoment = CSng(xMoment + partialArea * (xCoords(index) + xCoords(index + 1)) / 3)
			yMoment = CSng(yMoment + partialArea * (yCoords(index) + yCoords(index + 1)) / 3)
		Next
		If area <> 0 Then
			centroidX = xMoment / area
			centroidY = yMoment / area
		End If
		area = Math.Abs(area)
	End Sub
End Module
