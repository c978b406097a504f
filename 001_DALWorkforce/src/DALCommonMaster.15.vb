Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports VB = Microsoft.VisualBasic
Imports DTO.CommonMaster
Imports DTO.SalaryInput
Imports System.Data.DataTable
Imports DTO


Partial Public Class DalCommonMaster
    Inherits DALBase

#Region "Master Information"

    Public Function GetMasterByName(ByVal MasterName As String, ByVal Master_Id As Integer, Optional ByVal intParentId As Integer = 0, Optional ByVal strDbType As String = "SQL", Optional ByVal Date_App As Date = #12:00:00 AM#) As DataSet
        Dim ds As DataSet
        Dim strNameType As String
        Dim strNameFrom As String
        Dim Name As String()
        Try
            ds = New DataSet
            ' strDbType is trimmed and upper-cased before the comparison, so " sql " also selects
            ' this branch. A Nothing value throws here, and the Catch block rethrows it.
            If strDbType.Trim.ToUpper = "SQL" Then  'GET FOR SQL ENVIRONMENT
                ' Each tag is upper-cased before it is compared, so the tag is matched without
                ' regard to case. If no branch matches, or a nested branch such as SHIFTMASTER or
                ' BANKMST gets an intParentId it does not test, SQL is not assigned here and keeps
                ' whatever it held before.
                If strMasterTag.ToUpper = "EMPMST" Then
                    ' Most duplicate checks follow this pattern: find rows with the same value but
                    ' a different id. For example, editing employee 5 with code E01 returns only
                    ' other employees coded E01. For a new record, pass an id that no row has, so
                    ' that every match counts.
                    SQL = "Select * from employees where employee_code =@MasterName and employee_id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "EMPMST_CARDNO" Then
                    SQL = "Select * from employees where card_no =@MasterName and employee_id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = "GRADE" Or strMasterTag.ToUpper = "QUALIFICATION" Or strMasterTag.ToUpper = "BLOODGROUP" Or strMasterTag.ToUpper = "RELIGION" Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "SOCIALSTATUS" Or strMasterTag.ToUpper = "SHIFTGROUP" Or strMasterTag.ToUpper = "LEAVETYPE" Or strMasterTag.ToUpper = "LEAVE_APPROVAL" Or strMasterTag.ToUpper = "ROLE" Or strMasterTag.ToUpper = "REPORTGROUPMASTER" Or strMasterTag.ToUpper = "LOANTYPE" Or strMasterTag.ToUpper = "RELATIONSHIP" Then
                    ' For LEAVETYPE and LOANTYPE only, an intParentId of 1 checks the display name
                    ' instead of the name. The tag text itself is joined into the literal with its
                    ' original case.
                    If intParentId = 1 And (strMasterTag.ToUpper = "LEAVETYPE" Or strMasterTag.ToUpper = "LOANTYPE") Then
                        SQL = "Select * from emp_common_master where disp_name =@MasterName and id<>@Master_Id and  tag_type='" & strMasterTag & "'"
                    Else
                        SQL = "Select * from emp_common_master where name =@MasterName and id<>@Master_Id and  tag_type='" & strMasterTag & "'"
                    End If

                ElseIf strMasterTag.ToUpper = "BRANCH" Then
                    SQL = "Select * from branch_master where name =@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "CITY" Then
                    ' City names are checked only within the parent given by intParentId, so the
                    ' same city name may exist under different parents.
                    SQL = "Select * from country_state_city where tag_type='CITY' AND name =@MasterName and id<>@Master_Id AND PARENT_ID=@PARENT_ID"
                ElseIf strMasterTag.ToUpper = "COUNTRY" Then
                    SQL = "Select * from country_state_city where tag_type='COUNTRY' AND name =@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "STATE" Then
                    SQL = "Select * from country_state_city where tag_type='STATE' AND name =@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "SHIFTMASTER" Then
                    ' 0 checks the shift name and 1 checks the display name.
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
                    ' A holiday counts as a duplicate only if both its name and its date match, so
                    ' the same name on another date is allowed.
                    SQL = "Select * from holiday_master where name =@MasterName and date=@Date_App and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "HOLIDAYGROUP" Then
                    SQL = "Select * from holidaygroup_master where group_name =@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "CATEGORY" Then
                    SQL = "Select * from category_master_tra where name =@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "COMPMST" Then
                    If intParentId = 1 Then 'company code
                        SQL = "Select * from company_detail where code=@MasterName and id<>@Master_Id"
                    Else 'company name 
                        SQL = "Select * from company_detail where company_nm=@MasterName and id<>@Master_Id"
                    End If

                ElseIf strMasterTag.ToUpper = "COMPMST_DEL" Then
                    ' This query finds employees attached to the company id, not duplicates. Any
                    ' row returned means the company is still referenced.
                    SQL = "Select * from employees where comp_id=@Master_Id"

                ElseIf strMasterTag.ToUpper = "EMP_LEAVE" Then
                    ' Lists the employee's leave entries, except those whose leave_id is 1006.
                    SQL = "Select * from emp_leave_entry where employee_id=@Master_Id and leave_id<>1006"
                ElseIf strMasterTag.ToUpper = "ROSTER_EXIST" Then
                    SQL = "Select * from roster_tra where shift_id=@Master_Id"

                ElseIf strMasterTag.ToUpper = "DEFAULT_SHIFT" Then
                    SQL = "Select * from employees where shift_id=@Master_Id"

                ElseIf strMasterTag.ToUpper = "ROSTER_SCHEDULE_EXIST" Then
                    SQL = "select * from emp_shift_schedule where roster_id=@Master_Id"

                ElseIf strMasterTag.ToUpper = "USERPERMISSION" Then
                    SQL = "select * from user_app_permission where userid=@Master_Id"

                ElseIf strMasterTag.ToUpper = "TEMPLATE_MST" Then
                    SQL = "select * from template_master where name=@MasterName and id<>@Master_Id"

                ElseIf strMasterTag.ToUpper = "EMAILCONFIQ" Then
                    SQL = "select * from EmailSetup where name=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "SCHEDULERCHECKCODE" Then
                    ' These scheduler checks return only the name column, which is enough for the
                    ' caller to test whether the result is empty.
                    SQL = "select name from scheduler_master where id <> @Master_Id and short_name=@MasterName"
                ElseIf strMasterTag.ToUpper = "SCHEDULERCHECKNAME" Then
                    SQL = "select name from scheduler_master where id <> @Master_Id and name=@MasterName"
                ElseIf strMasterTag.ToUpper = "SCHEDULER" Then
                    SQL = "select * from scheduler_master where id =@Master_Id and type=@MasterName"
                ElseIf strMasterTag.ToUpper = "REPORTGROUPMAIN" Then
                    SQL = "select name from ReportGroupMain where id<>@Master_Id and name=@MasterName"
                ElseIf strMasterTag.ToUpper = "REPORTCONFIGTRA" Then
                    SQL = "select distinct  name from Report_Group_Tra where report_groupid<>@Master_Id and name=@MasterName"
                ElseIf strMasterTag.ToUpper = "REPORTGROUPEMP" Then
                    SQL = "select distinct name from ReportGroupEmpRelation where id<>@Master_Id and name=@MasterName"
                ElseIf strMasterTag.ToUpper = "SMSCONFIQ" Then
                    SQL = "select * from tbl_SmsSetup where name=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "SMSCONFIQSNAME" Then
                    SQL = "select * from tbl_SmsSetup where short_name=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "TEMPLATE" Then
                    ' intParentId 0 checks SMS templates, and any other value checks Email
                    ' templates. The TEMPLATESNAME branch below uses the same rule.
                    Dim strTemp As String
                    If intParentId = 0 Then
                        strTemp = "SMS"
                    Else
                        strTemp = "Email"
                    End If
                    SQL = "select * from tbl_TemplateConfig where name=@MasterName and process_tag='" & strTemp & "' and id<>@Master_Id"

                ElseIf strMasterTag.ToUpper = "TEMPLATESNAME" Then
                    Dim strTemp As String
                    If intParentId = 0 Then
                        strTemp = "SMS"
                    Else
                        strTemp = "Email"
                    End If
                    SQL = "select * from tbl_TemplateConfig where short_name=@MasterName and process_tag='" & strTemp & "' and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                    SQL = "Select * from tbl_sms_api where name=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "SMSAPISHORT" Then
                    SQL = "Select * from tbl_sms_api where short_name=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "FIELDTYPE" Then
                    ' The upper-case comparison means "real_time" and "Real_Time" both get the
                    ' fixed list of field names. Any other value returns the fields tagged with
                    ' that value plus those tagged ALL.
                    If MasterName.ToUpper = "REAL_TIME" Then
                        SQL = "select distinct fieldname as [Field Name] from tbl_TemplateField_Master where fieldname in ('Employee Name','Employee Code','Card No.','Branch','Department','Designation','Punch Time')"
                    Else
                        SQL = "select fieldname as [Field Name] from tbl_TemplateField_Master where tagtype=@MasterName or tagtype='ALL'"
                    End If
                ElseIf strMasterTag.ToUpper = "REPORT_TEMPLATE" Then
                    ' This query uses greater-than rather than not-equal, so it lists the
                    ' templates of the type whose id is above Master_Id. Passing 0, for example,
                    ' lists every template with a positive id.
                    SQL = "select template_id as id,name,isnull(Header,'') as Header,isnull(Subheader,'') as Subheader from tbl_ReportTemplate where Report_type =@MasterName and template_id>@Master_Id "
                ElseIf strMasterTag.ToUpper = "REPORTTEMPLATESHORT" Then
                    SQL = "Select * from tbl_ReportTemplate where SortName=@MasterName and template_id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "REPORTTEMPLATENAME" Then
                    SQL = "Select * from tbl_ReportTemplate where Name=@MasterName and template_id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "MASTER_LOG" Then
                    ' The outer joins keep log rows that have no field detail or no matching
                    ' login, and isnull turns their missing columns into empty text.
                    ' TRANSACTION_LOG runs the same query.
                    SQL = "select isnull(a.tran_date,'') as [Transaction Date], isnull(a.button_name,'') as [Master Name], isnull(a.tran_type,'') as [Action], isnull(b.field_set,'') as [Field], isnull(b.prev_set_value,'') as [Previous Value], isnull(b.curr_set_value,'') as [Current Value], isnull(c.login_name,'') as [Done By], isnull(a.[status],'') as [Status] from tbl_log_detail a left outer join tbl_log_detail_tran b  on a.tran_id = b.tran_id left outer join login_info c on a.[user_id] = c.id where a.button_name=@MasterName "
                ElseIf strMasterTag.ToUpper = "TRANSACTION_LOG" Then
                    SQL = "select isnull(a.tran_date,'') as [Transaction Date], isnull(a.button_name,'') as [Master Name], isnull(a.tran_type,'') as [Action], isnull(b.field_set,'') as [Field], isnull(b.prev_set_value,'') as [Previous Value], isnull(b.curr_set_value,'') as [Current Value], isnull(c.login_name,'') as [Done By], isnull(a.[status],'') as [Status] from tbl_log_detail a left outer join tbl_log_detail_tran b  on a.tran_id = b.tran_id left outer join login_info c on a.[user_id] = c.id where a.button_name=@MasterName "
                ElseIf strMasterTag.ToUpper = "SELECT_MASTER" Then
                    ' Every '&' is removed and leading spaces are trimmed before distinct is
                    ' applied, so "&Save" and "Save" come back as a single entry.
                    SQL = "Select distinct ltrim(replace(button_name,'&','')) as Master from tbl_log_detail"
                ElseIf strMasterTag.ToUpper = "EMP_SAL" Then
                    ' The having clause returns a row only when the employee has allowance records
                    ' for more than one distinct month. Three months give one row with month_count
                    ' 3, while a single month gives an empty table.
                    SQL = "select count(distinct month_date) as month_count from emp_allowance_master where employee_id=@Master_Id having count(distinct month_date)>1"
                ElseIf strMasterTag.ToUpper = "COMPMST_PF" Then
                    SQL = "Select * from company_detail where pf_no=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "COMPMST_ESIC" Then
                    SQL = "Select * from company_detail where esic_no=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "EMP_PF_D" Then
                    SQL = "Select * from employees where pf_no = @MasterName and employee_id <> @Master_Id"
                ElseIf strMasterTag.ToUpper = "EMP_ESIC_D" Then
                    SQL = "Select * from employees where esi_no = @MasterName and employee_id <> @Master_Id"
                ElseIf strMasterTag.ToUpper = "BANKMST" Then
                    If intParentId = 1 Then
                        SQL = "Select * from Bank_Master where bank_name =@MasterName and id<>@Master_Id"
                    ElseIf intParentId = 2 Then
                        SQL = "Select * from Bank_Master where disp_name =@MasterName and id<>@Master_Id"
                    ElseIf intParentId = 3 Then
                        ' Blank IFSC codes never count as duplicates, because len(ifsc_code)>0
                        ' excludes them. intParentId 1, 2 and 3 choose between bank name, display
                        ' name and IFSC code.
                        SQL = "Select * from Bank_Master where ifsc_code =@MasterName and id<>@Master_Id and len(ifsc_code)>0"
                    End If
                ElseIf strMasterTag.ToUpper = "PAYGRPMST" Then
                    SQL = "Select * from paygroup_master where grp_name =@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "SLABMST" Then
                    SQL = "Select * from slab_master where name =@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "NOMINATION" Then
                    ' Here @Master_Id is the employee and @PARENT_ID is the nomination's sno. A
                    ' nominee name clashes only with other nominations of the same employee.
                    SQL = "Select * from emp_nomination where name_n =@MasterName and emp_id=@Master_Id and sno<>@PARENT_ID"
                ElseIf (strMasterTag.ToUpper = "E" Or strMasterTag.ToUpper = "D") Then
                    ' Tags E and D share allowance_master. intParentId 0 checks the name, and any
                    ' other value checks the display name.
                    If intParentId = 0 Then  'name validation
                        SQL = "Select * from allowance_master where name=@MasterName and id<>@Master_Id"
                    Else    'display name validation
                        SQL = "Select * from allowance_master where disp_name=@MasterName and id<>@Master_Id"
                    End If
                ElseIf strMasterTag.ToUpper = "OTMST" Then
                    SQL = "Select * from ot_config where ot_name=@MasterName and ot_id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "ESIC" Then
                    ' intParentId 1 checks for another ESIC setting with the same applicable date,
                    ' and any other value checks the name. The PF branch below follows the same
                    ' rule.
                    If intParentId = 1 Then  'APP_date validation
                        SQL = "Select * from esic_config where  app_date=@Date_App and esic_id<>@Master_Id"
                    Else    'esic name validation
                        SQL = "Select * from esic_config where  esic_name=@MasterName and esic_id<>@Master_Id"
                    End If

                ElseIf strMasterTag.ToUpper = "PF" Then
                    If intParentId = 1 Then  'Pf APP_date validation
                        SQL = "Select * from pf_setting where  pf_appldate=@Date_App and pf_id<>@Master_Id"
                    Else    'PF name validation
                        SQL = "Select * from pf_setting where  pf_name=@MasterName and pf_id<>@Master_Id"
                    End If
                ElseIf strMasterTag.ToUpper = "BONUS" Then
                    SQL = "Select * from bonus_setting where bon_name=@MasterName and bon_id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "ARREARS" Then
                    SQL = "Select * from arrear_master where name=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "GRATMST" Then
                    SQL = "Select * from gratuity_master where name=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "PTMST" Then
                    SQL = "Select * from pt_master where name=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "REIMBURSE" Then
                    SQL = "Select * from reimbursement_master where name=@MasterName and id<>@Master_Id"

                ElseIf strMasterTag.ToUpper = "FILL_REIMBURSE_MONTH" Then
                    ' The year is joined in as a plain number from intParentId rather than bound
                    ' as a parameter. Rows with no paid_date are treated as 01/01/1900, so they
                    ' show up under that year and month 1. Months are listed newest first.
                    SQL = "select distinct Year(isnull(paid_date,'01/01/1900')) as LYear,month(isnull(paid_date,'01/01/1900')) as LMonth, datename(MM,isnull(paid_date,'01/01/1900')) as MName from reimbursement_tra where emp_id=@Master_Id and year(isnull(paid_date,'01/01/1900'))=" & intParentId & " order by LMonth desc "

                ElseIf strMasterTag.ToUpper = "EMP_REIMBURSE" Then
                    ' Finds another reimbursement for the same employee on the same paid date,
                    ' leaving out the transaction given by intParentId.
                    SQL = "select * from reimbursement_tra where emp_id=@Master_Id and tran_id<>@PARENT_ID and paid_date=@Date_App "

                ElseIf strMasterTag.ToUpper = "EXIST_ATTENDANCE" Then
                    SQL = "select * from emp_working_tra where month_date=@Date_App"

                ElseIf strMasterTag.ToUpper = "EXIST_SALARY" Then
                    SQL = "select * from emp_allowance_tra where month_date=@Date_App"
                ElseIf strMasterTag.ToUpper = "FILL_EMPALW" Then
                    ' The stored procedure takes @Master_Id and @PARENT_ID by position, so their
                    ' order here must match the procedure's parameter order.
                    SQL = "exec Sp_EmpAlwGridModify @Master_Id ,@PARENT_ID"
                ElseIf strMasterTag.ToUpper = "FILL_EMPDED" Then
                    SQL = "Exec Sp_EmpDedGridModify @Master_Id ,@PARENT_ID"
                ElseIf strMasterTag.ToUpper = "EMP_PF" Then
                    SQL = "Select * from emp_pf_config where emp_id=@Master_Id"
                ElseIf strMasterTag.ToUpper = "EMP_ESIC" Then
                    SQL = "Select * from emp_esic_config where emp_id=@Master_Id"
                ElseIf strMasterTag.ToUpper = "EMP_OT" Then
                    SQL = "Select * from emp_ot_config where emp_id=@Master_Id"
                ElseIf strMasterTag.ToUpper = "EMP_BONUS" Then
                    SQL = "Select * from emp_bonus_setting where emp_id=@Master_Id"
                ElseIf strMasterTag.ToUpper = "EMP_KYC" Then
                    SQL = "Select * from emp_Kyc where emp_id = @Master_Id"
                ElseIf strMasterTag.ToUpper = "LOANADVANCE_MODIFY" Then
                    ' All three key parts must match: the employee, the transaction id in
                    ' intParentId, and the tag type passed in MasterName.
                    SQL = "Select * from loan_advance_payment where emp_id=@Master_Id and tran_id=@PARENT_ID and tag_type=@MasterName "
                ElseIf strMasterTag.ToUpper = "ADVANCEPAYMENT" Or strMasterTag.ToUpper = "LOANPAYMENT" Then
                    ' An advance or loan payment clashes with another payment by the same employee
                    ' on the same date, leaving out the current transaction.
                    SQL = "Select * from loan_advance_payment where emp_id=@Master_Id and tran_date=@Date_App and tran_id<>@PARENT_ID "
                ElseIf strMasterTag.ToUpper = "ADVANCEPAYMENT_USED" Or strMasterTag.ToUpper = "LOANPAYMENT_USED" Then
                    ' Finds repayments that received money against the given transaction, so any
                    ' row means the transaction has already been used.
                    SQL = "Select * from loan_advance_schedule where emp_id=@Master_Id and against_tran=@PARENT_ID and received_amt>0 "
                ElseIf strMasterTag.ToUpper = "PAYMENT_RECEIVED" Then
                    SQL = "Select * from loan_advance_payment where emp_id=@Master_Id and receipt_amt >0 and tran_id=@PARENT_ID "
                ElseIf strMasterTag.ToUpper = "FIN_YEAR" Then
                    SQL = "Select * from finance_year where year_name=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "TDS_SLAB_SP" Then
                    SQL = "exec  [SP_GetNextSlab] @Master_Id,@MasterName "
                ElseIf strMasterTag.ToUpper = "TDS_SLAB" Then
                    ' MasterName is expected to hold two values separated by a comma. For "A,B",
                    ' @MasterName gets "A" and @NameFrom gets "B". A value with no comma has no
                    ' second element, so Name(1) throws.
                    strNameType = MasterName
                    Name = strNameType.Split(","c)
                    ' MasterName is overwritten before the parameters are added below, so
                    ' @MasterName carries only the part before the comma.
                    MasterName = Name(0)
                    strNameFrom = Name(1)

                    SQL = "exec  [SP_DeleteSlabRow] @Master_Id ,@MasterName,@PARENT_ID,@NameFrom "
                ElseIf strMasterTag.ToUpper = "FILL_TREVIEW" Then
                    SQL = "Exec [GetTreeviewData] @MasterName"
                ElseIf strMasterTag.ToUpper = "PARENTNAME_VALIDATE" Then
                    ' The literal has a space before the number, so for an intParentId of 7 the
                    ' condition reads fin_year=' 7'.
                    SQL = "Select * from tdssectionmst where SecName=@MasterName and id<>@Master_Id and fin_year=' " & intParentId & "'"
                ElseIf strMasterTag.ToUpper = "FILL_GRID" Then
                    SQL = "Exec [GetPerquisitesData] @MasterName,@Master_Id"
                ElseIf strMasterTag.ToUpper = "EF" Or strMasterTag.ToUpper = "DF" Then
                    ' The first character of the tag, in its original case, picks the allowance
                    ' kind. EF gives E and DF gives D. The check is on display position rather
                    ' than name.
                    SQL = "Select * from allowance_master where disp_pos=@MasterName and id<>@Master_Id and tag_type = '" & strMasterTag.Substring(0, 1) & "'"
                ElseIf strMasterTag.ToUpper = "VDA" Then
                    ' The formula is evaluated as the select list, so it may hold only what the
                    ' formula box admits: digits, the four operators, brackets, the point and spaces.
                    If Not System.Text.RegularExpressions.Regex.IsMatch(MasterName, "^[0-9+\-*/().\s]*$") Then Throw New Exception("Invalid Formula")
                    SQL = "Select " & MasterName & ""
                ElseIf strMasterTag.ToUpper = "CALC_MONTH" Then
                    SQL = "Select * from calc_month where IsCalcMonth=1"
                ElseIf strMasterTag.ToUpper = "DUP_CALC_MONTH" Then
                    SQL = "Select * from calc_month where id<>@Master_Id and att_month=@Date_App"
                ElseIf strMasterTag.ToUpper = "PAYGRP_ALW_REMOVE" Then
                    SQL = "exec sp_Paygrp_Alw_Val @MasterName"
                ElseIf strMasterTag.ToUpper = "FORMULA_ALW" Then
                    ' This query lists the allowances that the given allowance's formula refers
                    ' to, for the master tag passed in MasterName.
                    SQL = "select a.name,d.name as alw_name,b.alw_id from allowance_master as a inner join mstformula_tra as b on a.id=b.master_id and b.master_tag=@MasterName inner join allowance_master as d on b.alw_id=d.id  where a.id=@Master_id"
                ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                    ' Matches the leave group only when its start month falls in the same year as
                    ' Date_App.
                    SQL = "Select * from leavegroup_master where id=@Master_Id and year(start_month)=year(@Date_App)"
                End If


                ' #12:00:00 AM# is the default Date value, meaning the caller passed no date. It
                ' is replaced because SQL Server's datetime type cannot hold year 1. This
                ' replacement happens only in the SQL branch, so Access and Oracle receive the
                ' original value.
                If Date_App = #12:00:00 AM# Then
                    Date_App = CDate("01/01/1900")
                End If

                ' The command is initialized only after SQL has been chosen, and every parameter
                ' below is added after it.
                InitializeCommand(strDbType)
                ' These two parameters are bound for every tag, even where the query does not use
                ' them, as with CALC_MONTH or SELECT_MASTER.
                AddParameter("@MasterName", SqlDbType.NVarChar, 100, MasterName)
                AddParameter("@Master_Id", SqlDbType.Int, 32, Master_Id)

                ' This list must stay in step with the queries that use @PARENT_ID. A new query
                ' that uses it without its tag being added here would leave the parameter
                ' undeclared. ESIC is listed even though its queries do not use @PARENT_ID.
                If strMasterTag.ToUpper = "CITY" Or strMasterTag.ToUpper = "ESIC" Or strMasterTag.ToUpper = "LOANADVANCE_MODIFY" Or strMasterTag.ToUpper = "ADVANCEPAYMENT" Or strMasterTag.ToUpper = "LOANPAYMENT" Or strMasterTag.ToUpper = "ADVANCEPAYMENT_USED" Or strMasterTag.ToUpper = "LOANPAYMENT_USED" Or strMasterTag.ToUpper = "PAYMENT_RECEIVED" Or strMasterTag.ToUpper = "EMP_REIMBURSE" Or strMasterTag.ToUpper = "NOMINATION" Or strMasterTag.ToUpper = "TDS_SLAB" Or strMasterTag.ToUpper = "FILL_EMPALW" Or strMasterTag.ToUpper = "FILL_EMPDED" Then
                    AddParameter("@PARENT_ID", SqlDbType.Int, 32, intParentId)
                End If

                ' Only TDS_SLAB produces strNameFrom. For every other tag it is never assigned.
                If strMasterTag.ToUpper = "TDS_SLAB" Then
                    AddParameter("@NameFrom", SqlDbType.NVarChar, 100, strNameFrom)
                End If

                ' This list must stay in step with the queries that use @Date_App. By now the
                ' value has already been replaced if it was the default.
                If strMasterTag.ToUpper = "HOLIDAYMST" Or strMasterTag.ToUpper = "PF" Or strMasterTag.ToUpper = "ESIC" Or strMasterTag.ToUpper = "ADVANCEPAYMENT" Or strMasterTag.ToUpper = "LOANPAYMENT" Or strMasterTag.ToUpper = "EXIST_ATTENDANCE" Or strMasterTag.ToUpper = "EXIST_SALARY" Or strMasterTag.ToUpper = "EMP_REIMBURSE" Or strMasterTag.ToUpper = "DUP_CALC_MONTH" Or strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                    AddParameter("@Date_App", SqlDbType.DateTime, 16, Date_App)
                End If

            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then 'GET FOR ACCESS ENVIRONMENT

                ' The return value is not used. The DataSet comes from the FillDataSet call after
                ' this block.
                GetMasterByName_Access(MasterName, Master_Id, intParentId, strDbType, Date_App)

            Else    'GET FOR ORACLE ENVIRONMENT

                GetMasterByName_Oracle(MasterName, Master_Id, intParentId, strDbType, Date_App)

            End If


            ' Every environment ends here with the same table name, Master_info, and the strDbType
            ' given by the caller.
            FillDataSet(ds, "Master_info", strDbType)

            Return ds


        Catch ex As Exception
            ' The caller gets a plain Exception that carries the original message and the caught
            ' exception's inner exception. The caught exception itself is not attached, so its
            ' type and stack trace are lost.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region


End Class
