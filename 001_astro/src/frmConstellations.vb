' Shows the constellation short list as a read-only grid inside the MDI parent. Loading centres
' the form and calls PopulateGrid, which fetches the list, defines five named columns and binds
' the list to them. Closing through the Close button or KeyExit raises FormClosed, which calls
' back into frmMDI. Each procedure catches its own exceptions and reports them through UtlErr.
Imports VB = Microsoft.VisualBasic

Public Class frmConstellations
    Private Sub CmdHelp_Click _
       (ByVal sender As System.Object, _
        ByVal e As System.EventArgs)
        Try

            Call KeyHelp()

        Catch ex As Exception
            Call UtlErr(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try
    End Sub

    Private Sub frmConstellations_FormClosed _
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

    Private Sub frmConstellations_Load _
       (sender As System.Object, _
        e As System.EventArgs) _
        Handles Me.Load

        ' Uses Try with the current method name, and PopulateGrid traps its own errors, so only a
        ' failure in the centring call lands in this Catch.
        Try
            frmMDI.utlCenterForm(Me, True)
            Call PopulateGrid()
        Catch ex As Exception
            Call UtlErr(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try

    End Sub

    Private Sub PopulateGrid()
        Try
            Dim oConstellationShortList As List(Of ConstellationShortList)
            oConstellationShortList = BASPopulateLists.GetAllConstellationShortList("")
            Call initReadOnlyDataViewGrid(grdDataGrid2, True)

            ' Columns.Add returns the new column's index, used at once to set DataPropertyName;
            ' that name has to match a ConstellationShortList property for the column's cells to
            ' fill.
            Dim idx As Integer = -1
            idx = grdDataGrid2.Columns.Add("code", "Code")
            grdDataGrid2.Columns(idx).DataPropertyName = "code"
            idx = grdDataGrid2.Columns.Add("name", "Name")
            grdDataGrid2.Columns(idx).DataPropertyName = "name"
            idx = grdDataGrid2.Columns.Add("first_mag_stars", "1st Mag Stars")
            grdDataGrid2.Columns(idx).DataPropertyName = "first_mag_stars"
            idx = grdDataGrid2.Columns.Add("area_sq_degrees", "Area (sq degs)")
            grdDataGrid2.Columns(idx).DataPropertyName = "area_sq_degrees"
            idx = grdDataGrid2.Columns.Add("messier_objects", "Messier Objects")
            grdDataGrid2.Columns(idx).DataPropertyName = "messier_objects"

            ' Binding comes after all five columns exist, so each predefined column picks up its
            ' property by DataPropertyName.
            grdDataGrid2.DataSource = oConstellationShortList
            ' Columns are sized to their widest cell once, then messier_objects is set to Fill and
            ' takes the leftover width; that lookup depends on the name passed to Columns.Add
            ' above.
            grdDataGrid2.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            grdDataGrid2.Columns("messier_objects").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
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

    Public Sub KeyExit()
        Try
            ' Raises FormClosed, so the frmMDI call there also runs when this is called from
            ' outside.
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
