''' <summary>
''' The Moon's place, phase, rise and set for the place in RegGlobals (Gp latitude and Gl longitude
''' in decimal degrees, north and east positive; local time is UT + Tz + Ds). Low precision: the
''' main periodic terms of the lunar theory, good to a few arc minutes.
''' </summary>
Public Class moon
    Private Const D2R As Double = Math.PI / 180
    ' Geocentric altitude of the centre at rise and set: parallax less refraction and semidiameter
    Private Const RiseAltitude As Double = 0.125

    ' Longitude terms: multiples of D, M, M', F and the coefficient in millionths of a degree
    Private Shared ReadOnly LonTerms As Integer(,) = {
        {0, 0, 1, 0, 6288774}, {2, 0, -1, 0, 1274027}, {2, 0, 0, 0, 658314}, {0, 0, 2, 0, 213618},
        {0, 1, 0, 0, -185116}, {0, 0, 0, 2, -114332}, {2, 0, -2, 0, 58793}, {2, -1, -1, 0, 57066},
        {2, 0, 1, 0, 53322}, {2, -1, 0, 0, 45758}, {0, 1, -1, 0, -40923}, {1, 0, 0, 0, -34720},
        {0, 1, 1, 0, -30383}, {2, 0, 0, -2, 15327}, {0, 0, 1, 2, -12528}, {0, 0, 1, -2, 10980},
        {4, 0, -1, 0, 10675}, {0, 0, 3, 0, 10034}, {4, 0, -2, 0, 8548}, {2, 1, -1, 0, -7888},
        {2, 1, 0, 0, -6766}, {1, 0, -1, 0, -5163}, {1, 1, 0, 0, 4987}, {2, -1, 1, 0, 4036},
        {2, 0, 2, 0, 3994}, {4, 0, 0, 0, 3861}, {2, 0, -3, 0, 3665}, {0, 1, -2, 0, -2689},
        {2, 0, -1, 2, -2602}, {2, -1, -2, 0, 2390}, {1, 0, 1, 0, -2348}, {2, -2, 0, 0, 2236}}
    ' Latitude terms, likewise
    Private Shared ReadOnly LatTerms As Integer(,) = {
        {0, 0, 0, 1, 5128122}, {0, 0, 1, 1, 280602}, {0, 0, 1, -1, 277693}, {2, 0, 0, -1, 173237},
        {2, 0, -1, 1, 55413}, {2, 0, -1, -1, 46271}, {2, 0, 0, 1, 32573}, {0, 0, 2, 1, 17198},
        {2, 0, 1, -1, 9266}, {0, 0, 2, -1, 8822}, {2, -1, 0, -1, 8216}, {2, 0, -2, -1, 4324},
        {2, 0, 1, 1, 4200}, {2, 1, 0, -1, -3359}, {2, -1, -1, 1, 2463}, {2, -1, 0, 1, 2211},
        {2, -1, -1, -1, 2065}, {0, 1, -1, -1, -1870}, {4, 0, -1, -1, 1828}, {0, 1, 0, 1, -1794}}

    ''' <summary>
    ''' For the UT date: the phase (percent of the disc lit), pUT (= pHour) and pJD at the UT hour
    ''' pHour. For the local day of that date: the first rise and set as "hh:mm" in UT and local time
    ''' (blank when there is none) and the azimuths, in degrees, of rise and set. pRet is not set.
    ''' </summary>
    Public Sub CalcMoonData(ByVal pYear As Int16, ByVal pMonth As Int16, ByVal pDay As Int16, ByVal pHour As Double, ByRef pPhase As Double, ByRef pUT As Double, ByRef pJD As Double, ByRef pRiseUT As String, ByRef pSetUT As String, ByRef pRiseLocal As String, ByRef pSetLocal As String, ByRef pAzRise As Single, ByRef pAzSet As Single, ByRef pRet As Int16)
        Dim mJD0 As Double = New coordinates().JulianDay(pYear, pMonth, pDay)
        Dim mLp, mD, mM, mMp, mF, mEcc, mI As Double
        Dim mPrev, mNow, mLo, mHi, mMid, mAz As Double
        Dim mOffset As Double = RegGlobals.Tz + RegGlobals.Ds

        pUT = pHour
        pJD = mJD0 + pHour / 24
        ' Phase angle from the elongation, then the lit fraction (1 + cos i) / 2
        fundamentals(pJD, mLp, mD, mM, mMp, mF, mEcc)
        mI = 180 - mD / D2R - 6.289 * Math.Sin(mMp) + 2.1 * Math.Sin(mM) - 1.274 * Math.Sin(2 * mD - mMp) -
             0.658 * Math.Sin(2 * mD) - 0.214 * Math.Sin(2 * mMp) - 0.11 * Math.Sin(mD)
        pPhase = (1 + Math.Cos(mI * D2R)) / 2 * 100

        ' Hourly steps through the local day (from 0h local, that is 0h UT less the offset); a
        ' change of sign is bisected to about a second
        pRiseUT = "" : pSetUT = "" : pRiseLocal = "" : pSetLocal = ""
        mJD0 -= mOffset / 24
        mPrev = altitude(mJD0, mAz) - RiseAltitude
        For h As Integer = 1 To 24
            mNow = altitude(mJD0 + h / 24, mAz) - RiseAltitude
            If (mPrev < 0) <> (mNow < 0) Then
                mLo = h - 1 : mHi = h
                For i As Integer = 1 To 12
                    mMid = (mLo + mHi) / 2
                    If (altitude(mJD0 + mMid / 24, mAz) - RiseAltitude < 0) = (mPrev < 0) Then mLo = mMid Else mHi = mMid
                Next
                altitude(mJD0 + mMid / 24, mAz)
                If mPrev < 0 And pRiseUT = "" Then
                    pRiseUT = hhmm(mMid - mOffset) : pRiseLocal = hhmm(mMid) : pAzRise = mAz
                ElseIf mPrev >= 0 And pSetUT = "" Then
                    pSetUT = hhmm(mMid - mOffset) : pSetLocal = hhmm(mMid) : pAzSet = mAz
                End If
            End If
            mPrev = mNow
        Next
    End Sub

    ''' <summary>
    ''' The Moon's right ascension (hours) and declination (degrees) at a Julian day (UT).
    ''' </summary>
    Public Sub MoonRaDec(ByVal pJD As Double, ByRef pRa As Double, ByRef pDec As Double)
        Dim mLp, mD, mM, mMp, mF, mEcc, mLon, mLat, mEps As Double
        Dim mT As Double = (pJD - 2451545.0) / 36525
        fundamentals(pJD, mLp, mD, mM, mMp, mF, mEcc)
        mLon = seriesSum(LonTerms, mD, mM, mMp, mF, mEcc)
        mLat = seriesSum(LatTerms, mD, mM, mMp, mF, mEcc)
        ' Ecliptic longitude and latitude of date, in radians
        mLon = mLp + mLon / 1000000.0 * D2R
        mLat = (mLat / 1000000.0 - 0.002235 * Math.Sin(mLp)) * D2R
        mEps = (23.4392911 - 0.0130042 * mT) * D2R

        pRa = Math.Atan2(Math.Sin(mLon) * Math.Cos(mEps) - Math.Tan(mLat) * Math.Sin(mEps), Math.Cos(mLon)) / D2R / 15
        If pRa < 0 Then pRa += 24
        pDec = Math.Asin(Math.Sin(mLat) * Math.Cos(mEps) + Math.Cos(mLat) * Math.Sin(mEps) * Math.Sin(mLon)) / D2R
    End Sub

    ''' <summary>
    ''' The sum of a series' terms, in millionths of a degree, at the fundamental arguments.
    ''' </summary>
    Private Function seriesSum(ByVal pTerms As Integer(,), ByVal pD As Double, ByVal pM As Double, ByVal pMp As Double, ByVal pF As Double, ByVal pEcc As Double) As Double
        For i As Integer = 0 To pTerms.GetUpperBound(0)
            ' Terms in the Sun's anomaly shrink with the eccentricity of the Earth's orbit
            seriesSum += pTerms(i, 4) * pEcc ^ Math.Abs(pTerms(i, 1)) * Math.Sin(pTerms(i, 0) * pD + pTerms(i, 1) * pM + pTerms(i, 2) * pMp + pTerms(i, 3) * pF)
        Next
    End Function

    ''' <summary>
    ''' Mean longitude, elongation, the Sun's and the Moon's mean anomalies and argument of latitude
    ''' (radians), and the eccentricity factor E, at a Julian day.
    ''' </summary>
    Private Sub fundamentals(ByVal pJD As Double, ByRef pLp As Double, ByRef pD As Double, ByRef pM As Double, ByRef pMp As Double, ByRef pF As Double, ByRef pEcc As Double)
        Dim mT As Double = (pJD - 2451545.0) / 36525
        pLp = ((218.3164477 + 481267.88123421 * mT) Mod 360) * D2R
        pD = ((297.8501921 + 445267.1114034 * mT) Mod 360) * D2R
        pM = ((357.5291092 + 35999.0502909 * mT) Mod 360) * D2R
        pMp = ((134.9633964 + 477198.8675055 * mT) Mod 360) * D2R
        pF = ((93.272095 + 483202.0175233 * mT) Mod 360) * D2R
        pEcc = 1 - 0.002516 * mT
    End Sub

    ''' <summary>
    ''' Geocentric altitude and azimuth (degrees) of the Moon at a Julian day from the place.
    ''' </summary>
    Private Function altitude(ByVal pJD As Double, ByRef pAz As Double) As Double
        Dim mRa, mDec, mAlt As Double
        Dim mCoords As New coordinates
        MoonRaDec(pJD, mRa, mDec)
        mCoords.AltAz(mRa, mDec, mCoords.LocalSiderealTime(pJD, RegGlobals.Gl), RegGlobals.Gp, mAlt, pAz)
        Return mAlt
    End Function

    Private Function hhmm(ByVal pHour As Double) As String
        Dim mMins As Integer = (CInt(Math.Round(pHour * 60)) Mod 1440 + 1440) Mod 1440
        Return (mMins \ 60).ToString("00") & ":" & (mMins Mod 60).ToString("00")
    End Function
End Class
