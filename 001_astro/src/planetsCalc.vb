Public Class planetsCalc
End Class
