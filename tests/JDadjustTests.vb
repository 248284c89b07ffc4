Public Class JDadjustTests

    <Fact>
    Public Sub JDate_CountsJanuaryAsMonth13OfThePriorYear()
        Assert.Equal(2451544.5, JDate(2000, 1, 1))
        Assert.Equal(2451604.5, JDate(2000, 3, 1))
    End Sub

    ''' <summary>
    ''' Precession since J2000 moves 0h, 0 degrees by about 3.07 s of RA and 20" of Dec a year.
    ''' </summary>
    <Fact>
    Public Sub RaDecJ2000_PrecessesToTodayAndRaDecToJ2000_Back()
        Dim Years As Double = (JDate(Now.Year, Now.Month, Now.Day) - 2451545) / 365.25
        RaIn = "00:00:00.0"
        DecIn = "+00*00:00"
        RaDecJ2000()
        Assert.InRange(CDbl(RAtoHours(Mid(NewRA, 1, 2), Mid(NewRA, 4, 2), Mid(NewRA, 7, 4))) * 3600, 3.0 * Years, 3.15 * Years)
        Assert.InRange(CDbl(DECtoDegs(Mid(NewDEC, 1, 1), Mid(NewDEC, 2, 2), Mid(NewDEC, 5, 2), Mid(NewDEC, 8, 2))) * 3600, 19.5 * Years, 20.5 * Years)
        RaIn = NewRA
        DecIn = NewDEC
        RaDecToJ2000()
        Assert.Equal("00:00:00.0", NewRA)
        ' Going back past 0h wraps to just under 24h.
        RaIn = "00:00:00.0"
        RaDecToJ2000()
        Assert.StartsWith("23:58:", NewRA)
    End Sub

    <Fact>
    Public Sub RoundTrip_KeepsTenthsOfRASecondsAndTheSignOfMinusZeroDegrees()
        RaIn = "12:00:00.9"
        DecIn = "-00*30:00"
        RaDecToJ2000()
        RaIn = NewRA
        DecIn = NewDEC
        RaDecJ2000()
        Assert.Equal("12:00:00.9", NewRA)
        Assert.Equal("-00*30:00", NewDEC)
    End Sub

End Class
