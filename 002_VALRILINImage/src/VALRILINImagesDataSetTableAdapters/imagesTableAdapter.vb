Option Strict Off
Option Explicit On

Namespace VALRILINImagesDataSetTableAdapters

    '''<summary>
    '''Represents the connection and the query used to read a stored picture.
    '''</summary>
    Public Class imagesTableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Reads one stored picture from a SQL Server Compact table by its code and type. The
        ''' connection is created on first use from the application setting and is shared by the
        ''' single query command, which CommandCollection builds on its first use.
        ''' getImageByCodeAndType sets the two parameters and opens the connection only if it is not
        ''' already open. It then runs a scalar query and closes the connection afterwards only if
        ''' it was closed beforehand. A missing row and a null column both come back as Nothing.
        ''' </summary>
        Private _connection As Global.System.Data.SqlServerCe.SqlCeConnection

        ''' <summary>
        ''' Holds the single query at index 0; InitCommandCollection fills it once and later calls
        ''' reuse it.
        ''' </summary>
        Private _commandCollection() As Global.System.Data.SqlServerCe.SqlCeCommand

        Friend ReadOnly Property Connection() As Global.System.Data.SqlServerCe.SqlCeConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me._connection = New Global.System.Data.SqlServerCe.SqlCeConnection
                    ' The connection string is read only when the connection is first created, so
                    ' later changes to the setting do not reach this adapter.
                    Me._connection.ConnectionString = My.MySettings.Default.VALRILINImagesConnectionString
                End If
                Return Me._connection
            End Get
        End Property

        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlServerCe.SqlCeCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection()
                End If
                Return Me._commandCollection
            End Get
        End Property

        Private Sub InitCommandCollection()
            ' Upper bound 0 gives an array of exactly one command.
            Me._commandCollection = New Global.System.Data.SqlServerCe.SqlCeCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlServerCe.SqlCeCommand
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT image FROM images WHERE (code = @pCode) AND (type = @pType)"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            ' Parameter order matters: getImageByCodeAndType sets the code at index 0 and the type
            ' at index 1.
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@pCode", Global.System.Data.SqlDbType.NVarChar, 20, Global.System.Data.ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "code", Global.System.Data.DataRowVersion.Current, Nothing))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlServerCe.SqlCeParameter("@pType", Global.System.Data.SqlDbType.NVarChar, 20, Global.System.Data.ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "type", Global.System.Data.DataRowVersion.Current, Nothing))
        End Sub

        '''<summary>
        '''The stored picture's bytes, or Nothing where no row has that code and type.
        '''</summary>
        Public Overridable Function getImageByCodeAndType(ByVal pCode As String, ByVal pType As String) As Object
            Dim command As Global.System.Data.SqlServerCe.SqlCeCommand = Me.CommandCollection(0)
            command.Parameters(0).Value = pCode
            command.Parameters(1).Value = pType
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            ' Tests the Open flag, so a connection that is already open is used as it stands.
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open) _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open()
            End If
            Dim returnValue As Object
            Try
                returnValue = command.ExecuteScalar
            Finally
                ' Runs even when ExecuteScalar throws, and closes only a connection that this call
                ' opened.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close()
                End If
            End Try
            ' ExecuteScalar gives Nothing when no row matches and DBNull when the image column is
            ' null.
            If ((returnValue Is Nothing) _
                        OrElse (returnValue.GetType Is GetType(Global.System.DBNull))) Then
                Return Nothing
            Else
                Return CType(returnValue, Object)
            End If
        End Function
    End Class

End Namespace
