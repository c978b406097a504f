' Wraps one database connection of a chosen kind behind a single class: SQL Server through
' SqlClient, Access through OleDb, or Oracle through the Oracle data provider. The public fields
' hold the connection, command, adapter and reader for each kind. A provider string passed to most
' methods ("SQL", "ACCESS", anything else meaning Oracle) picks which set of fields is used, so
' callers must pass the same kind they gave the constructor. A typical read sets SQL, optionally
' calls InitializeCommand and AddParameter, then calls FillDataSet or FillDataTable, which build
' whatever is missing, fill, and dispose the command and adapter. Writes go through
' ExecuteStoredProcedure and bulk loads through BlukInsert or BulkInsert_tran, while Dispose
' releases whatever objects remain in the fields.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Oracle.DataAccess.Client
Public Class DALBase
    Implements IDisposable
    '-----------------------------------------------------------------------
    Public SQL As String
    ''' <summary>
    ''' SQL Server objects, used when the provider string is "SQL"; the constructor creates
    ''' Connection, and InitializeCommand and InitializeDataAdapter create Command and DataAdapter.
    ''' </summary>
    Public Connection As SqlConnection
    Public Command As SqlCommand
    Public DataAdapter As SqlDataAdapter
    Public DataReader As SqlDataReader
    '-----------------------------------------------------------------------
    Private disposedValue As Boolean = False        ' To detect redundant calls
    ''' <summary>
    ''' Oracle and Access counterparts of the SQL Server fields; the constructor creates only the
    ''' chosen provider's connection, so the other providers' fields stay Nothing.
    ''' </summary>
    Public OraConnection As OracleConnection
    Public AccessConnection As OleDbConnection
    Public OraCommand As OracleCommand
    Public AccessCommand As OleDbCommand
    Public AccessDataAdapter As OleDbDataAdapter
    Public AccessDataReader As OleDbDataReader
    Public OraDataAdapter As OracleDataAdapter
    Public OraDataReader As OracleDataReader
    ''' <summary>
    ''' Globalization settings captured each time an Oracle connection is opened, carrying the date
    ''' and timestamp formats applied to both the session and the current thread.
    ''' </summary>
    Public oraglob As OracleGlobalization
    ''' <summary>
    ''' List created or emptied by InitializeCommandArray.
    ''' </summary>
    Public arrQuery As ArrayList
    '-----------------------------------------------------------------------
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                'Clean up any other managed objects here (Resources, Files, and so on.)
                '-----------------------------------------------------------------------
                If Not DataReader Is Nothing Then
                    DataReader.Close()
                    DataReader = Nothing
                End If
                If Not DataAdapter Is Nothing Then
                    DataAdapter.Dispose()
                    DataAdapter = Nothing
                End If
                If Not Command Is Nothing Then
                    Command.Dispose()
                    Command = Nothing
                End If
                If Not Connection Is Nothing Then
                    Connection.Close()
                    Connection.Dispose()
                    Connection = Nothing
                End If
                '----------------------------------------------
                If Not AccessDataReader Is Nothing Then
                    AccessDataReader.Close()
                    AccessDataReader = Nothing
                End If
                If Not AccessDataAdapter Is Nothing Then
                    AccessDataAdapter.Dispose()
                    AccessDataAdapter = Nothing
                End If
                If Not AccessCommand Is Nothing Then
                    AccessCommand.Dispose()
                    AccessCommand = Nothing
                End If
                If Not AccessConnection Is Nothing Then
                    AccessConnection.Close()
                    AccessConnection.Dispose()
                    AccessConnection = Nothing
                End If

                '--------------------------------------------------------------
                If Not OraDataReader Is Nothing Then
                    OraDataReader.Close()
                    OraDataReader = Nothing
                End If
                If Not OraDataAdapter Is Nothing Then
                    OraDataAdapter.Dispose()
                    OraDataAdapter = Nothing
                End If
                If Not OraCommand Is Nothing Then
                    OraCommand.Dispose()
                    OraCommand = Nothing
                End If
                If Not OraConnection Is Nothing Then
                    OraConnection.Close()
                    OraConnection.Dispose()
                    OraConnection = Nothing
                End If
            End If
        End If
        Me.disposedValue = True
    End Sub
    ''' <summary>
    ''' Creates, but does not open, the connection for one provider. The kind is trimmed and
    ''' upper-cased, so " access " picks Access, while any value other than SQL or ACCESS picks
    ''' Oracle.
    ''' </summary>
    Public Sub New(ByVal ConString As String, Optional ByVal strDbtype As String = "SQL")
        If strDbtype.Trim.ToUpper() = "SQL" Then
            Connection = New SqlConnection(ConString)
        ElseIf strDbtype.Trim.ToUpper() = "ACCESS" Then
            AccessConnection = New OleDbConnection(ConString)
        Else
            OraConnection = New OracleConnection(ConString)
        End If
    End Sub

    ''' <summary>
    ''' Gives arrQuery an empty list, clearing and reusing the existing list when there is one.
    ''' </summary>
    Public Sub InitializeCommandArray()
        Try
            If arrQuery Is Nothing Then
                arrQuery = New ArrayList
            Else
                arrQuery.Clear()
            End If
        Catch ex As OracleException
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Runs the managed cleanup and tells the garbage collector this object needs no finalization.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Opens the chosen provider's connection only when its state is Closed, so a second call on an
    ''' open SQL Server or Access connection does nothing. The kind must match the constructor's,
    ''' since only that provider's connection field is set.
    ''' </summary>
    Public Sub OpenConnection(Optional ByVal strDbtype As String = "SQL")
        Try
            If strDbtype.Trim.ToUpper() = "SQL" Then
                If (Connection.State = ConnectionState.Closed) Then
                    Connection.Open()
                End If
            ElseIf strDbtype.Trim.ToUpper() = "ACCESS" Then
                If (AccessConnection.State = ConnectionState.Closed) Then
                    AccessConnection.Open()
                End If

            Else
                If (OraConnection.State = ConnectionState.Closed) Then
                    OraConnection.Open()
                End If

                '-----------------------------------------------------------------------------
                OraConnection.GetSessionInfo()
                oraglob = OracleGlobalization.GetThreadInfo()
                oraglob.DateFormat = "DD-MM-YYYY hh24:mi:ss"
                oraglob.TimeStampFormat = "DD-MM-YYYY hh24:mi:ss"
                OraConnection.SetSessionInfo(oraglob)
                OracleGlobalization.SetThreadInfo(oraglob)
                '-----------------------------------------------------------------------------

            End If


        Catch ex As SqlException
            Throw New Exception(ex.Message, ex.InnerException)
        Catch ex As System.InvalidOperationException
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    Public Sub CloseConnection()
    End Sub

    ''' <summary>
    ''' Builds the command from the current SQL text only when the field is Nothing, so parameters
    ''' added after an earlier call stay attached and a later change to SQL is ignored until the
    ''' command is cleared. The kind is upper-cased but not trimmed here, so " SQL" with a leading
    ''' space falls through to the Oracle branch.
    ''' </summary>
    Public Sub InitializeCommand(Optional ByVal strDbType As String = "SQL")
        If strDbType.ToUpper = "SQL" Then
            If (Command Is Nothing) Then
                Try
                    Command = New SqlCommand(SQL, Connection)
                    ' The timeout is in seconds, so a command may run for up to an hour before the
                    ' provider cancels it.
                    Command.CommandTimeout = 3600
                    ' Text that starts with none of these keywords is taken as a stored procedure
                    ' name. The test ignores case but not spacing: "INSERT" followed by a newline
                    ' instead of a space is treated as a procedure. SELECT and IF have no trailing
                    ' space, so a procedure named "SELECTROWS" or "IFRSLOAD" runs as plain text.
                    If Not (SQL.ToUpper.StartsWith("INSERT ") Or SQL.ToUpper.StartsWith("SELECT") Or _
                           SQL.ToUpper.StartsWith("UPDATE ") Or _
                           SQL.ToUpper.StartsWith("CREATE ") Or _
                           SQL.ToUpper.StartsWith("DECLARE") Or SQL.ToUpper.StartsWith("IF NOT ") Or SQL.ToUpper.StartsWith("IF") Or SQL.ToUpper.StartsWith("ALTER") Or SQL.ToUpper.StartsWith("EXEC") Or SQL.ToUpper.StartsWith("IF OBJECT_ID") Or SQL.ToUpper.StartsWith("RESTORE") Or SQL.ToUpper.StartsWith("DELETE ") Or SQL.ToUpper.StartsWith("DROP ")) Then

                        Command.CommandType = CommandType.StoredProcedure
                    End If
                Catch ex As SqlException
                    Throw New Exception(ex.Message, ex.InnerException)
                End Try
            End If
        ElseIf strDbType.ToUpper = "ACCESS" Then
            If AccessCommand Is Nothing Then
                Try
                    AccessCommand = New OleDbCommand(SQL, AccessConnection)
                    AccessCommand.CommandTimeout = 3600
                    If Not (SQL.ToUpper.StartsWith("INSERT ") Or SQL.ToUpper.StartsWith("SELECT") Or SQL.ToUpper.StartsWith("UPDATE ") Or SQL.ToUpper.StartsWith("CREATE ") Or SQL.ToUpper.StartsWith("DECLARE") Or SQL.ToUpper.StartsWith("IF NOT ") Or SQL.ToUpper.StartsWith("IF") Or SQL.ToUpper.StartsWith("ALTER") Or SQL.ToUpper.StartsWith("EXEC") Or SQL.ToUpper.StartsWith("IF OBJECT_ID") Or SQL.ToUpper.StartsWith("DELETE ") Or SQL.ToUpper.StartsWith("DROP ")) Then
                    End If
                Catch ex As OleDbException
                    Throw New Exception(ex.Message, ex.InnerException)
                End Try
            End If

        Else
            If OraCommand Is Nothing Then
                Try
                    OraCommand = New OracleCommand(SQL, OraConnection)
                    ' Only the Oracle branch opens the connection here, which applies the session
                    ' date formats before any parameter is bound; for the other providers the
                    ' adapter's Fill or ExecuteStoredProcedure opens it later.
                    OpenConnection(strDbType)
                    OraCommand.CommandTimeout = 3600
                    ' The Oracle list also accepts COMMIT, CONNECT, GRANT and SHUTDOWN but not
                    ' RESTORE, so text starting with RESTORE is treated as a procedure name here.
                    If Not (SQL.ToUpper.StartsWith("INSERT ") Or SQL.ToUpper.StartsWith("SELECT") Or SQL.ToUpper.StartsWith("UPDATE ") Or SQL.ToUpper.StartsWith("CREATE ") Or SQL.ToUpper.StartsWith("DECLARE") Or SQL.ToUpper.StartsWith("IF NOT ") Or SQL.ToUpper.StartsWith("IF") Or SQL.ToUpper.StartsWith("ALTER") Or SQL.ToUpper.StartsWith("EXEC") Or SQL.ToUpper.StartsWith("IF OBJECT_ID") Or SQL.ToUpper.StartsWith("COMMIT") Or SQL.ToUpper.StartsWith("CONNECT") Or SQL.ToUpper.StartsWith("GRANT") Or SQL.ToUpper.StartsWith("SHUTDOWN") Or SQL.ToUpper.StartsWith("DELETE ") Or SQL.ToUpper.StartsWith("DROP ")) Then

                        OraCommand.CommandType = CommandType.StoredProcedure
                    End If
                Catch ex As OracleException
                    Throw New Exception(ex.Message, ex.InnerException)
                End Try
            End If

        End If
    End Sub

    ''' <summary>
    ''' Adds a parameter to the SQL Server command, which InitializeCommand must already have built;
    ''' the SQL Server overloads differ only in whether a size is given.
    ''' </summary>
    Public Overloads Sub AddParameter(ByVal Name As String, ByVal Type As SqlDbType, ByVal Size As Integer, ByVal Value As Object)
        Try
            Command.Parameters.Add(Name, Type, Size).Value = Value
        Catch ex As SqlException
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' OleDb binds parameters by position rather than name, so they must be added in the same order
    ''' as their placeholders in SQL.
    ''' </summary>
    Public Overloads Sub AddParameter(ByVal Name As String, ByVal Type As OleDbType, ByVal Size As Integer, ByVal Value As Object)
        Try
            AccessCommand.Parameters.Add(Name, Type, Size).Value = Value
        Catch ex As OleDbException
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Oracle input parameter with an explicit direction; the Oracle command binds by position
    ''' unless its BindByName is set, so the order of calls must follow the statement or procedure
    ''' signature.
    ''' </summary>
    Public Overloads Sub AddParameter(ByVal Name As String, ByVal Type As OracleDbType, ByVal Size As Integer, ByVal Value As Object, Optional ByVal strDirection As ParameterDirection = ParameterDirection.Input)
        Try
            OraCommand.Parameters.Add(Name, Type, Size, strDirection).Value = Value
        Catch ex As OracleException
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Without a size or value, the direction defaults to Output; read the result from
    ''' OraCommand.Parameters after ExecuteStoredProcedure.
    ''' </summary>
    Public Overloads Sub AddParameter(ByVal Name As String, ByVal Type As OracleDbType, Optional ByVal strDirection As ParameterDirection = ParameterDirection.Output)
        Try
            OraCommand.Parameters.Add(Name, Type, strDirection)
        Catch ex As OracleException
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Overloads Sub AddParameter(ByVal Name As String, ByVal Type As SqlDbType, ByVal Value As Object)
        Try
            Command.Parameters.Add(Name, Type).Value = Value
        Catch ex As SqlException
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Creates a new adapter on each call, whose select command is the current command field, so
    ''' InitializeCommand must run first or the adapter has no command to fill from. Unlike
    ''' InitializeCommand, this method trims the kind.
    ''' </summary>
    Public Sub InitializeDataAdapter(Optional ByVal strDbtype As String = "SQL")
        Try
            If strDbtype.Trim.ToUpper() = "SQL" Then
                DataAdapter = New SqlDataAdapter
                DataAdapter.SelectCommand = Command
            ElseIf strDbtype.Trim.ToUpper() = "ACCESS" Then
                AccessDataAdapter = New OleDbDataAdapter
                AccessDataAdapter.SelectCommand = AccessCommand
            Else
                OraDataAdapter = New OracleDataAdapter
                OraDataAdapter.SelectCommand = OraCommand
            End If
        Catch ex As SqlException
            Throw New Exception(ex.Message, ex.InnerException)
        Catch ex As OracleException
            Throw New Exception(ex.Message, ex.InnerException)
        Catch ex As System.Data.OleDb.OleDbException
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Reuses an existing command or builds one from SQL, wraps it in a new adapter, and fills
    ''' TableName in the given DataSet. Calling InitializeCommand and AddParameter beforehand
    ''' therefore supplies the parameters used here. For SQL Server and Access, Fill opens a closed
    ''' connection itself and closes it again afterwards.
    ''' </summary>
    Public Sub FillDataSet(ByRef oDataSet As DataSet, ByVal TableName As String, Optional ByVal strDbtype As String = "SQL")
        Try
            InitializeCommand(strDbtype)
            InitializeDataAdapter(strDbtype)
            If strDbtype.ToUpper() = "SQL" Then
                DataAdapter.Fill(oDataSet, TableName)
            ElseIf strDbtype.ToUpper() = "ACCESS" Then
                AccessDataAdapter.Fill(oDataSet, TableName)
            Else
                OraDataAdapter.Fill(oDataSet, TableName)
            End If
        Catch ex As SqlException
            Throw New Exception(ex.Message, ex.InnerException)
        Catch ex As OracleException
            Throw New Exception(ex.Message, ex.InnerException)
        Catch ex As System.Data.OleDb.OleDbException
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
            If strDbtype.ToUpper() = "SQL" Then
                Command.Dispose()
                Command = Nothing
                DataAdapter.Dispose()
                DataAdapter = Nothing
            ElseIf strDbtype.ToUpper() = "ACCESS" Then
                AccessCommand.Dispose()
                AccessCommand = Nothing
                AccessDataAdapter.Dispose()
                AccessDataAdapter = Nothing
            Else
                OraCommand.Dispose()
                OraCommand = Nothing
                OraDataAdapter.Dispose()
                OraDataAdapter = Nothing
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Same sequence as FillDataSet, but fills one DataTable; Fill adds to any rows already in the
    ''' table rather than clearing it first.
    ''' </summary>
    Public Sub FillDataTable(ByRef oDataTable As DataTable, Optional ByVal strDbtype As String = "SQL")
        Try
            InitializeCommand(strDbtype)
            InitializeDataAdapter(strDbtype)
            If strDbtype.ToUpper() = "SQL" Then
                DataAdapter.Fill(oDataTable)
            ElseIf strDbtype.ToUpper() = "ACCESS" Then
                AccessDataAdapter.Fill(oDataTable)
            Else
                OraDataAdapter.Fill(oDataTable)
            End If
        Catch ex As SqlException
            Throw New Exception(ex.Message, ex.InnerException)
        Catch ex As OracleException
            Throw New Exception(ex.Message, ex.InnerException)
        Catch ex As System.Data.OleDb.OleDbException
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
            If strDbtype.ToUpper() = "SQL" Then
                Command.Dispose()
                Command = Nothing
                DataAdapter.Dispose()
                DataAdapter = Nothing
            ElseIf strDbtype.ToUpper() = "ACCESS" Then
                AccessCommand.Dispose()
                AccessCommand = Nothing
                AccessDataAdapter.Dispose()
                AccessDataAdapter = Nothing
            Else
                OraCommand.Dispose()
                OraCommand = Nothing
                OraDataAdapter.Dispose()
                OraDataAdapter = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Opens the connection and runs the existing command as a non-query, returning the row count
    ''' the provider reports. The command is not disposed, so it and its parameters stay in the
    ''' field and are reused by the next InitializeCommand call.
    ''' </summary>
    Public Function ExecuteStoredProcedure(Optional ByVal strDbtype As String = "SQL") As Integer
        Try
            OpenConnection(strDbtype)
            If strDbtype.ToUpper() = "SQL" Then
                ExecuteStoredProcedure = Command.ExecuteNonQuery()
            ElseIf strDbtype.ToUpper() = "ACCESS" Then
                ExecuteStoredProcedure = AccessCommand.ExecuteNonQuery()
            Else
                ExecuteStoredProcedure = OraCommand.ExecuteNonQuery()
            End If
        Catch ex As SqlException
            ' Specific SQL Server error numbers get fixed messages; any other error shows the
            ' provider's own text.
            If (ex.Number = 547) Then
                MsgBox("This Record cannot be deleted as it is being used by other Transaction", MsgBoxStyle.Critical, "Deletion Can not be Completed")
            ElseIf (ex.Number = 2627) Then
                MsgBox("This record already in record", MsgBoxStyle.Critical, "Duplicate Data Error")
            Else
                MsgBox(ex.Message)
            End If
        Catch exp As OracleException
            ' Specific Oracle error numbers get fixed messages; any other error shows the
            ' provider's own text.
            Select Case exp.Number
                Case 1
                    MsgBox("Error attempting to insert duplicate data.")
                Case 12545
                    MsgBox("The database is unavailable.")
                Case Else
                    MsgBox("Database error: " + exp.Message.ToString())
            End Select
        Catch excp As OleDbException
            MsgBox("Database error: " + excp.Message.ToString())
        End Try
    End Function

    ''' <summary>
    ''' Appends the rows of oDataTable to TableName and returns how much the table grew, measured as
    ''' COUNT(*) afterwards minus COUNT(*) beforehand. For example, 1,000 rows before and 1,250
    ''' after returns 250, and rows added by other sessions in between are counted too.
    ''' </summary>
    Public Function BlukInsert(ByRef oDataTable As DataTable, ByVal TableName As String, Optional ByVal strDbtype As String = "SQL", Optional ByVal strQuery As String = "") As Integer
        Try
            OpenConnection(strDbtype)
            If strDbtype.Trim.ToUpper() = "SQL" Then
                Dim myCount As SqlCommand = New SqlCommand("SELECT COUNT(*) FROM " & TableName & ";", Connection)
                myCount.CommandTimeout = 3600
                Dim begincount As Long = Convert.ToInt32(myCount.ExecuteScalar())

                Using bulkCopy As SqlBulkCopy = New SqlBulkCopy(Connection)
                    ' With no ColumnMappings, the bulk copy matches columns by ordinal, so
                    ' oDataTable's column order must match the destination table's.
                    bulkCopy.DestinationTableName = TableName
                    Try
                        bulkCopy.BulkCopyTimeout = 3600
                        bulkCopy.WriteToServer(oDataTable)
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.OkOnly, vbNullString)
                    End Try
                End Using

                Dim aftersql As Long = Convert.ToInt32(myCount.ExecuteScalar())
                BlukInsert = aftersql - begincount
            ElseIf strDbtype.Trim.ToUpper() = "ACCESS" Then
                '--------------------------------------------------------------
                Dim tableCount As OleDbCommand = New OleDbCommand("SELECT COUNT(*) FROM " & TableName & ";", AccessConnection)
                Dim beginaccessCount As Long = Convert.ToInt32(tableCount.ExecuteScalar())
                AccessCommand = AccessConnection.CreateCommand()
                ' The Access branch uses an adapter instead of a bulk copy: the where 1=2 query
                ' returns no rows, so Fill loads only the table's schema and keys, into which the
                ' source rows are then copied.
                AccessDataAdapter = New OleDbDataAdapter("SELECT * FROM " & TableName & " where 1=2", AccessConnection)
                Dim accessDataSet As DataSet = New DataSet()
                AccessDataAdapter.TableMappings.Add(TableName, TableName)
                AccessDataAdapter.MissingSchemaAction = MissingSchemaAction.AddWithKey
                AccessDataAdapter.Fill(accessDataSet)
                For Each dtrow As DataRow In oDataTable.Rows
                    Dim dr As DataRow = accessDataSet.Tables(0).NewRow()
                    ' ItemArray copies values by position, so the source table's columns must
                    ' appear in the same order as the destination's.
                    dr.ItemArray = dtrow.ItemArray
                    accessDataSet.Tables(0).Rows.Add(dr)
                Next
                ' The builder must exist before Update runs, because it supplies the INSERT
                ' command that Update executes for each added row.
                Dim oDbCmd As OleDbCommandBuilder = New OleDbCommandBuilder(AccessDataAdapter)
                AccessDataAdapter.Update(accessDataSet)
                Dim afteraccessCount As Long = Convert.ToInt32(tableCount.ExecuteScalar())
                BlukInsert = afteraccessCount - beginaccessCount
                '---------------------------------------------------------------------------------------------
            Else
                ' In Oracle, ALTER TABLE is DDL and commits the session's pending work anyway;
                ' the COMMIT statement below does the same ahead of it.
                Dim cmd As New OracleCommand("commit", OraConnection)
                cmd.ExecuteNonQuery()
                ' Triggers on the target table are disabled before the copy and re-enabled after
                ' the second count, so row-level trigger logic does not fire for the loaded rows.
                Dim DisTriggers As New OracleCommand("ALTER TABLE " & TableName & " DISABLE  ALL TRIGGERS ", OraConnection)
                DisTriggers.ExecuteNonQuery()
                Dim myCount As OracleCommand = New OracleCommand("SELECT COUNT(*) FROM " & TableName & "", OraConnection)
                myCount.CommandTimeout = 3600
                Dim begincount As Long = Convert.ToInt32(myCount.ExecuteScalar())
                ' As with SqlBulkCopy, columns map by ordinal unless mappings are added.
                Using bulkCopy As OracleBulkCopy = New OracleBulkCopy(OraConnection)
                    bulkCopy.DestinationTableName = TableName
                    Try
                        bulkCopy.BulkCopyTimeout = 3600
                        bulkCopy.WriteToServer(oDataTable)
                    Catch ex As Exception
                        ' After a failed write, whatever the session holds is committed before the
                        ' message is shown, and the count difference then reports the rows the
                        ' table gained.
                        Dim ocmd As New OracleCommand("commit", OraConnection)
                        ocmd.ExecuteNonQuery()
                        MsgBox(ex.Message, MsgBoxStyle.OkOnly, vbNullString)
                    End Try
                End Using
                Dim aftersql As Long = Convert.ToInt32(myCount.ExecuteScalar())

                Dim EnableTriggers As New OracleCommand("ALTER TABLE " & TableName & " ENABLE  ALL TRIGGERS", OraConnection)
                EnableTriggers.ExecuteNonQuery()
                BlukInsert = aftersql - begincount
            End If
        Catch ex As Exception
            ' Errors from the count, schema or trigger statements reach the caller as a plain
            ' Exception with the original message.
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
            CloseConnection()
        End Try
    End Function


    ''' <summary>
    ''' Replaces data: runs strQry (such as a DELETE) and then loads oDataTable into TableName,
    ''' returning True when both steps succeed. SQL Server and Access work on a second connection
    ''' built from the stored connection string, inside one transaction. The Oracle branch uses the
    ''' class's own Oracle connection and issues explicit commits.
    ''' </summary>
    Public Function BulkInsert_tran(ByRef oDataTable As DataTable, ByVal TableName As String, ByVal strQry As String, Optional ByVal strDbtype As String = "SQL") As Boolean
        Try

            If strDbtype.ToUpper() = "SQL" Then
                '------------------------------------------------------------------

                Using conn As New SqlClient.SqlConnection(Connection.ConnectionString)
                    conn.Open()
                    Using tran As SqlTransaction = conn.BeginTransaction()
                        ' The savepoint is taken before the delete, so rolling back to it after a
                        ' failed copy also undoes the delete; disposing the transaction then rolls
                        ' back anything still uncommitted.
                        tran.Save("PositionBeforeDeletingData")
                        Dim myCount As SqlCommand = New SqlCommand("SELECT COUNT(*) FROM " + TableName + ";", conn)
                        myCount.CommandTimeout = 3600
                        myCount.Transaction = tran
                        Dim begincount As Long = Convert.ToInt32(myCount.ExecuteScalar())
                        Dim delCmd As SqlCommand = New SqlCommand(strQry, conn)
                        delCmd.CommandTimeout = 3600
                        delCmd.Transaction = tran
                        delCmd.ExecuteNonQuery()
                        ' The bulk copy is enlisted in the same transaction, so the deleted rows
                        ' and the loaded rows commit together or not at all.
                        Using bulkCopy As SqlBulkCopy = New SqlBulkCopy(conn, SqlBulkCopyOptions.Default, tran)
                            bulkCopy.DestinationTableName = TableName
                            Try
                                bulkCopy.BulkCopyTimeout = 3600
                                bulkCopy.WriteToServer(oDataTable)
                                bulkCopy.Close()
                                tran.Commit()
                                Dim aftersql As Long = Convert.ToInt32(myCount.ExecuteScalar())
                                Return True
                            Catch ex As Exception
                                tran.Rollback("PositionBeforeDeletingData")
                                Return False
                            Finally
                                tran.Dispose()
                            End Try
                        End Using
                    End Using

                End Using
                '-----------------------------------------------------------------------
            ElseIf strDbtype.ToUpper() = "ACCESS" Then
                Using conn As New OleDb.OleDbConnection(AccessConnection.ConnectionString)
                    conn.Open()
                    Using tran As OleDb.OleDbTransaction = conn.BeginTransaction()
                        Try

                            ' AccessCommand is replaced by a command bound to the new connection
                            ' and transaction, and InitializeDataAdapter then wraps it, so the
                            ' delete and the schema query run inside that transaction.
                            AccessCommand = New OleDb.OleDbCommand
                            AccessCommand.Connection = conn
                            AccessCommand.Transaction = tran
                            ' A Nothing strQry skips the delete step, and only the load is
                            ' performed.
                            If strQry IsNot Nothing Then
                                AccessCommand.CommandText = strQry
                                AccessCommand.ExecuteNonQuery()
                            End If
                            AccessCommand.CommandText = "SELECT * FROM " & TableName & " where 1=2"
                            InitializeDataAdapter(strDbtype)
                            Dim accessDataSet As DataSet = New DataSet()
                            ' Naming the table in Fill lets the rows below look it up by
                            ' TableName.
                            AccessDataAdapter.Fill(accessDataSet, TableName)
                            For Each dtrow As DataRow In oDataTable.Rows
                                Dim dr As DataRow = accessDataSet.Tables(TableName).NewRow()
                                dr.ItemArray = dtrow.ItemArray
                                accessDataSet.Tables(TableName).Rows.Add(dr)
                            Next
                            Dim oDbCmd As New OleDb.OleDbCommandBuilder(AccessDataAdapter)
                            AccessDataAdapter.Update(accessDataSet, TableName)
                            accessDataSet.AcceptChanges()
                            tran.Commit()
                            Return True
                        Catch ex As Exception
                            ' Any failure in the delete, schema load or update rolls back the
                            ' whole transaction, so the table keeps its earlier contents and the
                            ' method returns False.
                            tran.Rollback()
                            Return False
                        Finally
                            tran.Dispose()
                        End Try
                    End Using
                End Using

            Else
                ' The Oracle branch opens the connection if it is closed and applies the same date
                ' formats as OpenConnection, then commits pending work and disables triggers
                ' before deleting and loading.
                If OraConnection.State = ConnectionState.Closed Then
                    OraConnection.Open()
                End If

                '-----------------------------------------------------------------------------
                OraConnection.GetSessionInfo()
                oraglob = OracleGlobalization.GetThreadInfo()
                oraglob.DateFormat = "DD-MM-YYYY hh24:mi:ss"
                oraglob.TimeStampFormat = "DD-MM-YYYY hh24:mi:ss"
                OraConnection.SetSessionInfo(oraglob)
                OracleGlobalization.SetThreadInfo(oraglob)

                Dim cmd As New OracleCommand("commit", OraConnection)
                cmd.ExecuteNonQuery()
                Dim DisTriggers As New OracleCommand("ALTER TABLE " + TableName + " DISABLE  ALL TRIGGERS ", OraConnection)
                DisTriggers.ExecuteNonQuery()
                ' The Finally block below covers only the steps after the triggers are disabled,
                ' so a failed delete or copy still re-enables them and closes the connection.
                Try

                Dim myCount As OracleCommand = New OracleCommand("SELECT COUNT(*) FROM " & TableName & "", OraConnection)
                Dim begincount As Long = Convert.ToInt32(myCount.ExecuteScalar())
                Dim delCmd As OracleCommand = New OracleCommand(strQry, OraConnection)
                delCmd.CommandTimeout = 3600
                delCmd.ExecuteNonQuery()
                Dim delCmd1 As OracleCommand = New OracleCommand(strQry, OraConnection)
                delCmd1.ExecuteNonQuery()

                Using bulkCopy As OracleBulkCopy = New OracleBulkCopy(OraConnection)
                    bulkCopy.DestinationTableName = TableName
                    Try
                        bulkCopy.BulkCopyTimeout = 3600
                        bulkCopy.WriteToServer(oDataTable)
                        ' The result is assigned rather than returned, so the Finally block runs
                        ' before the caller sees it.
                        BulkInsert_tran = True
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.OkOnly, vbNullString)
                        ' On a failed copy, a COMMIT keeps whatever the delete and copy had
                        ' already done before the function reports False.
                        Dim ocmd As New OracleCommand("commit", OraConnection)
                        ocmd.ExecuteNonQuery()
                        BulkInsert_tran = False
                    End Try
                End Using
                Finally
                    Dim EnableTriggers As New OracleCommand("ALTER TABLE " & TableName & " ENABLE  ALL TRIGGERS", OraConnection)
                    EnableTriggers.ExecuteNonQuery()
                    ' The connection is closed here although the field is kept; later calls reopen
                    ' it through OpenConnection or an adapter's Fill.
                    OraConnection.Close()
                End Try
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, vbNullString)
        End Try

    End Function

    ''' <summary>
    ''' Adds an output parameter to the SQL Server command field, so InitializeCommand must already
    ''' have built that command; the value can be read from Command.Parameters after
    ''' ExecuteStoredProcedure.
    ''' </summary>
    Public Overloads Sub AddOutParameter(ByVal Name As String, ByVal Type As OracleDbType, ByVal Size As Integer)
        Try
            Dim p As New SqlClient.SqlParameter
            p.ParameterName = Name
            p.SqlDbType = Type
            p.Size = Size
            p.Direction = ParameterDirection.Output
            Command.Parameters.Add(p)
        Catch ex As OracleException
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Shared helper that needs no instance: it fills dt from a caller-supplied SQL Server command,
    ''' and the adapter opens and closes the command's connection itself if it was closed.
    ''' </summary>
    Shared Sub ExecuteCommand(ByVal Command As SqlClient.SqlCommand, ByRef dt As DataTable)
        Try
            Dim dataAdapter As New SqlClient.SqlDataAdapter(Command)
            dataAdapter.Fill(dt)
        Catch ex As SqlException
            Throw New Exception(ex.Message, ex.InnerException)
        Catch ex As OracleException
            Throw New Exception(ex.Message, ex.InnerException)
        Catch ex As System.Data.OleDb.OleDbException
            Throw New Exception(ex.Message, ex.InnerException)
        Finally

        End Try
    End Sub
End Class
