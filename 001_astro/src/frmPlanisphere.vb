Imports System.Drawing.Drawing2D
Imports System.Globalization
Imports astro.DataSetCTableAdapters

''' <summary>
''' The sky above the horizon for the place in RegGlobals at the date and time on the form: the
''' horizon is the circle, the zenith its centre, north at the top and east on the left
''' (azimuthal equidistant, the radius in proportion to the zenith distance). Every object drawn is
''' recorded in ChartObjects, which the mouse looks up.
''' </summary>
Public Class frmPlanisphere

    ''' <summary>
    ''' Names are printed only for stars at least this bright, so the chart stays readable.
    ''' </summary>
    Const STAR_NAME_MAG As Single = 2.5
    ''' <summary>
    ''' Pixel offset that puts every label to the right of and above its object's point, so the text
    ''' does not cover the symbol.
    ''' </summary>
    Const LABEL_OFF As Integer = 6

    ''' <summary>
    ''' Cleared and refilled by each DrawChart, in the order the layers draw. The mouse handlers
    ''' index into it, and FindObjectAt relies on this order to settle ties.
    ''' </summary>
    Friend ChartObjects As New List(Of gAllChartObjectPositions)
    ''' <summary>
    ''' Holds the Graphics (gObject) for the bitmap being drawn and the current colour scheme.
    ''' SetColours switches the colours, and DrawChart sets a new gObject and disposes it on every
    ''' redraw.
    ''' </summary>
    Private mDraw As New drawConstObject
    Private mGraph As New drawGraphics
    Private mCoord As New coordinates
    Private mCalc As New calculations
    Private mObjDesc As New ObjectDescription
    Private mNGC As New NGC
    ''' <summary>
    ''' The bitmap of the chart being drawn. At the end of DrawChart it becomes picChart.Image and
    ''' the previous image is disposed.
    ''' </summary>
    Private mBmp As Bitmap
    ''' <summary>
    ''' Centre and horizon radius in pixels, set at the start of each DrawChart and read by
    ''' AltAzToXY. For a 600 by 400 box the centre is (300, 200) and the radius is min(300, 200) -
    ''' 24 = 176.
    ''' </summary>
    Private mCx, mCy, mRadius As Integer
    ''' <summary>
    ''' Local sidereal time in hours for the chart being drawn. DrawChart sets it before any layer,
    ''' and RaDecToXY reads it for every point.
    ''' </summary>
    Private mLST As Double
    ''' <summary>
    ''' False until Load has set the boxes from the settings, so their events neither save nor draw.
    ''' </summary>
    Private mLoaded As Boolean = False

    ''' <summary>
    ''' The order matters here. The boxes take their settings while mLoaded is still False, so their
    ''' events do nothing. The colours follow the black-on-white box. The catalogues are read before
    ''' the first draw, and mLoaded is only set once everything before it has succeeded.
    ''' </summary>
    Private Sub frmPlanisphere_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' If any step throws, the rest of Load is skipped and mLoaded stays False. After that,
            ' ticking a box or resizing the form neither saves nor redraws.
            For Each mBox In BoxSettings()
                mBox.Key.Checked = My.Settings(mBox.Value)
            Next
            SetColours()
            ' Index 1 is the one-hour step in StepTime.
            cboStep.SelectedIndex = 1
            SetNow()
            lblObject.Text = noObject
            LoadCatalogues()
            ' Only from here on do picChart_SizeChanged and chk_CheckedChanged save settings or
            ' redraw.
            mLoaded = True
            DrawChart()
        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub frmPlanisphere_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' The item popup belongs to this chart, and while it is open the logo stays hidden.
            If Application.OpenForms.OfType(Of frmItemInfoPopup).Any Then frmItemInfoPopup.Close()
            frmMDI.ReestablishMDILogo()
        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Each box and the setting it starts from and writes back, so the chart opens next time as
    ''' it was left.
    ''' </summary>
    Private Function BoxSettings() As Dictionary(Of CheckBox, String)
        ' Built anew on each call and keyed by the controls themselves, so chk_CheckedChanged
        ' finds its sender by reference. A new box needs an entry here and in that handler's
        ' Handles list. Each name has to match its setting exactly, including the capital M in
        ' cb_Messier.
        Return New Dictionary(Of CheckBox, String) From {{chkStars, "cb_star"}, {chkStarNames, "cb_star_names"}, _
            {chkConstNames, "cb_const_names"}, {chkConstShapes, "cb_const_shapes"}, {chkMessier, "cb_Messier"}, _
            {chkCaldwell, "cb_caldwell"}, {chkNGC, "cb_ngc"}, {chkPlanets, "cb_planets"}, {chkMoon, "showMoon"}, _
            {chkAltLines, "showAltLines"}, {chkAzLines, "showAzLines"}, {chkRADecLines, "showRADecLines"}, _
            {chkBlackOnWhite, "blackOnWhite"}}
    End Function

    Private Sub chk_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStars.CheckedChanged, _
            chkStarNames.CheckedChanged, chkConstNames.CheckedChanged, chkConstShapes.CheckedChanged, chkMessier.CheckedChanged, _
            chkCaldwell.CheckedChanged, chkNGC.CheckedChanged, chkPlanets.CheckedChanged, chkMoon.CheckedChanged, _
            chkAltLines.CheckedChanged, chkAzLines.CheckedChanged, chkRADecLines.CheckedChanged, chkBlackOnWhite.CheckedChanged
        Try
            ' While Load sets the boxes, each assignment raises this event. Without this guard,
            ' every one would write its value straight back and draw before the catalogues were
            ' read.
            If Not mLoaded Then Exit Sub
            ' This assumes the sender is one of the dictionary's keys, which the Handles list
            ' guarantees. The value changes My.Settings in memory, and MySettings.Save writes it
            ' out later.
            My.Settings(BoxSettings()(sender)) = CType(sender, CheckBox).Checked
            ' The colours have to change before DrawChart, because every layer reads them from
            ' mDraw.
            If sender Is chkBlackOnWhite Then SetColours()
            DrawChart()
        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub SetColours()
        If chkBlackOnWhite.Checked Then mDraw.setBlackOnWhiteColours() Else mDraw.setDefaultColours()
    End Sub

    Private Sub SetNow()
        ' The date and the time are kept in separate controls. The time is 24-hour text in HH:mm,
        ' which StepTime parses and ConvertToGMT receives.
        dtpDate.Value = Now.Date
        txtTime.Text = Now.ToString("HH:mm")
    End Sub

    Private Sub btnNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNow.Click
        Try
            SetNow()
            ' Redraws only when the preference is "Y"; otherwise the new time waits for the Draw
            ' button.
            If RegGlobals.PrefOptionAutoRedrawDateIncDec = "Y" Then DrawChart()
        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub btnStep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click, btnForward.Click
        ' Back gives -1 and any other sender gives +1, so only the two buttons listed in Handles
        ' may use this handler.
        StepTime(If(sender Is btnBack, -1, 1))
    End Sub

    Private Sub btnDraw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDraw.Click
        DrawChart()
    End Sub

    ''' <summary>
    ''' Moves the date and time on the form by the step chosen, back for -1 and forward for 1.
    ''' </summary>
    Private Sub StepTime(ByVal pDirection As Integer)
        Dim mWhen As Date
        Try
            ' The text must be exactly HH:mm, with two digits each. "9:30" throws, the Catch
            ' reports it, and the date and time stay as they were. For example, 23:30 stepped
            ' forward one hour becomes 00:30 with the date moved to the next day.
            mWhen = dtpDate.Value.Date + Date.ParseExact(txtTime.Text, "HH:mm", CultureInfo.InvariantCulture).TimeOfDay
            ' The cases follow the order of the items in cboStep. An index outside 0 to 4 leaves
            ' the moment unchanged, though it is still written back and may be redrawn.
            Select Case cboStep.SelectedIndex
                Case 0 : mWhen = mWhen.AddMinutes(10 * pDirection)
                Case 1 : mWhen = mWhen.AddHours(pDirection)
                Case 2 : mWhen = mWhen.AddDays(pDirection)
                Case 3 : mWhen = mWhen.AddDays(7 * pDirection)
                ' AddMonths clamps to the last day of the target month, so 31 January plus one
                ' month gives the end of February.
                Case 4 : mWhen = mWhen.AddMonths(pDirection)
            End Select
            dtpDate.Value = mWhen.Date
            txtTime.Text = mWhen.ToString("HH:mm")
            If RegGlobals.PrefOptionAutoRedrawDateIncDec = "Y" Then DrawChart()
        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub picChart_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles picChart.SizeChanged
        ' Each resize draws a new bitmap at the new size, once Load has finished.
        If mLoaded Then DrawChart()
    End Sub

    ''' <summary>
    ''' Reads each catalogue the chart uses into its globals once, for every chart after. The NGC
    ''' type and description totals are the last index, as GetNGCDecodes loops to them.
    ''' </summary>
    Friend Sub LoadCatalogues()
        Dim i As Integer
        Try
            ' Each catalogue has its own loaded flag in the globals, so a later call, from this
            ' chart or another, reads it no more. All the blocks share one Try, so a failure
            ' leaves the later catalogues unread with their flags False, and the next call tries
            ' them again.
            If Not stars.StarsLoaded Then
                ' PPMMagLimit is the adapter's argument. Because of StarsLoaded, a changed limit
                ' is only used once that flag is False again.
                Dim mTable As DataTable = New ppm_starsTableAdapter().GetDataLessThanMag(My.Settings.PPMMagLimit)
                ' With no rows, this makes an empty array and the loop below does not run.
                ReDim stars.pos(mTable.Rows.Count - 1)
                For i = 0 To mTable.Rows.Count - 1
                    Dim mRow As DataRow = mTable.Rows(i)
                    ' Concatenating with "" turns a NULL column into an empty string, so the text
                    ' fields never hold DBNull.
                    stars.pos(i).PPM = mRow("id") & ""
                    stars.pos(i).Ra = mRow("ra") / 15           ' degrees in the table, hours here
                    stars.pos(i).Dec = mRow("dec")
                    ' The sign is kept apart from Dec; a declination of -0.5 gives "-".
                    stars.pos(i).DecSign = If(mRow("dec") < 0, "-", "+")
                    stars.pos(i).MagVisual = mRow("vmag")
                    stars.pos(i).SpectralType = mRow("spectral_type") & ""
                    stars.pos(i).Name = mRow("star_name") & ""
                    stars.pos(i).Notes = mRow("notes") & ""
                Next
                stars.TotalStars = mTable.Rows.Count
                stars.StarsLoaded = True
            End If

            If Not constLoaded Then
                Dim mTable As DataTable = New constellationsTableAdapter().GetData()
                ' constellations is not resized here, so it must already hold at least as many
                ' entries as the table has rows.
                For i = 0 To mTable.Rows.Count - 1
                    constellations(i).code = mTable.Rows(i)("code")
                    constellations(i).Name = mTable.Rows(i)("name")
                    constellations(i).MidRA = mTable.Rows(i)("ra_mid_point")
                    constellations(i).MidDec = mTable.Rows(i)("dec_mid_point")
                Next
                ' A count, used as the exclusive bound in DrawConstNames.
                totalConst = mTable.Rows.Count
                constLoaded = True
            End If

            If Not constFigPtsLoaded Then
                Dim mTable As DataTable = New constellation_shapesTableAdapter().GetData()
                ' The points stay in table order, because DrawConstFigures pairs neighbouring
                ' entries.
                ReDim constFigure(mTable.Rows.Count - 1)
                For i = 0 To mTable.Rows.Count - 1
                    constFigure(i).ConstCode = mTable.Rows(i)("const_code")
                    constFigure(i).seq = mTable.Rows(i)("seq")
                    constFigure(i).Ra = mTable.Rows(i)("ra")
                    constFigure(i).Dec = mTable.Rows(i)("dec")
                Next
                totalConstFigPts = mTable.Rows.Count
                constFigPtsLoaded = True
            End If

            If Not messierLoaded Then
                ' LoadMessierCaldwell does not resize the array it fills, so messier and caldwell
                ' must already be large enough. The row count is kept only for Caldwell, in
                ' CaldwellNbrLoaded.
                LoadMessierCaldwell(New messier1TableAdapter().GetData(), "const_code", messier)
                messierLoaded = True
            End If

            If Not caldwellLoaded Then
                CaldwellNbrLoaded = LoadMessierCaldwell(New caldwellTableAdapter().GetData(), "const", caldwell)
                caldwellLoaded = True
            End If

            If Not globalVars.NGC.NGCLoaded Then
                ' The "%" pattern matches every constellation code.
                Dim mTable As DataTable = basSQLGetAllTableData.getAllNGCAsDataTableByConst("%")
                ReDim globalVars.NGC.pos(mTable.Rows.Count - 1)
                For i = 0 To mTable.Rows.Count - 1
                    Dim mRow As DataRow = mTable.Rows(i)
                    globalVars.NGC.pos(i).no = mRow("id")
                    globalVars.NGC.pos(i).NGCorIC = mRow("ngc_or_ic") & ""
                    globalVars.NGC.pos(i).ConstCode = mRow("const") & ""
                    globalVars.NGC.pos(i).Typ = mRow("type") & ""
                    ' Hours plus minutes over 60; 5 h 35 min gives 5.5833 hours.
                    globalVars.NGC.pos(i).Ra = mRow("ra_hrs") + mRow("ra_mins") / 60
                    ' HMStoDecimal writes the declination into Dec through its last argument, with
                    ' the seconds given as 0.
                    HMStoDecimal(mRow("dec_degs"), mRow("dec_mins"), 0, globalVars.NGC.pos(i).Dec)
                    ' Unknown values are stored as 0, and ChkNGCFilter later receives them that
                    ' way.
                    globalVars.NGC.pos(i).Magnitude = NumberOrZero(mRow("magnitude"))
                    globalVars.NGC.pos(i).Diam = NumberOrZero(mRow("diam"))
                    globalVars.NGC.pos(i).desc = mRow("description") & ""
                Next
                globalVars.NGC.Total = mTable.Rows.Count
                globalVars.NGC.NGCLoaded = True
            End If

            If Not NGCTypeLoaded Then
                Dim mTable As DataTable = New deep_sky_object_typesTableAdapter().GetData()
                ReDim NGCTypes(mTable.Rows.Count - 1)
                For i = 0 To mTable.Rows.Count - 1
                    NGCTypes(i).code = mTable.Rows(i)("type")
                    NGCTypes(i).Description = mTable.Rows(i)("description") & ""
                Next
                ' For example, 12 type rows give totalNGCType = 11.
                totalNGCType = mTable.Rows.Count - 1
                NGCTypeLoaded = True
            End If

            If Not NGCDescripLoaded Then
                Dim mTable As DataTable = New ngc_descriptionsTableAdapter().GetData()
                ReDim NGCDescriptions(mTable.Rows.Count - 1)
                For i = 0 To mTable.Rows.Count - 1
                    NGCDescriptions(i).code = mTable.Rows(i)("code")
                    NGCDescriptions(i).meaning = mTable.Rows(i)("meaning") & ""
                Next
                totalNGCDescrip = mTable.Rows.Count - 1
                NGCDescripLoaded = True
            End If

        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Fills a Messier or Caldwell array from its table (which names the constellation column
    ''' differently) and returns the number of rows. desc is the common name, or the type where the
    ''' object has none.
    ''' </summary>
    Private Function LoadMessierCaldwell(ByVal pTable As DataTable, ByVal pConstColumn As String, ByVal pList() As stTypeMessierCaldwell) As Integer
        Dim i As Integer
        For i = 0 To pTable.Rows.Count - 1
            Dim mRow As DataRow = pTable.Rows(i)
            ' Rows are placed by position in the table, not by their number, so pList(i).no can
            ' differ from i.
            pList(i).no = mRow("nbr")
            pList(i).const_code = mRow(pConstColumn) & ""
            pList(i).Typ = mRow("type") & ""
            pList(i).Mag = NumberOrZero(mRow("magnitude"))
            pList(i).Ra = mRow("ra_hrs") + mRow("ra_mins") / 60
            HMStoDecimal(mRow("dec_degs"), mRow("dec_mins"), 0, pList(i).Dec)
            pList(i).desc = mRow("comments") & ""
            ' An object without a common name shows its type code, such as a cluster's type, as
            ' its description.
            If pList(i).desc = "" Then pList(i).desc = pList(i).Typ
            pList(i).notes = mRow("notes") & ""
        Next
        Return pTable.Rows.Count
    End Function

    ''' <summary>
    ''' An unknown (NULL or empty) magnitude or diameter reads as 0, the catalogue's "unknown".
    ''' </summary>
    Private Function NumberOrZero(ByVal pValue As Object) As Double
        ' IsNumeric is False for DBNull and for "", so both give 0; the text "12.5" gives 12.5.
        If IsNumeric(pValue) Then Return CDbl(pValue)
        Return 0
    End Function

    ''' <summary>
    ''' Draws the chart for the date and time on the form into a new bitmap and records every
    ''' object drawn. Each layer catches its own errors, so one failing leaves the rest drawn.
    ''' </summary>
    Friend Sub DrawChart()
        Dim mHour, mMin, mMonth, mDay, mYear As Double
        Dim mNextDay, mPrevDay As Boolean
        Dim mJD As Double
        Dim mOld As Image
        Try
            utlChangeCursor(0)
            ChartObjects.Clear()
            ' At least 100 by 100, so a tiny or minimised box still gives a positive radius: 100
            ' gives a centre of 50 and a radius of 26.
            mBmp = New Bitmap(Math.Max(picChart.ClientSize.Width, 100), Math.Max(picChart.ClientSize.Height, 100))
            mCx = mBmp.Width \ 2
            mCy = mBmp.Height \ 2
            ' The 24-pixel margin leaves room for the N, S, E and W letters drawn outside the
            ' horizon.
            mRadius = Math.Min(mCx, mCy) - 24
            mDraw.gObject = Graphics.FromImage(mBmp)
            mDraw.gObject.Clear(mDraw.chartBackColour)

            ' The date is formatted with the invariant culture so that its dd/MM/yyyy layout does
            ' not depend on regional settings. The ByRef outputs come back in UT after the zone
            ' and daylight offsets, Tz plus Ds.
            mCalc.ConvertToGMT("N", dtpDate.Value.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture), txtTime.Text, RegGlobals.Tz + RegGlobals.Ds, True, _
                               mHour, mMin, mMonth, mDay, mYear, mNextDay, mPrevDay)
            ' mDay is passed on to JulianDay and DrawMoon, and both treat its fractional part as
            ' the time of day.
            mJD = mCoord.JulianDay(mYear, mMonth, mDay)
            ' Gl is taken as the longitude in degrees east. mLST must be set here, before any
            ' layer, because RaDecToXY reads it.
            mLST = mCoord.LocalSiderealTime(mJD, RegGlobals.Gl)

            ' The layers are painted in this order, so later ones lie on top. They are also
            ' recorded in this order, so at equal distance FindObjectAt picks the Moon over a
            ' planet and a planet over a star.
            DrawAxes()
            If chkConstShapes.Checked Then DrawConstFigures()
            If chkConstNames.Checked Then DrawConstNames()
            If chkStars.Checked Then DrawStars()
            If chkMessier.Checked Then DrawMessierCaldwell(messier, "M", objectType.messier, ObjectDescription.objectDescType.Messier)
            If chkCaldwell.Checked Then DrawMessierCaldwell(caldwell, "C", objectType.caldwell, ObjectDescription.objectDescType.Caldwell)
            If chkNGC.Checked Then DrawNGC()
            If chkPlanets.Checked Then DrawPlanets(mJD)
            If chkMoon.Checked Then DrawMoon(mJD, mYear, mMonth, mDay)

            ' The Graphics is released first. The picture box is then given the new bitmap before
            ' the old one is disposed, so it never holds a disposed image.
            mDraw.gObject.Dispose()
            mOld = picChart.Image
            picChart.Image = mBmp
            If mOld IsNot Nothing Then mOld.Dispose()
        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Finally
            ' The cursor goes back to normal even when drawing fails.
            utlChangeCursor(1)
        End Try
    End Sub

    ''' <summary>
    ''' The radius is proportional to the zenith distance: a point at altitude 90 is the centre and
    ''' one at 0 lies on the horizon. Azimuth 0 is up and 90 is to the left (x = mCx - r). With
    ''' mRadius 176, altitude 45 and azimuth 90, r is 88 and the point is 88 pixels left of centre.
    ''' Below the horizon, r exceeds mRadius, and callers use RaDecToXY's result to skip such
    ''' points. The Double results are rounded to whole pixels on assignment.
    ''' </summary>
    Private Sub AltAzToXY(ByVal pAlt As Double, ByVal pAz As Double, ByRef pX As Integer, ByRef pY As Integer)
        Dim mR As Double = mRadius * (90 - pAlt) / 90
        pX = mCx - mR * Math.Sin(pAz * DEGS)
        pY = mCy - mR * Math.Cos(pAz * DEGS)
    End Sub

    ''' <summary>
    ''' The chart point of a right ascension (hours) and declination (degrees); False when it is
    ''' below the horizon.
    ''' </summary>
    Private Function RaDecToXY(ByVal pRa As Double, ByVal pDec As Double, ByRef pX As Integer, ByRef pY As Integer) As Boolean
        Dim mAlt, mAz As Double
        mCoord.AltAz(pRa, pDec, mLST, RegGlobals.Gp, mAlt, mAz)
        AltAzToXY(mAlt, mAz, pX, pY)
        ' An object exactly on the horizon, at altitude 0, counts as visible.
        Return mAlt >= 0
    End Function

    ''' <summary>
    ''' A line between two sky positions, drawn only when both ends are above the horizon.
    ''' </summary>
    Private Sub DrawSkyLine(ByVal pRa1 As Double, ByVal pDec1 As Double, ByVal pRa2 As Double, ByVal pDec2 As Double, ByVal pColour As Color, ByVal pDash As DashStyle)
        Dim x1, y1, x2, y2 As Integer
        ' AndAlso skips the second end once the first is below the horizon. A segment with either
        ' end below is dropped whole, which is why long lines are drawn in short pieces.
        If RaDecToXY(pRa1, pDec1, x1, y1) AndAlso RaDecToXY(pRa2, pDec2, x2, y2) Then
            mGraph.VALRILINDrawLine(mBmp, x1, y1, x2, y2, pColour, 1, pDash)
        End If
    End Sub

    Private Sub RecordObject(ByVal pX As Integer, ByVal pY As Integer, ByVal pType As objectType, ByVal pDescType As ObjectDescription.objectDescType, _
                             ByVal pIndex As Integer, ByVal pCode As String, ByVal pConst As String, ByVal pNotes As String, _
                             Optional ByVal pNGCType As String = "", Optional ByVal pNGCDesc As String = "")
        ' pIndex is the index into that catalogue's array, not its catalogue number.
        ' SetDescription leaves the description and the RA and Dec text in mObjDesc, which are
        ' then copied into the record.
        mObjDesc.SetDescription(pDescType, pIndex)
        ChartObjects.Add(New gAllChartObjectPositions With {.Xpos = pX, .YPos = pY, .description = mObjDesc.description, _
            .RA = mObjDesc.ra, .Dec = mObjDesc.dec, .type = pType, .code = pCode, .Constellation = pConst, .Notes = pNotes, _
            .ngcType = pNGCType, .ngcCodedDesc = pNGCDesc})
    End Sub

    ''' <summary>
    ''' The horizon with N, E, S and W, and the altitude circles, azimuth lines and RA/Dec grid
    ''' where their boxes are ticked.
    ''' </summary>
    Private Sub DrawAxes()
        Dim i, mXPos, mYPos As Integer
        Dim mRa, mDec As Double
        Dim mColour As Color = mDraw.chartAxisLineColour
        Dim mFont As Font = RegGlobals.font_ChartAxisLabelsFont
        Try
            mGraph.VALRILINDrawCircle(mBmp, mCx, mCy, mRadius, mColour)
            ' N sits 20 pixels above the top of the horizon and S 2 pixels below the bottom. E is
            ' on the left and W on the right, matching AltAzToXY.
            mGraph.VALRILINPrintText(mBmp, "N", mCx - 6, mCy - mRadius - 20, mColour, mFont)
            mGraph.VALRILINPrintText(mBmp, "S", mCx - 6, mCy + mRadius + 2, mColour, mFont)
            mGraph.VALRILINPrintText(mBmp, "E", mCx - mRadius - 18, mCy - 8, mColour, mFont)
            mGraph.VALRILINPrintText(mBmp, "W", mCx + mRadius + 4, mCy - 8, mColour, mFont)
            If chkAltLines.Checked Then
                ' The circles for altitudes 30 and 60 have 2/3 and 1/3 of the horizon radius.
                For i = 30 To 60 Step 30
                    mGraph.VALRILINDrawCircle(mBmp, mCx, mCy, mRadius * (90 - i) / 90, mColour, DashStyle.Dot)
                Next
            End If
            If chkAzLines.Checked Then
                ' Twelve spokes, one every 30 degrees of azimuth, from the zenith out to the
                ' horizon.
                For i = 0 To 330 Step 30
                    AltAzToXY(0, i, mXPos, mYPos)
                    mGraph.VALRILINDrawLine(mBmp, mCx, mCy, mXPos, mYPos, mColour, 1, DashStyle.Dot)
                Next
            End If
            If chkRADecLines.Checked Then
                ' Declination circles every 30 degrees and hour circles every 2 hours, in short pieces
                For mDec = -60 To 60 Step 30
                    For mRa = 0 To 23.75 Step 0.25
                        DrawSkyLine(mRa, mDec, mRa + 0.25, mDec, Color.Gray, DashStyle.Dash)
                    Next
                Next
                ' Twelve hour circles run from declination -85 to 85 in 5-degree pieces, stopping
                ' short of the poles.
                For mRa = 0 To 22 Step 2
                    For mDec = -85 To 80 Step 5
                        DrawSkyLine(mRa, mDec, mRa, mDec + 5, Color.Gray, DashStyle.Dash)
                    Next
                Next
            End If
        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Two points with the same constellation and seq make one line of its figure; the table
    ''' returns them in that order.
    ''' </summary>
    Private Sub DrawConstFigures()
        Dim i As Integer
        Try
            For i = 0 To totalConstFigPts - 2
                ' A match draws one line, and i += 1 then skips the second point of that pair. For
                ' the points A/1, A/1, A/2, A/2 this gives two lines, and a point with no partner
                ' is simply passed over.
                If constFigure(i).ConstCode = constFigure(i + 1).ConstCode And constFigure(i).seq = constFigure(i + 1).seq Then
                    DrawSkyLine(constFigure(i).Ra, constFigure(i).Dec, constFigure(i + 1).Ra, constFigure(i + 1).Dec, mDraw.chartConstShapeColour, DashStyle.Solid)
                    i += 1
                End If
            Next
        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub DrawConstNames()
        Dim i, mXPos, mYPos As Integer
        ' The names colour is a colour for the dark chart; black on white prints them black.
        Dim mColour As Color = If(chkBlackOnWhite.Checked, mDraw.chartObjectTextColour, RegGlobals.Colour_ChartConstNamesColour)
        Try
            For i = 0 To totalConst - 1
                ' A constellation is named only when its midpoint is above the horizon, even if
                ' part of it is visible.
                If RaDecToXY(constellations(i).MidRA, constellations(i).MidDec, mXPos, mYPos) Then
                    mGraph.VALRILINPrintText(mBmp, constellations(i).Name, mXPos, mYPos, mColour, RegGlobals.font_constellationNameFont)
                End If
            Next
        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub DrawStars()
        Dim i, mXPos, mYPos As Integer
        Try
            For i = 0 To stars.TotalStars - 1
                If RaDecToXY(stars.pos(i).Ra, stars.pos(i).Dec, mXPos, mYPos) Then
                    mDraw.drawgStar(stars.pos(i).MagVisual, mXPos, mYPos)
                    ' A smaller magnitude is brighter, so magnitude 1.0 gets a name and 3.0 does
                    ' not. Unlike the other labels, the star names use their font from
                    ' My.Settings.
                    If chkStarNames.Checked And stars.pos(i).Name <> "" And stars.pos(i).MagVisual <= STAR_NAME_MAG Then
                        mGraph.VALRILINPrintText(mBmp, stars.pos(i).Name, mXPos + LABEL_OFF, mYPos - LABEL_OFF, mDraw.chartObjectTextColour, My.Settings.font_StarNameFont)
                    End If
                    ' Every visible star is recorded, named or not, with its PPM id as the code.
                    RecordObject(mXPos, mYPos, objectType.star, ObjectDescription.objectDescType.Star, i, stars.pos(i).PPM, "", stars.pos(i).Notes)
                End If
            Next
        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Slots never filled have number 0 and are skipped.
    ''' </summary>
    Private Sub DrawMessierCaldwell(ByVal pList() As stTypeMessierCaldwell, ByVal pPrefix As String, ByVal pType As objectType, ByVal pDescType As ObjectDescription.objectDescType)
        Dim i, mXPos, mYPos As Integer
        Try
            For i = 0 To UBound(pList)
                ' AndAlso means empty slots are never converted to a position.
                If pList(i).no > 0 AndAlso RaDecToXY(pList(i).Ra, pList(i).Dec, mXPos, mYPos) Then
                    ' CInt rounds half to even, so magnitude 4.5 is drawn as 4 and 5.5 as 6.
                    mDraw.drawgSkyObject(pList(i).Typ, mXPos, mYPos, CInt(pList(i).Mag))
                    ' The label is the prefix plus the number, such as "M31". The recorded code
                    ' below is the number alone, which is what MouseClick passes to getImage.
                    mGraph.VALRILINPrintText(mBmp, pPrefix & pList(i).no, mXPos + LABEL_OFF, mYPos - LABEL_OFF, mDraw.chartObjectTextColour, RegGlobals.font_constellationObjectFont)
                    RecordObject(mXPos, mYPos, pType, pDescType, i, pList(i).no.ToString, pList(i).const_code, pList(i).notes)
                End If
            Next
        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub DrawNGC()
        Dim i, mXPos, mYPos As Integer
        Try
            For i = 0 To globalVars.NGC.Total - 1
                With globalVars.NGC.pos(i)
                    ' Unknown magnitudes and diameters reach the filter as 0, from NumberOrZero.
                    If mNGC.ChkNGCFilter(.desc, .Magnitude, .Diam, .Typ) AndAlso RaDecToXY(.Ra, .Dec, mXPos, mYPos) Then
                        ' An IC object is drawn as "IC" when NGCorIC is "I"; every other value is
                        ' drawn as "NGC". Its type goes in as the last argument.
                        mDraw.drawgSkyObject(If(.NGCorIC = "I", "IC", "NGC"), mXPos, mYPos, , .Typ)
                        mGraph.VALRILINPrintText(mBmp, .no, mXPos + LABEL_OFF, mYPos - LABEL_OFF, mDraw.chartObjectTextColour, RegGlobals.font_constellationObjectFont)
                        ' The type and coded description travel with the record, so GetNGCDecodes
                        ' can turn them into text on click. NGC objects carry no notes.
                        RecordObject(mXPos, mYPos, objectType.ngc, ObjectDescription.objectDescType.NGC, i, .no, .ConstCode, "", .Typ, .desc)
                    End If
                End With
            Next
        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' The Sun and the planets (planetData 0 to 7).
    ''' </summary>
    Private Sub DrawPlanets(ByVal pJD As Double)
        Dim i, mXPos, mYPos As Integer
        Try
            Dim mPlanets As New planetsCalc
            ' CalcPlanets fills planetData for this Julian day. The loop expects entries 0 to 7 to
            ' be filled, and uses each name as the code by which MouseClick fetches its picture.
            mPlanets.CalcPlanets(pJD)
            For i = 0 To 7
                If RaDecToXY(planetData.Ra(i), planetData.Dec(i), mXPos, mYPos) Then
                    mDraw.drawgSkyObject("PLANET", mXPos, mYPos)
                    mGraph.VALRILINPrintText(mBmp, planetData.pname(i), mXPos + LABEL_OFF, mYPos - LABEL_OFF, mDraw.chartObjectTextColour, RegGlobals.font_constellationObjectFont)
                    RecordObject(mXPos, mYPos, objectType.planet, ObjectDescription.objectDescType.Planet, i, planetData.pname(i), "", "")
                End If
            Next
        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' The Moon with its phase. It has no catalogue description, so its line is made here.
    ''' </summary>
    Private Sub DrawMoon(ByVal pJD As Double, ByVal pYear As Double, ByVal pMonth As Double, ByVal pDay As Double)
        Dim mXPos, mYPos, d, m As Integer
        Dim mRa, mDec, mPhase, mUT, mJD As Double
        Dim mRiseUT As String = "", mSetUT As String = "", mRise As String = "", mSet As String = ""
        Dim mAzRise, mAzSet As Single
        Dim mRet As Int16
        Dim mMoon As New moon
        Try
            ' The phase is worked out only when the Moon is above the horizon.
            mMoon.MoonRaDec(pJD, mRa, mDec)
            If RaDecToXY(mRa, mDec, mXPos, mYPos) Then
                ' The day is split into its whole part and the hour: 14.75 becomes day 14 and 18.0
                ' hours. Of the outputs, only mPhase is used here.
                mMoon.CalcMoonData(pYear, pMonth, Int(pDay), (pDay - Int(pDay)) * 24, mPhase, mUT, mJD, mRiseUT, mSetUT, mRise, mSet, mAzRise, mAzSet, mRet)
                mDraw.drawMoon(mXPos, mYPos, mPhase)
                ' decimalToHMS splits a value into whole units and minutes, so 5.5 gives 5 and 30.
                decimalToHMS(mRa, d, m)
                Dim mRaText As String = d.ToString("00") & ":" & m.ToString("00")
                ' For a negative declination, d and m may come back negative. The sign is
                ' therefore taken from mDec and Abs is applied to both, so -0.5 shows as "-00:30".
                decimalToHMS(mDec, d, m)
                ' The Moon is recorded as a planet with code "Moon", so a click looks up a planet
                ' picture by that name. A phase of 47.6 prints as "48%".
                ChartObjects.Add(New gAllChartObjectPositions With {.Xpos = mXPos, .YPos = mYPos, .type = objectType.planet, .code = "Moon", _
                    .description = "Moon, Phase: " & mPhase.ToString("##0") & "%", .RA = mRaText, _
                    .Dec = If(mDec < 0, "-", "+") & Math.Abs(d).ToString("00") & ":" & Math.Abs(m).ToString("00")})
            End If
        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' The index in ChartObjects of the object nearest the point within StarChartMouseProximity
    ''' pixels, or -1. On a tie the one drawn later, which lies on top, wins.
    ''' </summary>
    Friend Function FindObjectAt(ByVal pX As Integer, ByVal pY As Integer) As Integer
        Dim i, mDist As Integer
        Dim mBest As Integer = -1
        ' Squared distances avoid a square root. With a proximity of 5 the limit is 25, so a point
        ' 3 and 4 pixels away (9 + 16 = 25) still counts.
        Dim mBestDist As Integer = StarChartMouseProximity * StarChartMouseProximity
        For i = 0 To ChartObjects.Count - 1
            mDist = (ChartObjects(i).Xpos - pX) ^ 2 + (ChartObjects(i).YPos - pY) ^ 2
            ' Using <= lets a later object at the same distance replace an earlier one.
            If mDist <= mBestDist Then
                mBest = i
                mBestDist = mDist
            End If
        Next
        Return mBest
    End Function

    Private Sub picChart_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picChart.MouseMove
        Dim mIndex As Integer
        Try
            mIndex = FindObjectAt(e.X, e.Y)
            ' Only CurrentObjectType is reset here. The other Current values keep the last object
            ' pointed at.
            If mIndex < 0 Then
                CurrentObjectType = objectType.noObject
                lblObject.Text = noObject
            Else
                ' The Current values are globals, updated on every move over an object, so other
                ' code sees the object under the mouse.
                CurrentObjectType = ChartObjects(mIndex).type
                CurrentObjectNbr = ChartObjects(mIndex).code
                CurrentObjectConst = ChartObjects(mIndex).Constellation
                CurrentObjectNotes = ChartObjects(mIndex).Notes
                CurrentObjectDescription = ChartObjects(mIndex).description
                CurrentObjectPosition = "RA: " & ChartObjects(mIndex).RA & "   Dec: " & ChartObjects(mIndex).Dec
                lblObject.Text = CurrentObjectDescription & "   " & CurrentObjectPosition
            End If
        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Clicking an object opens the item popup with its text and, for the catalogues that have
    ''' them, its picture (the placeholder where none is stored).
    ''' </summary>
    Private Sub picChart_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picChart.MouseClick
        Dim mIndex As Integer
        Dim mText As String
        Dim mTypeDecode As String = ""
        Dim mDescDecode As String = ""
        Dim mImage As Image = Nothing
        Dim mImages As New VALRILINImage.VALRILINImage
        Try
            mIndex = FindObjectAt(e.X, e.Y)
            ' A click away from every object leaves the popup as it was.
            If mIndex < 0 Then Exit Sub
            With ChartObjects(mIndex)
                mText = .description & vbCrLf & "RA: " & .RA & "   Dec: " & .Dec
                If .Constellation <> "" Then mText = mText & vbCrLf & "Constellation: " & .Constellation
                Select Case .type
                    Case objectType.messier
                        ' The code is the bare number, without the "M" or "C" prefix.
                        mImage = mImages.getImage(.code, VALRILINImage.imageType.messier)
                    Case objectType.caldwell
                        mImage = mImages.getImage(.code, VALRILINImage.imageType.caldwell)
                    Case objectType.planet
                        mImage = mImages.getImage(.code, VALRILINImage.imageType.planet)
                    Case objectType.ngc
                        ' GetNGCDecodes returns the type and description as text through its ByRef
                        ' arguments. An empty description adds no line.
                        mNGC.GetNGCDecodes(.ngcType, mTypeDecode, .ngcCodedDesc, mDescDecode)
                        mText = mText & vbCrLf & "Type: " & mTypeDecode
                        If mDescDecode <> "" Then mText = mText & vbCrLf & "Description: " & mDescDecode
                        mImage = mImages.getImage(.code, If(.code.StartsWith("IC"), VALRILINImage.imageType.ic, VALRILINImage.imageType.ngc))
                End Select
                ' For stars, mImage stays Nothing, so the popup shows no picture.
                If .Notes <> "" Then mText = mText & vbCrLf & .Notes
            End With
            ' This is the popup's default instance. Each click replaces its text and picture, and
            ' BringToFront raises it over the chart when it is already open.
            frmItemInfoPopup.txtItemInfo.Text = mText
            frmItemInfoPopup.picItemInfo.BackgroundImage = mImage
            frmItemInfoPopup.Show()
            frmItemInfoPopup.BringToFront()
        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

End Class
