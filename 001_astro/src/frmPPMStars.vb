' Shows a read-only grid of PPM stars from BASPopulateLists.GetAllPPMStarsAsList, with one column
' per star property. Loading centers the form, builds the columns, binds the list and focuses the
' grid. Closing goes through KeyExit, and the FormClosed handler then restores the MDI logo. Each
' handler reports its errors to messaging.UtlErr under the current method's name.
Option Strict On
Option Explicit On
Imports System.Data.SqlServerCe
Public Class frmPPMStars

    Private gLowMagList() As Single
    Private gHighMagList() As Single
    Private gMagListCt As Byte

    ''' <summary>
    ''' Delegates to KeyHelp, which has its own error handling.
    ''' </summary>
    Private Sub CmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            KeyHelp()

        Catch ex As Exception
            messaging.UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

    Private Sub frmPPMStars_FormClosed(sender As Object, e As FormClosedEventArgs) _
        Handles MyBase.FormClosed
        Try
            ' Runs on every close, whatever started it, so the MDI parent's logo comes back once
            ' this child is gone.
            My.Forms.frmMDI.ReestablishMDILogo()
        Catch ex As Exception
            messaging.UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

    Private Sub frmPPMStars_Load(sender As Object, e As System.EventArgs) _
        Handles MyBase.Load
        ' Any error while centering or populating jumps to ErrHandler and is reported under
        ' "Form_Load".
        On Error GoTo ErrHandler

        My.Forms.frmMDI.utlCenterForm(Me, True)
        PopulateGrid()
        grdDataGrid2.Focus()

        Exit Sub

ErrHandler:
        messaging.UtlErr(Err().Description, "Form_Load")
    End Sub

    Private Sub PopulateGrid()
        Try
            Dim colIndex As Integer
            fieldValidation.utlChangeCursor(0)

            ' Clears the old binding before columns are rebuilt, so a repeat call does not bind
            ' the new list onto stale columns.
            grdDataGrid2.DataSource = Nothing

            Dim varlist As List(Of PPMList) = BASPopulateLists.GetAllPPMStarsAsList()

            Call BasDataGridUtils.initReadOnlyDataViewGrid(grdDataGrid2, True)

            ' Columns.Add returns the new column's index, which is used to bind it to a list
            ' property by DataPropertyName; the first argument is the name used for later lookups.
            colIndex = grdDataGrid2.Columns.Add("id", "ID")
            grdDataGrid2.Columns(colIndex).DataPropertyName = "id"

            colIndex = grdDataGrid2.Columns.Add("vmag", "Mag")
            grdDataGrid2.Columns(colIndex).DataPropertyName = "vmag"

            colIndex = grdDataGrid2.Columns.Add("spectraltype", "Spectral Type")
            grdDataGrid2.Columns(colIndex).DataPropertyName = "spectraltype"

            colIndex = grdDataGrid2.Columns.Add("rastr", "RA")
            grdDataGrid2.Columns(colIndex).DataPropertyName = "rastr"

            ' The column is named "dec" but binds to the "decstr" property, so lookups by name
            ' must use "dec".
            colIndex = grdDataGrid2.Columns.Add("dec", "Dec")
            grdDataGrid2.Columns(colIndex).DataPropertyName = "decstr"

            colIndex = grdDataGrid2.Columns.Add("saonbr", "SAO")
            grdDataGrid2.Columns(colIndex).DataPropertyName = "saonbr"

            colIndex = grdDataGrid2.Columns.Add("starname", "Name")
            grdDataGrid2.Columns(colIndex).DataPropertyName = "starname"

            ' Binding happens only after every column is defined, so each list property lands in
            ' its matching column.
            grdDataGrid2.DataSource = varlist

            ' Sizes every column to its content first; the Name column then fills the remaining
            ' width.
            grdDataGrid2.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            grdDataGrid2.Columns("starname").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            grdDataGrid2.Focus()

        Catch ex As Exception
            messaging.UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            KeyExit()

        Catch ex As Exception
            messaging.UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

    ''' <summary>
    ''' Close raises FormClosed, so this path also restores the MDI logo.
    ''' </summary>
    Public Sub KeyExit()
        Try
            Me.Close()

        Catch ex As Exception
            messaging.UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

    Public Sub KeyHelp()
        Try
            ' A new Help object is created on every request.
            Dim hlp As New Help
            hlp.DisplayHelp()

        Catch ex As Exception
            messaging.UtlErr(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

End Class
