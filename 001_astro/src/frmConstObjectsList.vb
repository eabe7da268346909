' Lists the deep-sky objects and bright stars in one constellation. Load fills the constellations
' table behind the combo box, selects its current row and centres the form. Find passes the
' selected code and four filter check boxes to GetAllConstObjects and binds the result to a
' read-only grid with seven fixed columns. Handlers report exceptions through UtlErr with their
' own method name, and closing the form restores the MDI parent's logo.
Imports System.Reflection
Public Class frmConstObjectsList


    Private Sub CmdHelp_Click(sender As Object, e As EventArgs)
        Try
            KeyHelp()
        Catch ex As Exception
            UtlErr(ex.Message, MethodInfo.GetCurrentMethod().Name)
        End Try
    End Sub


    Private Sub frmConstObjectsList_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            frmMDI.ReestablishMDILogo()
        Catch ex As Exception
            UtlErr(ex.Message, MethodInfo.GetCurrentMethod().Name)
        End Try
    End Sub

    Private Sub frmConstObjectsList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The fill sits before the Try, so a database error here is not reported through UtlErr
        ' and leaves Load before the form is centred.
        Me.ConstellationsTableAdapter.Fill(Me.DataSetC.constellations)
        ' Mono leaves the list unselected after the fill, though it shows the first name; .NET
        ' selects the binding's current row, as here.
        cbConstList.SelectedIndex = ConstellationsBindingSource.Position
        Try
            frmMDI.utlCenterForm(Me, True)
        Catch ex As Exception
            UtlErr(ex.Message, MethodInfo.GetCurrentMethod().Name)
        End Try

    End Sub


    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            KeyExit()
        Catch ex As Exception
            UtlErr(ex.Message, MethodInfo.GetCurrentMethod().Name)
        End Try
    End Sub
    ''' <summary>
    ''' Closing raises FormClosed, so the MDI logo is restored on every path that ends through this
    ''' method.
    ''' </summary>
    Public Sub KeyExit()
        Try
            Me.Close()
        Catch ex As Exception
            UtlErr(ex.Message, MethodInfo.GetCurrentMethod().Name)
        End Try
    End Sub
    Public Sub KeyHelp()
        Try
            Dim h As New Help
            h.DisplayHelp()
        Catch ex As Exception
            UtlErr(ex.Message, MethodInfo.GetCurrentMethod().Name)
        End Try
    End Sub

    Private Sub txtConst_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        Try
            ' A zero from UtlAlphaOnly rejects the key, and setting Handled drops the character
            ' before it reaches the text box.
            If UtlAlphaOnly(KeyAscii) = 0 Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Catch ex As Exception
            UtlErr(ex.Message, MethodInfo.GetCurrentMethod().Name)
        End Try
    End Sub
    Sub PopulateConstObjectsGrid()
        Dim colIndex As Integer

        Try
            ' Unbinding first lets each Find rebuild the columns from scratch instead of adding to
            ' those from the previous search.
            grdDataGrid2.DataSource = Nothing
            ' SelectedValue is the constellation's code (ValueMember "code"), which the queries match.
            Dim plist = GetAllConstObjects(cbConstList.SelectedValue, chkShowObjectMessier.Checked, chkShowObjectCaldwell.Checked, chkShowObjectNGC.Checked,
                                           chkShowBrightStars.Checked)
            initReadOnlyDataViewGrid(grdDataGrid2, True)

            ' Each column binds by DataPropertyName, so these names must match the members of the
            ' list GetAllConstObjects returns, or the column stays empty.
            colIndex = grdDataGrid2.Columns.Add("source", "Source")
            grdDataGrid2.Columns.Item(colIndex).DataPropertyName = "source"
            colIndex = grdDataGrid2.Columns.Add("nbr", "Nbr")
            grdDataGrid2.Columns.Item(colIndex).DataPropertyName = "nbr"
            colIndex = grdDataGrid2.Columns.Add("Type", "Type")
            grdDataGrid2.Columns.Item(colIndex).DataPropertyName = "Type"
            colIndex = grdDataGrid2.Columns.Add("magnitude", "Mag")
            grdDataGrid2.Columns.Item(colIndex).DataPropertyName = "magnitude"
            colIndex = grdDataGrid2.Columns.Add("raStr", "RA")
            grdDataGrid2.Columns.Item(colIndex).DataPropertyName = "raStr"
            colIndex = grdDataGrid2.Columns.Add("decStr", "Dec")
            grdDataGrid2.Columns.Item(colIndex).DataPropertyName = "decStr"
            colIndex = grdDataGrid2.Columns.Add("notes", "Notes")
            grdDataGrid2.Columns.Item(colIndex).DataPropertyName = "notes"
            grdDataGrid2.DataSource = plist

            ' Sizing runs after the data is bound so AllCells measures the loaded values, and
            ' Notes then takes whatever width remains.
            grdDataGrid2.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            grdDataGrid2.Columns("notes").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            utlChangeCursor(1)
            grdDataGrid2.Focus()

        Catch ex As Exception
            UtlErr(ex.Message, MethodInfo.GetCurrentMethod().Name)
        End Try
    End Sub

    Private Sub b_find_Click(sender As Object, e As EventArgs) Handles b_find.Click
        PopulateConstObjectsGrid()
    End Sub
    Private Sub cbConstList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbConstList.KeyPress
        ' Marking every character handled means nothing can be typed into the combo. Arrow keys
        ' raise no KeyPress, so they still move the selection.
        e.Handled = True
    End Sub

    Private Sub cbConstList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbConstList.SelectedIndexChanged
    End Sub

End Class
