''' <summary>
''' Turns one entry of a global catalogue into display text. SetDescription picks the catalogue by
''' enum value, reads the entry at the given index, and leaves a description, a right ascension and
''' a declination string in the three read-only properties. Every branch formats positions the same
''' way: decimalToHMS splits each coordinate into d and m, which are printed as two-digit pairs.
''' SetDescription must be called before the properties are read, since they stay Nothing until
''' then, and each call overwrites them.
''' </summary>
Public Class ObjectDescription
    ''' <summary>
    ''' Selects the catalogue; DoubleStar has no branch of its own below and so gets the Case Else
    ''' text.
    ''' </summary>
    Enum objectDescType
        Star
        DoubleStar
        VarStar
        LX200Star
        Planet
        Messier
        Caldwell
        NGC
        BestObject
    End Enum
    ''' <summary>
    ''' Read-only from outside; SetDescription writes them through the _description, _ra and _dec
    ''' backing fields that Visual Basic creates for auto-properties.
    ''' </summary>
    ReadOnly Property description As String
    ReadOnly Property ra As String
    ReadOnly Property dec As String

    ''' <summary>
    ''' pObjSub is an index into the chosen catalogue's array, not a catalogue number; an index
    ''' outside the array raises an exception that the Catch turns into three empty strings.
    ''' </summary>
    Public Sub SetDescription(pObject As objectDescType, pObjSub As Integer)
        Dim sObject As String = ""
        Dim d, m As Integer
        Dim sRa As String = ""
        Dim sDec As String = ""
        Dim i As Integer
        Dim sign As String = ""
        Try
            i = pObjSub
            Select Case pObject
                Case objectDescType.BestObject
                    sObject = "Best: " & bestObjects(i).Name
                    sObject = sObject & ", Desc: " & bestObjects(i).desc
                    decimalToHMS(bestObjects(i).Ra, d, m)
                    ' For example, if decimalToHMS leaves d = 5 and m = 3, the right ascension
                    ' reads "05:03".
                    sRa = d.ToString("00") & ":" & m.ToString("00")
                    decimalToHMS(bestObjects(i).Dec, d, m)
                    ' The sign is taken from the declination, not from d, which is 0 for a
                    ' declination between -1 and 0 degrees; d and m are shown unsigned.
                    If bestObjects(i).Dec < 0 Then sign = "-" Else sign = "+"
                    ' Absolute values keep a second minus out of the text: if d and m came back as
                    ' -12 and -30, this still gives "-12:30".
                    sDec = sign & Math.Abs(d).ToString("00") & ":" & Math.Abs(m).ToString("00")
                Case objectDescType.Caldwell
                    sObject = "C" & caldwell(i).no.ToString
                    sObject = sObject & ",  " & caldwell(i).desc
                    decimalToHMS(caldwell(i).Ra, d, m)
                    sRa = d.ToString("00") & ":" & m.ToString("00")
                    decimalToHMS(caldwell(i).Dec, d, m)
                    If caldwell(i).Dec < 0 Then sign = "-" Else sign = "+"
                    sDec = sign & Math.Abs(d).ToString("00") & ":" & Math.Abs(m).ToString("00")
                Case objectDescType.LX200Star
                    ' Alignment stars get a different prefix; without a name, only the magnitude,
                    ' rounded to one decimal, follows it.
                    If LX200Stars(i).align Then
                        sObject = "LX200 Align Star "
                    Else
                        sObject = "LX200 Star "
                    End If
                    If LX200Stars(i).Name = "" Then
                        sObject = sObject & "Mag: " & Math.Round(LX200Stars(i).Mag, 1).ToString
                    Else
                        sObject = sObject & LX200Stars(i).Name & ",  Mag:" & Math.Round(LX200Stars(i).Mag, 1).ToString
                    End If
                    decimalToHMS(LX200Stars(i).Ra, d, m)
                    sRa = d.ToString("00") & ":" & m.ToString("00")
                    decimalToHMS(LX200Stars(i).Dec, d, m)
                    If LX200Stars(i).Dec < 0 Then sign = "-" Else sign = "+"
                    sDec = sign & Math.Abs(d).ToString("00") & ":" & Math.Abs(m).ToString("00")
                Case objectDescType.Messier
                    sObject = "M" & messier(i).no.ToString
                    sObject = sObject & ",  " & messier(i).desc
                    decimalToHMS(messier(i).Ra, d, m)
                    sRa = d.ToString("00") & ":" & m.ToString("00")
                    decimalToHMS(messier(i).Dec, d, m)
                    If messier(i).Dec < 0 Then sign = "-" Else sign = "+"
                    sDec = sign & Math.Abs(d).ToString("00") & ":" & Math.Abs(m).ToString("00")
                Case objectDescType.NGC
                    ' The NGC number goes first with no prefix; an empty type and a zero diameter
                    ' or magnitude are shown as "?", so zero is treated as unknown rather than as
                    ' a real value.
                    sObject = globalVars.NGC.pos(i).no.ToString
                    If globalVars.NGC.pos(i).Typ <> "" Then
                        sObject = sObject & ", Type: " & globalVars.NGC.pos(i).Typ
                    Else : sObject = sObject & ", Type: ? "
                    End If
                    If globalVars.NGC.pos(i).Diam <> 0 Then
                        ' "#0.0" keeps at least one leading digit and one decimal, so 0.5 gives
                        ' "0.5" and 12.34 gives "12.3".
                        sObject = sObject & ", Diam: " & globalVars.NGC.pos(i).Diam.ToString("#0.0")
                    Else : sObject = sObject & ", Diam: ?"
                    End If
                    If globalVars.NGC.pos(i).Magnitude <> 0 Then
                        sObject = sObject & ", Mag: " & globalVars.NGC.pos(i).Magnitude.ToString("#0.0")
                    Else : sObject = sObject & ", Mag: ?"
                    End If
                    sObject = sObject & ",  Desc: " & globalVars.NGC.pos(i).desc
                    decimalToHMS(globalVars.NGC.pos(i).Ra, d, m)
                    sRa = d.ToString("00") & ":" & m.ToString("00")
                    decimalToHMS(globalVars.NGC.pos(i).Dec, d, m)
                    If globalVars.NGC.pos(i).Dec < 0 Then sign = "-" Else sign = "+"
                    sDec = sign & Math.Abs(d).ToString("00") & ":" & Math.Abs(m).ToString("00")
                Case objectDescType.Planet
                    ' Planet values come from parallel arrays in planetData indexed by the same i.
                    ' "##.0" drops a leading zero, so a magnitude of 0.5 shows as ".5"; "##0"
                    ' rounds the phase to a whole number, so 45.6 gives "46".
                    sObject = planetData.pname(i)
                    sObject = sObject & ", Mag: " & planetData.Mag(i).ToString("##.0")
                    sObject = sObject & ", Size: " & planetData.Size(i).ToString("##.0")
                    sObject = sObject & ", Phase: " & planetData.Phase(i).ToString("##0")
                    decimalToHMS(planetData.Ra(i), d, m)
                    sRa = d.ToString("00") & ":" & m.ToString("00")
                    decimalToHMS(planetData.Dec(i), d, m)
                    If planetData.Dec(i) < 0 Then sign = "-" Else sign = "+"
                    sDec = sign & Math.Abs(d).ToString("00") & ":" & Math.Abs(m).ToString("00")
                Case objectDescType.Star
                    If stars.pos(i).Name = "" Then
                        sObject = "Star Mag: " & Math.Round(stars.pos(i).MagVisual, 1).ToString
                    Else
                        sObject = "Star: " & stars.pos(i).Name & ", Mag: " & Math.Round(stars.pos(i).MagVisual, 1).ToString
                    End If
                    If stars.pos(i).SpectralType <> "" Then
                        sObject = sObject & ",  Spectral Type: " & stars.pos(i).SpectralType
                    End If
                    decimalToHMS(stars.pos(i).Ra, d, m)
                    sRa = d.ToString("00") & ":" & m.ToString("00")
                    decimalToHMS(stars.pos(i).Dec, d, m)
                    ' Star records carry their sign in DecSign, so the sign comes from that field
                    ' instead of from d.
                    sDec = stars.pos(i).DecSign & Math.Abs(d).ToString("00") & ":" & Math.Abs(m).ToString("00")
                ' Variable stars show their visual magnitude range, MagVisual then MagVisualMax,
                ' each rounded to one decimal, as in "Mag: 5.1 to 6.3".
                Case objectDescType.VarStar
                    If variableStars.pos(i).Name = "" Then
                        sObject = "Variable Star Mag: " & Math.Round(variableStars.pos(i).MagVisual, 1).ToString & " to " & Math.Round(variableStars.pos(i).MagVisualMax, 1).ToString
                    Else
                        sObject = "Variable Star: " & variableStars.pos(i).Name & ", Mag: " & Math.Round(variableStars.pos(i).MagVisual, 1).ToString & " to " & Math.Round(variableStars.pos(i).MagVisualMax, 1).ToString
                    End If
                    If variableStars.pos(i).SpectralType <> "" Then
                        sObject = sObject & ",  Spectral Type: " & variableStars.pos(i).SpectralType
                    End If
                    decimalToHMS(variableStars.pos(i).Ra, d, m)
                    sRa = d.ToString("00") & ":" & m.ToString("00")
                    decimalToHMS(variableStars.pos(i).Dec, d, m)
                    sDec = variableStars.pos(i).DecSign & Math.Abs(d).ToString("00") & ":" & Math.Abs(m).ToString("00")
                ' Any value without its own branch, such as DoubleStar, lands here and gets
                ' placeholder text rather than an error.
                Case Else
                    sObject = "No description available"
                    sRa = "?"
                    sDec = "?"
            End Select
            ' The properties are set only after the whole text is built, so a failure part-way
            ' never leaves a mix of old and new values.
            _description = sObject
            _ra = sRa
            _dec = sDec
        Catch ex As Exception
            ' On failure all three become empty strings, which callers can test for, and the error
            ' is reported through UtlErr with this method's name.
            _description = ""
            _ra = ""
            _dec = ""
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub


End Class
