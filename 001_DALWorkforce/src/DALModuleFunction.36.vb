' Builds two punch reports from an Access database through OleDb. Each reads the raw device
' punches for a set of employees and a date range, then drops any punch that follows an earlier
' kept punch of the same employee too closely. The rest are returned joined with employee, branch,
' department, designation and company details. Both functions run the same steps on one connection
' and one transaction: read punches into a DataTable, tag repeats in a copy, write the surviving
' rows into a new table, join that table to the masters into a second table, then read the second
' table back with optional device and punch-source filters. Errors are shown in a message box
' instead of being thrown, and the strEmpId name is handed to Drop_Table when each call ends.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Module DalModuleFunction

#Region "Oledb Declaration"
#End Region
#Region "Monthly Summary Report"

    ''' <summary>
    ''' Returns a DataSet whose Present_Absent table holds one row per kept punch. strEmpId is
    ''' spliced into "emp_id in (select * from ...)", so it must name a table or query with a single
    ''' column of employee ids. strDevice_Code is matched against the device id. strPunchTag is
    ''' compared with a punch_tag that is only ever 0 or 1, so any other number matches no row. This
    ''' version also joins device_info and reports the device short name.
    ''' </summary>
    Public Function MySP_DevicewisePunch(ByVal connectionString As String, _
                                         ByVal strEmpId As String, ByVal dt_Start As Date, _
                                         ByVal dt_End As Date, Optional ByVal intRepType As Integer = 0, Optional ByVal strDevice_Code As String = "", _
                                         Optional ByVal strPunchTag As String = "", Optional ByVal strDbType As String = "ACCESS") As DataSet

        ' This DataSet gets data only at the final Fill, so any failure before that returns an
        ' empty DataSet rather than Nothing.
        Dim mydstAccess As New DataSet
        'create transaction object
        Dim Transaction As OleDbTransaction
        Try
            ' Using closes the connection on every exit, after the inner Finally has already
            ' rolled back and called Drop_Table.
            Using MyAccessConnection As New OleDbConnection(connectionString)
                Dim MyAccessCommand As OleDbCommand
                Dim MyAccessDatatable As DataTable
                ' MyAccessbackup receives all tag changes while MyAccessDatatable stays as read.
                ' The scan therefore reads unchanged values, and index j names the same punch in
                ' both tables.
                Dim MyAccessbackup As DataTable
                Dim dtStartTime, dt_punchdate As DateTime
                Dim diff1 As Integer
                MyAccessCommand = New OleDbCommand

                MyAccessDatatable = New DataTable
                MyAccessbackup = New DataTable
                dt_End = dt_End.AddHours(23)
                dt_End = dt_End.AddMinutes(59)
                dt_End = dt_End.AddSeconds(59)
                Try
                    'open connection
                    MyAccessConnection.Open()
                    'begin the transaction  
                    Transaction = MyAccessConnection.BeginTransaction
                    'Assign connection and transation object for transaction management
                    MyAccessCommand.Connection = MyAccessConnection
                    MyAccessCommand.Transaction = Transaction

                    ' The three Add calls above move the bound to 23:59:59 on the given end day.
                    ' An end day D at midnight becomes D 23:59:59, so the first query admits
                    ' punches up to the end of D. Every later use of @dt_End, including the
                    ' month checks, reads this value.
                    ' OleDb binds parameters by position, not by name, so @dt_Start must be added
                    ' before @dt_End. The same command, with these two parameters, is reused for
                    ' the later queries.
                    MyAccessCommand.Parameters.Add("@dt_Start", OleDbType.Date, 16).Value = dt_Start
                    MyAccessCommand.Parameters.Add("@dt_End", OleDbType.Date, 16).Value = dt_End

                    ' Only employees whose category row has rule_id=1 appear, and that row
                    ' supplies time_value, the window in minutes used below. The ORDER BY emp_id,
                    ' att_punchrecdate is required by the scan, which treats later rows of an
                    ' employee as later punches. Indate is the punch date with the time cut off,
                    ' every row starts with tag N, and row counts the employee's earlier punches
                    ' in the whole table.
                    MyAccessCommand.CommandText = "SELECT T1.punch_month,T1.Emp_id,T1.Card_Number ,format(T1.Att_PunchDownDate,'yyyy/MM/dd') as Att_PunchDownDate ," & _
                                                  "   T1.att_punchrecdate,T1.Dev_Id,T1.Dev_Location,T1.Dev_Direction,T1.Punch_RawDate,T1.Dev_Verify,T1.Punch_Tag,T1.Aprved_Tag,T1.Apl_userid,T1.comp_id,T1.remarks,(select count(*) from tran_deviceattrec " & _
                                                  " where emp_id=T1.emp_id and att_punchrecdate<T1.att_punchrecdate ) as row,e.time_value,'N' as tag,cdate(format(T1.att_punchrecdate,'yyyy/MM/dd')) as Indate,0 as shift_id " & _
                                                  " FROM  ((tran_deviceattrec T1 inner join employees d on T1.emp_id=d.employee_id ) inner join category_master_tra e on" & _
                                                  " (e.id=d.category_id and  e.rule_id=1))  where T1.dev_id>'0' and T1.comp_id>0 and T1.emp_id in (select * from " & strEmpId & ") and cdate(T1.att_punchrecdate) between " & _
                                                  "cdate(@dt_Start) and   cdate(@dt_End) " & _
                                                  " order by T1.emp_id,T1.att_punchrecdate"
                    InitializeDataAdapter(MyAccessCommand, "ACCESS")
                    AccessDataAdapter.Fill(MyAccessDatatable)
                    ' Copy keeps the same rows in the same order, which the index-based writes
                    ' into MyAccessbackup rely on.
                    MyAccessbackup = MyAccessDatatable.Copy
                    Dim dtemp_id As New DataTable
                    ' One pass per distinct employee id. The inner loop still walks every row and
                    ' skips rows of other employees.
                    dtemp_id = MyAccessDatatable.DefaultView.ToTable(True, "Emp_id")
                    For i = 0 To dtemp_id.Rows.Count - 1
                        Dim emp_id As Integer
                        emp_id = dtemp_id.Rows(i).Item(0)
                        For j = 0 To MyAccessDatatable.Rows.Count - 1
                            Dim strfilter As String
                            Dim intrecordcount, intcount, rcnt As Integer
                            If emp_id = MyAccessDatatable.Rows(j).Item("Emp_id") Then
                                dt_punchdate = MyAccessDatatable.Rows(j).Item("Indate")
                                ' Together with the emp_id test, this filter counts the employee's
                                ' punches on the same calendar day as row j.
                                strfilter = String.Format("Convert([Indate],'System.DateTime') = '{0}'", dt_punchdate)
                                intrecordcount = CInt(MyAccessDatatable.Compute("count(att_punchrecdate)", "" & strfilter & " and emp_id=" & emp_id.ToString & ""))
                                intcount = 0
                                ' A punch that is alone on its day always ends as N. Setting N
                                ' here also clears a D written earlier by an anchor on the
                                ' previous day, such as one a few minutes before midnight.
                                If intrecordcount = 1 Then
                                    MyAccessbackup.Rows(j).Item("Tag") = "N"
                                Else

                                    ' Row j becomes the anchor, and its punch time is the base for
                                    ' the minute differences below.
                                    dtStartTime = IIf(IsDBNull(MyAccessDatatable.Rows(j).Item("att_punchrecdate")), 0, MyAccessDatatable.Rows(j).Item("att_punchrecdate"))
                                    Dim tag As String
                                    tag = MyAccessbackup.Rows(j).Item("Tag")
                                    ' The window comes from the anchor row's own time_value.
                                    intcount = MyAccessDatatable.Rows(j).Item("time_value")
                                    rcnt = 0
                                    ' Only rows still tagged N act as anchors, so a punch already
                                    ' marked D never starts a scan. Example with time_value 5 and
                                    ' punches at 09:00, 09:03 and 09:07: the 09:00 anchor marks
                                    ' 09:03 as D (3 < 5) but not 09:07 (7). 09:03 is then skipped
                                    ' as an anchor, and 09:07 has nothing after it, so 09:00 and
                                    ' 09:07 are kept.
                                    If tag = "N" Then
                                        ' The scan is not limited to the anchor's day and runs to
                                        ' the table's end. Because rows are in time order, only
                                        ' punches less than time_value minutes after the anchor
                                        ' can change.
                                        For rcnt = j To MyAccessDatatable.Rows.Count - 1
                                            If emp_id = MyAccessDatatable.Rows(rcnt).Item("Emp_id") Then
                                                dt_punchdate = MyAccessDatatable.Rows(rcnt).Item("att_punchrecdate")
                                                diff1 = DateDiff(DateInterval.Minute, dtStartTime, dt_punchdate)
                                                ' The anchor itself is skipped. A later punch in
                                                ' the same minute gives zero and becomes D.
                                                If Not rcnt = j Then
                                                    If diff1 < intcount Then 'diff1<time_value
                                                        MyAccessbackup.Rows(rcnt).Item("Tag") = "D"
                                                    End If
                                                End If
                                            End If
                                        Next
                                    End If

                                End If
                            End If
                        Next
                    Next
                    ' The view now shows only kept punches. DefaultView.ToTable below hands just
                    ' those rows to the bulk insert.
                    MyAccessbackup.DefaultView.RowFilter = "Tag='N'"
                    Dim punch_tblname As String = Create_RandomTableName() & "_emppunchdtlA"
                    ' Once these three helper columns are gone, the table has the same columns in
                    ' the same order as the empty table created next.
                    MyAccessbackup.Columns.Remove("tag")
                    MyAccessbackup.Columns.Remove("time_value")
                    MyAccessbackup.Columns.Remove("row")
                    ' The condition 1=2 is never true, so SELECT INTO creates punch_tblname with
                    ' this column list and no rows. BlukInsert_Table then fills it.
                    MyAccessCommand.CommandText = "SELECT T1.punch_month,T1.Emp_id,T1.Card_Number ,format(T1.Att_PunchDownDate,'yyyy/MM/dd') as Att_PunchDownDate ," & _
                                               "   T1.att_punchrecdate,T1.Dev_Id,T1.Dev_Location,T1.Dev_Direction,T1.Punch_RawDate,T1.Dev_Verify,T1.Punch_Tag,T1.Aprved_Tag,T1.Apl_userid,T1.comp_id,T1.remarks,cdate(format(T1.att_punchrecdate,'yyyy/MM/dd')) as Indate,0 as shift_id" & _
                                                " into " & punch_tblname & " FROM  tran_deviceattrec T1  where 1=2"
                    MyAccessCommand.ExecuteNonQuery()
                    'blukinsert into table
                    BlukInsert_Table(MyAccessConnection, MyAccessCommand, MyAccessbackup.DefaultView.ToTable, punch_tblname, "ACCESS", "")

                    Dim strtable As String = Create_RandomTableName() & "_All_Punch"
                    ' Employees pass only when left_date equals the literal date in the query or
                    ' falls on or after the first day of the start month, and join_date is on or
                    ' before the last day of the end month. DateSerial(y, m + 1, 0) is day zero of
                    ' the next month, which is the last day of month m; for m = 2 that is the end
                    ' of February. Joining device_info drops punches whose dev_id has no dev_code.
                    ' Here aprved_tag holds the device short name, remarks holds dev_id, and
                    ' punch_tag is 1 only when the stored tag is the text Device.
                    MyAccessCommand.CommandText = "select distinct a.employee_code as [Employee Code], a.card_no as  [Card No], trim(a.employee_fname) & ' ' & trim(iif(isnull(a.employee_lname),'',a.employee_lname)) as [Employee Name],f.name as [Branch], g.name as [Department], h.name as [Designation],a.machine_no as [Machine No],a.employee_id,i.company_nm as [Company Name]," & _
                                           "b.att_punchrecdate,cdate(b.indate) as Punch_Date,iif(isnull(b.punch_tag),'',b.punch_tag) as punch_from,iif(isnull(c.dev_sortname),'',c.dev_sortname) as aprved_tag,iif(isnull(b.dev_id),'',b.dev_id) as remarks,Switch(iif(isnull(b.punch_tag),0,b.punch_tag)='Device',1,True,0) as punch_tag into " & strtable & " from ((((((employees a inner join branch_master f on a.branch_id=f.id) inner join emp_common_master g on" & _
                                           " (a.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (a.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on (a.comp_id=i.id)) inner join " & punch_tblname & "  b on (a.employee_id=b.emp_id and ((cdate(a.left_date)=cdate('01/01/1900') or (cdate(a.left_date) >= DateSerial(Year(cdate(@dt_Start)), Month(cdate(@dt_Start)), 1))) and (a.join_date<=DateSerial(Year(cdate(@dt_End)), Month(cdate(@dt_End)) + 1, 0))))) inner join device_info c on b.dev_id=c.dev_code)"
                    MyAccessCommand.ExecuteNonQuery()

                    ' The four branches cover device and punch tag together, punch tag only,
                    ' device only, or no filter. The device code goes into the SQL with quotes
                    ' doubled and is compared with remarks. CLng throws on a non-numeric
                    ' strPunchTag, which ends in the Catch with an empty result.
                    If strDevice_Code.Trim.Length > 0 And strPunchTag.Trim.Length > 0 Then
                        ' Row_num makes employee codes sort numerically. A numeric code is
                        ' left-padded with zeros to 49 characters, so 7 and 12 compare as ...007
                        ' and ...012 and 7 comes first. A non-numeric code sorts as its trimmed
                        ' text.
                        MyAccessCommand.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])) as Row_num from " & strtable & " where employee_id > 0  and remarks = '" & strDevice_Code.Replace("'", "''") & "' and punch_tag=" & CLng(strPunchTag) & " order by Punch_Date,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])),att_punchrecdate"
                    ElseIf strDevice_Code.Trim.Length = 0 And strPunchTag.Trim.Length > 0 Then
                        MyAccessCommand.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])) as Row_num from " & strtable & " where employee_id > 0 " & " and punch_tag=" & CLng(strPunchTag) & " order by Punch_Date,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])),att_punchrecdate"
                    ElseIf strDevice_Code.Trim.Length > 0 And strPunchTag.Trim.Length = 0 Then
                        MyAccessCommand.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])) as Row_num from " & strtable & " where employee_id > 0  and remarks = '" & strDevice_Code.Replace("'", "''") & "' order by Punch_Date,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])),att_punchrecdate"
                    Else
                        MyAccessCommand.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])) as Row_num from " & strtable & " where employee_id > 0  order by Punch_Date,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])),att_punchrecdate"
                    End If


                    InitializeDataAdapter(MyAccessCommand, "ACCESS")
                    ' The shared AccessDataAdapter fills after InitializeDataAdapter gets the
                    ' command, and the result table is named Present_Absent.
                    AccessDataAdapter.Fill(mydstAccess, "Present_Absent")
                Catch MyEx As Exception
                    ' Setting Transaction to Nothing keeps the Finally block from rolling back a
                    ' second time.
                    If Transaction IsNot Nothing Then Transaction.Rollback()
                    Transaction = Nothing
                    MsgBox(MyEx.Message)
                Finally
                    ' The transaction is never committed. A rollback runs on every path, here or
                    ' in the Catch above, so nothing done through the transaction is kept.
                    If Transaction IsNot Nothing Then Transaction.Rollback()
                    ' The strEmpId name goes to Drop_Table on both success and failure, through a
                    ' call that takes the connection string and not the open connection.
                    Drop_Table(connectionString, strEmpId)
                End Try
            End Using
        Catch ex As Exception
            ' Failures outside the inner Try, such as a malformed connection string rejected by
            ' the OleDbConnection constructor, land here.
            MsgBox(ex.Message)
        End Try
        ' The DataSet is either filled or empty; errors are never passed to the caller.
        Return mydstAccess
    End Function

    ''' <summary>
    ''' Uses the same range, repeat filtering and employee window as MySP_DevicewisePunch. It does
    ''' not join device_info, so punches from devices missing there still appear. aprved_tag is
    ''' turned into text, and the device filter compares dev_id.
    ''' </summary>
    Public Function MySP_RawPunchDetail(ByVal connectionString As String, _
                                         ByVal strEmpId As String, ByVal dt_Start As Date, _
                                         ByVal dt_End As Date, Optional ByVal intRepType As Integer = 0, Optional ByVal strDevice_Code As String = "", _
                                         Optional ByVal strPunchTag As String = "", Optional ByVal strDbType As String = "ACCESS") As DataSet

        Dim mydstAccess As New DataSet
        'create transaction object
        Dim Transaction As OleDbTransaction
        Try
            Using MyAccessConnection As New OleDbConnection(connectionString)
                Dim MyAccessCommand As OleDbCommand
                Dim MyAccessDatatable As DataTable
                Dim MyAccessbackup As DataTable
                Dim dtStartTime, dt_punchdate As DateTime
                Dim diff1 As Integer
                MyAccessCommand = New OleDbCommand

                MyAccessDatatable = New DataTable
                MyAccessbackup = New DataTable
                dt_End = dt_End.AddHours(23)
                dt_End = dt_End.AddMinutes(59)
                dt_End = dt_End.AddSeconds(59)
                Try
                    'open connection
                    MyAccessConnection.Open()
                    'begin the transaction  
                    Transaction = MyAccessConnection.BeginTransaction
                    'Assign connection and transation object for transaction management
                    MyAccessCommand.Connection = MyAccessConnection
                    MyAccessCommand.Transaction = Transaction

                    MyAccessCommand.Parameters.Add("@dt_Start", OleDbType.Date, 16).Value = dt_Start
                    MyAccessCommand.Parameters.Add("@dt_End", OleDbType.Date, 16).Value = dt_End

                    MyAccessCommand.CommandText = "SELECT T1.punch_month,T1.Emp_id,T1.Card_Number ,format(T1.Att_PunchDownDate,'yyyy/MM/dd') as Att_PunchDownDate ," & _
                                                  "   T1.att_punchrecdate,T1.Dev_Id,T1.Dev_Location,T1.Dev_Direction,T1.Punch_RawDate,T1.Dev_Verify,T1.Punch_Tag,T1.Aprved_Tag,T1.Apl_userid,T1.comp_id,T1.remarks,(select count(*) from tran_deviceattrec " & _
                                                  " where emp_id=T1.emp_id and att_punchrecdate<T1.att_punchrecdate ) as row,e.time_value,'N' as tag,cdate(format(T1.att_punchrecdate,'yyyy/MM/dd')) as Indate,0 as shift_id " & _
                                                  " FROM  ((tran_deviceattrec T1 inner join employees d on T1.emp_id=d.employee_id ) inner join category_master_tra e on" & _
                                                  " (e.id=d.category_id and  e.rule_id=1))  where T1.dev_id>'0' and T1.comp_id>0 and T1.emp_id in (select * from " & strEmpId & ") and cdate(T1.att_punchrecdate) between " & _
                                                  "cdate(@dt_Start) and   cdate(@dt_End) " & _
                                                  " order by T1.emp_id,T1.att_punchrecdate"
                    InitializeDataAdapter(MyAccessCommand, "ACCESS")
                    AccessDataAdapter.Fill(MyAccessDatatable)
                    ' As in MySP_DevicewisePunch, the copy carries the tags while the original is
                    ' only read.
                    MyAccessbackup = MyAccessDatatable.Copy
                    Dim dtemp_id As New DataTable
                    dtemp_id = MyAccessDatatable.DefaultView.ToTable(True, "Emp_id")
                    For i = 0 To dtemp_id.Rows.Count - 1
                        Dim emp_id As Integer
                        emp_id = dtemp_id.Rows(i).Item(0)
                        For j = 0 To MyAccessDatatable.Rows.Count - 1
                            Dim strfilter As String
                            Dim intrecordcount, intcount, rcnt As Integer
                            If emp_id = MyAccessDatatable.Rows(j).Item("Emp_id") Then
                                dt_punchdate = MyAccessDatatable.Rows(j).Item("Indate")
                                strfilter = String.Format("Convert([Indate],'System.DateTime') = '{0}'", dt_punchdate)
                                intrecordcount = CInt(MyAccessDatatable.Compute("count(att_punchrecdate)", "" & strfilter & " and emp_id=" & emp_id.ToString & ""))
                                intcount = 0
                                ' A punch alone on its day ends as N here too, even if an earlier
                                ' anchor marked it D.
                                If intrecordcount = 1 Then
                                    MyAccessbackup.Rows(j).Item("Tag") = "N"
                                Else

                                    dtStartTime = IIf(IsDBNull(MyAccessDatatable.Rows(j).Item("att_punchrecdate")), 0, MyAccessDatatable.Rows(j).Item("att_punchrecdate"))
                                    Dim tag As String
                                    tag = MyAccessbackup.Rows(j).Item("Tag")
                                    intcount = MyAccessDatatable.Rows(j).Item("time_value")
                                    rcnt = 0
                                    If tag = "N" Then
                                        ' Same anchor scan as in MySP_DevicewisePunch: only later
                                        ' punches of this employee within time_value minutes, the
                                        ' same minute included, become D.
                                        For rcnt = j To MyAccessDatatable.Rows.Count - 1
                                            If emp_id = MyAccessDatatable.Rows(rcnt).Item("Emp_id") Then
                                                dt_punchdate = MyAccessDatatable.Rows(rcnt).Item("att_punchrecdate")
                                                diff1 = DateDiff(DateInterval.Minute, dtStartTime, dt_punchdate)
                                                If Not rcnt = j Then
                                                    If diff1 < intcount Then 'diff1<time_value
                                                        MyAccessbackup.Rows(rcnt).Item("Tag") = "D"
                                                    End If
                                                End If
                                            End If
                                        Next
                                    End If

                                End If
                            End If
                        Next
                    Next
                    ' Only kept punches reach BlukInsert_Table, and the three helper columns are
                    ' then removed to match the empty table.
                    MyAccessbackup.DefaultView.RowFilter = "Tag='N'"
                    Dim punch_tblname As String = Create_RandomTableName() & "_emppunchdtlA"
                    MyAccessbackup.Columns.Remove("tag")
                    MyAccessbackup.Columns.Remove("time_value")
                    MyAccessbackup.Columns.Remove("row")
                    MyAccessCommand.CommandText = "SELECT T1.punch_month,T1.Emp_id,T1.Card_Number ,format(T1.Att_PunchDownDate,'yyyy/MM/dd') as Att_PunchDownDate ," & _
                                               "   T1.att_punchrecdate,T1.Dev_Id,T1.Dev_Location,T1.Dev_Direction,T1.Punch_RawDate,T1.Dev_Verify,T1.Punch_Tag,T1.Aprved_Tag,T1.Apl_userid,T1.comp_id,T1.remarks,cdate(format(T1.att_punchrecdate,'yyyy/MM/dd')) as Indate,0 as shift_id" & _
                                                " into " & punch_tblname & " FROM  tran_deviceattrec T1  where 1=2"
                    MyAccessCommand.ExecuteNonQuery()
                    'blukinsert into table
                    BlukInsert_Table(MyAccessConnection, MyAccessCommand, MyAccessbackup.DefaultView.ToTable, punch_tblname, "ACCESS", "")

                    Dim strtable As String = Create_RandomTableName() & "_All_Punch"
                    ' This is the same join as in MySP_DevicewisePunch without device_info. Switch
                    ' maps aprved_tag A to Added, U to Updated, D to Device, and anything else,
                    ' null included, to an empty string. b.dev_id stays as its own column so the
                    ' device filter below can use it.
                    MyAccessCommand.CommandText = "select distinct a.employee_code as [Employee Code], a.card_no as  [Card No], trim(a.employee_fname) & ' ' & trim(iif(isnull(a.employee_lname),'',a.employee_lname)) as [Employee Name],f.name as [Branch], g.name as [Department], h.name as [Designation],a.machine_no as [Machine No],a.employee_id,i.company_nm as [Company Name]," & _
                                           "b.att_punchrecdate,cdate(b.indate) as Punch_Date,iif(isnull(b.punch_tag),'',b.punch_tag) as punch_from,Switch(iif(isnull(b.aprved_tag),'',b.aprved_tag)='A' ,'Added'," & _
                                           " iif(isnull(b.aprved_tag),'',b.aprved_tag)= 'U' ,'Updated', iif(isnull(b.aprved_tag),'',b.aprved_tag)= 'D', 'Device',True, '')  as aprved_tag,Switch(iif(isnull(b.punch_tag),0,b.punch_tag)='Device',1,True,0) as punch_tag,b.dev_id into " & strtable & " from (((((employees a inner join branch_master f on a.branch_id=f.id) inner join emp_common_master g on" & _
                                           " (a.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (a.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on (a.comp_id=i.id)) inner join " & punch_tblname & "  b on (a.employee_id=b.emp_id and ((cdate(a.left_date)=cdate('01/01/1900') or (cdate(a.left_date) >= DateSerial(Year(cdate(@dt_Start)), Month(cdate(@dt_Start)), 1))) and (a.join_date<=DateSerial(Year(cdate(@dt_End)), Month(cdate(@dt_End)) + 1, 0)))))"

                    MyAccessCommand.ExecuteNonQuery()

                    ' The device code is compared with dev_id, not remarks. Punch tag handling and
                    ' the CLng failure are as in MySP_DevicewisePunch.
                    If strDevice_Code.Trim.Length > 0 And strPunchTag.Trim.Length > 0 Then
                        MyAccessCommand.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])) as Row_num from " & strtable & " where employee_id > 0  and dev_id = '" & strDevice_Code.Replace("'", "''") & "' and punch_tag=" & CLng(strPunchTag) & " order by Punch_Date,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])),att_punchrecdate"
                    ElseIf strDevice_Code.Trim.Length = 0 And strPunchTag.Trim.Length > 0 Then
                        MyAccessCommand.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])) as Row_num from " & strtable & " where employee_id > 0 " & " and punch_tag=" & CLng(strPunchTag) & " order by Punch_Date,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])),att_punchrecdate"
                    ElseIf strDevice_Code.Trim.Length > 0 And strPunchTag.Trim.Length = 0 Then
                        MyAccessCommand.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])) as Row_num from " & strtable & " where employee_id > 0  and dev_id = '" & strDevice_Code.Replace("'", "''") & "' order by Punch_Date,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])),att_punchrecdate"
                    Else
                        MyAccessCommand.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])) as Row_num from " & strtable & " where employee_id > 0  order by Punch_Date,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])),att_punchrecdate"
                    End If


                    InitializeDataAdapter(MyAccessCommand, "ACCESS")
                    ' Only here does mydstAccess get data, as the Present_Absent table.
                    AccessDataAdapter.Fill(mydstAccess, "Present_Absent")
                Catch MyEx As Exception
                    ' Clearing Transaction after the rollback stops the Finally block from rolling
                    ' back twice.
                    If Transaction IsNot Nothing Then Transaction.Rollback()
                    Transaction = Nothing
                    MsgBox(MyEx.Message)
                Finally
                    If Transaction IsNot Nothing Then Transaction.Rollback()
                    ' Drop_Table gets the strEmpId name whether the report succeeded or not.
                    Drop_Table(connectionString, strEmpId)
                End Try
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' The DataSet is empty whenever a failure came before the final Fill.
        Return mydstAccess
    End Function

#End Region

End Module
