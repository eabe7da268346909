Imports System.IO

''' <summary>
''' The Print menu on the planisphere, through frmMDI's own menu items, printing to the CUPS PDF
''' printer that .ci/run sets up (its pages land in ~/PDF). Forms need an X display.
''' </summary>
<Collection("RegGlobals")>
Public Class PrintTests

    <Fact>
    Public Sub PrintAfterPrintPreview_PrintsOnePageOfTheChartAndClosingItBringsTheLogoBack()
        Dim mMDI = astro.My.MyProject.Forms.frmMDI
        Dim mOut As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Directory.CreateDirectory(mOut)
        Dim mBefore As String() = Directory.GetFiles(mOut, "*.pdf")
        ' Each modal dialog is answered once it is up: the preview is closed, the print dialog OK'd
        Dim mTimer As New Timer With {.Interval = 1000}
        AddHandler mTimer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If Not f.Visible OrElse f Is mMDI OrElse f.IsMdiChild Then Continue For
                                        If TypeOf f Is PrintPreviewDialog Then f.Close() Else If f.AcceptButton IsNot Nothing Then f.AcceptButton.PerformClick()
                                    Next
                                End Sub
        ' A second for the windows to paint before the screen is copied
        Dim mSettle As Action = Sub()
                                   For i As Integer = 1 To 20 : Application.DoEvents() : Threading.Thread.Sleep(50) : Next
                               End Sub
        Try
            mMDI.Show()
            mMDI.mo_const_visible.PerformClick()
            mSettle()
            mTimer.Start()
            mMDI.mnuPrintPrintPreview.PerformClick()
            mSettle()
            mMDI.mnuPrintPrint.PerformClick()
            mTimer.Stop()

            ' One new PDF of one page, and the page is the (black) chart, not blank paper
            Dim mNew As String() = {}
            For i As Integer = 1 To 120
                mNew = Directory.GetFiles(mOut, "*.pdf").Except(mBefore).ToArray()
                If mNew.Length > 0 Then Exit For
                Threading.Thread.Sleep(500)
            Next
            Assert.Single(mNew)
            Threading.Thread.Sleep(1000)                    ' cups-pdf may still be writing it
            Dim mPng As String = Path.Combine(Path.GetTempPath(), "astroprint")
            Array.ForEach(Directory.GetFiles(Path.GetTempPath(), "astroprint*.png"), AddressOf File.Delete)
            Process.Start("pdftoppm", "-r 20 -png """ & mNew(0) & """ " & mPng).WaitForExit()
            Dim mPages As String() = Directory.GetFiles(Path.GetTempPath(), "astroprint*.png")
            Assert.Single(mPages)
            Dim mDark As Integer
            Using mPage As New Bitmap(mPages(0))
                For x As Integer = 0 To mPage.Width - 1
                    For y As Integer = 0 To mPage.Height - 1
                        If mPage.GetPixel(x, y).GetBrightness() < 0.2 Then mDark += 1
                    Next
                Next
                Assert.True(mDark > mPage.Width * mPage.Height \ 3)
            End Using
            File.Delete(mPages(0))

            ' The hidden "Printing" form that Mono leaves does not keep the logo away
            mMDI.ActiveMdiChild.Close()
            Assert.True(mMDI.LogoPanel.Visible)
        Finally
            mTimer.Dispose()
            mMDI.Close()
        End Try
    End Sub

End Class
