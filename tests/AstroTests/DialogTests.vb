''' <summary>
''' Setup > Preferences and Help > About, driven through their own buttons. Forms need an X display.
''' </summary>
<Collection("RegGlobals")>
Public Class DialogTests

    <Fact>
    Public Sub Preferences_OKSavesAndAppliesCancelDropsTheChange()
        Dim mSettings = astro.My.MySettings.Default
        Dim mMDI = astro.My.MyProject.Forms.frmMDI
        Dim mOld() As Integer = {mSettings.longitudeDegs, mSettings.longitudeMins, mSettings.latitudeDegs, mSettings.latitudeMins}
        Dim frm As frmPreferences
        Try
            frm = New frmPreferences
            frm.Show()
            Dim mSunBefore As String = mMDI.sbStatusBar_sunRiseSet.Text
            ' As the grid would: a new place, then OK
            mSettings.longitudeDegs = 45
            mSettings.longitudeMins = 0
            mSettings.latitudeDegs = 12
            mSettings.latitudeMins = 30
            frm.btnOK.PerformClick()
            Assert.Equal(12, globalVars.RegGlobals.latitudeDegs)
            Assert.Equal(12.5, globalVars.RegGlobals.Gp, 9)
            Assert.Equal(45.0, globalVars.RegGlobals.Gl, 9)
            Assert.Contains("Longitude: 45:0, Latitude: 12:30,", mMDI.sbStatusBar_LongLatTZDS.Text)
            ' Today's Sun times follow the new place (45 degrees east moves them by three hours)
            Assert.StartsWith("Todays Sun rise & set: ", mMDI.sbStatusBar_sunRiseSet.Text)
            Assert.NotEqual(mSunBefore, mMDI.sbStatusBar_sunRiseSet.Text)
            ' Saved: read back from user.config, the change is there and a setting left alone
            ' keeps its value (its default) rather than coming back empty
            mSettings.Reload()
            Assert.Equal(12, mSettings.latitudeDegs)
            Assert.Equal("VALRILINPlanisphereHelp.pdf", mSettings.HelpFileName)
            Assert.Equal("Y", globalVars.RegGlobals.MDIGradientYN)

            ' Cancel: the edit is dropped and neither the globals nor the status bar move
            Dim mLocation As String = mMDI.sbStatusBar_LongLatTZDS.Text
            frm = New frmPreferences
            frm.Show()
            mSettings.latitudeDegs = 33
            frm.btnCancel.PerformClick()
            Assert.Equal(12, mSettings.latitudeDegs)
            Assert.Equal(12, globalVars.RegGlobals.latitudeDegs)
            Assert.Equal(mLocation, mMDI.sbStatusBar_LongLatTZDS.Text)
        Finally
            ' Put the place back the same way
            frm = New frmPreferences
            frm.Show()
            mSettings.longitudeDegs = mOld(0)
            mSettings.longitudeMins = mOld(1)
            mSettings.latitudeDegs = mOld(2)
            mSettings.latitudeMins = mOld(3)
            frm.btnOK.PerformClick()
        End Try
    End Sub

    <Fact>
    Public Sub About_ShowsTheAssemblyVersion()
        Dim frm As New frmAbout
        frm.Show()
        ' <Version> in astro.vbproj
        Assert.Equal("Version 1.0.0.0", frm.lblVersion.Text)
        frm.btnOK.PerformClick()
        Assert.True(frm.IsDisposed)
    End Sub

End Class
