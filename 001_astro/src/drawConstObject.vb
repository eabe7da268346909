''' <summary>
''' This object draws the stars and other objects in a plantarium. It needs to draw these items in different ways
''' depending on wether it is drawing on a const object view or in a deep sky view. For example, it does not draw stars in
''' deep sky objects
''' </summary>
''' <remarks></remarks>
Public Class drawConstObject
    ''' <summary>
    ''' Target surface for every draw method; the class never assigns it, so the caller must set it
    ''' before calling drawMoon, drawgStar or drawgSkyObject, and again whenever the surface
    ''' changes.
    ''' </summary>
    Public gObject As Graphics
    ''' <summary>
    ''' Star icons by magnitude band, each kept as its own Bitmap copy of a resource so it can be
    ''' made transparent and recoloured in place; setBlackOnWhiteColours and setDefaultColours
    ''' dispose and replace all of these fields together.
    ''' </summary>
    Dim starBmpMagMn1 As New Bitmap(My.Resources.starMagMn1)
    Dim starBmpMag0 As New Bitmap(My.Resources.starMag0)
    Dim starBmpMag1 As New Bitmap(My.Resources.starMag1)
    Dim starBmpMag2 As New Bitmap(My.Resources.starMag2)
    Dim starBmpMag3 As New Bitmap(My.Resources.starMag3)
    Dim starBmpMag4 As New Bitmap(My.Resources.starMag4)
    Dim starBmpMag5 As New Bitmap(My.Resources.starMag5)
    Dim starBmpMag6 As New Bitmap(My.Resources.starMag51)
    Dim openClusterbmp As New Bitmap(My.Resources.openCluster)
    Dim globClusterbmp As New Bitmap(My.Resources.globularCluster)
    Dim planetaryNebBmp As New Bitmap(My.Resources.planetaryNeb)
    Dim diffuseNebBmp As New Bitmap(My.Resources.diffuseNeb)
    Dim galaxyBmp As New Bitmap(My.Resources.galaxy)
    Dim planetBmp As New Bitmap(My.Resources.planet)
    Dim ngcObjectBmp As New Bitmap(My.Resources.ngcObject)
    ''' <summary>
    ''' Moon phase images; the number in each name is the phase value that drawMoon's thresholds
    ''' centre on, from 0 up to 100.
    ''' </summary>
    Dim moon0 As New Bitmap(My.Resources.moon_0)
    Dim moon7 As New Bitmap(My.Resources.moon_7)
    Dim moon10 As New Bitmap(My.Resources.moon_10)
    Dim moon20 As New Bitmap(My.Resources.moon_20)
    Dim moon30 As New Bitmap(My.Resources.moon_30)
    Dim moon40 As New Bitmap(My.Resources.moon_40)
    Dim moon50 As New Bitmap(My.Resources.moon_50)
    Dim moon60 As New Bitmap(My.Resources.moon_60)
    Dim moon70 As New Bitmap(My.Resources.moon_70)
    Dim moon80 As New Bitmap(My.Resources.moon_80)
    Dim moon90 As New Bitmap(My.Resources.moon_90)
    Dim moon100 As New Bitmap(My.Resources.moon_100)

    ''' <summary>
    ''' Default for drawgSkyObject's pMag; when a star type is drawn without a magnitude, -99
    ''' reaches drawgStar and falls in its lowest band (&lt;= -1.5), so it gets the brightest icon.
    ''' </summary>
    Public Const NO_MAG As Integer = -99

    Const TEXT_OFF As Integer = 10
    Public Enum drawTarget As Integer
        altAzView = 0
        constObjectsView = 1
        classicView = 2
        stereoGraphicView = 3
    End Enum

    ''' <summary>
    ''' Selects which icon drawgDeepSky draws; only drawgSkyObject maps catalogue type strings onto
    ''' these values.
    ''' </summary>
    Public Enum deepSkyDrawType As Integer
        openCluster = 0
        globCluster = 1
        planetNeb = 2
        diffuseNeb = 3
        galaxy = 4
        planet = 5
        ngcObject = 6

    End Enum
    Public chartBackColour As Color
    Public chartConstShapeColour As Color
    Public chartObjectTextColour As Color
    Public chartAxisLineColour As Color
    ''' <summary>
    ''' Records which scheme was last applied, so setCurrentColours can restore the matching colours
    ''' without rebuilding any bitmap.
    ''' </summary>
    Dim chartBlackAndWhite As Boolean = False

    Sub New()

        ' Star icons use GDI+'s default transparent colour, while the deep-sky icons name black
        ' explicitly; the moon images are left opaque here and only get black made transparent
        ' when setDefaultColours runs.
        starBmpMagMn1.MakeTransparent()
        starBmpMag0.MakeTransparent()
        starBmpMag1.MakeTransparent()
        starBmpMag2.MakeTransparent()
        starBmpMag3.MakeTransparent()
        starBmpMag4.MakeTransparent()
        starBmpMag5.MakeTransparent()
        starBmpMag6.MakeTransparent()
        openClusterbmp.MakeTransparent(Color.Black)
        globClusterbmp.MakeTransparent(Color.Black)
        planetaryNebBmp.MakeTransparent(Color.Black)
        diffuseNebBmp.MakeTransparent(Color.Black)
        galaxyBmp.MakeTransparent(Color.Black)
        planetBmp.MakeTransparent(Color.Black)
        ngcObjectBmp.MakeTransparent(Color.Black)

    End Sub
    Public Sub drawMoon(ByVal pX As Integer, ByVal pY As Integer, ByVal pMoonPhase As Integer)
        Dim offSetX As Integer
        Dim offSetY As Integer
        ' Every phase is centred using moon100's size, so the other moon images line up only if
        ' they share its dimensions. VB's / gives a Double that is rounded to even on assignment,
        ' e.g. a width of 15 gives 7.5 and an offset of 8.
        offSetX = moon100.Width / 2
        offSetY = moon100.Height / 2

        ' pMoonPhase is an Integer, so the half-way thresholds act on whole numbers: 0 or less
        ' gives moon0, 1 to 7 gives moon7, 8 to 14 gives moon10, 15 to 24 gives moon20, and so on
        ' up to 85 to 94 for moon90; 95 and above, including values past 100, give moon100.
        If pMoonPhase < 1 Then
            gObject.DrawImage(moon0, (pX - offSetX), (pY - offSetY))
        ElseIf pMoonPhase < 7.5 Then
            gObject.DrawImage(moon7, (pX - offSetX), (pY - offSetY))
        ElseIf pMoonPhase < 15 Then
            gObject.DrawImage(moon10, (pX - offSetX), (pY - offSetY))
        ElseIf pMoonPhase < 25 Then
            gObject.DrawImage(moon20, (pX - offSetX), (pY - offSetY))
        ElseIf pMoonPhase < 35 Then
            gObject.DrawImage(moon30, (pX - offSetX), (pY - offSetY))
        ElseIf pMoonPhase < 45 Then
            gObject.DrawImage(moon40, (pX - offSetX), (pY - offSetY))
        ElseIf pMoonPhase < 55 Then
            gObject.DrawImage(moon50, (pX - offSetX), (pY - offSetY))
        ElseIf pMoonPhase < 65 Then
            gObject.DrawImage(moon60, (pX - offSetX), (pY - offSetY))
        ElseIf pMoonPhase < 75 Then
            gObject.DrawImage(moon70, (pX - offSetX), (pY - offSetY))
        ElseIf pMoonPhase < 85 Then
            gObject.DrawImage(moon80, (pX - offSetX), (pY - offSetY))
        ElseIf pMoonPhase < 95 Then
            gObject.DrawImage(moon90, (pX - offSetX), (pY - offSetY))
        Else
            gObject.DrawImage(moon100, (pX - offSetX), (pY - offSetY))
        End If
    End Sub
    ''' <summary>
    ''' Picks a star icon by magnitude band and draws it centred on (pX, pY). Smaller magnitudes are
    ''' brighter and map to lower indices.
    ''' </summary>
    Public Sub drawgStar(ByVal pMag As Single, ByVal pX As Integer, ByVal pY As Integer)
        Dim myIndex As Integer
        Dim offSetX As Integer
        Dim offSetY As Integer
        myIndex = 0
        ' Bands are one magnitude wide and centred on whole numbers. Boundaries go to the earlier
        ' branch because the first true test wins: 0.5 gives index 0, 1.5 gives 1 and -0.5 gives
        ' -1. Anything above 5.5, and any value that fails every test, gives 6.
        If pMag <= -1.5 Then
            myIndex = -2
        ElseIf pMag > -1.5 And pMag <= -0.5 Then
            myIndex = -1
        ElseIf pMag > -0.5 And pMag <= 0.5 Then
            myIndex = 0
        ElseIf pMag >= 0.5 And pMag <= 1.5 Then
            myIndex = 1
        ElseIf pMag >= 1.5 And pMag <= 2.5 Then
            myIndex = 2
        ElseIf pMag >= 2.5 And pMag <= 3.5 Then
            myIndex = 3
        ElseIf pMag >= 3.5 And pMag <= 4.5 Then
            myIndex = 4
        ElseIf pMag >= 4.5 And pMag <= 5.5 Then
            myIndex = 5
        Else
            myIndex = 6
        End If

        ' Indices -2 and -1 share starBmpMagMn1, so everything at or below -0.5 looks the same.
        ' Case Else cannot be reached from the mapping above but falls back to the faintest icon.
        Select Case myIndex

            Case -2
                offSetX = starBmpMagMn1.Width / 2
                offSetY = starBmpMagMn1.Height / 2
                gObject.DrawImage(starBmpMagMn1, (pX - offSetX), (pY - offSetY))
            Case -1
                offSetX = starBmpMagMn1.Width / 2
                offSetY = starBmpMagMn1.Height / 2
                gObject.DrawImage(starBmpMagMn1, (pX - offSetX), (pY - offSetY))
            Case 0
                offSetX = starBmpMag0.Width / 2
                offSetY = starBmpMag0.Height / 2
                gObject.DrawImage(starBmpMag0, (pX - offSetX), (pY - offSetY))
            Case 1
                offSetX = starBmpMag1.Width / 2
                offSetY = starBmpMag1.Height / 2
                gObject.DrawImage(starBmpMag1, (pX - offSetX), (pY - offSetY))
            Case 2
                offSetX = starBmpMag2.Width / 2
                offSetY = starBmpMag2.Height / 2
                gObject.DrawImage(starBmpMag2, (pX - offSetX), (pY - offSetY))
            Case 3
                offSetX = starBmpMag3.Width / 2
                offSetY = starBmpMag3.Height / 2
                gObject.DrawImage(starBmpMag3, (pX - offSetX), (pY - offSetY))
            Case 4
                offSetX = starBmpMag4.Width / 2
                offSetY = starBmpMag4.Height / 2
                gObject.DrawImage(starBmpMag4, (pX - offSetX), (pY - offSetY))
            Case 5
                offSetX = starBmpMag5.Width / 2
                offSetY = starBmpMag5.Height / 2
                gObject.DrawImage(starBmpMag5, (pX - offSetX), (pY - offSetY))
            Case 6
                offSetX = starBmpMag6.Width / 2
                offSetY = starBmpMag6.Height / 2
                gObject.DrawImage(starBmpMag6, (pX - offSetX), (pY - offSetY))
            Case Else
                offSetX = starBmpMag6.Width / 2
                offSetY = starBmpMag6.Height / 2
                gObject.DrawImage(starBmpMag6, (pX - offSetX), (pY - offSetY))
        End Select
    End Sub
    ''' <summary>
    ''' Main entry point for plotting: maps a catalogue type code to either a star icon, sized by
    ''' pMag, or a deep-sky icon. pType must match a listed code exactly. Codes on several lines are
    ''' handled by the first Case that lists them.
    ''' </summary>
    Public Sub drawgSkyObject(ByVal pType As String, ByVal px As Integer, ByVal py As Integer, Optional ByRef pMag As Integer = NO_MAG, Optional ByVal pNGCSubType As String = "", Optional pSpectralType As String = "")

        '#######################################################################################################
        '
        '   Draw Star or Deep Sky Object
        '   

        Select Case pType
            ' Planets use a fixed icon and ignore pMag.
            Case "PLA", "PL", "PLANET"
                drawgDeepSky(deepSkyDrawType.planet, px, py)
            ' All star-like codes, including double, multiple and variable star codes, go to
            ' drawgStar with the caller's magnitude.
            Case "BS", "RS", "SN", "Car", "CAR", "Q", "QS", "RS"
                drawgStar(pMag, px, py)
            Case "BSC"
                drawgStar(pMag, px, py)
            Case "DS", "TS", "QS", "MS", "CDB", "DBL", "MUL"
                drawgStar(pMag, px, py)
            Case "VS"
                drawgStar(pMag, px, py)
            Case "SN", "DN", "EM", "E/R", "EN", "RN", "SNR"
                drawgDeepSky(deepSkyDrawType.diffuseNeb, px, py)
            Case "G", "G-E", "G-E", "G-I", "G-L", "G-S", "GAL", "SG", "IG", "EG"
                drawgDeepSky(deepSkyDrawType.galaxy, px, py)
            Case "GC"
                drawgDeepSky(deepSkyDrawType.globCluster, px, py)
            Case "OC"
                drawgDeepSky(deepSkyDrawType.openCluster, px, py)
            Case "PN", "PN?", "BN", "DF"
                drawgDeepSky(deepSkyDrawType.planetNeb, px, py)
            ' NGC and IC entries depend on pNGCSubType. An empty subtype gives the generic NGC
            ' icon. "-", "KT" and "PD" draw nothing. The other known subtypes map to a deep-sky
            ' icon or to a star.
            Case "NGC", "IC", "IC "
                If pNGCSubType <> "" Then
                    Select Case pNGCSubType
                        Case "-"
                        Case "*"
                            ' Star-like subtypes have no magnitude here, so 6 is passed as a
                            ' constant; 6 is above 5.5 and always selects the faintest star icon.
                            drawgStar(6, px, py)
                        Case "***"
                            drawgStar(6, px, py)
                        Case "*?"
                            drawgStar(6, px, py)
                        Case "?"
                            drawgStar(6, px, py)
                        Case "AST"
                            drawgStar(6, px, py)
                        Case "C+N"
                            drawgStar(6, px, py)
                        Case "D*"
                            drawgStar(6, px, py)
                        Case "D*?"
                            drawgStar(6, px, py)
                        Case "GB"
                            drawgDeepSky(deepSkyDrawType.globCluster, px, py)
                        Case "GX"
                            drawgDeepSky(deepSkyDrawType.galaxy, px, py)
                        Case "KT"
                        Case "NB"
                            drawgDeepSky(deepSkyDrawType.diffuseNeb, px, py)
                        Case "OC"
                            drawgDeepSky(deepSkyDrawType.openCluster, px, py)
                        Case "PD"
                        Case "PL"
                            drawgDeepSky(deepSkyDrawType.planetNeb, px, py)
                        ' Any subtype not listed, including a known one with different spacing or
                        ' case, is drawn as a faint star rather than rejected.
                        Case Else
                            drawgStar(6, px, py)
                    End Select

                Else
                    drawgDeepSky(deepSkyDrawType.ngcObject, px, py)
                End If
            Case Else
                ' An unrecognised type draws nothing and is reported through the program's
                ' messaging, so a bad catalogue row does not stop the rest of the chart from
                ' drawing.
                VALRILINMsg("Inavlid object type of (" & pType & ") passed to DrawObject", "", messaging.msgType.Errors)

        End Select

    End Sub

    ''' <summary>
    ''' Draws one deep-sky icon centred on (pX, pY), using the same half-size offsets as the star
    ''' and moon drawing. Private, so it is only reached through drawgSkyObject's type mapping.
    ''' </summary>
    Private Sub drawgDeepSky(ByVal pType As deepSkyDrawType, ByVal pX As Integer, ByVal pY As Integer)
        Dim offSetX As Integer
        Dim offSetY As Integer
        Select Case pType
            Case deepSkyDrawType.diffuseNeb
                offSetX = diffuseNebBmp.Width / 2
                offSetY = diffuseNebBmp.Height / 2
                gObject.DrawImage(diffuseNebBmp, (pX - offSetX), (pY - offSetY))
            Case deepSkyDrawType.galaxy
                offSetX = galaxyBmp.Width / 2
                offSetY = galaxyBmp.Height / 2
                gObject.DrawImage(galaxyBmp, (pX - offSetX), (pY - offSetY))
            Case deepSkyDrawType.globCluster
                offSetX = globClusterbmp.Width / 2
                offSetY = globClusterbmp.Height / 2
                gObject.DrawImage(globClusterbmp, (pX - offSetX), (pY - offSetY))
            Case deepSkyDrawType.openCluster
                offSetX = openClusterbmp.Width / 2
                offSetY = openClusterbmp.Height / 2
                gObject.DrawImage(openClusterbmp, (pX - offSetX), (pY - offSetY))
            Case deepSkyDrawType.planetNeb
                offSetX = planetaryNebBmp.Width / 2
                offSetY = planetaryNebBmp.Height / 2
                gObject.DrawImage(planetaryNebBmp, (pX - offSetX), (pY - offSetY))
            Case deepSkyDrawType.planet
                offSetX = planetBmp.Width / 2
                offSetY = planetBmp.Height / 2
                gObject.DrawImage(planetBmp, (pX - offSetX), (pY - offSetY))
            Case deepSkyDrawType.ngcObject
                offSetX = ngcObjectBmp.Width / 2
                offSetY = ngcObjectBmp.Height / 2
                gObject.DrawImage(ngcObjectBmp, (pX - offSetX), (pY - offSetY))
            ' Only reached by an integer cast to deepSkyDrawType that names no member; nothing is
            ' drawn in that case.
            Case Else
                UtlErr("Invalid type sent to drawDeepSky", "drawDeepSky")
        End Select


    End Sub
    ''' <summary>
    ''' Switches the chart to black on white for printing-style output: sets the four public chart
    ''' colours, then rebuilds every icon with black and white swapped so the symbols stay visible
    ''' on a white background.
    ''' </summary>
    Public Sub setBlackOnWhiteColours()

        Try

            ' Set first so setCurrentColours reapplies this scheme later even though it touches no
            ' bitmaps.
            chartBlackAndWhite = True

            chartBackColour = Color.White
            chartConstShapeColour = Color.Black
            chartObjectTextColour = Color.Black
            chartAxisLineColour = Color.Black

            ' Each bitmap is disposed and reloaded from the resource instead of being flipped in
            ' place. Flipping an already flipped image would swap it back, so repeated calls, or
            ' calls after setDefaultColours, always start from the untouched resource image.
            starBmpMagMn1.Dispose()
            starBmpMag0.Dispose()
            starBmpMag1.Dispose()
            starBmpMag2.Dispose()
            starBmpMag3.Dispose()
            starBmpMag4.Dispose()
            starBmpMag5.Dispose()
            starBmpMag6.Dispose()
            openClusterbmp.Dispose()
            globClusterbmp.Dispose()
            planetaryNebBmp.Dispose()
            diffuseNebBmp.Dispose()
            galaxyBmp.Dispose()
            planetBmp.Dispose()
            ngcObjectBmp.Dispose()
            moon0.Dispose()
            moon7.Dispose()
            moon10.Dispose()
            moon20.Dispose()
            moon30.Dispose()
            moon40.Dispose()
            moon50.Dispose()
            moon60.Dispose()
            moon70.Dispose()
            moon80.Dispose()
            moon90.Dispose()
            moon100.Dispose()
            starBmpMagMn1 = New Bitmap(My.Resources.starMagMn1)
            starBmpMag0 = New Bitmap(My.Resources.starMag0)
            starBmpMag1 = New Bitmap(My.Resources.starMag1)
            starBmpMag2 = New Bitmap(My.Resources.starMag2)
            starBmpMag3 = New Bitmap(My.Resources.starMag3)
            starBmpMag4 = New Bitmap(My.Resources.starMag4)
            starBmpMag5 = New Bitmap(My.Resources.starMag5)
            starBmpMag6 = New Bitmap(My.Resources.starMag51)
            openClusterbmp = New Bitmap(My.Resources.openCluster)
            globClusterbmp = New Bitmap(My.Resources.globularCluster)
            planetaryNebBmp = New Bitmap(My.Resources.planetaryNeb)
            diffuseNebBmp = New Bitmap(My.Resources.diffuseNeb)
            galaxyBmp = New Bitmap(My.Resources.galaxy)
            planetBmp = New Bitmap(My.Resources.planet)
            ngcObjectBmp = New Bitmap(My.Resources.ngcObject)
            moon0 = New Bitmap(My.Resources.moon_0)
            moon7 = New Bitmap(My.Resources.moon_7)
            moon10 = New Bitmap(My.Resources.moon_10)
            moon20 = New Bitmap(My.Resources.moon_20)
            moon30 = New Bitmap(My.Resources.moon_30)
            moon40 = New Bitmap(My.Resources.moon_40)
            moon50 = New Bitmap(My.Resources.moon_50)
            moon60 = New Bitmap(My.Resources.moon_60)
            moon70 = New Bitmap(My.Resources.moon_70)
            moon80 = New Bitmap(My.Resources.moon_80)
            moon90 = New Bitmap(My.Resources.moon_90)
            moon100 = New Bitmap(My.Resources.moon_100)

            ' Transparency is applied before flipping. Pixels made transparent become
            ' ARGB(0,0,0,0), which does not equal the opaque black that flipBlackWhitePixels tests
            ' for, so the background stays transparent while opaque black outlines turn white.
            starBmpMagMn1.MakeTransparent()
            starBmpMag0.MakeTransparent()
            starBmpMag1.MakeTransparent()
            starBmpMag2.MakeTransparent()
            starBmpMag3.MakeTransparent()
            starBmpMag4.MakeTransparent()
            starBmpMag5.MakeTransparent()
            starBmpMag6.MakeTransparent()
            openClusterbmp.MakeTransparent(Color.Black)
            globClusterbmp.MakeTransparent(Color.Black)
            planetaryNebBmp.MakeTransparent(Color.Black)
            diffuseNebBmp.MakeTransparent(Color.Black)
            galaxyBmp.MakeTransparent(Color.Black)
            planetBmp.MakeTransparent(Color.Black)
            ngcObjectBmp.MakeTransparent(Color.Black)

            flipBlackWhitePixels(starBmpMagMn1)
            flipBlackWhitePixels(starBmpMag0)
            flipBlackWhitePixels(starBmpMag1)
            flipBlackWhitePixels(starBmpMag2)
            flipBlackWhitePixels(starBmpMag3)
            flipBlackWhitePixels(starBmpMag4)
            flipBlackWhitePixels(starBmpMag5)
            flipBlackWhitePixels(starBmpMag6)
            flipBlackWhitePixels(openClusterbmp)
            flipBlackWhitePixels(globClusterbmp)
            flipBlackWhitePixels(planetaryNebBmp)
            flipBlackWhitePixels(diffuseNebBmp)
            flipBlackWhitePixels(galaxyBmp)
            flipBlackWhitePixels(planetBmp)
            flipBlackWhitePixels(ngcObjectBmp)
            ' The moon images are not made transparent in this mode, so their opaque black
            ' background is flipped to white and blends with the white chart.
            flipBlackWhitePixels(moon0)
            flipBlackWhitePixels(moon7)
            flipBlackWhitePixels(moon10)
            flipBlackWhitePixels(moon20)
            flipBlackWhitePixels(moon30)
            flipBlackWhitePixels(moon40)
            flipBlackWhitePixels(moon50)
            flipBlackWhitePixels(moon60)
            flipBlackWhitePixels(moon70)
            flipBlackWhitePixels(moon80)
            flipBlackWhitePixels(moon90)
            flipBlackWhitePixels(moon100)

        Catch ex As Exception
            ' Any failure is shown to the user and swallowed; the bitmaps disposed or reloaded
            ' before the failure stay as they are.
            MsgBox(ex.Message & vbNewLine & _
                   "In Sub: " & Reflection.MethodBase.GetCurrentMethod().Name)
        End Try

    End Sub
    ''' <summary>
    ''' Restores the user's saved colours from My.Settings and rebuilds every icon from the original
    ''' resources. This undoes a previous setBlackOnWhiteColours because the flipped bitmaps are
    ''' replaced, not flipped back.
    ''' </summary>
    Public Sub setDefaultColours()


        Try
            chartBlackAndWhite = False
            chartBackColour = My.Settings.Colour_ChartBackgroundColour
            chartConstShapeColour = My.Settings.Colour_ChartConstShapesColour
            chartObjectTextColour = My.Settings.Colour_ChartObjectTextColour
            ' The axis line colour is fixed at white in this scheme rather than read from
            ' settings.
            chartAxisLineColour = Color.White
            ' The dispose-then-reload order matches setBlackOnWhiteColours, so each field holds
            ' exactly one live bitmap once the method finishes.
            starBmpMagMn1.Dispose()
            starBmpMag0.Dispose()
            starBmpMag1.Dispose()
            starBmpMag2.Dispose()
            starBmpMag3.Dispose()
            starBmpMag4.Dispose()
            starBmpMag5.Dispose()
            starBmpMag6.Dispose()
            openClusterbmp.Dispose()
            globClusterbmp.Dispose()
            planetaryNebBmp.Dispose()
            diffuseNebBmp.Dispose()
            galaxyBmp.Dispose()
            planetBmp.Dispose()
            ngcObjectBmp.Dispose()
            moon0.Dispose()
            moon7.Dispose()
            moon10.Dispose()
            moon20.Dispose()
            moon30.Dispose()
            moon40.Dispose()
            moon50.Dispose()
            moon60.Dispose()
            moon70.Dispose()
            moon80.Dispose()
            moon90.Dispose()
            moon100.Dispose()
            starBmpMagMn1 = New Bitmap(My.Resources.starMagMn1)
            starBmpMag0 = New Bitmap(My.Resources.starMag0)
            starBmpMag1 = New Bitmap(My.Resources.starMag1)
            starBmpMag2 = New Bitmap(My.Resources.starMag2)
            starBmpMag3 = New Bitmap(My.Resources.starMag3)
            starBmpMag4 = New Bitmap(My.Resources.starMag4)
            starBmpMag5 = New Bitmap(My.Resources.starMag5)
            starBmpMag6 = New Bitmap(My.Resources.starMag51)
            openClusterbmp = New Bitmap(My.Resources.openCluster)
            globClusterbmp = New Bitmap(My.Resources.globularCluster)
            planetaryNebBmp = New Bitmap(My.Resources.planetaryNeb)
            diffuseNebBmp = New Bitmap(My.Resources.diffuseNeb)
            galaxyBmp = New Bitmap(My.Resources.galaxy)
            planetBmp = New Bitmap(My.Resources.planet)
            ngcObjectBmp = New Bitmap(My.Resources.ngcObject)
            moon0 = New Bitmap(My.Resources.moon_0)
            moon7 = New Bitmap(My.Resources.moon_7)
            moon10 = New Bitmap(My.Resources.moon_10)
            moon20 = New Bitmap(My.Resources.moon_20)
            moon30 = New Bitmap(My.Resources.moon_30)
            moon40 = New Bitmap(My.Resources.moon_40)
            moon50 = New Bitmap(My.Resources.moon_50)
            moon60 = New Bitmap(My.Resources.moon_60)
            moon70 = New Bitmap(My.Resources.moon_70)
            moon80 = New Bitmap(My.Resources.moon_80)
            moon90 = New Bitmap(My.Resources.moon_90)
            moon100 = New Bitmap(My.Resources.moon_100)

            starBmpMagMn1.MakeTransparent()
            starBmpMag0.MakeTransparent()
            starBmpMag1.MakeTransparent()
            starBmpMag2.MakeTransparent()
            starBmpMag3.MakeTransparent()
            starBmpMag4.MakeTransparent()
            starBmpMag5.MakeTransparent()
            starBmpMag6.MakeTransparent()
            openClusterbmp.MakeTransparent(Color.Black)
            globClusterbmp.MakeTransparent(Color.Black)
            planetaryNebBmp.MakeTransparent(Color.Black)
            diffuseNebBmp.MakeTransparent(Color.Black)
            galaxyBmp.MakeTransparent(Color.Black)
            planetBmp.MakeTransparent(Color.Black)
            ngcObjectBmp.MakeTransparent(Color.Black)
            ' Unlike the constructor, this also makes the moon images' black background
            ' transparent, so after this call the moon draws without its black surround.
            moon0.MakeTransparent(Color.Black)
            moon7.MakeTransparent(Color.Black)
            moon10.MakeTransparent(Color.Black)
            moon20.MakeTransparent(Color.Black)
            moon30.MakeTransparent(Color.Black)
            moon40.MakeTransparent(Color.Black)
            moon50.MakeTransparent(Color.Black)
            moon60.MakeTransparent(Color.Black)
            moon70.MakeTransparent(Color.Black)
            moon80.MakeTransparent(Color.Black)
            moon90.MakeTransparent(Color.Black)
            moon100.MakeTransparent(Color.Black)

        Catch ex As Exception
            MsgBox(ex.Message & vbNewLine & _
                  "In Sub: " & Reflection.MethodBase.GetCurrentMethod().Name)


        End Try

    End Sub

    ''' <summary>
    ''' Swaps pure opaque black and pure opaque white pixel by pixel. Only exact ARGB 255,0,0,0 and
    ''' 255,255,255,255 are changed; grey, coloured, anti-aliased and transparent pixels are left as
    ''' they are. GetPixel and SetPixel make the cost one call pair per pixel, e.g. 32 by 32 gives
    ''' 1024 reads.
    ''' </summary>
    Private Sub flipBlackWhitePixels(ByRef pBmp As Bitmap)
        Dim i As Integer
        Dim color1 As Color
        Try
            For i = 0 To pBmp.Width - 1
                Dim j As Integer
                For j = 0 To pBmp.Height - 1
                    color1 = pBmp.GetPixel(i, j)

                    ' Colours are compared as freshly built ARGB values, not named colours,
                    ' because the Color returned by GetPixel carries no name.
                    If color1 = System.Drawing.Color.FromArgb(255, 0, 0, 0) Then
                        pBmp.SetPixel(i, j, System.Drawing.Color.White)
                    ElseIf color1 = System.Drawing.Color.FromArgb(255, 255, 255, 255) Then
                        pBmp.SetPixel(i, j, System.Drawing.Color.Black)
                    End If

                Next

            Next


        Catch ex As Exception
            ' An error in one bitmap is reported and stops only that bitmap's flip; the caller
            ' continues with the next one.
            MsgBox(ex.Message & vbNewLine & _
                   "In Sub: " & Reflection.MethodBase.GetCurrentMethod().Name)
        End Try

    End Sub
    ''' <summary>
    ''' Reapplies the colour fields for the scheme stored in chartBlackAndWhite without disposing or
    ''' reloading any bitmap. This is the cheap way to pick up changed My.Settings colours; the
    ''' values match those set by the two scheme methods above.
    ''' </summary>
    Public Sub setCurrentColours()
        If chartBlackAndWhite Then
            chartBackColour = Color.White
            chartConstShapeColour = Color.Black
            chartObjectTextColour = Color.Black
            chartAxisLineColour = Color.Black
        Else
            chartBackColour = My.Settings.Colour_ChartBackgroundColour
            chartConstShapeColour = My.Settings.Colour_ChartConstShapesColour
            chartObjectTextColour = My.Settings.Colour_ChartObjectTextColour
            chartAxisLineColour = Color.White
        End If
    End Sub
End Class
