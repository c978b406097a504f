' Builds the Access SQL for one named master record or usage check and prepares a command with its
' parameters. The instance's strMasterTag picks the query. MasterName, Master_Id, intParentId and
' Date_App fill it, either as positional OleDb parameters or, for some tags, as text spliced into
' the SQL. SQL is assigned first, then InitializeCommand runs, then the AddParameter calls follow
' in a fixed order. Nothing is executed here: the method only leaves SQL and the parameters set
' up.
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic

Partial Public Class DalCommonMaster
    Inherits DALBase

#Region ""

    ''' <summary>
    ''' What each argument means depends on the tag. MasterName is a name, code, card number, report
    ''' type or log button name. Master_Id is the id to leave out, the id being looked up, or an
    ''' employee id. intParentId picks which column is compared, or filters cities by parent.
    ''' Date_App is used only by the date-based checks.
    ''' </summary>
    Private Sub GetMasterByName_Access(ByVal MasterName As String, ByVal Master_Id As Integer, Optional ByVal intParentId As Integer = 0, Optional ByVal strDbtype As String = "ACCESS", Optional ByVal Date_App As Date = #12:00:00 AM#)
        Try
            ' Tags are compared upper-cased, so "empmst" and "EMPMST" pick the same query. Most
            ' branches look for another row with the same value but a different id, so any
            ' returned row is a duplicate. For example, when record 5 is renamed to "Sales", id<>5
            ' keeps record 5 from matching itself, and only a second "Sales" row is returned.
            If strMasterTag.ToUpper = "EMPMST" Then
                SQL = "Select * from employees where employee_code =@MasterName and employee_id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "EMPMST_CARDNO" Then
                SQL = "Select * from employees where card_no =@MasterName and employee_id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = "GRADE" Or strMasterTag.ToUpper = "QUALIFICATION" Or strMasterTag.ToUpper = "BLOODGROUP" Or strMasterTag.ToUpper = "RELIGION" Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "SOCIALSTATUS" Or strMasterTag.ToUpper = "SHIFTGROUP" Or strMasterTag.ToUpper = "LEAVETYPE" Or strMasterTag.ToUpper = "LEAVE_APPROVAL" Or strMasterTag.ToUpper = "ROLE" Or strMasterTag.ToUpper = "RELATIONSHIP" Then
                ' For LEAVETYPE, intParentId 1 checks the display name. Any other value, and every
                ' other tag in this group, checks the name.
                If intParentId = 1 And strMasterTag.ToUpper = "LEAVETYPE" Then
                    ' The tag is written into the tag_type literal as it was passed, not
                    ' upper-cased.
                    SQL = "Select * from emp_common_master where disp_name =@MasterName and id<>@Master_Id and  tag_type='" & strMasterTag & "'"
                Else
                    SQL = "Select * from emp_common_master where name =@MasterName and id<>@Master_Id and  tag_type='" & strMasterTag & "'"
                End If
            ElseIf strMasterTag.ToUpper = "BRANCH" Then
                SQL = "Select * from branch_master where name =@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "CITY" Then
                ' Only CITY also filters on PARENT_ID, so the same city name may exist under
                ' different PARENT_ID values.
                SQL = "Select * from country_state_city where tag_type='CITY' AND name =@MasterName and id<>@Master_Id AND PARENT_ID=@PARENT_ID"
            ElseIf strMasterTag.ToUpper = "COUNTRY" Then
                SQL = "Select * from country_state_city where tag_type='COUNTRY' AND name =@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "STATE" Then
                SQL = "Select * from country_state_city where tag_type='STATE' AND name =@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "SHIFTMASTER" Then
                ' If intParentId is neither 0 nor 1, SQL is not assigned here and keeps its
                ' previous value. The same is true for any tag not listed in this chain.
                If intParentId = 0 Then
                    SQL = "Select * from shift_master where name=@MasterName and id<>@Master_Id"
                ElseIf intParentId = 1 Then
                    SQL = "Select * from shift_master where disp_name=@MasterName and id<>@Master_Id"
                End If
            ElseIf strMasterTag.ToUpper = "ROSTERMASTER" Then
                SQL = "Select * from roster_master where name=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "LEAVEGROUP" Then
                SQL = "Select * from leavegroup_master where group_name =@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "HOLIDAYMST" Then
                ' Both sides go through cdate, so a holiday only clashes when the name and the
                ' date both match.
                SQL = "Select * from holiday_master where name =@MasterName  and id<>@Master_Id  and cdate(holiday_date)=cdate(@Date_App)"
            ElseIf strMasterTag.ToUpper = "HOLIDAYGROUP" Then
                SQL = "Select * from holidaygroup_master where group_name =@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "CATEGORY" Then
                SQL = "Select * from category_master_tra where name =@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "COMPMST" Then
                If intParentId = 1 Then
                    SQL = "Select * from company_detail where code=@MasterName and id<>@Master_Id"
                Else
                    SQL = "Select * from company_detail where company_nm=@MasterName and id<>@Master_Id"
                End If
            ElseIf strMasterTag.ToUpper = "COMPMST_DEL" Then
                ' From here to USERPERMISSION the queries ask whether Master_Id is still
                ' referenced by other rows. The MasterName parameter is not bound for these tags.
                ' clng converts the stored column to a long before comparing.
                SQL = "Select * from employees where clng(comp_id)=@Master_Id"
            ElseIf strMasterTag.ToUpper = "EMP_LEAVE" Then
                ' The employee id is spliced into the text rather than bound. Rows whose leave_id
                ' converts to 1006 are left out.
                SQL = "Select * from emp_leave_entry where employee_id=" & Master_Id.ToString & " and clng(leave_id)<>1006"
            ElseIf strMasterTag.ToUpper = "ROSTER_EXIST" Then
                SQL = "Select * from roster_tra where shift_id=@Master_Id"
            ElseIf strMasterTag.ToUpper = "DEFAULT_SHIFT" Then
                SQL = "Select * from employees where shift_id=@Master_Id"
            ElseIf strMasterTag.ToUpper = "ROSTER_SCHEDULE_EXIST" Then
                SQL = "select * from emp_shift_schedule where roster_id=@Master_Id"
            ElseIf strMasterTag.ToUpper = "SHIFTGROUP_USED" Then
                SQL = "select * from employees where shift_groupid=@Master_Id"
            ElseIf strMasterTag.ToUpper = "USERPERMISSION" Then
                SQL = "select * from user_app_permission where clng(userid)=@Master_Id"
            ElseIf strMasterTag.ToUpper = "TEMPLATE_MST" Then
                SQL = "select * from template_master where name=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "EMAILCONFIQ" Then
                SQL = "select * from EmailSetup where name=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "SCHEDULERCHECKCODE" Then
                SQL = "select trim(a.name) as name from scheduler_master a where a.short_name=@MasterName and  a.id <> @Master_Id"
            ElseIf strMasterTag.ToUpper = "SCHEDULERCHECKNAME" Then
                SQL = "select trim(a.name) as name from scheduler_master a where  a.name=@MasterName and a.id <> @Master_Id "
            ElseIf strMasterTag.ToUpper = "SCHEDULER" Then
                ' This uses = rather than <>, so it fetches the scheduler row with exactly this
                ' type and id instead of looking for a duplicate.
                SQL = "select * from scheduler_master where type=@MasterName and id =@Master_Id"
            ElseIf strMasterTag.ToUpper = "REPORTGROUPMAIN" Then
                SQL = "select trim(a.name) as name from ReportGroupMain a where a.name=@MasterName and a.id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "REPORTCONFIGTRA" Then
                ' This compares against report_groupid, not id. distinct collapses repeated names
                ' into one row.
                SQL = "select distinct  trim(a.name) as name from Report_Group_Tra a where a.name=@MasterName and a.report_groupid<>@Master_Id  "
            ElseIf strMasterTag.ToUpper = "REPORTGROUPEMP" Then
                SQL = "select distinct trim(a.name) as name from ReportGroupEmpRelation a where a.name=@MasterName and  a.id<>@Master_Id  "
            ElseIf strMasterTag.ToUpper = "SMSCONFIQ" Then
                SQL = "select * from tbl_SmsSetup where name=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "SMSCONFIQSNAME" Then
                SQL = "select * from tbl_SmsSetup where short_name=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "TEMPLATE" Then
                Dim strval As String
                ' An intParentId of 0 selects SMS templates, and any other value selects Email
                ' templates.
                If intParentId = 0 Then strval = "SMS" Else strval = "Email"
                SQL = "select * from tbl_TemplateConfig where name=@MasterName and process_tag='" & strval & "' and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "TEMPLATESNAME" Then
                Dim strval As String
                If intParentId = 0 Then strval = "SMS" Else strval = "Email"
                SQL = "select * from tbl_TemplateConfig where short_name=@MasterName and process_tag='" & strval & "' and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                SQL = "Select * from tbl_sms_api where name=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "SMSAPISHORT" Then
                SQL = "Select * from tbl_sms_api where short_name=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "FIELDTYPE" Then
                ' A MasterName of "real_time" in any case returns a fixed set of field names.
                ' Otherwise the fields for that tag type are returned along with those tagged
                ' 'ALL'.
                If MasterName.ToUpper = "REAL_TIME" Then
                    SQL = "select distinct fieldname as [Field Name] from tbl_TemplateField_Master where fieldname in ('Employee Name','Employee Code','Card No.','Branch','Department','Designation','Punch Time')"
                Else
                    SQL = "select trim(fieldname) as [Field Name] from tbl_TemplateField_Master where tagtype=@MasterName or tagtype='ALL'"
                End If

            ElseIf strMasterTag.ToUpper = "REPORT_TEMPLATE" Then
                ' This uses > instead of <>, so it lists the templates of a report type whose
                ' template_id is above Master_Id. iif(isnull(...)) turns a null header or
                ' subheader into an empty string.
                SQL = "select template_id as id,trim(a.name) as name,iif(isnull(a.Header),'',trim(a.Header)) as Header,iif(isnull(a.Subheader),'',trim(a.Subheader))  as Subheader from tbl_ReportTemplate a where a.Report_type =@MasterName and a.template_id>@Master_Id "
            ElseIf strMasterTag.ToUpper = "REPORTTEMPLATESHORT" Then
                SQL = "Select * from tbl_ReportTemplate where SortName=@MasterName and template_id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "REPORTTEMPLATENAME" Then
                SQL = "Select * from tbl_ReportTemplate where Name=@MasterName and template_id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "MASTER_LOG" Then
                ' The button name is spliced in with each single quote doubled, so O'Neil becomes
                ' O''Neil inside the literal. The two log tags produce identical SQL.
                SQL = "select  iif(isnull(a.tran_date),'',trim(a.tran_date)) as  [Transaction Date],iif(isnull(a.button_name),'',trim(a.button_name))  as [Master Name],iif(isnull(a.tran_type),'',trim(a.tran_type))  as [Action],iif(isnull(a.field_set),'',trim(a.field_set)) as [Field],iif(isnull(b.prev_set_value),'',trim(b.prev_set_value)) as [Previous Value],iif(isnull(b.curr_set_value),'',trim(b.curr_set_value))  as [Current Value],iif(isnull(c.login_name),'',trim(c.login_name)) as [Done By],iif(isnull(a.status),'',trim(a.status))  as [Status] from (( tbl_log_detail a left  join tbl_log_detail_tran b  on a.tran_id = b.tran_id) left  join login_info c on a.[user_id] = c.id) where a.button_name='" + Replace(MasterName, "'", "''") + "' "
            ElseIf strMasterTag.ToUpper = "TRANSACTION_LOG" Then
                SQL = "select  iif(isnull(a.tran_date),'',trim(a.tran_date)) as  [Transaction Date],iif(isnull(a.button_name),'',trim(a.button_name))  as [Master Name],iif(isnull(a.tran_type),'',trim(a.tran_type))  as [Action],iif(isnull(a.field_set),'',trim(a.field_set)) as [Field],iif(isnull(b.prev_set_value),'',trim(b.prev_set_value)) as [Previous Value],iif(isnull(b.curr_set_value),'',trim(b.curr_set_value))  as [Current Value],iif(isnull(c.login_name),'',trim(c.login_name)) as [Done By],iif(isnull(a.status),'',trim(a.status))  as [Status] from (( tbl_log_detail a left  join tbl_log_detail_tran b  on a.tran_id = b.tran_id) left  join login_info c on a.[user_id] = c.id) where a.button_name='" + Replace(MasterName, "'", "''") + "' "
            ElseIf strMasterTag.ToUpper = "SELECT_MASTER" Then
                ' & characters are stripped from the button names before distinct is applied, so
                ' names that differ only by & return one row.
                SQL = "Select distinct trim(replace(button_name,'&','')) as Master from tbl_log_detail"

            ElseIf strMasterTag.ToUpper = "BANKMST" Then
                If intParentId = 1 Then
                    SQL = "Select * from Bank_Master where bank_name =@MasterName and id<>@Master_Id"

                ElseIf intParentId = 2 Then
                    SQL = "Select * from Bank_Master where disp_name =@MasterName and id<>@Master_Id"

                ElseIf intParentId = 3 Then
                    ' len(ifsc_code)>0 stops a blank IFSC code from ever counting as a duplicate.
                    ' If intParentId is not 1, 2 or 3, SQL is not assigned.
                    SQL = "Select * from Bank_Master where ifsc_code =@MasterName and id<>@Master_Id and len(ifsc_code)>0"
                End If
            ElseIf strMasterTag.ToUpper = "PAYGRPMST" Then
                SQL = "Select * from paygroup_master where grp_name =@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "SLABMST" Then
                SQL = "Select * from slab_master where name =@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "COMPMST_PF" Then
                SQL = "Select * from company_detail where pf_no=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "COMPMST_ESIC" Then
                SQL = "Select * from company_detail where esic_no=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "EMP_SAL" Then
                ' This counts the distinct month_date values for the employee, and HAVING returns
                ' a row only when there are two or more. For example, two distinct months give one
                ' row with month_count 2, while a single month gives no rows.
                SQL = "select count(month_date) as month_count from (select distinct month_date from emp_allowance_master where employee_id=" & Master_Id.ToString & " ) having count(month_date)>1"
            ElseIf strMasterTag.ToUpper = "FILL_EMPALW" Then
                ' Lists the active pay group rows joined to earning allowances (tag_type 'E'),
                ' with the employee's own values left-joined. When the employee has no row,
                ' month_date falls back to DateSerial(current year, current month, 1), the first
                ' day of the current month. alw_amount and alw_value fall back to 0.
                SQL = "Select a.id as paygroup_id,iif(isnull(c.month_date),DateSerial(Year(Date()),Month(Date()),+1),c.month_date) as month_date," & _
                               Master_Id.ToString & " as employee_id,a.alw_id,b.name as alw_name,b.tag_type as alw_nature,b.calculation_base as calc_type,b.calculation_style,999999 as amount,iif(isnull(c.alw_amount),0,c.alw_amount) as alw_amount,iif(isnull(c.alw_value),0,c.alw_value) as alw_value,b.disp_pos" & _
                               " from ((paygroup_master a inner join allowance_master b on (a.alw_id=b.id and b.tag_type='E'))" & _
                               " left outer join emp_allowance_tra c on (a.alw_id=c.alw_id and c.employee_id=" & Master_Id.ToString & ")) where a.is_active=true"

            ElseIf strMasterTag.ToUpper = "FILL_EMPDED" Then
                ' This is the same shape as FILL_EMPALW, but for deductions (tag_type 'D'), and it
                ' has no paygroup_id column.
                SQL = "Select iif(isnull(c.month_date),DateSerial(Year(Date()),Month(Date()),+1),c.month_date) as month_date," & _
                                 Master_Id.ToString & " as employee_id,a.alw_id,b.name as alw_name,b.tag_type as alw_nature,b.calculation_base as calc_type,b.calculation_style,999999 as amount,iif(isnull(c.alw_amount),0,c.alw_amount) as alw_amount,iif(isnull(c.alw_value),0,c.alw_value) as alw_value,b.disp_pos" & _
                                 " from ((paygroup_master a inner join allowance_master b on (a.alw_id=b.id and b.tag_type='D'))" & _
                                 " left outer join emp_allowance_tra c on (a.alw_id=c.alw_id and c.employee_id=" & Master_Id.ToString & ")) where a.is_active=true"

            ElseIf strMasterTag.ToUpper = "DUP_CALC_MONTH" Then
                ' Any other calc_month row with the same att_month makes this return rows.
                SQL = "Select * from calc_month where id<>@Master_Id and att_month=@Date_App"
            ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                ' Returns the leave group only when the year of its start_month equals the year of
                ' Date_App.
                SQL = "Select * from leavegroup_master where id=@Master_Id and year(start_month)=year(@Date_App)"
            ElseIf strMasterTag.ToUpper = "EXIST_ATTENDANCE" Then
                ' Formatting the date as yyyy-MM-dd keeps the spliced literal the same under every
                ' culture, and cdate on both sides compares the values as dates.
                SQL = "select * from emp_working_tra where cdate(month_date)=cdate('" & Date_App.ToString("yyyy-MM-dd") & "') "
            ElseIf strMasterTag.ToUpper = "EXIST_SALARY" Then
                SQL = "select * from emp_allowance_tra where cdate(month_date)=cdate('" & Date_App.ToString("yyyy-MM-dd") & "') "
            End If

            ' The default argument is the minimum Date. It is replaced only after SQL is built, so
            ' the change affects only the bound @Date_App value.
            If Date_App = #12:00:00 AM# Then Date_App = "01/01/1900"
            InitializeCommand(strDbtype)
            ' Parameters are added in this order: MasterName, Master_Id, PARENT_ID, then Date_App.
            ' OLE DB binds them by position, not by name, so the placeholders in a query must
            ' appear in that same order. DUP_CALC_MONTH, LEAVE_ENTRY and the in-use checks name no
            ' MasterName and get none.
            If strMasterTag.ToUpper <> "DUP_CALC_MONTH" And strMasterTag.ToUpper <> "LEAVE_ENTRY" And strMasterTag.ToUpper <> "COMPMST_DEL" And strMasterTag.ToUpper <> "ROSTER_EXIST" _
                And strMasterTag.ToUpper <> "DEFAULT_SHIFT" And strMasterTag.ToUpper <> "ROSTER_SCHEDULE_EXIST" And strMasterTag.ToUpper <> "SHIFTGROUP_USED" And strMasterTag.ToUpper <> "USERPERMISSION" Then
                ' MasterName is bound as a Char parameter of size 100.
                AddParameter("@MasterName", System.Data.OleDb.OleDbType.Char, 100, MasterName)
            End If
            AddParameter("@Master_Id", System.Data.OleDb.OleDbType.Integer, 32, Master_Id)
            ' CITY is the only query with a @PARENT_ID placeholder, and it comes after @Master_Id,
            ' matching this binding order.
            If strMasterTag.ToUpper = "CITY" Then
                AddParameter("@PARENT_ID", System.Data.OleDb.OleDbType.Integer, 32, intParentId)
            End If
            ' Of the queries built above, HOLIDAYMST, DUP_CALC_MONTH and LEAVE_ENTRY reference
            ' @Date_App. In each of them it is the last placeholder, so binding it last lines up
            ' with its position.
            If strMasterTag.ToUpper = "HOLIDAYMST" Or strMasterTag.ToUpper = "PF" Or strMasterTag.ToUpper = "ESIC" Or strMasterTag.ToUpper = "ADVANCEPAYMENT" Or strMasterTag.ToUpper = "LOANPAYMENT" Or strMasterTag.ToUpper = "EXIST_ATTENDANCE" Or strMasterTag.ToUpper = "EXIST_SALARY" Or strMasterTag.ToUpper = "EMP_REIMBURSE" Or strMasterTag.ToUpper = "DUP_CALC_MONTH" Or strMasterTag.ToUpper = "LEAVE_ENTRY" Or strMasterTag.ToUpper = "EXIST_ATTENDANCE" Or strMasterTag.ToUpper = "EXIST_SALARY" Then
                AddParameter("@Date_App", System.Data.OleDb.OleDbType.Date, 16, Date_App)
            End If
        Catch ex As Exception
            ' Callers receive a plain Exception that carries the original message and the
            ' original's InnerException, not the caught exception object itself.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region

End Class
