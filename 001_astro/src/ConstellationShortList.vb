''' <summary>
''' Holds one constellation's record. The constructor takes the name before the code and fills five
''' properties, leaving first_mag_stars, messier_objects and area_sq_degrees at Nothing or zero
''' until they are assigned directly.
''' </summary>
Public Class ConstellationShortList
    Property code As String
    Property name As String
    Property span_ra_0hr_yn As String
    Property ra_mid_point As Single
    Property dec_mid_point As Single
    Property first_mag_stars As String
    Property area_sq_degrees As Integer
    Property messier_objects As String

    Public Sub New(pname As String, pcode As String, pspanRA0hrYn As String, RAMidPoint As Single, pDecMidPoint As Single)
        code = pcode
        name = pname
        span_ra_0hr_yn = pspanRA0hrYn
        ra_mid_point = RAMidPoint
        dec_mid_point = pDecMidPoint
    End Sub

End Class
