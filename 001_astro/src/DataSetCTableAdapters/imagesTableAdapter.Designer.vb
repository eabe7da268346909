Namespace DataSetCTableAdapters
Public Class imagesTableAdapter
    Public Sub New()
    End Sub
End Class

End Namespace
