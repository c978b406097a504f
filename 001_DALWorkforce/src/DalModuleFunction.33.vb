' Builds an attendance report for a date range and returns it as the "Present_Absent" table of a
' DataSet, read from an Access database over OLE DB. Inside one transaction, a SELECT INTO copies
' matching employees, with their branch, department, designation, company, grade, card and punch
' date, into a randomly named table. It does this by joining finalday_attendance with the table
' the caller names. That table is then read back, sorted by date and by a padded employee code,
' and the transaction is rolled back.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Data.Common
Imports Oracle.DataAccess.Client
Imports System.String

Partial Module DalModuleFunction
    ''' <summary>
    ''' strWorkStatus picks the filter: "PRESENT", "ONDUTY", or any other value. Errors go to a
    ''' message box, and the DataSet is returned empty or partly filled.
    ''' </summary>
    Public Function MySP_PresentAbsent(ByVal connectionString As String, ByVal strTableName As String, ByVal dtpFrom As DateTime, ByVal dtTo As DateTime, ByVal strWorkStatus As String, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim tmpDs As New DataSet
        Dim mainTable As String = strTableName
        Dim ActualTableName As String
        ' Moves dtTo to 23:59:59 of its day, so a To date at midnight still includes every punch
        ' on that last day.
        dtTo = dtTo.AddHours(23).AddMinutes(59).AddSeconds(59)
        ' Create_RandomTableName plus the "_DailyAtt" suffix gives the SELECT INTO target for this
        ' call.
        ActualTableName = Create_RandomTableName() & "_DailyAtt"
        Using AccessOleDbConnection As New OleDbConnection(connectionString)
            Dim oledbtr As OleDbTransaction = Nothing
            Dim AccessOleDbCommand As New OleDbCommand
            Try
                AccessOleDbConnection.Open()
                ' Because the work runs in a transaction, the rollback below discards the table
                ' that the SELECT INTO creates.
                oledbtr = AccessOleDbConnection.BeginTransaction
                AccessOleDbCommand.Connection = AccessOleDbConnection
                AccessOleDbCommand.Transaction = oledbtr
                ' OLE DB binds parameters by position, so these two must stay in the same order as
                ' @dtFrom and @dtTill in the SQL text.
                AccessOleDbCommand.Parameters.Add("@dtFrom", OleDbType.Date, 16).Value = dtpFrom
                AccessOleDbCommand.Parameters.Add("@dtTill", OleDbType.Date, 16).Value = dtTo
                ' PRESENT keeps two kinds of rows. The first is work_id 1005 with tot_min of zero
                ' or more. The second is any work_id other than 1006 with positive minutes and a
                ' day_status that is not 'Full Day'.
                If strWorkStatus = "PRESENT" Then
                    AccessOleDbCommand.CommandText = "select distinct a.employee_id,a.Employee_Code as [Employee Code], trim(a.employee_fname) + ' ' + trim(iif(isnull(a.employee_lname),'',a.employee_lname)) as [Employee Name],f.name as [Branch], g.name as [Department], h.name as  [Designation],a.machine_no as [Machine No],i.company_nm as [Company Name], j.name as Grade,a.card_no as [Card No], att_month as Punch_Date into " & ActualTableName & "  from ((((((employees a inner join branch_master f on a.branch_id=f.id) inner join emp_common_master g on (a.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on(a.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on a.comp_id=i.id) inner join emp_common_master j on a.grade_id=j.id)  inner join finalday_attendance b on a.employee_id=b.emp_id) inner join " & mainTable & " c on a.employee_id=c.emp_id   where (att_month between Cdate(@dtFrom)and Cdate(@dtTill))  and ((tot_min>=0 and work_id=1005) or (tot_min>0 and work_id<>1006 and trim(day_status)<>'Full Day')) order by att_month"
                ElseIf strWorkStatus = "ONDUTY" Then
                    ' ONDUTY keeps only rows with work_id 1006.
                    AccessOleDbCommand.CommandText = "select distinct a.employee_id,a.Employee_Code as [Employee Code], trim(a.employee_fname) + ' ' + trim(iif(isnull(a.employee_lname),'',a.employee_lname)) as [Employee Name],f.name as [Branch], g.name as [Department], h.name as  [Designation],a.machine_no as [Machine No],i.company_nm as [Company Name], j.name as Grade,a.card_no as [Card No], att_month as Punch_Date into " & ActualTableName & "  from ((((((employees a inner join branch_master f on a.branch_id=f.id) inner join emp_common_master g on (a.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (a.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on a.comp_id=i.id )inner join emp_common_master j on a.grade_id=j.id)  inner join finalday_attendance b on a.employee_id=b.emp_id) inner join " & mainTable & " c on a.employee_id=c.emp_id  where (att_month between Cdate(@dtFrom)and Cdate(@dtTill)) and (work_id=1006) order by  att_month,a.Employee_Code"
                Else
                    ' Any other status keeps rows with work_id 1004 and a day_status of 'Full
                    ' Day'.
                    AccessOleDbCommand.CommandText = "select distinct a.employee_id,a.Employee_Code as [Employee Code], trim(a.employee_fname) + ' ' + trim(iif(isnull(a.employee_lname),'',a.employee_lname)) as [Employee Name],f.name as  [Branch], g.name as  [Department], h.name as  [Designation],a.machine_no as [Machine No],i.company_nm as [Company Name], j.name as Grade,a.card_no as [Card No], att_month as Punch_Date into " & ActualTableName & " from ((((((employees a inner join branch_master f on a.branch_id=f.id) inner join emp_common_master g on (a.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (a.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on a.comp_id=i.id) inner join emp_common_master j on a.grade_id=j.id)  inner join finalday_attendance b on a.employee_id=b.emp_id) inner join " & mainTable & " c on a.employee_id=c.emp_id  where (att_month between Cdate(@dtFrom)and Cdate(@dtTill))  and (work_id=1004 and trim(day_status)='Full Day')  order by att_month,a.Employee_Code"
                End If
                ' Creates and fills the named table in one statement.
                AccessOleDbCommand.ExecuteNonQuery()
                ' Numeric codes are left-padded with zeros to 49 characters so that text order
                ' matches number order: "7" becomes ...0007 and sorts before ...0012. Non-numeric
                ' codes sort as trimmed text. The row_num column holds the same key.
                AccessOleDbCommand.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') + [employee code],49),trim([employee code])) as row_num from " & ActualTableName & " order by Punch_Date,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') + [employee code],49),trim([employee code]))"
                ' Sets up the shared AccessDataAdapter with this command, and the next line fills
                ' the DataSet from it.
                InitializeDataAdapter(AccessOleDbCommand, "ACCESS")
                AccessDataAdapter.Fill(tmpDs, "Present_Absent")
                ' The rows are already held in tmpDs, so rolling back removes the named table.
                oledbtr.Rollback()
            Catch ex As Exception
                ' Rolls back only if BeginTransaction was reached.
                If oledbtr IsNot Nothing Then oledbtr.Rollback()
                MsgBox(ex.Message)
            Finally
                ' Runs on both success and failure, using strConstring and the table name passed
                ' in by the caller.
                Drop_Table(strConstring, strTableName)
            End Try
        End Using
        Return tmpDs
    End Function
End Module
