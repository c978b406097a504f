' Adds data-access methods to the partial DalCommonMaster class. The instance methods set the
' inherited SQL field, call InitializeCommand, add parameters and then call FillDataSet, so
' parameters must be added after InitializeCommand and before the fill.
' ExecuteCommandWithDataTable is Shared and uses none of that state: it builds its own SqlCommand
' from a connection string.
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client

Partial Public Class DalCommonMaster
   Inherits DALBase

#Region "Validate Allow Application"

   ''' <summary>
   ''' Returns the trimmed Caption of the first row the validation procedure yields. If there are no
   ''' rows, Rows(0) throws and the catch rethrows it.
   ''' </summary>
   Public Function Validate_AppDate(ByVal Alw_ID As Integer, ByVal Emp_ID As Integer, ByVal Alw_name As String, ByVal strTag As String, ByVal strDbType As String) As String
      Try
         Dim ds As New DataSet
         If (strDbType.ToUpper = "SQL") Then
            SQL = "[sp_ValidateAppDate]"
            InitializeCommand(strDbType)
            AddParameter("@alw_id", SqlDbType.Int, 16, Alw_ID)
            AddParameter("@Emp_id", SqlDbType.Int, 16, Emp_ID)
            AddParameter("@alw_name", SqlDbType.VarChar, 200, Alw_name)
            AddParameter("@tag", SqlDbType.VarChar, 100, strTag)
         End If
         FillDataSet(ds, "show_message", strDbType)
         Return ds.Tables("show_message").Rows(0).Item("Caption").ToString().Trim()
      Catch ex As Exception
         ' The rethrown exception keeps the message and the caught exception's inner exception,
         ' but not the caught exception itself.
         Throw New Exception(ex.Message, ex.InnerException)
      End Try
   End Function

#End Region

   Function InsertFromTableReturn(ByVal Master As DataTable, ByVal strDbType As String) As DataSet
      Try
         Dim DS As New DataSet

         ' strMasterTag, not a parameter, chooses the procedure. The employee import passes the
         ' whole DataTable as one structured (table-valued) parameter.
         If (strMasterTag.ToUpper() = "IMPORT_EMPLOYEE") Then

            SQL = "SP_Import_Employee"
            InitializeCommand(strDbType)
            AddParameter("@Import_Employee", SqlDbType.Structured, Master)
            AddOutParameter("@CountRecord", CType(12, OracleDbType), 2000)
         ElseIf (strMasterTag.ToUpper() = "IMPORT_EMPLOYEE_SALARY") Then

            SQL = "MySp_Import_Employee_Salary"
            InitializeCommand(strDbType)

         End If

         FillDataSet(DS, "Import", strDbType)
         Return DS
      Catch ex As Exception
         Throw New Exception(ex.Message, ex.InnerException)
      End Try
   End Function


    Public Shared Function ExecuteCommandWithDataTable(ByVal processName As String, ByVal ConnectionString As String, ByVal params As List(Of KeyValuePair(Of String, Object))) As DataTable
        Dim retTable As New DataTable

        Dim sqlcmd As SqlCommand = New SqlCommand(processName, New SqlConnection(ConnectionString))
        ' 3600 seconds gives each call up to an hour. Each key/value pair becomes a parameter
        ' whose type SqlParameter infers from the value.
        sqlcmd.CommandTimeout = 3600
        sqlcmd.CommandType = CommandType.StoredProcedure
        For Each param As KeyValuePair(Of String, Object) In params
            Dim sqlparam As SqlParameter = New SqlParameter(param.Key, param.Value)
            sqlcmd.Parameters.Add(sqlparam)
        Next
        ExecuteCommand(sqlcmd, retTable)
        Return retTable
    End Function
End Class
