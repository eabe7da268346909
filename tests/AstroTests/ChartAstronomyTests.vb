''' <summary>
''' The chart's astronomy against published facts; the values marked as from the oracle come from
''' the npm package astronomy-engine.
''' </summary>
<Collection("RegGlobals")>
Public Class ChartAstronomyTests

    <Fact>
    Public Sub Coordinates_JulianDaySiderealTimeAndAltAz()
        Dim coord As New coordinates
        Dim alt, az As Double
        Assert.Equal(2451545.0, coord.JulianDay(2000, 1, 1.5), 6)
        ' Greenwich mean sidereal time at J2000.0 is 18h 41m 50.55s.
        Assert.Equal(18.697374558, coord.LocalSiderealTime(2451545.0, 0), 6)
        ' Polaris (J2000 2h 31m 49.1s, +89 15' 51") stands within a degree of the latitude.
        coord.AltAz(2.530301, 89.264109, coord.LocalSiderealTime(2460691.625, -0.0015), 51.4769, alt, az)
        Assert.InRange(alt, 50.4769, 52.4769)
        ' Sirius from New York on 2025-01-16 at 03:00 UT, before it crosses the meridian (oracle).
        coord.AltAz(6.7525, -16.7161, coord.LocalSiderealTime(2460691.625, -74.006), 40.7128, alt, az)
        Assert.Equal(31.0153, alt, 0.05)
        Assert.Equal(163.7676, az, 0.05)
    End Sub

    <Fact>
    Public Sub ConvertToGMT_EastAndWestOfGreenwichAcrossMidnight()
        Dim calc As New calculations
        Dim coord As New coordinates
        Dim h, mi, mo, d, y As Double
        Dim nd, pd As Boolean
        ' Tokyo (+9) at 02:00 on 1 March 2024 is 17:00 UT on 29 February (a leap year).
        calc.ConvertToGMT("N", "01/03/2024", "02:00", 9, True, h, mi, mo, d, y, nd, pd)
        Assert.Equal({2024, 2, 17, 0}, {y, mo, h, mi})
        Assert.Equal({False, True}, {nd, pd})
        Assert.Equal(2460370.208333, coord.JulianDay(y, mo, d), 5)
        ' New York (-5) at 22:15 on 31 December 2024 is 03:15 UT on 1 January 2025.
        calc.ConvertToGMT("N", "31/12/2024", "22:15", -5, True, h, mi, mo, d, y, nd, pd)
        Assert.Equal({2025, 1, 3, 15}, {y, mo, h, mi})
        Assert.Equal({True, False}, {nd, pd})
        Assert.Equal(2460676.635417, coord.JulianDay(y, mo, d), 5)
    End Sub

    <Fact>
    Public Sub CalcPlanets_OppositionsElongationAndRiseSet()
        Dim calc As New planetsCalc
        globalVars.RegGlobals.Gp = 51.5074
        globalVars.RegGlobals.Gl = -0.1278
        ' Jupiter at its opposition of 2024-12-07 20:46 UT (oracle).
        calc.CalcPlanets(2460652.36498)
        Assert.Equal("Jupiter", globalVars.planetData.pname(4))
        Assert.Equal(179.33, globalVars.planetData.Elong(4), 0.5)
        Assert.Equal(4.9846, globalVars.planetData.Ra(4), 0.01)
        Assert.Equal(22.0231, globalVars.planetData.Dec(4), 0.1)
        Assert.Equal(-2.81, globalVars.planetData.Mag(4), 0.1)
        Assert.Equal(48.2, globalVars.planetData.Size(4), 0.3)
        ' Venus at its greatest eastern elongation of 2025-01-10 04:57 UT, about half lit (oracle).
        calc.CalcPlanets(2460685.70637)
        Assert.Equal(47.17, globalVars.planetData.Elong(2), 0.5)
        Assert.InRange(globalVars.planetData.Phase(2), 48, 54)
        Assert.InRange(globalVars.planetData.Mag(2), -4.7, -4.4)
        ' Mars at its opposition of 2025-01-16 02:30 UT, and the Sun, seen from London (oracle).
        calc.CalcPlanets(2460691.60431)
        Assert.Equal(175.71, globalVars.planetData.Elong(3), 0.5)
        Assert.Equal(7.9147, globalVars.planetData.Ra(3), 0.01)
        Assert.Equal(25.1845, globalVars.planetData.Dec(3), 0.1)
        Assert.Equal(0.6436, globalVars.planetData.DistAU(3), 0.005)
        Assert.Equal(14.6, globalVars.planetData.Size(3), 0.2)
        Assert.Equal(19.8566, globalVars.planetData.Ra(0), 0.01)
        Assert.Equal(-20.9705, globalVars.planetData.Dec(0), 0.05)
        Assert.Equal(-26.78, globalVars.planetData.Mag(0), 0.05)
        Assert.InRange(globalVars.planetData.RiseUT(0), 7.973 - 0.05, 7.973 + 0.05)
        Assert.InRange(globalVars.planetData.Set_UT(0), 16.3788 - 0.05, 16.3788 + 0.05)
        ' Mars sets in the morning and rises in the afternoon of the same UT date.
        Assert.InRange(globalVars.planetData.RiseUT(3), 15.6805 - 0.05, 15.6805 + 0.05)
        Assert.InRange(globalVars.planetData.Set_UT(3), 8.6997 - 0.05, 8.6997 + 0.05)
        ' At Tromso on 2025-06-21 the Sun neither rises nor sets.
        globalVars.RegGlobals.Gp = 69.6492
        globalVars.RegGlobals.Gl = 18.9553
        calc.CalcPlanets(2460848.0)
        Assert.Equal({CDbl(globalVars.NO_POSITION), CDbl(globalVars.NO_POSITION)}, {globalVars.planetData.RiseUT(0), globalVars.planetData.Set_UT(0)})
    End Sub

End Class
