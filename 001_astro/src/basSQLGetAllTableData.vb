Imports System.Data.SqlServerCe
Imports astro.DataSetCTableAdapters

''' <summary>
''' Reads whole tables, or the rows of one constellation, for the lists. An empty type means every
''' type.
''' </summary>
Module basSQLGetAllTableData

    ''' <summary>
    ''' Each of these readers makes a new table adapter and returns a freshly filled table. Nothing
    ''' is cached between calls, so a caller that wants to read a table only once has to keep the
    ''' result itself.
    ''' </summary>
    Public Function GetAllConstellationsAsDataTable() As DataTable
        Return New constellationsTableAdapter().GetData()
    End Function

    Public Function GetConstellationsAsDataTableByCode(ByVal pConstCode As String) As DataTable
        Return New constellationsTableAdapter().GetDataByCode(pConstCode)
    End Function

    Public Function GetAllBrightestStarsAsDataTable() As DataTable
        Return New brightest_starsTableAdapter().GetData()
    End Function

    Public Function GetAllBrightestStarsAsDataTableByConst(ByVal pConstCode As String) As DataTable
        Return New brightest_starsTableAdapter().GetDataByConstCode(pConstCode)
    End Function

    Public Function GetAllPPMAsDataTable() As DataTable
        Return New ppm_starsTableAdapter().GetData()
    End Function

    ''' <summary>
    ''' An empty pType reaches the adapter as "%" through AnyType. pConstCode is passed through
    ''' unchanged, so the caller supplies its own wildcard for it.
    ''' </summary>
    Public Function getAllMessierAsDataTableByTypeAndConst(ByVal pType As String, ByVal pConstCode As String) As DataTable
        Return New messier1TableAdapter().GetDataByTypeAndConstCode(AnyType(pType), pConstCode)
    End Function

    Public Function getAllCaldwellAsDataTableByTypeAndConst(ByVal pType As String, ByVal pConstCode As String) As DataTable
        Return New caldwellTableAdapter().GetDataByTypeAndConstCode(AnyType(pType), pConstCode)
    End Function

    ''' <summary>
    ''' The NGC and IC objects whose constellation code is LIKE pConstCode ("%" for all).
    ''' </summary>
    Public Function getAllNGCAsDataTableByConst(ByVal pConstCode As String) As DataTable
        Dim mTable As New DataTable
        ' The connection is never opened here; Fill opens a closed connection itself and closes it
        ' again when it has read the rows.
        Dim mConnection As New SqlCeConnection With {.ConnectionString = My.Settings.VALRILINConnectionString}
        Dim mCommand As New SqlCeCommand With {.Connection = mConnection, .CommandText =
            "SELECT id, ngc_or_ic, const, type, magnitude, ra_hrs, ra_mins, dec_degs, dec_mins, diam, description " &
            "FROM ngc WHERE const LIKE @pConstCode ORDER BY ngc_or_ic DESC, id"}
        ' The parameter is declared as NVarChar of length 3, the size of a constellation code.
        ' Passing "%" as the pattern matches every row, which is how the chart reads the whole
        ' catalogue.
        mCommand.Parameters.Add(New SqlCeParameter("@pConstCode", SqlDbType.NVarChar, 3, ParameterDirection.Input, True, 0, 0, "const", DataRowVersion.Current, pConstCode))
        Dim mAdapter As New SqlCeDataAdapter With {.SelectCommand = mCommand}
        mAdapter.Fill(mTable)
        Return mTable
    End Function

    ''' <summary>
    ''' In VB, Nothing compares equal to "", so a Nothing type also becomes "%". Any other value,
    ''' including a pattern the caller built, is returned as it is.
    ''' </summary>
    Private Function AnyType(ByVal pType As String) As String
        If pType = "" Then Return "%"
        Return pType
    End Function

End Module
