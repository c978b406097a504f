' Works out the next id, serial number or count for one of many master and transaction tables. The
' caller must first set strMasterTag. The method picks a query from that tag and stores it in SQL.
' FillDataSet then loads the result into the "Ds_Max" table, and the method returns the single
' MaxID value plus one. strDbType chooses the query dialect for the few tags that need one, and
' FillDataSet also receives it.
Partial Public Class DalCommonMaster
    Inherits DALBase
    ''' <summary>
    ''' strDbType defaults to "SQL". Only the ACCESS, SQL and ISLEAVEASSIGN branches read it. For
    ''' ISLEAVEASSIGN, any value other than "SQL" or "ACCESS" takes the form built on nvl, to_char
    ''' and sysdate.
    ''' </summary>
    Public Function GetMaxMasterId(Optional ByVal strDbType As String = "SQL") As Integer
        Try
            Dim ds As New DataSet
            ' Every tag test upper-cases strMasterTag, so "empmst" and "EMPMST" match alike. The
            ' only exception is the ESEQ/DSEQ test further down.
            If strMasterTag.ToUpper = "EMPMST" Then
                SQL = "Select Max(employee_id) as MaxID from employees"
            ElseIf strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = "GRADE" Or strMasterTag.ToUpper = "QUALIFICATION" Or strMasterTag.ToUpper = "BLOODGROUP" _
            Or strMasterTag.ToUpper = "RELIGION" Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "SOCIALSTATUS" Or strMasterTag.ToUpper = "SHIFTGROUP" Or strMasterTag.ToUpper = "LEAVETYPE" Or _
                strMasterTag.ToUpper = "LEAVE_APPROVAL" Or strMasterTag.ToUpper = "ROLE" Or strMasterTag.ToUpper = "REPORTGROUPMASTER" Or strMasterTag.ToUpper = "LOANTYPE" Or strMasterTag.ToUpper = "RELATIONSHIP" Then
                If strDbType.ToUpper = "ACCESS" Then
                    ' Ids 1001 to 1099 are left out of the search. A maximum of exactly 1000 is
                    ' reported as 1100, so the next id is 1101 rather than 1001. Any other maximum
                    ' is used as is, so 57 gives 58.
                    SQL = "Select switch(max(id)=1000,1100,true,max(id)) as MaxID from emp_common_master where id<=1000 or id>=1100"
                Else
                    ' This is the same 1000-to-1100 rule as the Access query, written with CASE
                    ' and the MaxID= alias form.
                    SQL = "Select MaxID=case when max(id)=1000 then 1100 else max(id) end from emp_common_master where id<=1000 or id>=1100"
                End If
            ElseIf strMasterTag.ToUpper = "BRANCH" Then
                SQL = "Select max(id) as MaxID from branch_master "
            ElseIf strMasterTag.ToUpper = "COUNTRY" Or strMasterTag.ToUpper = "STATE" Or strMasterTag.ToUpper = "CITY" Then
                ' Country, state and city rows share one table, so these three tags draw from a
                ' single id sequence.
                SQL = "Select max(id) as MaxID from country_state_city "
            ElseIf strMasterTag.ToUpper = "SHIFTMASTER" Then
                SQL = "Select max(id) as MaxID from shift_master "
            ElseIf strMasterTag.ToUpper = "ROSTERMASTER" Then
                SQL = "Select max(id) as MaxID from roster_master "
            ElseIf strMasterTag.ToUpper = "LEAVEGROUP" Then
                SQL = "select max(id) as MaxID from leavegroup_master"
            ElseIf strMasterTag.ToUpper = "HOLIDAYMST" Then
                SQL = "select max(id) as MaxID from holiday_master"
            ElseIf strMasterTag.ToUpper = "HOLIDAYGROUP" Then
                SQL = "select max(id) as MaxID from holidaygroup_master"
            ElseIf strMasterTag.ToUpper = "CATEGORY" Then
                SQL = "select max(id) as MaxID from category_master_tra"
            ElseIf strMasterTag.ToUpper = "COMPMST" Then
                SQL = "select max(id) as MaxID from company_detail"
            ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                SQL = "select max(id) as MaxID from emp_leave_entry"
            ElseIf strMasterTag.ToUpper = "LEAVE_ENCASHMENT" Or strMasterTag.ToUpper = "COFFLOADMAXID" Then
                ' LEAVE_ENCASHMENT and COFFLOADMAXID both read sno_id from leave_encash_entry, so
                ' the two tags get the same next value.
                SQL = "select max(sno_id) as MaxID from leave_encash_entry"
            ElseIf strMasterTag.ToUpper = "MAX_LEAVE_ENTRY_TRANID" Then
                SQL = "select max(Tran_id) as MaxID from emp_leave_entry"
            ElseIf strMasterTag.ToUpper = "CATE_RULES" Then
                ' Here a count is taken, not a maximum, so the result is the row count plus one.
                ' With ids 1, 2 and 5 it returns 4, not 6.
                SQL = "select count(id) as MaxID from category_rules"
            ElseIf strMasterTag.ToUpper = "COMP_RULES" Then
                SQL = "select count(id) as MaxID from company_rules"
            ElseIf strMasterTag.ToUpper = "USERPERMISSION" Then
                SQL = "select max(sno) as MaxID from user_app_permission"
            ElseIf strMasterTag.ToUpper = "TEMPLATE_MST" Then
                SQL = "select max(id) as MaxID from Template_Master"
            ElseIf strMasterTag.ToUpper = "EMAILCONFIQ" Then
                SQL = "select max(id) as MaxID from EmailSetup"
            ElseIf strMasterTag.ToUpper = "SCHEDULER" Then
                SQL = "select count(id) as MaxID from scheduler_master"
            ElseIf strMasterTag.ToUpper = "DEF_SHIFTGROUP" Or strMasterTag.ToUpper = "DEF_BLOODGROUP" Or strMasterTag.ToUpper = "DEF_NATIONALITY" Or strMasterTag.ToUpper = "DEF_RELIGION" Or strMasterTag.ToUpper = "DEF_SOCIALSTATUS" Then
                Dim strMstName As String
                ' Substring(4) cuts off the four-character "DEF_" prefix, so "DEF_RELIGION" gives
                ' "RELIGION". The text is taken from strMasterTag before any upper-casing, so its
                ' case passes into the tag_type filter unchanged.
                strMstName = strMasterTag.Substring(4).ToString
                ' This returns the smallest id of that type plus one, so a minimum of 7 gives 8.
                SQL = "select min(id) as MaxID from emp_common_master where tag_type='" & strMstName & "' "
            ElseIf strMasterTag.ToUpper = "DEF_HOLIDAY" Then
                ' As with the DEF_ tags above, the minimum id is used, and the smallest holiday
                ' group id plus one is returned.
                SQL = "select min(id) as MaxID from holidaygroup_master"
            ElseIf strMasterTag.ToUpper = "REPORTGROUPTRA" Then
                If strDbType.ToUpper = "ACCESS" Then
                    ' The Access form uses distinctrow. The other dialect counts distinct
                    ' report_groupid values. The result is one more than the count.
                    SQL = "select distinctrow count(report_groupid) as MaxID from Report_Group_Tra"
                Else
                    SQL = "select count(distinct report_groupid) as MaxID from Report_Group_Tra"
                End If
            ElseIf strMasterTag.ToUpper = "REPORTGROUPEMP" Then
                If strDbType.ToUpper = "ACCESS" Then
                    SQL = "select distinctrow count(id) as MaxID from ReportGroupEmpRelation"
                Else
                    SQL = "select count(distinct id) as MaxID from ReportGroupEmpRelation"
                End If
            ElseIf strMasterTag.ToUpper = "REPORTGROUPMAIN" Then
                If strDbType.ToUpper = "ACCESS" Then
                    SQL = "select distinctrow count(id) as MaxID from ReportGroupMain"
                Else
                    SQL = "select count(distinct id) as MaxID from ReportGroupMain"
                End If
            ElseIf strMasterTag.ToUpper = "MAX_TEAM_SNO" Then
                SQL = "select max(sno)  as MaxID from tbl_team"
            ElseIf strMasterTag.ToUpper = "TEMPLATE" Then
                SQL = "select max(id) as MaxID from tbl_TemplateConfig"
            ElseIf strMasterTag.ToUpper = "SMSCONFIQ" Then
                SQL = "Select max(id) as MaxID From tbl_SmsSetup"
            ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                SQL = "select max(id) as MaxID from tbl_sms_api"
            ElseIf strMasterTag.ToUpper = "APITRAN" Then
                SQL = "select max(id) as MaxID from tbl_smsapi_tran"
            ElseIf strMasterTag.ToUpper = "TRANSACTION_LOG" Then
                SQL = "select max(tran_id) as MaxID from tbl_log_detail"
            ElseIf strMasterTag.ToUpper = "REPORTTEMPLATE" Then
                SQL = "select max(template_id) as MaxID from tbl_ReportTemplate"
            ElseIf strMasterTag.ToUpper = "ISLEAVEASSIGN" Then
                If strDbType.ToUpper = "SQL" Then
                    ' The query subtracts one, and the final step adds it back, so the method
                    ' returns the plain number of emp_leave rows. These are rows whose for_year
                    ' falls in the previous calendar year, in a month up to the current one. No
                    ' rows gives -1 + 1 = 0.
                    SQL = "select isnull(count(*),0) - 1 as MaxID from emp_leave where year(for_year)=year(getdate())-1 and month(for_year)<=month(getdate())"
                ElseIf strDbType.ToUpper = "ACCESS" Then
                    ' This is the Access form of the same count, using iif/isnull and date() in
                    ' place of isnull and getdate().
                    SQL = "select iif(isnull(count(*)),0,count(*)) - 1 as MaxID from emp_leave where year(for_year)=year(date())-1 and month(for_year)<=month(date())"
                Else
                    ' This form compares years and months as text from to_char against sysdate,
                    ' with the same minus-one adjustment.
                    SQL = "select nvl(count(*),0) - 1 as MaxID from emp_leave where to_char(for_year,'yyyy')=to_char(sysdate,'yyyy')-1 and to_char(for_year,'mm')<=to_char(sysdate,'mm')"
                End If
            ElseIf strMasterTag.ToUpper = "BREAK_SNO" Then
                SQL = "select max(sno) as MaxID from shiftbreak_dtl"
            ElseIf strMasterTag.ToUpper = "CATEGORY_SNO" Then
                SQL = "select max(sno) as MaxID from category_master"
            ElseIf strMasterTag.ToUpper = "LEAVEGROUP_SNO" Then
                SQL = "select max(sno) as MaxID from leavegroup_master"
            ElseIf strMasterTag.ToUpper = "LEAVERULE_SNO" Then
                SQL = "select max(sno) as MaxID from leavegroup_master_rules"
            ElseIf strMasterTag.ToUpper = "SMSAPI_SNO" Then
                SQL = "select max(sno) as MaxID from tbl_smsapi_tran"
            ElseIf strMasterTag.ToUpper = "TEMPLATE_SNO" Then
                SQL = "select max(sno) as MaxID from tbl_ReportTemplateTransaction"
            ElseIf strMasterTag.ToUpper = "REPGROUP_SNO" Then
                SQL = "select max(sno) as MaxID from ReportGroupEmpRelation"
            ElseIf strMasterTag.ToUpper = "SCHEDULER_SNO" Then
                SQL = "select max(sno) as MaxID from scheduler_master"
            ElseIf strMasterTag.ToUpper = "BANKMST" Then
                SQL = "Select max(id) as MaxID from bank_master "
            ElseIf strMasterTag.ToUpper = "PAYGRPMST" Then
                SQL = "Select max(id) as MaxID from paygroup_master "
            ElseIf strMasterTag.ToUpper = "PAYGRPMST_SNO" Then
                SQL = "Select max(sno) as MaxID from paygroup_master "
            ElseIf strMasterTag.ToUpper = "SLABMST" Then
                SQL = "Select max(id) as MaxID from slab_master "
            ElseIf strMasterTag.ToUpper = "E" Or strMasterTag.ToUpper = "D" Then
                ' E and D tags share allowance_master and look only at ids below 1000. Both return
                ' the same next id.
                SQL = "Select max(id) as MaxID from allowance_master where id<1000"
            ElseIf strMasterTag = "ESEQ" Or strMasterTag = "DSEQ" Then
                ' The first letter of the tag, E or D, is taken inside the query by substring and
                ' filters tag_type. The method then returns the next display position for that
                ' kind of allowance.
                SQL = "Select max(disp_pos) as MaxID from allowance_master where tag_type=substring('" & strMasterTag & "',1,1)"
            ElseIf strMasterTag.ToUpper = "ALLOW_FORMULA_MAX_SNO" Then
                SQL = "Select max(sno) as MaxID from mstformula_tra"
            ElseIf strMasterTag.ToUpper = "OTMST" Then
                SQL = "Select max(ot_id) as MaxID from ot_config"
            ElseIf strMasterTag.ToUpper = "ESIC" Then
                SQL = "Select max(esic_id) as MaxID from esic_config"
            ElseIf strMasterTag.ToUpper = "PF" Then
                SQL = "Select max(pf_id) as MaxID from pf_setting"
            ElseIf strMasterTag.ToUpper = "BONUS" Then
                SQL = "Select max(bon_id) as MaxID from bonus_setting"
            ElseIf strMasterTag.ToUpper = "ARREARS" Then
                SQL = "Select max(id) as MaxID from arrear_master"
            ElseIf strMasterTag.ToUpper = "GRATMST" Then
                SQL = "Select max(id) as MaxID from gratuity_master"
            ElseIf strMasterTag.ToUpper = "PTMST" Then
                SQL = "Select max(id) as MaxID from pt_master"
            ElseIf strMasterTag.ToUpper = "PTSLAB" Then
                SQL = "Select max(id) as MaxID from pt_master_tra"
            ElseIf strMasterTag.ToUpper = "REIMBURSE" Then
                SQL = "Select max(id) as MaxID from reimbursement_master"
            ElseIf strMasterTag.ToUpper = "EMP_REIMBURSE" Then
                SQL = "Select max(tran_id) as MaxID from reimbursement_tra  "
            ElseIf strMasterTag.ToUpper = "ADVANCEPAYMENT" Or strMasterTag.ToUpper = "LOANPAYMENT" Then
                ' Advance and loan payments share loan_advance_payment, so both tags get the same
                ' next tran_id.
                SQL = "Select max(tran_id) as MaxID from loan_advance_payment"
            ElseIf strMasterTag.ToUpper = "EMPCOUNT" Then
                ' The query subtracts one, and the final step adds it back, so the method returns
                ' the number of employees with a non-null employee_id. With 40 employees it
                ' returns 40.
                SQL = "Select count(employee_id)-1 as MaxID from employees"
            ElseIf strMasterTag.ToUpper = "FIN_YEAR" Then
                SQL = "Select max(id) as MaxID from finance_year"
            ElseIf strMasterTag.ToUpper = "TDS_SLAB" Then
                SQL = "Select max(id) as MaxID from slab_master_tds"
            ElseIf strMasterTag.ToUpper = "SAVING_INVESTMENT" Then
                SQL = "Select max(id) as MaxID from TdsSectionMst"
            ElseIf strMasterTag.ToUpper = "PERQUSITIS_MST" Then
                SQL = "Select max(id) as MaxID from Perquisites_Mst"
            ElseIf strMasterTag.ToUpper = "PERQUISITES_SNO" Then
                SQL = "select max(Sno) as MaxID from Perquisites_details"
            ElseIf strMasterTag.ToUpper = "MaxRelease".ToUpper Then
                SQL = "select max(rel_id) as MaxId from release_info"
            ElseIf strMasterTag.ToUpper = "CALC_MONTH" Then
                SQL = "Select max(id) as MaxID from calc_month"
            ElseIf strMasterTag.ToUpper = "MAXLOADTRANID" Then
                SQL = "select MAX(Tran_id)as MaxId from emp_leave_entry"
            ElseIf strMasterTag.ToUpper = "LEAVE_ENCASHMENT_TRANID" Or strMasterTag.ToUpper = "COFFLOADTRANMAXID" Then
                ' LEAVE_ENCASHMENT_TRANID and COFFLOADTRANMAXID share this query, which uses
                ' Tran_id rather than the sno_id read by LEAVE_ENCASHMENT.
                SQL = "select max(Tran_id) as MaxID from leave_encash_entry"
            End If
            ' No branch has an Else, so a tag that matches nothing leaves SQL holding its earlier
            ' value. FillDataSet receives the data set, the table name read on the next line, and
            ' the dialect.
            FillDataSet(ds, "Ds_Max", strDbType)
            ' Val reads the leading number of the text. An empty table gives a null max, which
            ' turns into an empty string, and Val turns that into 0, so the first id is 1. A
            ' maximum of 57 gives 58. CInt throws if the sum does not fit in an Integer, and that
            ' error is caught below.
            GetMaxMasterId = CInt(Val(ds.Tables("Ds_Max").Rows(0).Item("MaxID").ToString) + 1)
        Catch ex As Exception
            ' The new exception keeps the message and ex's own InnerException, not ex itself.
            ' Callers see a plain Exception without the original type or stack trace.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class
