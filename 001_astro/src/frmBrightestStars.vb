' Shows the brightest-stars list as a read-only grid inside the MDI parent. Loading centres the
' form and calls PopulateGrid, which fetches the list, defines eight named columns and binds the
' list to them. Closing, whether from the Close button or through the public KeyExit, raises
' FormClosed, which calls back into frmMDI. Every procedure traps its own errors and hands the
' message to UtlErr instead of letting them reach the caller.
Imports VB = Microsoft.VisualBasic

Public Class frmBrightestStars
    Private Sub CmdHelp_Click _
        (ByVal sender As System.Object, _
         ByVal e As System.EventArgs)
        Try

            Call KeyHelp()

        Catch ex As Exception
            Call UtlErr(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub frmBrightestStars_FormClosed _
        (sender As System.Object, _
         e As System.Windows.Forms.FormClosedEventArgs) _
         Handles Me.FormClosed
        Try
            ' Runs on every close path, KeyExit included, so frmMDI is called however the form is
            ' dismissed.
            frmMDI.ReestablishMDILogo()
        Catch ex As Exception
            Call UtlErr(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub frmBrightestStars_Load _
        (sender As System.Object, _
         e As System.EventArgs) _
         Handles Me.Load

        ' Uses On Error rather than Try, and reports under the fixed label "Form_Load" instead of
        ' the current method name that the other procedures pass.
        On Error GoTo ErrHandler
        frmMDI.utlCenterForm(Me, True)

        ' PopulateGrid catches its own exceptions, so grid failures are reported from there and
        ' never reach ErrHandler.
        Call PopulateGrid()

        Exit Sub

ErrHandler:
        Call UtlErr(Err.Description, "Form_Load")

    End Sub

    Private Sub PopulateGrid()
        Try
            Dim oBrightestStarsList As List(Of BrightestStarsList)
            oBrightestStarsList = BASPopulateLists.GetAllBrightestStars()
            Call initReadOnlyDataViewGrid(grdDataGrid2, True)

            ' Columns.Add returns the new column's index, which is used straight away to set
            ' DataPropertyName; the first argument becomes the column Name used by later lookups
            ' such as Columns("notes"), and each DataPropertyName has to match a
            ' BrightestStarsList property for its cells to fill.
            Dim idx As Integer = -1
            idx = grdDataGrid2.Columns.Add("name", "Name")
            grdDataGrid2.Columns(idx).DataPropertyName = "name"
            idx = grdDataGrid2.Columns.Add("constcode", "Constellation")
            grdDataGrid2.Columns(idx).DataPropertyName = "constcode"
            idx = grdDataGrid2.Columns.Add("designation", "Designation")
            grdDataGrid2.Columns(idx).DataPropertyName = "designation"
            idx = grdDataGrid2.Columns.Add("rastr", "RA")
            grdDataGrid2.Columns(idx).DataPropertyName = "rastr"
            idx = grdDataGrid2.Columns.Add("decstr", "Dec")
            grdDataGrid2.Columns(idx).DataPropertyName = "decstr"
            idx = grdDataGrid2.Columns.Add("magnitude", "Mag")
            grdDataGrid2.Columns(idx).DataPropertyName = "magnitude"
            idx = grdDataGrid2.Columns.Add("spectraltype", "Spectral Type")
            grdDataGrid2.Columns(idx).DataPropertyName = "spectraltype"
            idx = grdDataGrid2.Columns.Add("notes", "Notes")
            grdDataGrid2.Columns(idx).DataPropertyName = "notes"

            ' The list is bound only after all columns exist, so each predefined column picks up
            ' its property by DataPropertyName.
            grdDataGrid2.DataSource = oBrightestStarsList
            ' Every column is sized to its widest cell once, then notes is switched to Fill so it
            ' takes the remaining width; the lookup by "notes" depends on the name given to
            ' Columns.Add above and throws into the Catch if the two differ.
            grdDataGrid2.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            grdDataGrid2.Columns("notes").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            grdDataGrid2.Focus()


        Catch ex As Exception
            Call UtlErr(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try

    End Sub


    Private Sub cmdClose_Click _
    (ByVal sender As System.Object, _
     ByVal e As System.EventArgs) _
     Handles cmdClose.Click
        Try

            Call KeyExit()

        Catch ex As Exception
            Call UtlErr(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Me.Close raises FormClosed, so calling this from outside also triggers the frmMDI call in
    ''' that handler.
    ''' </summary>
    Public Sub KeyExit()
        Try
            Me.Close()
        Catch ex As Exception
            Call UtlErr(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    Public Sub KeyHelp()
        Try
            ' A new Help object is created on every call and nothing is kept between calls.
            Dim obj As New Help()
            obj.DisplayHelp()
        Catch ex As Exception
            Call UtlErr(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub


End Class
