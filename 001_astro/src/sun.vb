Public Class sun
    Public Structure SunRiseSet
        Dim sunRiseUT As Double
        Dim sunSetUT As Double
        Dim sunRiseLocal As Double
        Dim sunSetLocal As Double
    End Structure

    Public Function CalcSunRiseSet(ByVal pDate As Date, ByVal pZenith As Double, ByRef pMsg As String) As SunRiseSet
        Throw New NotImplementedException()
    End Function
End Class
