Public Class moon
    Public Sub CalcMoonData(ByVal pYear As Int16, ByVal pMonth As Int16, ByVal pDay As Int16, ByVal pHour As Double, ByRef pPhase As Double, ByRef pUT As Double, ByRef pJD As Double, ByRef pRiseUT As String, ByRef pSetUT As String, ByRef pRiseLocal As String, ByRef pSetLocal As String, ByRef pAzRise As Single, ByRef pAzSet As Single, ByRef pRet As Int16)
        Throw New NotImplementedException()
    End Sub

    ''' <summary>
    ''' The Moon's right ascension (hours) and declination (degrees) at a Julian day (UT).
    ''' </summary>
    Public Sub MoonRaDec(ByVal pJD As Double, ByRef pRa As Double, ByRef pDec As Double)
        Throw New NotImplementedException()
    End Sub
End Class
