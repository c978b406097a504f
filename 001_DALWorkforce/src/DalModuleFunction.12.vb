' Reports whether a master record is still referenced elsewhere in the database by returning a
' text message that names the first place it was found. One function opens an OleDb connection and
' binds one shared parameter list to a single command. For the given master tag it then runs one
' to three count queries, each through InitializeDataAdapter and the shared AccessDataAdapter, and
' each query fills its own named table in one DataSet. The counts are tested in a fixed order, and
' the first nonzero one picks the caption. An empty caption means no reference was found, and it
' is returned as the only row of a Master_info table in that same DataSet.
Imports System.Data.OleDb

Partial Module DalModuleFunction

#Region "Validation for all master"

    ''' <summary>
    ''' master_id is the record id for most tags. group_id carries a second key: the leave id for
    ''' the leave checks, the shift group for SHIFT_REMOVE_FROMGROUP, and the device value for
    ''' DEVICE. dateApp is matched against emp_leave.for_year in the leave checks.
    ''' </summary>
    Public Function SP_Validate_AllMaster(ByVal connectionString As String, ByVal Master_Tag As String, ByVal master_id As Integer, ByVal group_id As String, Optional ByVal strDbType As String = "ACCESS", Optional ByVal dateApp As DateTime = Nothing) As DataSet
        Dim Ds_master As New DataSet
        Dim Master_table As DataTable
        Dim Master_Row As DataRow
        Dim Cntr1 As Integer
        Dim Cntr2 As Integer
        Dim Cntr3 As Integer
        ' Stays empty unless the leave name lookup in the leave branch returns a row.
        Dim strLeaveName As String = ""
        Master_table = New DataTable
        Master_table.TableName = "Master_info"
        Master_table.Columns.Add("Caption", GetType(String))
        ' The row is created with an empty caption before any query runs, so a tag that matches no
        ' Case returns "" with no query made.
        Master_Row = Master_table.NewRow
        Master_Row("Caption") = ""

        Dim Cn As OleDb.OleDbConnection
        Cn = New OleDbConnection(connectionString)

        ' Using disposes the connection on every exit path, including the Return and a rethrown
        ' exception.
        Using (Cn)
            Dim cmdToCheckExperience As New OleDbCommand
            Try
                Cn.Open()
                cmdToCheckExperience.Connection = Cn

                ' OleDb binds parameters by their position in this collection, not by the @name in
                ' the SQL, so the order of these Add calls matters. A query that names only
                ' @master_id takes index 0, and one naming @master_id then @group_id takes indexes
                ' 0 and 1.
                cmdToCheckExperience.Parameters.Add("@master_id", OleDbType.Integer, 32).Value = master_id
                cmdToCheckExperience.Parameters.Add("@group_id", OleDbType.VarChar, 100).Value = group_id
                cmdToCheckExperience.Parameters.Add("@Master_Tag", OleDbType.VarChar, 30).Value = Master_Tag
                ' A dateApp left at Nothing is DateTime.MinValue, not a null date.
                cmdToCheckExperience.Parameters.Add("@DateApplicable", OleDbType.Date, 19).Value = dateApp

                ' The tag is upper-cased and trimmed, so " category " selects CATEGORY. A Nothing
                ' tag raises NullReferenceException here, which is not an OleDbException, so it
                ' passes the Catch unchanged.
                Select Case Master_Tag.ToUpper.Trim
                    Case "CATEGORY"
                        ' Every query in every branch follows the same three steps: set
                        ' CommandText, call InitializeDataAdapter with the command, then Fill
                        ' AccessDataAdapter into a table name not yet used in Ds_master.
                        cmdToCheckExperience.CommandText = "select count(category_id) as rowcount from employees where category_id=@master_id"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count1")
                        ' An aggregate count with no GROUP BY always yields exactly one row, so
                        ' Rows(0) exists. CStr then Integer.Parse turn the count into an Integer.
                        Cntr1 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count1").Rows(0)("rowcount")))
                        cmdToCheckExperience.CommandText = "select count(category_id) as rowcount from roster_master where category_id=@master_id"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count2")
                        Cntr2 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count2").Rows(0)("rowcount")))
                        ' Only the first nonzero count picks the message. For example, Cntr1 = 0
                        ' and Cntr2 = 2 gives the roster message, while both nonzero gives the
                        ' employee message.
                        If Cntr1 > 0 Then
                            Master_Row("Caption") = "This Emp Group is used in Employee Master...."
                        ElseIf Cntr2 > 0 Then
                            Master_Row("Caption") = "This Emp Group is used in Roster Master...."
                        Else
                            Master_Row("Caption") = ""
                        End If

                    Case "SHIFTMASTER"
                        cmdToCheckExperience.CommandText = "select count(shift_id) as rowcount from employees where shift_id=@master_id"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count1")
                        Cntr1 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count1").Rows(0)("rowcount")))
                        ' Counts grp_master_assign rows whose master_id is this shift; the caption
                        ' reports these as Shift Group use.
                        cmdToCheckExperience.CommandText = "select count(master_id) as rowcount from grp_master_assign where master_id=@master_id "
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count2")
                        Cntr2 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count2").Rows(0)("rowcount")))
                        ' Counts roster_tra lines that use this shift.
                        cmdToCheckExperience.CommandText = "select count(shift_id) as rowcount  from roster_tra where shift_id=@master_id"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count3")
                        Cntr3 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count3").Rows(0)("rowcount")))
                        ' Checks employees first, then group assignments, then roster lines.
                        If Cntr1 > 0 Then
                            Master_Row("Caption") = "This Shift is used in Employee Master...."
                        ElseIf Cntr2 > 0 Then
                            Master_Row("Caption") = "This Shift is used in Shift Group...."
                        ElseIf Cntr3 > 0 Then
                            Master_Row("Caption") = "This Shift is used in Roster Master...."
                        Else
                            Master_Row("Caption") = ""
                        End If
                    Case "SHIFTGROUP"
                        ' Counts employees whose shift_groupid is this group; the second query
                        ' counts roster_master rows using it.
                        cmdToCheckExperience.CommandText = "select count(shift_groupid) as rowcount from employees where shift_groupid=@master_id "
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count1")
                        Cntr1 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count1").Rows(0)("rowcount")))
                        cmdToCheckExperience.CommandText = "select count(shift_grp_id) as rowcount from roster_master where shift_grp_id=@master_id"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count2")
                        Cntr2 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count2").Rows(0)("rowcount")))
                        If Cntr1 > 0 Then
                            Master_Row("Caption") = "This Shift Group is used in Employee Master...."
                        ElseIf Cntr2 > 0 Then
                            Master_Row("Caption") = "This Shift Group is used in Roster Master...."
                        Else
                            Master_Row("Caption") = ""
                        End If
                    Case "ROSTERMASTER"
                        ' Counts emp_shift_schedule rows that point at this roster.
                        cmdToCheckExperience.CommandText = "select count(roster_id) as rowcount from emp_shift_schedule where roster_id=@master_id "
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count1")
                        Cntr1 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count1").Rows(0)("rowcount")))
                        If Cntr1 > 0 Then
                            Master_Row("Caption") = "This Roster is used in Employee Master...."
                        Else
                            Master_Row("Caption") = ""
                        End If
                    ' Both tags run the same queries and produce the same messages.
                    Case "LEAVEGROUP", "CHECK_EXIST_LEAVEID"
                        ' The date goes into the SQL as a yyyy-MM-dd text literal inside cdate, so
                        ' the default MinValue becomes "0001-01-01". Because of this, the only
                        ' placeholders are @master_id and @group_id, and they bind to indexes 0
                        ' and 1.
                        cmdToCheckExperience.CommandText = "select count(leave_group) as rowcount from emp_leave where leave_group=@master_id and for_year=cdate('" & dateApp.ToString("yyyy-MM-dd") & "')"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count1")
                        Cntr1 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count1").Rows(0)("rowcount")))
                        ' Looks up the display name of leave id group_id within this group and
                        ' date. With a left join, a missing emp_common_master row gives a null
                        ' disp_name, and Convert.ToString turns DBNull into "".
                        cmdToCheckExperience.CommandText = "select top 1 b.disp_name from emp_leave a left join emp_common_master b on a.leave_id=b.id where a.leave_group=@master_id and a.for_year=cdate('" & dateApp.ToString("yyyy-MM-dd") & "') and a.leave_id=@group_id"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "strLeaveName")
                        ' No matching emp_leave row leaves strLeaveName as "".
                        If Ds_master.Tables("strLeaveName").Rows.Count > 0 Then
                            strLeaveName = Convert.ToString(Ds_master.Tables("strLeaveName").Rows(0)("disp_name"))
                        End If
                        ' Uses the same group and date filter plus leave_id = group_id. Rows whose
                        ' leave_id is 1010 are never counted here.
                        cmdToCheckExperience.CommandText = "select count(leave_id) as rowcount from emp_leave where leave_group=@master_id and for_year=cdate('" & dateApp.ToString("yyyy-MM-dd") & "') and leave_id=@group_id and leave_id<>1010"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count2")
                        Cntr2 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count2").Rows(0)("rowcount")))
                        ' The group-wide count is tested first. The per-leave message joins the
                        ' name with two spaces on each side; for example, a name X gives "Leave  X
                        ' is used in Employee Leave....".
                        If Cntr1 > 0 Then
                            Master_Row("Caption") = "This Leave Group is used in Employee Leave...."
                        ElseIf Cntr2 > 0 Then
                            Master_Row("Caption") = "Leave  " + strLeaveName + "  is used in Employee Leave...."
                        Else
                            Master_Row("Caption") = ""
                        End If
                    Case "HOLIDAYGROUP"
                        ' Counts employees assigned to this holiday group.
                        cmdToCheckExperience.CommandText = "select count(holiday_group) as rowcount from employees where holiday_group=@master_id"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count1")
                        Cntr1 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count1").Rows(0)("rowcount")))
                        If Cntr1 > 0 Then
                            Master_Row("Caption") = "This Holiday Group is used in Employee Master...."
                        Else
                            Master_Row("Caption") = ""
                        End If
                    Case "BRANCH"
                        ' Counts employees at this branch; the second query checks devices whose
                        ' dev_location equals the branch id.
                        cmdToCheckExperience.CommandText = "select count(branch_id) as rowcount from employees where branch_id=@master_id"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count1")
                        Cntr1 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count1").Rows(0)("rowcount")))
                        cmdToCheckExperience.CommandText = "select count(*) as rowcount from device_info where dev_location=@master_id"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count2")
                        Cntr2 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count2").Rows(0)("rowcount")))
                        ' Employee use is reported before device use.
                        If Cntr1 > 0 Then
                            Master_Row("Caption") = "This Branch is used in Employee Master...."
                        ElseIf Cntr2 > 0 Then
                            Master_Row("Caption") = "This Branch is used in Device Master...."
                        Else
                            Master_Row("Caption") = ""
                        End If
                    Case "COMPMST"
                        ' Counts employees that belong to this company.
                        cmdToCheckExperience.CommandText = "select count(comp_id) as rowcount from employees where comp_id=@master_id"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count1")
                        Cntr1 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count1").Rows(0)("rowcount")))
                        If Cntr1 > 0 Then
                            Master_Row("Caption") = "This Company is used in Employee Master...."
                        Else
                            Master_Row("Caption") = ""
                        End If
                    Case "DEPARTMENT", "DESIGNATION", "GRADE", "BLOODGROUP", "RELIGION", "SOCIALSTATUS", "NATIONALITY"
                        ' All seven tags share this one query, which matches the id against any of
                        ' the seven employee columns. For example, with master_id 4 and tag
                        ' DEPARTMENT, an employee whose grade_id is 4 is still counted.
                        cmdToCheckExperience.CommandText = "select count(*) as rowcount from employees where (department_id=@master_id OR designation_id=@master_id OR grade_id=@master_id or bloodgroup=@master_id OR religion=@master_id OR social_status=@master_id OR nationality=@master_id)"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count1")
                        Cntr1 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count1").Rows(0)("rowcount")))
                        If Cntr1 > 0 Then
                            Master_Row("Caption") = "This Master is used in Employee Master...."
                        Else
                            Master_Row("Caption") = ""
                        End If
                    Case "QUALIFICATION"
                        ' Counts qualification rows whose class_id is this id.
                        cmdToCheckExperience.CommandText = "select count(*) as rowcount from qualification where class_id=@master_id"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count1")
                        Cntr1 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count1").Rows(0)("rowcount")))
                        If Cntr1 > 0 Then
                            Master_Row("Caption") = "This Qualification is used in Employee Master...."
                        Else
                            Master_Row("Caption") = ""
                        End If
                    Case "LEAVETYPE"
                        ' Counts leave group entries that include this leave type.
                        cmdToCheckExperience.CommandText = "select count(leave_id) as rowcount from leavegroup_master where leave_id=@master_id"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count1")
                        Cntr1 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count1").Rows(0)("rowcount")))
                        If Cntr1 > 0 Then
                            Master_Row("Caption") = "This Leave Type is used in Leave Group Master...."
                        Else
                            Master_Row("Caption") = ""
                        End If
                    Case "LEAVE_APPROVAL"
                        ' Counts leave entries that carry this approval id.
                        cmdToCheckExperience.CommandText = "select count(approval_id) as rowcount from emp_leave_entry where approval_id=@master_id"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count1")
                        Cntr1 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count1").Rows(0)("rowcount")))
                        If Cntr1 > 0 Then
                            Master_Row("Caption") = "This Approver is used in Leave Entry...."
                        Else
                            Master_Row("Caption") = ""
                        End If
                    Case "APPROVER"
                        ' Counts tbl_team rows whose app_id is this approver.
                        cmdToCheckExperience.CommandText = "select count(app_id) as rowcount from tbl_team where app_id=@master_id"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count1")
                        Cntr1 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count1").Rows(0)("rowcount")))
                        If Cntr1 > 0 Then
                            Master_Row("Caption") = "This Approver used in Team Master...."
                        Else
                            Master_Row("Caption") = ""
                        End If
                    Case "HOLIDAYMST"
                        ' Counts holiday group entries that include this holiday.
                        cmdToCheckExperience.CommandText = "select count(holiday_id) as rowcount from holidaygroup_master where holiday_id=@master_id"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count1")
                        Cntr1 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count1").Rows(0)("rowcount")))
                        If Cntr1 > 0 Then
                            Master_Row("Caption") = "This Holiday is used in Holiday Group...."
                        Else
                            Master_Row("Caption") = ""
                        End If
                    Case "COUNTRY", "STATE", "CITY"
                        ' Matches the id against the residential and permanent country, state and
                        ' city columns together, whatever the tag is.
                        cmdToCheckExperience.CommandText = "select count(*) as rowcount from employees where (res_country_id=@master_id OR res_state_id=@master_id OR res_city_id=@master_id or per_country_id=@master_id OR per_state_id=@master_id OR per_city_id=@master_id)"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count1")
                        Cntr1 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count1").Rows(0)("rowcount")))
                        ' Counts branches that use the id as their country, state or city.
                        cmdToCheckExperience.CommandText = "select count(*) as rowcount from branch_master where (country_id=@master_id OR state_id=@master_id OR city_id=@master_id)"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count2")
                        Cntr2 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count2").Rows(0)("rowcount")))
                        ' Counts country_state_city rows whose parent is this id, which are its
                        ' child entries.
                        cmdToCheckExperience.CommandText = "select count(*) as rowcount from country_state_city where (parent_id=@master_id)"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count3")
                        Cntr3 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count3").Rows(0)("rowcount")))
                        ' Employee use wins over branch use, and branch use wins over child
                        ' entries.
                        If Cntr1 > 0 Then
                            Master_Row("Caption") = "This Master is used in Employee Master...."
                        ElseIf Cntr2 > 0 Then
                            Master_Row("Caption") = "This Master is used in Branch Master...."
                        ElseIf Cntr3 > 0 And (Master_Tag.ToUpper.Trim) = "COUNTRY" Then
                            Master_Row("Caption") = "This Master is used in State Master...."
                        ElseIf Cntr3 > 0 And (Master_Tag.ToUpper.Trim) = "STATE" Then
                            Master_Row("Caption") = "This Master is used in City Master...."
                        Else
                            Master_Row("Caption") = ""
                        End If
                    Case "ROLE"
                        ' Counts user_access_master rows whose userid equals this role id.
                        cmdToCheckExperience.CommandText = "select count(userid) as rowcount from user_access_master where userid=@master_id"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count1")
                        Cntr1 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count1").Rows(0)("rowcount")))
                        If Cntr1 > 0 Then
                            Master_Row("Caption") = "This Role is in use...."
                        Else
                            Master_Row("Caption") = ""
                        End If
                    Case "USER"
                        ' Counts role assignments for this user; the second query counts approver
                        ' rows whose emp_userid is this user.
                        cmdToCheckExperience.CommandText = "select count(userid) as rowcount from role_user_relation where userid=@master_id"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count1")
                        Cntr1 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count1").Rows(0)("rowcount")))
                        cmdToCheckExperience.CommandText = "select count(emp_userid) as rowcount from tbl_ApprovelMaster where emp_userid=@master_id"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count2")
                        Cntr2 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count2").Rows(0)("rowcount")))
                        ' Role assignment use is reported before approver use.
                        If Cntr1 > 0 Then
                            Master_Row("Caption") = "This User is in use...."
                        ElseIf Cntr2 > 0 Then
                            Master_Row("Caption") = "This User is used in Approver(Team) Master...."
                        Else
                            Master_Row("Caption") = ""
                        End If
                    Case "SHIFT_REMOVE_FROMGROUP"
                        ' Here group_id is the shift group and master_id is the shift. Only
                        ' employees on that shift within that group are counted. Both queries name
                        ' @group_id first, so @master_id is moved after it.
                        cmdToCheckExperience.Parameters.RemoveAt("@master_id")
                        ' After RemoveAt the order is group_id, Master_Tag, DateApplicable.
                        ' Inserting at index 1 gives group_id, master_id, Master_Tag,
                        ' DateApplicable, which matches @group_id then @master_id in both queries.
                        cmdToCheckExperience.Parameters.Insert(1, New OleDbParameter("@master_id", OleDbType.Integer) With {.Value = master_id})
                        ' Counts employees in this shift group who are on this shift.
                        cmdToCheckExperience.CommandText = "select count(shift_id) as rowcount from employees where shift_groupid=@group_id and shift_id=@master_id"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count1")
                        Cntr1 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count1").Rows(0)("rowcount")))
                        ' The inner join keeps only roster lines on this shift whose roster header
                        ' belongs to this shift group.
                        cmdToCheckExperience.CommandText = "select count(shift_id) as rowcount from roster_tra a inner join roster_master b on (a.roster_id=b.id and b.shift_grp_id=@group_id and a.shift_id=@master_id)"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count2")
                        Cntr2 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count2").Rows(0)("rowcount")))
                        ' Employee use is reported before roster use.
                        If Cntr1 > 0 Then
                            Master_Row("Caption") = "Shift is used in Employee Master...."
                        ElseIf Cntr2 > 0 Then
                            Master_Row("Caption") = "Shift is used in Roster Master...."
                        Else
                            Master_Row("Caption") = ""
                        End If

                    Case "DEVICE"
                        ' Both sides are converted to text, so the device is matched by group_id
                        ' (the device code) as a string. master_id is taken off, so @group_id binds first.
                        cmdToCheckExperience.Parameters.RemoveAt("@master_id")
                        cmdToCheckExperience.CommandText = "select count(dev_id) as rowcount from tran_deviceattrec where cstr(dev_id)=cstr(@group_id) "
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count1")
                        ' With @master_id removed, group_id sits at index 0 and binds to the
                        ' single placeholder, so the result depends only on group_id.
                        Cntr1 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count1").Rows(0)("rowcount")))
                        If Cntr1 > 0 Then
                            Master_Row("Caption") = "This Device is used in Transaction...."
                        Else
                            Master_Row("Caption") = ""
                        End If
                    Case "REPORTCONFIGTRA"
                        ' Counts ReportGroupMain rows that use this report configuration.
                        cmdToCheckExperience.CommandText = "select count(reportconfig_id) as rowcount from ReportGroupMain where reportconfig_id=@master_id"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count1")
                        Cntr1 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count1").Rows(0)("rowcount")))
                        If Cntr1 > 0 Then
                            Master_Row("Caption") = "This Master has been assigned to Report Group...."
                        Else
                            Master_Row("Caption") = ""
                        End If
                    Case "REPORTGROUPEMP"
                        ' Counts ReportGroupMain rows that use this employee configuration.
                        cmdToCheckExperience.CommandText = "select count(empconfig_id) as rowcount from ReportGroupMain where empconfig_id=@master_id"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count1")
                        Cntr1 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count1").Rows(0)("rowcount")))
                        If Cntr1 > 0 Then
                            Master_Row("Caption") = "This Master has been assigned to Report Group...."
                        Else
                            Master_Row("Caption") = ""
                        End If
                    Case "EMPMST"
                        ' Counts login_info rows linked to this employee.
                        cmdToCheckExperience.CommandText = "select count(emp_id) as rowcount from login_info where emp_id=@master_id"
                        InitializeDataAdapter(cmdToCheckExperience, "ACCESS")
                        AccessDataAdapter.Fill(Ds_master, "Tot_Count1")
                        Cntr1 = Integer.Parse(CStr(Ds_master.Tables("Tot_Count1").Rows(0)("rowcount")))
                        If Cntr1 > 0 Then
                            Master_Row("Caption") = "This Employee is used in user master...."
                        Else
                            Master_Row("Caption") = ""
                        End If
                End Select

                ' The caption row is added only after the Select, and the table is added to the
                ' DataSet last. The returned DataSet therefore holds the count tables plus
                ' Master_info, and callers read the caption from Master_info row 0.
                Master_table.Rows.Add(Master_Row)
                Ds_master.Tables.Add(Master_table)
                Return Ds_master
            Catch exOLE As OleDbException
                ' Callers get a plain Exception with the OleDb message and the OleDbException's
                ' own InnerException; the OleDbException itself is not attached.
                Throw New Exception(exOLE.Message, exOLE.InnerException)
            End Try
        End Using

    End Function
#End Region

End Module
