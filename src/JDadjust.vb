''' <summary>
''' Converts a right ascension and declination between the J2000 epoch and the current date. Callers
''' put the coordinates in RaIn and DecIn, call RaDecJ2000 (J2000 to today) or RaDecToJ2000 (today
''' to J2000), and read the results from NewRA and NewDEC; each call also leaves the current year in
''' the public Yr. Each routine gets a Julian day from JDate, parses the strings with RAtoHours and
''' DECtoDegs, rotates the direction vector with a matrix built from the two epochs, and formats the
''' result with the ASCOM utility object.
''' </summary>
Module JDadjust
    ''' <summary>
    ''' Julian day of the J2000 epoch; the start epoch in RaDecJ2000 and the end epoch in
    ''' RaDecToJ2000.
    ''' </summary>
    Private J2000 As Double = 2451545
    Private utl As New ASCOM.Utilities.Util()
    Dim JD As Double
    Dim Now As DateTime
    Public Yr As Integer
    Dim Mo As Integer
    Dim Da As Integer
    Public NewRaH, NewRaM, NewRaS, NewDecD, NewDecM, NewDecS, NewRA, NewDEC, RaIn, DecIn As String


    ''' <summary>
    ''' Julian day at 0h of a Gregorian date. Example 2000-01-01: Y=1999, M=13, A=19, B=-13, giving
    ''' 2452653 + 428 + 1 - 13 - 1524.5 = 2451544.5.
    ''' </summary>
    Public Function JDate(ByVal Y As Integer, ByVal M As Integer, ByVal D As Single)
        Dim A As Double
        Dim B As Double

        ' Both statements are part of the single-line If, so January and February count as months
        ' 13 and 14 of the previous year.
        If (M <= 2) Then Y = Y - 1 : M = M + 12
        A = Fix(Y / 100)
        B = 2 - A + Fix(A / 4)
        JDate = Fix(365.25 * (Y + 4716)) + Fix(30.6001 * (M + 1)) + D + B - 1524.5
    End Function

    Public Sub RaDecJ2000()
        Now = DateTime.Now
        Yr = Now.Year
        Mo = Now.Month
        Da = Now.Day
        ' The day is passed as a whole number, so JD is today at 0h, not the current time.
        JD = JDate(Yr, Mo, Da)
        Dim RA, DEC, T0 As Double
        Dim RaStr, DecStr As String
        Dim NRA, NDEC, RAR, DECR, PI, ANL, ANR As Double
        Dim XX, XY, XZ, YX, YY, YZ, ZX, ZY, ZZ As Double
        Dim XPM, YPM, ZPM, XPMR, YPMR, ZPMR As Double
        Dim DECSGN As String
        RaStr = RaIn
        DecStr = DecIn
        T0 = J2000
        RA = 11.640266666666665
        DEC = 89.37086111111111
        ' Fixed-position parsing: RA chars 1-2 hours, 4-5 minutes, 7-10 seconds; Dec char 1 sign,
        ' 2-3 degrees, 5-6 minutes, 8-9 seconds. Separator characters are skipped, not checked.
        RA = RAtoHours(Mid(RaStr, 1, 2), Mid(RaStr, 4, 2), Mid(RaStr, 7, 4))
        DEC = DECtoDegs(Mid(DecStr, 1, 1), Mid(DecStr, 2, 2), Mid(DecStr, 5, 2), Mid(DecStr, 8, 2))
        Dim T, TP As Double
        ' T places the start epoch and TP the interval to the end epoch, both in units of
        ' 36524.219878 days.
        T = (T0 - 2433282.423) / 36524.219878
        TP = (JD - T0) / 36524.219878
        ' Matrix terms are polynomials in T and TP scaled by 1e-8; when TP is 0 the matrix is the
        ' identity and the coordinates come back unchanged.
        XX = 1.0 - ((29696.0 + 26.0 * T) * TP * TP - 13.0 * TP * TP * TP) * 0.00000001
        YX = ((2234941.0 + 1355.0 * T) * TP - 676.0 * TP * TP + 221.0 * TP * TP * TP) * 0.00000001
        ZX = ((971690.0 - 414.0 * T) * TP + 207.0 * TP * TP + 96.0 * TP * TP * TP) * 0.00000001
        XY = -YX
        YY = 1.0 - ((24975.0 + 30.0 * T) * TP * TP - 15.0 * TP * TP * TP) * 0.00000001
        ZY = -((10858.0 + 2.0 * T) * TP * TP) * 0.00000001
        XZ = -ZX
        YZ = ZY
        ZZ = 1.0 - (4721.0 - 4.0 * T) * TP * TP * 0.00000001
        PI = 4 * Math.Atan(1)
        RAR = 15 * PI / 180 * RA
        DECR = PI / 180 * DEC
        ' Unit vector of the input direction in equatorial Cartesian form.
        XPMR = Math.Cos(DECR) * Math.Cos(RAR)
        YPMR = Math.Cos(DECR) * Math.Sin(RAR)
        ZPMR = Math.Sin(DECR)
        XPM = XX * XPMR + XY * YPMR + XZ * ZPMR
        YPM = YX * XPMR + YY * YPMR + YZ * ZPMR
        ZPM = ZX * XPMR + ZY * YPMR + ZZ * ZPMR
        ' Quadrant fixes put RA in 0..2π: for XPM=-1, YPM=0, Atan gives 0 and adding π gives 12h.
        ANL = Math.Atan(YPM / XPM)
        If XPM < 0 Then ANL = ANL + PI
        If YPM < 0 And XPM > 0 Then ANL = ANL + (2 * PI)
        ' Equivalent to Asin(ZPM); at ZPM=±1 the infinite ratio gives ±π/2.
        ANR = Math.Atan(ZPM / Math.Sqrt(1 - (ZPM * ZPM)))
        NRA = 180 / PI * ANL
        NRA = NRA / 15
        Dim sVal As Double = Math.Abs(NRA)
        ' Seconds get one decimal; the absolute value is formatted, so no sign appears.
        NewRA = utl.DegreesToDMS(sVal, ":", ":", "", 1)
        NDEC = 180 / PI * ANR
        sVal = Math.Abs(NDEC)
        ' The sign is prefixed here because DegreesToDMS receives the absolute value; "*" marks
        ' degrees, matching the DecIn layout.
        DECSGN = "+"
        If NDEC < 0 Then DECSGN = "-"
        NewDEC = DECSGN & utl.DegreesToDMS(sVal, "*", ":", "", 0)

    End Sub

    ''' <summary>
    ''' Same computation with the epochs swapped: start is today, end is J2000, so TP is negative
    ''' for dates after J2000.
    ''' </summary>
    Public Sub RaDecToJ2000()
        Now = DateTime.Now
        Yr = Now.Year
        Mo = Now.Month
        Da = Now.Day
        JD = J2000
        Dim RA, DEC, T0 As Double
        Dim RaStr, DecStr As String
        Dim NRA, NDEC, RAR, DECR, PI, ANL, ANR As Double
        Dim XX, XY, XZ, YX, YY, YZ, ZX, ZY, ZZ As Double
        Dim XPM, YPM, ZPM, XPMR, YPMR, ZPMR As Double
        Dim DECSGN As String
        RaStr = RaIn
        DecStr = DecIn
        T0 = JDate(Yr, Mo, Da)
        RA = 11.640266666666665
        DEC = 89.37086111111111
        RA = RAtoHours(Mid(RaStr, 1, 2), Mid(RaStr, 4, 2), Mid(RaStr, 7, 4))
        DEC = DECtoDegs(Mid(DecStr, 1, 1), Mid(DecStr, 2, 2), Mid(DecStr, 5, 2), Mid(DecStr, 8, 2))
        Dim T, TP As Double
        T = (T0 - 2433282.423) / 36524.219878
        TP = (JD - T0) / 36524.219878
        XX = 1.0 - ((29696.0 + 26.0 * T) * TP * TP - 13.0 * TP * TP * TP) * 0.00000001
        YX = ((2234941.0 + 1355.0 * T) * TP - 676.0 * TP * TP + 221.0 * TP * TP * TP) * 0.00000001
        ZX = ((971690.0 - 414.0 * T) * TP + 207.0 * TP * TP + 96.0 * TP * TP * TP) * 0.00000001
        XY = -YX
        YY = 1.0 - ((24975.0 + 30.0 * T) * TP * TP - 15.0 * TP * TP * TP) * 0.00000001
        ZY = -((10858.0 + 2.0 * T) * TP * TP) * 0.00000001
        XZ = -ZX
        YZ = ZY
        ZZ = 1.0 - (4721.0 - 4.0 * T) * TP * TP * 0.00000001
        PI = 4 * Math.Atan(1)
        RAR = 15 * PI / 180 * RA
        DECR = PI / 180 * DEC
        XPMR = Math.Cos(DECR) * Math.Cos(RAR)
        YPMR = Math.Cos(DECR) * Math.Sin(RAR)
        ZPMR = Math.Sin(DECR)
        XPM = XX * XPMR + XY * YPMR + XZ * ZPMR
        YPM = YX * XPMR + YY * YPMR + YZ * ZPMR
        ZPM = ZX * XPMR + ZY * YPMR + ZZ * ZPMR
        ANL = Math.Atan(YPM / XPM)
        If XPM < 0 Then ANL = ANL + PI
        If YPM < 0 And XPM > 0 Then ANL = ANL + (2 * PI)
        ANR = Math.Atan(ZPM / Math.Sqrt(1 - (ZPM * ZPM)))
        NRA = 180 / PI * ANL
        NRA = NRA / 15
        Dim sVal As Double = Math.Abs(NRA)
        NewRA = utl.DegreesToDMS(sVal, ":", ":", "", 1)
        NDEC = 180 / PI * ANR
        sVal = Math.Abs(NDEC)
        DECSGN = "+"
        If NDEC < 0 Then DECSGN = "-"
        NewDEC = DECSGN & utl.DegreesToDMS(sVal, "*", ":", "", 0)
    End Sub

    ''' <summary>
    ''' Example 12, 30, 45 gives 12 + 0.5 + 0.0125 = 12.5125 hours; non-numeric substrings throw on
    ''' implicit conversion.
    ''' </summary>
    Public Function RAtoHours(ByVal RaH As Integer, ByVal RaM As Integer, ByVal RaS As Single)
        RAtoHours = RaH + (RaM / 60) + (RaS / 3600)
    End Function

    Public Function DECtoDegs(ByVal DegSign As String, ByVal DegD As Integer, ByVal DecM As Integer, ByVal DecS As Single)
        Dim S As Integer = 1
        ' The sign comes only from DegSign, since a "-00" degree field would lose its sign as an
        ' Integer; any other character means positive.
        If DegSign = "-" Then S = -1
        ' Example "-", 5, 30, 0 gives -(5 + 0.5) = -5.5 degrees.
        DECtoDegs = (Math.Abs(DegD) + (DecM / 60) + (DecS / 3600)) * S
    End Function
End Module
