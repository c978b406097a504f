' Builds two leave reports from an Access database over OleDb: a balance summary per employee and
' leave type, and a detail list per leave entry. Both functions take the same path. They copy the
' caller's employee table and chosen leave ids into temporary tables and expand each leave entry
' into one row per day. fn_WO_HO then rewrites each day's taken value, and the rows are aggregated
' and joined to employee master data in a DataSet. All SQL runs on one connection inside one
' transaction that Finally rolls back, so none of the temporary tables are kept.
Imports Oracle.DataAccess.Client
Imports System.IO.Directory
Imports System.IO.Path
Imports System.Data.OleDb

Partial Module DalModuleFunction
#Region "Reports"

    ''' <summary>
    ''' Turns a comma-separated id string into a list of plain integers that can be put straight
    ''' into an SQL IN clause. Each piece is trimmed and parsed as a Long, so anything that is not a
    ''' whole number throws instead of reaching the SQL text.
    ''' </summary>
    Private Function ToIdList(ByVal ids As String) As String
        Dim parts As String() = ids.Split(","c)
        For i As Integer = 0 To parts.Length - 1
            ' For example, " 12, -3 ,7" becomes "12,-3,7". An empty piece, such as the one after a
            ' trailing comma in "1,2,", throws FormatException. A value outside the Long range
            ' throws OverflowException, and a null ids fails at Split.
            parts(i) = Long.Parse(parts(i).Trim(), System.Globalization.NumberStyles.AllowLeadingSign, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
        Next
        Return String.Join(",", parts)
    End Function

    ''' <summary>
    ''' Wraps a table name in square brackets so it can be put into Jet SQL as a single identifier.
    ''' For example, "Emp_Tmp" becomes "[Emp_Tmp]".
    ''' </summary>
    Private Function QuoteTableName(ByVal name As String) As String
        ' A name holding a bracket could close the quoting early, so such names are refused, along
        ' with null and empty names.
        If String.IsNullOrEmpty(name) OrElse name.IndexOfAny(New Char() {"["c, "]"c}) >= 0 Then
            Throw New ArgumentException("Invalid table name.", "name")
        End If
        Return "[" & name & "]"
    End Function

#End Region
    ''' <summary>
    ''' Returns a DataSet with "MyTaken", the per-day leave rows after fn_WO_HO has adjusted them.
    ''' It also holds "Emp_Leave", which has one row per employee and leave type with opening, taken
    ''' and balance for the employee's leave year. Leave ids are checked by ToIdList and the
    ''' employee table name by QuoteTableName before either is used in SQL.
    ''' </summary>
    Public Function sp_Leave_Detail_Summary(ByVal connectionString As String, ByVal dt_Start As Date, ByVal dt_End As Date, ByVal leave_id As [String], ByVal Emp_TableNm As String, Optional ByVal strDbType As String = "ACCESS") As DataSet

        ' Starts as Nothing so that Finally can tell whether a transaction was begun before
        ' attempting a rollback.
        Dim dBaccess_sqlOraTransaction As OleDbTransaction = Nothing
        Dim oDataSet As New DataSet
        ' Each working table name is a fresh Create_RandomTableName() value with a suffix that
        ' marks its role. They are created in a fixed order because each later query reads the
        ' tables built before it.
        Dim strMyEmp As String = Create_RandomTableName() & "_Emp"
        Dim strMyEmpLeave As String = Create_RandomTableName() & "_EmpLeave"
        Dim strMyLeavePeriod As String = Create_RandomTableName() & "_leave_period_yearly"
        Dim strMyDateTable As String = Create_RandomTableName() & "_DateTable"
        Dim strTempTBNum As String = Create_RandomTableName() & "_TempTBNum"

        Dim strMyFinalResult As String = Create_RandomTableName() & "_FinalResult_yearly"
        Dim strMyCTC As String = Create_RandomTableName() & "_ctc"
        Dim strMyResultCTC As String = Create_RandomTableName() & "_ctc_yearly"
        Dim strMyLeaveValue As String = Create_RandomTableName() & "_result_yearly"
        Dim strMyPrevious As String = Create_RandomTableName() & "_PreviousTaken"
        Dim strMyResult As String = Create_RandomTableName() & "_Result"
        Dim strMyFinalPrevious As String = Create_RandomTableName() & "_FinalPreviousTaken"
        Dim strMyView As String = Create_RandomTableName() & "_view"


        Using dbAccess_Conn As New OleDbConnection(connectionString)
            Dim dbAccess_sqlcmd As New OleDbCommand
            dbAccess_sqlcmd.Connection = dbAccess_Conn
            Try
                dbAccess_Conn.Open()
                ' Every statement below runs on this one transaction. Finally always rolls it
                ' back, which also undoes the SELECT INTO and CREATE TABLE work.
                dBaccess_sqlOraTransaction = dbAccess_Conn.BeginTransaction
                dbAccess_sqlcmd.Connection = dbAccess_Conn
                dbAccess_sqlcmd.Transaction = dBaccess_sqlOraTransaction
                ' OleDb binds parameters by position, not by name. The queries that use these
                ' markers must therefore list @dt_Start before @dt_End.
                dbAccess_sqlcmd.Parameters.Add("@dt_Start", OleDbType.Date, 10).Value = dt_Start
                dbAccess_sqlcmd.Parameters.Add("@dt_End", OleDbType.Date, 10).Value = dt_End
                'create table for employee
                dbAccess_sqlcmd.CommandText = " select * into " & strMyEmp & " from " & QuoteTableName(Emp_TableNm) & ""
                ' Copies the caller's employee table into a private working copy that later joins
                ' use to restrict which employees are reported.
                dbAccess_sqlcmd.ExecuteNonQuery()
                'create table leave type
                dbAccess_sqlcmd.CommandText = "select id into " & strMyEmpLeave & " from  emp_common_master where id in(" & ToIdList(leave_id) & ")"
                ' Keeps only the requested leave type ids that exist in emp_common_master. Later
                ' joins use this table as the leave type filter.
                dbAccess_sqlcmd.ExecuteNonQuery()

                ' Clears any table left over under the same generated name so the following CREATE
                ' TABLE does not fail.
                If TableExist(strTempTBNum, dbAccess_Conn) Then
                    dbAccess_sqlcmd.CommandText = "DROP TABLE " & strTempTBNum & ""
                    dbAccess_sqlcmd.ExecuteNonQuery()

                End If

                dbAccess_sqlcmd.CommandText = "create table  " & strTempTBNum & "(num number)"
                dbAccess_sqlcmd.ExecuteNonQuery()
                ' Month_Calender is given the date range and the num column of this table. The
                ' day-expansion query below reads num as a day offset counted from 0.
                Month_Calender(dbAccess_Conn, dbAccess_sqlcmd, dt_Start, dt_End, strTempTBNum, "num", "N")

                'create table of period or year 
                dbAccess_sqlcmd.CommandText = "select a.employee_id,max(a.for_year) as dtStart,dateadd('d',-1,dateadd('yyyy',1,max(a.for_year))) as dtEnd into " & strMyLeavePeriod & " from emp_leave a inner join " & strMyEmp & " b on (a.employee_id=b.emp_id and (year(a.for_year)=year(@dt_Start))) group by a.employee_id "
                ' Finds each employee's leave year from the latest emp_leave for_year that falls
                ' in dt_Start's calendar year. The year ends one day before the same date a year
                ' later, so a for_year on the first of a month gives a dtEnd on the last day of
                ' the month before, one year on.
                dbAccess_sqlcmd.ExecuteNonQuery()
                'create table of leave deduction
                dbAccess_sqlcmd.CommandText = "SELECT a.employee_id,a.leave_id,a.leave_status, dateadd('d',b.num,a.leave_from) as strdate,switch(leave_status ='full day',1,leave_status='half day',0.5,leave_status='3/4 day',0.75,true,0.25) as taken ,a.leave_from as FromDate, a.leave_till as ToDate into " _
        & strMyDateTable _
        & " FROM ((emp_leave_entry AS a  inner join " & strTempTBNum & " b on (b.num between 0 and datediff('d',a.leave_from,a.leave_till))) inner join " & strMyEmpLeave & " e on a.leave_id=e.id) where a.leave_id<>1006 "
                ' Expands each leave entry into one row per day by joining to every num from 0 to
                ' the day count between leave_from and leave_till. An entry running over three
                ' days gets nums 0, 1 and 2 and so three rows. The switch gives each day 1 for
                ' full day, 0.5 for half day, 0.75 for 3/4 day and 0.25 for any other status.
                dbAccess_sqlcmd.ExecuteNonQuery()

                ' Adds an autonumber key so that each day row can be updated on its own in the
                ' loop below.
                dbAccess_sqlcmd.CommandText = "alter table " & strMyDateTable & " add column sno autoincrement"
                dbAccess_sqlcmd.ExecuteNonQuery()


                'Updating the Taken
                dbAccess_sqlcmd.CommandText = "select * from " & strMyDateTable & ""
                InitializeDataAdapter(dbAccess_sqlcmd, "ACCESS")
                ' Loads the day rows into memory so they can be walked while the same command
                ' updates the table.
                AccessDataAdapter.Fill(oDataSet, "MyTaken")
                Dim _strLeaveDate As Date
                Dim _strEmployee As Integer
                Dim _strLeaveTaken As Decimal
                Dim _strLeaveSno As Integer

                '...Starting updating value of LeaveTaken in WO
                For ii As Integer = 0 To oDataSet.Tables("MyTaken").Rows.Count - 1
                    ' Values are read through CStr and parsed, so a null in any of these columns
                    ' throws and ends the whole report in Catch.
                    _strLeaveDate = CDate(oDataSet.Tables("MyTaken").Rows(ii).Item("strdate"))
                    _strLeaveTaken = Decimal.Parse(CStr(oDataSet.Tables("MyTaken").Rows(ii).Item("taken")))
                    _strEmployee = Integer.Parse(CStr(oDataSet.Tables("MyTaken").Rows(ii).Item("employee_id")))
                    _strLeaveSno = Integer.Parse(CStr(oDataSet.Tables("MyTaken").Rows(ii).Item("sno")))
                    ' The concatenation calls fn_WO_HO first, passing it the shared connection and
                    ' command, and only then assigns the UPDATE text. The result is formatted with
                    ' the invariant culture so a decimal such as 0.5 is written with a dot in the
                    ' SQL. Each iteration runs one round trip per day row.
                    dbAccess_sqlcmd.CommandText = "update " & strMyDateTable & " set taken = " & Convert.ToString(fn_WO_HO(dbAccess_Conn, dbAccess_sqlcmd, _strEmployee, _strLeaveDate, _strLeaveTaken, "ACCESS"), System.Globalization.CultureInfo.InvariantCulture) & " where sno =" & _strLeaveSno.ToString & ""
                    dbAccess_sqlcmd.ExecuteNonQuery()
                Next

                ' Builds an employee detail table from the master tables for all employees, not
                ' only those in the working copy. Row_num left-pads numeric codes with zeros to 49
                ' characters so they sort as numbers even though they are text. For example, code
                ' 7 sorts before code 12, while non-numeric codes are kept as they are.
                dbAccess_sqlcmd.CommandText = "select  distinct  trim(a.employee_code) as  [Employee Code],clng(a.card_no) as  [Card No], (trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name], " _
                         & "iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname)) as  [Father Name], trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation]," _
                         & " trim(f.name)  as [Category], Format(a.birth_date,'Short Date')  as [Birth Date], Format(a.join_date,'Short Date') as  [Joining Date], trim(a.gender) as [EMP Gender], iif(isnull(a.employment_type),' ',trim(a.employment_type))  as [Employment Type],Format(a.left_date,'dd/MM/yyyy') as  [Left Date]," _
                         & "clng(iif(isnull(a.is_active),0,a.is_active)) as is_active,a.comp_id,a.employee_id,i.company_nm as [Company Name] ,a.machine_no as [Machine No],iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   as Row_num into " & strMyView & " From ((((employees  a  inner join branch_master   b on   a.branch_id = b.id )" _
                         & " inner join emp_common_master   c on  (a.department_id = c.id and c.tag_type = 'department' ))  inner join emp_common_master   d  on  (a.designation_id = d.id and d.tag_type='designation') )" _
                         & " inner join  category_master_tra   f  on  a.category_id=f.id)" _
                         & " inner join  company_detail i on a.comp_id=i.id" _
                         & " Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc"
                dbAccess_sqlcmd.ExecuteNonQuery()

                ' Sums the day values per employee and leave type, but only for days inside that
                ' employee's leave year. A null opening is treated as 0, and balance is opening
                ' minus taken. For example, opening 10 with days of 1 and 0.5 gives taken 1.5 and
                ' balance 8.5. Employees with no row in the leave period table drop out, because
                ' the WHERE test on d.dtStart then fails.
                dbAccess_sqlcmd.CommandText = "SELECT b.[Employee Code], b.[Employee Name], b.Branch, b.Department, b.Category, b.Designation, b.[Company Name],b.[Machine No] ,a.employee_id, a.leave_id, iif(isnull(c.opening )," _
                                              & "0,c.opening) as opening,sum(a.taken) as taken,0 as [Leave EnCash] , (iif(isnull(c.opening),0,c.opening) - sum(a.taken)) as balance into " & strMyFinalResult & " " _
                                              & "  FROM ((" & strMyDateTable & " AS a LEFT JOIN " & strMyView & " AS b ON a.employee_id = b.employee_id) left join emp_leave c on (c.leave_id =  a.leave_id and c.employee_id = a.employee_id)) left join " & strMyLeavePeriod & " d on (c.employee_id=d.employee_id and year(c.for_year)=year(d.dtStart)) where a.strdate between d.dtStart and d.dtEnd group by b.[Employee Code], b.[Employee Name], b.Branch, b.Department, b.Category, b.Designation, b.[Company Name], a.employee_id, a.leave_id,c.opening,b.[Machine No]"
                dbAccess_sqlcmd.ExecuteNonQuery()

                ' Adds the leave types from emp_leave that the employee holds but did not take in
                ' the period, with taken 0 and the stored balance. These are unioned with the
                ' computed rows, so every held leave type appears in the result.
                dbAccess_sqlcmd.CommandText = "select * into " & strMyCTC & " from ( select a.employee_id , a.leave_id ,a.opening ,0 as taken,0 as [Leave EnCash] ,a.balance   " _
                                              & "from emp_leave a inner join " & strMyFinalResult & " b  on a.employee_id =b.employee_id where a.leave_id not in (select distinct leave_id from " & strMyFinalResult & " c where c.employee_id = a.employee_id ) " _
                                              & "group by a.employee_id ,a.leave_id ,a.opening ,a.balance" _
                                              & " union all select b.employee_id ,b.leave_id ,b.opening ,b.taken,b.[Leave EnCash],b.balance from " & strMyFinalResult & " b)"
                dbAccess_sqlcmd.ExecuteNonQuery()

                ' Grouping on every column collapses rows that are exact duplicates after the
                ' union.
                dbAccess_sqlcmd.CommandText = "select employee_id ,leave_id ,opening ,taken ,[Leave EnCash] ,balance into" & " " & strMyResultCTC & "" & " from " & strMyCTC & " group by employee_id ,leave_id ,opening ,taken ,[Leave EnCash] ,balance "
                dbAccess_sqlcmd.ExecuteNonQuery()


                'result with ordering by employee id and leave id 
                dbAccess_sqlcmd.CommandText = "select b.[Employee Code],b.[Employee Name] ,b.Branch ,b.Department ,b.Designation ,b.[Machine No] ,b.[Company Name] ,a.employee_id ,a.leave_id ,c.disp_name ,a.opening,0 as [previous taken] ,a.taken ,a.[Leave EnCash] ,a.balance ,1 AS rn into" & " " & strMyLeaveValue & " " _
                                              & "from (" & strMyResultCTC & " a left  join " & strMyFinalResult & " b on a.employee_id =b.employee_id) left join emp_common_master c on c.id =a.leave_id  order by a.employee_id,a.leave_id "
                ' Joins employee details by employee_id alone. FinalResult has one row per leave
                ' type, so the join can repeat rows; the grouping in the final query removes them.
                ' previous taken is fixed at 0 and rn at 1.
                dbAccess_sqlcmd.ExecuteNonQuery()

                ' The final result groups on every column to drop the repeats and orders by the
                ' zero-padded employee code.
                dbAccess_sqlcmd.CommandText = "SELECT a.[Employee Code], a.[Employee Name], a.Branch, a.Department, a.Designation, a.[Machine No], a.[Company Name],iif(isnumeric(trim(a.[employee code]))=True, right(String(49,'0') + a.[Employee Code],49),trim(a.[employee code])) as row_num, a.employee_id, a.leave_id, a.disp_name, a.opening, " _
                                                & "a.[previous taken], a.taken, a.[Leave EnCash], a.balance, a.rn FROM " & strMyLeaveValue & " AS a group by  a.[Employee Code], a.[Employee Name], a.Branch, a.Department, a.Designation, a.[Machine No], a.[Company Name], a.employee_id, a.leave_id, a.disp_name, a.opening, " _
                               & "a.[previous taken], a.taken, a.[Leave EnCash], a.balance, a.rn  order by iif(isnumeric(trim(a.[employee code]))=True, right(String(49,'0') + a.[Employee Code],49),trim(a.[employee code]))"
                InitializeDataAdapter(dbAccess_sqlcmd, "ACCESS")
                AccessDataAdapter.Fill(oDataSet, "Emp_Leave")

            Catch ex As Exception

                ' Errors are shown in a message box and not rethrown. The caller still receives
                ' the DataSet, holding whatever tables were filled before the failure.
                MsgBox(ex.Message)
            Finally
                ' Rolls back on success as well as failure, so the temporary tables disappear
                ' together with the transaction.
                If dBaccess_sqlOraTransaction IsNot Nothing Then
                    dBaccess_sqlOraTransaction.Rollback()
                End If

                ' Runs on every exit path and passes the caller's employee table name to
                ' Drop_Table using strConstring, not the connectionString argument.
                Call Drop_Table(strConstring, Emp_TableNm)
            End Try
        End Using

        ' The DataSet is returned after the connection is closed. Its tables were filled earlier,
        ' so they remain readable.
        Return (oDataSet)

    End Function

    ''' <summary>
    ''' Returns a DataSet with "LeaveTaken", the adjusted day rows, and "Emp_Leave", which has one
    ''' row per leave entry with employee details, reason, dates, adjusted days taken and a count of
    ''' zero-valued days. When Tag is "YEARLY" in any letter case, days are limited to each
    ''' employee's leave year; otherwise they are limited to dt_Start through dt_End.
    ''' </summary>
    Public Function sp_Leave_Detail(ByVal connectionString As String, ByVal dt_Start As Date, ByVal dt_End As Date, ByVal leave_id As [String], _
    ByVal Emp_TableNm As String, Optional ByVal Tag As String = "", Optional ByVal strDbType As String = "ACCESS") As DataSet

        Dim dBaccess_sqlOraTransaction As OleDbTransaction = Nothing
        Dim oDataSet As New DataSet
        ' A null Tag would fail at ToUpper in the Select Case, so it is treated as empty, which
        ' selects the date-range branch.
        If Tag Is Nothing Then Tag = ""
        Dim strMyEmp As String = Create_RandomTableName() & "_Emp"
        Dim strMyEmpLeave As String = Create_RandomTableName() & "_EmpLeave"
        Dim strMyLeavePeriod As String = Create_RandomTableName() & "_leave_period_yearly"
        Dim strMyDateTable As String = Create_RandomTableName() & "_DateTable"
        Dim strTempTBNum As String = Create_RandomTableName() & "_TempTBNum"
        Dim strMyView As String = Create_RandomTableName() & "_view"
        Dim strMySummary As String = Create_RandomTableName() & "_LeaveTaken_A"
        Dim strMyValue As String = Create_RandomTableName() & "_LValue"
        Dim strMyResult As String = Create_RandomTableName() & "_MResult"
        Dim strMyDetail As String = Create_RandomTableName() & "_LeaveTaken"
        Dim strMyWO_HO As String = Create_RandomTableName() & "_wo_ho"

        Using dbAccess_Conn As New OleDbConnection(connectionString)
            Dim dbAccess_sqlcmd As New OleDbCommand
            Try

                dbAccess_Conn.Open()
                dBaccess_sqlOraTransaction = dbAccess_Conn.BeginTransaction
                dbAccess_sqlcmd.Connection = dbAccess_Conn
                dbAccess_sqlcmd.Transaction = dBaccess_sqlOraTransaction
                dbAccess_sqlcmd.Parameters.Add("@dt_Start", OleDbType.Date, 10).Value = dt_Start
                dbAccess_sqlcmd.Parameters.Add("@dt_End", OleDbType.Date, 10).Value = dt_End
                'create table for employee
                dbAccess_sqlcmd.CommandText = " select * into " & strMyEmp & " from " & QuoteTableName(Emp_TableNm) & ""
                dbAccess_sqlcmd.ExecuteNonQuery()
                'create table leave type
                dbAccess_sqlcmd.CommandText = "select id into " & strMyEmpLeave & " from  emp_common_master where id in(" & ToIdList(leave_id) & ")"
                dbAccess_sqlcmd.ExecuteNonQuery()

                If TableExist(strTempTBNum, dbAccess_Conn) Then
                    dbAccess_sqlcmd.CommandText = "DROP TABLE " & strTempTBNum & ""
                    dbAccess_sqlcmd.ExecuteNonQuery()

                End If

                dbAccess_sqlcmd.CommandText = "create table  " & strTempTBNum & "(num number)"
                dbAccess_sqlcmd.ExecuteNonQuery()
                Month_Calender(dbAccess_Conn, dbAccess_sqlcmd, dt_Start, dt_End, strTempTBNum, "num", "N")

                'create table of period or year 
                dbAccess_sqlcmd.CommandText = "select a.employee_id,max(a.for_year) as dtStart,dateadd('d',-1,dateadd('yyyy',1,max(a.for_year))) as dtEnd into " & strMyLeavePeriod & " from emp_leave a inner join " & strMyEmp & " b on (a.employee_id=b.emp_id and (year(a.for_year)=year(@dt_Start))) group by a.employee_id "
                dbAccess_sqlcmd.ExecuteNonQuery()

                'create table of leave deduction
                dbAccess_sqlcmd.CommandText = "SELECT a.ID,a.employee_id,a.leave_id,a.leave_status, dateadd('d',b.num,a.leave_from) as strdate,switch(leave_status ='full day',1,leave_status='half day',0.5,leave_status='3/4 day',0.75,true,0.25) as taken ,a.leave_from as FromDate, a.leave_till as ToDate into " _
                                & strMyDateTable _
                                & " FROM ((emp_leave_entry AS a  inner join " & strTempTBNum & " b on (b.num between 0 and datediff('d',a.leave_from,a.leave_till))) inner join " & strMyEmpLeave & " e on a.leave_id=e.id) inner join " & QuoteTableName(Emp_TableNm) & " k on a.employee_id=k.emp_id where a.leave_id<>1006 "
                ' Unlike the summary version, this keeps each entry's ID so days can be regrouped
                ' per entry later. It also joins the caller's employee table directly, so only
                ' listed employees get day rows.
                dbAccess_sqlcmd.ExecuteNonQuery()

                dbAccess_sqlcmd.CommandText = "alter table " & strMyDateTable & " add column sno autoincrement"
                dbAccess_sqlcmd.ExecuteNonQuery()
                'Create Table for Only Leave Taken 
                dbAccess_sqlcmd.CommandText = "select sno,ID, employee_id,leave_id,leave_status,strdate as LeaveDate,taken into " & strMyDetail & " from " & strMyDateTable & ""
                ' Copies the day rows with strdate renamed LeaveDate; the filtering step reads
                ' that column.
                dbAccess_sqlcmd.ExecuteNonQuery()


                'Summary of Leave taken
                dbAccess_sqlcmd.CommandText = "create table " & strMySummary & " (sno number,ID number,employee_id number,leave_id number,leave_status char(20),LeaveDate date,taken number)"
                ' Creates the filtered table with an explicit schema so that both branches below
                ' can INSERT into the same shape. Its columns match the Detail table in order,
                ' because the branches insert with SELECT * and a.* without naming columns.
                dbAccess_sqlcmd.ExecuteNonQuery()
                ' Only "YEARLY" uses the per-employee leave year; every other Tag value, including
                ' an empty one, uses the requested range.
                Select Case Tag.ToUpper
                    Case "YEARLY"
                        dbAccess_sqlcmd.CommandText = "insert into " & strMySummary & "  select a.* from " & strMyDetail & " a inner join " & strMyLeavePeriod & " b on a.employee_id=b.employee_id where a.LeaveDate between b.dtStart and  b.dtEnd"
                        dbAccess_sqlcmd.ExecuteNonQuery()

                    Case Else
                        ' @dt_start and @dt_end appear in the same order as the parameters were
                        ' added, which is what positional binding needs.
                        dbAccess_sqlcmd.CommandText = "insert into " & strMySummary & "  select * from " & strMyDetail & " where  LeaveDate between @dt_start and  @dt_end"
                        dbAccess_sqlcmd.ExecuteNonQuery()
                End Select


                'Updating the Taken
                dbAccess_sqlcmd.CommandText = "select * from " & strMySummary & ""
                InitializeDataAdapter(dbAccess_sqlcmd, "ACCESS")
                AccessDataAdapter.Fill(oDataSet, "LeaveTaken")
                Dim _strLeaveDate As Date
                Dim _strEmployee As Integer
                Dim _strLeaveTaken As Decimal
                Dim _strLeaveId As Integer
                Dim _strLeaveSno As Integer
                '...Starting updating value of LeaveTaken in WO
                For ii As Integer = 0 To oDataSet.Tables("LeaveTaken").Rows.Count - 1
                    _strLeaveDate = CDate(oDataSet.Tables("LeaveTaken").Rows(ii).Item("LeaveDate"))
                    _strLeaveTaken = Decimal.Parse(CStr(oDataSet.Tables("LeaveTaken").Rows(ii).Item("taken")))
                    _strEmployee = Integer.Parse(CStr(oDataSet.Tables("LeaveTaken").Rows(ii).Item("employee_id")))
                    _strLeaveSno = Integer.Parse(CStr(oDataSet.Tables("LeaveTaken").Rows(ii).Item("sno")))
                    _strLeaveId = Integer.Parse(CStr(oDataSet.Tables("LeaveTaken").Rows(ii).Item("ID")))
                    ' As in the summary loop, fn_WO_HO runs before the UPDATE text is set on the
                    ' shared command. Its result replaces the day's taken value, so any day it
                    ' returns 0 for is counted as WO_H later.
                    dbAccess_sqlcmd.CommandText = "update " & strMySummary & " set taken = " & Convert.ToString(fn_WO_HO(dbAccess_Conn, dbAccess_sqlcmd, _strEmployee, _strLeaveDate, _strLeaveTaken, "ACCESS"), System.Globalization.CultureInfo.InvariantCulture) & " where sno=" & _strLeaveSno.ToString & ""
                    dbAccess_sqlcmd.ExecuteNonQuery()

                Next
                '......Ending updating value WO in LeaveTaken

                dbAccess_sqlcmd.CommandText = "SELECT ID,employee_id,leave_id,count(taken) AS wo_ho into " & strMyWO_HO & " FROM " & strMySummary & " WHERE taken=0 GROUP BY ID,employee_id,leave_id"
                ' Counts, per leave entry, the days whose adjusted value is 0. This has to run
                ' after the update loop, because before it no day has a value of 0.
                dbAccess_sqlcmd.ExecuteNonQuery()

                ' Totals the adjusted days per leave entry as MM. For example, a three-day
                ' full-day entry where fn_WO_HO zeroed one day gives MM of 2.
                dbAccess_sqlcmd.CommandText = "select employee_id,leave_id,ID ,sum(taken) as MM into " & strMyValue & " from  " & strMySummary & " group by ID,employee_id,leave_id"
                dbAccess_sqlcmd.ExecuteNonQuery()

                dbAccess_sqlcmd.CommandText = "select  distinct  trim(a.employee_code) as  [Employee Code],clng(a.card_no) as  [Card No], (trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name], " _
                         & "iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname)) as  [Father Name], trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation]," _
                         & " trim(f.name)  as [Category], Format(a.birth_date,'Short Date')  as [Birth Date], Format(a.join_date,'Short Date') as  [Joining Date], trim(a.gender) as [EMP Gender], iif(isnull(a.employment_type),' ',trim(a.employment_type))  as [Employment Type],Format(a.left_date,'dd/MM/yyyy') as  [Left Date]," _
                         & "clng(iif(isnull(a.is_active),0,a.is_active)) as is_active,a.comp_id,a.employee_id,i.company_nm as [Company Name] ,trim(a.machine_no) as [Machine No],iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   as Row_num into " & strMyView & " From ((((employees  a  inner join branch_master   b on   a.branch_id = b.id )" _
                         & " inner join emp_common_master   c on  (a.department_id = c.id and c.tag_type = 'department' ))  inner join emp_common_master   d  on  (a.designation_id = d.id and d.tag_type='designation') )" _
                         & " inner join  category_master_tra   f  on  a.category_id=f.id)" _
                         & " inner join  company_detail i on a.comp_id=i.id" _
                         & " Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc"
                dbAccess_sqlcmd.ExecuteNonQuery()

                ' Produces one row per leave entry, carrying the employee details from the view
                ' and the reason, status and dates from emp_leave_entry, with a null reason shown
                ' as N/A.
                dbAccess_sqlcmd.CommandText = "SELECT a.ID,b.[Employee Code], b.[Card No], b.[Employee Name], b.Branch, b.[Father Name], b.Department,b.Designation,b.[Machine No],b.[Company Name], b.Category, b.[Birth Date], b.[Joining Date], b.[EMP Gender], " _
                                    & "b.[Employment Type], b.[Left Date], b.is_active, b.comp_id, b.employee_id, b.Row_num ,sum(a.taken) as taken ,c.disp_name ,cc.leave_id,iif(isnull(cc.reason),'N/A',trim(cc.reason))as reason,cc.leave_status,cc.leave_from as FromDate,cc.leave_till as ToDate into " & strMyResult & " FROM  ((" & strMyView & " AS b INNER JOIN " & strMySummary & " AS a ON b.employee_id = a.employee_id )inner  join emp_common_master c on a.leave_id = c.id) inner join emp_leave_entry cc on (cc.ID = a.ID and cc.employee_id = a.employee_id) group by b.[Employee Code], b.[Card No], b.[Employee Name], b.Branch, b.[Father Name], b.Department,b.Designation,b.[Machine No],b.[Company Name], b.Category, b.[Birth Date], b.[Joining Date], b.[EMP Gender], " _
                                    & "b.[Employment Type], b.[Left Date], b.is_active, b.comp_id, b.employee_id, b.Row_num ,a.employee_id,a.leave_id,c.disp_name,cc.leave_id,iif(isnull(cc.reason),'N/A',trim(cc.reason)),cc.leave_status,cc.leave_from ,cc.leave_till,a.ID,b.Row_num " _
                                  & "  order by a.employee_id,a.leave_id"
                ' The join to emp_leave_entry matches each day to its source entry by the entry's
                ' ID for the same employee. The next update sets taken to MM.
                dbAccess_sqlcmd.ExecuteNonQuery()

                ' Writes each entry's adjusted total into taken, matching on employee, leave type
                ' and entry ID.
                dbAccess_sqlcmd.CommandText = "update  " & strMyResult & " a inner join " & strMyValue & " b on (a.employee_id = b.employee_id and a.leave_id=b.leave_id and a.ID = b.ID) set a.taken = b.MM "
                dbAccess_sqlcmd.ExecuteNonQuery()

                ' Entries with no zero-valued days have no wo_ho row, so the left join yields
                ' null, which is shown as 0. Because FromDate is formatted text here, the last
                ' sort key orders by that text and not by date.
                dbAccess_sqlcmd.CommandText = "select distinct a.ID,a.[Employee Code],a.[Employee Name],a.[Branch],[Department],a.[Designation],a.[Machine No],a.[Company Name],a.Row_Num,a.employee_id,a.leave_id,a.disp_name,a.reason,a.leave_status,format(a.FromDate,'short date') as FromDate,format(a.ToDate,'short date') as ToDate,a.taken,iif(isnull(b.wo_ho),0,b.wo_ho)  as WO_H from " & strMyResult & " a left outer join " & strMyWO_HO & " b on (a.id=b.id and a.employee_id=b.employee_id and a.leave_id=b.leave_id) order by a.Row_Num,a.leave_id,format(a.FromDate,'short date')"

                InitializeDataAdapter(dbAccess_sqlcmd, "ACCESS")
                ' This is the second table in the DataSet; "LeaveTaken" was filled before the
                ' update loop, so it holds the day values as they were before fn_WO_HO adjusted
                ' them.
                AccessDataAdapter.Fill(oDataSet, "Emp_Leave")


            Catch ex As Exception

                MsgBox(ex.Message)
            Finally
                If dBaccess_sqlOraTransaction IsNot Nothing Then
                    dBaccess_sqlOraTransaction.Rollback()
                End If
                ' As in the summary function, the caller's employee table name goes to Drop_Table
                ' on success and on failure alike.
                Call Drop_Table(strConstring, Emp_TableNm)

            End Try
        End Using

        ' Returns whichever tables were filled, which may be none if the connection or an early
        ' statement failed.
        Return (oDataSet)


    End Function


End Module
