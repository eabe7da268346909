''' <summary>
''' Where an object stands in the sky for a place and a moment: the Julian day, the local sidereal
''' time and the altitude and azimuth of a right ascension and declination.
''' </summary>
Public Class coordinates

    ''' <summary>
    ''' The Julian day of a UT date; pDay may carry the time of day as a fraction.
    ''' </summary>
    Public Function JulianDay(ByVal pYear As Integer, ByVal pMonth As Integer, ByVal pDay As Double) As Double
        Dim mDJD As Double
        Dim calc As New calculations
        calc.CalcJulian(pDay, pMonth, pYear, mDJD, "Y")
        Return mDJD + 2415020
    End Function

    ''' <summary>
    ''' Local sidereal time in hours (0 to 24) at pLongitude degrees east, from the Greenwich mean
    ''' sidereal time of the Julian day.
    ''' </summary>
    Public Function LocalSiderealTime(ByVal pJD As Double, ByVal pLongitude As Double) As Double
        Dim mLST As Double = 18.697374558 + 24.06570982441908 * (pJD - 2451545.0) + pLongitude / 15
        mLST = mLST Mod 24
        If mLST < 0 Then mLST += 24
        Return mLST
    End Function

    ''' <summary>
    ''' Altitude and azimuth in degrees (azimuth from north through east) of a right ascension in
    ''' hours and a declination in degrees, for a local sidereal time and a latitude (north positive).
    ''' </summary>
    Public Sub AltAz(ByVal pRa As Double, ByVal pDec As Double, ByVal pLST As Double, ByVal pLatitude As Double, ByRef pAlt As Double, ByRef pAz As Double)
        Const D2R As Double = Math.PI / 180
        Dim mHA As Double = (pLST - pRa) * 15 * D2R
        Dim mDec As Double = pDec * D2R
        Dim mLat As Double = pLatitude * D2R
        pAlt = Math.Asin(Math.Sin(mDec) * Math.Sin(mLat) + Math.Cos(mDec) * Math.Cos(mLat) * Math.Cos(mHA)) / D2R
        pAz = Math.Atan2(-Math.Cos(mDec) * Math.Sin(mHA), Math.Sin(mDec) * Math.Cos(mLat) - Math.Cos(mDec) * Math.Sin(mLat) * Math.Cos(mHA)) / D2R
        If pAz < 0 Then pAz += 360
    End Sub

End Class
