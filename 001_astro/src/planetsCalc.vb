''' <summary>
''' Positions of the Sun and the planets from Keplerian mean orbital elements and their century
''' rates (J2000 ecliptic and equinox, valid 1800 to 2050), without light time or aberration.
''' </summary>
Public Class planetsCalc

    Private Const D2R As Double = Math.PI / 180

    ''' <summary>
    ''' One row per body, row 0 the Earth-Moon barycentre: a (AU), e, I, L, long. perihelion,
    ''' long. node (degrees), each followed by its rate per Julian century.
    ''' </summary>
    Private Shared ReadOnly mElements As Double(,) = {
        {1.00000261, 0.00000562, 0.01671123, -0.00004392, -0.00001531, -0.01294668, 100.46457166, 35999.37244981, 102.93768193, 0.32327364, 0, 0},
        {0.38709927, 0.00000037, 0.20563593, 0.00001906, 7.00497902, -0.00594749, 252.2503235, 149472.67411175, 77.45779628, 0.16047689, 48.33076593, -0.12534081},
        {0.72333566, 0.0000039, 0.00677672, -0.00004107, 3.39467605, -0.0007889, 181.9790995, 58517.81538729, 131.60246718, 0.00268329, 76.67984255, -0.27769418},
        {1.52371034, 0.00001847, 0.0933941, 0.00007882, 1.84969142, -0.00813131, -4.55343205, 19140.30268499, -23.94362959, 0.44441088, 49.55953891, -0.29257343},
        {5.202887, -0.00011607, 0.04838624, -0.00013253, 1.30439695, -0.00183714, 34.39644051, 3034.74612775, 14.72847983, 0.21252668, 100.47390909, 0.20469106},
        {9.53667594, -0.0012506, 0.05386179, -0.00050991, 2.48599187, 0.00193609, 49.95424423, 1222.49362201, 92.59887831, -0.41897216, 113.66242448, -0.28867794},
        {19.18916464, -0.00196176, 0.04725744, -0.00004397, 0.77263783, -0.00242939, 313.23810451, 428.48202785, 170.9542763, 0.40805281, 74.01692503, 0.04240589},
        {30.06992276, 0.00026291, 0.00859048, 0.00005105, 1.77004347, 0.00035372, -55.12002969, 218.45945325, 44.96476227, -0.32241464, 131.78422574, -0.00508664}}

    Private Shared ReadOnly mNames As String() = {"Sun", "Mercury", "Venus", "Mars", "Jupiter", "Saturn", "Uranus", "Neptune"}
    ''' <summary>Equatorial diameters in km.</summary>
    Private Shared ReadOnly mDiameters As Double() = {1392700, 4879.4, 12103.6, 6792.4, 142984, 120536, 51118, 49528}
    ''' <summary>Magnitude at 1 AU from the Sun and the Earth, then the phase angle terms (degrees, to the cube).</summary>
    Private Shared ReadOnly mMagnitudes As Double(,) = {
        {-26.74, 0, 0, 0}, {-0.42, 0.038, -0.000273, 0.000002}, {-4.4, 0.0009, 0.000239, -0.00000065}, {-1.52, 0.016, 0, 0},
        {-9.4, 0.005, 0, 0}, {-8.88, 0.044, 0, 0}, {-7.19, 0.002, 0, 0}, {-6.87, 0, 0, 0}}

    ''' <summary>
    ''' Fills globalVars.planetData for the Julian day (UT): 0 Sun, 1 Mercury, 2 Venus, 3 Mars,
    ''' 4 Jupiter, 5 Saturn, 6 Uranus, 7 Neptune. Rise and set are for the UT date of pJD at the
    ''' place in RegGlobals, in UT hours, or NO_POSITION when the body does not rise or set that day.
    ''' </summary>
    Public Sub CalcPlanets(ByVal pJD As Double)
        Dim mR, mDelta, mEarthR, mPhaseAngle As Double
        planetData.Initialize()
        For i As Integer = 0 To 7
            Position(i, pJD, planetData.Ra(i), planetData.Dec(i), mR, mDelta, mEarthR)
            planetData.pname(i) = mNames(i)
            planetData.DistAU(i) = mDelta
            planetData.Size(i) = mDiameters(i) / (mDelta * 149597870.7) * 206264.806
            If i = 0 Then
                planetData.Elong(i) = 0
                mPhaseAngle = 0
                mR = 1
            Else
                planetData.Elong(i) = Math.Acos((mEarthR * mEarthR + mDelta * mDelta - mR * mR) / (2 * mEarthR * mDelta)) / D2R
                mPhaseAngle = Math.Acos((mR * mR + mDelta * mDelta - mEarthR * mEarthR) / (2 * mR * mDelta)) / D2R
            End If
            planetData.Phase(i) = (1 + Math.Cos(mPhaseAngle * D2R)) / 2 * 100
            planetData.Mag(i) = mMagnitudes(i, 0) + 5 * Math.Log10(mR * mDelta) + mMagnitudes(i, 1) * mPhaseAngle + mMagnitudes(i, 2) * mPhaseAngle ^ 2 + mMagnitudes(i, 3) * mPhaseAngle ^ 3
            RiseSet(i, pJD, If(i = 0, -0.8333, -0.5667), planetData.RiseUT(i), planetData.Set_UT(i))
        Next
    End Sub

    ''' <summary>
    ''' Geocentric right ascension (hours) and declination (degrees) of body pBody, with its
    ''' distances from the Sun (pR), from the Earth (pDelta) and the Earth's from the Sun (pEarthR), in AU.
    ''' </summary>
    Private Sub Position(ByVal pBody As Integer, ByVal pJD As Double, ByRef pRa As Double, ByRef pDec As Double, ByRef pR As Double, ByRef pDelta As Double, ByRef pEarthR As Double)
        Const mObliquity As Double = 23.4393 * D2R
        Dim mT As Double = (pJD - 2451545.0) / 36525
        Dim mEarth As Double() = Heliocentric(0, mT)
        Dim mBody As Double() = If(pBody = 0, New Double() {0, 0, 0}, Heliocentric(pBody, mT))
        Dim mX As Double = mBody(0) - mEarth(0)
        Dim mY As Double = mBody(1) - mEarth(1)
        Dim mZ As Double = mBody(2) - mEarth(2)
        pR = Math.Sqrt(mBody(0) ^ 2 + mBody(1) ^ 2 + mBody(2) ^ 2)
        pEarthR = Math.Sqrt(mEarth(0) ^ 2 + mEarth(1) ^ 2 + mEarth(2) ^ 2)
        pDelta = Math.Sqrt(mX * mX + mY * mY + mZ * mZ)
        ' Ecliptic to equatorial.
        Dim mYe As Double = mY * Math.Cos(mObliquity) - mZ * Math.Sin(mObliquity)
        Dim mZe As Double = mY * Math.Sin(mObliquity) + mZ * Math.Cos(mObliquity)
        pRa = Math.Atan2(mYe, mX) / D2R / 15
        If pRa < 0 Then pRa += 24
        pDec = Math.Asin(mZe / pDelta) / D2R
    End Sub

    ''' <summary>
    ''' Heliocentric ecliptic x, y, z (AU) of element row pRow at pT Julian centuries from J2000.
    ''' </summary>
    Private Function Heliocentric(ByVal pRow As Integer, ByVal pT As Double) As Double()
        Dim mEl(5) As Double
        For k As Integer = 0 To 5
            mEl(k) = mElements(pRow, 2 * k) + mElements(pRow, 2 * k + 1) * pT
        Next
        Dim mA As Double = mEl(0)
        Dim mEcc As Double = mEl(1)
        Dim mI As Double = mEl(2) * D2R
        Dim mNode As Double = mEl(5) * D2R
        Dim mM As Double = ((mEl(3) - mEl(4)) Mod 360) * D2R
        ' Kepler's equation by Newton's method.
        Dim mAnomaly As Double = mM + mEcc * Math.Sin(mM)
        For k As Integer = 1 To 6
            mAnomaly -= (mAnomaly - mEcc * Math.Sin(mAnomaly) - mM) / (1 - mEcc * Math.Cos(mAnomaly))
        Next
        Dim mV As Double = Math.Atan2(Math.Sqrt(1 - mEcc * mEcc) * Math.Sin(mAnomaly), Math.Cos(mAnomaly) - mEcc)
        Dim mDist As Double = mA * (1 - mEcc * Math.Cos(mAnomaly))
        ' Argument of latitude: true anomaly plus argument of perihelion.
        Dim mU As Double = mV + (mEl(4) - mEl(5)) * D2R
        Return {mDist * (Math.Cos(mNode) * Math.Cos(mU) - Math.Sin(mNode) * Math.Sin(mU) * Math.Cos(mI)),
                mDist * (Math.Sin(mNode) * Math.Cos(mU) + Math.Cos(mNode) * Math.Sin(mU) * Math.Cos(mI)),
                mDist * Math.Sin(mU) * Math.Sin(mI)}
    End Function

    ''' <summary>
    ''' Rise and set in UT hours on the UT date of pJD, where the altitude crosses pAltitude, found
    ''' in ten-minute steps and interpolated; NO_POSITION where it does not cross.
    ''' </summary>
    Private Sub RiseSet(ByVal pBody As Integer, ByVal pJD As Double, ByVal pAltitude As Double, ByRef pRise As Double, ByRef pSet As Double)
        Dim coord As New coordinates
        Dim mJD0 As Double = Math.Floor(pJD - 0.5) + 0.5
        Dim mRa, mDec, mR, mDelta, mEarthR, mAz, mAlt, mLastAlt As Double
        pRise = NO_POSITION
        pSet = NO_POSITION
        For mStep As Integer = 0 To 144
            Position(pBody, mJD0 + mStep / 144, mRa, mDec, mR, mDelta, mEarthR)
            coord.AltAz(mRa, mDec, coord.LocalSiderealTime(mJD0 + mStep / 144, RegGlobals.Gl), RegGlobals.Gp, mAlt, mAz)
            mAlt -= pAltitude
            If mStep > 0 Then
                If mLastAlt < 0 And mAlt >= 0 And pRise = NO_POSITION Then pRise = (mStep - mAlt / (mAlt - mLastAlt)) / 6
                If mLastAlt >= 0 And mAlt < 0 And pSet = NO_POSITION Then pSet = (mStep - mAlt / (mAlt - mLastAlt)) / 6
            End If
            mLastAlt = mAlt
        Next
    End Sub

End Class
