' Builds a leave report from an Access database over OleDb for one date range and returns it as a
' DataSet. sp_Leave_Previous copies the caller's employee table into scratch tables and expands
' each leave entry into one row per calendar day, weighted by leave status. It then sums usage per
' employee and leave type, and joins employee master data and opening balances. The "YEARLY" tag
' yields one summary table; any other tag also works out leave taken earlier in the same leave
' year. ToNumericIdList and QuoteAccessTableName make the caller's id list and table name fit to
' paste into that SQL.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports Oracle.DataAccess
Imports Oracle.DataAccess.Client
Imports System.Data.Common
Imports System.Resources
Imports System.Globalization

Partial Module DalModuleFunction

#Region "Report"

    ''' <summary>
    ''' All work runs on one connection and one transaction, through a single shared OleDbCommand.
    ''' Each step writes a SELECT INTO table that the next step reads, so the statements must run in
    ''' the order shown. Result tables are added to the returned DataSet under fixed names that
    ''' depend on the branch taken. strDbType does not affect which SQL runs.
    ''' </summary>
    Function sp_Leave_Previous(ByVal connectionString As String, ByVal dt_Start As Date, ByVal dt_End As Date, ByVal leave_id As String, ByVal Emp_TableNm As String, ByVal Tag As String, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim lst As New DataSet
        ' A missing Tag is treated as empty, which sends the call down the non-yearly branch
        ' below.
        If Tag Is Nothing Then Tag = ""
        ' Each scratch table gets a name from Create_RandomTableName plus a fixed suffix, and the
        ' SQL built below refers to them only through these variables.
        Dim strtbl_emp As String = Create_RandomTableName() & "_Emp"
        Dim strtbl_empLeave As String = Create_RandomTableName() & "_EmpLeave"
        Dim strtbl_leave_period_yearly As String = Create_RandomTableName() & "_leave_period_yearly"
        Dim strtbl_DateTable As String = Create_RandomTableName() & "_DateTable"
        Dim strtbl_tempNum As String = Create_RandomTableName() & "_TempTBNum"
        Dim strtbl_Result_FinalResult_yearly As String = Create_RandomTableName() & "_FinalResult_yearly"
        Dim strtbl_ctc As String = Create_RandomTableName() & "_ctc"
        Dim strtbl_ctc_yearly As String = Create_RandomTableName() & "_ctc_yearly"
        Dim strtbl_result_yearly As String = Create_RandomTableName() & "_result_yearly"
        Dim strtbl_PreviousTaken As String = Create_RandomTableName() & "_PreviousTaken"
        Dim strtbl_Result As String = Create_RandomTableName() & "_Result"
        Dim strtbl_FinalPreviousTaken As String = Create_RandomTableName() & "_FinalPreviousTaken"
        Dim view1 As String = Create_RandomTableName() & "_view"
        Using ActiveCon As New OleDb.OleDbConnection(connectionString)
            Dim comm As New OleDbCommand
            comm.Connection = ActiveCon
            Dim trns As OleDbTransaction = Nothing
            Try
                ActiveCon.Open()
                ' Every statement below is attached to this transaction. The Finally block rolls
                ' it back, so nothing written through comm is committed, while rows already copied
                ' into lst stay in memory.
                trns = ActiveCon.BeginTransaction()
                comm.Connection = ActiveCon
                comm.Transaction = trns

                ' These two parameters are added once and stay on comm for every later command,
                ' including those whose text does not use them.
                comm.Parameters.Add("@dt_Start", OleDbType.Date, 10).Value = dt_Start
                comm.Parameters.Add("@dt_End", OleDbType.Date, 10).Value = dt_End
                ' QuoteAccessTableName throws ArgumentException for an empty name or one
                ' containing brackets, before any SQL runs.
                comm.CommandText = " select * into " & strtbl_emp & " from " & QuoteAccessTableName(Emp_TableNm) & ""
                comm.ExecuteNonQuery()
                ' The leave id list is rebuilt by ToNumericIdList, so only parsed integers reach
                ' this IN clause. A non-numeric entry throws before the statement executes.
                comm.CommandText = "select id into " & strtbl_empLeave & " from  emp_common_master where id in(" & ToNumericIdList(leave_id) & ")"
                comm.ExecuteNonQuery()
                ' Removes any existing table with this name so the CREATE TABLE that follows does
                ' not fail.
                If TableExist(strtbl_tempNum, ActiveCon) Then
                    comm.CommandText = "DROP TABLE " & strtbl_tempNum & ""
                    comm.ExecuteNonQuery()
                End If
                comm.CommandText = "" & "create table  " & strtbl_tempNum & "(num number)" & ""
                comm.ExecuteNonQuery()
                ' The later joins treat num as a day offset from leave_from, so this table must
                ' hold every offset from 0 up to the longest leave span. Days beyond the largest
                ' num present are simply not produced.
                Month_Calender(ActiveCon, comm, New Date(Date.Now.Date.Year, 1, 1), New Date(Date.Now.Date.Year, 12, 31), strtbl_tempNum, "num", "N")
                ' The comparison ignores case, so "yearly" and "Yearly" also select this branch.
                ' Every other value, including empty, goes to the Else branch.
                If Tag.ToUpper = "YEARLY" Then
                    ' Finds one leave period per employee: the latest for_year whose calendar year
                    ' matches dt_Start's year, ending one day short of a year later. For example,
                    ' a for_year of 1 April of year Y gives dtEnd of 31 March of Y+1.
                    comm.CommandText = "select " &
                                "a.employee_id,max(a.for_year) as dtStart,dateadd('d',-1,dateadd('yyyy',1,max(a.for_year))) as dtEnd " &
                                "into " & strtbl_leave_period_yearly & " from emp_leave a inner join " & strtbl_emp & " b on (a.employee_id=b.emp_id and (year(a.for_year)=year(@dt_Start))) " &
                                "group by a.employee_id "
                    comm.ExecuteNonQuery()
                    ' Expands each leave entry into one row per day by joining offsets
                    ' 0..datediff. For example, a leave from the 10th to the 12th gives offsets 0,
                    ' 1 and 2, so three rows. Each day counts 1 for "full day", 0.5 for "half
                    ' day", 0.75 for "3/4 day" and 0.25 for any other status. Entries with
                    ' leave_id 1006 are excluded. An entry is kept when either its start or its
                    ' end lies in the range, so single expanded days can fall outside it.
                    comm.CommandText = "SELECT" &
                    " a.employee_id,a.leave_id,a.leave_status," &
                    " dateadd('d',b.num,a.leave_from) as strdate," &
                    "switch(leave_status ='full day',1,leave_status='half day',0.5,leave_status='3/4 day',0.75,true,0.25) as taken ,a.leave_from as FromDate, a.leave_till as ToDate" &
                    " into " & strtbl_DateTable & " FROM (emp_leave_entry AS a " & _
                    " inner join " & strtbl_tempNum & " b on (b.num between 0 and datediff('d',a.leave_from,a.leave_till))) where a.leave_id<>1006 and " & _
                    "( (a.leave_from between cdate(@dt_Start) and cdate(@dt_End)) or (a.leave_till between cdate(@dt_Start) and cdate(@dt_End) ) )" & ""

                    comm.ExecuteNonQuery()


                    ' An autonumber is added because employee and date together need not be
                    ' unique. The per-day update below needs one key per expanded row.
                    comm.CommandText = "alter table " & strtbl_DateTable & " add column sno autoincrement"
                    comm.ExecuteNonQuery()
                    comm.CommandText = "select * from " & strtbl_DateTable & ""
                    InitializeDataAdapter(comm, "ACCESS")
                    AccessDataAdapter.Fill(lst, "MyTaken")

                    Dim dttDateTable As Date
                    Dim emp_id, i, sno As Integer
                    Dim taken As Decimal
                    ' Each expanded day's weight is passed to fn_WO_HO together with the employee
                    ' and date, and its result overwrites taken for that one row.
                    For i = 0 To lst.Tables("MyTaken").Rows.Count - 1
                        dttDateTable = lst.Tables("MyTaken").Rows(i).Item("strdate")
                        taken = Decimal.Parse(lst.Tables("MyTaken").Rows(i).Item("taken"))
                        emp_id = Integer.Parse(lst.Tables("MyTaken").Rows(i).Item("employee_id"))
                        sno = Integer.Parse(lst.Tables("MyTaken").Rows(i).Item("sno"))
                        ' The value is written with InvariantCulture so the SQL always gets a
                        ' decimal point, whatever the machine's culture.
                        comm.CommandText = "update " & strtbl_DateTable & " set taken = " & _
                                           fn_WO_HO(ActiveCon, comm, emp_id, dttDateTable, taken, "ACCESS").ToString(CultureInfo.InvariantCulture) & _
                                           " where sno =" & sno.ToString()
                        comm.ExecuteNonQuery()
                    Next
                    ' Builds an employee master table from inner joins, so an employee lacking a
                    ' branch, department, designation, category or company row is left out.
                    ' Row_num left-pads numeric codes with zeros to 49 characters so text sorting
                    ' follows numeric order. For example, "7" sorts before "12". Non-numeric codes
                    ' sort as trimmed text.
                    comm.CommandText = "select  distinct " & " trim(a.employee_code)" & " as " & " [Employee Code]" & ",clng(a.card_no)" & " as " & " [Card No]" & ", (trim(a.employee_fname) " _
                              & " & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname)))" & " as " & " [Employee Name]" & ", " & _
                              "iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname))" & " as " & " [Father Name]" & ", " _
                              & "trim(b.name)" & " as " & " [Branch]" & ",trim(c.name)" & " as " & " [Department]" & ", " _
                             & "trim(d.name)" & " as " & " [Designation]" & ", trim(f.name) " & " as [Category], Format(a.birth_date,'Short Date') " & " as " & "[Birth Date]" _
                              & ", Format(a.join_date,'Short Date')" & " as " & " [Joining Date]" & ", trim(a.gender)" & " as [EMP Gender]" & ", " _
                              & "iif(isnull(a.employment_type),' ',trim(a.employment_type)) " & " as " & "[Employment Type]" & ",Format(a.left_date,'dd/MM/yyyy')" & " as " & " [Left Date]" & ",clng(iif(isnull(a.is_active),0,a.is_active)) as is_active,a.comp_id,a.employee_id,i.company_nm as [Company Name] ,a.machine_no as [Machine No]," & "iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))  " & " as " & "Row_num" & " into " & view1 & " From ((((employees " & " a " & " inner join branch_master  " & " b on  " & " a.branch_id" & " = b.id" & " ) inner join emp_common_master  " & " c on " & " (a.department_id" & " = c.id and c.tag_type = 'department'" & " ))  inner join emp_common_master  " & " d " & " on " & " (a.designation_id = d.id and d.tag_type='designation') ) inner join " & " category_master_tra  " & " f " & " on " & " a.category_id=f.id) inner join " & " company_detail i on a.comp_id=i.id " & "Order By " & " iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))  " & " asc"
                    comm.ExecuteNonQuery()
                    ' Sums the adjusted daily weights per employee and leave type and subtracts
                    ' them from opening, which defaults to 0 when no emp_leave row matches. Rows
                    ' whose day lies outside the employee's period are removed by the WHERE, as
                    ' are rows with no period at all, because BETWEEN on Null is not true. This
                    ' also keeps only the emp_leave row whose for_year falls in the period year.
                    comm.CommandText = "SELECT " & "b.[Employee Code], b.[Employee Name], b.Branch, b.Department, b.Category, b.Designation, b.[Company Name],b.[Machine No] ,a.employee_id, a.leave_id," & _
                        " iif(isnull(c.opening ),0,c.opening) as opening,sum(a.taken) as taken,cdbl(0.00) as [Leave EnCash] , " & _
                        "(iif(isnull(c.opening),0,c.opening) - sum(a.taken)) as balance" & " into " & strtbl_Result_FinalResult_yearly & "" & _
                                    "   FROM ((" & strtbl_DateTable & " AS a LEFT JOIN " & view1 & " AS b ON a.employee_id = b.employee_id) " & _
                        "left join emp_leave c on (c.leave_id =  a.leave_id and c.employee_id = a.employee_id)) " & _
                        "left join " & strtbl_leave_period_yearly & " d on (c.employee_id=d.employee_id and year(c.for_year)=year(d.dtStart))" & " " & _
                                    "where a.strdate between d.dtStart and d.dtEnd " & _
                        "group by b.[Employee Code], b.[Employee Name], b.Branch, b.Department, b.Category, b.Designation, b.[Company Name], a.employee_id, a.leave_id,c.opening,b.[Machine No]" & _
                                  ""
                    comm.ExecuteNonQuery()

                    ' Adds, for every employee in the result, each leave type held in emp_leave
                    ' but not used in the range. These rows get taken 0 and the stored balance,
                    ' and are appended to the used types.
                    comm.CommandText = "select * into " & strtbl_ctc & " from ( " & _
                                    "select a.employee_id , a.leave_id ,a.opening ,cdbl(0.00) as taken,cdbl(0.00) as [Leave EnCash] ,a.balance   " & _
                                    "from emp_leave a inner join " & strtbl_Result_FinalResult_yearly & " b  " & _
                                    "on a.employee_id =b.employee_id where a.leave_id not in (select distinct leave_id from " & strtbl_Result_FinalResult_yearly & " c where c.employee_id = a.employee_id ) " & _
                                    "group by a.employee_id ,a.leave_id ,a.opening ,a.balance " & _
                                    "union all " & _
                                    "select b.employee_id ,b.leave_id ,b.opening ,b.taken,b.[Leave EnCash],b.balance from " & strtbl_Result_FinalResult_yearly & " b)"
                    comm.ExecuteNonQuery()
                    ' The inner join above yields one copy of each unused type for every result
                    ' row of that employee. Grouping on every column collapses those copies.
                    comm.CommandText = "select employee_id ,leave_id ,opening ,taken ,[Leave EnCash] ,balance into " & strtbl_ctc_yearly & " from " & strtbl_ctc & " " & _
                                       "group by employee_id ,leave_id ,opening ,taken ,[Leave EnCash] ,balance "
                    comm.ExecuteNonQuery()

                    ' Adds the display name and employee details. The join to the summary is on
                    ' employee alone, so rows repeat once per leave type that employee used. They
                    ' are collapsed by the final grouping. previous taken starts at 0 and rn is
                    ' fixed at 1.
                    comm.CommandText = "select b.[Employee Code],b.[Employee Name] ,b.Branch ,b.Department ,b.Designation ,b.[Machine No] ,b.[Company Name] ,a.employee_id ,a.leave_id ,c.disp_name ,a.opening,cdbl(0.00) as [previous taken] ,a.taken ,a.[Leave EnCash] ,a.balance ,1 AS rn" & _
                   " into " & strtbl_result_yearly & " from (" & strtbl_ctc_yearly & " a left  join " & strtbl_Result_FinalResult_yearly & " b on a.employee_id =b.employee_id) left join emp_common_master c on c.id =a.leave_id  order by a.employee_id,a.leave_id "
                    comm.ExecuteNonQuery()
                    comm.CommandText = "update " & strtbl_result_yearly & "  set [previous taken] = 0 "
                    comm.ExecuteNonQuery()
                    ' Recomputes balance from opening and taken, replacing the stored balance that
                    ' unused leave types carried over from emp_leave.
                    comm.CommandText = "update " & strtbl_result_yearly & " set balance = (opening-taken) "
                    comm.ExecuteNonQuery()
                    ' Grouping on all columns removes the duplicate rows produced by the
                    ' employee-only join before the result is read into "Master_info".
                    comm.CommandText = "SELECT a.[Employee Code], a.[Employee Name], a.Branch, a.Department, a.Designation, a.[Machine No], a.[Company Name], a.employee_id, a.leave_id, a.disp_name, a.opening, a.[previous taken], a.taken, a.[Leave EnCash], a.balance, a.rn" & _
                   " FROM " & strtbl_result_yearly & " AS a group by  a.[Employee Code], a.[Employee Name], a.Branch, a.Department, a.Designation, a.[Machine No], a.[Company Name], a.employee_id, a.leave_id, a.disp_name, a.opening, a.[previous taken], a.taken, a.[Leave EnCash], a.balance, a.rn"
                    InitializeDataAdapter(comm, "ACCESS")
                    AccessDataAdapter.Fill(lst, "Master_info")

                    ' Returning here still runs the Finally block, so the rollback and table drop
                    ' happen after lst is fully filled.
                    Return lst
                Else
                    ' Same period rule as the yearly branch. This table is also read back into the
                    ' DataSet and used later to trim earlier usage.
                    comm.CommandText = "select " &
                    "a.employee_id,max(a.for_year) as dtStart,dateadd('d',-1,dateadd('yyyy',1,max(a.for_year))) as dtEnd " &
                    "into " & strtbl_leave_period_yearly & " from emp_leave a inner join " & strtbl_emp & " b on (a.employee_id=b.emp_id and (year(a.for_year)=year(@dt_Start))) " &
                    "group by a.employee_id "
                    comm.ExecuteNonQuery()


                    comm.CommandText = "select * from " & strtbl_leave_period_yearly & ""

                    InitializeDataAdapter(comm, "ACCESS")
                    ' The period table and the employee copy are returned as "leave_period_yearly"
                    ' and "EMP" along with the report.
                    AccessDataAdapter.Fill(lst, "leave_period_yearly")

                    comm.CommandText = "select * from " & strtbl_emp & ""

                    InitializeDataAdapter(comm, "ACCESS")
                    AccessDataAdapter.Fill(lst, "EMP")


                    ' Same day expansion and weighting as the yearly branch, limited to entries
                    ' touching the report range.
                    comm.CommandText = "SELECT" &
                    " a.employee_id,a.leave_id,a.leave_status," &
                    " dateadd('d',b.num,a.leave_from) as strdate," &
                    "switch(leave_status ='full day',1,leave_status='half day',0.5,leave_status='3/4 day',0.75,true,0.25) as taken ,a.leave_from as FromDate, a.leave_till as ToDate" &
                    " into " & strtbl_DateTable & " FROM (emp_leave_entry AS a " & _
                    " inner join " & strtbl_tempNum & " b on (b.num between 0 and datediff('d',a.leave_from,a.leave_till))) where a.leave_id<>1006 and " & _
                    "( (a.leave_from between cdate(@dt_Start) and cdate(@dt_End)) or (a.leave_till between cdate(@dt_Start) and cdate(@dt_End) ) )" & ""

                    comm.ExecuteNonQuery()

                    comm.CommandText = "alter table " & strtbl_DateTable & " add column sno autoincrement"
                    comm.ExecuteNonQuery()

                    comm.CommandText = "select * from " & strtbl_DateTable & ""
                    InitializeDataAdapter(comm, "ACCESS")
                    AccessDataAdapter.Fill(lst, "MyTaken")

                    Dim dttDateTable As Date
                    Dim emp_id, i, sno As Integer
                    Dim taken As Decimal
                    For i = 0 To lst.Tables("MyTaken").Rows.Count - 1
                        dttDateTable = lst.Tables("MyTaken").Rows(i).Item("strdate")
                        taken = Decimal.Parse(lst.Tables("MyTaken").Rows(i).Item("taken"))
                        emp_id = Integer.Parse(lst.Tables("MyTaken").Rows(i).Item("employee_id"))
                        sno = Integer.Parse(lst.Tables("MyTaken").Rows(i).Item("sno"))
                        comm.CommandText = "update " & strtbl_DateTable & " set taken = " & _
                                           fn_WO_HO(ActiveCon, comm, emp_id, dttDateTable, taken, "ACCESS").ToString(CultureInfo.InvariantCulture) & _
                                           " where sno =" & sno.ToString()
                        comm.ExecuteNonQuery()
                    Next

                    comm.CommandText = "select  distinct " & " trim(a.employee_code)" & " as " & " [Employee Code]" & ",clng(a.card_no)" & " as " & " [Card No]" & ", (trim(a.employee_fname) " _
                              & " & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname)))" & " as " & " [Employee Name]" & ", " & _
                              "iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname))" & " as " & " [Father Name]" & ", " _
                              & "trim(b.name)" & " as " & " [Branch]" & ",trim(c.name)" & " as " & " [Department]" & ", " _
                             & "trim(d.name)" & " as " & " [Designation]" & ", trim(f.name) " & " as [Category], Format(a.birth_date,'Short Date') " & " as " & "[Birth Date]" _
                              & ", Format(a.join_date,'Short Date')" & " as " & " [Joining Date]" & ", trim(a.gender)" & " as [EMP Gender]" & ", " _
                              & "iif(isnull(a.employment_type),' ',trim(a.employment_type)) " & " as " & "[Employment Type]" & ",Format(a.left_date,'dd/MM/yyyy')" & " as " & " [Left Date]" & ",clng(iif(isnull(a.is_active),0,a.is_active)) as is_active,a.comp_id,a.employee_id,i.company_nm as [Company Name] ,trim(a.machine_no) as [Machine No]," & "iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))  " & " as " & "Row_num" & " into " & view1 & " From ((((employees " & " a " & " inner join branch_master  " & " b on  " & " a.branch_id" & " = b.id" & " ) inner join emp_common_master  " & " c on " & " (a.department_id" & " = c.id and c.tag_type = 'department'" & " ))  inner join emp_common_master  " & " d " & " on " & " (a.designation_id = d.id and d.tag_type='designation') ) inner join " & " category_master_tra  " & " f " & " on " & " a.category_id=f.id) inner join " & " company_detail i on a.comp_id=i.id " & "Order By " & " iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))  " & " asc"
                    comm.ExecuteNonQuery()

                    ' Same in-period summary as the yearly branch. Its rows feed the unused-type
                    ' merge and the final result below.
                    comm.CommandText = "SELECT " & "b.[Employee Code], b.[Employee Name], b.Branch, b.Department, b.Category, b.Designation, b.[Company Name],b.[Machine No] ,a.employee_id, a.leave_id ," & _
                       "iif(isnull(c.opening ),0,c.opening) as opening,sum(a.taken) as taken,cdbl(0.00) as [Leave EnCash] , " & _
                       "(iif(isnull(c.opening),0,c.opening) - sum(a.taken)) as balance" & " into " & strtbl_Result_FinalResult_yearly & "" & _
                     "   FROM ((" & strtbl_DateTable & " AS a LEFT JOIN " & view1 & " AS b ON a.employee_id = b.employee_id) " & _
                       "left join emp_leave c on (c.leave_id =  a.leave_id and c.employee_id = a.employee_id)) " & _
                       "left join " & strtbl_leave_period_yearly & " d on (c.employee_id=d.employee_id and year(c.for_year)=year(d.dtStart))" & " " & _
                     "where a.strdate between d.dtStart and d.dtEnd " & _
                       "group by b.[Employee Code], b.[Employee Name], b.Branch, b.Department, b.Category, b.Designation, b.[Company Name], a.employee_id, a.leave_id,c.opening,b.[Machine No]" & _
                                 ""
                    comm.ExecuteNonQuery()

                    comm.CommandText = "select * into " & strtbl_ctc & " from ( " & _
                                    "select a.employee_id , a.leave_id ,a.opening ,cdbl(0.00) as taken,cdbl(0.00) as [Leave EnCash] ,a.balance   " & _
                                    "from emp_leave a inner join " & strtbl_Result_FinalResult_yearly & " b  " & _
                                    "on a.employee_id =b.employee_id where a.leave_id not in (select distinct leave_id from " & strtbl_Result_FinalResult_yearly & " c where c.employee_id = a.employee_id ) " & _
                                    "group by a.employee_id ,a.leave_id ,a.opening ,a.balance " & _
                                    "union all " & _
                                    "select b.employee_id ,b.leave_id ,b.opening ,b.taken,b.[Leave EnCash],b.balance from " & strtbl_Result_FinalResult_yearly & " b)"
                    comm.ExecuteNonQuery()
                    comm.CommandText = "select employee_id ,leave_id ,opening ,taken ,[Leave EnCash] ,balance into " & strtbl_ctc_yearly & " from " & strtbl_ctc & " " & _
                                       "group by employee_id ,leave_id ,opening ,taken ,[Leave EnCash] ,balance "
                    comm.ExecuteNonQuery()
                    comm.CommandText = "select b.[Employee Code],b.[Employee Name] ,b.Branch ,b.Department ,b.Designation ,b.[Machine No] ,b.[Company Name] ,a.employee_id ,a.leave_id ,c.disp_name ,a.opening, cdbl(0.00) as [previous taken] ,a.taken ,a.[Leave EnCash] ,a.balance ,1 AS rn" & _
                 " into " & strtbl_result_yearly & " from (" & strtbl_ctc_yearly & " a left  join " & strtbl_Result_FinalResult_yearly & " b on a.employee_id =b.employee_id) left join emp_common_master c on c.id =a.leave_id  order by a.employee_id,a.leave_id "
                    comm.ExecuteNonQuery()
                    ' Unlike the yearly branch, the deduplicated rows are stored in a table, so
                    ' previous taken and balance can be updated in place.
                    comm.CommandText = "SELECT a.[Employee Code], a.[Employee Name], a.Branch, a.Department, a.Designation, a.[Machine No], a.[Company Name], a.employee_id, a.leave_id, a.disp_name, a.opening, a.[previous taken], a.taken, a.[Leave EnCash], a.balance, a.rn" & _
                   " into " & strtbl_Result & " FROM " & strtbl_result_yearly & " AS a group by  a.[Employee Code], a.[Employee Name], a.Branch, a.Department, a.Designation, a.[Machine No], a.[Company Name], a.employee_id, a.leave_id, a.disp_name, a.opening, a.[previous taken], a.taken, a.[Leave EnCash], a.balance, a.rn"
                    comm.ExecuteNonQuery()

                    ' Expands every leave entry except leave_id 1006 with no date filter. The
                    ' deletes below keep only days inside the employee's period that fall before
                    ' dt_Start.
                    comm.CommandText = "SELECT a.employee_id,a.leave_id,a.leave_status," & _
                   " dateadd('d',b.num,a.leave_from) as strdate," & _
                   "switch(leave_status ='full day',1,leave_status='half day',0.5,leave_status='3/4 day',0.75,true,0.25) as taken ,a.leave_from as FromDate, a.leave_till as ToDate" & _
                   " into " & strtbl_PreviousTaken & " FROM (emp_leave_entry AS a " & _
                   " inner join " & strtbl_tempNum & " b on (b.num between 0 and datediff('d',a.leave_from,a.leave_till))) where a.leave_id<>1006 " & ""
                    comm.ExecuteNonQuery()

                    ' Gives each expanded row a key for the per-day update, for the same reason as
                    ' the range table above.
                    comm.CommandText = "alter table " & strtbl_PreviousTaken & " add column sno autoincrement"
                    comm.ExecuteNonQuery()


                    comm.CommandText = "select * from " & strtbl_PreviousTaken & ""
                    InitializeDataAdapter(comm, "ACCESS")
                    AccessDataAdapter.Fill(lst, "PreviousTaken")

                    ' Applies the same fn_WO_HO adjustment to every day before any trimming, so
                    ' both previous and current usage are weighted the same way.
                    For i = 0 To lst.Tables("PreviousTaken").Rows.Count - 1
                        dttDateTable = lst.Tables("PreviousTaken").Rows(i).Item("strdate")
                        taken = Decimal.Parse(lst.Tables("PreviousTaken").Rows(i).Item("taken"))
                        emp_id = Integer.Parse(lst.Tables("PreviousTaken").Rows(i).Item("employee_id"))
                        sno = Integer.Parse(lst.Tables("PreviousTaken").Rows(i).Item("sno"))
                        comm.CommandText = "update " & strtbl_PreviousTaken & " set taken = " & _
                                          fn_WO_HO(ActiveCon, comm, emp_id, dttDateTable, taken, "ACCESS").ToString(CultureInfo.InvariantCulture) & _
                                          " where sno =" & sno.ToString()
                        comm.ExecuteNonQuery()
                    Next
                    ' Removes days already counted as taken in the report range.
                    comm.CommandText = "delete from " & strtbl_PreviousTaken & " where cdate(strdate) between cdate(@dt_Start) and cdate(@dt_End)"
                    comm.ExecuteNonQuery()

                    ' Removes days earlier than the employee's period start. Employees with no
                    ' period row keep all their days here, but only rows matching an existing
                    ' result row are used later.
                    comm.CommandText = "delete  from " & strtbl_PreviousTaken & " a where a.employee_id in (select employee_id from  " & strtbl_leave_period_yearly & " b where  cdate(a.strdate)<cdate(b.dtStart) )"
                    comm.ExecuteNonQuery()
                    ' Removes days after the range. What remains lies between the period start and
                    ' the day before dt_Start.
                    comm.CommandText = "delete from " & strtbl_PreviousTaken & " where cdate(strdate) >cdate(@dt_End) "
                    comm.ExecuteNonQuery()


                    ' Totals earlier usage per employee and leave type so each result row is
                    ' matched by at most one row.
                    comm.CommandText = "select employee_id,leave_id, sum(taken) as taken into " & strtbl_FinalPreviousTaken & " from " & strtbl_PreviousTaken & "  group by employee_id,leave_id"
                    comm.ExecuteNonQuery()
                    ' Writes the earlier total into the matching result row. Rows with no earlier
                    ' usage keep the 0 they were created with.
                    comm.CommandText = "UPDATE " & strtbl_FinalPreviousTaken & " AS a INNER JOIN " & strtbl_Result & " AS b ON (a.leave_id = b.leave_id) AND (a.employee_id = b.employee_id) SET b.[previous taken] = [a].[taken];"
                    comm.ExecuteNonQuery()
                    ' For example, opening 12 with 3 taken earlier and 2 taken in range gives a
                    ' balance of 7.
                    comm.CommandText = "update " & strtbl_Result & " set balance = opening  -([previous taken] +taken )"

                    comm.ExecuteNonQuery()
                    ' Orders by the same zero-padded code as Row_num and then by leave type, so
                    ' each employee's leave types appear together in numeric code order.
                    comm.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') + [Employee Code],49),trim([employee code])) as row_num from " & strtbl_Result & " order by iif(isnumeric(trim([employee code]))=True, right(String(49,'0') + [Employee Code],49),trim([employee code])),leave_id"
                    InitializeDataAdapter(comm, "ACCESS")
                    AccessDataAdapter.Fill(lst, "Emp_Leave")
                    Return lst
                End If
            Catch ex As Exception
                ' On any failure the message is shown and execution falls through to the final
                ' Return. The caller then gets whatever tables were filled before the error.
                MsgBox(ex.Message)
            Finally
                ' trns is set only once BeginTransaction succeeds, so a failure to open the
                ' connection skips the rollback.
                If trns IsNot Nothing Then trns.Rollback()
                ' The caller's employee table is dropped on both success and failure, so callers
                ' cannot reuse it after this call.
                DalModuleFunction.Drop_Table(strConstring, Emp_TableNm)
            End Try
        End Using
        ' Reached only after an exception, since both branches return from inside the Try block.
        Return lst
    End Function

    ''' <summary>
    ''' Rewrites a comma-separated id list so it holds only integer literals. Each part is trimmed
    ''' and parsed as a Long, then formatted again, so " 12, 007" becomes "12,7". An empty part,
    ''' such as one from a trailing comma, or any non-integer text throws FormatException. A value
    ''' outside Long throws OverflowException.
    ''' </summary>
    Private Function ToNumericIdList(ByVal ids As String) As String
        Dim parts() As String = ids.Split(","c)
        For n As Integer = 0 To parts.Length - 1
            parts(n) = Long.Parse(parts(n).Trim(), NumberStyles.Integer, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture)
        Next
        Return String.Join(",", parts)
    End Function

    ''' <summary>
    ''' Brackets the name so table names with spaces can be used in Access SQL. For example, "Emp
    ''' Temp" becomes "[Emp Temp]".
    ''' </summary>
    Private Function QuoteAccessTableName(ByVal name As String) As String
        ' A bracket inside the name would end the quoted identifier early, so such names are
        ' refused along with empty ones.
        If String.IsNullOrEmpty(name) OrElse name.IndexOfAny(New Char() {"["c, "]"c}) >= 0 Then
            Throw New ArgumentException("Invalid table name.", "name")
        End If
        Return "[" & name & "]"
    End Function
#End Region
End Module
