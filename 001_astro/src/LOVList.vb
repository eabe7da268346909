''' <summary>
''' Holds a row of up to eight string columns. Only the first is required, and any column not passed
''' becomes an empty string rather than Nothing, so callers can concatenate or compare columns
''' without null checks.
''' </summary>
Public Class LOVList
    Property col1 As String
    Property col2 As String
    Property col3 As String
    Property col4 As String
    Property col5 As String
    Property col6 As String
    Property col7 As String
    Property col8 As String

    Public Sub New(pCol1 As String, Optional pCol2 As String = "", Optional pCol3 As String = "", Optional pCol4 As String = "",
                   Optional pCol5 As String = "", Optional pCol6 As String = "", Optional pCol7 As String = "", Optional pCol8 As String = "")
        col1 = pCol1
        col2 = pCol2
        col3 = pCol3
        col4 = pCol4
        col5 = pCol5
        col6 = pCol6
        col7 = pCol7
        col8 = pCol8
    End Sub
End Class
