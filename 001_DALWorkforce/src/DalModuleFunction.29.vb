' Builds attendance memo and employee reports for an Access database over OLE DB and returns each
' as a DataSet. Every function takes the name of a caller-prepared table of emp_id values and
' joins against it, so only those employees appear. The multi-step functions open a transaction,
' build intermediate tables with SELECT INTO, and read the last one through InitializeDataAdapter
' and the module-level AccessDataAdapter. Errors are shown with MsgBox instead of being thrown,
' and the Finally blocks hand the caller's employee table to Drop_Table whether or not the query
' succeeded.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client
Partial Module DalModuleFunction


    ''' <summary>
    ''' Returns one day's attendance exceptions for the employees in Emp_TableNm, each row carrying
    ''' the chosen template's fields and the employee's name, father's name, department and card
    ''' number; CallerID picks the kind of exception and only dt_Start limits the date.
    ''' </summary>
    Public Function sp_memo(ByVal connectionString As String, ByVal Emp_TableNm As String, ByVal TemplateID As Integer, ByVal dt_Start As Date _
                       , ByVal dt_End As Date, ByVal CallerID As Integer, Optional ByVal strDbType As String = "ACCESS") As DataSet

        Dim ds As New DataSet
        Dim cmd As New OleDbCommand
        Dim TmpTblName As String
        TmpTblName = Emp_TableNm

        Using objConnection As New OleDbConnection(connectionString)
            Try
                objConnection.Open()
                cmd.Connection = objConnection
                ' OLE DB binds parameters by position, not by name; the queries below use only one
                ' placeholder, @dt_Start, which takes the first parameter added here.
                cmd.Parameters.Add("@dt_Start", OleDbType.Date, 10).Value = dt_Start
                cmd.Parameters.Add("@dt_End", OleDbType.Date, 10).Value = dt_End
                cmd.Parameters.Add("@Template_id", OleDbType.Integer, 10).Value = TemplateID
                ' Only CallerID 12, 13 and 14 set CommandText; any other value leaves it empty, so
                ' the fill fails, the message box shows, and an empty DataSet comes back.
                Select Case CallerID
                    ' Subquery xx cross joins Template_Master with FinalDay_Attendance and keeps
                    ' only the template whose id equals TemplateID, so every attendance row gets
                    ' that template's name, details and remarks. Cdate matches Att_month to the
                    ' single day dt_Start. Left joins keep attendance rows even when no employee
                    ' or department record matches. For a numeric code, row_num pads it to 49
                    ' characters with leading zeros, so "7" sorts before "12" as text.
                    Case 12
                        'Late in Day
                        cmd.CommandText = "Select xx.*,b.employee_code,b.employee_id,Trim(b.employee_fname) + ' ' + Trim (iif(ISNULL(b.employee_lname),'',b.employee_lname)) as Employee_Name,Trim(b.father_fname) +' '+Trim(iif(ISNULL(b.father_lname), '',b.father_lname)) as Father_Name,c.name as department,b.card_no,iif(isnumeric(trim(b.employee_code))=True, right(String(49,'0') + b.employee_code,49),trim(b.employee_code)) as row_num From (( ( select a.name,a.id,a.template_details ,a.remarks ,d.shift_late_minute,d.early_dep_minute ,d.emp_id ,d.Att_month from  Template_Master a, FinalDay_Attendance d) as xx inner Join  " & TmpTblName & "  as emp on  xx.emp_id=emp.emp_id) left join  employees b on xx.emp_id=b.employee_id) left join emp_common_master c on (b.department_id=c.id and c.tag_type='department') where xx.id=" & TemplateID.ToString & " and Cdate(xx.Att_month)=Cdate(@dt_Start) and xx.shift_late_minute>0  order by iif(isnumeric(trim(b.employee_code))=True, right(String(49,'0') + b.employee_code,49),trim(b.employee_code)) "
                    ' Same query shape as case 12, but it keeps rows with early_dep_minute above
                    ' zero.
                    Case 13
                        'Early Dep in Day
                        cmd.CommandText = "Select xx.*,b.employee_code,b.employee_id,Trim(b.employee_fname) + ' ' + Trim (iif(ISNULL(b.employee_lname),'',b.employee_lname)) as Employee_Name,Trim(b.father_fname) +' '+Trim(iif(ISNULL(b.father_lname), '',b.father_lname)) as Father_Name,c.name as department,b.card_no,iif(isnumeric(trim(b.employee_code))=True, right(String(49,'0') + b.employee_code,49),trim(b.employee_code)) as row_num From (((select a.name,a.id,a.template_details ,a.remarks ,d.shift_late_minute,d.early_dep_minute ,d.emp_id,d.Att_month from Template_Master a, FinalDay_Attendance d) as xx inner join " & TmpTblName & "  as emp on  xx.emp_id=emp.emp_id) left join  employees b on xx.emp_id=b.employee_id) left join  emp_common_master c on (b.department_id=c.id and c.tag_type='department') where  xx.id=" & TemplateID.ToString & " and Cdate(xx.Att_month)=Cdate(@dt_Start) and xx.early_dep_minute>0   order by iif(isnumeric(trim(b.employee_code))=True, right(String(49,'0') + b.employee_code,49),trim(b.employee_code)) "
                    ' Same shape again, with work_id in the subquery so rows can be kept where it
                    ' equals 1004.
                    Case 14
                        'Absent in Day
                        cmd.CommandText = "Select xx.*,b.employee_code,b.employee_id,Trim(b.employee_fname) + ' ' + Trim(iif(ISNULL(b.employee_lname),'',b.employee_lname)) as Employee_Name,Trim(b.father_fname) +' '+Trim(iif(ISNULL(b.father_lname), '',b.father_lname)) as Father_Name,c.name as department,b.card_no,iif(isnumeric(trim(b.employee_code))=True, right(String(49,'0') + b.employee_code,49),trim(b.employee_code)) as row_num From (((select a.name,a.id,a.template_details ,a.remarks ,d.shift_late_minute,d.early_dep_minute ,d.emp_id,d.Att_month,d.work_id from Template_Master a, FinalDay_Attendance d) as xx inner join " & TmpTblName & "  as emp on  xx.emp_id=emp.emp_id) left join  employees b on xx.emp_id=b.employee_id) left join emp_common_master c on (b.department_id=c.id and c.tag_type='department') where xx.id=" & TemplateID.ToString & " and Cdate(xx.Att_month)=Cdate(@dt_Start)  and xx.work_id=1004   order by iif(isnumeric(trim(b.employee_code))=True, right(String(49,'0') + b.employee_code,49),trim(b.employee_code)) "
                End Select

                ' InitializeDataAdapter prepares the shared AccessDataAdapter with this command,
                ' so it has to run before the Fill on the next line.
                Call InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(ds, "Template")
            Catch ex As Exception
                ' The exception is not rethrown, so the caller gets the DataSet as it stands,
                ' which may have no Template table.
                MsgBox(ex.Message)
            Finally
                ' Drop_Table gets the employee table name through the module's strConstring, not
                ' the connectionString argument, and runs on success and failure alike, so callers
                ' must not rely on that table after this call.
                DalModuleFunction.Drop_Table(DalModuleFunction.strConstring, Emp_TableNm)
            End Try
        End Using
        Return ds
    End Function

    '---------------------------
    Public Function sp_memoCon(ByVal connectionString As String, ByVal Emp_TableNm As String, ByVal TemplateID As Integer, ByVal dt_Start As Date _
                           , ByVal dt_End As Date, ByVal CallerID As Integer, ByVal DayNum As Integer, Optional ByVal strDbType As String = "ACCESS") As DataSet

        ' Finds each employee's DayNum-th qualifying attendance day in the date range, then the
        ' next qualifying day after it, and returns the rows that template id TemplateID is joined
        ' to, where dflag reads 'N'.
        Dim ds As New DataSet
        Dim cmd As New OleDbCommand
        Dim transaction As OleDbTransaction
        Dim TmpTblName As String
        TmpTblName = Emp_TableNm
        Dim table1, table2, table3, table4 As String
        ' Each work table name comes from its own Create_RandomTableName call plus a fixed suffix;
        ' the four tables are created in order by the SELECT INTO statements below.
        table1 = DalModuleFunction.Create_RandomTableName & "_Temp_late_emp15"
        table2 = DalModuleFunction.Create_RandomTableName & "_Temp_late_emp115"
        table3 = DalModuleFunction.Create_RandomTableName & "_Temp_c"
        table4 = DalModuleFunction.Create_RandomTableName & "_cte_late_emp"

        Using objConnection As New OleDbConnection(connectionString)
            Try
                objConnection.Open()
                ' Every statement runs inside this transaction, so later queries can read the work
                ' tables that earlier ones created.
                transaction = objConnection.BeginTransaction
                cmd.Connection = objConnection
                cmd.Transaction = transaction

                cmd.Parameters.Add("@dt_start", OleDbType.Date, 10).Value = dt_Start
                cmd.Parameters.Add("@dt_end", OleDbType.Date, 10).Value = dt_End
                cmd.Parameters.Add("@Template_id", OleDbType.Integer, 32).Value = TemplateID
                ' Only the case 15 and 16/17 filters use placeholders, @dt_start then @dt_end,
                ' matching the first two parameters by position; DayNum is spliced into the SQL
                ' text instead.
                cmd.Parameters.Add("@daynum", OleDbType.Integer, 32).Value = DayNum


                ' Each case fills table1 with the matching attendance rows and a constant day_no
                ' of DayNum. Any CallerID other than 15 to 17 leaves table1 missing, so the next
                ' statement fails into the Catch.
                Select Case CallerID
                    Case 15
                        ' Late Continuous 
                        cmd.CommandText = "select early_dep_minute ,att_month,l.emp_id,shift_late_minute," & DayNum.ToString & " as day_no into " & table1 & " from FinalDay_Attendance l inner join  " & TmpTblName & " as emp on l.emp_id=emp.emp_id  where work_id=1004 and (Cdate(Att_month) between Cdate(@dt_start) and  Cdate(@dt_end)) order by Att_month "
                        cmd.ExecuteNonQuery()

                    Case 16
                        'Late Multi
                        cmd.CommandText = "select early_dep_minute ,att_month,l.emp_id,shift_late_minute," & DayNum.ToString & " as day_no into " & table1 & " from FinalDay_Attendance l inner join  " & TmpTblName & " as emp on l.emp_id=emp.emp_id  where shift_late_minute>0 and Att_month between @dt_start and  @dt_end order by Att_month "
                        cmd.ExecuteNonQuery()

                    Case 17
                        'Erly Dep Multi
                        cmd.CommandText = "select early_dep_minute ,att_month,l.emp_id,shift_late_minute," & DayNum.ToString & " as day_no into " & table1 & " from FinalDay_Attendance l inner join  " & TmpTblName & "  as emp on l.emp_id=emp.emp_id  where early_dep_minute>0 and Att_month between @dt_start and  @dt_end order by Att_month"
                        cmd.ExecuteNonQuery()

                End Select

                ' row_num is a running count per employee: the number of that employee's rows
                ' dated on or before this one. For dates 1st, 2nd and 4th it gives 1, 2, 3; rows
                ' on the same date share the higher count.
                cmd.CommandText = "select a.*,(select count(*) from  " & table1 & "  where emp_id = a.emp_id and att_month <= a.att_month) as row_num  into " & table2 & " from " & table1 & " as a  order by a.emp_id,a.att_month"
                cmd.ExecuteNonQuery()

                ' Keeps the row where row_num equals DayNum, the employee's DayNum-th qualifying
                ' day. late_from steps back DayNum-1 days, so DayNum 3 on the 4th gives the 2nd.
                ' The join to table1 repeats each row once per table1 row, and DISTINCT folds
                ' those copies together. totmin starts at 0 and dflag at 'N'.
                cmd.CommandText = "select distinct p.early_dep_minute,p.shift_late_minute,p.row_num,p.emp_id,p.att_month-(" & DayNum.ToString & "-1) as late_from,p.att_month,0 as totmin,'N' as dflag into " & table3 & " from " & table2 & " p inner join " & table1 & " q on q.Emp_id=p.Emp_id where p.row_num=q.day_no "
                cmd.ExecuteNonQuery()

                'Query For Assign total minus value in table table4
                cmd.CommandText = "select m.*  into  " & table4 & "   from (    select *    from  " & table3 & " union all   select t.early_dep_minute,t.shift_late_minute,t.row_num,t.emp_id,t.Att_month-(" & DayNum.ToString & "-1) as late_from,t.Att_month,iif((c.totmin + DATEDIFF('d',c.Att_month,t.Att_month)) > " & DayNum.ToString & ",0,(c.totmin + DATEDIFF('d',c.Att_month,t.Att_month)))as totmin, iif((c.totmin + DATEDIFF('d',c.Att_month,t.Att_month)) > " & DayNum.ToString & ",'N','Y') as Delflag from (" & table2 & " t inner join  " & table3 & " as  c on (t.emp_id=c.emp_id and t.row_num=c.row_num+1)) inner join employees d on t.emp_id=d.employee_id )m"
                ' table4 is table3 plus, for each of its rows, the employee's next row (row_num+1)
                ' from table2. totmin adds the day gap to the earlier totmin. With DayNum 3 and a
                ' start of 0, a next row one day later gives totmin 1 and flag 'Y'; one six days
                ' later exceeds 3, so it gives 0 and 'N'. The union takes its column names from
                ' the first SELECT, so Delflag ends up in dflag.
                cmd.ExecuteNonQuery()

                ' Access compares text without regard to case, so dflag='n' keeps the 'N' rows:
                ' the DayNum-th rows, plus next rows that fall more than DayNum days out. Dates
                ' are formatted as day-month-year followed by the weekday name in brackets.
                cmd.CommandText = "Select xx.*,q.employee_code,q.employee_id,Trim(q.employee_fname) + ' ' + Trim (iif(ISNULL(q.employee_lname),'',q.employee_lname)) as Employee_Name,Trim(q.father_fname) +' '+Trim(iif(ISNULL(q.father_lname), '',q.father_lname)) as Father_Name,c.name as department,q.card_no From  ( ( select  a.id,a.template_details,Format(h.Att_month,'dd-MM-yyyy') &' '&'('& (Format(h.Att_month,'dddd'))&')' as att_month ,h.Emp_id ,h.early_dep_minute,h.row_num ,h.shift_late_minute ,h.totmin ,Format(h.late_from,'dd-MM-yyyy')&' '&'('& (Format(h.late_from,'dddd'))+')' as late_from,h.dflag from  Template_Master a, " & table4 & " h) as xx inner join  employees q on xx.emp_id=q.employee_id) inner  join  emp_common_master c on (q.department_id=c.id and c.tag_type='department') where xx.id=" & TemplateID.ToString & " and xx.dflag='n'"

                Call InitializeDataAdapter(cmd, "ACCESS")
                ' The fill runs on the same connection and transaction, so it can read table4
                ' before the rollback.
                AccessDataAdapter.Fill(ds, "Template")

            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                ' If Open or BeginTransaction throws, transaction is still Nothing; this check
                ' avoids calling Rollback on it. Otherwise the rollback undoes the work done under
                ' the transaction.
                If transaction IsNot Nothing Then transaction.Rollback()
                ' The caller's employee table is handed to Drop_Table even when the report failed.
                DalModuleFunction.Drop_Table(DalModuleFunction.strConstring, Emp_TableNm)
            End Try
        End Using
        Return ds
    End Function

    '---------------------------
    Public Function sp_Emp_Working_Left(ByVal connectionString As String, ByVal RepType As String, ByVal Emp_TableNm As String, ByVal dt_Start As Date _
                           , ByVal dt_End As Date, Optional ByVal strDbType As String = "ACCESS") As DataSet

        ' Lists details of working or left employees from the caller's table into a work table,
        ' then returns them with any photo attached, in employee-code order.
        Dim ds As New DataSet
        Dim cmd As New OleDbCommand
        Dim transaction As OleDbTransaction
        Dim TmpTblName As String = Emp_TableNm
        ' Tbl1 receives the flattened employee rows; its name comes from Create_RandomTableName
        ' plus a suffix.
        Dim Tbl1 = DalModuleFunction.Create_RandomTableName & "_WithoutImage"
        Using objConnection As New OleDbConnection(connectionString)
            Try
                objConnection.Open()
                transaction = objConnection.BeginTransaction
                cmd.Connection = objConnection
                cmd.Transaction = transaction

                cmd.Parameters.Add("@dt_start", OleDbType.Date, 10).Value = dt_Start
                cmd.Parameters.Add("@dt_end", OleDbType.Date, 10).Value = dt_End
                ' The comparison ignores case, so "working" and "Working" both give the working
                ' list; any other value gives the left list.
                Select Case RepType.ToUpper
                    ' Working means joined on or before dt_End with no left_date; a null left_date
                    ' is swapped for 1900-01-01 so the test can be an equality. Inner joins drop
                    ' employees missing a branch, department, designation, company, category or
                    ' grade. In the address expressions + binds before &, so a null state name or
                    ' pincode drops only the "state-pincode" piece, because & treats Null as empty
                    ' text.
                    Case "WORKING"
                        'Working
                        cmd.CommandText = "select distinct Cstr(a.[employee_id]) as [employee_id],  Cstr(a.employee_code) as [Employee_Code],Cstr(Trim(f.name)) as [Grade] ,  a.card_no as [Card No] , Cstr(Trim(a.employee_fname) + ' ' + iif(isnull(Trim(a.employee_lname)),'',Trim(a.employee_lname))) as [Employee Name] ,Cstr(Trim(a.gender)) as [gender] , Cstr(iif(isnull(Trim(a.father_fname)),'',Trim(a.father_fname)) + ' ' + iif(isnull(Trim(a.father_lname)),'',Trim(a.father_lname)))  as [Father Name] ,  Cstr(iif(isnull(Trim(a.monther_fname)),'',Trim(a.monther_fname)) + ' ' + iif(isnull(Trim(a.monther_lname)),'',Trim(a.monther_lname))) as [Mother Name] , Cstr(Trim(b.name)) as  Location,Cstr(Trim(i.company_nm)) as [Company Name], Cstr(Trim(c.name)) as  [Department], Cstr(Trim(d.name))as  [Designation],Cstr( Format(a.birth_date,'dd-MM-yyyy')) as  [dob] , Cstr(Format(a.join_date,'dd-MM-yyyy'))  as  [Joining Date] ,Cstr(format(a.left_date,'dd-MM-yyyy')) as [Left Date],Cstr(iif(isnull(Trim(a.email)),'',Trim(a.email)))  as [email], Cstr(iif(isnull(a.res_mobile_no),'',a.res_mobile_no))  as [Mobile No],Cstr(Format(a.confirm_date,'dd-MM-yyyy'))  as  [Confirm Date] ,Cstr(Format(a.retire_date,'dd-MM-yyyy'))  as  [Retire Date] ,Cstr(iif(isnull(Trim(a.employment_type)),'',a.employment_type))  as [Employeement Type] , Cstr(iif(isnull(Trim(a.birth_place)),'',a.birth_place))  as [birth_place],(trim(res_address1) &' ' & trim(res_address2) &' ' & trim(j.name) & ' '& trim(k.name) +'-' + trim(a.res_pincode) & '  ' & trim(l.name))  as [Address], (trim(per_address1) &' ' & trim(per_address2) &' ' & trim(m.name) & ' '& trim(n.name) +'-' + trim(a.per_pincode) & '  ' & trim(o.name))  as [Permanent Address], Cstr(Trim(e.name)) as [Emp Group],iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   as Row_num  into " & Tbl1 & " from (((((((((((((((employees a inner join " & TmpTblName & " as emp on a.employee_id=emp.emp_id) inner join branch_master b on a.branch_id=b.id) inner join emp_common_master c on (a.department_id=c.id and c.tag_type='department' )) inner join emp_common_master d on( a.designation_id=d.id and d.tag_type='designation'))  inner join company_detail i on a.comp_id=i.id) inner join category_master_tra e on a.category_id=e.id) inner join emp_common_master f on (a.grade_id=f.id and f.tag_type='grade')) left join country_state_city j on (a.res_city_id=j.id and j.tag_type='city' ))left join country_state_city k on (a.res_state_id=k.id and k.tag_type='state' ))left  join country_state_city l on (a.res_country_id=l.id and l.tag_type='country')) left  join country_state_city m on (a.per_city_id=m.id and m.tag_type='city')) left  join country_state_city n on (a.per_state_id=n.id and n.tag_type='state')) left  join country_state_city o on(a.per_country_id=o.id and o.tag_type='country')) left  join emp_common_master p on (a.bloodgroup=p.id and p.tag_type='bloodgroup')) left  join shift_master q on a.shift_id=q.id ) where (cdate(format(a.join_date ,'short date'))<= cdate(format('" & dt_End & "','yyyy-MM-dd')) and  cdate( iif(isnull(a.left_date),'1900-01-01',a.left_date))= cdate('1900-01-01')) "
                    ' Left means left_date falls between dt_start and dt_End, both inclusive; the
                    ' columns and joins match the working case.
                    Case Else
                        'Left 
                        cmd.CommandText = "select distinct Cstr(a.[employee_id]) as [employee_id],  Cstr(a.employee_code) as [Employee_Code],Cstr(Trim(f.name)) as [Grade] ,  a.card_no as [Card No] , Cstr(Trim(a.employee_fname) + ' ' + iif(isnull(Trim(a.employee_lname)),'',Trim(a.employee_lname))) as [Employee Name] ,Cstr(Trim(a.gender)) as [gender] , Cstr(iif(isnull(Trim(a.father_fname)),'',Trim(a.father_fname)) + ' ' + iif(isnull(Trim(a.father_lname)),'',Trim(a.father_lname)))  as [Father Name] ,  Cstr(iif(isnull(Trim(a.monther_fname)),'',Trim(a.monther_fname)) + ' ' + iif(isnull(Trim(a.monther_lname)),'',Trim(a.monther_lname))) as [Mother Name] , Cstr(Trim(b.name)) as  Location,Cstr(Trim(i.company_nm)) as [Company Name], Cstr(Trim(c.name)) as  [Department], Cstr(Trim(d.name))as  [Designation],Cstr( Format(a.birth_date,'dd-MM-yyyy')) as  [dob] , Cstr(Format(a.join_date,'dd-MM-yyyy'))  as  [Joining Date] ,Cstr(format(a.left_date,'dd-MM-yyyy')) as [Left Date],Cstr(iif(isnull(Trim(a.email)),'',Trim(a.email)))  as [email], Cstr(iif(isnull(a.res_mobile_no),'',a.res_mobile_no))  as [Mobile No],Cstr(Format(a.confirm_date,'dd-MM-yyyy'))  as  [Confirm Date] ,Cstr(Format(a.retire_date,'dd-MM-yyyy'))  as  [Retire Date] ,Cstr(iif(isnull(Trim(a.employment_type)),'',a.employment_type))  as [Employeement Type] , Cstr(iif(isnull(Trim(a.birth_place)),'',a.birth_place))  as [birth_place],(trim(res_address1) &' ' & trim(res_address2) &' ' & trim(j.name) & ' '& trim(k.name) +'-' + trim(a.res_pincode) & '  ' & trim(l.name))  as [Address], (trim(per_address1) &' ' & trim(per_address2) &' ' & trim(m.name) & ' '& trim(n.name) +'-' + trim(a.per_pincode) & '  ' & trim(o.name))  as [Permanent Address], Cstr(Trim(e.name)) as [Emp Group],iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   as Row_num  into " & Tbl1 & " from (((((((((((((((employees a inner join " & TmpTblName & " as emp on a.employee_id=emp.emp_id) inner join branch_master b on a.branch_id=b.id) inner join emp_common_master c on (a.department_id=c.id and c.tag_type='department' )) inner join emp_common_master d on( a.designation_id=d.id and d.tag_type='designation'))  inner join company_detail i on a.comp_id=i.id) inner join category_master_tra e on a.category_id=e.id) inner join emp_common_master f on (a.grade_id=f.id and f.tag_type='grade')) left join country_state_city j on (a.res_city_id=j.id and j.tag_type='city' ))left join country_state_city k on (a.res_state_id=k.id and k.tag_type='state' ))left  join country_state_city l on (a.res_country_id=l.id and l.tag_type='country')) left  join country_state_city m on (a.per_city_id=m.id and m.tag_type='city')) left  join country_state_city n on (a.per_state_id=n.id and n.tag_type='state')) left  join country_state_city o on(a.per_country_id=o.id and o.tag_type='country')) left  join emp_common_master p on (a.bloodgroup=p.id and p.tag_type='bloodgroup')) left  join shift_master q on a.shift_id=q.id )  where cDate(Format(a.left_date,'yyyy-MM-dd')) >= @dt_start and Cdate(Format(a.left_date,'yyyy-MM-dd'))<= cdate(format('" & dt_End & "','yyyy-MM-dd')) "
                End Select
                ' Runs the SELECT INTO that creates and fills Tbl1 inside the transaction.
                cmd.ExecuteNonQuery()

                ' employee_id was stored as text by Cstr, so both sides are passed through clng
                ' before matching. The left join keeps employees with no Employee_Photo image,
                ' with img_data as Null. row_num gives numeric codes their zero-padded order.
                cmd.CommandText = "select a.*,g.img_data as img_data from " & Tbl1 & " a left  join tbl_image g on (clng(a.employee_id) = clng(g.emp_id) and g.img_tag='Employee_Photo') order by row_num"
                Call InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(ds, "Emp_Info_PaySlip")
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                ' Same guard as in sp_memoCon: with no transaction started, nothing is rolled
                ' back.
                If transaction IsNot Nothing Then transaction.Rollback()
                DalModuleFunction.Drop_Table(DalModuleFunction.strConstring, Emp_TableNm)
            End Try
        End Using
        Return ds
    End Function


    '---------------------------------------------
    Public Function sp_Employee_Count(ByVal connectionString As String, ByVal RepType As String, ByVal Emp_TableNm As String, Optional ByVal strDbType As String = "ACCESS") As DataSet

        ' Counts the caller's employees as permanent or probation, either per department within
        ' each company or per company, and returns them with a shared column layout.
        Dim ds As New DataSet
        Dim cmd As New OleDbCommand
        Dim transaction As OleDbTransaction
        Dim TmpTblName As String = Emp_TableNm
        Dim Tbl1 = DalModuleFunction.Create_RandomTableName & "_TempA"
        Using objConnection As New OleDbConnection(connectionString)
            Try
                objConnection.Open()
                transaction = objConnection.BeginTransaction
                cmd.Connection = objConnection
                cmd.Transaction = transaction

                ' Tbl1 holds one count per department, company and trimmed employment type,
                ' limited to employees in the caller's table.
                cmd.CommandText = "select distinct department_id,trim(employment_type) as employment_type,c.company_nm ,count(employee_id) as tot_emp , b.name as [Department] into " & Tbl1 & "  from ((employees a  Inner JOin Emp_Common_Master b on a.department_Id =  b.id)  inner join company_detail c on a.comp_id = c.id) inner join " & TmpTblName & " d on a.employee_id=d.emp_id  group by department_id,c.company_nm,trim(employment_type),b.name order by department_id"
                cmd.ExecuteNonQuery()
                Select Case RepType.ToUpper
                    ' One row per department and company; each column looks up the matching Tbl1
                    ' count and shows 0 when none exists. A department with 5 permanent and no
                    ' probation rows gives Permanent 5, Probation 0. Other employment types appear
                    ' in no column.
                    Case "DEPARTMENT"
                        cmd.CommandText = "SELECT  Department as Department, company_nm as [Company Name], iif(isnull((select tot_emp from " & Tbl1 & " as mytbl  where a.department_id = department_id and company_nm=a.company_nm  and employment_type='permanent' )),0,(select tot_emp from " & Tbl1 & " as mytbl  where a.department_id = department_id and company_nm=a.company_nm  and employment_type='permanent' ))   as Permanent,iif(isnull((select tot_emp from " & Tbl1 & " as mytbl  where a.department_id = department_id and company_nm=a.company_nm  and employment_type='probation' )),0,(select tot_emp from " & Tbl1 & " as mytbl  where a.department_id = department_id and company_nm=a.company_nm  and employment_type='probation' ))  as Probation    from " & Tbl1 & "  as a group by Department,company_nm,department_id"
                    ' Sums the department counts per company. The company name goes in the
                    ' Department column and Company Name is empty, so both report types keep the
                    ' same columns.
                    Case Else
                        cmd.CommandText = "SELECT   company_nm  as Department,'' as [Company Name], iif(isnull((select sum(tot_emp) from " & Tbl1 & " as mytbl  where  company_nm=a.company_nm  and employment_type='permanent' )),0,(select sum(tot_emp) from " & Tbl1 & " as mytbl  where  company_nm=a.company_nm  and employment_type='permanent' ))   as Permanent,iif(isnull((select sum(tot_emp) from " & Tbl1 & " as mytbl  where  company_nm=a.company_nm  and employment_type='probation' )),0,(select sum(tot_emp) from " & Tbl1 & " as mytbl  where  company_nm=a.company_nm  and employment_type='probation' ))  as Probation    from " & Tbl1 & "  as a group by company_nm"
                End Select

                Call InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(ds, "Emp_Info_PaySlip")
                ' The rollback runs only after the fill has read Tbl1 into the DataSet.
                transaction.Rollback()
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                ' The caller's employee table goes to Drop_Table in every outcome, as in the other
                ' functions.
                DalModuleFunction.Drop_Table(DalModuleFunction.strConstring, Emp_TableNm)
            End Try
        End Using
        Return ds
    End Function

End Module
