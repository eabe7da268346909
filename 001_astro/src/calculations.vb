Public Class calculations
    Public Function CalcDegrees(ByVal W As Double) As Double
        ' RADS agrees with 180/pi to about seven significant digits.
        CalcDegrees = W * RADS
    End Function

    Public Function CalcRadians(ByVal X As Double) As Double
        ' DEGS agrees with pi/180 to about seven significant digits.
        CalcRadians = X * DEGS
    End Function

    Public Function RadsToDegrees(ByVal pw As Double) As Double
        'returns Degrees from Radians
        Return pw * RADS
    End Function

    Public Function DegreesToRads(ByVal pw As Double) As Double
        'returns Radians from Degrees
        Return pw * DEGS
    End Function

    Public Function FNI(ByVal pw As Double) As Double
        ' Truncates toward zero: 2.7 gives 2 and -2.7 gives -2, where Int alone would give -3.
        Return Math.Sign(pw) * Int(Math.Abs(pw))
    End Function

    ''' <summary>
    ''' Positive input gives Int(pW), but zero and negatives get one less. For example, 2.5 gives 2,
    ''' 0 gives -1 and -2.5 gives -4.
    ''' </summary>
    Private Function CalcLif(ByVal pW As Double)
        'returns least integer function of p
        Return Int(pW) - (-1) * Int((Math.Sign(pW) - 1) / 2)
    End Function

    Public Function CalcITG(ByVal pW As Double, ByVal pFlag0 As Integer) As Double
        'returns least integer greater than p.
        '           Flag1 = 1 makes the result less than or equal
        'When p not equal 0 & Flag0 = 0, Sign(p) equals Sign(ITG(p))
        'If 0 < p then 0 <= ITG(p)
        'If p < 0 then ITG(p) < 0
        Return Int(pW) + pFlag0 * Math.Sign(pW) * Int((Math.Sign(pW) - 1) / 2) * Math.Sign(pW - Int(pW))
    End Function

    Public Function Log10(ByVal pX As Double) As Double
        'returns log of p to base 10.
        'domain (0,infinity)
        Return Math.Log10(pX)
    End Function

    Public Function InvSine(ByVal pw As Double) As Double
        Return Math.Asin(pw)
    End Function

    Public Function InvCos(ByVal pw As Double) As Double
        Return Math.Acos(pw)
    End Function

    Public Sub CalcJulian(ByVal pJday As Double, ByVal pjmonth As Integer, ByVal pjyear As Integer, ByRef pDJD As Double, ByRef pClearFlag As String)
        'Calculates the Julian day number coresponding to the date
        'passed as integers:  day, month, and year.  A negative year
        'value represents a BC date to be converted.
        Dim pA, pY2K, pJD4, pGreg As Object
        Dim pFlag0 As Integer
        Dim pTmp As Double
        Dim pM, pD, pY As Object
        pD = pJday
        pFlag0 = 0
        pDJD = 0
        ' "N" returns with pDJD already set to 0.
        If pClearFlag = "N" Then
            'no need to calculate
            Exit Sub
        End If

        pM = pjmonth
        pY = pjyear
        pY2K = 0

        'Adjust BC year
        If pY < 0 Then pY = pY + 1
        ' January and February count as months 13 and 14 of the year before, which puts the leap
        ' day at the end of the counted year.
        If pM < 3 Then
            'Adjust month and year for Jan. and Feb.
            pM = pM + 12
            pY = pY - 1
        End If
        ' Dates before 15 October 1582 leave pY2K at 0, which is the Julian calendar.
        If pY < 1582 Then
            'Dates this old are considered to be in the Julian calender
            'Use the Julian calendar.
        ElseIf pY = 1582 And pM < 10 Then
            'Dates between 1582 years, 0 months and 4 days are in the Julian calendar
        ElseIf pY = 1582 And pM = 10 And pD < 15 Then
            'Dates between 1582 AD, Octobert 5 to October 14 do not exist.
        Else
            pA = Int(pY / 100)
            ' Gregorian correction. For a year of 2000, pA = 20 and pY2K = 2 - 20 + 5 = -13.
            pY2K = 2 - pA + Int(pA / 4)
        End If
        'Correct for negative years
        If pY < 0 Then
            pTmp = 365.25 * pY - 0.75
            ' pFlag0 is always 0, so CalcITG acts as a plain floor here.
            pJD4 = CalcITG(pTmp, pFlag0) - 694025
        Else
            pJD4 = Int(365.25 * pY) - 694025
        End If
        pGreg = Int(30.6001 * (pM + 1))
        ' Julian date minus 2415020. For 1 January 2000: -13 + 36109 + 428 + 1 - 0.5 = 36524.5,
        ' which matches JD 2451544.5.
        pDJD = pY2K + pJD4 + pGreg + pD - 0.5
    End Sub

    ''' <summary>
    ''' Pdate is read as dd?mm?yyyy when pedate is True and mm?dd?yyyy otherwise, and Ptime as
    ''' hh?mm. pnd is set when the day moves forward and pD when it moves back.
    ''' </summary>
    Public Sub ConvertToGMT(ByVal pUserealtime As String, ByVal Pdate As String, ByVal Ptime As String, ByVal Ptz As Integer, ByVal pedate As Boolean, ByRef pGMTHour As Double, ByRef pGMTMinute As Double, ByRef pGMTMonth As Double, ByRef pGMTDay As Double, ByRef pGMTYear As Double, ByRef pnd As Boolean, ByRef pD As Boolean)

        'so if we imagine that we are on the first of January 2013 and a time of 3 am
        'if we have a ptz of +1 (east of Greenwich) then we take 1 from the hours so our hours now equal 2 am
        Dim D As Double = 0
        pnd = False
        pD = False
        If pUserealtime <> "Y" Then
            If pedate = True Then
                ' Fixed character positions are used. Assigning a substring to a Double converts
                ' it implicitly, so a non-numeric field throws InvalidCastException.
                pGMTMonth = Mid(Pdate, 4, 2)
                pGMTDay = Left(Pdate, 2)
            Else
                pGMTMonth = Left(Pdate, 2)
                pGMTDay = Mid(Pdate, 4, 2)
            End If
            pGMTYear = Right(Pdate, 4)
            pGMTHour = Left(Ptime, 2)
            pGMTMinute = Mid(Ptime, 4, 2)
        Else
            pGMTMonth = Date.Now.Month
            pGMTDay = Date.Now.Day
            pGMTYear = Date.Now.Year
            pGMTHour = Date.Now.Hour
            pGMTMinute = Date.Now.Minute
        End If
        If Ptz < 0 Then
            pGMTHour = pGMTHour - Ptz
            If pGMTHour >= 24 Then
                'more than 24 so new day
                pGMTHour = pGMTHour - 24
                'calculate day number
                CalcJulian(pGMTDay, pGMTMonth, pGMTYear, D, "Y")
                'add one to the day number as we are in a new day
                D = D + 1
                pnd = True
                'convert to month, day and year
                CalcCalendarDate(D, pGMTYear, pGMTMonth, pGMTDay)
            End If
        End If
        If Ptz > 0 Then
            pGMTHour = pGMTHour - Ptz
            If pGMTHour < 0 Then
                pGMTHour = pGMTHour + 24
                CalcJulian(pGMTDay, pGMTMonth, pGMTYear, D, "Y")
                D = D - 1
                pD = True
                CalcCalendarDate(D, pGMTYear, pGMTMonth, pGMTDay)
            End If
        End If
        ' The day gains the time as a fraction: 14:30 on day 5 gives 5 + 14.5/24 = 5.6041666.
        pGMTDay = pGMTDay + ((pGMTHour + (pGMTMinute / 60)) / 24)

    End Sub

    Private Sub CalcCalendarDate(ByVal pDJD As Double, ByRef pYr As Integer, ByRef pMn As Integer, ByRef pDy As Double)
        'Given the Julian day number, this calculates the Gregorian date.
        'Gregorian date is given in the form of 4 variables passed byRef.
        'day, month, year
        Dim pB, pC, pD, pJd0 As Object
        Dim pG, pA, pF As Object
        pJd0 = pDJD + 0.5
        pG = CalcLif(pJd0)
        pF = pJd0 - pG
        ' For zero or a negative whole pJd0, CalcLif returns one less than it, which makes pF = 1.
        ' This moves that whole day back into pG.
        If pF = 1 Then
            pF = 0
            pG = pG + 1
        End If
        If pG > -115860 Then
            pA = CalcLif(pG / 36524.25 + 0.99835726) + 14
            pG = pG + 1 + pA - CalcLif(pA / 4)
        End If
        pB = CalcLif(pG / 365.25 + 0.802601)
        pC = pG - CalcLif(365.25 * pB + 0.750001) + 416
        pD = CalcLif(pC / 30.6001)
        pMn = pD - 1
        pDy = pC - CalcLif(30.6001 * pD) + pF
        pYr = pB + 1899
        ' pD runs from 4 to 15. The values 14 and 15 become January and February, and those also
        ' take year pB + 1900 below.
        If pD > 13.5 Then pMn = pD - 13 '<--Changed from 12 to 13 to fix bug in
        'which date changes 13 months before the date is reached.

        If pMn < 2.5 Then pYr = pB + 1900
        ' Adjust fo BC years
        If pYr < 1 Then
            ' There is no year zero, so a computed 0 becomes -1.
            pYr = pYr - 1
        End If
    End Sub

    Public Shared Sub decimalToHMS(ByVal pDec As Double, ByRef pHr As Integer, ByRef pMin As Integer, Optional ByRef pSec As Double = 0)
        'decimal to pHr, pMin, pSec conversion.
        Dim pCoordSign As Integer
        Dim pTmpSum, pTS As Double
        pCoordSign = Math.Sign(pDec)
        ' 0.00000139 hours, about 0.005 seconds, is added so that values stored just under a whole
        ' minute or second are not cut down by Int.
        pTmpSum = Math.Abs(pDec) + 0.00000139
        pHr = Int(pTmpSum)
        pTS = (pTmpSum - pHr) * 60
        pMin = Int(pTS)
        ' Seconds are truncated to hundredths. For example, 2.5125 gives 2 h, 30 min and 45.00 s.
        pSec = Int(((pTS - pMin) * 6000)) / 100
        'correct for sign: it goes on the hours, or on the first part after them that is not 0, so
        '-0.5 gives 0 h -30 min, as HMStoDecimal reads it back
        pHr = pHr * pCoordSign
        If pHr = 0 Then pMin = pMin * pCoordSign
        If pHr = 0 And pMin = 0 Then pSec = pSec * pCoordSign

    End Sub


    Public Shared Sub HMStoDecimal(ByVal pHr As Long, ByVal pMin As Long, ByVal pSec As Double, ByRef pDec As Double)
        'this will take 3 arguments,pHr, pMin, pSec and will convert from h m s to decimal.

        Dim pCoordSign As Integer
        If pHr < 0 Or pMin < 0 Or pSec < 0 Then
            'for the formula below to calculate correctly, the calculation must
            'be done with positive values and then the sign must be applied
            'after the calculation
            pCoordSign = -1
        Else
            pCoordSign = 1
        End If
        ' 1, 30, 36 gives 1.51. If any part is negative the whole result is negative, so -1, 30, 0
        ' gives -1.5.
        pDec = ((((Math.Abs(pSec) / 60) + Math.Abs(pMin)) / 60) + Math.Abs(pHr)) * pCoordSign
    End Sub

End Class
