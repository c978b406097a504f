' Data-access routines over an OLE DB database for employee records, written in Access SQL.
' Sp_Delete_Employee removes one employee and that employee's rows from related tables in a single
' transaction, but only when the employee has no working-master rows outside a given month and
' year. Filter_Employee_Punch builds a query listing employees active in a date range, optionally
' limited by a user's permissions. It fills a DataSet through the module-level adapter, which
' InitializeDataAdapter must set up before the fill. Both methods handle failure by rolling back
' and returning a default result instead of throwing.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client

Partial Module DalModuleFunction
    Public strConstring As String
    ''' <summary>
    ''' One adapter shared by the whole module. Each "ACCESS" call to InitializeDataAdapter replaces
    ''' it, and Filter_Employee_Punch reads it right after that call.
    ''' </summary>
    Private AccessDataAdapter As OleDbDataAdapter

    ''' <summary>
    ''' The type string is compared trimmed and upper-cased, so " access " counts as "ACCESS". "SQL"
    ''' returns without touching the adapter, and any other value leaves the previous adapter in
    ''' place.
    ''' </summary>
    Public Sub InitializeDataAdapter(ByVal cmd As OleDbCommand, Optional ByVal strDbtype As String = "ACCESS")
        Try
            If strDbtype.Trim.ToUpper = "SQL" Then
                Exit Sub
            ElseIf (strDbtype.Trim.ToUpper = "ACCESS") Then
                AccessDataAdapter = New OleDbDataAdapter
                AccessDataAdapter.SelectCommand = cmd
                Exit Sub

            End If
        Catch sqlex As SqlException
            ' Each rethrow keeps the message and inner exception but drops the original exception
            ' object. Exception types other than these three pass through unwrapped.
            Throw New Exception(sqlex.Message, sqlex.InnerException)
        Catch orcex As OracleException
            Throw New Exception(orcex.Message, orcex.InnerException)
        Catch accessex As OleDbException
            Throw New Exception(accessex.Message, accessex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Creates a typed, sized parameter on the command and sets its value in one expression.
    ''' </summary>
    Private Sub AddParameter(ByVal AccessCommand As OleDbCommand, ByVal Name As String, ByVal Type As OleDbType, ByVal Size As Integer, ByVal Value As Object)
        Try
            AccessCommand.Parameters.Add(Name, Type, Size).Value = Value
        Catch accessex As OleDbException
            Throw New Exception(accessex.Message, accessex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only after every delete has committed. It returns False when the month/year
    ''' check blocks the delete, and also when any step fails.
    ''' </summary>
    Public Function Sp_Delete_Employee(ByVal connectionString As String, ByVal Master_Id As Integer, ByVal _Month As Integer, ByVal _Year As Integer) As Boolean
        Using conn As New OleDbConnection(connectionString)
            Dim cmd As New OleDbCommand
            Dim tran As OleDbTransaction
            Try
                conn.Open()
                tran = conn.BeginTransaction
                cmd.Connection = conn
                cmd.Transaction = tran
                ' Counts this employee's working-master rows whose month or whose year
                ' differs from the given ones. Any such row blocks the delete. The numbers are
                ' concatenated into the SQL as integers, so no quoting is needed.
                cmd.CommandText = "select count(*) from emp_working_master where (month(month_date)<>" & _Month.ToString & " or year(month_date)<>" & _Year.ToString & ") and employee_id=" & Master_Id.ToString & ""
                ' For example, if the employee has rows only for month 3 of year Y and is called
                ' with 3 and Y, the count is 0. One row for month 4 makes it 1.
                Dim count As Integer = cmd.ExecuteScalar
                ' All the deletes below run on the same transaction, so a failure in any of them
                ' undoes the earlier ones in the catch block.
                If count = 0 Then
                    cmd.CommandText = "delete from finalday_attendance where emp_id=" & Master_Id.ToString & "  "
                    cmd.ExecuteNonQuery()

                    cmd.CommandText = "delete from tran_dailyattrec where emp_id=" & Master_Id.ToString & " "
                    cmd.ExecuteNonQuery()

                    cmd.CommandText = "delete from mst_dailyattrec where emp_id=" & Master_Id.ToString & " "
                    cmd.ExecuteNonQuery()

                    cmd.CommandText = "delete from emp_working_master where employee_id=" & Master_Id.ToString & ""
                    cmd.ExecuteNonQuery()

                    cmd.CommandText = "delete from emp_working_tra where employee_id=" & Master_Id.ToString & "  "
                    cmd.ExecuteNonQuery()

                    cmd.CommandText = "delete from emp_leave_entry where employee_id=" & Master_Id.ToString & "  "
                    cmd.ExecuteNonQuery()

                    cmd.CommandText = "delete from emp_leave where employee_id=" & Master_Id.ToString & "  "
                    cmd.ExecuteNonQuery()


                    cmd.CommandText = "delete from emp_shift_schedule where employee_id=" & Master_Id.ToString & " "
                    cmd.ExecuteNonQuery()

                    cmd.CommandText = "delete from qualification where employee_id=" & Master_Id.ToString & ""
                    cmd.ExecuteNonQuery()

                    cmd.CommandText = "delete from experience where employee_id=" & Master_Id.ToString & "  "
                    cmd.ExecuteNonQuery()

                    cmd.CommandText = "delete from emp_allowance_master where employee_id=" & Master_Id.ToString & ""
                    cmd.ExecuteNonQuery()

                    cmd.CommandText = "delete from emp_allowance_tra where employee_id=" & Master_Id.ToString & "  "
                    cmd.ExecuteNonQuery()

                    ' Only the image rows tagged as the employee photo are removed. Other images
                    ' for the same emp_id stay.
                    cmd.CommandText = "delete from tbl_image where emp_id=" & Master_Id.ToString & " and img_tag='Employee_Photo' "
                    cmd.ExecuteNonQuery()

                    cmd.CommandText = "delete from employees where employee_id=" & Master_Id.ToString & "  "
                    cmd.ExecuteNonQuery()

                    ' This runs after the employees row is gone, but it is still inside the same
                    ' uncommitted transaction.
                    cmd.CommandText = "delete from Tran_DeviceAttRec where emp_id=" & Master_Id.ToString & "  "
                    cmd.ExecuteNonQuery()

                    tran.Commit()
                    Return True
                Else
                    ' The rollback ends the transaction even though nothing has been changed yet.
                    tran.Rollback()
                    Return False
                End If

            Catch ex As Exception
                ' The exception is not rethrown. Control leaves the Using block without a Return,
                ' so the function yields False, the Boolean default.
                If tran IsNot Nothing Then tran.Rollback()

            End Try
        End Using
    End Function

    ''' <summary>
    ''' Only intRepType 0 builds and runs a query. Any other value commits the empty transaction and
    ''' returns an empty DataSet.
    ''' </summary>
    Public Function Filter_Employee_Punch(ByVal connectionString As String, Optional ByVal _user_id As Integer = 0, Optional ByVal dt_Start As Date = Nothing, Optional ByVal dt_End As Date = Nothing, Optional ByVal intRepType As Integer = 0, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim Ds_Employee As New DataSet

        Using conn As New OleDbConnection(connectionString)
            Dim cmd As New OleDbCommand
            Dim tran As OleDbTransaction

            cmd.Connection = conn
            Try
                conn.Open()
                tran = conn.BeginTransaction
                cmd.Connection = conn
                cmd.Transaction = tran
                Dim dateseparator As String = GetDateSeparator()
                ' Builds a day-month-year string joined by the separator that GetDateSeparator
                ' returns. It is compared to the formatted left date in the WHERE clause.
                Dim dtstr As String = "01" & dateseparator & "01" & dateseparator & "1900"
                If intRepType = 0 Then


                    ' User ids above 1 add five joins to user_app_permission. Those joins keep
                    ' only employees whose company, branch, department, designation and category
                    ' each have a permission row for that user. Ids 0 and 1 take the unrestricted
                    ' query below.
                    If _user_id > 1 Then
                        ' Row_Num pads numeric codes with zeros to 49 characters so that text
                        ' ordering matches numeric order. For example, "7" becomes 48 zeros then
                        ' "7", which sorts before the padded "12". Non-numeric codes sort as their
                        ' trimmed text.
                        cmd.CommandText = "select distinct  trim(a.employee_code) as  [Employee Code],clng(a.card_no) as  [Card_No], (trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name],trim(a.gender) as [EMP Gender], trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(f.name)  as [Category],  Format(a.join_date,'Short Date') as  [Joining Date],Format(a.left_date,'dd/MM/yyyy') as  [Left Date],a.machine_no,a.employee_id,a.branch_id,a.department_id ,a.comp_id" & _
                                          ", iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))  as Row_Num " & _
                                          "  From ((((((((employees  a  inner join branch_master   b on   a.branch_id = b.id ) inner join emp_common_master   c on  (a.department_id = c.id and c.tag_type = 'department' )) " & _
                                          " inner join emp_common_master   d  on  (a.designation_id = d.id and d.tag_type='designation') ) inner join  category_master_tra   f  on  a.category_id=f.id) " & _
                                          " inner join user_app_permission g on (g.master_id = a.comp_id and g.userid = " & _user_id & " and g.master_tag='company'))" & _
                                          "inner join user_app_permission h on (h.master_id = a.branch_id and h.userid =  " & _user_id & "  and h.master_tag='branch')) inner join user_app_permission i on (i.master_id = a.department_id and i.userid =  " & _user_id & "  and i.master_tag='department' )) inner join user_app_permission j on (j.master_id = a.designation_id and j.userid =  " & _user_id & "  and j.master_tag='designation' )) inner join user_app_permission k on (k.master_id = a.category_id and k.userid =  " & _user_id & "  and k.master_tag='CATEGORY')  where  ((format(a.Left_date,'dd/mm/yyyy')='" & dtstr & "' or  cdate(a.left_date) >=cdate('" & dt_Start & "')) and cdate([join_date])<=cdate('" & dt_End & "') )  Order By iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))"

                    Else
                        ' Same columns, filter and ordering as the permission query, minus the
                        ' user_app_permission joins. The dates go into the SQL as their string
                        ' form and are parsed back by cdate.
                        cmd.CommandText = "select distinct  trim(a.employee_code) as  [Employee Code],clng(a.card_no) as  [Card_No], (trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name],trim(a.gender) as [EMP Gender], trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(f.name)  as [Category],  Format(a.join_date,'Short Date') as  [Joining Date],Format(a.left_date,'dd/MM/yyyy') as  [Left Date],a.machine_no,a.employee_id,a.branch_id,a.department_id ,a.comp_id" & _
                                          ", iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))  as Row_Num " & _
                                          "  From (((employees  a  inner join branch_master   b on   a.branch_id = b.id ) inner join emp_common_master   c on  (a.department_id = c.id and c.tag_type = 'department' )) " & _
                                          " inner join emp_common_master   d  on  (a.designation_id = d.id and d.tag_type='designation') ) inner join  category_master_tra   f  on  a.category_id=f.id  where  ((format(a.Left_date,'dd/mm/yyyy')='" & dtstr & "' or  cdate(a.left_date) >=cdate('" & dt_Start & "')) and cdate([join_date])<=cdate('" & dt_End & "') )  Order By iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))"

                    End If

                    ' This must precede Fill, because Fill uses the module adapter this call
                    ' creates around cmd and its transaction. The result lands in a table named
                    ' "Attendance_info".
                    InitializeDataAdapter(cmd, "ACCESS")
                    AccessDataAdapter.Fill(Ds_Employee, "Attendance_info")
                End If

                ' The transaction wraps only a read, so the commit changes no data.
                tran.Commit()
                Return Ds_Employee
            Catch ex As Exception
                ' The exception is swallowed. Execution continues to the final Return, so callers
                ' get whatever the DataSet holds, possibly no tables.
                If tran IsNot Nothing Then tran.Rollback()
            End Try
        End Using
        Return Ds_Employee
    End Function
End Module
