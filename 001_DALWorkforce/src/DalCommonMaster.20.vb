' Deletes a record, and for some kinds its dependent rows, from the master or transaction table
' that the class-level strMasterTag selects, on SQL Server, Access or Oracle. DeleteMaster first
' puts SQL text, or on the Oracle path mostly a procedure name, into the SQL member. It then
' initializes a command, binds Master_Id and, for certain tags, Master_Id2 and the applicable
' date, and runs it through ExecuteStoredProcedure. On Access, tags that need several statements
' go to DeleteMaster_Multiple instead, with the ids written into the text, and leave through Exit
' Try, which skips the binding step. strMasterTag must be set before the call, because both the
' statements and the parameters depend on it.
Imports Oracle.DataAccess.Client
Imports System.Data.OleDb

Partial Public Class DalCommonMaster
    Inherits DALBase
#Region " Delete Methods "
    ''' <summary>
    ''' What Master_Id means depends on the tag: a record id for most tags, an employee id for
    ''' SHIFT_SCHEDULE, EMP_LEAVE, EMP_REIMBURSE and the loan tags, and a user id for USERACCESS,
    ''' USERPERMISSION and APPROVER. Master_Id2 and Dt_Applicable_Month matter only to the tags that
    ''' read them.
    ''' </summary>
    Public Function DeleteMaster(ByVal Master_Id As Integer, Optional ByVal Dt_Applicable_Month As DateTime = #12:00:00 AM#, Optional ByVal Master_Id2 As Integer = 0, Optional ByVal strDbType As String = "SQL") As Boolean
        ' blnResult starts False and is set only by the delete that actually runs.
        Dim blnResult As Boolean
        Try
            ' SQL Server and Access both use the '@' marker and share one set of statements. Every
            ' other strDbType value, not only Oracle's, falls to the ':' branch further down. The
            ' type is trimmed and upper-cased here, so ' sql ' counts as SQL.
            If strDbType.Trim.ToUpper = "SQL" Or strDbType.Trim.ToUpper = "ACCESS" Then
                Dim strParaPrefix As String = "@"
                ' On SQL Server the employee procedure gets the id as a bound parameter, while the
                ' current user id from intCurrent_User is written into the text as its second
                ' argument.
                If strMasterTag.ToUpper = "EMPMST" And strDbType.Trim.ToUpper = "SQL" Then
                    SQL = "exec Sp_Delete_Employee " & strParaPrefix & "Master_Id, " + intCurrent_User.ToString() + " "
                ElseIf strMasterTag.ToUpper = "EMPMST" And strDbType.Trim.ToUpper = "ACCESS" Then
                    ' On Access the employee delete is not a statement. A method of the same name
                    ' is called with the connection string, the id, and the applicable month and
                    ' year split into integers, and its Boolean becomes the result.
                    blnResult = Sp_Delete_Employee(strConstring, Master_Id, Dt_Applicable_Month.Month, Dt_Applicable_Month.Year)
                ElseIf strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" _
                    Or strMasterTag.ToUpper = "GRADE" Or strMasterTag.ToUpper = "QUALIFICATION" _
                    Or strMasterTag.ToUpper = "BLOODGROUP" Or strMasterTag.ToUpper = "RELIGION" _
                    Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "SOCIALSTATUS" _
                    Or strMasterTag.ToUpper = "LEAVETYPE" Or strMasterTag.ToUpper = "LEAVE_APPROVAL" Or strMasterTag.ToUpper = "ROLE" _
                    Or strMasterTag.ToUpper = "LOANTYPE" Or strMasterTag.ToUpper = "RELATIONSHIP" Then
                    ' All these lookup kinds live in one table told apart by tag_type. The tag is
                    ' therefore written into the text as a literal while the id is bound, and the
                    ' tag filter keeps the delete to the kind named by strMasterTag.
                    SQL = "Delete  from emp_common_master where tag_type='" & strMasterTag & "' and id= " & strParaPrefix & "Master_Id"
                ElseIf strMasterTag.ToUpper = "BRANCH" Then
                    SQL = "Delete  from branch_master where id= " & strParaPrefix & "Master_Id"
                ElseIf strMasterTag.ToUpper = "COUNTRY" Or strMasterTag.ToUpper = "STATE" Or strMasterTag.ToUpper = "CITY" Then
                    ' Country, state and city share one table, so a single id-based delete serves
                    ' all three tags.
                    SQL = "Delete  from country_state_city where id= " & strParaPrefix & "Master_Id"
                ElseIf strMasterTag.ToUpper = "SHIFTMASTER" Then
                    ' This test upper-cases the type but does not trim it, unlike the test above.
                    If strDbType.ToUpper = "ACCESS" Then
                        ' Access runs one statement per command, so each delete gets its own array
                        ' slot; an upper bound of 1 gives two elements. The id is written into the
                        ' text because these statements bypass the parameter binding below.
                        Dim strSQLS(1) As String
                        ' Break details go before the shift itself, so no break row is left
                        ' pointing at a deleted shift.
                        strSQLS(0) = "Delete  from shiftbreak_dtl where shift_id= " & Master_Id.ToString() & ""
                        strSQLS(1) = "Delete  from shift_master where id= " & Master_Id.ToString() & ""
                        blnResult = DeleteMaster_Multiple(strConstring, strSQLS, Master_Id, , , "ACCESS")
                        ' Exit Try leaves before the execution block, whose parameters these
                        ' literal statements do not use. The result of DeleteMaster_Multiple is
                        ' returned as it is.
                        Exit Try
                    Else
                        ' SQL Server accepts several statements in one batch separated only by
                        ' whitespace, so both deletes run in a single command with the same
                        ' @Master_Id.
                        SQL = "Delete  from shiftbreak_dtl where shift_id=  " & strParaPrefix & "Master_Id  " & _
                            "Delete  from shift_master where id=  " & strParaPrefix & "Master_Id "
                    End If
                ElseIf strMasterTag.ToUpper = "SHIFTGROUP" Then
                    If strDbType.ToUpper = "ACCESS" Then
                        Dim strSQLS(1) As String
                        ' The group row goes first here, then its assignments in
                        ' grp_master_assign, keyed by grp_id.
                        strSQLS(0) = "Delete  from emp_common_master where tag_type='" & strMasterTag & "' and id= " & Master_Id.ToString() & ""
                        strSQLS(1) = "Delete  from grp_master_assign where grp_id= " & Master_Id.ToString() & ""
                        blnResult = DeleteMaster_Multiple(strConstring, strSQLS, Master_Id, , , "ACCESS")
                        Exit Try
                    Else
                        ' These two statements filter by id alone, so the group's assignments are
                        ' removed for every month.
                        SQL = "Delete  from emp_common_master where tag_type='" & strMasterTag & "' and id=" & strParaPrefix & "Master_Id " & _
                          "  Delete  from grp_master_assign where grp_id= " & strParaPrefix & "Master_Id "
                    End If
                ElseIf strMasterTag.ToUpper = "SHIFTGROUPDTL" Then
                    ' Only month and year are compared, so any day in the month matches. With a
                    ' parameter on day 15 of month 6, rows dated day 1 of month 6 in the same year
                    ' are removed, and rows in month 7 are kept.
                    SQL = "Delete  from grp_master_assign where grp_id= " & strParaPrefix & "Master_Id and month(applicable_month)=month( " & _
                        strParaPrefix & "Dt_Applicable_Month) and year(applicable_month)=year( " & strParaPrefix & "Dt_Applicable_Month)"

                ElseIf strMasterTag.ToUpper = "EMP_Q" Then
                    ' Qualification and experience rows are keyed by sno, not id.
                    SQL = "delete from qualification where sno= " & strParaPrefix & "Master_Id"

                ElseIf strMasterTag.ToUpper = "EMP_E" Then
                    SQL = "delete from experience where sno= " & strParaPrefix & "Master_Id"

                ElseIf strMasterTag.ToUpper = "ROSTERMASTER" Then
                    If strDbType.ToUpper = "ACCESS" Then
                        Dim strSQLS(1) As String
                        ' clng converts roster_id to a Long before the comparison, so the match is
                        ' numeric whatever the column's stored type.
                        strSQLS(0) = "Delete from roster_tra where clng(roster_id)= " & Master_Id.ToString() & ""
                        strSQLS(1) = "Delete from roster_master where id=" & Master_Id.ToString() & " "

                        blnResult = DeleteMaster_Multiple(strConstring, strSQLS, Master_Id, , , "ACCESS")
                        Exit Try
                    Else
                        ' Roster detail rows in roster_tra go before the roster header, in the
                        ' same batch.
                        SQL = "Delete from roster_tra where roster_id= " & strParaPrefix & "Master_Id  " & _
                            "delete from roster_master where id= " & strParaPrefix & "Master_Id "
                    End If
                ElseIf strMasterTag.ToUpper = "LEAVEGROUP" Then
                    If strDbType.ToUpper = "ACCESS" Then
                        ' Three statements need an upper bound of 2. The group's rules and
                        ' comp-off rows for the same date go with the group row.
                        Dim strSQLS(2) As String
                        ' The date becomes text in the current culture and is parsed back by
                        ' Access's cdate, and cdate on the column side makes both sides compare as
                        ' dates. These literals are built before the 1900 substitution below, so
                        ' an omitted date goes in as DateTime's minimum value.
                        strSQLS(0) = "delete from leavegroup_master where id=" & Master_Id.ToString() & " and cdate(start_month)=cdate('" & Dt_Applicable_Month & "') "
                        strSQLS(1) = "delete from leavegroup_master_rules where leave_group=" & Master_Id.ToString() & " and cdate(applicable_date)=cdate('" & Dt_Applicable_Month & "')"
                        strSQLS(2) = "delete from compoff_rules_tra where leavegroup_id=" & Master_Id.ToString() & " and cdate(Group_ApplicableMonth)=cdate('" & Dt_Applicable_Month & "')"
                        blnResult = DeleteMaster_Multiple(strConstring, strSQLS, Master_Id, , , "ACCESS")
                        Exit Try
                    Else
                        ' On SQL Server one procedure replaces the three deletes and takes the id
                        ' and the date. The date parameter is added for LEAVEGROUP in the SQL
                        ' binding block.
                        SQL = "exec sp_DeleteLeaveGroup @Master_Id, @Dt_Applicable_Month"
                    End If

                ElseIf strMasterTag.ToUpper = "HOLIDAYMST" Then
                    SQL = "delete from holiday_master where id= " & strParaPrefix & "Master_Id"
                ElseIf strMasterTag.ToUpper = "HOLIDAYGROUP" Then
                    SQL = "delete from holidaygroup_master where id= " & strParaPrefix & "Master_Id"
                ElseIf strMasterTag.ToUpper = "DELETE_HOLIDAYGROUP" Then
                    ' Master_Id is the holiday group and Master_Id2 is a year number. Only group
                    ' rows whose linked holiday falls in that year are removed, and the group's
                    ' rows for other years stay.
                    If strDbType.ToUpper = "SQL" Then
                        ' The T-SQL DELETE alias FROM ... JOIN form deletes from
                        ' holidaygroup_master only; the holiday_master rows joined for the year
                        ' test stay.
                        SQL = "delete  holidaygroup_master  from  holidaygroup_master a " & _
                       " inner join  holiday_master b on a.holiday_id =b.id and YEAR (b.date)=" & strParaPrefix & "Master_Id2  where a.id=" + strParaPrefix + "Master_Id"
                    Else
                        ' Access needs the DELETE table.* form with the join condition in
                        ' parentheses to delete from one side of a join. Its parameters bind by
                        ' position, so Master_Id comes before Master_Id2, as they are added below.
                        SQL = "DELETE holidaygroup_master.* FROM holidaygroup_master INNER JOIN holiday_master  ON " & _
                              "(holidaygroup_master.holiday_id = holiday_master.id)  where holidaygroup_master.id=" + strParaPrefix + "Master_Id and YEAR (holiday_master.holiday_date)=" + strParaPrefix + "Master_Id2"
                    End If

                ElseIf strMasterTag.ToUpper = "CATEGORY" Then
                    If strDbType.ToUpper = "ACCESS" Then
                        Dim strSQLS(1) As String
                        strSQLS(0) = "delete from category_master_tra where id= " & Master_Id.ToString() & ""
                        ' The master row must also match applicable_date, while the
                        ' category_master_tra delete above removes every row with the id.
                        strSQLS(1) = "delete from category_master where id=" & Master_Id.ToString() & " and applicable_date= cdate('" & Dt_Applicable_Month & "')"
                        blnResult = DeleteMaster_Multiple(strConstring, strSQLS, Master_Id, , , "ACCESS")
                        Exit Try
                    Else
                        ' This is the same pair as the Access branch, in one batch: all
                        ' category_master_tra rows for the id, then only the category_master row
                        ' for the bound date.
                        SQL = "delete from category_master_tra where id= " & strParaPrefix & "Master_Id  delete from category_master where id= " & strParaPrefix & "Master_Id and applicable_date= " & strParaPrefix & "Dt_Applicable_Month"
                    End If

                ElseIf strMasterTag.ToUpper = "CATEGORY_ID" Then
                    ' CATEGORY_ID clears only the transaction rows and leaves category_master
                    ' alone.
                    SQL = "delete from category_master_tra where id= " & strParaPrefix & "Master_Id"

                ElseIf strMasterTag.ToUpper = "COMPMST" Then
                    If strDbType.ToUpper = "ACCESS" Then
                        Dim strSQLS(1) As String
                        ' clng makes both company deletes compare the id numerically.
                        strSQLS(0) = "delete from company_detail where clng(id)= " & Master_Id.ToString() & ""
                        strSQLS(1) = "delete from company_rules_tra where clng(comp_id)= " & Master_Id.ToString() & ""
                        blnResult = DeleteMaster_Multiple(strConstring, strSQLS, Master_Id, , , "ACCESS")
                        Exit Try
                    Else
                        ' A semicolon separates the two statements here; SQL Server accepts either
                        ' form.
                        SQL = "delete from company_detail where id= " & strParaPrefix & "Master_Id ; delete from company_rules_tra where comp_id= " & strParaPrefix & "Master_Id"
                    End If

                ElseIf strMasterTag.ToUpper = "WO_II" Then
                    ' Both the category id and the exact date_apply value must match. The date is
                    ' bound below for WO_II on every back end.
                    SQL = "delete from secondweeklyoff_tra where category_id= " & strParaPrefix & "Master_Id and date_apply= " & strParaPrefix & "Dt_Applicable_Month"

                ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                    SQL = "delete from emp_leave_entry where id= " & strParaPrefix & "Master_Id"

                ElseIf strMasterTag.ToUpper = "COMP_RULES" Then
                    ' COMP_RULES removes only the rule rows, whereas COMPMST also removes
                    ' company_detail.
                    SQL = "delete from company_rules_tra where comp_id= " & strParaPrefix & "Master_Id"

                ElseIf strMasterTag.ToUpper = "SHIFT_SCHEDULE" Then
                    ' Master_Id is the employee and Master_Id2 the roster, so only that employee's
                    ' schedule for one roster is removed.
                    SQL = "delete from emp_shift_schedule where employee_id= " & strParaPrefix & "Master_Id and roster_id= " & strParaPrefix & "Master_Id2"

                ElseIf strMasterTag.ToUpper = "EMP_LEAVE" Then
                    ' Master_Id2 carries a year as an integer, compared with the year part of
                    ' for_year. With the default of 0 nothing matches, since a date's year is
                    ' never 0.
                    SQL = "delete from emp_leave where employee_id= " & strParaPrefix & "Master_Id and year(for_year)= " & strParaPrefix & "Master_Id2"

                ElseIf strMasterTag.ToUpper = "DEVICE" Then
                    If strDbType.ToUpper = "ACCESS" Then
                        Dim strSQLS(1) As String
                        ' Status rows are found through the device's dev_code before Device_info
                        ' itself is deleted, because the subquery needs the Device_info row to
                        ' still exist.
                        strSQLS(0) = "Delete from tbl_fkdevice_status where device_id in (select dev_code from Device_info where clng(dev_id)=" & Master_Id.ToString() & ")"
                        strSQLS(1) = "Delete from Device_info where clng(dev_id)= " & Master_Id.ToString() & ""
                        blnResult = DeleteMaster_Multiple(strConstring, strSQLS, Master_Id, , , "ACCESS")
                        Exit Try
                    Else
                        ' The procedure receives @Master_Id as its only argument.
                        SQL = "Exec sp_Delete_Device_info @Master_Id"
                    End If

                ElseIf strMasterTag.ToUpper = "USERACCESS" Then
                    SQL = "delete from user_access_master where userid= " & strParaPrefix & "Master_Id"
                ElseIf strMasterTag.ToUpper = "USERPERMISSION" Then
                    SQL = "delete from user_app_permission where userid=" & strParaPrefix & "Master_Id"
                ElseIf strMasterTag.ToUpper = "TEMPLATE_MST" Then
                    ' From here on the '@' marker is written directly instead of through
                    ' strParaPrefix; on this path it is the same marker.
                    SQL = "delete from template_master where id =@Master_Id"
                ElseIf strMasterTag.ToUpper = "EMAILCONFIQ" Then
                    SQL = "delete from EmailSetup where id =@Master_Id"
                ElseIf strMasterTag.ToUpper = "SCHEDULER" Then
                    SQL = "DELETE FROM scheduler_master WHERE id =@Master_Id"
                ElseIf strMasterTag.ToUpper = "SCHEDULERTIME" Then
                    ' SCHEDULERTIME deletes by sno from the same table that SCHEDULER deletes from
                    ' by id.
                    SQL = "DELETE FROM scheduler_master WHERE sno =@Master_Id"
                ElseIf strMasterTag.ToUpper = "REPORTGROUPMASTER" Then
                    ' The report group header lives in emp_common_master under its own tag_type,
                    ' and its report_group_tra rows go in the same batch.
                    SQL = "Delete  from emp_common_master where tag_type='" & strMasterTag & "' and id=@Master_Id   " & _
                           "Delete from report_group_tra where report_groupid=@Master_Id"
                ElseIf strMasterTag.ToUpper = "REPORTCONFIGTRA" Then
                    SQL = "DELETE  from Report_Group_Tra where report_groupid=@Master_Id"
                ElseIf strMasterTag.ToUpper = "REPORTGROUPEMP" Then
                    SQL = "DELETE from ReportGroupEmpRelation where id=@Master_Id"
                ElseIf strMasterTag.ToUpper = "REPORTGROUPCONFIG" Then
                    SQL = "exec sp_delReportGroupMain @Master_Id"
                ElseIf strMasterTag.ToUpper = "APPROVER" Then
                    SQL = "delete from tbl_ApprovelMaster where emp_userid=@Master_Id"
                ElseIf strMasterTag.ToUpper = "TEMPLATE" Then
                    SQL = "delete from tbl_EmailSetup where id =@Master_Id"
                ElseIf strMasterTag.ToUpper = "SMSCONFIQ" Then
                    SQL = "delete from tbl_SmsSetup where id=@Master_Id"
                ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                    ' This comparison is exact, neither trimmed nor upper-cased, so only 'ACCESS'
                    ' itself reaches the per-statement path; other spellings fall to the semicolon
                    ' batch.
                    If strDbType = "ACCESS" Then
                        Dim strSQLS(1) As String
                        strSQLS(0) = "delete from tbl_smsapi_tran where mst_id= " & Master_Id.ToString() & ""
                        strSQLS(1) = "delete from tbl_sms_api where id= " & Master_Id.ToString() & ""
                        blnResult = DeleteMaster_Multiple(strConstring, strSQLS, Master_Id, , , "ACCESS")
                        Exit Try
                    Else
                        ' Here the API row goes before its transaction rows, the reverse of the
                        ' Access order.
                        SQL = "delete from tbl_sms_api where id=@Master_id;delete from tbl_smsapi_tran where mst_id=@Master_Id"
                    End If

                ElseIf strMasterTag.ToUpper = "REPORTTEMPLATE" Then
                    ' The same exact, case-sensitive comparison chooses the Access path for report
                    ' templates.
                    If strDbType = "ACCESS" Then
                        Dim strSQLS(1) As String
                        strSQLS(0) = "delete from tbl_ReportTemplateTransaction where template_id= " & Master_Id.ToString() & ""
                        strSQLS(1) = "delete from tbl_ReportTemplate where template_id= " & Master_Id.ToString() & ""
                        blnResult = DeleteMaster_Multiple(strConstring, strSQLS, Master_Id, , , "ACCESS")
                        Exit Try
                    Else
                        SQL = "delete from tbl_ReportTemplate where template_id=@Master_id;delete from tbl_ReportTemplateTransaction where template_id=@Master_Id"
                    End If

                ElseIf strMasterTag.ToUpper = "DELETREPORT" Then
                    ' DELETREPORT removes only the template row and leaves its transaction rows.
                    SQL = "delete from tbl_ReportTemplate where template_id=@Master_id"

                ElseIf strMasterTag.ToUpper = "EMP_OT_DEL" Or strMasterTag.ToUpper = "EMP_BONUS_DEL" Or strMasterTag.ToUpper = "EMP_ESIC_DEL" Or strMasterTag.ToUpper = "EMP_PF_DEL" Then
                    ' One procedure serves four allowance kinds. The tag goes in as a quoted
                    ' literal second argument, so the procedure receives which kind to delete.
                    SQL = "exec sp_DeleteEmpAlw " + strParaPrefix & "Master_Id,'" & strMasterTag & "' "

                ElseIf strMasterTag = "Company_Logo" Or strMasterTag = "Employee_Photo" Then
                    ' Master_Id is joined into the text by string conversion here, as in several
                    ' branches below. @Master_Id is still bound later, but this statement does not
                    ' reference it.
                    SQL = "delete from tbl_image where emp_id=" & Master_Id & " and img_tag='" & strMasterTag & "'  "
                ElseIf strMasterTag.ToUpper = "BANKMST" Then
                    SQL = "Delete  from Bank_Master where id= " & Master_Id & ""

                ElseIf strMasterTag.ToUpper = "PAYGRPMST" Then
                    SQL = "Delete  from paygroup_master where id= " & Master_Id & ""

                ElseIf strMasterTag.ToUpper = "SLABMST" Then
                    If strDbType.ToUpper = "ACCESS" Then
                        ' Three statements need an upper bound of 2.
                        Dim strSQLS(2) As String
                        strSQLS(0) = "Delete  from slab_master where id= " & Master_Id.ToString() & ""
                        ' mstformula_tra and slab_master_tra hold rows for several kinds of
                        ' master, told apart by master_tag, so the id alone does not select them.
                        strSQLS(1) = "Delete  from mstformula_tra where master_id= " & Master_Id.ToString() & "  and master_tag='SLAB'"
                        strSQLS(2) = "Delete  from slab_master_tra where master_id= " & Master_Id.ToString() & "  and master_tag='SLAB'"
                        blnResult = DeleteMaster_Multiple(strConstring, strSQLS, Master_Id, , , "ACCESS")
                        Exit Try
                    Else
                        ' Detail rows go first, then slab_master, all in one semicolon-separated
                        ' batch.
                        SQL = "Delete from  mstformula_tra where master_id= " & Master_Id & " and master_tag='SLAB'; Delete from slab_master_tra where master_id= " & Master_Id & " and master_tag='SLAB'; Delete from slab_master where id= " & Master_Id & " "
                    End If
                ElseIf strMasterTag.ToUpper = "NOMINATION" Then
                    SQL = "Delete  from emp_nomination where sno= " & Master_Id & " "

                ElseIf strMasterTag.ToUpper = "E" Or strMasterTag.ToUpper = "D" Then
                    ' 'E' and 'D' both delete from allowance_master, and the letter itself becomes
                    ' the master_tag of the formula rows.
                    If strDbType.Trim.ToUpper = "ACCESS" Then
                        Dim strSQLS(1) As String
                        strSQLS(0) = "Delete  from allowance_master where id= " & Master_Id.ToString() & ""
                        strSQLS(1) = "Delete  from mstformula_tra where master_id= " & Master_Id.ToString() & " and master_tag='" & strMasterTag & "' "
                        blnResult = DeleteMaster_Multiple(strConstring, strSQLS, Master_Id, , , "ACCESS")
                        Exit Try
                    Else
                        ' Whitespace alone separates the two statements, and the tag letter ends
                        ' up quoted in the second one.
                        SQL = "delete from allowance_master where id=" & Master_Id & " delete from mstformula_tra where master_id=" & Master_Id & " and master_tag='" & strMasterTag & "' "

                    End If
                ElseIf strMasterTag.ToUpper = "ARREARS" Then
                    If strDbType.Trim.ToUpper = "ACCESS" Then
                        Dim strSQLS(1) As String
                        ' Arrears follow the allowance pattern, with 'ARREARS' as the formula
                        ' rows' master_tag.
                        strSQLS(0) = "Delete  from arrear_master where id= " & Master_Id.ToString() & ""
                        strSQLS(1) = "Delete  from mstformula_tra where master_id= " & Master_Id.ToString() & " and master_tag='" & strMasterTag & "'"
                        blnResult = DeleteMaster_Multiple(strConstring, strSQLS, Master_Id, , , "ACCESS")
                        Exit Try
                    Else
                        SQL = "delete from arrear_master where id=" & Master_Id & " delete from mstformula_tra where master_id=" & Master_Id & " and master_tag='" & strMasterTag & "' "

                    End If

                ElseIf strMasterTag.ToUpper = "PTMST" Then
                    If strDbType.Trim.ToUpper = "ACCESS" Then
                        Dim strSQLS(2) As String
                        strSQLS(0) = "Delete  from pt_master where id= " & Master_Id.ToString() & ""
                        strSQLS(1) = "Delete  from mstformula_tra where master_id= " & Master_Id.ToString() & ""
                        strSQLS(2) = "Delete  from pt_master_tra where master_id= " & Master_Id.ToString() & ""
                        blnResult = DeleteMaster_Multiple(strConstring, strSQLS, Master_Id, , , "ACCESS")
                        Exit Try
                    Else
                        ' On SQL Server the formula and detail rows are limited to
                        ' master_tag='PTSLAB', and pt_master goes last.
                        SQL = "delete from mstformula_tra where master_id=" & Master_Id & " and master_tag='PTSLAB'; delete from pt_master_tra where master_id=" & Master_Id & " and master_tag='PTSLAB';  delete from pt_master where id=" & Master_Id & " "
                    End If
                ElseIf strMasterTag.ToUpper = "OTMST" Then
                    ' OTMST is not split for Access, so this one two-statement text serves both
                    ' back ends on this path.
                    SQL = "delete from ot_config where ot_id=" & Master_Id & " delete from mstformula_tra where master_id=" & Master_Id & " and master_tag='" & strMasterTag & "' "

                ElseIf strMasterTag.ToUpper = "ESIC" Then
                    SQL = "delete from esic_config where esic_id=" & Master_Id & ""

                ElseIf strMasterTag.ToUpper = "PF" Then
                    SQL = "delete from pf_setting where pf_id=" & Master_Id & ""

                ElseIf strMasterTag.ToUpper = "BONUS" Then
                    SQL = "delete from bonus_setting where bon_id=" & Master_Id & ""

                ElseIf strMasterTag.ToUpper = "GRATMST" Then
                    SQL = "delete from gratuity_master where id=" & Master_Id & ""

                ElseIf strMasterTag.ToUpper = "REIMBURSE" Then
                    SQL = "delete from reimbursement_master where id=" & Master_Id & ""

                ElseIf strMasterTag.ToUpper = "ADVANCEPAYMENT" Or strMasterTag.ToUpper = "LOANPAYMENT" Then
                    ' Master_Id is the employee and Master_Id2 the transaction. For employee 12
                    ' and transaction 5, the payment with tran_id 5 and the schedule rows with
                    ' against_tran 5 for employee 12 are removed.
                    SQL = "Delete from loan_advance_payment where emp_id=" & Master_Id & " and tran_id=" & Master_Id2 & "; Delete  from loan_advance_schedule where emp_id=" & Master_Id & " and against_tran=" & Master_Id2 & " "
                ElseIf strMasterTag.ToUpper = "EMP_REIMBURSE" Then
                    ' The date goes in as a yyyy-MM-dd literal, which does not depend on culture,
                    ' while the employee id is bound. It is formatted before the 1900
                    ' substitution, so an omitted date becomes '0001-01-01'.
                    SQL = "delete from reimbursement_tra where emp_id=" & strParaPrefix & "Master_Id and paid_date='" + Dt_Applicable_Month.ToString("yyyy-MM-dd") + "' "
                ElseIf strMasterTag.ToUpper = "FIN_YEAR" Then
                    SQL = "delete from finance_year where id=" & Master_Id & ""
                ElseIf strMasterTag.ToUpper = "SAVING_INVESTMENT_DELETE" Then
                    ' Both values are quoted as strings and left to the database to convert. For
                    ' Access, Master_Id2 is also bound below.
                    SQL = "Delete from TdsSectionMst where id='" & Master_Id & "' and fin_year='" & Master_Id2 & "'"
                ElseIf strMasterTag.ToUpper = "PERQUSITIS_MST" Then
                    SQL = "Delete from Perquisites_Mst where id='" & Master_Id & "'"
                ElseIf strMasterTag.ToUpper = "CALC_MONTH" Then
                    SQL = "Delete from Calc_Month where id='" & Master_Id & "'"
                ElseIf strMasterTag.ToUpper = "LEAVE_ENCASHMENT" Or strMasterTag.ToUpper = "COMPOFF_ENCASH" Then
                    ' Leave and comp-off encashment share leave_encash_entry, keyed by sno_id.
                    SQL = "delete from leave_encash_entry where sno_id = " & strParaPrefix & "Master_Id"

                End If
            Else
                ' Any strDbType other than SQL or ACCESS lands here and is bound as Oracle below.
                ' Most tags map to a procedure name rather than statement text.
                Dim strParaPrefix As String = ":"
                If strMasterTag.ToUpper = "EMPMST" Then
                    ' Only the procedure name is set. Month and year for EMPMST are bound further
                    ' down, where the SQL Server path passed the user id instead.
                    SQL = "Sp_Delete_Employee"
                ElseIf strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" _
                    Or strMasterTag.ToUpper = "GRADE" Or strMasterTag.ToUpper = "QUALIFICATION" _
                    Or strMasterTag.ToUpper = "BLOODGROUP" Or strMasterTag.ToUpper = "RELIGION" _
                    Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "SOCIALSTATUS" _
                    Or strMasterTag.ToUpper = "LEAVETYPE" Or strMasterTag.ToUpper = "LEAVE_APPROVAL" Or strMasterTag.ToUpper = "ROLE" _
                    Then
                    ' This list has no LOANTYPE or RELATIONSHIP, so those two tags match no branch
                    ' on this path.
                    SQL = "sp_Delete_emp_common_master"
                ElseIf strMasterTag.ToUpper = "BRANCH" Then
                    SQL = "sp_Delete_Branch_Master"
                ElseIf strMasterTag.ToUpper = "COUNTRY" Or strMasterTag.ToUpper = "STATE" Or strMasterTag.ToUpper = "CITY" Then
                    SQL = "sp_Delete_country_state_city"
                ElseIf strMasterTag.ToUpper = "SHIFTMASTER" Then
                    SQL = "sp_Delete_Shift_Master"

                ElseIf strMasterTag.ToUpper = "SHIFTGROUP" Then
                    SQL = "sp_Delete_SHIFT_GROUP"

                ElseIf strMasterTag.ToUpper = "SHIFTGROUPDTL" Then
                    SQL = "sp_Delete_SHIFT_GROUP_Detail"

                ElseIf strMasterTag.ToUpper = "EMP_Q" Then
                    SQL = "sp_Delete_Qualification"
                ElseIf strMasterTag.ToUpper = "EMP_E" Then
                    SQL = "sp_Delete_Experience"


                ElseIf strMasterTag.ToUpper = "ROSTERMASTER" Then
                    SQL = "sp_Delete_RosterMaster"


                ElseIf strMasterTag.ToUpper = "LEAVEGROUP" Then
                    SQL = "sp_Delete_leavegroup_master"
                ElseIf strMasterTag.ToUpper = "HOLIDAYMST" Then
                    SQL = "sp_Delete_Holiday_master"

                ElseIf strMasterTag.ToUpper = "HOLIDAYGROUP" Then
                    SQL = "sp_Delete_holidaygroup_master"

                ElseIf strMasterTag.ToUpper = "DELETE_HOLIDAYGROUP" Then
                    SQL = "sp_Del_holidygrp_mst_yrly"

                ElseIf strMasterTag.ToUpper = "CATEGORY" Then
                    SQL = "sp_Delete_category_master_tra"

                ElseIf strMasterTag.ToUpper = "CATEGORY_ID" Then
                    SQL = "sp_Delete_category_ById"

                ElseIf strMasterTag.ToUpper = "COMPMST" Then
                    SQL = "sp_Delete_company_detail"

                ElseIf strMasterTag.ToUpper = "WO_II" Then
                    SQL = "sp_Delete_secondweeklyoff_tra"

                ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                    SQL = "sp_Delete_emp_leave_entry"

                ElseIf strMasterTag.ToUpper = "COMP_RULES" Then
                    SQL = "sp_Delete_company_rules_tra"

                ElseIf strMasterTag.ToUpper = "SHIFT_SCHEDULE" Then
                    SQL = "sp_Delete_emp_shift_schedule"

                ElseIf strMasterTag.ToUpper = "EMP_LEAVE" Then
                    SQL = "sp_Delete_emp_leave"

                ElseIf strMasterTag.ToUpper = "DEVICE" Then
                    SQL = "sp_Delete_Device_info"

                ElseIf strMasterTag.ToUpper = "USERACCESS" Then
                    SQL = "sp_Delete_user_access_master"
                ElseIf strMasterTag.ToUpper = "USERPERMISSION" Then
                    ' A few tags use plain delete text with the ':' marker instead of a procedure.
                    SQL = "delete from user_app_permission where userid=:Master_Id"
                ElseIf strMasterTag.ToUpper = "TEMPLATE_MST" Then
                    SQL = "delete from template_master where id=:Master_Id"
                ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                    SQL = "sp_Delete_tbl_sms_api"
                ElseIf strMasterTag.ToUpper = "APPROVER" Then
                    SQL = "delete from tbl_ApprovelMaster where emp_userid=:Master_Id"
                ElseIf strMasterTag.ToUpper = "REPORTTEMPLATE" Then
                    SQL = "sp_Delete_tbl_ReportTemplate"
                ElseIf strMasterTag.ToUpper = "REPORTCONFIGTRA" Then
                    SQL = "DELETE  from Report_Group_Tra where report_groupid=:Master_Id"
                ElseIf strMasterTag.ToUpper = "REPORTGROUPEMP" Then
                    SQL = "DELETE from ReportGroupEmpRelation where id=:Master_Id"
                ElseIf strMasterTag.ToUpper = "REPORTGROUPCONFIG" Then
                    SQL = "sp_delReportGroupMain"
                ElseIf strMasterTag.ToUpper = "SCHEDULER" Then
                    SQL = "DELETE FROM scheduler_master WHERE id=:Master_Id"
                End If
            End If
            ' Execution happens only once a statement or procedure name is in SQL. Access branches
            ' that already ran through DeleteMaster_Multiple never get here, because of Exit Try.
            If Not SQL Is Nothing Then
                ' #12:00:00 AM# is DateTime's minimum value, the default when no date is passed,
                ' and it lies below the range of SQL Server's datetime type, so it becomes 1
                ' January 1900 before binding. Both parts of '01/01/1900' are 01, so the parse
                ' does not depend on day-month order.
                If Dt_Applicable_Month = #12:00:00 AM# Then Dt_Applicable_Month = CDate("01/01/1900")
                ' Initialization comes before the AddParameter calls that follow for the same back
                ' end.
                InitializeCommand(strDbType)
                If strDbType.Trim.ToUpper = "SQL" Then
                    ' @Master_Id is bound for every SQL Server statement, even those that embed
                    ' the id as text and never reference it.
                    AddParameter("@Master_Id", SqlDbType.Int, 32, Master_Id)
                    ' These three tags read a second integer: the roster, the leave year, or the
                    ' holiday year.
                    If strMasterTag.ToUpper = "SHIFT_SCHEDULE" Or strMasterTag.ToUpper = "EMP_LEAVE" Or strMasterTag.ToUpper = "DELETE_HOLIDAYGROUP" Then
                        AddParameter("@Master_Id2", SqlDbType.Int, 32, Master_Id2)
                    End If
                    ' Only these tags get a date parameter; LEAVEGROUP needs it for the second
                    ' argument of sp_DeleteLeaveGroup.
                    If strMasterTag.ToUpper = "SHIFTGROUP" Or strMasterTag.ToUpper = "SHIFTGROUPDTL" Or _
                       strMasterTag.ToUpper = "WO_II" Or strMasterTag.ToUpper = "CATEGORY" Or strMasterTag.ToUpper = "LEAVEGROUP" Or strMasterTag.ToUpper = "CHECKCOMPOFF" Then
                        AddParameter("@Dt_Applicable_Month", SqlDbType.DateTime, 32, Dt_Applicable_Month)
                    End If
                ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
                    ' OleDb binds by position, not by name, so parameters are added in the order
                    ' their markers appear: Master_Id first, then Master_Id2 or the date.
                    AddParameter("@Master_Id", OleDbType.Integer, 32, Master_Id)
                    ' SAVING_INVESTMENT_DELETE is listed only here; its SQL Server text embeds
                    ' both values, so no second parameter is bound there.
                    If strMasterTag.ToUpper = "SHIFT_SCHEDULE" Or strMasterTag.ToUpper = "EMP_LEAVE" Or strMasterTag.ToUpper = "DELETE_HOLIDAYGROUP" Or strMasterTag.ToUpper = "SAVING_INVESTMENT_DELETE" Then
                        AddParameter("@Master_Id2", OleDbType.Integer, 32, Master_Id2)
                    End If
                    If strMasterTag.ToUpper = "SHIFTGROUP" Or strMasterTag.ToUpper = "SHIFTGROUPDTL" Or _
                       strMasterTag.ToUpper = "WO_II" Or strMasterTag.ToUpper = "CATEGORY" Then
                        ' LEAVEGROUP is absent here because its Access delete already ran as
                        ' literal statements and exited earlier.
                        AddParameter("@Dt_Applicable_Month", OleDbType.Date, 32, Dt_Applicable_Month)
                    End If
                Else
                    ' Oracle parameters use the ':' marker and state their direction explicitly as
                    ' input.
                    AddParameter(":Master_Id", OracleDbType.Int32, 32, Master_Id, ParameterDirection.Input)
                    If strMasterTag.ToUpper = "SHIFT_SCHEDULE" Or strMasterTag.ToUpper = "EMP_LEAVE" Or strMasterTag.ToUpper = "DELETE_HOLIDAYGROUP" Then
                        AddParameter(":Master_Id2", OracleDbType.Int32, 32, Master_Id2, ParameterDirection.Input)
                    End If
                    If strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" _
                        Or strMasterTag.ToUpper = "GRADE" Or strMasterTag.ToUpper = "QUALIFICATION" _
                        Or strMasterTag.ToUpper = "BLOODGROUP" Or strMasterTag.ToUpper = "RELIGION" _
                        Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "SOCIALSTATUS" _
                        Or strMasterTag.ToUpper = "LEAVETYPE" Or strMasterTag.ToUpper = "LEAVE_APPROVAL" Or strMasterTag.ToUpper = "ROLE" Then
                        ' The shared lookup procedure is told which tag_type to delete from.
                        AddParameter(":strMasterTag", OracleDbType.Varchar2, 50, strMasterTag, ParameterDirection.Input)
                    End If

                    If strMasterTag.ToUpper = "SHIFTGROUPDTL" Or strMasterTag.ToUpper = "SHIFTGROUP" Then
                        AddParameter(":strMasterTag", OracleDbType.Varchar2, 50, strMasterTag, ParameterDirection.Input)
                        ' Month and year go in as separate integers: a date in month 6 binds 6 and
                        ' that date's year.
                        AddParameter(":Dt_Applicable_Month", OracleDbType.Int32, 32, Dt_Applicable_Month.Month, ParameterDirection.Input)
                        AddParameter(":Dt_Applicable_year", OracleDbType.Int32, 32, Dt_Applicable_Month.Year, ParameterDirection.Input)
                    End If

                    If strMasterTag.ToUpper = "CATEGORY" Or strMasterTag.ToUpper = "WO_II" Then
                        ' Category and the second weekly off take the whole date instead.
                        AddParameter(":Dt_Applicable_Month", OracleDbType.Date, 32, Dt_Applicable_Month, ParameterDirection.Input)
                    End If
                    If strMasterTag.ToUpper = "EMPMST" Then
                        ' The employee procedure gets the same month and year split as the Access
                        ' employee delete, but after the 1900 substitution, so an omitted date
                        ' gives month 1 of 1900.
                        AddParameter(":Dt_Applicable_Month", OracleDbType.Int32, 32, Dt_Applicable_Month.Month, ParameterDirection.Input)
                        AddParameter(":Dt_Applicable_year", OracleDbType.Int32, 32, Dt_Applicable_Month.Year, ParameterDirection.Input)
                    End If
                End If
                ' The Boolean from ExecuteStoredProcedure becomes the result for every path that
                ' set SQL.
                blnResult = ExecuteStoredProcedure(strDbType)
            End If
        Catch ex As Exception
            ' The caller gets a plain Exception carrying the original message and the original's
            ' inner exception, not the original exception object or its type.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        ' This is False unless one of the deletes above set it.
        Return blnResult
    End Function
#End Region
End Class
