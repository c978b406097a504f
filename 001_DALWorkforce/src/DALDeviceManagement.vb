' Runs data-access queries for device records, the employee master list and device fingerprint
' backups against SQL Server, Access or Oracle, picking provider-specific SQL text from strDbType.
' Any value other than SQL or ACCESS, after trimming and upper-casing where the method does so,
' takes the Oracle branch with colon-prefixed parameters. Each parameterised query assigns the
' inherited SQL text first, then calls InitializeCommand, then binds values with AddParameter, and
' finally FillDataSet loads the result into a named table. Reordering these steps would bind
' parameters to a command built for different text. The Get…By… methods serve as duplicate checks:
' they exclude the current dev_id, so a device being edited never matches itself, and an empty
' table means the value is free.
Partial Public Class DALDevice
    Inherits DALBase
    Public Function GetDeviceByDeviceName(ByVal DevName As String, ByVal dev_id As Integer, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Dim ds As DataSet = New DataSet

            ' Trim and ToUpper let values such as " sql " or "Sql" select the SQL Server branch.
            If strDbType.Trim.ToUpper = "SQL" Then
                ' Returns any other device already using DevName. For example, saving device 5 as
                ' "Gate" while device 7 is also "Gate" yields one row, and an empty table means
                ' the name is free.
                SQL = "Select Dev_Name from Device_info where Dev_Name=@DevName and dev_id <> @dev_id"
                InitializeCommand(strDbType)
                AddParameter("@DevName", SqlDbType.NVarChar, 150, DevName)
                AddParameter("@dev_id", SqlDbType.Int, 32, dev_id)
            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
                ' OLE DB binds parameters by position, not by name, so the AddParameter calls
                ' below must stay in the same order as the placeholders in this text.
                SQL = "Select Dev_Name from Device_info where Dev_Name=@DevName and dev_id <> @dev_id"
                InitializeCommand(strDbType)
                AddParameter("@DevName", OleDb.OleDbType.Char, 150, DevName)
                AddParameter("@dev_id", OleDb.OleDbType.Integer, 32, dev_id)
            Else
                SQL = "Select Dev_Name from Device_info where Dev_Name=:DevName and dev_id <> :dev_id"
                InitializeCommand(strDbType)
                AddParameter(":DevName", Oracle.DataAccess.Client.OracleDbType.NVarchar2, 150, DevName, ParameterDirection.Input)
                AddParameter(":dev_id", Oracle.DataAccess.Client.OracleDbType.Int32, 32, dev_id, ParameterDirection.Input)
            End If
            ' Whichever branch ran, the result lands in the table "Device".
            FillDataSet(ds, "Device", strDbType)
            Return ds
        Catch ex As Exception
            ' The new exception carries the caught message and the caught exception's inner
            ' exception, not the caught exception itself, so callers see a plain Exception type.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function
    Public Function GetMaxDeviceId(Optional ByVal strDbType As String = "SQL") As Integer
        Try
            Dim ds As DataSet = New DataSet
            ' MAX returns NULL on an empty table. The value then reads as DBNull, whose ToString
            ' is "", and Val("") is 0, so the first id handed out is 1.
            SQL = "Select Max(Dev_Id) as MaxID from Device_info"
            FillDataSet(ds, "Device", strDbType)
            ' Adds one to the current maximum to give the next id, e.g. a maximum of 41 returns
            ' 42. The query text has no provider-specific syntax, so it serves every database
            ' type.
            Return CType(Val(ds.Tables("Device").Rows(0).Item("MaxID").ToString) + 1, Integer)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function GetMaxImportID(Optional ByVal strDbType As String = "SQL") As Integer
        Try
            Dim ds As DataSet = New DataSet
            ' Same next-number rule as GetMaxDeviceId, applied to sno in tmpDoorImport: an empty
            ' table gives 1, and a maximum of 7 gives 8.
            SQL = "Select Max(sno) as MaxID from tmpDoorImport"
            FillDataSet(ds, "Device", strDbType)
            Return CType(Val(ds.Tables("Device").Rows(0).Item("MaxID").ToString) + 1, Integer)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function GetSingle_Value(ByVal strQry As String) As String
        Try
            Dim ds As DataSet = New DataSet
            SQL = strQry
            ' The caller's query always runs through the SQL Server provider, whatever database
            ' type the rest of the class uses.
            FillDataSet(ds, "GET", "SQL")
            ' Returns the first column of the first row as text. If the query returns no rows,
            ' Rows(0) throws and the catch block rewraps the error. A NULL value comes back as "".
            Return ds.Tables("GET").Rows(0).Item(0).ToString
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function ImportUHF_Data(ByVal strDbType As String) As Boolean
        Try
            Dim b1 As Boolean
            ImportUHF_Data = b1
            ' The result is whatever sp_ImportUHF_Data returns for the inherited connection string
            ' and the given provider name. This replaces the False assigned just above.
            ImportUHF_Data = sp_ImportUHF_Data(strConstring, strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function GetDeviceEmpMst(Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Dim ds As DataSet = New DataSet
            If strDbType.ToUpper = "SQL" Then
                ' SQL Server: each row starts with sel = 0 and a CardNo cast to integer. NULL name
                ' parts become empty strings, and dev_admin defaults to 'USER'. start_day is the
                ' day of the month of the category's att_start_date, or 1 when missing.
                ' Department, designation and category are left-joined, so employees without them
                ' still appear. The branch is inner-joined, so an employee without a matching
                ' branch is dropped. Rows are sorted by CardNo, then by employee code.
                SQL = "select distinct 0 as sel,isnull(a.employee_code,'') [Employee Code],cast(a.card_no as integer) as CardNo, isnull(a.employee_fname,'') + ' ' + isnull(a.employee_lname,'') [Employee Name], isnull(a.father_fname,'') + ' ' + isnull(a.father_lname,'') [Father Name],isnull(b.name,'') [Branch], isnull(c.name,'') [Department], isnull(d.name,'') [Designation],a.employee_id,a.comp_id,isnull(a.dev_admin,'USER') as dev_admin,isnull(day(e.att_start_date),1) as start_day,0 as Row_num,a.shift_id from  employees a inner join branch_master b on a.branch_id=b.id left outer join emp_common_master c on a.department_id=c.id and c.tag_type='department' left outer join emp_common_master d on a.designation_id=d.id and d.tag_type='designation' left outer join category_master_tra e on a.category_id=e.id order by CardNo,[Employee Code]"

            ElseIf strDbType.ToUpper = "ACCESS" Then
                ' Access: the joins are nested in parentheses because Jet requires this for more
                ' than one join. Department and designation are inner joins here, so employees
                ' lacking either are left out. dev_admin and start_day get no default. Row_num
                ' left-pads numeric employee codes with zeros to 49 characters so that text order
                ' matches numeric order: "9" sorts before "12" once padded. Non-numeric codes stay
                ' as trimmed text and sort by plain text.
                SQL = "select distinct  0 as sel, trim(a.employee_code) as  [Employee Code],clng(a.card_no) as  CardNo, (trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name], iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname)) as  [Father Name], trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation],a.employee_id , a.comp_id,a.dev_admin,day(e.att_start_date) as start_day, iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   as Row_num,a.shift_id  from ((((employees  a  inner join branch_master   b on   a.branch_id = b.id ) inner join emp_common_master   c on  (a.department_id = c.id and c.tag_type = 'department' ))  inner join emp_common_master   d  on  (a.designation_id = d.id and d.tag_type='designation') ) left  join category_master_tra e on a.category_id=e.id )  Order By   iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc"
            Else
                ' Oracle: the double-quoted aliases keep the spaces in column names, and tag_type
                ' is compared in upper case. start_day is the two-digit day text from To_Char,
                ' e.g. "05", not a number. Row_num is 0, and rows are sorted by CardNo only.
                SQL = "select distinct 0 as sel,NVL(a.employee_code,'') ""Employee Code"",cast(a.card_no as int) as CardNo, NVL(a.employee_fname,'') || ' ' || NVL(a.employee_lname,'')""Employee Name"", NVL(a.father_fname,'') || ' ' || NVL(a.father_lname,'')""Father Name"",NVL(b.name,'') Branch, NVL(c.name,'') Department, NVL(d.name,'') Designation,a.employee_id,a.comp_id,nvl(a.dev_admin,'USER') as dev_admin,To_Char(e.att_start_date,'dd') as start_day,0 as Row_num,a.shift_id from  employees a inner join branch_master b on a.branch_id=b.id left outer join emp_common_master c on a.department_id=c.id and upper(c.tag_type)='DEPARTMENT' left outer join emp_common_master d on a.designation_id=d.id and upper(d.tag_type)='DESIGNATION' left outer join category_master_tra e on a.category_id=e.id   order by CardNo "
            End If
            ' No parameters are bound, so the command is built right after the provider's text is
            ' chosen.
            InitializeCommand(strDbType)
            FillDataSet(ds, "EmpMst", strDbType)
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Fills one DataSet with two tables. "EmpMst" holds the device's backup rows, with the
    ''' employee name found by matching card_no to enroll_no. "Backup_Dt" holds the distinct backup
    ''' dates, newest first. Dev_Id arrives as a string. SQL Server binds it as NVarChar, while
    ''' Access and Oracle bind it as an integer, so it must hold numeric text for those two.
    ''' </summary>
    Public Function GetDeviceBackupEmployee(ByVal Dev_Id As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Dim ds As DataSet = New DataSet

            If strDbType.Trim.ToUpper = "SQL" Then
                ' The left join keeps backup rows whose enroll number matches no employee. Their
                ' name then starts with 'NA', and other NULL columns get 0, an empty binary value
                ' or the 1900 date.
                SQL = "select 0 as Sel, isnull(a.Device_Id,0) as Device_Id,cast(isnull(a.Enroll_No,0) as bigint) as Enroll_No,(isnull(b.employee_fname,'NA') + space(1) + isnull(b.employee_lname,'')) as Emp_Name,isnull(a.Finger_No,0) as Finger_No,isnull(a.Privilige,0) as Privilige,isnull(a.Password,0) as Password,isnull(a.fp_data,0x) as fp_data,isnull(a.Backup_Date,'01/01/1900') as Backup_Date,isnull(a.comp_id,0) as comp_id from Mst_DevBackup a left join employees b on b.card_no=a.enroll_no  where Device_Id = @Dev_Id  order by Enroll_No"
                InitializeCommand(strDbType)
                AddParameter("@Dev_Id", SqlDbType.NVarChar, 150, Dev_Id)
                ' The literal "SQL" equals strDbType here, because only the SQL Server branch
                ' reaches this line.
                FillDataSet(ds, "EmpMst", "SQL")
                ' Only the text is swapped for the dates query here. The command is rebuilt and
                ' Dev_Id is bound again after the If block, before the second fill.
                SQL = "SELECT distinct backup_date as backup_date FROM Mst_DevBackup where Device_Id=@Dev_Id order by backup_date desc"
            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
                ' Access stores these columns as Privilige_ and Password_, and the aliases rename
                ' them to Privilige and Password so the table has the same columns as on the other
                ' providers. clng(Device_Id) compares the id as a long integer against the integer
                ' parameter.
                SQL = "select 0 as Sel, iif(isnull(a.Device_Id),0,a.Device_Id) as Device_Id, clng(iif(isnull(a.Enroll_No),0,a.Enroll_No)) as Enroll_No,trim(iif(isnull(b.employee_fname),'NA',b.employee_fname) + ' ' + iif(isnull(b.employee_lname),'',b.employee_lname)) as Emp_Name,iif(isnull(a.Finger_No),0,a.Finger_No) as Finger_No,iif(isnull(a.Privilige_),0,a.Privilige_)  as [Privilige],iif(isnull(a.Password_),0,a.Password_) as [Password],a.fp_data,iif(isnull(a.Backup_Date),'01/01/1900',a.Backup_Date) as Backup_Date,iif(isnull(a.comp_id),0,a.comp_id) as comp_id from Mst_DevBackup a left join employees b on b.card_no=a.enroll_no  where clng(Device_Id) = @Dev_Id order by Enroll_No"
                InitializeCommand(strDbType)
                AddParameter("@Dev_Id", OleDb.OleDbType.Integer, 32, Dev_Id)
                FillDataSet(ds, "EmpMst", strDbType)
                SQL = "SELECT distinct backup_date as backup_date FROM Mst_DevBackup where clng(Device_Id)=@Dev_Id order by backup_date desc"
            Else
                ' Oracle casts Enroll_No to Number(20). fp_data gets no default, so a missing
                ' template stays NULL.
                SQL = "select 0 as Sel, NVL(a.Device_Id,0) as Device_Id,cast(NVL(a.Enroll_No,0) as Number(20)) as Enroll_No,(NVL(b.employee_fname,'')||' '||NVL(b.employee_lname,'')) as Emp_Name,NVL(a.Finger_No,0) as Finger_No,NVL(a.Privilige,0) as Privilige,NVL(a.Password,0) as Password,a.fp_data as fp_data,NVL(a.Backup_Date,'01/01/1900') as Backup_Date,NVL(a.comp_id,0) as comp_id from Mst_DevBackup a left join employees b on b.card_no=a.enroll_no  where Device_Id = :Dev_Id  order by Enroll_No"
                InitializeCommand(strDbType)
                AddParameter(":Dev_Id", Oracle.DataAccess.Client.OracleDbType.Int32, 32, Dev_Id, ParameterDirection.Input)
                FillDataSet(ds, "EmpMst", strDbType)
                SQL = "SELECT distinct backup_date as backup_date FROM Mst_DevBackup where Device_Id=:Dev_Id order by backup_date desc"
            End If
            ' A fresh command is needed for the dates query. Without rebinding Dev_Id below, its
            ' placeholder would have no value.
            InitializeCommand(strDbType)
            If strDbType.Trim.ToUpper = "SQL" Then
                AddParameter("@Dev_Id", SqlDbType.NVarChar, 150, Dev_Id)
            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
                AddParameter("@Dev_Id", OleDb.OleDbType.Integer, 32, Dev_Id)
            Else
                AddParameter(":Dev_Id", Oracle.DataAccess.Client.OracleDbType.Int32, 32, Dev_Id, ParameterDirection.Input)
            End If
            ' Adds the second table to the same DataSet, so callers read both "EmpMst" and
            ' "Backup_Dt" from one return value.
            FillDataSet(ds, "Backup_Dt", strDbType)
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function ExecuteBulkInsert(ByVal Dt_Record As DataTable, ByVal TableName As String, Optional ByVal strDbType As String = "SQL") As Integer
        Try
            ' Passes the whole DataTable, target table name and provider through to BlukInsert
            ' with an empty final argument, and returns its integer result unchanged.
            Return BlukInsert(Dt_Record, TableName, strDbType, "")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function GetDeviceByUniqueNo(ByVal UniqueNo As String, ByVal dev_id As Integer, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Dim ds As DataSet = New DataSet

            If strDbType.Trim.ToUpper = "SQL" Then
                ' Returns the Dev_code of any other device with the same UniqueId. An empty table
                ' means the unique number is not taken.
                SQL = "Select Dev_code from Device_info where UniqueId=@UniqueNo and dev_id <> @dev_id"
                InitializeCommand(strDbType)
                AddParameter("@UniqueNo", SqlDbType.NVarChar, 150, UniqueNo)
                AddParameter("@dev_id", SqlDbType.Int, 32, dev_id)
            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
                SQL = "Select Dev_code from Device_info where UniqueId=@UniqueNo and dev_id <> @dev_id"
                InitializeCommand(strDbType)
                AddParameter("@UniqueNo", OleDb.OleDbType.Char, 150, UniqueNo)
                AddParameter("@dev_id", OleDb.OleDbType.Integer, 32, dev_id)
            Else
                SQL = "Select Dev_code from Device_info where UniqueId=:UniqueNo and dev_id <> :dev_id"
                InitializeCommand(strDbType)
                AddParameter(":UniqueNo", Oracle.DataAccess.Client.OracleDbType.NVarchar2, 150, UniqueNo, ParameterDirection.Input)
                AddParameter(":dev_id", Oracle.DataAccess.Client.OracleDbType.Int32, 32, dev_id, ParameterDirection.Input)
            End If
            FillDataSet(ds, "Device", strDbType)
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function GetDeviceByDeviceCode(ByVal Dev_Code As String, ByVal dev_id As Integer, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Dim ds As DataSet = New DataSet

            If strDbType.Trim.ToUpper = "SQL" Then
                ' Finds another device with the same Dev_code. For example, device 3 saving code
                ' "D01" while device 9 holds "D01" gets one row back.
                SQL = "Select Dev_code from Device_info where Dev_code=@Dev_code and dev_id <> @dev_id"
                InitializeCommand(strDbType)
                AddParameter("@Dev_code", SqlDbType.NVarChar, 150, Dev_Code)
                AddParameter("@dev_id", SqlDbType.Int, 32, dev_id)
            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
                SQL = "Select Dev_code from Device_info where Dev_code=@Dev_code and dev_id <> @dev_id"
                InitializeCommand(strDbType)
                AddParameter("@Dev_code", OleDb.OleDbType.Char, 150, Dev_Code)
                AddParameter("@dev_id", OleDb.OleDbType.Integer, 32, dev_id)
            Else
                SQL = "Select Dev_code from Device_info where Dev_code=:Dev_code and dev_id <> :dev_id"
                InitializeCommand(strDbType)
                AddParameter(":Dev_code", Oracle.DataAccess.Client.OracleDbType.NVarchar2, 150, Dev_Code, ParameterDirection.Input)
                AddParameter(":dev_id", Oracle.DataAccess.Client.OracleDbType.Int32, 32, dev_id, ParameterDirection.Input)
            End If
            FillDataSet(ds, "Device", strDbType)
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function GetDeviceByDeviceIP(ByVal Dev_IP As String, ByVal dev_id As Integer, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Dim ds As DataSet = New DataSet

            If strDbType.Trim.ToUpper = "SQL" Then
                SQL = "Select Dev_Ip from Device_info where Dev_Ip=@Dev_Ip and dev_id <> @dev_id"
                InitializeCommand(strDbType)
                AddParameter("@Dev_Ip", SqlDbType.NVarChar, 150, Dev_IP)
                AddParameter("@dev_id", SqlDbType.Int, 32, dev_id)
            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
                SQL = "Select Dev_Ip from Device_info where Dev_Ip=@Dev_Ip and dev_id <> @dev_id"
                InitializeCommand(strDbType)
                AddParameter("@Dev_Ip", OleDb.OleDbType.Char, 150, Dev_IP)
                AddParameter("@dev_id", OleDb.OleDbType.Integer, 32, dev_id)
            Else
                SQL = "Select Dev_Ip from Device_info where Dev_Ip=:Dev_Ip and dev_id <> :dev_id"
                InitializeCommand(strDbType)
                AddParameter(":Dev_Ip", Oracle.DataAccess.Client.OracleDbType.NVarchar2, 150, Dev_IP, ParameterDirection.Input)
                AddParameter(":dev_id", Oracle.DataAccess.Client.OracleDbType.Int32, 32, dev_id, ParameterDirection.Input)
            End If
            ' As in the other duplicate checks, the caller reads the "Device" table and treats any
            ' row as a clash.
            FillDataSet(ds, "Device", strDbType)
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class
