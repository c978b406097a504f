' Builds the DataSets behind payslips, employee join/leave lists and employee photo lists from an
' Access database over OleDb. Most methods take the name of a table of employee ids (Emp_TableNm),
' inner join it on emp_id to limit rows to those employees, and pass that name to Drop_Table in
' Finally on both success and failure. Each query runs through InitializeDataAdapter and then
' AccessDataAdapter.Fill on one open connection. Errors go to a MsgBox rather than the caller, so
' callers always get a DataSet back, possibly missing tables.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions

Partial Module DalModuleFunction

#Region "Stored Procedures"

    ''' <summary>
    ''' Returns up to four named tables for one month: Emp_info_PaySlip (one header row per employee
    ''' with company logo), Emp_Earning, Emp_Deduction and Emp_att_summary. The header rows are
    ''' first built into a scratch table, then read back joined to the logo. If an early step
    ''' throws, the tables filled before it stay in the returned DataSet.
    ''' </summary>
    Public Function MySP_PaySlip(ByVal connectionString As String, ByVal Emp_TableNm As String, ByVal Year As Integer, ByVal Month As Integer, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim myDataSet As New DataSet
        Dim str_Tbl_Name As String
        Dim strtable As String
        str_Tbl_Name = Emp_TableNm

        ' The scratch table name is Create_RandomTableName's result plus "_tblEmpList". It is the
        ' target of the select into and is dropped in Finally.
        strtable = Create_RandomTableName() & "_" & "tblEmpList"

        Using myConnnection As New OleDbConnection(connectionString)
            Dim myCmd As New OleDbCommand
            Try
                myConnnection.Open()
                myCmd.Connection = myConnnection
                myCmd.Parameters.Add("@Year", OleDbType.Integer, 10).Value = Year
                myCmd.Parameters.Add("@Month", OleDbType.Integer, 10).Value = Month
                ' Year and Month are concatenated into the text as literals, e.g. Year 2023 and
                ' Month 4 give "=2023" and "=4", compared against clng of the formatted month_date
                ' parts. Because b and c are inner joins, an employee appears only with an
                ' emp_working_tra row for that month and at least one emp_allowance_master row;
                ' distinct collapses the repeats c produces. Hours become text as int(minutes/60)
                ' plus a two-digit remainder, so 485 minutes gives "8:05". Aliases such as [Mother
                ' Name] (overtime), [Emp Group] (hours minus overtime) and relationship are the
                ' column names of the returned table.
                myCmd.CommandText = "select distinct a.machine_no as [Machine No],Trim(i.company_nm) as [Company Name],a.comp_id, Trim((i.addressL1 + ' ' + iif(isnull(i.addressL2),'',Trim(i.addressL2)) + ', ' + iif(isnull(i.city_nm),'',i.city_nm) + ', ' + iif(isnull(i.state_nm),'',i.state_nm) +'-' + iif(isnull(i.pin_code),'',i.pin_code) +', ' + iif(isnull(i.country_nm),'',i.country_nm) + chr(13) + 'Ph : ' + i.phone_no +', '+ 'Email : ' + i.email_id +', '+ 'Website : ' + iif(isnull(i.website),'',i.website))) as [Comp_Address], a.employee_id,a.[Employee_Code],a.card_no as [Card No], Trim(a.employee_fname + ' ' + iif(isnull(a.employee_lname),'',a.employee_lname)) as [Employee Name],Trim(iif(isnull(a.father_fname),'',a.father_fname) + ' ' + iif(isnull(a.father_lname),'',a.father_lname))as  [Father Name],Trim(f.name) as  Location, Trim(g.name) as  [Department], Trim(h.name) as  [Designation],Format(a.join_date,'dd-MM-yyyy') as  [Joining Date],iif(isnull(a.bank_account),'',a.bank_account) as bank_account, Trim(iif(isnull(res_address1),'',res_address1) + ' ' + iif(isnull(res_address2),'',res_address2) + ', ' + iif(isnull(j.name),'',j.name) + ', '+ iif(isnull(k.name),'',k.name)+'-' + iif(isnull(a.res_pincode),'',a.res_pincode) + ', ' + iif(isnull(l.name),'',l.name))as Address,iif(isnull(a.res_mobile_no),'',a.res_mobile_no)as [Mobile No],cdate(Format(a.birth_date,'yyyy-mm-dd')) as DOB, iif(isnull(a.email),'',a.email) as email, cstr(int(b.tot_minute/60))+':'+ right('0'+cstr(int(b.tot_minute) mod 60 ),2)as  tot_hour,cstr(int(b.tot_ot/60))+':'+right('0'+cstr(int(b.tot_ot) mod 60 ),2) as [Mother Name],cstr(int((b.tot_minute-b.tot_ot)/60))+':'+right('0'+cstr(int(b.tot_minute-b.tot_ot) mod 60 ),2) as [Emp Group], iif(isnull((select sum(ROUND(iif(isnull(alw_amount),0,alw_amount),0)) from emp_allowance_master where alw_nature='E' and month(month_date)=month(b.month_date) and year(month_date)=year(b.month_date) and employee_id=b.employee_id)),0,(select sum(ROUND(iif(isnull(alw_amount),0,alw_amount),0)) from emp_allowance_master where alw_nature='E' and month(month_date)=month(b.month_date) and year(month_date)=year(b.month_date) and employee_id=b.employee_id)) as alw_rate,iif(isnull((select sum(ROUND(iif(isnull(alw_value),0,alw_value),0)) from emp_allowance_master where alw_nature='E' and month(month_date)=month(b.month_date) and year(month_date)=year(b.month_date) and employee_id=b.employee_id)),0,(select sum(ROUND(iif(isnull(alw_value),0,alw_value),0)) from emp_allowance_master where alw_nature='E' and month(month_date)=month(b.month_date) and year(month_date)=year(b.month_date) and employee_id=b.employee_id)) as paid,iif(isnull((select sum(ROUND(iif(isnull(alw_amount),0,alw_amount),0)) from emp_allowance_master where alw_nature='D' and month(month_date)=month(b.month_date) and year(month_date)=year(b.month_date) and employee_id=b.employee_id)),0,(select sum(ROUND(iif(isnull(alw_amount),0,alw_amount),0)) from emp_allowance_master where alw_nature='D' and month(month_date)=month(b.month_date) and year(month_date)=year(b.month_date) and employee_id=b.employee_id)) as ded_rate,iif(isnull((select sum(ROUND(iif(isnull(alw_value),0,alw_value),0)) from emp_allowance_master where alw_nature='D' and month(month_date)=month(b.month_date) and year(month_date)=year(b.month_date) and employee_id=b.employee_id)),0,(select sum(ROUND(iif(isnull(alw_value),0,alw_value),0)) from emp_allowance_master where alw_nature='D' and month(month_date)=month(b.month_date) and year(month_date)=year(b.month_date) and employee_id=b.employee_id)) as ded_amt ,iif(isnull(a.pf_no),'',a.pf_no) as Gender,'' as Permanent,'' as Grade,iif(isnull(a.pan_no),'',a.pan_no) as day_status,switch(a.mode_of_payment='NEFT','Trf/Neft to',True,a.mode_of_payment)+SPACE(2)+a.bank_name as relationship into " & strtable & " " & _
                                   " from ((((((((((employees a  inner join " & str_Tbl_Name & " as emp on a.employee_id=emp.emp_id) inner join branch_master f on a.branch_id=f.id) inner join emp_common_master g on (a.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (a.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on a.comp_id=i.id)  left  join country_state_city j on (a.res_city_id=j.id and j.tag_type='city')) left outer join country_state_city k on (a.res_state_id=k.id and k.tag_type='state')) left outer join country_state_city l on( a.res_country_id=l.id and l.tag_type='country')) inner join emp_working_tra b on a.employee_id=b.employee_id) inner join emp_allowance_master c on a.employee_id=c.employee_id) where clng( Format(b.month_date,'yyyy'))=" & Year.ToString & " and clng(Format(b.month_date,'MM'))=" & Month.ToString & " order by a.[Employee_Code]"
                ' The select into creates and fills the scratch table, so it exists only after
                ' this line succeeds. The Finally block checks for it before dropping it.
                myCmd.ExecuteNonQuery()

                ' Numeric employee codes are left-padded with zeros to 49 characters, so "7" sorts
                ' before "12" instead of after it as plain text would. Non-numeric codes stay
                ' trimmed and unpadded. The left join keeps employees whose company has no
                ' Company_Logo image, giving a Null img_data.
                myCmd.CommandText = "select a.*,b.img_data as img_data,iif(isnumeric(trim([employee_code]))=True, right(String(49,'0') & [Employee_Code],49),trim([employee_code])) as Row_num from " & strtable & " a  left join tbl_Image b on (a.comp_id=b.emp_id and  b.img_tag='Company_Logo') order by  iif(isnumeric(trim([employee_code]))=True, right(String(49,'0') & [Employee_Code],49),trim([employee_code]))"
                ' AccessDataAdapter is module-level state, not a local, so it is re-initialised
                ' from myCmd after every change of CommandText and before each Fill.
                InitializeDataAdapter(myCmd, "ACCESS")
                AccessDataAdapter.Fill(myDataSet, "Emp_info_PaySlip")

                ' Earning lines are rows with alw_nature 'E' and a positive alw_value, limited to
                ' the listed employees. Null id, name and amounts become 0 or '', and PayScale is
                ' the constant 'Yes'.
                myCmd.CommandText = " select a.month_date,a.employee_id,iif(isnull(a.alw_id),0,a.alw_id)  as alw_id,iif(isnull(a.alw_name),'',a.alw_name) as alw_name,'Yes' as PayScale,iif(isnull(a.alw_amount),0,a.alw_amount) as rate,iif(isnull(a.alw_value),0,a.alw_value) as paid from   emp_allowance_master a  inner join " & str_Tbl_Name & " as emp on a.employee_id=emp.emp_id  where a.alw_nature='E' and a.alw_value>0 and  clng(Format(a.month_date,'yyyy'))=" & Year.ToString & " and clng( Format(a.month_date,'MM'))=" & Month.ToString & " order by a.employee_id,a.alw_id"

                InitializeDataAdapter(myCmd, "ACCESS")
                AccessDataAdapter.Fill(myDataSet, "Emp_Earning")

                ' Deduction lines are the 'D' counterpart of the earnings query, without the
                ' PayScale column. Ordering by employee_id then alw_id keeps each employee's lines
                ' together.
                myCmd.CommandText = "select a.month_date,a.employee_id,iif(isnull(a.alw_id),0,a.alw_id) as  alw_id,iif(isnull(a.alw_name),'',a.alw_name) as alw_name,iif(isnull(a.alw_amount),0,a.alw_amount) as rate,iif(isnull(a.alw_value),0,a.alw_value) as paid  from emp_allowance_master a inner join " & str_Tbl_Name & " as  emp on a.employee_id=emp.emp_id where a.alw_nature='D' and a.alw_value>0 and clng( Format(a.month_date,'yyyy'))=" & Year.ToString & " and clng( Format(a.month_date,'MM'))=" & Month.ToString & "  order by a.employee_id,a.alw_id"
                InitializeDataAdapter(myCmd, "ACCESS")
                AccessDataAdapter.Fill(myDataSet, "Emp_Deduction")

                ' Unpivots emp_working_tra into one row per status, giving seven rows per
                ' employee-month. sno 1 to 7 fixes the order from Working down to Total Attendance
                ' within each employee. This query is not joined to Emp_TableNm, so it covers
                ' every employee with a row for the month.
                myCmd.CommandText = "select month_date,employee_id,tot_present as days,'Working' as day_status,1 as sno from emp_working_tra where year(month_date)=" & Year.ToString & " and month(month_date)=" & Month.ToString & " union select month_date,employee_id,total_od as days,'On Duty' as day_status,2 as sno from emp_working_tra where year(month_date)=" & Year.ToString & " and month(month_date)=" & Month.ToString & " union select month_date,employee_id,tot_holiday as days,'Holidays' as day_status,3 as sno from emp_working_tra where year(month_date)=" & Year.ToString & " and month(month_date)=" & Month.ToString & " union select month_date,employee_id,tot_weeklyoff as days,'Weekly Off' as day_status,4 as sno from emp_working_tra where year(month_date)=" & Year.ToString & " and month(month_date)=" & Month.ToString & " union select month_date,employee_id,tot_leave as days,'Leave' as day_status,5 as sno from emp_working_tra where year(month_date)=" & Year.ToString & " and month(month_date)=" & Month.ToString & " union select month_date,employee_id,tot_absent as days,'Absent' as day_status,6 as sno from emp_working_tra where year(month_date)=" & Year.ToString & " and month(month_date)=" & Month.ToString & " union select month_date,employee_id,tot_att_days as days,'Total Attendance' as day_status,7 as sno from emp_working_tra where year(month_date)=" & Year.ToString & " and month(month_date)=" & Month.ToString & " order by employee_id,sno"
                InitializeDataAdapter(myCmd, "ACCESS")
                AccessDataAdapter.Fill(myDataSet, "Emp_att_summary")
            Catch ex As Exception
                ' The message is shown and the method carries on to Finally and returns whatever
                ' tables were filled before the failure.
                MsgBox(ex.Message)
            Finally
                ' The scratch table is dropped even after a failure, so nothing from this call
                ' stays in the database. It exists only when the connection opened and the
                ' select into above ran.
                If myConnnection.State = ConnectionState.Open AndAlso TableExist(strtable, myConnnection) = True Then
                    ' The scratch table is dropped on this same connection and command, which
                    ' still carries the year and month parameters. Those parameters play no part
                    ' in the drop.
                    myCmd.CommandText = "drop table " & strtable & " "
                    myCmd.ExecuteNonQuery()
                End If
                ' The employee list table is passed to Drop_Table with the module-level
                ' strConstring, not connectionString. This happens even when the connection never
                ' opened.
                Drop_Table(strConstring, Emp_TableNm)
            End Try
        End Using
        ' Never Nothing; on error it may hold fewer than four tables or none.
        Return myDataSet
    End Function

    ''' <summary>
    ''' Returns earning lines for one month in a table named Emp_info_PaySlip. The join is to a
    ''' table literally named emp, not one passed in.
    ''' </summary>
    Public Function MySP_EmpEarningPaySlip(ByVal connectionString As String, ByVal Year As Integer, ByVal Month As Integer, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim myDataSet As New DataSet

        Using myConnnection As New OleDbConnection(connectionString)
            Dim myCmd As New OleDbCommand
            Try
                myConnnection.Open()
                myCmd.Connection = myConnnection
                ' OleDb binds parameters by position, not by name, so @Year must be added before
                ' @Month to match their order in the query text.
                myCmd.Parameters.Add("@Year", OleDbType.Integer, 10).Value = Year
                myCmd.Parameters.Add("@Month", OleDbType.Integer, 10).Value = Month

                ' Null ids, names and amounts are replaced by 0 or ''. Rows with alw_value of zero
                ' or less are excluded.
                myCmd.CommandText = " select a.month_date,a.employee_id,iif(isnull(a.alw_id),0,a.alw_id)  as alw_id,iif(isnull(a.alw_name),'',a.alw_name) as alw_name,iif(isnull(a.alw_amount),0,a.alw_amount) as rate,iif(isnull(a.alw_value),0,a.alw_value) as paid from   emp_allowance_master a  inner join emp on a.employee_id=emp.emp_id  where a.alw_nature='E' and a.alw_value>0 and  Format(a.month_date,'yyyy')=@Year and Format(a.month_date,'MM')=@Month order by a.employee_id,a.alw_id"

                InitializeDataAdapter(myCmd, "ACCESS")
                AccessDataAdapter.Fill(myDataSet, "Emp_info_PaySlip")

            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
            End Try
        End Using
        Return myDataSet
    End Function


    ''' <summary>
    ''' Returns the emp_common_master rows whose tag_type equals Tag, as a table named Master.
    ''' </summary>
    Public Function sp_Get_Master(ByVal connectionString As String, ByVal Tag As String, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim myDataSet As New DataSet

        Using myConnnection As New OleDbConnection(connectionString)
            Dim myCmd As New OleDbCommand
            Try
                myConnnection.Open()
                myCmd.Connection = myConnnection
                ' The tag is bound as a VarChar parameter of size 50 and fills the single
                ' placeholder in the query.
                myCmd.Parameters.Add("@tag", OleDbType.VarChar, 50).Value = Tag
                ' Null name and remarks become '', while a null disp_name shows as 'N/A'. Each
                ' text value is trimmed.
                myCmd.CommandText = " select id,trim (iif(isnull(name),'',name)) as name, trim(iif(isnull(disp_name),'N/A',disp_name))  as disp_name, trim( iif(isnull(remarks),'',remarks)) as remarks from emp_common_master where tag_type=@tag order by name"
                InitializeDataAdapter(myCmd, "ACCESS")
                AccessDataAdapter.Fill(myDataSet, "Master")
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
            End Try
        End Using
        Return myDataSet
    End Function

    ''' <summary>
    ''' Lists the listed employees who joined, or left, within an inclusive date range, as table
    ''' Emp_Info_PaySlip.
    ''' </summary>
    Public Function sp_Employees_Left_Join(ByVal connectionString As String, ByVal RepType As String, ByVal Emp_TableNm As String, ByVal dt_Start As Date, ByVal dt_End As Date, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim myDataSet As New DataSet
        Dim str_Tbl_Name As String
        str_Tbl_Name = Emp_TableNm

        Using myConnnection As New OleDbConnection(connectionString)
            Dim myCmd As New OleDbCommand
            Try
                myConnnection.Open()
                myCmd.Connection = myConnnection
                ' @dt_from and @dt_to appear in that order in both queries, which the positional
                ' OleDb binding relies on.
                myCmd.Parameters.Add("@dt_from", OleDbType.Date, 10).Value = dt_Start
                myCmd.Parameters.Add("@dt_to", OleDbType.Date, 10).Value = dt_End
                ' RepType is compared upper-cased, so "join_date" also selects the join-date list.
                ' Every other value falls to Case Else and filters on left_date instead.
                Select Case RepType.ToUpper

                    Case "JOIN_DATE"
                        ' CDate(Format(...,'yyyy-MM-dd')) strips the time of day, so a join at
                        ' 15:30 on the dt_to day still satisfies "<= @dt_to". Left joins keep
                        ' employees with no branch, company, department or designation, showing ''
                        ' for those names.
                        myCmd.CommandText = "select distinct iif(isnull(a.employee_id),'',a.employee_id) as employee_id, iif(isnull(a.employee_code),'',a.employee_code)as  Employee_Code,Trim(iif(isnull(a.employee_fname),'',a.employee_fname)) + SPACE(1)+ Trim(iif(isnull(employee_lname),'',employee_lname)) as[Employee Name], Trim(iif(isnull(a.father_fname),'',a.father_fname)) + SPACE(1)+ Trim(iif(isnull(father_lname),'',father_lname))as  [Father Name],iif(isnull(b.name),'',b.name) as  [Location], iif(isnull(c.company_nm),'',c.company_nm) as [Company Name],iif(isnull(d.name),'',d.name) as [Department], iif(isnull(e.name),'',e.name)as  [Designation], Format(a.birth_date,'dd-MM-yyyy') as [dob] , Format(a.join_date,'dd-MM-yyyy')as  [Joining Date] ,Format(a.left_date,'dd-MM-yyyy') as  [Left Date] ,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.employee_code,49),trim(a.employee_code)) as row_num from (((((employees a)left  join branch_master  b on a.branch_id=b.id) left join company_detail c on a.comp_id=c.id)  left join emp_common_master d on a.department_id=d.id) left join emp_common_master e on a.designation_id=e.id) inner join " & str_Tbl_Name & " as emp on a.employee_id= emp.emp_id  where CDate(Format(a.join_date,'yyyy-MM-dd')) >= @dt_from  and Cdate(Format(a.join_date,'yyyy-MM-dd'))<= @dt_to  order by iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.employee_code,49),trim(a.employee_code)) "

                    Case Else
                        ' Same columns and ordering as the join-date list; only the filter moves
                        ' to left_date.
                        myCmd.CommandText = "select distinct iif(isnull(a.employee_id),'',a.employee_id) as employee_id, iif(isnull(a.employee_code),'',a.employee_code)as  Employee_Code,Trim(iif(isnull(a.employee_fname),'',a.employee_fname)) + SPACE(1)+ Trim(iif(isnull(employee_lname),'',employee_lname)) as[Employee Name], Trim(iif(isnull(a.father_fname),'',a.father_fname)) + SPACE(1)+ Trim(iif(isnull(father_lname),'',father_lname))as  [Father Name],iif(isnull(b.name),'',b.name) as  [Location], iif(isnull(c.company_nm),'',c.company_nm) as [Company Name],iif(isnull(d.name),'',d.name) as [Department], iif(isnull(e.name),'',e.name)as  [Designation], Format(a.birth_date,'dd-MM-yyyy') as [dob] , Format(a.join_date,'dd-MM-yyyy')as  [Joining Date] ,Format(a.left_date,'dd-MM-yyyy') as  [Left Date],iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.employee_code,49),trim(a.employee_code)) as row_num  from (((((employees a) left  join branch_master  b on a.branch_id=b.id) left  join company_detail c on a.comp_id=c.id)  left  join emp_common_master d on a.department_id=d.id) left  join emp_common_master e on a.designation_id=e.id) inner join " & str_Tbl_Name & " as emp on a.employee_id= emp.emp_id where cDate(Format(a.left_date,'yyyy-MM-dd')) >= @dt_from  and Cdate(Format(a.left_date,'yyyy-MM-dd'))<= @dt_to order by iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.employee_code,49),trim(a.employee_code)) "

                End Select
                InitializeDataAdapter(myCmd, "ACCESS")
                AccessDataAdapter.Fill(myDataSet, "Emp_Info_PaySlip")
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                ' Runs on success and failure alike, handing Emp_TableNm to Drop_Table.
                Drop_Table(strConstring, Emp_TableNm)
            End Try
        End Using
        Return myDataSet
    End Function


    ''' <summary>
    ''' Returns employee rows with or without photos as a table named Present_Absent, chosen by Tag.
    ''' </summary>
    Public Function GetImageData(ByVal connectionString As String, ByVal Tag As String, ByVal Emp_TableNm As String, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim myDataSet As New DataSet
        Dim str_Tbl_Name As String
        str_Tbl_Name = Emp_TableNm
        Using myConnnection As New OleDbConnection(connectionString)
            Dim myCmd As New OleDbCommand
            Try
                myConnnection.Open()
                myCmd.Connection = myConnnection

                ' Tag is compared upper-cased. A value matching none of the three cases sets no
                ' query text before the Fill, and the resulting error goes to the MsgBox.
                Select Case Tag.ToUpper
                    Case "IMAGEDATA"

                        ' The inner join to tbl_image keeps only employees with an Employee_Photo
                        ' row. emp_img carries the photo data.
                        myCmd.CommandText = "select a.employee_id ,trim(a.employee_code) as [Employee Code],a.card_no as [Card No]  ,trim(trim(a.employee_fname) +' ' +trim(iif(isnull(a.employee_lname),'',a.employee_lname))) as [Employee Name],trim(iif(isnull(c.name),'',c.name))  as Department,trim(iif(isnull(f.company_nm) ,'',f.company_nm)) as [Company Name] ,trim(iif(isnull(d.name),'',d.name)) as Designation ,e.img_data as emp_img ,b.name as Branch,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.employee_code,49),trim(a.employee_code)) as row_num  from (((((employees  a inner join  " & str_Tbl_Name & " as  emp on  a.employee_id =emp.emp_id ) left join branch_master b  on a.branch_id =b.id )left join emp_common_master c on (a.department_id =c.id  and c.tag_type ='DEPARTMENT')) left join emp_common_master d on (a.designation_id =d.id  and d.tag_type ='DESIGNATION')) inner join tbl_image e on (a.employee_id =e.emp_id and e.img_tag ='Employee_Photo' ))left join company_detail  f  on a.comp_id =f.id order by iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.employee_code,49),trim(a.employee_code)) "
                    Case "ALL"
                        ' The left join keeps every listed employee; emp_img is Null for anyone
                        ' without an Employee_Photo row.
                        myCmd.CommandText = "select a.employee_id ,trim(a.employee_code) as [Employee Code],a.card_no as [Card No]  ,trim(trim(a.employee_fname) +' ' +trim(iif(isnull(a.employee_lname),'',a.employee_lname))) as [Employee Name],trim(iif(isnull(c.name),'',c.name))  as Department,trim(iif(isnull(f.company_nm) ,'',f.company_nm)) as [Company Name] ,trim(iif(isnull(d.name),'',d.name)) as Designation ,e.img_data as emp_img ,b.name as Branch,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.employee_code,49),trim(a.employee_code)) as row_num from (((((employees  a inner join " & str_Tbl_Name & " as  emp on  a.employee_id =emp.emp_id )left join branch_master b  on a.branch_id =b.id) left join emp_common_master c on (a.department_id =c.id  and c.tag_type ='DEPARTMENT')) left join emp_common_master d on( a.designation_id =d.id  and d.tag_type ='DESIGNATION'))  left join tbl_image e on (a.employee_id =e.emp_id and e.img_tag ='Employee_Photo')) left join company_detail  f  on a.comp_id =f.id order by iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.employee_code,49),trim(a.employee_code)) "
                    Case "WITHOUTIMAGE"
                        ' Returns no emp_img column. The not in subquery drops any employee who
                        ' has an Employee_Photo row, so only photo-less employees remain.
                        myCmd.CommandText = "select a.employee_id ,trim(a.employee_code) as [Employee Code],a.card_no as [Card No]  ,trim(trim(a.employee_fname) +' ' +trim(iif(isnull(a.employee_lname),'',a.employee_lname))) as [Employee Name],trim(iif(isnull(c.name),'',c.name))  as Department,trim(iif(isnull(f.company_nm) ,'',f.company_nm)) as [Company Name] ,trim(iif(isnull(d.name),'',d.name)) as Designation ,b.name as Branch,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.employee_code,49),trim(a.employee_code)) as row_num from (((((employees  a inner join " & str_Tbl_Name & " as emp on  a.employee_id =emp.emp_id )left join branch_master b  on a.branch_id =b.id )left join emp_common_master c on (a.department_id =c.id  and c.tag_type ='DEPARTMENT')) left join emp_common_master d on( a.designation_id =d.id  and d.tag_type ='DESIGNATION')) left join tbl_image e on (a.employee_id =e.emp_id and e.img_tag ='Employee_Photo')) left join company_detail  f  on a.comp_id =f.id  where a.employee_id not in (select emp_id  from tbl_image where img_tag ='Employee_Photo')  order by iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.employee_code,49),trim(a.employee_code))"

                End Select

                InitializeDataAdapter(myCmd, "ACCESS")
                ' Row order comes from the zero-padded row_num expression, the same numeric-first
                ' ordering used by the payslip header.
                AccessDataAdapter.Fill(myDataSet, "Present_Absent")
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                ' Emp_TableNm reaches Drop_Table on both success and failure paths.
                Drop_Table(strConstring, Emp_TableNm)
            End Try
        End Using
        Return myDataSet
    End Function

#End Region

End Module
