''' <summary>
''' Input checks and the wait cursor, used by the screens.
''' </summary>
Module fieldValidation

    ''' <summary>
    ''' 0 shows the wait cursor, 1 puts back the default one.
    ''' </summary>
    Public Sub utlChangeCursor(ByVal pType As Integer)
        If pType = 0 Then
            Cursor.Current = Cursors.WaitCursor
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Returns the key for a letter, a space or backspace, and 0 for any other key.
    ''' </summary>
    Public Function UtlAlphaOnly(ByVal pKeyAscii As Short) As Short
        If Char.IsLetter(ChrW(pKeyAscii)) Or pKeyAscii = 8 Or pKeyAscii = 32 Then Return pKeyAscii
        Return 0
    End Function

    Public Function utlIsDigit(ByVal pChar As String) As Boolean
        Return pChar <> "" AndAlso Char.IsDigit(pChar, 0)
    End Function

    ''' <summary>
    ''' Splits a date into its year, month and day; an empty date is refused with a message.
    ''' </summary>
    Public Function utlValidDate(ByVal pDate As Date, ByRef pValidDate As Date, ByRef pYear As Int16, ByRef pMonth As Int16, ByRef pDay As Int16, ByRef pErrMsg As String) As Boolean
        If pDate = Nothing Then
            pErrMsg = "Please enter a date."
            Return False
        End If
        pValidDate = pDate.Date
        pYear = CShort(pDate.Year)
        pMonth = CShort(pDate.Month)
        pDay = CShort(pDate.Day)
        Return True
    End Function

End Module
