' Data-access functions for an Access database through OleDb. The first records a device
' attendance punch for a card number and returns the employee's details with a photo; the others
' read form controls, permission grids, menus, form lists and a monthly salary summary. Each
' function opens its own connection and runs its queries through one OleDbCommand. For each query
' it changes the command text, calls InitializeDataAdapter and fills a named table in a new
' DataSet through AccessDataAdapter. Several build intermediate tables with SELECT INTO, using
' names from Create_RandomTableName, read them inside one transaction and then roll that
' transaction back.
Imports System.Data.OleDb

Partial Module DalModuleFunction

#Region " Application Download "

    ''' <summary>
    ''' This Function use for Device Attendance Punchin Data
    ''' </summary>
    ''' <param name="connectionString"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function sp_autodownloader_sb8(ByVal connectionString As String, ByVal cardno As String, ByVal att_punchRecDate As Date, Optional ByVal strDbType As String = "ACCESS") As DataSet
        ' Records one punch for a card and returns a DataSet with the tables filled along the way:
        ' Device, employee, Device_Info, User_Info, View_Employees, Result and tbl_Image. Result
        ' is the single summary row. The locals below start as placeholders ("NA", "0", "1"), and
        ' these stay in the insert and the result whenever a lookup finds no row.
        Dim emp_id As String
        Dim card_no As String
        Dim dev_id As String
        Dim dev_location As String
        Dim dev_direction As String
        Dim verify As String
        Dim comp_id As String
        Dim userid As Integer

        Dim Punch_time As String

        Dim ds As New DataSet

        Dim Pmonth As String
        Dim empcode As String
        Dim empname As String
        Dim Branch As String
        Dim Department As String
        Dim Designation As String
        Dim Email As String
        Dim Moblieno As String

        ' GetDateSeparator supplies the separator for the date text that the database's cdate
        ' parses later.
        Dim Datesp As String = GetDateSeparator()

        userid = 0

        Dev_id = "1"
        verify = "fp"
        emp_id = "0"
        comp_id = "0"
        dev_location = "1"
        dev_direction = "NA"
        empcode = "NA"
        card_no = "NA"
        empname = "NA"
        Branch = "NA"
        Department = "NA"
        Designation = "NA"
        Moblieno = "NA"
        Email = "NA"

        ' The date parts are not zero-padded and seconds are fixed at 00, so a punch at 9:05 gives
        ' the time part 9:5:00 after three spaces. Pmonth holds the date part only.
        Pmonth = att_punchRecDate.Year.ToString + Datesp + att_punchRecDate.Month.ToString + Datesp + att_punchRecDate.Day.ToString

        Punch_time = att_punchRecDate.Year.ToString + Datesp + att_punchRecDate.Month.ToString + Datesp + att_punchRecDate.Day.ToString + "   " + att_punchRecDate.Hour.ToString + ":" + att_punchRecDate.Minute.ToString + ":00"

        ' The lookups and the insert share one transaction on this connection.
        Using con As New OleDbConnection(connectionString)
            Dim cmd As New OleDbCommand
            Try
                con.Open()
                Dim transaction As OleDbTransaction
                transaction = con.BeginTransaction
                cmd.Connection = con
                cmd.Transaction = transaction

                ' An aggregate with no GROUP BY returns one row even when device_info is empty, so
                ' the check below passes and the default "1" is replaced whenever this query runs.
                ' VB names ignore case, so Dev_id and dev_id are one variable.
                cmd.CommandText = "select max(Dev_id) as dev_id  from device_info"
                InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(ds, "Device")
                If ds.Tables("Device").Rows.Count > 0 Then
                    Dev_id = ds.Tables("Device").Rows(0).Item("dev_id").ToString
                End If

                ' Quotes in the card number are doubled for the SQL literal. With no matching
                ' employee the ids stay "0", and that 0 is what the insert and the later lookups
                ' by employee id use.
                cmd.CommandText = ("select iif(isnull(employee_id),0,employee_id) as employee_id,iif(isnull(comp_id),0,comp_id) as comp_id from employees where card_no='" + cardno.ToString.Replace("'", "''") + "'")
                InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(ds, "employee")
                If ds.Tables("employee").Rows.Count > 0 Then
                    emp_id = ds.Tables("employee").Rows(0).Item("employee_id").ToString
                    comp_id = ds.Tables("employee").Rows(0).Item("comp_id").ToString
                End If
                ' Looks up the device whose Dev_Code equals the highest Dev_id found above, so the
                ' punch is attributed to that device.
                cmd.CommandText = "select iif(isnull(Dev_Location),1,Dev_Location) as Dev_Location ,trim(iif(isnull(Dev_Direction),'NA',Dev_Direction)) as Dev_Direction from Device_info where Dev_Code= '" + Dev_id.ToString + "'"
                InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(ds, "Device_Info")
                If ds.Tables("Device_Info").Rows.Count > 0 Then
                    dev_location = ds.Tables("Device_Info").Rows(0).Item("Dev_Location")
                    dev_direction = ds.Tables("Device_Info").Rows(0).Item("Dev_Direction")
                End If
                ' emp_id and comp_id go in unquoted, as numbers. Att_PunchDownDate is the
                ' database's current date, while Att_PunchRecDate and Punch_RawDate both take the
                ' punch time. Dev_Verify, Punch_Tag, Aprved_Tag and Apl_userid carry the fixed
                ' values set above.
                cmd.CommandText = "insert into Tran_DeviceAttRec(Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,comp_id,Dev_Direction,Apl_userid) values( cdate('" + Pmonth + "')," + emp_id + ",'" + cardno.ToString.Replace("'", "''") + "',cdate(format(date(),'short date')), cdate('" + Punch_time + "'),'" + Dev_id + "','" + dev_location + "', cdate('" + Punch_time + "'),'" + verify + "','Device','D'," + comp_id + ",'" + dev_direction + "'," & userid.ToString & ")"

                ' The row stays uncommitted until transaction.Commit at the end, and any later
                ' step that throws skips that Commit.
                cmd.ExecuteNonQuery()
                ' Contact details come through the employee's team row; without one, Email and
                ' Moblieno keep "NA".
                cmd.CommandText = "select   iif(isnull(b.user_emailid),'NA',b.user_emailid) as email,iif(isnull(b.mobile_no),'NA',b.mobile_no)as mobile_no from tbl_team a left join Login_info b on a.App_id = b.id where a.emp_id=" + emp_id.ToString + ""
                InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(ds, "User_Info")
                If ds.Tables("User_Info").Rows.Count > 0 Then
                    Email = ds.Tables("User_Info").Rows(0).Item("email").ToString
                    Moblieno = ds.Tables("User_Info").Rows(0).Item("mobile_no").ToString
                End If

                ' row_num left-pads numeric codes with zeros to 49 characters so they sort by
                ' value. "7" and "12" become ...07 and ...12, which puts 7 first, whereas plain
                ' text order would put "12" first.
                cmd.CommandText = "select a.employee_id ,trim(a.employee_code) as [Employee Code],a.card_no as [Card No]  ,trim(trim(a.employee_fname) +' ' +trim(iif(isnull(a.employee_lname),'',a.employee_lname))) as [Employee Name],trim(iif(isnull(c.name),'',c.name))  as Department,trim(iif(isnull(f.company_nm) ,'',f.company_nm)) as [Company Name] ,trim(iif(isnull(d.name),'',d.name)) as Designation ,b.name as Branch,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.employee_code,49),trim(a.employee_code)) as row_num from (((employees  a left join branch_master b  on a.branch_id =b.id )left join emp_common_master c on (a.department_id =c.id  and c.tag_type ='DEPARTMENT')) left join emp_common_master d on( a.designation_id =d.id  and d.tag_type ='DESIGNATION')) left join company_detail  f  on a.comp_id =f.id  where(a.employee_id = " + emp_id + ") order by iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.employee_code,49),trim(a.employee_code))"
                InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(ds, "View_Employees")
                If ds.Tables("View_Employees").Rows.Count > 0 Then
                    Empcode = ds.Tables("View_Employees").Rows(0).Item("Employee Code").ToString
                    empname = ds.Tables("View_Employees").Rows(0).Item("Employee Name").ToString
                    Branch = ds.Tables("View_Employees").Rows(0).Item("Branch").ToString
                    Department = ds.Tables("View_Employees").Rows(0).Item("Department").ToString
                    Designation = ds.Tables("View_Employees").Rows(0).Item("Designation").ToString
                End If
                ' A SELECT with no FROM returns exactly one row of these literals, so Result has
                ' the Rows(0) that the image assignment below writes to. Punch_Date is reformatted
                ' as day-month-year.
                cmd.CommandText = "select  '" + Empcode.Replace("'", "''") + "' as [Employee_Code],'" + cardno.Replace("'", "''") + "' as Card_no, '" + empname.Replace("'", "''") + "' as [Employee_Name], '" + Branch.Replace("'", "''") + "' as Branch, '" + Department.Replace("'", "''") + "'as Department,'" + Designation.Replace("'", "''") + "'as Designation, format(cdate('" + Pmonth + "'),'dd-mm-yyyy') as[Punch_Date],'" + Moblieno.Replace("'", "''") + "' as [mobile_no],'" + Email.Replace("'", "''") + "' as email "
                InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(ds, "Result")

                ' Emp_Image is added after the fill, as a text column whose default is "0x".
                ds.Tables("Result").Columns.Add("Emp_Image", GetType(System.String))
                ds.Tables("Result").Columns("Emp_Image").DefaultValue = "0x"

                ' A Null image becomes 0x in the query. When the employee has no photo row at all,
                ' the else branch sets "0x" instead.
                cmd.CommandText = "SELECT  iif( isnull(img_data),0x,img_data) as img FROM tbl_Image WHERE emp_id=" + emp_id + " and img_tag='Employee_Photo' "
                InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(ds, "tbl_Image")

                If ds.Tables("tbl_Image").Rows.Count > 0 Then
                    ' Only the first photo row is used. Its bytes go into the string column as
                    ' Latin-1 text, one character a byte, so Latin-1's GetBytes gives them back.
                    ds.Tables("Result").Rows(0).Item("Emp_Image") = System.Text.Encoding.GetEncoding(28591).GetString(ds.Tables("tbl_Image").Rows(0).Item(0))
                Else
                    ds.Tables("Result").Rows(0).Item("Emp_Image") = "0x"
                End If
                ' Reached only when every step above succeeded.
                transaction.Commit()

            Catch ex As Exception
                ' Errors are only shown, and the DataSet is returned with the tables filled up to
                ' the failure.
                MsgBox(ex.Message)
            Finally

            End Try
        End Using

        Return ds
    End Function

#End Region

#Region " User Access Function "
    ''' <summary>
    ''' Returns the controls of one form for a user as table User_info, each with a value. Rows
    ''' granted through the user's roles carry value_data or 0, and the form's remaining controls
    ''' are added with 0. No transaction is opened.
    ''' </summary>
    Public Function sp_GetControlByFormID(ByVal connectionString As String, ByVal formid As Integer, ByVal userid As Integer, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim ds As New DataSet
        Dim roleid As Integer = 0
        Using con As New OleDbConnection(connectionString)
            Dim cmd As New OleDbCommand
            Try
                con.Open()
                cmd.Connection = con
                ' Only the first role row is kept, and a user with no role leaves roleid at 0. The
                ' value is spliced as a literal into the NOT IN subquery below.
                cmd.CommandText = "select roleid from role_user_relation where userid=" + userid.ToString + ""
                InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(ds, "roleid")
                If ds.Tables("roleid").Rows.Count > 0 Then
                    roleid = Convert.ToInt32(ds.Tables("roleid").Rows(0).Item(0).ToString)
                End If
                ' user_access_master.userid is matched against role ids here. The second half
                ' joins controls on formID alone, so it lists every control of the form and then
                ' drops those the first role already configures. UNION removes duplicate rows
                ' across the two halves.
                cmd.CommandText = "select b.sno,c.formID,c.controlID,c.displayname,c.ctrName,c.ctrType,c.actionon,c.remarks,iif(isnull(b.value_data),0,b.value_data) as [value]  from (( role_user_relation a) left  join user_access_master b on a.roleid=b.userid) left  join form_control_master c on (c.formID=b.formID and c.controlID=b.controlID)   where a.userid=" + userid.ToString + "  and b.formID=" + formid.ToString + "  union  select b.sno,c.formID,c.controlID,c.displayname,c.ctrName,c.ctrType,c.actionon,c.remarks,0 as [value] from ((role_user_relation a) left  join user_access_master b on a.roleid=b.userid) left  join form_control_master c on c.formID=b.formID   where a.userid=" + userid.ToString + " and b.formID=" + formid.ToString + " and c.controlID not in(select controlID from user_access_master where userid=" + roleid.ToString + " and formID=" + formid.ToString + " )"
                InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(ds, "User_info")
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally

            End Try
        End Using
        Return ds
    End Function
    ''' <summary>
    ''' Builds a permission grid for a user, one row per form with 1 or 0 under New, Modify, View,
    ''' Delete and Export. Errors are swallowed, so the DataSet can come back without a User_info
    ''' table.
    ''' </summary>
    Public Function sp_GetPerMission(ByVal connectionString As String, ByVal userid As Integer, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim ds As New DataSet

        Using con As New OleDbConnection(connectionString)
            Dim cmd As New OleDbCommand
            Dim Tempcte As String
            Dim transaction As OleDbTransaction
            Try
                con.Open()
                transaction = con.BeginTransaction
                cmd.Connection = con
                cmd.Transaction = transaction
                ' A fresh name on each call gives the SELECT INTO below a new table to create.
                Tempcte = Create_RandomTableName() + "_Per"
                ' Lists every form with each of its controls. The user_access_master join adds no
                ' columns here; access is read again in the crosstab.
                cmd.CommandText = ("select a.sno,a.id as form_id,a.module_id,trim(a.ModuleType) as ModuleType ,trim(a.displayname) as Form_Name,trim(b.displayname) as permission_name,b.controlId  into " & Tempcte & " from  ((form_master a  left  join Form_Control_Master b on a.id=b.formID )left  join user_access_master c on (a.id=c.formID and c.userid=" + userid.ToString + " ) ) order by a.module_id,b.formid,b.controlid")
                cmd.ExecuteNonQuery()
                ' Crosstab with one row per form. The IN list fixes the columns New, Modify, View,
                ' Delete and Export even when a name is absent. A cell is 1 when the role's summed
                ' value_data is above 0, otherwise 0.
                cmd.CommandText = ("TRANSFORM iif(sum(c.value_data)>0,1,0) as permission     select a.sno,a.form_id,a.module_id,a.ModuleType,a.Form_Name from " & Tempcte & "  a left join user_access_master c on (a.controlId=c.controlId and a.form_id=c.formid and c.userid=" + userid.ToString + ") group by a.sno,a.form_id,a.module_id,a.ModuleType,a.Form_Name order by a.module_id,a.form_id PIVOT a.permission_name  IN (New,Modify,View,Delete,Export);")
                ' When a control has no access row, sum(value_data) is Null, and Null>0 is not
                ' true, so the cell is 0. Values 1 and 0 sum to 1 and give 1.
                InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(ds, "User_info")
                ' The transaction is rolled back, not committed, once the grid has been read.
                transaction.Rollback()

            Catch ex As Exception
                ' transaction is Nothing when Open or BeginTransaction failed, and the check skips
                ' Rollback in that case.
                If transaction IsNot Nothing Then transaction.Rollback()
            End Try
        End Using
        Return ds
    End Function
    ''' <summary>
    ''' Returns menu entries for a user: each child control of a module, with 1 when its form is
    ''' granted through one of the user's roles and 0 otherwise.
    ''' </summary>
    Public Function sp_GetMenuByUserID(ByVal connectionString As String, ByVal userid As Integer, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim ds As New DataSet
        Dim roleid As Integer = 0
        Dim rndtable As String = Create_RandomTableName() + "_TempCte"

        Using con As New OleDbConnection(connectionString)
            Dim cmd As New OleDbCommand
            Dim transaction As OleDbTransaction
            Try
                con.Open()
                transaction = con.BeginTransaction
                cmd.Connection = con
                cmd.Transaction = transaction

                ' Holds distinct module rows with a non-empty control name; a missing moduletype
                ' appears as 'na'.
                cmd.CommandText = "select distinct Trim(iif(isnull(moduletype),'na',moduletype)) as moduletype,Trim(modulectrname) as modulectrname,sno Into " + rndtable + "  from form_master where displayname <>'na' and modulectrname is not null and len(modulectrname)>0"
                cmd.ExecuteNonQuery()
                ' The first half marks with 0 every child control not reached through the user's
                ' roles, and the second half gives 1 to each granted one. Names are trimmed on
                ' both sides so padded values still match.
                cmd.CommandText = "select Trim(a.moduletype) as [module] ,Trim(a.modulectrname) as [controlName], Trim(b.childctrname) as childctrname ,0 as [value] from " + rndtable + " a left  join form_master b on a.modulectrname=b.modulectrname where childctrname not in (select Trim(a.childctrname) as childctrname from (form_master a left  join user_access_master b on a.id=b.formID) left  join role_user_relation c on c.roleid=b.userid where c.userid=" + userid.ToString + ")  union  select Trim(b.moduletype) as [module],Trim(b.modulectrname) as [controlName],Trim(b.childctrname) as childctrname ,1 as [value] from (user_access_master a left  join form_master b on a.formID=b.id) left outer join role_user_relation c on c.roleid=a.userid where c.userid=" + userid.ToString + ""
                InitializeDataAdapter(cmd, "ACCESS")

                AccessDataAdapter.Fill(ds, "User_info")
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                ' Rollback runs in Finally, so nothing done on this connection, the SELECT INTO
                ' included, is committed, whether or not the fill succeeded.
                If transaction IsNot Nothing Then transaction.Rollback()
            End Try
        End Using
        Return ds
    End Function
    ''' <summary>
    ''' Runs one of five fixed queries chosen by tag, matched case-insensitively through ToUpper,
    ''' and fills User_info. moduletype is a module name for GETFORMINMODULE and a form id for
    ''' GETFORMRIGHTS.
    ''' </summary>
    Public Function sp_GetUserAccessContro(ByVal connectionString As String, ByVal tag As String, ByVal moduletype As String, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim ds As New DataSet
        Dim roleid As Integer = 0
        Dim rndtable As String = Create_RandomTableName() + "_TempCte"

        Using con As New OleDbConnection(connectionString)
            Dim cmd As New OleDbCommand
            Try
                con.Open()
                cmd.Connection = con

                Select Case tag.ToUpper
                    Case "GETMODULEMASTER"
                        cmd.CommandText = "select  distinct Trim(iif(isnull(moduletype),'na',moduletype)) as moduletype,0 as chk,Trim([type]) as [type]  from form_master where moduletype<>'na' and id not in (26,36,37,48) order by Trim(iif(isnull(moduletype),'na',moduletype)) "
                    Case "GETFORMINMODULE"
                        ' Doubling quotes keeps a module name that contains an apostrophe inside
                        ' the literal.
                        cmd.CommandText = "select distinct Trim(displayname) as displayname ,0 as chk,Trim(frmname) as frmname ,id from form_master where moduletype='" + Replace(moduletype, "'", "''") + "' order by Trim(displayname) "
                    Case "FILLGLOBALFORMMASTER"
                        cmd.CommandText = "select *  from form_master"
                    Case "FILLGLOBALFORMCONTROLMASTER"
                        cmd.CommandText = "select * from form_control_master"
                    Case "GETFORMRIGHTS"
                        cmd.CommandText = "select 0 as chk, sno,formID,controlID,Trim(displayname) as displayname,Trim(ctrName) as ctrName,Trim(ctrType) as ctrType,Trim(actionon) as actionon from form_control_master where formID=? order by Trim(displayname) "
                        ' OleDb binds parameters by position, so "?" is only a label and the value
                        ' fills the single placeholder in formID=?.
                        cmd.Parameters.AddWithValue("?", moduletype)
                End Select


                ' Any other tag leaves CommandText empty, so the Fill throws and the message box
                ' shows the error.
                InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(ds, "User_info")
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally

            End Try
        End Using
        Return ds
    End Function
    ''' <summary>
    ''' Builds the same New/Modify/View/Delete/Export grid as sp_GetPerMission, but the permissions
    ''' come through the user's roles and each row also carries TreeNodeName.
    ''' </summary>
    Public Function MySp_UserAccessPermission(ByVal connectionString As String, ByVal userid As Integer, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim ds As New DataSet
        Using con As New OleDbConnection(connectionString)
            Dim cmd As New OleDbCommand
            Dim Tempcte As String
            Dim tempcte2 As String
            Dim transaction As OleDbTransaction
            Try
                con.Open()
                transaction = con.BeginTransaction
                cmd.Connection = con
                cmd.Transaction = transaction


                Tempcte = Create_RandomTableName() + "_GetRoleID"

                ' The first intermediate table holds the user's role ids, which the next query
                ' joins against user_access_master.userid.
                cmd.CommandText = ("select roleid,userid Into " & Tempcte & " from role_user_relation where userid=" + userid.ToString + " ")
                cmd.ExecuteNonQuery()

                tempcte2 = Create_RandomTableName() + "_PermissionStatus"
                ' The inner joins keep only forms with an access row for one of those roles, and
                ' the WHERE on controlID pairs each access row with its own control. A Null
                ' value_data becomes 0 through cint with the isnull fallback.
                cmd.CommandText = ("select a.sno,a.id as form_id,a.module_id,a.ModuleType,a.displayname as Form_Name,a.childctrname as TreeNodeName,b.displayname as permission_name,iif(isnull(cint(c.value_data)),0,cint(c.value_data)) as permission into " & tempcte2 & " from ( (form_master a left outer join Form_Control_Master b on (a.id=b.formID)) inner join user_access_master c on a.id=c.formID) inner join " & Tempcte & " d on (d.roleid=c.userid) where b.controlID=c.controlId order by a.module_id,b.formid,b.controlid ")
                cmd.ExecuteNonQuery()

                ' Summing across roles gives 1 when any role grants the permission: values 0 and 1
                ' sum to 1, while two zeros give 0.
                cmd.CommandText = ("TRANSFORM iif(sum(permission)>0,1,0) as permission  select sno,form_id,module_id,ModuleType,Form_Name,TreeNodeName from " & tempcte2 & " group by sno,form_id,module_id,ModuleType,Form_Name,TreeNodeName order by module_id,form_id PIVOT permission_name  IN (New,Modify,View,Delete,Export);")
                InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(ds, "User_info")
                transaction.Rollback()
            Catch ex As Exception
                If transaction IsNot Nothing Then transaction.Rollback()
            End Try
        End Using
        Return ds
    End Function
    ''' <summary>
    ''' Builds a monthly salary summary for the employees listed in the table named by EmpTable_NM,
    ''' which is joined on its emp_id column. That table is dropped in Finally, whether or not the
    ''' query worked.
    ''' </summary>
    Public Function MySP_SalarySummary(ByVal connectionString As String, ByVal Year As Integer, ByVal Month As Integer, ByVal EmpTable_NM As String, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim emptable As String
        Dim ds As New DataSet
        emptable = EmpTable_NM

        Using con As New OleDbConnection(connectionString)
            Dim cmd As New OleDbCommand
            Try
                con.Open()
                cmd.Connection = con
                ' The inner joins drop employees that lack an allowance row, branch, department,
                ' designation or company. Joining the allowances multiplies rows, and GROUP BY
                ' collapses them back to one per employee and month. tot_hour shows minutes as
                ' hours, so 135 gives 2:15 and 65 gives 1:05. paid is rounded earnings (E) minus
                ' rounded deductions (D), with a Null sum counted as 0: earnings of 1000.4 and
                ' 500.6 round to 1000 and 501, and less a 200 deduction they give 1301.
                cmd.CommandText = "select a.month_date,a.employee_id,a.tot_absent,a.tot_present,a.tot_leave,a.tot_holiday,a.tot_att_days,a.tot_weeklyoff,a.tot_ot,a.tot_minute,a.total_od,iif(isnull(a.extra_days),0,a.extra_days) as extra_days,iif(isnull(a.encash_days),0,a.encash_days) as encash_days,iif(isnull(a.calc_mode),'A',a.calc_mode) as calc_mode,(a.tot_minute\60 & ':'  & Format(a.tot_minute Mod 60,'00')) as  tot_hour,iif(isnull((select sum(round(iif(isnull(alw_value),0,alw_value),0)) from emp_allowance_master where alw_nature='E' and month_date=a.month_date and employee_id=a.employee_id)),0,(select sum(round(iif(isnull(alw_value),0,alw_value),0)) from emp_allowance_master where alw_nature='E' and month_date=a.month_date and employee_id=a.employee_id))- iif(isnull((select sum(round(iif(isnull(alw_value),0,alw_value),0)) from emp_allowance_master where alw_nature='D' and month_date=a.month_date and employee_id=a.employee_id)),0,(select sum(round(iif(isnull(alw_value),0,alw_value),0)) from emp_allowance_master where alw_nature='D' and month_date=a.month_date and employee_id=a.employee_id)) as paid, e.Employee_Code, trim(e.employee_fname) + ' ' + iif(isnull(trim(e.employee_lname)),'',trim(e.employee_lname)) as  [Employee Name],f.name as  [Branch], g.name as [Department], h.name as [Designation],trim(e.machine_no) as [Machine No],i.company_nm as [Company Name],iif(isnumeric(trim(e.Employee_Code))=True, right(String(49,'0') + e.Employee_Code,49),trim(e.Employee_Code)) as row_num  from ((((((emp_working_tra a  inner join " + emptable + " as emp on  a.employee_id=emp.emp_id)  inner join emp_allowance_master b on (a.employee_id=b.employee_id and a.month_date=b.month_date)) inner join  employees e  on a.employee_id=e.employee_id)  inner join branch_master f on e.branch_id=f.id) inner join emp_common_master g on (e.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (e.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on e.comp_id=i.id  where year(a.month_date)=" + Year.ToString + " and month(a.month_date)=" + Month.ToString + " group by a.month_date,a.employee_id,a.tot_absent,a.tot_present,a.tot_leave,a.tot_holiday,a.tot_att_days,a.tot_weeklyoff,a.tot_ot,a.tot_minute,a.total_od,a.extra_days,a.encash_days,a.calc_mode, e.Employee_Code,trim(e.employee_fname),trim(e.employee_lname),f.name, g.name, h.name,trim(e.machine_no),i.company_nm order by iif(isnumeric(trim(e.Employee_Code))=True, right(String(49,'0') + e.Employee_Code,49),trim(e.Employee_Code))"
                InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(ds, "Salary_Report")


            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                ' Drop_Table is given the module's strConstring, not the connectionString
                ' argument.
                Drop_Table(strConstring, EmpTable_NM)
            End Try
        End Using
        Return ds
    End Function

#End Region

End Module
