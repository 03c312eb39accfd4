''' <summary>
''' Converts geographic positions between several notations and projections: compact
''' degree-minute-second strings (optional sign plus DDDMMSS), dotted strings using the S_p
''' separator, decimal degrees, radians, integer metre ordinates, and UTM grid coordinates. The
''' string helpers chain together, so PaddedGmsToGrd runs PaddedGmsToGms and then GmsToGrd, and
''' GrdToPaddedGms runs GrdToGms and then GmsToPaddedGms. The validators reuse these parsers.
''' LLtoUTM, UTMtoLL and ListaRefEllipsoid share the EllipsoidT table and fill it on first use, when
''' entry 1 still has no name. The ellipsoid index passed to the UTM routines is the table position,
''' 1 to 23.
''' </summary>
Public Class GeoConverter
    ''' <summary>
    ''' Table of reference ellipsoids filled in slots 1 to 23 by Ellipsoid. Slot 0 is never filled,
    ''' so its radius and eccentricity stay zero.
    ''' </summary>
    Private EllipsoidT(23) As Ellipsoid_Type
    ''' <summary>
    ''' One ellipsoid: a display name, the semi-major axis in metres and the first eccentricity
    ''' squared, all read by the UTM formulas.
    ''' </summary>
    Private Structure Ellipsoid_Type
        Dim Name As String
        Dim EquatorialRadius As Double
        Dim EccentricitySquared As Double
    End Structure
    'Riferimenti liberi
    Private Const PI = 3.14159265358979
    ''' <summary>
    ''' Quarter turn used by the Mercator ordinate ln(tan(pi/4 + lat/2)) and by its inverse.
    ''' </summary>
    Private Const FOURTHPI = PI / 4
    Private Const deg2rad = PI / 180
    Private Const rad2deg = 180 / PI
    ''' <summary>
    ''' Scale factor that multiplies both easting and northing in LLtoUTM and is divided out again
    ''' in UTMtoLL; 0.9996 is the standard UTM central-meridian scale.
    ''' </summary>
    Private Const k0 = 0.9996
    Private Const GRD_TO_RAD = PI / 180
    Private Const RAD_TO_GRD = 180 / PI
    Private Const R_TERRA = 3437.746770784943 'R Terra in NM
    ''' <summary>
    ''' Metres per minute of arc for the linear longitude ordinate, so one degree becomes 60 *
    ''' 1849.104 = 110946.24 metres.
    ''' </summary>
    Private Const NM_TO_M = 1849.104 'in Metri
    ''' <summary>
    ''' Scales the Mercator latitude ordinate in LatGrdToMm and LatGmsToMm and is divided out in
    ''' LatMmToGrd and LatMmToGms, so those pairs invert each other.
    ''' </summary>
    Private Const R_TERRA_M = 6356751.304845521 'R Terra in metri
    ''' <summary>
    ''' Separator between degrees, minutes and seconds in the dotted format that GmsToPaddedGms
    ''' builds and that IsLatGms_p and IsLngGms_p check.
    ''' </summary>
    Private Const S_p = "." 'Separatore dei gradi sottomultiplo

    Function GrdToRad(ByVal LLGrd As Single) As Single 'conversion from Grd to Rad
        ' Works in Single precision, so results carry about seven significant digits.
        GrdToRad = LLGrd * GRD_TO_RAD
    End Function

    Function LatGrdToMm(ByVal LatGrd As Single) As Long 'conversion from Grd to Mm
        Dim It As Double 'variabile temporanea

        ' Half-angle form of the Mercator ordinate. Latitude 0 gives pi/4, whose tangent is 1 and
        ' whose logarithm is 0, so the equator maps to 0.
        It = FOURTHPI + LatGrd * GRD_TO_RAD / 2

        ' The clamp keeps the angle strictly between 0 and pi/2 so Tan stays finite and Log gets a
        ' positive argument. At plus or minus 90 degrees the ordinate is capped instead of going
        ' infinite.
        If It >= PI / 2 Then
            It = PI / 2 - 0.000001
        ElseIf It <= 0.000001 Then
            It = 0.000001
        End If

        It = Math.Log(Math.Tan(It))
        ' Assigning the Double to the Long result rounds it to the nearest whole metre.
        LatGrdToMm = It * R_TERRA_M

    End Function

    Function LatGmsToMm(ByVal LatGms As String) As Long 'conversion from Gms to Mm
        Dim It As Double 'variabile temporanea

        ' Same clamped Mercator ordinate as LatGrdToMm, except that the latitude is parsed from a
        ' compact DDDMMSS string by GmsToRad.
        It = FOURTHPI + GmsToRad(LatGms) / 2

        If It >= PI / 2 Then
            It = PI / 2 - 0.000001
        ElseIf It <= 0.000001 Then
            It = 0.000001
        End If

        It = Math.Log(Math.Tan(It))
        LatGmsToMm = It * R_TERRA_M

    End Function

    Function GmsToRad(ByVal LLGms As String) As Single
        Dim I_Num As Boolean, If1 As Single, If2 As Single, If3 As Single

        ' An optional leading hemisphere letter or sign is stripped. W, S and minus make the
        ' result negative; any other first character is kept and read as a digit.
        Select Case UCase(Left(LLGms, 1))
            Case "W", "S", "-"
                LLGms = Mid(LLGms, 2) : I_Num = True
            Case "E", "N", "+"
                LLGms = Mid(LLGms, 2) : I_Num = False
            Case Else
                I_Num = False
        End Select

        ' Left-pads to exactly seven characters in DDDMMSS form, so "453015" becomes "0453015" and
        ' yields 45, 30 and 15. Longer input keeps only its last seven characters.
        LLGms = Right("0000000" & LLGms, 7)
        ' The string slices convert implicitly to Single, and text that is not numeric raises an
        ' InvalidCastException.
        If1 = Mid(LLGms, 1, 3)
        If2 = Mid(LLGms, 4, 2)
        If3 = Mid(LLGms, 6, 2)

        ' Example: 45, 30 and 15 give 45.504167 degrees, about 0.7942 radians.
        GmsToRad = (If1 + If2 / 60 + If3 / 3600) * GRD_TO_RAD

        If I_Num Then GmsToRad = -GmsToRad

    End Function

    Function LatMmToGms(ByVal LatMm As Long) As String

        Dim LatRad As Double
        ' Undoes the scaling by R_TERRA_M applied in LatGrdToMm.
        LatRad = LatMm / R_TERRA_M

        ' Inverse Mercator: 2*(atan(exp(y)) - pi/4) recovers the latitude in radians, and y = 0
        ' gives 0.
        LatMmToGms = RadToGms(2 * (Math.Atan(Math.Exp(LatRad)) - FOURTHPI))

    End Function

    Function RadToGms(ByVal LLRad As Single) As String
        ' Goes through degrees because GrdToGms is what splits a value into degrees, minutes and
        ' seconds.
        RadToGms = GrdToGms(LLRad * RAD_TO_GRD)

    End Function

    Function RadToGrd(ByVal LLRad As Single) As Single
        RadToGrd = LLRad * RAD_TO_GRD

    End Function

    Function LatMmToGrd(ByVal LatMm As Long) As Single

        Dim LatRad As Double
        LatRad = LatMm / R_TERRA_M

        ' Same inverse Mercator formula as LatMmToGms, returned as decimal degrees instead of a
        ' string.
        LatMmToGrd = 2 * (Math.Atan(Math.Exp(LatRad)) - FOURTHPI) * RAD_TO_GRD

    End Function

    Function LngGrdToMm(ByVal LngGrd As Single) As Long 'conversion from Grd to Mm
        ' The longitude ordinate is linear, not Mercator: degrees times 60 minutes times NM_TO_M.
        ' So 10 degrees gives 1109462.4, stored as 1109462.
        LngGrdToMm = LngGrd * 60 * NM_TO_M

    End Function

    Function LngGmsToMm(ByVal LatGms As String) As Long 'conversion from Gms to Mm
        ' Parses the DDDMMSS string with GmsToGrd, then applies the same linear scale as
        ' LngGrdToMm.
        LngGmsToMm = GmsToGrd(LatGms) * 60 * NM_TO_M

    End Function

    Function LngMmToGms(ByVal LngMm As Long) As String
        ' Divides by the same metres-per-degree factor as LngGrdToMm, then formats the result with
        ' GrdToGms.
        LngMmToGms = GrdToGms(CSng(LngMm) / (60 * NM_TO_M))

    End Function

    Function LngMmToGrd(ByVal LngMm As Long) As Single
        LngMmToGrd = CSng(LngMm) / (60 * NM_TO_M)

    End Function

    Function GmsToGrd(ByVal LLGms As String) As Single
        Dim I_Num As Boolean, If1 As Single, If2 As Single, If3 As Single

        Select Case UCase(Left(LLGms, 1))
            Case "W", "S", "-"
                LLGms = Mid(LLGms, 2) : I_Num = True
            Case "E", "N", "+"
                LLGms = Mid(LLGms, 2) : I_Num = False
            Case Else
                I_Num = False
        End Select

        LLGms = Right("0000000" & LLGms, 7)
        If1 = Mid(LLGms, 1, 3)
        If2 = Mid(LLGms, 4, 2)
        If3 = Mid(LLGms, 6, 2)

        ' Uses the same sign handling and seven-character parsing as GmsToRad but returns decimal
        ' degrees. For example, "S0453015" gives -45.504167.
        GmsToGrd = If1 + If2 / 60 + If3 / 3600

        If I_Num Then GmsToGrd = -GmsToGrd

    End Function

    'Controllo della validità del dato Lat-Long  in gradi-primi-secondi con separatore
    Function IsLatGms_p(ByVal LatGms_p As String) As Boolean

        ' Any runtime error below jumps to L0, where a nonzero Err.Number makes the result False.
        ' Examples are CInt on text that is not digits, or Left with a negative length on a string
        ' that is too short.
        On Error GoTo L0
        Dim I_Sign As String


        I_Sign = UCase(Left(LatGms_p, 1))
        Select Case I_Sign
            Case "S", "N", "-", "+"
                LatGms_p = Mid(LatGms_p, 2)
        End Select
        ' Checks the whole value against 90 degrees and limits the unsigned text to at most eight
        ' characters, such as "45.30.15".
        IsLatGms_p = (PaddedGmsToGrd(LatGms_p) <= 90) And Len(LatGms_p) < 9
        ' VB And does not short-circuit, so CInt runs even when SoloNumeri fails. The error it
        ' raises is caught by the handler, which returns False.
        IsLatGms_p = IsLatGms_p And SoloNumeri(Right(LatGms_p, 2)) And CInt(Right(LatGms_p, 2)) < 60
        ' The string is consumed from the right: seconds, a separator, minutes, another separator,
        ' leaving only the degree digits. For example, "45.30.15" passes every step and returns
        ' True.
        LatGms_p = Left(LatGms_p, Len(LatGms_p) - 2)
        IsLatGms_p = IsLatGms_p And (Right(LatGms_p, 1) = S_p)
        LatGms_p = Left(LatGms_p, Len(LatGms_p) - 1)
        IsLatGms_p = IsLatGms_p And SoloNumeri(Right(LatGms_p, 2)) And CInt(Right(LatGms_p, 2)) < 60
        LatGms_p = Left(LatGms_p, Len(LatGms_p) - 2)
        IsLatGms_p = IsLatGms_p And (Right(LatGms_p, 1) = S_p)
        LatGms_p = Left(LatGms_p, Len(LatGms_p) - 1)
        IsLatGms_p = IsLatGms_p And SoloNumeri(LatGms_p)
L0:
        ' Reached both normally and through the error handler. An error forces False whatever the
        ' checks computed before it.
        IsLatGms_p = (IsLatGms_p And Err.Number = 0)

    End Function

    'Controllo della validità del dato Lat-Long  in gradi-primi-secondi con separatore
    Function IsLngGms_p(ByVal LngGms_p As String) As Boolean

        On Error GoTo L0
        Dim I_Sign As String

        I_Sign = UCase(Left(LngGms_p, 1))
        Select Case I_Sign
            Case "W", "E", "-", "+"
                LngGms_p = Mid(LngGms_p, 2)
        End Select
        ' Longitude allows up to 180 degrees and nine characters, which leaves room for three
        ' degree digits as in "120.30.00".
        IsLngGms_p = (PaddedGmsToGrd(LngGms_p) <= 180) And Len(LngGms_p) < 10
        IsLngGms_p = IsLngGms_p And SoloNumeri(Right(LngGms_p, 2)) And CInt(Right(LngGms_p, 2)) < 60
        LngGms_p = Left(LngGms_p, Len(LngGms_p) - 2)
        IsLngGms_p = IsLngGms_p And (Right(LngGms_p, 1) = S_p)
        LngGms_p = Left(LngGms_p, Len(LngGms_p) - 1)
        IsLngGms_p = IsLngGms_p And SoloNumeri(Right(LngGms_p, 2)) And CInt(Right(LngGms_p, 2)) < 60
        LngGms_p = Left(LngGms_p, Len(LngGms_p) - 2)
        IsLngGms_p = IsLngGms_p And (Right(LngGms_p, 1) = S_p)
        LngGms_p = Left(LngGms_p, Len(LngGms_p) - 1)
        IsLngGms_p = IsLngGms_p And SoloNumeri(LngGms_p)
L0:
        ' As in IsLatGms_p, any caught error overrides the partial result with False.
        IsLngGms_p = (IsLngGms_p And Err.Number = 0)

    End Function

    'Controllo della una stringa composta da solo numeri
    Private Function SoloNumeri(ByVal SSN As String) As Boolean

        Dim i As Long
        Dim SSNa As String

        ' Compares each character against "0" and "9" by string order, so only ASCII digits pass.
        For i = 1 To Len(SSN)
            SSNa = Mid(SSN, i, 1)
            If SSNa < "0" Or "9" < SSNa Then
                SoloNumeri = False
                Exit Function
            End If
        Next i
        ' An empty string is rejected, so a validator with no degree digits left at the end fails.
        SoloNumeri = Len(SSN) > 0

    End Function

    'Conversione dal riferimento in gradi-primi-secondi, figure e separatore al riferimento in gradi-primi-secondi [latitude]
    Function PaddedGmsToGms(ByVal LLGms_p As String) As String
        Dim LLSign As String, LLGms As String

        'Separa il segno dalla stringa
        LLSign = UCase(Left(LLGms_p, 1))
        Select Case LLSign
            Case "W", "E", "S", "N", "-", "+"
                LLGms_p = Mid(LLGms_p, 2)
            Case Else
                LLSign = "" 'positivo
        End Select

        ' Pads to nine characters so that a two-digit degree field gains a leading zero, turning
        ' "45.30.15" into "045.30.15". The fixed slicing assumes two-digit minutes and seconds,
        ' each preceded by a single separator.
        LLGms_p = Right("00" & LLGms_p, 9)
        ' Example: "N45.30.15" yields "N0453015", the compact form GmsToGrd reads. The sign letter
        ' is kept upper-cased.
        LLGms = Left(LLGms_p, 3) & Mid(LLGms_p, 5, 2) & Right(LLGms_p, 2)

        PaddedGmsToGms = LLSign & LLGms

    End Function

    'Conversione dai gradi decimali al riferimento in gradi-primi-secondi, figure e separatore [latitude]
    Function GrdToPaddedGms(ByVal LLGrd As Single) As String

        ' Example: 45.504167 becomes "0453015" and then "45.30.15".
        GrdToPaddedGms = GmsToPaddedGms(GrdToGms(LLGrd))
    End Function

    'Conversione dai gradi decimali al riferimento in gradi-primi-secondi [latitude]
    Function GrdToGms(ByVal LLGrd As Single) As String
        Dim LL_Neg As Boolean, LLGd As Long, LLPr As Long, LLSc As Long, LLGms As String

        'per trattare valori negartivi di LLGrd
        LL_Neg = LLGrd < 0
        ' Works on the magnitude and re-adds a minus sign at the end, so no field ever carries its
        ' own sign.
        LLGrd = Math.Abs(LLGrd)

        'divisione della partetrà in gradi e primi, secondi
        LLGd = Int(LLGrd)
        LLPr = Int(60 * (LLGrd - LLGd))
        ' Assigning to a Long rounds rather than truncates, so seconds can come out as 60, and the
        ' two carries below push that into minutes and degrees. For example, 10.99999 gives 10
        ' degrees, 59 minutes and about 59.96 seconds; this rounds to 60 and carries through to
        ' "0110000".
        LLSc = 60 * (60 * (LLGrd - LLGd) - LLPr)
        If LLSc = 60 Then
            LLSc = 0
            LLPr = LLPr + 1
        End If
        If LLPr = 60 Then
            LLPr = 0
            LLGd = LLGd + 1
        End If

        'formazione della stringa
        LLGms = Format(LLGd, "000") & Format(LLPr, "00") & Format(LLSc, "00")
        GrdToGms = IIf(LL_Neg, "-" & LLGms, LLGms)

    End Function

    'Conversione dal riferimento in gradi-primi-secondi al riferimento in gradi-primi-secondi, figure e separatore [latitude]
    Function GmsToPaddedGms(ByVal LLGms As String) As String
        Dim LLSign As String, LLGms_p As String

        'Separa il segno dalla stringa
        LLSign = UCase(Left(LLGms, 1))
        Select Case LLSign
            Case "W", "E", "S", "N", "-", "+"
                LLGms = Mid(LLGms, 2)
            Case Else
                LLSign = "" 'positivo
        End Select
        'uguaglia il numero di cifre per gradi, primi e secondi
        LLGms = Right("0000000" & LLGms, 7)
        LLGms_p = Left(LLGms, 3) & S_p & Mid(LLGms, 4, 2) & S_p & Right(LLGms, 2)
        ' Drops up to two leading zeros from the degree field, so "005.30.00" becomes "5.30.00"
        ' while "120.30.00" is left untouched.
        If Left(LLGms_p, 1) = "0" Then LLGms_p = Mid(LLGms_p, 2)
        If Left(LLGms_p, 1) = "0" Then LLGms_p = Mid(LLGms_p, 2)

        GmsToPaddedGms = LLSign & LLGms_p

    End Function

    'Conversione dalla dichiarazione in gradi-primi-secondi, figure e separatore a gradi-sessagesimali
    Function PaddedGmsToGrd(ByVal LLGms_p As String) As Single
        ' Example: "S45.30.15" becomes "S0453015" and then -45.504167.
        PaddedGmsToGrd = GmsToGrd(PaddedGmsToGms(LLGms_p))
    End Function

    Function FormatLatGms_p(ByVal LatGms_p As String) As String
        Dim I_Sign As String, Ls As String, Lp As String, Lg As String

        ' Normalises the sign to a hemisphere letter: minus maps to S, plus to N, and a missing
        ' sign defaults to N.
        I_Sign = UCase(Left(LatGms_p, 1))
        Select Case I_Sign
            Case "S", "-"
                I_Sign = "S"
                LatGms_p = Mid(LatGms_p, 2)
            Case "N", "+"
                I_Sign = "N"
                LatGms_p = Mid(LatGms_p, 2)
            Case Else
                I_Sign = "N"
        End Select

        ' Fields are cut from the right, assuming two-digit minutes and seconds each preceded by
        ' one separator character. Degrees are zero-padded to two digits, so "-5.30.15" becomes
        ' "S05°.30'.15''".
        Ls = Right(LatGms_p, 2) : LatGms_p = Left(LatGms_p, Len(LatGms_p) - 3)
        Lp = Right(LatGms_p, 2) : LatGms_p = Left(LatGms_p, Len(LatGms_p) - 3)
        Lg = Right("00" & LatGms_p, 2)

        FormatLatGms_p = I_Sign & Lg & "°." & Lp & "'." & Ls & "''"

    End Function

    Function FormatLngGms_p(ByVal LngGms_p As String) As String
        Dim I_Sign As String, Ls As String, Lp As String, Lg As String

        I_Sign = UCase(Left(LngGms_p, 1))
        Select Case I_Sign
            Case "W", "-"
                I_Sign = "W"
                LngGms_p = Mid(LngGms_p, 2)
            Case "E", "+"
                I_Sign = "E"
                LngGms_p = Mid(LngGms_p, 2)
            Case Else
                I_Sign = "E"
        End Select

        ' Same right-to-left cut as FormatLatGms_p but with three-digit degrees, so "E12.05.00"
        ' becomes "E012°.05'.00''".
        Ls = Right(LngGms_p, 2) : LngGms_p = Left(LngGms_p, Len(LngGms_p) - 3)
        Lp = Right(LngGms_p, 2) : LngGms_p = Left(LngGms_p, Len(LngGms_p) - 3)
        Lg = Right("000" & LngGms_p, 3)

        FormatLngGms_p = I_Sign & Lg & "°." & Lp & "'." & Ls & "''"

    End Function

    'trasforma da latitudine/longitudine in coordinate UTM
    Sub LLtoUTM(ByVal ReferenceEllipsoid As Long, ByVal Lat As Double, _
        ByVal Lng As Double, ByRef UTMNorthing As Double, _
        ByRef UTMEasting As Double, ByRef UTMZone As String)

        Dim a As Double, eccSquared As Double, _
            eccPrimeSquared As Double, LatRad As Double, LngRad As Double, _
            N As Double, T As Double, c As Double, _
            A1 As Double, M As Double, LongOrigin As Double, LongOriginRad As Double, _
            Long1 As Double, ZoneNumber As Long

        ' Loads the ellipsoid table lazily: an empty name in entry 1 means it has not been filled
        ' yet.
        If EllipsoidT(1).Name = "" Then Ellipsoid()

        ' ReferenceEllipsoid is a table index from 1 to 23, where 23 is WGS-84. A value above 23
        ' raises an index error.
        a = EllipsoidT(ReferenceEllipsoid).EquatorialRadius
        eccSquared = EllipsoidT(ReferenceEllipsoid).EccentricitySquared

        'coordinate centrali
        Long1 = (Lng + 180) - Int((Lng + 180) / 360) * 360 - 180

        'conversione da gradi-sessagesimali ad radianti
        LatRad = Lat * deg2rad 'da latitude
        ' Long1 is the longitude folded into the range -180 to just under 180. For example, 190
        ' gives 370 - 360 - 180 = -170.
        LngRad = Long1 * deg2rad 'da longitudine

        'definizione del numero della zona
        ZoneNumber = Int((Long1 + 180) / 6) + 1
        ' Standard zones are 6 degrees wide counting from -180, so 12.5 gives Int(192.5/6)+1 = 33.
        ' The overrides below handle the UTM grid's irregular areas: zone 32 is widened between
        ' latitudes 56 and 64, and odd zones are used between 72 and 84.
        If Lat >= 56 And Lat < 64 And Long1 >= 3 And Long1 < 12 Then
            ZoneNumber = 32
        End If
        ' sottodivisione della zona
        If Lat >= 72 And Lat < 84 Then
            If Long1 >= 0 And Long1 < 9 Then
                ZoneNumber = 31
            ElseIf Long1 >= 9 And Long1 < 21 Then
                ZoneNumber = 33
            ElseIf Long1 >= 21 And Long1 < 33 Then
                ZoneNumber = 35
            ElseIf Long1 >= 33 And Long1 < 42 Then
                ZoneNumber = 37
            End If
        End If

        'Trova l'origine della longitudine per lo ZoneNumber dato
        LongOrigin = (ZoneNumber - 1) * 6 - 180 + 3
        ' Central meridian of the zone. Zone 33 gives 32*6 - 180 + 3 = 15 degrees.
        LongOriginRad = LongOrigin * deg2rad

        'numero della zona UTM
        UTMZone = CStr(ZoneNumber) & " " & UTMLetterDesignator(Lat)

        'Calcola altri indici UTM x e y
        eccPrimeSquared = eccSquared / (1 - eccSquared)
        ' N is the radius of curvature in the prime vertical, T the squared tangent, c the
        ' second-eccentricity term, and A1 the longitude offset from the central meridian scaled
        ' by cos(lat). All four feed the Transverse Mercator series below.
        N = a / Math.Sqrt(1 - eccSquared * Math.Sin(LatRad) * Math.Sin(LatRad))
        T = Math.Tan(LatRad) * Math.Tan(LatRad)
        c = eccPrimeSquared * Math.Cos(LatRad) * Math.Cos(LatRad)
        A1 = Math.Cos(LatRad) * (LngRad - LongOriginRad)
        ' M is the meridian arc length from the equator to the latitude, expanded as a series in
        ' the eccentricity squared.
        M = a * ((1 - eccSquared / 4 - 3 * eccSquared * eccSquared _
                 / 64 - 5 * eccSquared * eccSquared * eccSquared _
                 / 256) * LatRad _
                 - (3 * eccSquared / 8 + 3 * eccSquared * eccSquared _
                 / 32 + 45 * eccSquared * eccSquared * eccSquared _
                 / 1024) * Math.Sin(2 * LatRad) _
                 + (15 * eccSquared * eccSquared / 256 + 45 * eccSquared * _
                 eccSquared * eccSquared / 1024) * Math.Sin(4 * LatRad) _
                 - (35 * eccSquared * eccSquared * eccSquared / 3072) _
                 * Math.Sin(6 * LatRad))

        ' The 500000-metre false easting keeps eastings positive across the zone. A point on the
        ' central meridian has A1 = 0 and an easting of exactly 500000.
        UTMEasting = k0 * N * (A1 + (1 - T + c) * A1 * A1 * A1 / 6 _
                 + (5 - 18 * T + T * T + 72 * c - 58 * eccPrimeSquared) _
                 * A1 * A1 * A1 * A1 * A1 / 120) + 500000.0#

        ' On the central meridian A1 is 0, so the northing reduces to k0 * M.
        UTMNorthing = k0 * (M + N * Math.Tan(LatRad) * (A1 * A1 / 2 _
                 + (5 - T + 9 * c + 4 * c * c) * A1 * A1 * A1 * A1 / 24 _
                 + (61 - 58 * T + T * T + 600 * c - 330 * eccPrimeSquared) _
                 * A1 * A1 * A1 * A1 * A1 * A1 / 720))

        ' Southern latitudes get the 10,000,000-metre false northing, which UTMtoLL removes when
        ' the zone letter sorts below N.
        If Lat < 0 Then
            'seconda costante che rappresenta l'origine del nord 10000000m nell'emisfero meridionale
            UTMNorthing = UTMNorthing + 10000000.0
        End If

    End Sub

    'trasforma da coordinate UTM in latitudine/longitudine
    Sub UTMtoLL(ByVal ReferenceEllipsoid As Long, ByVal UTMNorthing As Double, _
                ByVal UTMEasting As Double, ByVal UTMZone As String, _
                ByRef Lat As Double, ByRef Lng As Double)

        Dim a As Double, eccSquared As Double, _
            e1 As Double, M As Double, mu As Double, phi1Rad As Double, _
            LongOrigin As Double, EccPrimeSquared As Double, N1 As Double, _
            T1 As Double, C1 As Double, R1 As Double, D As Double
        Dim Northern As Long, ZoneNumber As Long, ZoneLetter As String

        ' Same lazy load of the ellipsoid table as in LLtoUTM.
        If EllipsoidT(1).Name = "" Then Ellipsoid()

        a = EllipsoidT(ReferenceEllipsoid).EquatorialRadius
        eccSquared = EllipsoidT(ReferenceEllipsoid).EccentricitySquared
        ' e1 drives the series that recovers the footpoint latitude from the meridian arc.
        e1 = (1 - Math.Sqrt(1 - eccSquared)) / (1 + Math.Sqrt(1 - eccSquared))

        Dim x As Double, y As Double

        'rimuove 500,000 metro
        x = UTMEasting - 500000

        y = UTMNorthing

        'Estrae il numero della zona UTM
        ZoneNumber = Val(UTMZone)
        'Estrae la lettera sella zona UTM
        ZoneLetter = UCase(Trim(Mid(UTMZone, InStr(UTMZone, " "))))

        ' UTMZone must be a number, a space, then the band letter, as LLtoUTM builds it; "33 T"
        ' gives 33 and T. A string with no space makes Mid raise an error. Letters from N upward
        ' by string order count as northern.
        If ZoneLetter >= "N" Then
            Northern = 1   'Pointing North
        Else
            Northern = 0   'Pointing South
            y = y - 10000000 'rimuove 10,000,000 metro offset usato per gli emisferi meridionali
        End If

        'Trova l'origine della longitudine per lo ZoneNumber dato
        LongOrigin = (ZoneNumber - 1) * 6 - 180 + 3

        EccPrimeSquared = eccSquared / (1 - eccSquared)

        ' calcola i parametri per phi1Rad

        M = y / k0
        ' mu turns the arc length M implied by the northing into a rectifying latitude. phi1Rad is
        ' then the footpoint latitude: the latitude on the central meridian whose arc length
        ' equals M.
        mu = M / (a * (1 - eccSquared / 4 - 3 * eccSquared * eccSquared _
                / 64 - 5 * eccSquared * eccSquared * eccSquared / 256))

        phi1Rad = mu + (3 * e1 / 2 - 27 * e1 * e1 * e1 / 32) _
                * Math.Sin(2 * mu) + (21 * e1 * e1 / 16 - 55 * e1 * e1 _
                * e1 * e1 / 32) * Math.Sin(4 * mu) + (151 * e1 * e1 * e1 / 96) _
                * Math.Sin(6 * mu)

        ' These curvature terms are taken at the footpoint latitude. D is the easting offset in
        ' units of that radius; on the central meridian D is 0, so Lat equals phi1Rad and Lng
        ' equals the zone origin.
        N1 = a / Math.Sqrt(1 - eccSquared * Math.Sin(phi1Rad) * Math.Sin(phi1Rad))
        T1 = Math.Tan(phi1Rad) * Math.Tan(phi1Rad)
        C1 = EccPrimeSquared * Math.Cos(phi1Rad) * Math.Cos(phi1Rad)
        R1 = a * (1 - eccSquared) / Math.Pow(1 - eccSquared * Math.Sin(phi1Rad) _
                * Math.Sin(phi1Rad), 1.5)
        D = x / (N1 * k0)

        Lat = phi1Rad - (N1 * Math.Tan(phi1Rad) / R1) * (D * D / 2 - (5 + 3 * _
                T1 + 10 * C1 - 4 * C1 * C1 - 9 * EccPrimeSquared) * D * D _
                * D * D / 24 + (61 + 90 * T1 + 298 * C1 + 45 * T1 * T1 _
                - 252 * EccPrimeSquared - 3 * C1 * C1) * D * D * D * D _
                * D * D / 720)
        Lat = Lat * RAD_TO_GRD

        Lng = (D - (1 + 2 * T1 + C1) * D * D * D / 6 + (5 - 2 * C1 + 28 _
                * T1 - 3 * C1 * C1 + 8 * EccPrimeSquared + 24 * T1 * T1) _
                * D * D * D * D * D / 120) / Math.Cos(phi1Rad)
        ' Adds the zone's central meridian back, giving the result in decimal degrees.
        Lng = LongOrigin + Lng * RAD_TO_GRD

    End Sub

    'Database dei parametri ellissoidali per la conversione in coordinate geografiche
    Private Sub Ellipsoid()
        ' Fills slots 1 to 23 in a fixed order. Both the ReferenceEllipsoid index and the
        ' positions returned by ListaRefEllipsoid follow these numbers.
        EllipsoidT(1).Name = "Airy"
        EllipsoidT(1).EquatorialRadius = 6377563
        EllipsoidT(1).EccentricitySquared = 0.00667054

        EllipsoidT(2).Name = "Australian National"
        EllipsoidT(2).EquatorialRadius = 6378160
        EllipsoidT(2).EccentricitySquared = 0.006694542

        EllipsoidT(3).Name = "Bessel 1841"
        EllipsoidT(3).EquatorialRadius = 6377397
        EllipsoidT(3).EccentricitySquared = 0.006674372

        EllipsoidT(4).Name = "Bessel 1841 (Nambia) "
        EllipsoidT(4).EquatorialRadius = 6377484
        EllipsoidT(4).EccentricitySquared = 0.006674372

        EllipsoidT(5).Name = "Clarke 1866"
        EllipsoidT(5).EquatorialRadius = 6378206
        EllipsoidT(5).EccentricitySquared = 0.006768658

        EllipsoidT(6).Name = "Clarke 1880"
        EllipsoidT(6).EquatorialRadius = 6378249
        EllipsoidT(6).EccentricitySquared = 0.006803511

        EllipsoidT(7).Name = "Everest"
        EllipsoidT(7).EquatorialRadius = 6377276
        EllipsoidT(7).EccentricitySquared = 0.006637847

        EllipsoidT(8).Name = "Fischer 1960 (Mercury) "
        EllipsoidT(8).EquatorialRadius = 6378166
        EllipsoidT(8).EccentricitySquared = 0.006693422

        EllipsoidT(9).Name = "Fischer 1968"
        EllipsoidT(9).EquatorialRadius = 6378150
        EllipsoidT(9).EccentricitySquared = 0.006693422

        EllipsoidT(10).Name = "GRS 1967"
        EllipsoidT(10).EquatorialRadius = 6378160
        EllipsoidT(10).EccentricitySquared = 0.006694605

        EllipsoidT(11).Name = "GRS 1980"
        EllipsoidT(11).EquatorialRadius = 6378137
        EllipsoidT(11).EccentricitySquared = 0.00669438

        EllipsoidT(12).Name = "Helmert 1906"
        EllipsoidT(12).EquatorialRadius = 6378200
        EllipsoidT(12).EccentricitySquared = 0.006693422

        EllipsoidT(13).Name = "Hough"
        EllipsoidT(13).EquatorialRadius = 6378270
        EllipsoidT(13).EccentricitySquared = 0.00672267

        EllipsoidT(14).Name = "International"
        EllipsoidT(14).EquatorialRadius = 6378388
        EllipsoidT(14).EccentricitySquared = 0.00672267

        EllipsoidT(15).Name = "Krassovsky"
        EllipsoidT(15).EquatorialRadius = 6378245
        EllipsoidT(15).EccentricitySquared = 0.006693422

        EllipsoidT(16).Name = "Modified Airy"
        EllipsoidT(16).EquatorialRadius = 6377340
        EllipsoidT(16).EccentricitySquared = 0.00667054

        EllipsoidT(17).Name = "Modified Everest"
        EllipsoidT(17).EquatorialRadius = 6377304
        EllipsoidT(17).EccentricitySquared = 0.006637847

        EllipsoidT(18).Name = "Modified Fischer 1960"
        EllipsoidT(18).EquatorialRadius = 6378155
        EllipsoidT(18).EccentricitySquared = 0.006693422

        EllipsoidT(19).Name = "South American 1969"
        EllipsoidT(19).EquatorialRadius = 6378160
        EllipsoidT(19).EccentricitySquared = 0.006694542

        EllipsoidT(20).Name = "WGS 60"
        EllipsoidT(20).EquatorialRadius = 6378165
        EllipsoidT(20).EccentricitySquared = 0.006693422

        EllipsoidT(21).Name = "WGS 66"
        EllipsoidT(21).EquatorialRadius = 6378145
        EllipsoidT(21).EccentricitySquared = 0.006694542

        EllipsoidT(22).Name = "WGS-72"
        EllipsoidT(22).EquatorialRadius = 6378135
        EllipsoidT(22).EccentricitySquared = 0.006694318

        EllipsoidT(23).Name = "WGS-84"
        EllipsoidT(23).EquatorialRadius = 6378137
        EllipsoidT(23).EccentricitySquared = 0.00669438

    End Sub

    'UTMLetterDesignator: determina la lettera che individua ciascuna zona (banda di latitudine) 
    Private Function UTMLetterDesignator(ByVal Lat As Double) As String

        ' Bands are 8 degrees wide starting from -80, except X, which spans 72 to 84. For example,
        ' 45 gives T and -33 gives H; latitudes outside -80 to 84 fall through to Z.
        If 84 >= Lat And Lat >= 72 Then
            UTMLetterDesignator = "X"
        ElseIf 72 > Lat And Lat >= 64 Then
            UTMLetterDesignator = "W"
        ElseIf 64 > Lat And Lat >= 56 Then
            UTMLetterDesignator = "V"
        ElseIf 56 > Lat And Lat >= 48 Then
            UTMLetterDesignator = "U"
        ElseIf 48 > Lat And Lat >= 40 Then
            UTMLetterDesignator = "T"
        ElseIf 40 > Lat And Lat >= 32 Then
            UTMLetterDesignator = "S"
        ElseIf 32 > Lat And Lat >= 24 Then
            UTMLetterDesignator = "R"
        ElseIf 24 > Lat And Lat >= 16 Then
            UTMLetterDesignator = "Q"
        ElseIf 16 > Lat And Lat >= 8 Then
            UTMLetterDesignator = "P"
        ElseIf 8 > Lat And Lat >= 0 Then
            UTMLetterDesignator = "N"
        ElseIf 0 > Lat And Lat >= -8 Then
            UTMLetterDesignator = "M"
        ElseIf -8 > Lat And Lat >= -16 Then
            UTMLetterDesignator = "L"
        ElseIf -16 > Lat And Lat >= -24 Then
            UTMLetterDesignator = "K"
        ElseIf -24 > Lat And Lat >= -32 Then
            UTMLetterDesignator = "J"
        ElseIf -32 > Lat And Lat >= -40 Then
            UTMLetterDesignator = "H"
        ElseIf -40 > Lat And Lat >= -48 Then
            UTMLetterDesignator = "G"
        ElseIf -48 > Lat And Lat >= -56 Then
            UTMLetterDesignator = "F"
        ElseIf -56 > Lat And Lat >= -64 Then
            UTMLetterDesignator = "E"
        ElseIf -64 > Lat And Lat >= -72 Then
            UTMLetterDesignator = "D"
        ElseIf -72 > Lat And Lat >= -80 Then
            UTMLetterDesignator = "C"
        Else
            UTMLetterDesignator = "Z"  'massimo errore durante la determinazione dell'UTMZona
        End If

    End Function

    'Lista dei riferimenti ellissoidali
    Function ListaRefEllipsoid() As String()
        Dim ListarriferimentiR() As String, i As Long

        If EllipsoidT(1).Name = "" Then Ellipsoid()

        ' Sized like EllipsoidT so that each name sits at its table index. Element 0 stays
        ' Nothing, and position i matches ReferenceEllipsoid i.
        ReDim ListarriferimentiR(UBound(EllipsoidT))
        For i = 1 To UBound(ListarriferimentiR)
            ListarriferimentiR(i) = EllipsoidT(i).Name
        Next

        ListaRefEllipsoid = ListarriferimentiR

    End Function

    'tests the validity of the designator letter
    Function IsUTMZone(ByVal UTMZone As String) As Boolean

        ' A zone string without a space makes Mid raise an error, and the handler jumps to L0,
        ' where Err.Number turns the result False.
        On Error GoTo L0
        Dim ZoneNumber As Long, ZoneLetter As String

        ZoneNumber = Val(UTMZone)
        ZoneLetter = UCase(Trim(Mid(UTMZone, InStr(UTMZone, " "))))

L0:
        ' Accepts zone numbers 1 to 60 and a band letter from C to X by string order. For example,
        ' "33 t" passes after upper-casing, while "61 T" and "33" fail.
        IsUTMZone = 1 <= ZoneNumber And ZoneNumber <= 60 And "C" <= ZoneLetter And ZoneLetter <= "X" And Err.Number = 0

    End Function

End Class
