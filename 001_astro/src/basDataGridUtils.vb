''' <summary>
''' Puts a DataGridView into a read-only, full-row-selection layout with alternating row colours and
''' no row headers, then empties it of rows and columns. Because AutoGenerateColumns is off, the
''' caller must add the columns itself after this call.
''' </summary>
Module BasDataGridUtils

    Public Sub initReadOnlyDataViewGrid(pGrd As DataGridView, Optional pscroll As Boolean = False)
        pGrd.ReadOnly = True
        pGrd.AutoGenerateColumns = False
        pGrd.AllowUserToAddRows = False
        pGrd.AllowUserToDeleteRows = False
        pGrd.AllowUserToOrderColumns = True
        pGrd.AllowUserToResizeColumns = True
        pGrd.AllowUserToResizeRows = True
        pGrd.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        pGrd.RowHeadersVisible = False
        pGrd.BorderStyle = BorderStyle.Fixed3D
        pGrd.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised
        pGrd.AlternatingRowsDefaultCellStyle.BackColor = Color.Aquamarine
        If Not pscroll Then
            pGrd.ScrollBars = ScrollBars.None
        Else
            pGrd.ScrollBars = ScrollBars.Vertical
        End If

        ' Rows are cleared before columns. The font built below keeps the grid's font family at 10
        ' points and is shared by the cell, row-header and row styles.
        pGrd.Rows.Clear()
        pGrd.Columns.Clear()
        Dim fontx As New Font(pGrd.DefaultCellStyle.Font.FontFamily, 10, FontStyle.Regular)
        pGrd.DefaultCellStyle.Font = fontx
        pGrd.RowHeadersDefaultCellStyle.Font = fontx
        pGrd.RowsDefaultCellStyle.Font = fontx
    End Sub

End Module
