' Static helpers run SQL Server commands and return nothing, a data reader, a scalar, a DataSet or
' a DataTable. Each result shape has overloads that either build their own connection from the
' mdlStart settings or run on a caller's connection with an optional transaction, and the shorter
' overloads forward to longer ones. Commands come from the private CreateCommand helpers, which
' treat commandText as a stored procedure name, or from CreateCommandNoSP, which treats it as SQL
' text. Both apply COMMAND_TIMEOUT and replace Nothing parameter values with DBNull. Two public
' checks test a SqlException's Number for the caller's error handling.
Imports System.Data
Imports System.Data.SqlClient

Public Class SqlClientUtility

#Region "members"
    ''' <summary>
    ''' Every command built below gets this value, so a long procedure or query blocks the calling
    ''' thread until the server finishes.
    ''' </summary>
    Private Const COMMAND_TIMEOUT As Integer = 0 ' no timeout
#End Region

#Region " *** Connection *** "

    ''' <summary>
    ''' Reads the mdlStart globals on each call, so a change to server, database or login affects
    ''' only connections created afterwards; SQL Server authentication is used through User Id and
    ''' Password.
    ''' </summary>
    Public Shared Function GetConnectionString() As String
        Return "Data Source = " & mdlStart.gStrDBServerName & ";Initial Catalog=" & mdlStart.gStrDBName & ";User Id=" & mdlStart.gStrDBUserID & ";Password=" & mdlStart.gStrDBUserPwd & ";"
    End Function

    ''' <summary>
    ''' Returns a new connection that is not yet open; the caller owns it and must open and dispose
    ''' it.
    ''' </summary>
    Public Shared Function GetConnection() As SqlConnection
        Return New SqlConnection(GetConnectionString())
    End Function

#End Region

#Region " *** ExecuteNonQuery *** "

    ''' <summary>
    ''' Opens a dedicated connection, and the Using block disposes it once the command ends,
    ''' including when it throws.
    ''' </summary>
    Public Shared Sub ExecuteNonQuery(ByVal commandText As String)
        Using connection As SqlConnection = GetConnection()
            connection.Open()
            ExecuteNonQuery(connection, commandText)
        End Using
    End Sub

    ''' <summary>
    ''' The connection must already be open, because the command does not open it.
    ''' </summary>
    Public Shared Sub ExecuteNonQuery(ByVal connection As SqlConnection, ByVal commandText As String)
        ExecuteNonQuery(connection, Nothing, commandText)
    End Sub

    ''' <summary>
    ''' commandText is run as a stored procedure name; with a transaction it must belong to the same
    ''' connection or SqlClient rejects the command.
    ''' </summary>
    Public Shared Sub ExecuteNonQuery(ByVal connection As SqlConnection, ByVal transaction As SqlTransaction, ByVal commandText As String)
        Dim command As SqlCommand = CreateCommand(connection, transaction, commandText)
        command.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Same as the single-argument form, but each parameter whose Value is Nothing is sent as
    ''' DBNull.
    ''' </summary>
    Public Shared Sub ExecuteNonQuery(ByVal commandText As String, ByVal parameters() As SqlParameter)
        Using connection As SqlConnection = GetConnection()
            connection.Open()
            ExecuteNonQuery(connection, commandText, parameters)
        End Using
    End Sub

    Public Shared Sub ExecuteNonQuery(ByVal connection As SqlConnection, ByVal commandText As String, ByVal parameters() As SqlParameter)
        ExecuteNonQuery(connection, Nothing, commandText, parameters)
    End Sub

    Public Shared Sub ExecuteNonQuery(ByVal connection As SqlConnection, ByVal transaction As SqlTransaction, ByVal commandText As String, ByVal parameters() As SqlParameter)
        Dim command As SqlCommand = CreateCommand(connection, transaction, commandText, parameters)
        command.ExecuteNonQuery()
    End Sub
    Public Shared Sub ExecuteNonQueryNoSP(ByVal connection As SqlConnection, ByVal transaction As SqlTransaction, ByVal commandText As String, ByVal parameters() As SqlParameter)

        Dim command As SqlCommand = CreateCommandNoSP(connection, transaction, commandText, parameters)
        command.ExecuteNonQuery()
    End Sub


#End Region

#Region " *** ExecuteReader *** "

    ''' <summary>
    ''' The connection cannot be disposed here on success because the returned reader still needs
    ''' it; CommandBehavior.CloseConnection hands its closing to the reader.
    ''' </summary>
    Public Shared Function ExecuteReader(ByVal commandText As String) As SqlDataReader
        Dim connection As SqlConnection = GetConnection()
        Try
            connection.Open()
            ' The reader owns this connection and closes it when the reader is closed.
            Return CreateCommand(connection, commandText).ExecuteReader(CommandBehavior.CloseConnection)
        Catch
            ' If Open or ExecuteReader fails, no reader exists to close the connection, so it is
            ' disposed here before the original exception is rethrown.
            connection.Dispose()
            Throw
        End Try
    End Function

    ''' <summary>
    ''' The caller's connection stays open after the reader is closed; while the reader is open,
    ''' other commands on the same connection fail unless the connection allows multiple active
    ''' result sets.
    ''' </summary>
    Public Shared Function ExecuteReader(ByVal connection As SqlConnection, ByVal commandText As String) As SqlDataReader
        Return ExecuteReader(connection, Nothing, commandText)
    End Function

    Public Shared Function ExecuteReader(ByVal connection As SqlConnection, ByVal transaction As SqlTransaction, ByVal commandText As String) As SqlDataReader
        Dim command As SqlCommand = CreateCommand(connection, transaction, commandText)
        Return command.ExecuteReader()
    End Function
    ''' <summary>
    ''' Same as ExecuteReader on a caller's connection, but commandText is SQL text rather than a
    ''' procedure name.
    ''' </summary>
    Public Shared Function ExecuteReaderNoSP(ByVal connection As SqlConnection, ByVal transaction As SqlTransaction, ByVal commandText As String) As SqlDataReader
        Dim command As SqlCommand = CreateCommandNoSP(connection, transaction, commandText)
        Return command.ExecuteReader()
    End Function

    ''' <summary>
    ''' Same ownership rule as the parameterless form: the caller must close the reader to release
    ''' the connection.
    ''' </summary>
    Public Shared Function ExecuteReader(ByVal commandText As String, ByVal parameters() As SqlParameter) As SqlDataReader
        Dim connection As SqlConnection = GetConnection()
        Try
            connection.Open()
            ' The reader owns this connection and closes it when the reader is closed.
            Return CreateCommand(connection, commandText, parameters).ExecuteReader(CommandBehavior.CloseConnection)
        Catch
            connection.Dispose()
            Throw
        End Try
    End Function

    Public Shared Function ExecuteReader(ByVal connection As SqlConnection, ByVal commandText As String, ByVal parameters() As SqlParameter) As SqlDataReader
        Return ExecuteReader(connection, Nothing, commandText, parameters)
    End Function

    Public Shared Function ExecuteReader(ByVal connection As SqlConnection, ByVal transaction As SqlTransaction, ByVal commandText As String, ByVal parameters() As SqlParameter) As SqlDataReader
        Dim command As SqlCommand = CreateCommand(connection, transaction, commandText, parameters)
        Return command.ExecuteReader()
    End Function
    Public Shared Function ExecuteReaderNoSP(ByVal connection As SqlConnection, ByVal transaction As SqlTransaction, ByVal commandText As String, ByVal parameters() As SqlParameter) As SqlDataReader
        Dim command As SqlCommand = CreateCommandNoSP(connection, transaction, commandText, parameters)
        Return command.ExecuteReader()
    End Function

#End Region

#Region " *** ExecuteScalar *** "

    ''' <summary>
    ''' The scalar is read before the Using block ends, so the value survives the disposal of the
    ''' connection.
    ''' </summary>
    Public Shared Function ExecuteScalar(ByVal commandText As String) As Object
        Using connection As SqlConnection = GetConnection()
            connection.Open()
            Return ExecuteScalar(connection, commandText)
        End Using
    End Function

    Public Shared Function ExecuteScalar(ByVal connection As SqlConnection, ByVal commandText As String) As Object
        Return ExecuteScalar(connection, Nothing, commandText)
    End Function

    Public Shared Function ExecuteScalar(ByVal connection As SqlConnection, ByVal transaction As SqlTransaction, ByVal commandText As String) As Object
        Dim command As SqlCommand = CreateCommand(connection, transaction, commandText)
        Return command.ExecuteScalar()
    End Function
    ''' <summary>
    ''' ExecuteScalar returns the first column of the first row; with no rows it returns Nothing,
    ''' and a SQL NULL comes back as DBNull.
    ''' </summary>
    Public Shared Function ExecuteScalarNoSP(ByVal connection As SqlConnection, ByVal transaction As SqlTransaction, ByVal commandText As String) As Object
        Dim command As SqlCommand = CreateCommandNoSP(connection, transaction, commandText)
        Return command.ExecuteScalar()
    End Function

    Public Shared Function ExecuteScalar(ByVal commandText As String, ByVal parameters() As SqlParameter) As Object
        Using connection As SqlConnection = GetConnection()
            connection.Open()
            Return ExecuteScalar(connection, commandText, parameters)
        End Using
    End Function

    Public Shared Function ExecuteScalar(ByVal connection As SqlConnection, ByVal commandText As String, ByVal parameters() As SqlParameter) As Object
        Return ExecuteScalar(connection, Nothing, commandText, parameters)
    End Function

    Public Shared Function ExecuteScalar(ByVal connection As SqlConnection, ByVal transaction As SqlTransaction, ByVal commandText As String, ByVal parameters() As SqlParameter) As Object
        Dim command As SqlCommand = CreateCommand(connection, transaction, commandText, parameters)
        Return command.ExecuteScalar()
    End Function
    Public Shared Function ExecuteScalarNoSP(ByVal connection As SqlConnection, ByVal transaction As SqlTransaction, ByVal commandText As String, ByVal parameters() As SqlParameter) As Object
        Dim command As SqlCommand = CreateCommandNoSP(connection, transaction, commandText, parameters)
        Return command.ExecuteScalar()
    End Function

#End Region

#Region " *** ExecuteDataSet *** "

    ''' <summary>
    ''' The connection is never opened here; SqlDataAdapter.Fill opens a closed connection itself
    ''' and closes it again after loading.
    ''' </summary>
    Public Shared Function ExecuteDataSet(ByVal commandText As String) As DataSet
        Dim connection As SqlConnection = GetConnection()
        Dim command As SqlCommand = CreateCommand(connection, commandText)
        Return CreateDataSet(command)
    End Function

    ''' <summary>
    ''' If the caller's connection is already open, Fill leaves it open; if it is closed, Fill opens
    ''' it only for the duration of the load.
    ''' </summary>
    Public Shared Function ExecuteDataSet(ByVal connection As SqlConnection, ByVal commandText As String) As DataSet
        Dim command As SqlCommand = CreateCommand(connection, commandText)
        Return CreateDataSet(command)
    End Function

    Public Shared Function ExecuteDataSet(ByVal connection As SqlConnection, ByVal transaction As SqlTransaction, ByVal commandText As String) As DataSet
        Dim command As SqlCommand = CreateCommand(connection, transaction, commandText)
        Return CreateDataSet(command)
    End Function
    ''' <summary>
    ''' Each result set of the SQL text becomes its own table in the DataSet.
    ''' </summary>
    Public Shared Function ExecuteDataSetNoSP(ByVal connection As SqlConnection, ByVal transaction As SqlTransaction, ByVal commandText As String) As DataSet
        Dim command As SqlCommand = CreateCommandNoSP(connection, transaction, commandText)
        Return CreateDataSet(command)
    End Function

    ''' <summary>
    ''' As in the single-argument form, Fill opens and closes the new connection.
    ''' </summary>
    Public Shared Function ExecuteDataSet(ByVal commandText As String, ByVal parameters() As SqlParameter) As DataSet
        Dim connection As SqlConnection = GetConnection()

        Dim command As SqlCommand = CreateCommand(connection, commandText, parameters)
        Return CreateDataSet(command)
    End Function

    Public Shared Function ExecuteDataSet(ByVal connection As SqlConnection, ByVal commandText As String, ByVal parameters() As SqlParameter) As DataSet
        Dim command As SqlCommand = CreateCommand(connection, commandText, parameters)
        Return CreateDataSet(command)
    End Function

    Public Shared Function ExecuteDataSet(ByVal connection As SqlConnection, ByVal transaction As SqlTransaction, ByVal commandText As String, ByVal parameters() As SqlParameter) As DataSet
        Dim command As SqlCommand = CreateCommand(connection, transaction, commandText, parameters)
        Return CreateDataSet(command)
    End Function

    Public Shared Function ExecuteDataSetNoSP(ByVal connection As SqlConnection, ByVal transaction As SqlTransaction, ByVal commandText As String, ByVal parameters() As SqlParameter) As DataSet
        Dim command As SqlCommand = CreateCommandNoSP(connection, transaction, commandText, parameters)
        Return CreateDataSet(command)
    End Function

#End Region

#Region " *** ExecuteDataTable *** "

    Public Shared Function ExecuteDataTable(ByVal commandText As String) As DataTable
        Dim connection As SqlConnection = GetConnection()
        Dim command As SqlCommand = CreateCommand(connection, commandText)
        Return CreateDataTable(command)
    End Function

    Public Shared Function ExecuteDataTable(ByVal connection As SqlConnection, ByVal commandText As String) As DataTable
        Dim command As SqlCommand = CreateCommand(connection, commandText)
        Return CreateDataTable(command)
    End Function

    Public Shared Function ExecuteDataTable(ByVal connection As SqlConnection, ByVal transaction As SqlTransaction, ByVal commandText As String) As DataTable
        Dim command As SqlCommand = CreateCommand(connection, transaction, commandText)
        Return CreateDataTable(command)
    End Function
    Public Shared Function ExecuteDataTableNoSP(ByVal connection As SqlConnection, ByVal transaction As SqlTransaction, ByVal commandText As String) As DataTable
        Dim command As SqlCommand = CreateCommandNoSP(connection, transaction, commandText)
        Return CreateDataTable(command)
    End Function

    ''' <summary>
    ''' As in the single-argument form, Fill opens and closes the new connection.
    ''' </summary>
    Public Shared Function ExecuteDataTable(ByVal commandText As String, ByVal parameters() As SqlParameter) As DataTable
        Dim connection As SqlConnection = GetConnection()

        Dim command As SqlCommand = CreateCommand(connection, commandText, parameters)
        Return CreateDataTable(command)
    End Function

    Public Shared Function ExecuteDataTable(ByVal connection As SqlConnection, ByVal commandText As String, ByVal parameters() As SqlParameter) As DataTable
        Dim command As SqlCommand = CreateCommand(connection, commandText, parameters)
        Return CreateDataTable(command)
    End Function

    Public Shared Function ExecuteDataTable(ByVal connection As SqlConnection, ByVal transaction As SqlTransaction, ByVal commandText As String, ByVal parameters() As SqlParameter) As DataTable
        Dim command As SqlCommand = CreateCommand(connection, transaction, commandText, parameters)
        Return CreateDataTable(command)
    End Function

    ''' <summary>
    ''' Only the first result set of the SQL text is loaded into the returned table.
    ''' </summary>
    Public Shared Function ExecuteDataTableNoSP(ByVal connection As SqlConnection, ByVal transaction As SqlTransaction, ByVal commandText As String, ByVal parameters() As SqlParameter) As DataTable
        Dim command As SqlCommand = CreateCommandNoSP(connection, transaction, commandText, parameters)
        Return CreateDataTable(command)
    End Function

#End Region

#Region " *** private helper methods *** "

    ''' <summary>
    ''' SqlClient does not send a parameter whose Value is Nothing, so a procedure expecting it
    ''' would fail with a missing parameter; DBNull sends SQL NULL instead. The caller's parameter
    ''' object is changed in place.
    ''' </summary>
    Private Shared Function CheckParameter(ByVal parameter As SqlParameter) As SqlParameter
        If ((parameter.Value Is Nothing)) Then
            parameter.Value = System.DBNull.Value
        End If

        Return parameter

    End Function

    Private Shared Function CreateCommand(ByVal connection As SqlConnection, ByVal commandText As String) As SqlCommand
        Return CreateCommand(connection, Nothing, commandText)
    End Function

    ''' <summary>
    ''' CommandType.StoredProcedure means commandText must be only a procedure name, with no EXEC
    ''' keyword or arguments.
    ''' </summary>
    Private Shared Function CreateCommand(ByVal connection As SqlConnection, ByVal transaction As SqlTransaction, ByVal commandText As String) As SqlCommand
        Dim command As New SqlCommand()
        command.Connection = connection
        command.CommandText = commandText
        command.CommandTimeout = COMMAND_TIMEOUT
        command.CommandType = CommandType.StoredProcedure
        command.Transaction = transaction

        Return command
    End Function
    ''' <summary>
    ''' Same settings as CreateCommand except CommandType.Text, so commandText is sent as a SQL
    ''' batch.
    ''' </summary>
    Private Shared Function CreateCommandNoSP(ByVal connection As SqlConnection, ByVal transaction As SqlTransaction, ByVal commandText As String) As SqlCommand
        Dim command As New SqlCommand()
        command.Connection = connection
        command.CommandText = commandText
        command.CommandTimeout = COMMAND_TIMEOUT
        command.CommandType = CommandType.Text
        command.Transaction = transaction
        Return command
    End Function

    Private Shared Function CreateCommandNoSP(ByVal connection As SqlConnection, ByVal transaction As SqlTransaction, ByVal commandText As String, ByVal parameters() As SqlParameter) As SqlCommand
        Dim command As New SqlCommand()
        command.Connection = connection
        command.CommandText = commandText
        command.CommandTimeout = COMMAND_TIMEOUT
        command.CommandType = CommandType.Text
        command.Transaction = transaction

        ' A Nothing array throws here, while an empty array adds no parameters. A SqlParameter
        ' that is already in another command's collection cannot be added again, so reusing the
        ' same parameter objects for a second call throws.
        For Each parameter As SqlParameter In parameters
            command.Parameters.Add(SqlClientUtility.CheckParameter(parameter))
        Next

        Return command
    End Function

    Private Shared Function CreateCommand(ByVal connection As SqlConnection, ByVal commandText As String, ByVal parameters() As SqlParameter) As SqlCommand
        Return CreateCommand(connection, Nothing, commandText, parameters)
    End Function

    ''' <summary>
    ''' Same parameter handling as CreateCommandNoSP; the two differ only in CommandType.
    ''' </summary>
    Private Shared Function CreateCommand(ByVal connection As SqlConnection, ByVal transaction As SqlTransaction, ByVal commandText As String, ByVal parameters() As SqlParameter) As SqlCommand
        Dim command As New SqlCommand()
        command.Connection = connection
        command.CommandText = commandText
        command.CommandTimeout = COMMAND_TIMEOUT
        command.CommandType = CommandType.StoredProcedure
        command.Transaction = transaction

        For Each parameter As SqlParameter In parameters
            command.Parameters.Add(SqlClientUtility.CheckParameter(parameter))
        Next

        Return command
    End Function


    ''' <summary>
    ''' Fill creates one table per result set, named Table, Table1 and so on; a command that returns
    ''' no rows still yields a table with its columns.
    ''' </summary>
    Private Shared Function CreateDataSet(ByVal command As SqlCommand) As DataSet
        Dim adapter As New SqlDataAdapter(command)
        Dim dataSet As New DataSet()

        adapter.Fill(dataSet)

        Return dataSet
    End Function

    ''' <summary>
    ''' Only the first result set is loaded; any further result sets are ignored.
    ''' </summary>
    Private Shared Function CreateDataTable(ByVal command As SqlCommand) As DataTable
        Dim adapter As New SqlDataAdapter(command)
        Dim dataTable As New DataTable()

        adapter.Fill(dataTable)

        Return dataTable
    End Function

    ''' <summary>
    ''' Returns True only for a SqlException with Number 547; any other exception type, or Nothing,
    ''' gives False.
    ''' </summary>
    Public Shared Function IsForeignKeyContraintException(ByVal e As Exception) As Boolean
        Dim ex As SqlException = TryCast(e, SqlException)
        If Not ex Is Nothing AndAlso ex.Number = 547 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Returns True when the SqlException Number is 2627 or 2601. Or evaluates both comparisons,
    ''' and the result is the same as with OrElse.
    ''' </summary>
    Public Shared Function IsUniqueConstraintException(ByVal e As Exception) As Boolean
        Dim ex As SqlException = TryCast(e, SqlException)
        If Not ex Is Nothing AndAlso (ex.Number = 2627 Or ex.Number = 2601) Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region
End Class
