''' <summary>
''' Holds one star record and derives its display fields in the constructor. ra is converted from
''' degrees to hours, and decimalToHMS splits both coordinates into whole units and minutes, which
''' are formatted as an "hh:mm" string and a signed "dd:mm" string.
''' </summary>
Public Class PPMList
    ''' <summary>
    ''' decMins is stored as an Integer although it is exposed as Single, so fractional minutes are
    ''' rounded on assignment.
    ''' </summary>
    Private _decMins As Integer

    Property id As String
    Property vmag As Single
    Property spectralType As String
    Property ra As Single
    Property dec As Single
    Property saoNbr As String
    Property notes As String
    Property starClass As String
    Property starName As String
    Property raHrs As Integer
    Property raMins As Single
    Property raStr As String
    Property decDegs As Integer
    Property decMins As Single
        Get
            Return _decMins
        End Get
        Set(value As Single)
            ' CInt rounds to the nearest integer, with halves going to even, so 12.5 becomes 12
            ' and 13.5 becomes 14.
            _decMins = CInt(value)
        End Set
    End Property
    Property decStr As String

    Public Sub New(pid As String, pvmag As Single, pSpectralType As String, pra As Single, pdec As Single, pSaoNbr As String, pnotes As String, pclass As String, pStarName As String)
        id = pid
        vmag = pvmag
        spectralType = pSpectralType
        ra = pra
        dec = pdec
        saoNbr = pSaoNbr
        notes = pnotes
        starClass = pclass
        starName = pStarName
        ' Dividing by 15 turns degrees into hours at 15 degrees per hour, so ra = 187.5 gives 12.5
        ' hours.
        decimalToHMS(ra / 15, raHrs, raMins)
        decimalToHMS(dec, decDegs, decMins)
        ' raMins keeps its fraction, so Format rounds it only in the text; decMins has already
        ' been rounded by its setter.
        raStr = Format(raHrs, "00") + ":" + Format(raMins, "00")
        decStr = Format(decDegs, "00") + ":" + Format(Math.Abs(decMins), "00")
        ' The sign is taken from dec itself, so zero or positive values get "+". Negative degrees
        ' print their own minus; between -1 and 0 degrees it is added here.
        If dec >= 0 Then
            decStr = "+" + decStr
        ElseIf decDegs = 0 Then
            decStr = "-" + decStr
        End If
    End Sub

End Class
