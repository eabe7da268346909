Public Class CalculationTests

    <Fact>
    Public Sub HMStoDecimal_AppliesOneSignToTheWhole()
        Dim d As Double
        calculations.HMStoDecimal(1, 30, 36, d)
        Assert.Equal(1.51, d, 9)
        calculations.HMStoDecimal(-1, 30, 0, d)
        Assert.Equal(-1.5, d, 9)
        ' A negative minute part (a declination just south of the equator) makes the whole negative.
        calculations.HMStoDecimal(0, -30, 0, d)
        Assert.Equal(-0.5, d, 9)
    End Sub

    <Fact>
    Public Sub decimalToHMS_SplitsKeepsTheSignOnHoursAndTruncatesSeconds()
        Dim h, m As Integer
        Dim s As Double
        calculations.decimalToHMS(2.5125, h, m, s)
        Assert.Equal({2, 30}, {h, m})
        Assert.Equal(45.0, s, 2)
        calculations.decimalToHMS(-5.75, h, m, s)
        Assert.Equal({-5, 45}, {h, m})
        ' With 0 hours the sign goes on the minutes, as HMStoDecimal reads it back.
        calculations.decimalToHMS(-0.5, h, m, s)
        Assert.Equal({0, -30}, {h, m})
        ' Stored just under a whole minute, the value still gives that minute.
        calculations.decimalToHMS(10.0 + 14.0 / 60 - 0.0000001, h, m, s)
        Assert.Equal({10, 14}, {h, m})
    End Sub

    <Fact>
    Public Sub CalcJulian_GregorianAndJulianCalendars()
        Dim djd As Double
        Dim calc As New calculations
        calc.CalcJulian(1, 1, 2000, djd, "Y")
        Assert.Equal(2451544.5, djd + 2415020, 6)
        ' 4 October 1582, the last day of the Julian calendar, is JD 2299159.5.
        calc.CalcJulian(4, 10, 1582, djd, "Y")
        Assert.Equal(2299159.5, djd + 2415020, 6)
        calc.CalcJulian(15, 10, 1582, djd, "Y")
        Assert.Equal(2299160.5, djd + 2415020, 6)
    End Sub

End Class
