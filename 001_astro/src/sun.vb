''' <summary>
''' Sun rise and set for the place in RegGlobals (Gp latitude and Gl longitude in decimal degrees,
''' north and east positive; local time is UT + Tz + Ds).
''' </summary>
Public Class sun
    Public Structure SunRiseSet
        Dim sunRiseUT As Double
        Dim sunSetUT As Double
        Dim sunRiseLocal As Double
        Dim sunSetLocal As Double
    End Structure

    ''' <summary>
    ''' Rise and set, in decimal hours 0 to 24, on pDate for the Sun's centre at pZenith degrees
    ''' (90.8333 is the official sunrise: refraction and semidiameter). Where the Sun does not rise or
    ''' does not set that day pMsg says so and that time is left 0.
    ''' </summary>
    Public Function CalcSunRiseSet(ByVal pDate As Date, ByVal pZenith As Double, ByRef pMsg As String) As SunRiseSet
        Dim mJD0 As Double = New coordinates().JulianDay(pDate.Year, pDate.Month, pDate.Day)
        Dim mRet As New SunRiseSet
        Dim mRise, mSet As Double
        pMsg = ""
        If sunEvent(mJD0, -1, pZenith, mRise, pMsg) Then
            mRet.sunRiseUT = wrap24(mRise)
            mRet.sunRiseLocal = wrap24(mRise + RegGlobals.Tz + RegGlobals.Ds)
        End If
        If sunEvent(mJD0, 1, pZenith, mSet, pMsg) Then
            mRet.sunSetUT = wrap24(mSet)
            mRet.sunSetLocal = wrap24(mSet + RegGlobals.Tz + RegGlobals.Ds)
        End If
        Return mRet
    End Function

    ''' <summary>
    ''' The sunrise equation: the UT hour (from pJD0, 0h UT) of rise (pSign -1) or set (pSign 1),
    ''' recomputing the Sun's declination and the equation of time at the event until it settles.
    ''' False, with pMsg saying so, when the Sun stays below or above the zenith distance all day.
    ''' </summary>
    Private Function sunEvent(ByVal pJD0 As Double, ByVal pSign As Integer, ByVal pZenith As Double, ByRef pHour As Double, ByRef pMsg As String) As Boolean
        Const D2R As Double = Math.PI / 180
        Dim mDays, mM, mL0, mL, mDec, mEoT, mCosH As Double
        Dim mEps As Double = 23.4393 * D2R
        Dim mLat As Double = RegGlobals.Gp * D2R
        pHour = 12 - RegGlobals.Gl / 15 + pSign * 6
        For i As Integer = 1 To 4
            ' Mean anomaly, mean longitude (degrees) and true longitude of the Sun, from J2000.0
            mDays = pJD0 + pHour / 24 - 2451545.0
            mM = (357.52911 + 0.98560028 * mDays) * D2R
            mL0 = 280.46646 + 0.98564736 * mDays
            mL = (mL0 + 1.9148 * Math.Sin(mM) + 0.02 * Math.Sin(2 * mM) + 0.0003 * Math.Sin(3 * mM)) * D2R
            mDec = Math.Asin(Math.Sin(mL) * Math.Sin(mEps))
            ' Equation of time: mean less true right ascension, in degrees between -180 and 180
            mEoT = ((mL0 - Math.Atan2(Math.Cos(mEps) * Math.Sin(mL), Math.Cos(mL)) / D2R) Mod 360 + 540) Mod 360 - 180
            mCosH = (Math.Cos(pZenith * D2R) - Math.Sin(mLat) * Math.Sin(mDec)) / (Math.Cos(mLat) * Math.Cos(mDec))
            If mCosH > 1 Then pMsg = "The Sun does not rise on this day" : Return False
            If mCosH < -1 Then pMsg = "The Sun does not set on this day" : Return False
            ' Local noon in UT, then out by the hour angle of the zenith distance
            pHour = 12 - (RegGlobals.Gl + mEoT) / 15 + pSign * Math.Acos(mCosH) / D2R / 15
        Next
        Return True
    End Function

    Private Function wrap24(ByVal pHour As Double) As Double
        wrap24 = pHour Mod 24
        If wrap24 < 0 Then wrap24 += 24
    End Function
End Class
