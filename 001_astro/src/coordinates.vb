Public Class coordinates
End Class
