''' <summary>
''' Positions of the Sun and the planets (placeholder until written).
''' </summary>
Public Class planetsCalc

    ''' <summary>
    ''' Fills globalVars.planetData for the Julian day (UT): 0 Sun, 1 Mercury, 2 Venus, 3 Mars,
    ''' 4 Jupiter, 5 Saturn, 6 Uranus, 7 Neptune.
    ''' </summary>
    Public Sub CalcPlanets(ByVal pJD As Double)
        Throw New NotImplementedException()
    End Sub

End Class
