' Runs an attendance stored procedure once per employee inside one transaction and gathers the
' returned rows into one DataSet. Attendance_Process drives the loop and binds parameters through
' AddParameter. InitializeDataAdapter replaces the module-level adapter, which the loop then fills
' from, so it must run before each Fill. Any failure rolls back and rethrows.
Imports System.Data
Imports System.Data.SqlClient
Module Module_Attendance
    ''' <summary>
    ''' This is shared module state, and each InitializeDataAdapter call replaces it with an adapter
    ''' bound to the given command.
    ''' </summary>
    Private SqlDataAdapter As SqlDataAdapter
    Public Sub InitializeDataAdapter(ByVal cmd As SqlCommand)
        Try
            SqlDataAdapter = New SqlDataAdapter
            SqlDataAdapter.SelectCommand = cmd
        Catch Ex As SqlException
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Sub
    Private Sub AddParameter(ByVal SqlCommand As SqlClient.SqlCommand, ByVal Name As String, ByVal Type As SqlDbType, ByVal Size As Integer, ByVal Value As Object)
        Try
            SqlCommand.Parameters.Add(Name, Type, Size).Value = Value
        Catch Ex As OleDb.OleDbException
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Dt_Employee is only read here, and column 0 of each row supplies the employee id as an
    ''' Integer.
    ''' </summary>
    Public Function Attendance_Process(ByVal connectionString As String, ByRef Dt_Employee As DataTable, ByVal dt_Start As Date, ByVal dt_End As Date, Optional ByVal strDbType As String = "SQL") As DataSet
        Dim trans As SqlTransaction = Nothing
        Dim ds As New DataSet
        Dim intEmp_Id As Integer = 0
        Dim intRowsAffected As Integer = 0
        If strDbType.ToUpper = "SQL" Then
            Using conn As New SqlConnection(connectionString)
                Dim SqlCommand As New SqlCommand
                SqlCommand.Connection = conn
                Try
                    conn.Open()
                    trans = conn.BeginTransaction
                    SqlCommand.Connection = conn
                    SqlCommand.Transaction = trans
                    For intRowsAffected = 0 To Dt_Employee.Rows.Count - 1
                        intEmp_Id = Dt_Employee.Rows(intRowsAffected).Item(0)
                        SqlCommand.CommandText = "Attendance_process_ById"
                        SqlCommand.CommandType = Data.CommandType.StoredProcedure
                        ' The command is reused for every employee, so clearing it stops the
                        ' previous employee's parameters from piling up.
                        SqlCommand.Parameters.Clear()
                        AddParameter(SqlCommand, "@dt_Start", Data.SqlDbType.DateTime, 32, dt_Start)
                        AddParameter(SqlCommand, "@dt_End", Data.SqlDbType.DateTime, 32, dt_End)
                        AddParameter(SqlCommand, "@intEmp_Id", Data.SqlDbType.Int, 32, intEmp_Id)
                        Dim Dt_Employee_dt As New DataTable
                        InitializeDataAdapter(SqlCommand)
                        SqlDataAdapter.Fill(Dt_Employee_dt)
                        ' Empty results are skipped, and merging same-named tables appends all
                        ' rows into one "Attendance_info" table.
                        If Dt_Employee_dt.Rows.Count > 0 Then
                            Dt_Employee_dt.TableName = "Attendance_info"
                            ds.Merge(Dt_Employee_dt)
                        End If
                    Next
                    ' The commit runs only after every employee succeeds, so one failure undoes
                    ' the work for all of them.
                    trans.Commit()
                Catch ex As Exception
                    ' Attempt to roll back the transaction. 
                    If trans IsNot Nothing Then trans.Rollback()
                    Throw
                Finally
                    conn.Close()
                    conn.Dispose()
                End Try
            End Using
        End If
        ' This is empty when strDbType is not "SQL" (case-insensitive) or when no employee
        ' returned rows.
        Return ds
    End Function
End Module
