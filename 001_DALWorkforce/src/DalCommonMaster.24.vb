' Reads and moves data for a workforce application across SQL Server, Access and Oracle back ends,
' using helpers from the DALBase parent. Each query is written as text into the shared SQL member,
' prepared with InitializeCommand, given values with AddParameter and read back with FillDataSet
' or FillDataTable. Because SQL and the prepared command are shared state, each method sets SQL
' first, then calls InitializeCommand, then adds parameters in the order their placeholders
' appear. GetLogMaster and LINQ choose their query from strMasterTag, a member that must be set
' before the call. Other methods copy ERP punch rows from an Oracle table into SQL Server, and
' migrate matching tables from another SQL Server or Access database inside a transaction.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Oracle.DataAccess.Client

Partial Public Class DalCommonMaster
    Inherits DALBase
#Region "getable"
    ''' <summary>
    ''' Returns the tbl_ApprovelMaster rows for one employee user id, tag type and user type, in a
    ''' table named "Master_info". The same filter is written in three SQL dialects, and strDbType
    ''' picks one; Role_TYpe does not enter the query.
    ''' </summary>
    Public Function GetApprovelByName(ByVal Tag_Type As String, ByVal User_Type As String, ByVal Role_TYpe As String, ByVal Master_Id As Integer, Optional ByVal strDbType As String = "SQL") As DataSet
        Dim ds_ApprovelMaster As DataSet = Nothing
        Try
            ds_ApprovelMaster = New DataSet
            ' The type name is trimmed and upper-cased before comparison, so " sql " and "Sql"
            ' both select the SQL Server branch. Any value other than SQL or ACCESS falls through
            ' to the Oracle branch.
            If strDbType.Trim.ToUpper = "SQL" Then
                SQL = "select * from tbl_ApprovelMaster where emp_userid=@Master_Id and Tag_Type=@TagType and User_Type=@UserType"
                InitializeCommand(strDbType)
                AddParameter("@Master_Id", SqlDbType.Int, 32, Master_Id)
                AddParameter("@TagType", SqlDbType.NVarChar, 100, Tag_Type)
                AddParameter("@UserType", SqlDbType.NVarChar, 100, User_Type)
            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
                SQL = "select * from tbl_ApprovelMaster where emp_userid=@Master_Id and Tag_Type=@TagType and User_Type=@UserType"
                InitializeCommand(strDbType)
                AddParameter("@Master_Id", OleDbType.Integer, 32, Master_Id)
                AddParameter("@TagType", OleDbType.Char, 100, Tag_Type)
                AddParameter("@UserType", OleDbType.Char, 100, User_Type)
            Else
                ' Oracle placeholders use a colon prefix instead of @, and each parameter is given
                ' an explicit Input direction through the Oracle overload of AddParameter.
                SQL = "select * from tbl_ApprovelMaster where emp_userid=:Master_Id and Tag_Type=:TagType and User_Type=:UserType"
                InitializeCommand(strDbType)
                AddParameter(":Master_Id", OracleDbType.Int32, 32, Master_Id, ParameterDirection.Input)
                AddParameter(":TagType", OracleDbType.NVarchar2, 100, Tag_Type, ParameterDirection.Input)
                AddParameter(":UserType", OracleDbType.NVarchar2, 100, User_Type, ParameterDirection.Input)
            End If
            ' FillDataSet runs whichever command the branch above prepared, so the branch must
            ' have called InitializeCommand and added its parameters first.
            FillDataSet(ds_ApprovelMaster, "Master_info", strDbType)

        Catch ex As Exception
            ' Callers receive a plain Exception that keeps the original message and inner
            ' exception but not the original exception type or stack.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return (ds_ApprovelMaster)
    End Function
    ''' <summary>
    ''' Runs the sp_Log_Detail procedure over a date range and returns its rows as "Master_info".
    ''' The report type passed to the procedure is the strMasterTag member, not a parameter of this
    ''' method. The method always fills through the SQL Server path, whatever strDbType says.
    ''' </summary>
    Public Function GetLogMaster(ByVal strMaster As String, ByVal dt_from As Date, ByVal dt_till As Date, _
                                 ByVal ML_Parameter As String, Optional ByVal strTransction As String = "", Optional ByVal strUsr As String = "", Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Dim ds As New DataSet
            ' Adding zero hours, minutes, seconds and milliseconds leaves dt_from unchanged, so a
            ' date given at midnight starts the range at 00:00.
            dt_from = dt_from.AddHours(0).AddMinutes(0).AddSeconds(0).AddMilliseconds(0)
            ' This widens the end of the range to nearly the end of that day. For example, a
            ' dt_till at midnight on a given day becomes 23:59:00 on the same day. A dt_till that
            ' already carries a time has 23 hours 59 minutes added on top of it.
            dt_till = dt_till.AddHours(23).AddMinutes(59).AddSeconds(0).AddMilliseconds(0)

            ' Only the three log report tags assign the procedure call. For any other tag, SQL
            ' keeps whatever text it last held.
            If strMasterTag.ToUpper = "MASTER_LOG" Or strMasterTag.ToUpper = "TRANSACTION_LOG" Or strMasterTag.ToUpper = "USERWISE_LOG" Then
                SQL = "exec sp_Log_Detail @dt_from, @dt_to,@rep_type,@master, @parameter,@user,@transaction"
            End If
            ' The parameters below use SqlDbType and follow the order of the placeholders in the
            ' exec text.
            InitializeCommand(strDbType)
            AddParameter("@dt_from", SqlDbType.DateTime, 16, dt_from)
            AddParameter("@dt_to", SqlDbType.DateTime, 16, dt_till)
            AddParameter("@rep_type", SqlDbType.NVarChar, 100, strMasterTag)
            AddParameter("@master", SqlDbType.NVarChar, 100, strMaster)
            AddParameter("@parameter", SqlDbType.NVarChar, 100, ML_Parameter)
            AddParameter("@user", SqlDbType.NVarChar, 100, strUsr)
            AddParameter("@transaction", SqlDbType.NVarChar, 100, strTransction)
            ' The fill is hard-coded to "SQL" so that it matches the SqlDbType parameters above.
            FillDataSet(ds, "Master_info", "SQL")
            Return (ds)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Runs caller-supplied query text and loads the result into the caller's DataTable. The ByRef
    ''' strError is cleared at the start and holds the failure message if the query fails.
    ''' </summary>
    Public Sub ExecuteQuery(ByRef strQuery As String, _
        ByRef strError As String, ByRef dt As DataTable, Optional ByVal strDbType As String = "SQL")
        Try
            ' Clearing first means rows from an earlier call are never mixed with the new result,
            ' even if the fill then fails.
            dt.Clear()
            strError = ""
            SQL = strQuery
            InitializeCommand(strDbType)
            FillDataTable(dt, strDbType)
        Catch ex As Exception
            ' The message is stored in strError before rethrowing, so a caller that catches the
            ' exception can also read it from the ByRef argument.
            strError = ex.Message
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Returns lookup lists (companies, branches, departments, designations, categories, employees)
    ''' limited to what one user may see. Every query inner-joins user_app_permission on that user
    ''' id and a master_tag, so a row appears only when a permission row exists. strMasterTag
    ''' chooses the list, and strDbType chooses the Access or SQL Server dialect.
    ''' </summary>
    Public Function LINQ(ByVal intGlobalUserID As Integer, Optional ByVal strDbType As String = "SQL") As DataSet
        Dim dsMst As DataSet = Nothing
        Dim sqlQry As String()
        Try
            dsMst = New DataSet
            Select Case strDbType.ToUpper
                Case "ACCESS"
                    ' Access dialect: iif(isnull(x),...,...) replaces SQL Server isnull, & joins
                    ' strings, and Format handles dates. Bracketed aliases such as [Employee Code]
                    ' keep names with spaces.
                    Select Case strMasterTag.ToUpper
                        Case "COMPMST"
                            ' The user id is an Integer converted with ToString, so only a number,
                            ' possibly with a minus sign, is placed into the text.
                            SQL = "select a.id as id,iif(isnull(a.company_nm),'',trim(a.company_nm)) as company_nm  from (company_detail a left  join login_info b on a.user_id=b.id) inner join user_app_permission c on (c.master_id = a.id and c.userid = " & intGlobalUserID.ToString() & " and c.master_tag='company')"
                            InitializeCommand(strDbType)
                        Case "BRANCH"
                            SQL = "select [a.id] as id,iif(isnull([a.name]),' ',trim([a.name])) as name  from branch_master a  inner join user_app_permission c on (c.master_id = a.id and c.userid = " & intGlobalUserID.ToString() & " and c.master_tag='branch')"
                            InitializeCommand(strDbType)
                        Case "DEPARTMENT"
                            SQL = "Select iif(isnull(a.id),' ',a.id) as id, iif(isnull(a.name),' ',trim(a.name)) as name  from emp_common_master a inner join user_app_permission c on (c.master_id = a.id and c.userid = " & intGlobalUserID.ToString() & " and c.master_tag='department' and a.tag_type='department')"
                            InitializeCommand(strDbType)
                        Case "DESIGNATION"
                            SQL = "Select iif(isnull(a.id),' ',a.id) as id, iif(isnull(a.name),' ',trim(a.name)) as name  from emp_common_master a inner join user_app_permission c on (c.master_id = a.id and c.userid = " & intGlobalUserID.ToString() & " and c.master_tag='designation' and a.tag_type='designation')"
                            InitializeCommand(strDbType)
                        Case "EMPCATEGORY_COMBO"
                            SQL = "select distinct a.id, trim(a.name) as name from category_master_tra a inner join user_app_permission c on (c.master_id = a.id and c.userid = " & intGlobalUserID.ToString() & " and c.master_tag='CATEGORY')"
                            InitializeCommand(strDbType)
                        Case "EMPLOYEES"
                            ' An employee is listed only when the user holds permission on its
                            ' company, branch, department, designation and category: five joins to
                            ' user_app_permission, aliases g through k. Row_num and the ordering
                            ' pad numeric codes with zeros on the left to 49 characters, so they
                            ' sort by number. For example, "7" sorts before "42", because it
                            ' becomes 48 zeros followed by 7. Non-numeric codes sort as their
                            ' trimmed text.
                            sqlQry = {"select  distinct  trim(a.employee_code) as  [Employee Code],clng(a.card_no) as  [Card No], (trim(a.employee_fname) " + " & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name], iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname)) as  [Father Name], trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(f.name) ", " as [Category], Format(a.birth_date,'Short Date') ", " as [Birth Date], Format(a.join_date,'Short Date') as ", " [Joining Date], trim(a.gender) as [EMP Gender], iif(isnull(a.employment_type),' ',trim(a.employment_type)) ", " as [Employment Type],Format(a.left_date,'dd/MM/yyyy') as ", " [Left Date],clng(iif(isnull(a.is_active),0,a.is_active)) as is_active,a.comp_id,a.employee_id ,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   as Row_num  From ((((((((employees " + " a  ", "inner join branch_master  " + " b on   a.branch_id = b.id ) inner join emp_common_master  " + " c on  (a.department_id = c.id and c.tag_type = 'department' ))" + "  inner join emp_common_master  " + " d  on  (a.designation_id = d.id and d.tag_type='designation') )" + " inner join  category_master_tra  " + " f  on  a.category_id=f.id) inner join user_app_permission g on (g.master_id = a.comp_id and g.userid = ", intGlobalUserID.ToString(), " and g.master_tag='company'))inner join user_app_permission h on (h.master_id = a.branch_id and h.userid = ", intGlobalUserID.ToString(), " and h.master_tag='branch')) inner join user_app_permission i on (i.master_id = a.department_id and i.userid = ", intGlobalUserID.ToString(), " and i.master_tag='department' )) inner join user_app_permission j on (j.master_id = a.designation_id and j.userid = ", intGlobalUserID.ToString(), " and j.master_tag='designation' )) inner join user_app_permission k on (k.master_id = a.category_id and k.userid = ", intGlobalUserID.ToString(), " and k.master_tag='CATEGORY') Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc"}
                            ' The pieces of the array are joined with no separator, so any spacing
                            ' between clauses must be inside the pieces themselves.
                            SQL = String.Concat(sqlQry)
                            InitializeCommand(strDbType)
                    End Select
                Case "SQL"
                    Select Case strMasterTag.ToUpper
                        Case "COMPMST"
                            ' SQL Server dialect: isnull(x, default) and + replace the Access iif
                            ' and &. The join shape and permission filters match the Access
                            ' version.
                            SQL = "select a.id as id,isnull(a.company_nm,'') as company_nm  from (company_detail a left  join login_info b on a.user_id=b.id) inner join user_app_permission c on (c.master_id = a.id and c.userid = " + intGlobalUserID.ToString() + " and c.master_tag='company')"
                            InitializeCommand(strDbType)
                        Case "BRANCH"
                            SQL = "select a.id as id,isnull(a.name,' ') as name  from branch_master a  inner join user_app_permission c on (c.master_id = a.id and c.userid = " + intGlobalUserID.ToString() + " and" + " c.master_tag='branch')"
                            InitializeCommand(strDbType)
                        Case "DEPARTMENT"
                            SQL = "Select isnull(a.id,' ') as id, isnull(a.name,' ') as name  from emp_common_master a inner join user_app_permission c on (c.master_id = a.id and c.userid" + " = " + intGlobalUserID.ToString() + " and c.master_tag='department' and a.tag_type='department')"
                            InitializeCommand(strDbType)
                        Case "DESIGNATION"
                            SQL = "Select isnull(a.id,' ') as id, isnull(a.name,' ') as name  from emp_common_master a inner join user_app_permission c on (c.master_id = a.id and" + " c.userid = " + intGlobalUserID.ToString() + " and c.master_tag='designation' and a.tag_type='designation')"
                            InitializeCommand(strDbType)
                        Case "EMPCATEGORY_COMBO"
                            SQL = "select distinct a.id, a.name as name from category_master_tra a inner join user_app_permission c on (c.master_id = a.id and c.userid = " + intGlobalUserID.ToString() + " and c.master_tag='CATEGORY')"
                            InitializeCommand(strDbType)
                        Case "EMPLOYEES"
                            ' CONVERT style 103 formats dates as dd/mm/yyyy. row_num here is a
                            ' real ROW_NUMBER, numbered after padding numeric codes to 49
                            ' characters, so numeric codes run in numeric order. The result is
                            ' cast to int and also used for the final ORDER BY.
                            sqlQry = {"select  distinct  a.employee_code as  [Employee Code],a.card_no as  [Card No], a.employee_fname  + ' ' + isnull(a.employee_lname,' ') as  [Employee Name], isnull(a.father_fname,' ') + ' ' + isnull(a.father_lname,' ') as  [Father Name], b.name as  [Branch],c.name as  [Department], d.name as  [Designation], f.name ", " as [Category], CONVERT(VARCHAR,a.birth_date,103) ", " as [Birth Date], CONVERT(VARCHAR,a.join_date,103) as ", " [Joining Date], a.gender as [EMP Gender], isnull(a.employment_type,' ') ", " as [Employment Type],CONVERT(VARCHAR,a.left_date,103) as ", " [Left Date],isnull(a.is_active,0) as is_active,a.comp_id,a.employee_id ,cast((ROW_NUMBER() over(order by Case When IsNumeric(a.employee_code) = 1 then Right(Replicate('0',50) + a.employee_code, 49)      When IsNumeric (a.employee_code) = 0 then Left(a.employee_code + Replicate('',50), 49) Else a.employee_code end)) as int) as row_num  From ((((((((employees " + " a  ", "inner join branch_master  " + " b on   a.branch_id = b.id ) inner join emp_common_master  " + " c on  (a.department_id = c.id and c.tag_type = 'department' ))" + "  inner join emp_common_master  " + " d  on  (a.designation_id = d.id and d.tag_type='designation') )" + " inner join  category_master_tra  " + " f  on  a.category_id=f.id) inner join user_app_permission g on (g.master_id = a.comp_id and g.userid = ", intGlobalUserID.ToString(), " and g.master_tag='company'))inner join user_app_permission h on (h.master_id = a.branch_id and h.userid = ", intGlobalUserID.ToString(), " and h.master_tag='branch')) inner join user_app_permission i on (i.master_id = a.department_id and i.userid = ", intGlobalUserID.ToString(), " and i.master_tag='department' )) inner join user_app_permission j on (j.master_id = a.designation_id and j.userid = ", intGlobalUserID.ToString(), " and j.master_tag='designation' )) inner join user_app_permission k on (k.master_id = a.category_id and k.userid = ", intGlobalUserID.ToString(), " and k.master_tag='CATEGORY') Order By  row_num   asc"}
                            SQL = String.Concat(sqlQry)
                            InitializeCommand(strDbType)
                    End Select
            End Select
            ' The fill runs the command prepared by the matching case; the result table is named
            ' "Master_info", like the other lookups.
            FillDataSet(dsMst, "Master_info", strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return (dsMst)
    End Function

    ''' <summary>
    ''' Reports whether a leave type allows a negative balance in a leave group, by counting
    ''' leavegroup_master rows where negative_alwd is 'Yes' for that leave id and group id.
    ''' </summary>
    Public Function bln_Negative_Allowed(ByVal leave_group As Integer, ByVal leave_id As Integer, Optional ByVal _strdbtype As String = "SQL") As Boolean
        Dim result As Boolean
        Try
            Dim ds_temp As New DataSet
            ' Both ids are Integers converted with ToString, so only numbers are placed into the
            ' query text.
            SQL = "select count(*) from leavegroup_master where negative_alwd='Yes' and leave_id=" & leave_id.ToString & " and id=" & leave_group.ToString & "  "

            InitializeCommand(_strdbtype)
            FillDataSet(ds_temp, "master_info", _strdbtype)
            ' count(*) always returns exactly one row, so this check guards only against an empty
            ' result table.
            If ds_temp.Tables("master_info").Rows.Count > 0 Then
                ' The count comes back as text, and CBool turns numeric text into a Boolean. For
                ' example, "0" gives False, and "1" or "2" gives True. If the check above fails,
                ' result keeps its default of False.
                result = CBool(ds_temp.Tables("master_info").Rows(0).Item(0).ToString)
            End If


        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Runs the sp_SQL_Oracle_PunchTransfer procedure for a date range and returns its rows as
    ''' "Master_info".
    ''' </summary>
    Public Function GetERPDataFromSQL(ByVal fromDate As Date, ByVal ToDate As Date, _
                                      Optional ByVal strDbType As String = "SQL") As DataSet
        Dim dsERPData As DataSet = Nothing
        Try
            dsERPData = New DataSet
            SQL = "exec sp_SQL_Oracle_PunchTransfer  @dt_from,@dt_till"
            InitializeCommand(strDbType)
            ' SmallDateTime keeps only minute precision, so seconds in fromDate and ToDate are
            ' rounded to the nearest minute when sent.
            AddParameter("@dt_from", SqlDbType.SmallDateTime, 16, fromDate)
            AddParameter("@dt_till", SqlDbType.SmallDateTime, 16, ToDate)
            FillDataSet(dsERPData, "Master_info", strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return (dsERPData)
    End Function

    ''' <summary>
    ''' Pulls punch rows in a date range from a named Oracle table and bulk-inserts them into
    ''' dbo.tblERPpunch on SQL Server. It returns the result of that insert, or False when the
    ''' Oracle query returns no rows.
    ''' </summary>
    Public Function GetERPDataFromORACLE(ByVal fromDate As Date, ByVal ToDate As Date, _
                                         ByVal ORAConString As String, ByVal ORATableName As String _
                                         , Optional ByVal strDbType As String = "ORACLE") As Boolean

        Dim status As Boolean = False
        Dim dsERPData As New DataSet
        Dim ORACmd As OracleCommand
        Dim da As OracleDataAdapter
        Try
            ' The table name is joined into the command text, while the dates are bound as Oracle
            ' parameters. The Using block closes the Oracle connection even if a later step
            ' throws.
            Using OraCon As New OracleConnection(ORAConString)
                ORACmd = New OracleCommand("select  *  from  " & "  " & ORATableName & "  " & _
                                                    "  where  punch_date between :dt_from and :dt_till")

                ' OracleDbType.Date stores date and time to the second, so the range includes
                ' punch_date values up to the exact ToDate value passed in.
                ORACmd.Parameters.Add("dt_from", OracleDbType.Date).Value = fromDate
                ORACmd.Parameters.Add("dt_till", OracleDbType.Date).Value = ToDate
                da = New OracleDataAdapter
                OraCon.Open()
                ORACmd.Connection = OraCon
                da.SelectCommand = ORACmd
                dsERPData = New DataSet
                da.Fill(dsERPData)
                OraCon.Close()
                ' Tables(0) is the single table the adapter created from the one SELECT.
                If dsERPData.Tables(0).Rows.Count > 0 Then
                    ' The source must contain a PUSH_TIME column; Remove throws if it does not.
                    ' Dropping it before the insert keeps that column out of the copy into
                    ' tblERPpunch.
                    dsERPData.Tables(0).Columns.Remove("PUSH_TIME")
                    dsERPData.Tables(0).AcceptChanges()
                    ' The delete statement for tblERPpunch is passed along with the data, and the
                    ' Boolean result of BulkInsert_tran becomes this method's result.
                    status = BulkInsert_tran(dsERPData.Tables(0), "dbo.tblERPpunch", "delete from tblERPpunch", "SQL")
                End If
            End Using
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        Finally
            ' The adapter and command are disposed here, because only the connection is covered by
            ' the Using block.
            If da IsNot Nothing Then da.Dispose()
            If ORACmd IsNot Nothing Then ORACmd.Dispose()
        End Try
        Return status
    End Function
    ''' <summary>
    ''' Bulk-copies a DataTable into an Oracle table over its own connection. It returns True when
    ''' WriteToServer completes and False on any failure inside the copy.
    ''' </summary>
    Public Function BulkInsert_ERP_ORACLE(ByRef oDataTable As DataTable, ByVal TableName As String _
                                          , ByVal strQry As String, ByVal ORAConString As String) As Boolean

        Using OraCon As New OracleConnection(ORAConString)
            OraCon.Open()
            Dim Cmd As New OracleCommand("SELECT COUNT(*) FROM " + TableName, OraCon)

            ' The row count is read before the copy and again after it.
            Dim count1 As Long = Convert.ToInt32(Cmd.ExecuteScalar())

            Using bulkCopy As New OracleBulkCopy(OraCon, OracleBulkCopyOptions.Default)

                bulkCopy.DestinationTableName = TableName
                Try
                    ' No column mappings are added, so the DataTable's columns are sent under
                    ' their own names and order to TableName.
                    bulkCopy.WriteToServer(oDataTable)
                    bulkCopy.Close()

                    Dim count2 As Long = Convert.ToInt32(Cmd.ExecuteScalar())

                    Return True
                Catch ex As Exception
                    ' Errors from WriteToServer or the second count are turned into False rather
                    ' than rethrown, so callers see only the Boolean.
                    Return False
                Finally
                    ' The connection is closed here on both the success and failure paths, before
                    ' the Using blocks dispose it.
                    OraCon.Close()
                End Try
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Migrates data into the current SQL Server database, table by table. A Nothing pAccConnStr
    ''' means str_Migrate is another SQL Server database; otherwise str_Migrate is an OLE DB
    ''' (Access) connection string. Only tables whose names match a table in the current database's
    ''' schema list are imported, and a fixed list of names is skipped.
    ''' </summary>
    Public Function sub_Process(ByVal pAccConnStr As String, ByVal str_Migrate As String) As Boolean
        Dim intTable As Integer
        Dim intTableRef As Integer
        Dim tblSchema As DataTable = New DataTable
        Dim tblRefNofItemsSchema As DataTable = New DataTable
        Dim conSql As SqlClient.SqlConnection = New SqlClient.SqlConnection(DalModuleFunction.strConstring)
        Dim strTblName As String
        Dim strTblNameRef As String
        Dim conImport As SqlClient.SqlConnection
        ' pAccConnStr serves only to pick the branch; its contents are never used as a connection
        ' string.
        If pAccConnStr = Nothing Then
            conImport = New SqlClient.SqlConnection(str_Migrate)
            Try
                Dim cmdImport As SqlClient.SqlCommand = New SqlClient.SqlCommand
                ' sub_Gettableschema returns a table with a TABLENAME column for each connection:
                ' conSql is the current database, and conImport is the source database.
                tblSchema = sub_Gettableschema(conSql)
                tblRefNofItemsSchema = sub_Gettableschema(conImport)
                conSql.Open()
                ' The transaction is begun on conSql and passed to PerformImportSqlToSql with the
                ' shared Connection member.
                Dim sqlTransActs As SqlClient.SqlTransaction = conSql.BeginTransaction
                cmdImport.Connection = conSql
                cmdImport.Transaction = sqlTransActs

                ' The outer loop walks source tables, and the inner loop searches the current
                ' database for a table with exactly the same name. The match is case-sensitive.
                For intTableRef = 0 To tblRefNofItemsSchema.Rows.Count - 1
                    strTblName = tblRefNofItemsSchema.Rows(intTableRef).Item("TABLENAME").ToString()
                    For intTable = 0 To tblSchema.Rows.Count - 1
                        strTblNameRef = tblSchema.Rows(intTable).Item("TABLENAME").ToString()

                        If strTblName = strTblNameRef Then

                            ' These tables are never imported: TMPIMPORT, ALLOWANCE_MASTER,
                            ' COMPANY_RULES, RELEASE_INFO, TMPTXTIMPORT, and any name containing
                            ' EMP_SELECTED_RANDOM. The comparison is done in upper case.
                            If strTblName.ToUpper = "TMPIMPORT" Or strTblName.ToUpper = "ALLOWANCE_MASTER" Or _
                               strTblName.ToUpper = "COMPANY_RULES" Or strTblName.ToUpper = "RELEASE_INFO" Or _
                               strTblName.ToUpper = "tmpTxtImport".ToUpper Or (strTblName.ToUpper).Contains("EMP_SELECTED_RANDOM") Then

                                ' Inside the inner loop, Continue For moves on to the next
                                ' current-database table, so a skipped name is never imported.
                                Continue For

                            End If

                            Try

                                ' A False result rolls back the transaction, closes both
                                ' connections and ends the whole migration with False.
                                If PerformImportSqlToSql(conImport, Connection, strTblName, sqlTransActs) = False Then
                                    sqlTransActs.Rollback()
                                    conImport.Close()
                                    Connection.Close()
                                    Return False
                                Else
                                    sub_Process = True
                                    ' Once a table has been imported, the search for its name
                                    ' stops, and the outer loop moves on to the next source table.
                                    Exit For
                                End If

                            Catch ex As Exception
                                ' An exception in one table's import is not rethrown; it leaves
                                ' the function's return value at False and moves on to the next
                                ' source table.
                                sub_Process = False
                                Exit For
                            Finally
                            End Try

                        End If
                    Next intTable
                Next intTableRef

            Catch ex As Exception

            Finally
                conSql.Dispose()
            End Try
        Else

            ' Access branch: the source table list comes from the OLE DB schema rather than from
            ' sub_Gettableschema.
            Dim cmdImport As SqlClient.SqlCommand = New SqlClient.SqlCommand
            Dim conAccess As New System.Data.OleDb.OleDbConnection(str_Migrate)
            Try

                conAccess.Open()
                ' The four Nothing restrictions ask for every catalog, schema, name and type, so
                ' views and system tables are also returned and must be filtered below.
                Dim tblName As DataTable = conAccess.GetOleDbSchemaTable( _
                                        System.Data.OleDb.OleDbSchemaGuid.Tables, _
                                        New Object() {Nothing, Nothing, Nothing, Nothing})
                tblSchema = sub_Gettableschema(conSql)
                ' The import writes through the shared Connection member, and the transaction is
                ' begun on that same connection.
                Connection.Open()
                Dim sqlTransAccess As SqlClient.SqlTransaction = Connection.BeginTransaction
                For intTableRef = 0 To tblName.Rows.Count - 1
                    ' Only rows of type "TABLE" are considered, which leaves out views and system
                    ' tables.
                    If tblName.Rows(intTableRef).Item("TABLE_TYPE").ToString = "TABLE" Then
                        strTblName = tblName.Rows(intTableRef).Item("TABLE_NAME").ToString
                        For intTable = 0 To tblSchema.Rows.Count - 1
                            strTblNameRef = tblSchema.Rows(intTable).Item("TABLENAME").ToString()

                            If strTblName = strTblNameRef Then

                                If strTblName.ToUpper = "TMPIMPORT" Or strTblName.ToUpper = "ALLOWANCE_MASTER" Or _
                                   strTblName.ToUpper = "COMPANY_RULES" Or strTblName.ToUpper = "RELEASE_INFO" Or _
                                   strTblName.ToUpper = "tmpTxtImport".ToUpper Or (strTblName.ToUpper).Contains("EMP_SELECTED_RANDOM") Then

                                    ' This Continue For moves on to the next current-database
                                    ' table, leaving the excluded name unimported.
                                    Continue For

                                End If
                                Try
                                    ' A False result rolls back everything imported so far, closes
                                    ' both connections and returns False.
                                    If PerformImportToSql(conAccess, Connection, strTblName, sqlTransAccess) = False Then
                                        sqlTransAccess.Rollback()
                                        conAccess.Close()
                                        Connection.Close()
                                        Return False
                                    Else
                                        sub_Process = True
                                        Exit For
                                    End If

                                Catch ex As Exception
                                    sub_Process = False
                                    Exit For
                                Finally
                                End Try

                            End If
                        Next intTable
                    End If
                Next
                ' The commit is reached only after every source table has been visited without a
                ' False result, so all imported tables are committed together.
                sqlTransAccess.Commit()
                conAccess.Close()
                Connection.Close()
                Return True
            Catch ex As Exception
                ' Any unexpected error closes whichever connection is still open and returns
                ' False. The Finally block repeats the state checks, so closing twice is avoided.
                If conAccess.State = ConnectionState.Open Then
                    conAccess.Close()
                End If
                If Connection.State = ConnectionState.Open Then
                    Connection.Close()
                End If
                Return False
            Finally
                If conAccess.State = ConnectionState.Open Then
                    conAccess.Close()
                End If
                If Connection.State = ConnectionState.Open Then
                    Connection.Close()
                End If
            End Try
        End If

    End Function
End Class
