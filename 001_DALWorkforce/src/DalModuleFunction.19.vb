' Builds a per-employee, per-leave-type, per-month leave report for one leave year from an Access
' database over OleDb, and returns it as a DataSet. The caller's employee table is copied, each
' leave entry is expanded into one row per day, and each day's weight is adjusted through
' fn_WO_HO. The days are then grouped by employee, leave type and month, and filler rows from
' emp_leave cover the months with no leave. That grid is joined to employee details, and Tag picks
' which view fills the Emp_Leave table. Every step shares one connection, one transaction and one
' command, and the staging table names carry from step to step.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client
Imports System.Globalization


Partial Module DalModuleFunction

#Region "sp_Leave_Detail_Matrix Procedure"
    ' sp_Leave_Detail_Matrix Procedure Used For LEAVE DETAIL
    Public Function sp_Leave_Detail_Matrix(ByVal connectionString As String, ByVal dt_Start As Date, ByVal dt_End As Date, ByVal leave_id As String, _
    ByVal Emp_TableNm As String, ByVal Tag As String, Optional ByVal strDbType As String = "ACCESS") As DataSet
        ' The returned DataSet holds MyTaken (the per-day rows as first read) and, for a
        ' recognised Tag, Emp_Leave.
        Dim ds As New DataSet
        ' Each staging table is named by Create_RandomTableName plus a role suffix. The pipeline
        ' reads them in order: EmpTable, TempTBNum, LeavePeriodyearly, DateTable, FinalResult,
        ' Result, Final, View, MatrixResult, then Table1 and Table2 for BALANCE.
        Dim EmpTable As String = Create_RandomTableName() & "_Emp"
        Dim EmpLeaveTable As String = Create_RandomTableName() & "_EmpLeave"
        Dim LeavePeriodyearly As Object = Create_RandomTableName() & "_leave_period_yearly"
        Dim DateTable As String = Create_RandomTableName() & "_DateTable"
        Dim TempTBNum As String = Create_RandomTableName() & "_TempTBNum"
        Dim FinalResult_yearly As String = Create_RandomTableName() & "_FinalResult_yearly"
        Dim ctc As String = Create_RandomTableName() & "_ctc"
        Dim ctc_yearly As String = Create_RandomTableName() & "_ctc_yearly"
        Dim result_yearly As String = Create_RandomTableName() & "_result_yearly"
        Dim PreviousTaken As String = Create_RandomTableName() & "_PreviousTaken"
        Dim Result As String = Create_RandomTableName() & "_Result"
        Dim FinalPreviousTaken As String = Create_RandomTableName() & "_FinalPreviousTaken"

        Dim View As String = Create_RandomTableName() & "_view"
        Dim Final As String = Create_RandomTableName() & "_final"
        Dim FinalResult As String = Create_RandomTableName() & "_FinalResult"
        Dim MatrixResult As String = Create_RandomTableName() & "_MatrixResult"
        Dim Table1 As String = Create_RandomTableName() & "_table1"
        Dim Table2 As String = Create_RandomTableName() & "_table2"
        Using con As New OleDbConnection(connectionString)
            Dim Cmd As New OleDbCommand
            Cmd.Connection = con
            Dim trn As OleDbTransaction
            Try
                con.Open()
                ' All statements below run through Cmd inside this transaction, so each one sees
                ' the staging tables that earlier statements created.
                trn = con.BeginTransaction
                Cmd.Connection = con
                Cmd.Transaction = trn
                ' OleDb binds parameters by position, not by name. Every query here that has a
                ' placeholder uses only @dt_Start, and so it receives the first parameter; a query
                ' that put another placeholder first would receive the wrong value.
                Cmd.Parameters.Add("@dt_Start", OleDbType.Date, 10).Value = dt_Start
                Cmd.Parameters.Add("@dt_End", OleDbType.Date, 10).Value = dt_End
                ' A working copy of the caller's employee table; later joins on its emp_id column
                ' limit the results to these employees.
                Cmd.CommandText = "select * into " & EmpTable & " from " & Emp_TableNm & ""
                Cmd.ExecuteNonQuery()
                Dim leaveIds As New List(Of String)
                If leave_id IsNot Nothing Then
                    For Each item As String In leave_id.Split(","c)
                        Dim itemId As Long
                        If Long.TryParse(item.Trim, itemId) Then leaveIds.Add(itemId.ToString)
                    Next
                End If
                ' Only items that parse as whole numbers reach the IN list, and any others are
                ' dropped silently. A null or all-invalid leave_id yields "in(null)", which matches nothing.
                If leaveIds.Count = 0 Then leaveIds.Add("null")
                Cmd.CommandText = "select id into " & EmpLeaveTable & " from  emp_common_master where id in(" & String.Join(",", leaveIds) & ")"
                Cmd.ExecuteNonQuery()
                ' The number table is rebuilt empty before Month_Calender fills it. Later queries
                ' use its values as day offsets starting at 0 and as month numbers 1 to 12, so it
                ' must hold both ranges.
                If TableExist(TempTBNum, con) = True Then
                    Cmd.CommandText = "DROP TABLE " & TempTBNum & ""
                    Cmd.ExecuteNonQuery()
                End If
                Cmd.CommandText = "create table  " & TempTBNum & "(num number)"
                Cmd.ExecuteNonQuery()
                Month_Calender(con, Cmd, dt_Start, dt_End, TempTBNum, "num", "N")
                ' For each listed employee, the leave year is the latest for_year whose calendar
                ' year matches dt_Start, and it ends one day before the same date a year later. A
                ' period starting on 1 April therefore runs to 31 March of the next year.
                Cmd.CommandText = "select a.employee_id,max(a.for_year) as dtStart,dateadd('d',-1,dateadd('yyyy',1,max(a.for_year))) as dtEnd into " + LeavePeriodyearly + " from emp_leave a inner join " + EmpTable + " b on (a.employee_id=b.emp_id and (year(a.for_year)=year(@dt_Start))) group by a.employee_id "
                Cmd.ExecuteNonQuery()
                ' Joins each leave entry to the offsets 0 through the day count, which gives one
                ' row per day. For example, a leave_from two days before leave_till matches 0, 1
                ' and 2, giving 3 rows. Full day counts 1, half day 0.5, 3/4 day 0.75 and any
                ' other status 0.25. No employee or date filter applies yet.
                Cmd.CommandText = "SELECT a.employee_id,a.leave_id,a.leave_status, dateadd('d',b.num,a.leave_from) as strdate,switch(leave_status ='full day',1,leave_status='half day',0.5,leave_status='3/4 day',0.75,true,0.25) as taken ,a.leave_from as FromDate, a.leave_till as ToDate into " & DateTable & _
                " FROM (emp_leave_entry AS a  inner join " & TempTBNum & " b on (b.num between 0 and datediff('d',a.leave_from,a.leave_till))) where a.leave_id<>1006 "
                Cmd.ExecuteNonQuery()
                ' The expanded rows have no key of their own, so the autonumber sno lets the loop
                ' below update each day row individually.
                Cmd.CommandText = "alter table " & DateTable & " add column sno autoincrement"
                Cmd.ExecuteNonQuery()
                Cmd.CommandText = "select * from " & DateTable & ""
                ' The rows are read into MyTaken before the update loop runs, so that table keeps
                ' the unadjusted taken values.
                InitializeDataAdapter(Cmd, "ACCESS")
                AccessDataAdapter.Fill(ds, "MyTaken")
                Dim d2 As New Date
                Dim d3 As Decimal
                For i As Integer = 0 To ds.Tables("MyTaken").Rows.Count - 1
                    d2 = CDate(ds.Tables("MyTaken").Rows(i).Item("strdate"))
                    d3 = Decimal.Parse(ds.Tables("MyTaken").Rows(i).Item("taken"))
                    Dim empid As Integer = Integer.Parse(ds.Tables("MyTaken").Rows(i).Item("employee_id"))
                    Dim sno As Integer = Integer.Parse(ds.Tables("MyTaken").Rows(i).Item("sno"))
                    ' Invariant formatting makes fn_WO_HO's result a dot-decimal literal such as
                    ' 0.5, so the SQL stays valid under comma-decimal cultures. One UPDATE runs
                    ' for each day row.
                    Cmd.CommandText = "update " & DateTable & " set taken = " & fn_WO_HO(con, Cmd, empid, d2, d3, "ACCESS").ToString(CultureInfo.InvariantCulture) & " where sno =" & sno.ToString
                    Cmd.ExecuteNonQuery()
                Next
                ' Sums the day weights per employee, leave type and month. year is taken from the
                ' leave-year start, not from the day itself, so with an April start a February day
                ' is reported under the start year with CMonth 2. A missing opening counts as 0.
                Cmd.CommandText = "SELECT a.employee_id, datepart('m',a.strdate) AS [CMonth], format(a.strdate,'mmmm') AS CMonthName, year(d.dtStart) AS [year], a.leave_id, b.disp_name, iif(isnull(c.opening),0,c.opening) AS opening, sum(a.taken) AS taken, (IIf(isnull(c.opening),0,c.opening)-sum(a.taken)) AS balance into " & FinalResult & _
                " FROM (("
                Cmd.CommandText = Cmd.CommandText & DateTable & " AS a LEFT JOIN emp_common_master AS b ON a.leave_id=b.id) LEFT JOIN emp_leave AS c ON (c.leave_id=a.leave_id) AND (c.employee_id=a.employee_id)) LEFT JOIN "
                ' The WHERE on d drops day rows that have no leave period or fall outside it.
                ' balance is opening minus that month's taken alone: with opening 12, March taken
                ' 2 gives balance 10, and April taken 1 gives balance 11.
                Cmd.CommandText = Cmd.CommandText & LeavePeriodyearly & " AS d ON (year(c.for_year)=year(d.dtStart)) AND (c.employee_id=d.employee_id) WHERE a.strdate between d.dtStart and d.dtEnd GROUP BY a.employee_id, a.leave_id, b.disp_name, c.opening, datepart('m',a.strdate), format(a.strdate,'mmmm'), datepart('yyyy',a.strdate), year(d.dtStart)"
                Cmd.ExecuteNonQuery()
                Cmd.CommandText = "alter table " & FinalResult & " add column sno autoincrement"
                Cmd.ExecuteNonQuery()
                ' Cross joins months 1 to 12 with every emp_leave row, so each leave record yields
                ' 12 candidate filler rows that carry its columns.
                Cmd.CommandText = "SELECT * into " & Result & "   FROM [SELECT num as CMonth ,switch(num=1,'January',num=2,'February',num=3 ,'March',num=4,'April',num=5,'May',num=6,'June',num=7,'July',num=8,'August',num=9,'September',num=10,'October',num=11,'November',num=12,'December') as CMonthName from " & TempTBNum & " where num >0 and num<13]. AS Month_Table, emp_leave"
                Cmd.ExecuteNonQuery()
                Cmd.CommandText = "alter table " & Result & " add column sno autoincrement"
                Cmd.ExecuteNonQuery()
                ' Removes filler rows for any employee, leave type, year and month that already
                ' has real taken rows, so each month appears only once in the union below.
                Cmd.CommandText = "DELETE from " & Result & " where sno in(Select a.sno FROM " & Result & _
                " AS a, " & FinalResult & " AS b WHERE ((year(a.for_year)=b.year) And (a.leave_id=b.leave_id) And (a.employee_id=b.employee_id) And (a.CMonth=b.CMonth)))"
                Cmd.ExecuteNonQuery()
                ' Filler rows enter with taken 0 and emp_leave's own balance. Real rows keep their
                ' computed values.
                Cmd.CommandText = "select * into " & Final & " from (select employee_id,[CMonth],[CMonthName],YEAR(for_year)as[year],leave_id,opening,0 as taken,balance from " & Result & " union all select employee_id,[CMonth],[CMonthName],[year],leave_id,opening,taken,balance from " & FinalResult & ")"
                Cmd.ExecuteNonQuery()
                ' Employees appear only if they match every inner join (branch, department,
                ' designation, category, company). Row_num left-pads numeric codes with zeros to
                ' 49 characters so text order follows numeric order, for example 7 sorts before
                ' 12. Non-numeric codes sort as trimmed text.
                Cmd.CommandText = "select  distinct  trim(a.employee_code) as  [Employee Code],clng(a.card_no) as  [Card No], (trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name], iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname)) as  [Father Name], trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(f.name)  as [Category], Format(a.birth_date,'Short Date')  as [Birth Date], Format(a.join_date,'Short Date') as  [Joining Date], trim(a.gender) as [EMP Gender], iif(isnull(a.employment_type),' ',trim(a.employment_type))  as [Employment Type],Format(a.left_date,'dd/MM/yyyy') as  [Left Date],clng(iif(isnull(a.is_active),0,a.is_active)) as is_active,a.comp_id,a.employee_id,i.company_nm as [Company Name] ,a.machine_no as [Machine No],iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   as Row_num into " & View & " From ((((employees  a  inner join branch_master   b on   a.branch_id = b.id ) inner join emp_common_master   c on  (a.department_id = c.id and c.tag_type = 'department' ))  inner join emp_common_master   d  on  (a.designation_id = d.id and d.tag_type='designation') ) inner join  category_master_tra   f  on  a.category_id=f.id) inner join  company_detail i on a.comp_id=i.id Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc"
                Cmd.ExecuteNonQuery()
                ' Attaches employee details to each month row; rows whose employee is missing from
                ' View drop out.
                Cmd.CommandText = "SELECT b.[Employee Code], b.[Card No], b.[Employee Name], b.Branch, b.[Father Name], b.Department,b.Designation,b.[Machine No],b.[Company Name], b.Category, b.[Birth Date], b.[Joining Date], b.[EMP Gender], b.[Employment Type], b.[Left Date], b.is_active, b.comp_id, b.employee_id, b.Row_num, a.CMonth, a.CMonthName, a.year, a.leave_id,c.disp_name, a.opening, a.taken, a.balance into " & MatrixResult & " FROM (" & View & " AS b INNER JOIN " & Final & " AS a ON b.employee_id = a.employee_id) left  join emp_common_master c on a.leave_id = c.id  order by a.employee_id,a.leave_id"
                Cmd.ExecuteNonQuery()
                ' A null Tag throws here, and the Catch below handles it. An unrecognised Tag
                ' leaves the DataSet without an Emp_Leave table.
                Dim flag As String = Tag.ToUpper
                Select Case flag
                    Case "OPENING"
                        ' OPENING returns the opening figure under the column name taken, one row
                        ' per month, for the leave year starting in dt_Start's year.
                        Cmd.CommandText = " select r.[Employee Code],r.[Employee Name] ,r.Branch ,r.Department ,r.Designation ,r.[Machine No] ,r.[Company Name],iif(isnumeric(trim(r.[employee code]))=True, right(String(49,'0') + r.[Employee Code],49),trim(r.[employee code])) as row_num,r.employee_id,r.CMonth as  CMonth ,r.CMonthName as  CMonthName ,r.year  ,r.leave_id ,r.disp_name ,r.opening as taken from " & MatrixResult & " r inner join " & EmpTable & " e on r.employee_id = e.emp_id  where  r.year=year(@dt_Start) order by  iif(isnumeric(trim(r.[employee code]))=True, right(String(49,'0') + r.[Employee Code],49),trim(r.[employee code])),r.year,r.CMonth,r.leave_id"
                        InitializeDataAdapter(Cmd, "ACCESS")
                        AccessDataAdapter.Fill(ds, "Emp_Leave")
                        ' The month columns are renamed to Month and MonthName, as they are for
                        ' TAKEN.
                        ds.Tables("Emp_Leave").Columns("CMonth").ColumnName = "Month"
                        ds.Tables("Emp_Leave").Columns("CMonthName").ColumnName = "MonthName"
                    Case "TAKENYEAR"
                        ' TAKENYEAR sums taken over all months for each employee and leave type,
                        ' so it has no month columns.
                        Cmd.CommandText = "select r.[Employee Code],r.[Employee Name] ,r.Branch ,r.Department ,r.Designation ,r.[Machine No] ,r.[Company Name],iif(isnumeric(trim(r.[employee code]))=True, right(String(49,'0') + r.[Employee Code],49),trim(r.[employee code])) as row_num,r.employee_id,r.year  ,r.leave_id ,r.disp_name ,sum(r.taken) as taken  from " & MatrixResult & " r inner join " & EmpTable & " e on r.employee_id = e.emp_id where  year =year(@dt_Start)group by r.[Employee Code],r.[Employee Name] ,r.Branch ,r.Department ,r.Designation ,r.[Machine No] ,r.[Company Name],r.employee_id,r.year,r.leave_id,r.disp_name order by iif(isnumeric(trim(r.[employee code]))=True, right(String(49,'0') + r.[Employee Code],49),trim(r.[employee code]))"
                        InitializeDataAdapter(Cmd, "ACCESS")
                        AccessDataAdapter.Fill(ds, "Emp_Leave")
                    Case "TAKEN"
                        ' TAKEN returns each month's taken, ordered by padded code, year, month
                        ' and leave type.
                        Cmd.CommandText = "select r.[Employee Code],r.[Employee Name] ,r.Branch ,r.Department ,r.Designation ,r.[Machine No] ,r.[Company Name],iif(isnumeric(trim(r.[employee code]))=True, right(String(49,'0') + r.[Employee Code],49),trim(r.[employee code])) as row_num,r.employee_id,r.CMonth as  CMonth ,r.CMonthName as  CMonthName ,r.year  ,r.leave_id ,r.disp_name ,r.taken as taken from " & MatrixResult & " r inner join " & EmpTable & " e on r.employee_id = e.emp_id  where  r.year=year(@dt_Start) order by iif(isnumeric(trim(r.[employee code]))=True, right(String(49,'0') + r.[Employee Code],49),trim(r.[employee code])),r.year,r.CMonth,r.leave_id"
                        InitializeDataAdapter(Cmd, "ACCESS")
                        AccessDataAdapter.Fill(ds, "Emp_Leave")
                        ds.Tables("Emp_Leave").Columns("CMonth").ColumnName = "Month"
                        ds.Tables("Emp_Leave").Columns("CMonthName").ColumnName = "MonthName"
                    Case "BALANCE"
                        ' One row per employee, leave type and opening. taken and balance start as
                        ' formatted zeros and are filled in by the two updates below.
                        Cmd.CommandText = " select r.[Employee Code],r.[Employee Name] ,r.Branch ,r.Department ,r.Designation ,r.[Machine No] ,r.[Company Name] ,r.employee_id,r.year  ,r.leave_id ,r.disp_name ,r.opening as opening,format(0,'standard') as taken,format(0,'standard') as balance into " & Table1 & " from " & MatrixResult & " r inner join " & EmpTable & " e on r.employee_id = e.emp_id  where  r.year=year(@dt_Start)group by r.[Employee Code],r.[Employee Name] ,r.Branch ,r.Department ,r.Designation ,r.[Machine No] ,r.[Company Name],r.employee_id,r.year,r.leave_id,r.disp_name,r.opening order by r.employee_id,r.year,r.leave_id"
                        Cmd.ExecuteNonQuery()
                        ' The year's total taken per employee and leave type, used to fill Table1.
                        Cmd.CommandText = "select r.[Employee Code],r.[Employee Name] ,r.Branch ,r.Department ,r.Designation ,r.[Machine No] ,r.[Company Name] ,r.employee_id,r.year  ,r.leave_id ,r.disp_name ,sum(r.taken) as taken into " & Table2 & "  from " & MatrixResult & " r inner join " & EmpTable & " e on r.employee_id = e.emp_id where  year =year(@dt_Start)group by r.[Employee Code],r.[Employee Name] ,r.Branch ,r.Department ,r.Designation ,r.[Machine No] ,r.[Company Name],r.employee_id,r.year,r.leave_id,r.disp_name"
                        Cmd.ExecuteNonQuery()
                        ' balance receives the summed taken from Table2; rows without a match keep
                        ' their starting zero.
                        Cmd.CommandText = "update  " & Table1 & " t1  inner join " & Table2 & " t2 on (t1.employee_id = t2.employee_id and t1.leave_id=t2.leave_id and t1.year =t2.year ) set t1.balance  = t2.taken"
                        Cmd.ExecuteNonQuery()
                        ' taken becomes opening minus the value now held in balance. With opening
                        ' 12 and a summed taken of 5, taken ends as 7 and balance as 5.
                        Cmd.CommandText = "update " & Table1 & " set taken  = (opening -balance)"
                        Cmd.ExecuteNonQuery()
                        Cmd.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') + [Employee Code],49),trim([employee code])) as row_num from " & Table1 & " order by iif(isnumeric(trim([employee code]))=True, right(String(49,'0') + [Employee Code],49),trim([employee code]))"
                        InitializeDataAdapter(Cmd, "ACCESS")
                        AccessDataAdapter.Fill(ds, "Emp_Leave")

                End Select

            Catch ex As Exception
                ' Errors are shown in a message box and are not rethrown, so the caller gets
                ' whatever tables were filled before the failure.
                MsgBox(ex.Message)
            Finally
                ' Rollback runs after success as well as failure, undoing the transaction's
                ' writes. The DataSet was already filled, so the result is unaffected.
                If trn IsNot Nothing Then trn.Rollback()
                ' The caller's employee table is dropped through strConstring after every call, so
                ' each call needs a freshly prepared table.
                Drop_Table(strConstring, Emp_TableNm)
            End Try
        End Using
        ' The returned DataSet is never null, but after an error or an unknown Tag it may lack
        ' Emp_Leave.
        Return ds
    End Function
#End Region

End Module
