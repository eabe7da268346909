''' <summary>
''' Constellation Object info.
''' </summary>
Public Class ConstObjectList
    Property source As String
    Property nbr As String
    Property type As String
    Property magnitude As String
    Property raHr As Integer
    Property raMins As Integer
    Property decDegs As Integer
    Property decMins As Integer
    Property raStr As String
    Property decStr As String
    Property notes As String
    Property ra As Single
    Property dec As Single

    Public Sub New(psource As String, pnbr As String, ptype As String, pmagnitude As String,
                   praHr As Integer, praMins As Integer, pdecDeg As Integer, pdecMins As Integer, pnotes As String)
        source = psource
        nbr = pnbr
        type = ptype
        magnitude = pmagnitude
        raHr = praHr
        raMins = praMins
        decDegs = pdecDeg
        decMins = pdecMins
        notes = pnotes
        ' Format "00" pads to two digits, so 5h 7m gives "05:07" and -5 degrees gives "-05".
        raStr = Format(praHr, "00") + ":" + Format(praMins, "00")
        decStr = Format(pdecDeg, "00") + ":" + Format(Math.Abs(pdecMins), "00")
        ' Negative degrees already print their minus sign. Zero or positive degrees get "+", or
        ' "-" where the minutes carry the sign (between -1 and 0 degrees).
        If pdecDeg >= 0 Then
            decStr = If(pdecMins < 0, "-", "+") + decStr
        End If
        ' Seconds are passed as 0, so ra and dec keep whole-minute precision only.
        HMStoDecimal(praHr, praMins, 0, ra)
        HMStoDecimal(pdecDeg, pdecMins, 0, dec)
    End Sub

End Class
