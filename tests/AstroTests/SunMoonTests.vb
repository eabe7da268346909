''' <summary>
''' Sun and Moon rise, set, phase and place against published facts; the values marked as from the
''' oracle come from the npm package astronomy-engine.
''' </summary>
<Collection("RegGlobals")>
Public Class SunMoonTests

    Private Sub SetPlace(ByVal pLat As Double, ByVal pLon As Double, ByVal pTz As Short, ByVal pDs As Short)
        globalVars.RegGlobals.Gp = pLat
        globalVars.RegGlobals.Gl = pLon
        globalVars.RegGlobals.Tz = pTz
        globalVars.RegGlobals.Ds = pDs
    End Sub

    ' Minutes of the day from "hh:mm"
    Private Function Mins(ByVal pHHMM As String) As Integer
        Return CInt(pHHMM.Substring(0, 2)) * 60 + CInt(pHHMM.Substring(3, 2))
    End Function

    <Fact>
    Public Sub CalcSunRiseSet_NewYorkMidsummer_UTAndLocal()
        Dim msg As String = "x"
        ' New York, EDT (zone -5, saving 1), 21 June 2024: rise 09:25:09 UT, set (20:30 local)
        ' 00:30:48 UT on the 22nd (oracle).
        SetPlace(40.7128, -74.006, -5, 1)
        Dim r As sun.SunRiseSet = New sun().CalcSunRiseSet(#6/21/2024#, 90.8333, msg)
        Assert.Equal("", msg)
        Assert.Equal(9.4192, r.sunRiseUT, 2 / 60)
        Assert.Equal(0.5133, r.sunSetUT, 2 / 60)
        Assert.Equal(5.4192, r.sunRiseLocal, 2 / 60)
        Assert.Equal(20.5133, r.sunSetLocal, 2 / 60)
    End Sub

    <Fact>
    Public Sub CalcSunRiseSet_MidnightSunAndPolarNight_SaySoInMsg()
        Dim msg As String = ""
        Dim s As New sun
        SetPlace(70, 0, 0, 0)
        s.CalcSunRiseSet(#6/21/2024#, 90.8333, msg)
        Assert.Equal("The Sun does not set on this day", msg)
        ' The status bar shows the message, not times.
        astro.My.MyProject.Forms.frmMDI.ShowMDITodaysSunAndMoon(#6/21/2024#)
        Assert.Equal("Todays Sun rise & set: The Sun does not set on this day", astro.My.MyProject.Forms.frmMDI.sbStatusBar_sunRiseSet.Text)
        s.CalcSunRiseSet(#12/21/2024#, 90.8333, msg)
        Assert.Equal("The Sun does not rise on this day", msg)
    End Sub

    <Fact>
    Public Sub CalcMoonData_TokyoOnAFullMoon_RiseSetAzimuthsAndPhase()
        Dim phase, ut, jd As Double
        Dim riseUT, setUT, riseLocal, setLocal As String
        Dim azRise, azSet As Single
        Dim ret As Int16
        Dim m As New moon
        ' Full moon 2024-01-25 17:54 UT. On Tokyo's (zone 9) local day the Moon set at 21:39:27 UT on
        ' the 24th (06:39 local), azimuth 302.6, and rose at 07:20:04 UT (16:20 local), azimuth 58.8 (oracle).
        SetPlace(35.6762, 139.6503, 9, 0)
        m.CalcMoonData(2024, 1, 25, 17.9, phase, ut, jd, riseUT, setUT, riseLocal, setLocal, azRise, azSet, ret)
        Assert.InRange(phase, 99.0, 100.0)
        Assert.Equal(2460334.5 + 17.9 / 24, jd, 6)
        Assert.InRange(Mins(riseUT), 7 * 60 + 18, 7 * 60 + 22)
        Assert.InRange(Mins(setUT), 21 * 60 + 37, 21 * 60 + 41)
        Assert.InRange(Mins(riseLocal), 16 * 60 + 18, 16 * 60 + 22)
        Assert.InRange(Mins(setLocal), 6 * 60 + 37, 6 * 60 + 41)
        Assert.Equal(58.8, azRise, 0.5)
        Assert.Equal(302.6, azSet, 0.5)
        ' New York (zone -5), 2026-12-15: rise 16:16:44 UT (11:16 local), azimuth 101.0; set 03:47:12 UT
        ' on the 16th (22:47 local), azimuth 262.6 (oracle).
        SetPlace(40.7128, -74.006, -5, 0)
        m.CalcMoonData(2026, 12, 15, 0, phase, ut, jd, riseUT, setUT, riseLocal, setLocal, azRise, azSet, ret)
        Assert.InRange(Mins(riseUT), 16 * 60 + 14, 16 * 60 + 19)
        Assert.InRange(Mins(setUT), 3 * 60 + 45, 3 * 60 + 50)
        Assert.InRange(Mins(riseLocal), 11 * 60 + 14, 11 * 60 + 19)
        Assert.InRange(Mins(setLocal), 22 * 60 + 45, 22 * 60 + 50)
        Assert.Equal(101.0, azRise, 0.5)
        Assert.Equal(262.6, azSet, 0.5)
    End Sub

    <Fact>
    Public Sub CalcMoonData_NewMoonAndADayWithoutMoonrise()
        Dim phase, ut, jd As Double
        Dim riseUT, setUT, riseLocal, setLocal As String
        Dim azRise, azSet As Single
        Dim ret As Int16
        Dim m As New moon
        SetPlace(52, 0, 0, 0)
        ' New moon (the total solar eclipse) 2024-04-08 18:21 UT.
        m.CalcMoonData(2024, 4, 8, 18.35, phase, ut, jd, riseUT, setUT, riseLocal, setLocal, azRise, azSet, ret)
        Assert.InRange(phase, 0.0, 1.0)
        ' On 2024-04-27 the Moon did not rise at 52N 0E; it set at 05:44:51 UT (oracle).
        m.CalcMoonData(2024, 4, 27, 0, phase, ut, jd, riseUT, setUT, riseLocal, setLocal, azRise, azSet, ret)
        Assert.Equal("", riseUT)
        Assert.Equal("", riseLocal)
        Assert.InRange(Mins(setUT), 5 * 60 + 43, 5 * 60 + 47)
    End Sub

    <Fact>
    Public Sub MoonRaDec_GeocentricApparentPlace()
        Dim ra, dec As Double
        Dim m As New moon
        ' JD 2460000.25 (2023-02-24 18:00 UT): RA 2.2034 h, Dec 13.2530 (oracle).
        m.MoonRaDec(2460000.25, ra, dec)
        Assert.Equal(2.2034, ra, 0.1 / 15)
        Assert.Equal(13.253, dec, 0.1)
        ' JD 2460405.75 (2024-04-05 06:00 UT): RA 22.0286 h, Dec -16.3278 (oracle).
        m.MoonRaDec(2460405.75, ra, dec)
        Assert.Equal(22.0286, ra, 0.1 / 15)
        Assert.Equal(-16.3278, dec, 0.1)
    End Sub

End Class
