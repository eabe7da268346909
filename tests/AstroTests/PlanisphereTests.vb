Imports System.Text.RegularExpressions

''' <summary>
''' Star Charts > Planisphere: the chart and its recorded objects, the hit test, and the parts it
''' joins (NGC filter and decoder, object descriptions). Forms need an X display.
''' </summary>
<Collection("RegGlobals")>
Public Class PlanisphereTests

    ''' <summary>
    ''' Stars only, for 52 N 0 E on 15 January 2024 at 22:00 UT, on a chart of about 1000 pixels.
    ''' </summary>
    Private Shared Function StarChart() As frmPlanisphere
        globalVars.RegGlobals.Gp = 52
        globalVars.RegGlobals.Gl = 0
        globalVars.RegGlobals.Tz = 0
        globalVars.RegGlobals.Ds = 0
        Dim f As New frmPlanisphere With {.ClientSize = New Size(1160, 1000)}
        f.chkStars.Checked = True
        f.LoadCatalogues()
        f.dtpDate.Value = New Date(2024, 1, 15)
        f.txtTime.Text = "22:00"
        f.DrawChart()
        Return f
    End Function

    ''' <summary>
    ''' Then Sirius stands at altitude 19.8, azimuth 163.3 (south-south-east) and Arcturus at -6.2
    ''' (oracle: astronomy-engine); Canopus never rises at 52 N.
    ''' </summary>
    <Fact>
    Public Sub DrawChart_RecordsTheStarsAboveTheHorizonWhereTheyStand()
        Using f As frmPlanisphere = StarChart()
            Dim i As Integer = f.ChartObjects.FindIndex(Function(o) o.description.StartsWith("Star: Sirius,"))
            Assert.True(i >= 0)
            Assert.DoesNotContain(f.ChartObjects, Function(o) o.description.StartsWith("Star: Arcturus,") Or o.description.StartsWith("Star: Canopus,"))
            ' North up and east left: at azimuth 163.3 the star lies below the zenith and a little
            ' left of it, dx / dy = tan(163.3) = -0.30.
            Dim dx As Double = f.ChartObjects(i).Xpos - f.picChart.Image.Width \ 2
            Dim dy As Double = f.ChartObjects(i).YPos - f.picChart.Image.Height \ 2
            Assert.True(dy > 0)
            Assert.Equal(-0.3, dx / dy, 1)
        End Using
    End Sub

    <Fact>
    Public Sub FindObjectAt_FindsTheObjectWithinTheProximityOnly()
        Using f As frmPlanisphere = StarChart()
            Dim i As Integer = f.ChartObjects.FindIndex(Function(o) o.description.StartsWith("Star: Sirius,"))
            Dim x As Integer = f.ChartObjects(i).Xpos
            Dim y As Integer = f.ChartObjects(i).YPos
            Assert.Equal(i, f.FindObjectAt(x + 3, y - 4))       ' 5 pixels away
            Assert.Equal(-1, f.FindObjectAt(x + 4, y - 4))     ' 5.7 pixels away
            Assert.Equal(-1, f.FindObjectAt(0, 0))              ' outside the horizon
        End Using
    End Sub

    <Fact>
    Public Sub ChkNGCFilter_FilterOffDirectionsUnknownsTypesAndMarks()
        Dim n As New NGC
        With globalVars.RegGlobals
            .NGCFilterActive = "N"
            Assert.True(n.ChkNGCFilter("!", 20, 0, "?"))
            .NGCFilterActive = "Y"
            .NGCGalaxies = True : .NGCOpen = True
            .NGCRemarkable = True : .NGCVRemarkable = True : .NGCMagnificent = True
            .NGCExcludeUnknownBrightness = False : .NGCExcludeUnknownSize = False
            .NGCBrightThreshold = 10 : .NGCSizeThreshold = 7
            ' Brightness: "M" keeps the brighter (smaller magnitudes), "L" the fainter
            .NGCBrightDirection = "M" : .NGCSizeDirection = "L"
            Assert.Equal({True, False}, {n.ChkNGCFilter("", 9.5, 8, "GX"), n.ChkNGCFilter("", 10.5, 8, "GX")})
            .NGCBrightDirection = "L"
            Assert.Equal({False, True}, {n.ChkNGCFilter("", 9.5, 8, "GX"), n.ChkNGCFilter("", 10.5, 8, "GX")})
            ' Size: "L" keeps the larger, "S" the smaller
            Assert.Equal({True, False}, {n.ChkNGCFilter("", 10.5, 8, "GX"), n.ChkNGCFilter("", 10.5, 6, "GX")})
            .NGCSizeDirection = "S"
            Assert.Equal({False, True}, {n.ChkNGCFilter("", 10.5, 8, "GX"), n.ChkNGCFilter("", 10.5, 6, "GX")})
            ' Unknown (0) magnitude and size pass the thresholds unless excluded
            Assert.True(n.ChkNGCFilter("", 0, 0, "GX"))
            .NGCExcludeUnknownBrightness = True
            Assert.False(n.ChkNGCFilter("", 0, 6, "GX"))
            .NGCExcludeUnknownBrightness = False : .NGCExcludeUnknownSize = True
            Assert.False(n.ChkNGCFilter("", 10.5, 0, "GX"))
            .NGCExcludeUnknownSize = False
            ' A type switched off
            .NGCGalaxies = False
            Assert.Equal({False, True}, {n.ChkNGCFilter("", 10.5, 6, "GX"), n.ChkNGCFilter("", 10.5, 6, "OC")})
            ' The marks: remarkable off hides "!", very remarkable off hides "!!" but not "!"
            .NGCRemarkable = False
            Assert.Equal({False, True}, {n.ChkNGCFilter("!, B, L", 10.5, 6, "OC"), n.ChkNGCFilter("B, L", 10.5, 6, "OC")})
            .NGCRemarkable = True : .NGCVRemarkable = False
            Assert.Equal({False, True}, {n.ChkNGCFilter("!!, B, L", 10.5, 6, "OC"), n.ChkNGCFilter("!, B, L", 10.5, 6, "OC")})
        End With
    End Sub

    ''' <summary>
    ''' Dreyer's abbreviations, read with the ngc_descriptions meanings (v very, F faint, S small,
    ''' R round, B bright, L large, m much, E elongated, g gradually, b brighter, M middle).
    ''' </summary>
    <Fact>
    Public Sub GetNGCDecodes_ExpandsTypeAndDescription()
        Dim n As New NGC
        Dim typeText As String = ""
        Dim descText As String = ""
        Dim f As New frmPlanisphere
        f.LoadCatalogues()
        n.GetNGCDecodes("GX", typeText, "vF, S, R", descText)
        Assert.Equal("galaxy", typeText)
        Assert.Equal("very faint, small, round", Tidy(descText))
        n.GetNGCDecodes("PL", typeText, "B, L, mE 60°, vgbM", descText)
        Assert.Equal("planetary nebula", typeText)
        Assert.Equal("bright, large, much elongated 60° very gradually brighter middle", Tidy(descText))
        ' Empty parts, from doubled or trailing commas or doubled spaces, are skipped.
        n.GetNGCDecodes("GX", typeText, "vF,, S,", descText)
        Assert.Equal("very faint, small", Tidy(descText))
        n.GetNGCDecodes("GX", typeText, "vF  S", descText)
        Assert.Equal("very faint small", Tidy(descText))
    End Sub

    ''' <summary>
    ''' The decoder pads words with spaces; only the words and commas are compared.
    ''' </summary>
    Private Shared Function Tidy(ByVal pText As String) As String
        Return Regex.Replace(pText, "\s+", " ").Trim().Replace(" ,", ",")
    End Function

    ''' <summary>
    ''' Mintaka: RA 05h 32m 00s, Dec -00 17' 57" (a degree part of 0 still carries the minus). NGC 1747 (open cluster in Dorado): RA 4h 55.2m,
    ''' Dec -67 11'.
    ''' </summary>
    <Fact>
    Public Sub SetDescription_StarSouthOfTheEquatorAndNGCWithoutMagnitude()
        Dim d As New ObjectDescription
        Dim f As New frmPlanisphere
        f.LoadCatalogues()
        Dim i As Integer = Array.FindIndex(globalVars.stars.pos, Function(s) s.Name = "Mintaka")
        d.SetDescription(ObjectDescription.objectDescType.Star, i)
        Assert.StartsWith("Star: Mintaka, Mag: ", d.description)
        Assert.Equal({"05:32", "-00:17"}, {d.ra, d.dec})

        Dim saved() As globalVars.stAllNGCPositions = globalVars.NGC.pos
        Try
            globalVars.NGC.pos = {New globalVars.stAllNGCPositions With {.no = "NGC 1747", .Typ = "OC", .Ra = 4 + 55.2 / 60, .Dec = -(67 + 11 / 60)}}
            d.SetDescription(ObjectDescription.objectDescType.NGC, 0)
            Assert.StartsWith("NGC 1747, Type: OC, Diam: ?, Mag: ?", d.description)
            Assert.Equal({"04:55", "-67:11"}, {d.ra, d.dec})
        Finally
            globalVars.NGC.pos = saved
        End Try
    End Sub

End Class
