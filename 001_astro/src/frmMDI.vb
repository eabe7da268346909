Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Printing

Public Class frmMDI

    Private sun As New sun
    Private hlp As New Help
    ''' <summary>
    ''' A single document is shared by page setup, preview and print, so settings chosen in one
    ''' carry to the others. WithEvents wires PrintPage.
    ''' </summary>
    Private WithEvents pd As New System.Drawing.Printing.PrintDocument     ' Print document
    Private prtFormImage As Drawing.Bitmap         ' Image for planisphere. Formed just before printing or print preview
    Private prtDialog As New PrintDialog
    Private prtPageSetup As New PageSetupDialog
    Private prtPreview As New PrintPreviewDialog

    ''' <summary>
    ''' Win32 BitBlt copies pixels between the device contexts obtained from GetHdc.
    ''' </summary>
    Private Declare Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, ByVal nXDest As Int32, _
                                     ByVal nYDest As Int32, ByVal nWidth As Int32, _
                                     ByVal nHeight As Int32, ByVal hdcSrc As IntPtr, _
                                     ByVal nXSrc As Int32, ByVal nYSrc As Int32, _
                                     ByVal dwRop As Int32) As Int64

    Private Sub mo_help_help_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mo_help_help.Click
        Try
            ' Process.Start opens the file with its associated application. A missing file or
            ' association lands in the catch, which shows the path.
            System.Diagnostics.Process.Start(My.Settings.HelpFileName)

        Catch ex As Exception
            MessageBox.Show(ex.Message + ". Could not show the pdf file " + My.Settings.HelpFileName, "Unexpected Error")
        End Try
    End Sub

    Private Sub mo_help_purchase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mo_help_purchase.Click
        Try
            DisplayForm(frmDonation)
       
        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub mo_refdata_constellation_objects_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mo_refdata_constellation_objects.Click
        Try
            DisplayForm(frmConstObjectsList)
        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub Toolbar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs)
        Try
            ' Unused code: was for adding Toolbar icons with eg. pen to print & disk to save or do pdf
            Dim obj As New Help
            Dim rval As Int16
            Dim MDIChild As Form

            ''''''''''' MDI CHILD '''''''''''
            If Application.OpenForms.Count > 1 Then
                MDIChild = Me.ActiveMdiChild  ' Only close using toolbar when child mdi is open
                Select Case LCase(e.Button.Name)
                    Case "toolbarclose" : MDIChild.Close()
                    Case "toolbarhelp" : obj.DisplayHelp() ' Launch the pdf or CHM help file depending upon settings 

                End Select

                ''''''''''' MDI PARENT '''''''''''
            Else
                Select Case LCase(e.Button.Name)
                    Case "toolbarclose"
                        rval = VALRILINMsgOK("Close AstroWorkBench?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "")
                        If rval = vbYes Then
                            Me.Close()
                        End If
                    Case "toolbarhelp" : obj.DisplayHelp()

                End Select

            End If

        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try

    End Sub

    Private Sub mo_help_about_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mo_help_about.Click
        Try
            DisplayForm(frmAbout)

        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub mo_ref_dat_bright_stars_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mo_ref_dat_bright_stars.Click
        Try
            DisplayForm(frmPPMStars)      ' Comes from appropriate DB table

        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub mo_refdata_constellations_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mo_refdata_constellations.Click
        Try
            DisplayForm(frmConstellations)      ' Comes from appropriate DB table

        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub mo_setup_preferences_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mo_setup_preferences.Click
        Try
            DisplayForm(frmPreferences)

        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub url_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles url.Click
        Try
            hlp.InvokeGarvaTiaWebSite()

        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub lblCopyright_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try

            hlp.InvokeGarvaTiaWebSite()

        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub frmMDI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Main runs InitGlobals first, because everything after it reads RegGlobals.
            Main()
            DrawGradientBackgroundImage()                           ' Colour in the mdi back
            Me.Refresh()
            centreLogoPanel()                                       ' Mdi logo page in the middle
            ' Displaying any form hides the logo. ReestablishMDILogo shows it again once only this
            ' form is open.
            LogoPanel.Visible = True                                ' Only visible on statrup

            ' Open frmPlanisphere
            If RegGlobals.ShowPlanisphereScreen Then
                DisplayPlanisphereForm(frmPlanisphere, True)
            End If

        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub Main()
        ' ************************************************************
        ' Purpose: Startup module
        ' Inputs:  none
        ' Returns: none
        ' ************************************************************
        Try
            InitGlobals()                       ' Initialize all global variables.

            ' Show todays rise/set times for sun/moon in the status bar
            ShowMDITodaysSunAndMoon(Today)

            ' Time-LongLat-TZ-DS in the status bar
            ShowMDILocationTimeConfig()

        Catch ex As Exception    ' Trap exceptions
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub centreLogoPanel()
        Dim prev As Boolean
        Try
            ' Centre the logo
            prev = LogoPanel.Visible
            ' Hidden while moving and then restored to its earlier state, so a logo already hidden
            ' stays hidden on resize.
            LogoPanel.Visible = False
            ' Integer division here yields a Double that is rounded to even when assigned.
            ' Example: form 881 and panel 460 give 440.5 - 230 = 210.5, which is set as 210.
            LogoPanel.Left = Me.Width / 2 - LogoPanel.Width / 2
            LogoPanel.Top = (Me.Height / 2) - (LogoPanel.Height / 2)
            If prev Then
                LogoPanel.Visible = True            ' Back on again
            End If
        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub
    Public Sub DrawGradientBackgroundImage()
        '****************************************************************************
        'Purpose: Set up background of Parent MDI only gradually from blue to black
        '****************************************************************************
        Try
            ' The bitmap is the size of the whole form but only the client area is filled. It is
            ' drawn once from Load and keeps the size the form had then.
            Dim MyBitmap As New Bitmap(Me.Width, Me.Height)
            Dim MyGraphics As Graphics = Graphics.FromImage(MyBitmap)
            Dim MyRectangle As Rectangle = Me.ClientRectangle

            ' "Y" gives the blue-to-black gradient; any other value gives the solid preference
            ' colour.
            If RegGlobals.MDIGradientYN = "Y" Then
                Dim MyBrush As New Drawing2D.LinearGradientBrush(MyRectangle, Color.Blue, Color.Black, Drawing2D.LinearGradientMode.Vertical)
                MyGraphics.FillRectangle(MyBrush, MyRectangle)
            Else
                Dim MyBrush As New SolidBrush(RegGlobals.MDISolidColour)
                MyGraphics.FillRectangle(MyBrush, MyRectangle)
            End If

            Me.BackgroundImage = MyBitmap
            MyGraphics.Dispose()
        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the moon phase as a whole percent. On an invalid date or an error it returns 0, the
    ''' function's default.
    ''' </summary>
    Public Function ShowMDITodaysSunAndMoon(ByVal pDate As Date) As Integer
        ' Show on status bar
        Dim Hrs, Mins As Integer
        Dim Secs As Double
        Dim UT As Double
        Dim mDate As Date
        Dim mJD As Double
        Dim mMsgStr As String = ""
        Dim mMoonRise As String = ""
        Dim mMoonRiseUT As String = ""
        Dim mMoonPhase As Double
        Dim mSunRiseSet As sun.SunRiseSet = Nothing
        Dim mMoonSet As String = ""
        Dim mMoonSetUT As String = ""
        Dim tMoon As New moon
        Dim mVarValid As Boolean
        Dim mErrMsg As String = ""

        Dim year As Int16
        Dim month As Int16
        Dim day As Int16

        Dim mAzUp As Single
        Dim mAzSet As Single
        Dim ret As Int16                      ' Not used
        Try

            ' Check the Input flds are cool
            mVarValid = utlValidDate(pDate, mDate, year, month, day, mErrMsg)
            If Not mVarValid Then
                VALRILINMsg(mErrMsg, "Date", msgType.Errors)         ' Errors
                Exit Function
            End If

            ' Get Sun data
            mSunRiseSet = sun.CalcSunRiseSet(mDate, 90.8333, mMsgStr)

            ' Next Sun rise/set or calm
            ' ~~~~~~~~~~~~~~~~~~~~~~~~~
            If mMsgStr <> "" Then
                ' The Sun does not rise or does not set today: the message says which.
            ElseIf RegGlobals.PrefTimeDisplay = "U" Then
                decimalToHMS(mSunRiseSet.sunRiseUT, Hrs, Mins, Secs)
                mMsgStr = Hrs.ToString("00") & ":" & Mins.ToString("00")

                decimalToHMS(mSunRiseSet.sunSetUT, Hrs, Mins, Secs)
                mMsgStr = mMsgStr & " / " & Hrs.ToString("00") & ":" & Mins.ToString("00")
            Else
                decimalToHMS(mSunRiseSet.sunRiseLocal, Hrs, Mins, Secs)
                mMsgStr = Hrs.ToString("00") & ":" & Mins.ToString("00")

                decimalToHMS(mSunRiseSet.sunSetLocal, Hrs, Mins, Secs)
                mMsgStr = mMsgStr & " / " & Hrs.ToString("00") & ":" & Mins.ToString("00")
            End If
            sbMsg(StatusBarLocation.uSunRiseSet, "Todays Sun rise & set: " & mMsgStr)

            ' Get Moon data
            tMoon.CalcMoonData(year, month, day, 0, mMoonPhase, UT, mJD, mMoonRiseUT, mMoonSetUT, mMoonRise, mMoonSet, mAzUp, mAzSet, ret)

            ' A blank rise or set is shown as "None" so the panel never has an empty slot.
            If Trim(mMoonRiseUT) = "" Then mMoonRiseUT = "None"
            If Trim(mMoonSetUT) = "" Then mMoonSetUT = "None"
            If Trim(mMoonRise) = "" Then mMoonRise = "None"
            If Trim(mMoonSet) = "" Then mMoonSet = "None"

            If RegGlobals.PrefTimeDisplay = "U" Then
                mMsgStr = mMoonRiseUT & " / " & mMoonSetUT
            Else
                mMsgStr = mMoonRise & " / " & mMoonSet
            End If

            ' CInt rounds halves to even, so 49.5 and 50.5 both show as 50%.
            sbMsg(StatusBarLocation.uMoonRiseSet, "Todays Moon rise & set: " & mMsgStr & " phase: " & CInt(mMoonPhase).ToString & "%")
            Return (CInt(mMoonPhase))


        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try

    End Function
    Public Sub ShowMDILocationTimeConfig()
        Dim msg As String

        ' Minutes are not zero-padded, so 51 degrees 5 minutes shows as "51:5".
        msg = "Longitude: " + RegGlobals.longitudeDegs.ToString + ":" + RegGlobals.longitudeMins.ToString
        msg = msg + ", Latitude: " + RegGlobals.latitudeDegs.ToString + ":" + RegGlobals.latitudeMins.ToString
        msg = msg + ", Time Zone: " + RegGlobals.Tz.ToString
        msg = msg + ", Daylight Saving: " + RegGlobals.Ds.ToString

        sbMsg(StatusBarLocation.uLongLatTZDS, msg)

    End Sub
    Private Sub DisplayPlanisphereForm(ByVal pFrm As Form, Optional ByVal pOnStartUp As Boolean = False)
        Try

            LogoPanel.Visible = False
            sbMsg(StatusBarLocation.uMessage, "Loading Form...")
            ' MdiParent must be set before Show so the form opens as a child window.
            pFrm.MdiParent = Me
            pFrm.Show()
            ' The form is maximized only at startup, after it has been shown.
            If pOnStartUp Then pFrm.WindowState = FormWindowState.Maximized
            sbMsg(StatusBarLocation.uMessage)        ' Clear the message

        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub DisplayForm(ByVal pFrm As Form)
        Try

            LogoPanel.Visible = False
            sbMsg(StatusBarLocation.uMessage, "Loading Form...")
            ' Modal, so the message is cleared only after the dialog closes. The logo is not
            ' restored here.
            pFrm.ShowDialog()
            sbMsg(StatusBarLocation.uMessage)        ' Clear the message

        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub
    Public Sub ReestablishMDILogo()
        ' Restore logo panel if no child forms open.
        Try
            ' One shown form means only this MDI parent is left.
            If ShownFormCount() = 1 Then LogoPanel.Visible = True

        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' The open forms that are shown. Mono's hidden "Printing" status form stays open after a
    ''' print or a preview, so it is not counted.
    ''' </summary>
    Private Function ShownFormCount() As Integer
        Return Application.OpenForms.Cast(Of Form).Count(Function(f) f.Visible)
    End Function

    Private Sub frmMDI_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            ' Centre the logo
            centreLogoPanel()
        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub sbMsg(ByVal p_pnl As Short, Optional ByVal p_txt As String = "")
        Try
            ' The value indexes Panels in designer order: message, sun, moon, location. An index
            ' out of range goes to UtlErr.
            sbStatusBar.Panels(p_pnl).Text = p_txt
        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Width and height are ignored because only Location is specified. With pCentre False nothing
    ''' moves.
    ''' </summary>
    Public Sub utlCenterForm(ByVal pFrm As Form, Optional ByVal pCentre As Boolean = True)
        Try
            'Centre or position a form depending upon flags
            If pCentre Then                                 ' Center frm over MDI
                ' Placed a little higher than centre
                pFrm.SetBounds((Me.Width - pFrm.Width) / 2, (Me.Height - pFrm.Height) / 2 - sbStatusBar.Height, 0, 0, BoundsSpecified.Location)
            End If

        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub mnuPrintPageSetup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintPageSetup.Click
        ' ****************************************************************************
        ' Purpose: Dispay page setup dialog.
        ' Inputs:   sender object
        '           EventArgs e
        ' Returns:  none
        ' ****************************************************************************
        Try
            prtPageSetup.Document = pd
            prtPageSetup.ShowDialog()

        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' HasMorePages is never set, so every job is one page. prtFormImage must already be built by
    ''' GetFormImageForPrinting, as both print and preview do first.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        ' ****************************************************************************
        ' Purpose: Print handler for the printing of planisphere
        ' Inputs:   sender object
        '           EventArgs e
        ' Returns:  none
        ' ****************************************************************************
        Try
            ' Assigning Document makes PageSettings reflect pd's default page settings. The
            ' landscape test then holds even if Page Setup was never opened.
            prtPageSetup.Document = pd

            If mnuPrintScale.Checked Then
                ' Landscape - assumed orientation
                If prtPageSetup.PageSettings.Landscape = True Then
                    ' Printer Graphics measures in hundredths of an inch by default, so this
                    ' stretches the image to 10.7 by 8.3 inches. The portrait branch swaps the two
                    ' sides.
                    e.Graphics.DrawImage(prtFormImage, 0, 0, 1070, 830)
                Else
                    e.Graphics.DrawImage(prtFormImage, 0, 0, 830, 1070)
                End If
            Else
                ' Unscaled, the image is drawn at the size its resolution gives. It may run off
                ' the page.
                e.Graphics.DrawImage(prtFormImage, 0, 0)
            End If

        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub
    Private Sub mnuPrintPrintPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintPrintPreview.Click
        ' ****************************************************************************
        ' Purpose: Display print preview dialog with image of planisphere on it.
        ' Inputs:   sender object
        '           EventArgs e
        ' Returns:  none
        ' ****************************************************************************
        Try
            If GetFormImageForPrinting() Then
                prtPreview.Document = pd
                Dim mController As PrintController = pd.PrintController
                prtPreview.ShowDialog()
                ' Mono's preview leaves its own controller on the document, and a later Print would
                ' then render into a preview: put the old one back, as .NET does.
                pd.PrintController = mController
            End If

        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub
    Private Sub mnuPrintPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintPrint.Click
        ' ****************************************************************************
        ' Purpose: Print the image of the form
        ' Inputs:   sender object
        '           EventArgs e
        ' Returns:  none
        ' Notes:  Only prints the first page 
        ' ****************************************************************************
        Try

            If GetFormImageForPrinting() Then
                ' These enable options in the dialog, but PrintPage draws the same single image
                ' whatever range is chosen.
                prtDialog.AllowSelection = True
                prtDialog.AllowSomePages = True
                pd.DocumentName = "AstroWorkBench"

                ' Set the printerSettings property of pd so that it takes the
                ' user specifications from PrintDialog1.
                prtDialog.Document = pd

                ' Once the user is done making changes in the dialog,
                ' and clicks the Ok button, start the print job.
                If prtDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    pd.Print()
                End If
            End If

        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub
    Private Function GetFormImageForPrinting() As Boolean
        ' ****************************************************************************
        ' Purpose: Create a bitmap of the window for printing and also print preview.
        ' Inputs:   none
        ' Returns:  true if image formed.
        ' Notes:    Uses the active window form only.
        ' ****************************************************************************
        Dim hdcDest As IntPtr
        Dim hdcSrc As IntPtr

        Dim frm As Form
        Dim g1 As Graphics = Nothing
        Dim borderWidthWindow As Int32
        Dim titleBarHeightWindow As Int32
        Dim g2 As Graphics = Nothing
        Dim bordersWidth As Int32

        Try

            ' The MDI parent is itself one shown form, so more than one means another form is shown.
            ' The image is taken from the active MDI child.
            If ShownFormCount() > 1 Then
                ' Create an instance of an object.
                frm = Me.ActiveMdiChild
                g1 = frm.CreateGraphics()

                ' Variable to hold the size of the form.
                Dim formSize As Size = frm.Size

                ' Create an instance of a Bitmap image, in place of the last print's.
                If prtFormImage IsNot Nothing Then prtFormImage.Dispose()
                prtFormImage = New Bitmap(formSize.Width, formSize.Height, g1)

                ' Get a Graphics object from Bitmap object.
                g2 = Graphics.FromImage(prtFormImage)

                ' Get the base DC of both g1 and g2 Graphics objects.
                hdcSrc = g1.GetHdc()
                ' While an HDC is held, its Graphics object cannot draw. Both handles must be
                ' released before the bitmap is used again.
                hdcDest = g2.GetHdc()

                ' Copy everything defined by the given height and width (i.e the extent of the 
                ' client area) from the Sources DC into the new Bitmap image 
                ' Borders and title bar removed 
                borderWidthWindow = (frm.Width - frm.ClientRectangle.Width)
                titleBarHeightWindow = frm.Height - frm.ClientRectangle.Height
                bordersWidth = borderWidthWindow \ 2
                Dim bordersHeightActive As Int32 = titleBarHeightWindow - bordersWidth
                ' The offsets shift the copy so the source starts at the window's top-left corner
                ' rather than the client origin. Left, right and bottom borders are taken as
                ' equal, and the rest of the height as title bar plus top border. Example: an
                ' 800x600 window with a 784x562 client gives border 16, title 38, side 8 and a top
                ' offset of 30, so the copy reads from (-8,-30) for 800x600 pixels. &HCC0020 is
                ' the SRCCOPY raster operation.
                BitBlt(hdcDest, 0, 0, (frm.ClientRectangle.Width + borderWidthWindow), (frm.ClientRectangle.Height + titleBarHeightWindow), _
                        hdcSrc, -bordersWidth, -bordersHeightActive, &HCC0020)

                ' Release the Destination and Source DcHandles
                g1.ReleaseHdc(hdcSrc)
                g2.ReleaseHdc(hdcDest)

                Return True
            Else
                VALRILINMsg("There is no open form to print", "", msgType.Errors)
                Return False
            End If

        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Return False
        Finally
            ' On every path, so an error leaves none held (in .NET, Dispose also releases a held DC).
            If g1 IsNot Nothing Then g1.Dispose()
            If g2 IsNot Nothing Then g2.Dispose()
        End Try
    End Function

    Private Sub mnuPrintScale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintScale.Click
        ' ****************************************************************************
        ' Purpose: Toggle the scale to fit page check
        ' Inputs:   sender object
        '           EventArgs e
        ' Returns:  none
        ' ****************************************************************************
        Try
            ' MenuItem does not toggle its own check, so it is flipped here. It starts checked in
            ' the designer.
            mnuPrintScale.Checked = Not mnuPrintScale.Checked
        Catch ex As Exception
            UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub
    Private Sub mo_const_visible_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mo_const_visible.Click
        DisplayPlanisphereForm(frmPlanisphere)
    End Sub

    Private Sub mo_ref_dat_brightest_stars_Click(sender As Object, e As EventArgs) Handles mo_ref_dat_brightest_stars.Click
        DisplayForm(frmBrightestStars)
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs)

    End Sub
End Class
