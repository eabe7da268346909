''' <summary>
''' Shared enumerations.
''' </summary>
Module Enumerations

    ''' <summary>
    ''' The status bar's panels, in designer order.
    ''' </summary>
    Public Enum StatusBarLocation As Short
        uMessage = 0
        uSunRiseSet = 1
        uMoonRiseSet = 2
        uLongLatTZDS = 3
    End Enum

End Module
