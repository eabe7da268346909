' Loads the user's saved settings into the RegGlobals fields in one pass. InitGlobals reloads the
' settings store and copies each value across. It converts latitude and longitude from degrees and
' minutes into decimal Gp and Gl, and finds the home folder by cutting the executable's path at
' its last bin folder. It must run before any code that reads RegGlobals, and it returns True
' whatever fails inside it.
Imports System.Drawing.Drawing2D
Module ResourceGlobals
    Function InitGlobals() As Boolean
        ' Use app.config file instead of .ini file
        ' See: Right Click Project | Properties | Settings
        On Error Resume Next
        ' Reload re-reads the saved values, dropping any unsaved changes made to My.Settings in
        ' memory.
        My.Settings.Reload()
        RegGlobals.FirstUse = My.Settings.firstUse
        RegGlobals.ShowPlanisphereScreen = My.Settings.showPlanisphereScreen
        RegGlobals.latitudeDegs = My.Settings.latitudeDegs
        RegGlobals.latitudeMins = My.Settings.latitudeMins
        ' Runs after both latitude parts are set, since it reads them to fill Gp; the same order
        ' applies to longitude and Gl below.
        HMStoDecimal(RegGlobals.latitudeDegs, RegGlobals.latitudeMins, 0, RegGlobals.Gp)
        RegGlobals.longitudeDegs = My.Settings.longitudeDegs
        RegGlobals.longitudeMins = My.Settings.longitudeMins
        HMStoDecimal(RegGlobals.longitudeDegs, RegGlobals.longitudeMins, 0, RegGlobals.Gl)
        ' CShort rounds a fractional value and fails beyond the Short range, in which case the
        ' field keeps its old value.
        RegGlobals.Tz = CShort(My.Settings.TimeZone)
        RegGlobals.Ds = CShort(My.Settings.DayLightSaving)
        RegGlobals.HomeFolder = getApplicationPath()

        RegGlobals.Colour_ChartBackgroundColour = My.Settings.Colour_ChartBackgroundColour
        RegGlobals.Colour_ChartConstShapesColour = My.Settings.Colour_ChartConstShapesColour
        RegGlobals.Colour_ChartObjectTextColour = My.Settings.Colour_ChartObjectTextColour
        RegGlobals.Colour_ChartConstNamesColour = My.Settings.Colour_ChartConstNamesColour

        RegGlobals.MDIGradientYN = My.Settings.MDIGradient
        RegGlobals.MDISolidColour = My.Settings.MDISolidColour
        RegGlobals.NGCFilterActive = My.Settings.NGCFilterActive
        RegGlobals.NGCBrightDirection = My.Settings.BrightnessDirection
        RegGlobals.NGCSizeDirection = My.Settings.SizeDirection
        RegGlobals.PrefOptionACKAgenda = My.Settings.OptAgendaACK
        RegGlobals.MaximizeStarCharts = My.Settings.OptMaximizeStarCharts
        RegGlobals.PrefOptionAutoRedrawDateIncDec = My.Settings.PrefOptionAutoRedrawDateIncDec
        ' Always "L"; this preference is not read from the settings.
        RegGlobals.PrefTimeDisplay = "L"

        ' CByte accepts only 0 to 255; a stored threshold outside that range fails and, under On
        ' Error Resume Next, leaves the old threshold in place.
        RegGlobals.NGCBrightThreshold = CByte(My.Settings.BrightnessThreshold)
        RegGlobals.NGCSizeThreshold = CByte(My.Settings.SizeThreshold)
        RegGlobals.NGCExcludeUnknownBrightness = My.Settings.BrightnessExclude
        RegGlobals.NGCExcludeUnknownSize = My.Settings.SizeExclude
        RegGlobals.NGCGalaxies = My.Settings.ShowGalaxies
        RegGlobals.NGCGlobs = My.Settings.ShowGlobs
        RegGlobals.NGCOther = My.Settings.ShowOther
        RegGlobals.NGCOpen = My.Settings.ShowOpen
        RegGlobals.NGCPnebs = My.Settings.ShowPnebs
        RegGlobals.NGCExcludeUnknown = My.Settings.ShowExcludeUnknown
        RegGlobals.NGCNebs = My.Settings.ShowNebs
        RegGlobals.NGCStars = My.Settings.ShowStars
        RegGlobals.NGCRemarkable = My.Settings.ShowRemarkable
        RegGlobals.NGCVRemarkable = My.Settings.ShowVRemarkable
        RegGlobals.NGCMagnificent = My.Settings.ShowMagnificent

        RegGlobals.OptAgendaACK = My.Settings.OptAgendaACK

        RegGlobals.font_constellationNameFont = My.Settings.font_ConstellationNameFont
        RegGlobals.font_constellationObjectFont = My.Settings.font_ConstellationObjectFont
        RegGlobals.font_ChartAxisLabelsFont = My.Settings.font_ChartAxisLabelFont

        Return True
    End Function
    Private Function getApplicationPath() As String
        Dim folder As String
        folder = My.Application.Info.DirectoryPath
        ' The path is cut at its last "bin" folder, so "C:\App\bin" and "C:\App\bin\Debug" give
        ' "C:\App", and "C:\binaries" stays as it is.
        Dim binAt As Integer = InStrRev(folder & "\", "\bin\")
        ' InStrRev gives a 1-based position: for "C:\App\bin\Debug\" it returns 7, and
        ' Left(folder, 6) gives "C:\App".
        If binAt > 0 Then folder = Left(folder, binAt - 1)
        Return folder
    End Function
End Module
