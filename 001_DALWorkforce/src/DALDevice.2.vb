' Reads, updates and deletes device records and runs queries supplied by the caller. Each call
' picks SQL Server, Access or Oracle from the strDbType text. Most database-bound methods follow
' one sequence on inherited state: assign SQL, call InitializeCommand, add parameters, then run
' FillDataSet, FillDataTable or ExecuteStoredProcedure. Because SQL is instance state set before
' each command, one call must finish before the next starts on the same instance. For Access,
' several methods instead hand the work to DalModuleFunction with its shared connection string.
' Every failure is rethrown as a plain Exception carrying the original message.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Oracle.DataAccess.Types
Imports Oracle.DataAccess.Client
Partial Public Class DALDevice
    Inherits DALBase
    ''' <summary>
    ''' Every value comes from the first row of the DataSet's table named Device, so that table,
    ''' each referenced column and at least one row must exist; any further rows are ignored.
    ''' strDbType is compared after Trim and ToUpper, so " sql " picks SQL Server, and anything
    ''' other than SQL or ACCESS goes to the Oracle branch.
    ''' </summary>
    Public Function UpdateDevice(ByVal Device As DataSet, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            If strDbType.Trim.ToUpper = "SQL" Then
                ' The exec text names each parameter and SqlClient binds text parameters by name,
                ' so the AddParameter calls below need not follow this order, but every name
                ' listed here must be added.
                SQL = "exec sp_Update_Device_info @Dev_Code,@Dev_Name,@Dev_SortName,@Dev_Location,@Dev_Direction ,@Dev_ConType,@Dev_Type,@Dev_Ip,@Dev_PortNum,@Dev_BaudRate,@Dev_Pwd ,@Dev_ComPort,@Dev_WorkingStat,@Product ,@Dev_Id ,@Dev_PrvsCode,@server_ip,@UniqueId,@dev_sno,@dev_for,@Brand,@BIndex,@IsCloud"
                InitializeCommand(strDbType)
                AddParameter("@Dev_Id", SqlDbType.Int, 32, Device.Tables("Device").Rows(0)("Dev_Id"))
                AddParameter("@Dev_Code", SqlDbType.NVarChar, 50, Device.Tables("Device").Rows(0)("Dev_Code"))
                AddParameter("@Dev_Name", SqlDbType.NVarChar, 150, Device.Tables("Device").Rows(0)("Dev_Name"))
                AddParameter("@Dev_SortName", SqlDbType.NVarChar, 80, Device.Tables("Device").Rows(0)("Dev_SortName"))
                AddParameter("@Dev_Location", SqlDbType.Int, 32, Device.Tables("Device").Rows(0)("Dev_Location"))
                AddParameter("@Dev_Direction", SqlDbType.NVarChar, 100, Device.Tables("Device").Rows(0)("Dev_Direction"))
                AddParameter("@Dev_ConType", SqlDbType.NVarChar, 20, Device.Tables("Device").Rows(0)("Dev_ConType"))
                AddParameter("@Dev_Type", SqlDbType.NVarChar, 30, Device.Tables("Device").Rows(0)("Dev_Type"))
                AddParameter("@Dev_Ip", SqlDbType.NVarChar, 30, Device.Tables("Device").Rows(0)("Dev_Ip"))
                AddParameter("@Dev_PortNum", SqlDbType.Int, 32, Device.Tables("Device").Rows(0)("Dev_PortNum"))
                AddParameter("@Dev_BaudRate", SqlDbType.Int, 32, Device.Tables("Device").Rows(0)("Dev_BaudRate"))
                AddParameter("@Dev_Pwd", SqlDbType.Int, 32, Device.Tables("Device").Rows(0)("Dev_Pwd"))
                AddParameter("@Dev_ComPort", SqlDbType.Int, 32, Device.Tables("Device").Rows(0)("Dev_ComPort"))
                AddParameter("@Dev_WorkingStat", SqlDbType.NVarChar, 30, Device.Tables("Device").Rows(0)("Dev_WorkingStat"))
                AddParameter("@Dev_PrvsCode", SqlDbType.NVarChar, 50, Device.Tables("Device").Rows(0)("Dev_PrvsCode"))
                AddParameter("@Product", SqlDbType.NVarChar, 50, Device.Tables("Device").Rows(0)("Product"))
                AddParameter("@server_ip", SqlDbType.NVarChar, 30, Device.Tables("Device").Rows(0)("server_ip"))
                AddParameter("@UniqueId", SqlDbType.NVarChar, 50, Device.Tables("Device").Rows(0)("UniqueId"))
                AddParameter("@dev_sno", SqlDbType.NVarChar, 50, Device.Tables("Device").Rows(0)("dev_sno"))
                AddParameter("@dev_for", SqlDbType.NVarChar, 50, Device.Tables("Device").Rows(0)("dev_for"))
                AddParameter("@Brand", SqlDbType.NVarChar, 100, Device.Tables("Device").Rows(0)("Brand"))
                AddParameter("@BIndex", SqlDbType.Int, 32, Device.Tables("Device").Rows(0)("BIndex"))
                AddParameter("@IsCloud", SqlDbType.Int, 32, Device.Tables("Device").Rows(0)("IsCloud"))
            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
                ' Access returns here with DalModuleFunction's result, so the
                ' ExecuteStoredProcedure call after the If never runs for it.
                Return DalModuleFunction.sp_Update_Device_info(DalModuleFunction.strConstring, Device, strDbType)
            Else
                ' Oracle gets only the procedure name and 21 parameters: dev_sno and dev_for are
                ' not sent, and :Product comes before :Dev_PrvsCode, the reverse of the SQL Server
                ' list. If the command binds by position, as ODP.NET does by default, this order
                ' must match the procedure's declaration.
                SQL = "sp_Update_device_info"
                InitializeCommand(strDbType)
                AddParameter(":Dev_Id", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0)("Dev_Id"), ParameterDirection.Input)
                AddParameter(":Dev_Code", OracleDbType.NVarchar2, 50, Device.Tables("Device").Rows(0)("Dev_Code"), ParameterDirection.Input)
                AddParameter(":Dev_Name", OracleDbType.NVarchar2, 150, Device.Tables("Device").Rows(0)("Dev_Name"), ParameterDirection.Input)
                AddParameter(":Dev_SortName", OracleDbType.NVarchar2, 80, Device.Tables("Device").Rows(0)("Dev_SortName"), ParameterDirection.Input)
                AddParameter(":Dev_Location", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0)("Dev_Location"), ParameterDirection.Input)
                AddParameter(":Dev_Direction", OracleDbType.NVarchar2, 100, Device.Tables("Device").Rows(0)("Dev_Direction"), ParameterDirection.Input)
                AddParameter(":Dev_ConType", OracleDbType.NVarchar2, 20, Device.Tables("Device").Rows(0)("Dev_ConType"), ParameterDirection.Input)
                AddParameter(":Dev_Type", OracleDbType.NVarchar2, 30, Device.Tables("Device").Rows(0)("Dev_Type"), ParameterDirection.Input)
                AddParameter(":Dev_Ip", OracleDbType.NVarchar2, 30, Device.Tables("Device").Rows(0)("Dev_Ip"), ParameterDirection.Input)
                AddParameter(":Dev_PortNum", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0)("Dev_PortNum"), ParameterDirection.Input)
                AddParameter(":Dev_BaudRate", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0)("Dev_BaudRate"), ParameterDirection.Input)
                AddParameter(":Dev_Pwd", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0)("Dev_Pwd"), ParameterDirection.Input)
                AddParameter(":Dev_ComPort", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0)("Dev_ComPort"), ParameterDirection.Input)
                AddParameter(":Dev_WorkingStat", OracleDbType.NVarchar2, 30, Device.Tables("Device").Rows(0)("Dev_WorkingStat"), ParameterDirection.Input)
                AddParameter(":Product", OracleDbType.NVarchar2, 50, Device.Tables("Device").Rows(0)("Product"), ParameterDirection.Input)
                AddParameter(":Dev_PrvsCode", OracleDbType.NVarchar2, 50, Device.Tables("Device").Rows(0)("Dev_PrvsCode"), ParameterDirection.Input)
                AddParameter(":server_ip", OracleDbType.NVarchar2, 30, Device.Tables("Device").Rows(0)("server_ip"), ParameterDirection.Input)
                AddParameter(":UniqueId", OracleDbType.NVarchar2, 50, Device.Tables("Device").Rows(0)("UniqueId"), ParameterDirection.Input)
                AddParameter(":Brand", OracleDbType.NVarchar2, 100, Device.Tables("Device").Rows(0)("Brand"), ParameterDirection.Input)
                AddParameter(":BIndex", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0)("BIndex"), ParameterDirection.Input)
                AddParameter(":IsCloud", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0)("IsCloud"), ParameterDirection.Input)
            End If
            ' Runs whichever command the SQL Server or Oracle branch prepared and returns its
            ' Boolean result.
            Return ExecuteStoredProcedure(strDbType)

        Catch ex As Exception
            ' Only the message and the caught exception's own InnerException are carried over; the
            ' caught exception itself, with its type and stack trace, is not kept as the inner
            ' exception.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Runs strQuery exactly as given, with no parameters, and fills a new DataTable from it
    ''' through FillDataTable.
    ''' </summary>
    Public Function ExecuteProcedure(ByVal strQuery As String, ByVal strDbtype As String) As DataTable
        Try
            Dim _dtTable As New DataTable
            SQL = strQuery
            InitializeCommand(strDbtype)
            FillDataTable(_dtTable, strDbtype)
            Return _dtTable
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' The database test here is exact: only "ORACLE", upper case with no spaces, gets
    ''' InitializeCommand and parameters. Any other strDbtype goes straight to FillDataSet with SQL
    ''' set to strQuery. Results are filled under the table name GET.
    ''' </summary>
    Public Function ExecuteProcedure(ByVal strQuery As String, ByVal strTagtype As String, ByVal strDbtype As String, Optional ByVal strpara_1 As String = "", Optional ByVal strpara_2 As String = "", Optional ByVal strpara_3 As String = "") As DataSet
        Try
            Dim _dsDataSet As New DataSet
            SQL = strQuery


            If strDbtype = "ORACLE" Then
                InitializeCommand(strDbtype)
                ' Tags are compared after ToUpper. For example, "Restore_Device" sends strpara_1
                ' and then the cursor. "restore" matches the next branch and sends strpara_1, then
                ' the tag in its original case, then the cursor. An unlisted tag such as "X" sends
                ' strpara_1, strpara_2 and the cursor.
                If strTagtype.ToUpper = "GET_TO_DEVICE" Then
                    ' GET_TO_DEVICE passes no input value, only the output ref cursor.
                    AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                ElseIf strTagtype.ToUpper = "RESTORE_DEVICE" Then
                    AddParameter(":strpara_1", OracleDbType.Varchar2, 30, strpara_1, ParameterDirection.Input)
                    AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                ElseIf strTagtype.ToUpper = "RESTORE" Or strTagtype.ToUpper = "RESTORE" Or strTagtype.ToUpper = "DELETEADMIN" Or strTagtype.ToUpper = "NA" Or strTagtype.ToUpper = "BLANK" Then
                    AddParameter(":strpara_1", OracleDbType.Varchar2, 30, strpara_1, ParameterDirection.Input)
                    AddParameter(":strTagtype", OracleDbType.Varchar2, 30, strTagtype, ParameterDirection.Input)
                    AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                Else
                    AddParameter("strpara_1", OracleDbType.Varchar2, 30, strpara_1, ParameterDirection.Input)
                    AddParameter("strpara_2", OracleDbType.Varchar2, 30, strpara_2, ParameterDirection.Input)
                    AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                End If
            End If
            FillDataSet(_dsDataSet, "GET", strDbtype)
            Return _dsDataSet


        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Does nothing unless strDbtype is ACCESS in any case, without trimming, and then only for the
    ''' two tags below, which are matched case-insensitively because both sides are upper-cased. All
    ''' other input returns False without touching a database. strTableName is read only for the
    ''' InsertAttendance tag.
    ''' </summary>
    Public Function InsertDeviceBackUP(ByVal strTagType As String, Optional ByVal strDbtype As String = "ACCESS", Optional ByVal strTableName As String = "") As Boolean
        Try
            Dim inbit As Boolean = False
            ' Assigning the function name sets the return value up front, so falling through both
            ' If blocks returns False.
            InsertDeviceBackUP = inbit
            If strDbtype.ToUpper = "ACCESS" Then
                If strTagType.ToUpper = "InsertDeviceBackUP".ToUpper Then
                    InsertDeviceBackUP = DalModuleFunction.sp_InsertDeviceBackUP(DalModuleFunction.strConstring, strDbtype)
                ElseIf strTagType.ToUpper = "InsertAttendance".ToUpper Then
                    InsertDeviceBackUP = DalModuleFunction.InsertAttendance(DalModuleFunction.strConstring, strTableName, strDbtype)
                End If
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Lists all devices ordered by name, a Null server_ip as an empty string, in the SQL of
    ''' strDbType.
    ''' </summary>
    Public Function GetDevice_OrderByName(Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Dim _DsDevice As New DataSet()
            ' Unlike UpdateDevice, strDbType is not trimmed here, so "SQL " matches neither test
            ' and falls to the Oracle query.
            If strDbType.ToUpper = "SQL" Then
                ' The inner join drops devices whose Dev_Location has no branch_master row, and
                ' Dev_Location comes back as the branch name rather than its id.
                SQL = "select Dev_Id,Dev_Code,Dev_Name,Dev_SortName,b.name as Dev_Location,Dev_Direction,Dev_ConType,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown,Dev_WorkingStat,Product,isnull(server_ip,'') server_ip from Device_info a inner join branch_master b on a.Dev_Location=b.id Order by Dev_Name"
            ElseIf strDbType.ToUpper = "ACCESS" Then
                ' Dev_Location is text in Access, so both join keys go through clng.
                SQL = "select Dev_Id,Dev_Code,Dev_Name,Dev_SortName,b.name as Dev_Location,Dev_Direction,Dev_ConType,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown,Dev_WorkingStat,Product,iif(isnull(a.server_ip),'',a.server_ip) as server_ip from Device_info a inner join branch_master b on clng(a.Dev_Location)=clng(b.id) Order by Dev_Name"
            Else
                ' This branch selects server_ip unchanged, with no null replacement.
                SQL = "select Dev_Id,Dev_Code,Dev_Name,Dev_SortName,b.name as Dev_Location,Dev_Direction,Dev_ConType,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown,Dev_WorkingStat,Product,server_ip from Device_info a inner join branch_master b on a.Dev_Location=b.id Order by Dev_Name"
            End If
            InitializeCommand(strDbType)
            FillDataSet(_DsDevice, "Device", strDbType)
            Return _DsDevice
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Lists devices with the branch name and the raw location id as dev_location_id, sorted by a
    ''' computed row_num so numeric codes sort by value. The column set differs per database: Oracle
    ''' returns no Brand, dev_sno, dev_for, BIndex or IsCloud.
    ''' </summary>
    Public Function GetDevice_OrderByID(Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Dim _DsDevice As New DataSet()

            If strDbType.ToUpper = "SQL" Then
                ' row_num left-pads numeric codes with zeros to 49 characters. For example, '7'
                ' becomes 48 zeros then 7, and '12' becomes 47 zeros then 12, so '7' sorts first
                ' as text. Non-numeric codes are only cut to 49 characters, since Replicate('',50)
                ' adds nothing.
                SQL = "select Dev_Id,Dev_Code,Dev_Name,Dev_SortName,b.name as Dev_Location,Brand,Dev_Type,a.Product,Dev_Direction,Dev_ConType,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown,Dev_WorkingStat,server_ip,UniqueId,dev_sno,dev_for,BIndex,IsCloud,a.dev_location as dev_location_id," +
                    "(Case When IsNumeric(Dev_Code)=1 then Right(Replicate('0',50)+Dev_Code,49) else Left(Dev_Code + Replicate('',50),49) end) as row_num from " +
                    "Device_info a inner join branch_master b on a.Dev_Location=b.id Order by row_num"
            ElseIf strDbType.ToUpper = "ACCESS" Then
                ' The ORDER BY repeats the Row_num expression in full, so a change to one must be
                ' made to the other. Numeric codes are padded as on SQL Server, but the test trims
                ' Dev_Code while the padding concatenates the untrimmed value, so for example ' 7'
                ' keeps its space inside the key.
                SQL = "select a.Dev_Id,trim(a.Dev_Code) as Dev_Code,trim(a.Dev_Name) as Dev_Name,trim(a.Dev_SortName) as Dev_SortName,trim(iif(isnull(b.name),'',b.name)) as Dev_Location,trim(a.Brand) as Brand,trim(a.Dev_Type) as Dev_Type " +
               ",trim(a.Product) as Product ,trim(a.Dev_Direction) as Dev_Direction ,trim(a.Dev_ConType) as Dev_ConType ,trim(a.Dev_Ip) as Dev_Ip ,trim(a.Dev_PortNum) as Dev_PortNum " +
               ",trim(a.Dev_BaudRate) as Dev_BaudRate ,trim(a.Dev_Pwd) as Dev_Pwd,trim(a.Dev_ComPort) as Dev_ComPort ,trim(a.Dev_LastLogDown) as Dev_LastLogDown " +
               ",trim(a.Dev_WorkingStat) as Dev_WorkingStat ,a.server_ip,a.UniqueId,a.dev_sno,a.dev_for,a.BIndex,a.IsCloud,trim(a.dev_location) as dev_location_id,iif(isnumeric(trim(a.Dev_Code))=True, right(String(49,'0') + a.Dev_Code,49),trim(a.Dev_Code))  as Row_num " +
               "from Device_info a inner join branch_master b on clng(a.dev_location)=clng(b.id) Order by iif(isnumeric(trim(a.Dev_Code))=True, right(String(49,'0') + a.Dev_Code,49),trim(a.Dev_Code))"

            Else
                ' Translate maps '+' to a space and deletes '-', '.' and digits. An all-numeric
                ' code therefore trims to an empty string, which Oracle treats as NULL, and is
                ' left-padded: '42' becomes 47 zeros then 42. A code with any other character,
                ' such as 'A1', is right-padded, giving 'A1' then 47 zeros. Lpad and Rpad also cut
                ' longer codes to 49 characters.
                SQL = "SELECT Dev_Id,Dev_Code,Dev_Name,Dev_SortName,b.NAME AS Dev_Location,Dev_Type,A.Product,Dev_Direction,Dev_ConType,Dev_Ip,Dev_PortNum,Dev_BaudRate," +
                "Dev_Pwd,Dev_ComPort,Dev_LastLogDown,Dev_WorkingStat,server_ip,UniqueId,A.dev_location AS dev_location_id," +
                "CASE WHEN  LENGTH (Trim (Translate (a.Dev_Code, '+-.0123456789',' '))) IS NULL THEN  Lpad(a.Dev_Code,49,'0')" +
                " WHEN LENGTH (Trim (Translate (a.Dev_Code, '+-.0123456789',' ')))>=1 THEN  Rpad(a.Dev_Code,49,'0')" +
                " ELSE a.Dev_Code END AS Row_Num  from Device_info a inner join branch_master b on a.Dev_Location=b.id Order by row_num"
            End If

            InitializeCommand(strDbType)
            FillDataSet(_DsDevice, "Device", strDbType)
            Return _DsDevice
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Only Access is served; for any other strDbType this returns a new DataTable with no columns
    ''' or rows.
    ''' </summary>
    Public Function GetToDevice(ByVal deviceID As String, Optional ByVal strDbType As String = "ACCESS") As DataTable
        Try
            Dim _DMDevice As New DataTable()
            If strDbType.ToUpper = "ACCESS" Then
                _DMDevice = DalModuleFunction.sp_GetToDevice(DalModuleFunction.strConstring, deviceID, strDbType)
            End If
            Return _DMDevice
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' As in GetToDevice, only Access is served, and strTag is passed through unchanged; any other
    ''' strDbType yields an empty DataTable.
    ''' </summary>
    Public Function GetEmployee4Restore(ByVal deviceID As String, ByVal strTag As String, Optional ByVal strDbType As String = "ACCESS") As DataTable
        Try
            Dim _DMDevice As New DataTable()
            If strDbType.ToUpper = "ACCESS" Then
                _DMDevice = DalModuleFunction.sp_GetEmployee4Restore(DalModuleFunction.strConstring, deviceID, strTag, strDbType)
            End If
            Return _DMDevice
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns the device with this Dev_Id joined to its branch name. A device whose location has
    ''' no branch_master row yields an empty Device table.
    ''' </summary>
    Public Function GetDeviceOrderByID(ByVal Dev_Id As Int32, Optional ByVal strDbType As String = "SQL") As DataSet
        Try

            Dim _DsDevice As New DataSet()
            If strDbType.Trim.ToUpper = "SQL" Then
                SQL = "select Dev_Id,Dev_Code,Dev_Name,Dev_SortName,b.name as Dev_Location,Dev_Direction,Dev_ConType,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown,Dev_WorkingStat,Product,server_ip from Device_info a inner join branch_master b on a.Dev_Location=b.id where a.Dev_Id=@Dev_Id Order by Dev_Id"
                InitializeCommand(strDbType)
                AddParameter("@Dev_Id", SqlDbType.Int, 32, Dev_Id)
            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
                SQL = "select Dev_Id,Dev_Code,Dev_Name,Dev_SortName,b.name as Dev_Location,Dev_Direction,Dev_ConType,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown,Dev_WorkingStat,Product,server_ip from Device_info a inner join branch_master b on a.Dev_Location=b.id where a.Dev_Id=@Dev_Id Order by Dev_Id"
                InitializeCommand(strDbType)
                ' Access receives the id as OleDbType.Char. OLE DB binds placeholders by position,
                ' so the @Dev_Id name is not what matches the value.
                AddParameter("@Dev_Id", OleDbType.Char, 32, Dev_Id)
            Else
                SQL = "select Dev_Id,Dev_Code,Dev_Name,Dev_SortName,b.name as Dev_Location,Dev_Direction,Dev_ConType,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown,Dev_WorkingStat,Product,server_ip from Device_info a inner join branch_master b on a.Dev_Location=b.id where a.Dev_Id=:Dev_Id Order by Dev_Id"
                InitializeCommand(strDbType)
                AddParameter(":Dev_Id", OracleDbType.Int32, 32, Dev_Id, ParameterDirection.Input)
            End If
            FillDataSet(_DsDevice, "Device", strDbType)

            Return _DsDevice
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Matches Dev_Name by exact equality, and strDbType is trimmed before comparison.
    ''' </summary>
    Public Function GetDeviceOrderByName(ByVal DevName As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Dim _DsDevice As New DataSet()
            If strDbType.Trim.ToUpper = "SQL" Then
                SQL = "select Dev_Id,Dev_Code,Dev_Name,Dev_SortName,b.name as Dev_Location,Dev_Direction,Dev_ConType,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown,Dev_WorkingStat,Product,server_ip from Device_info a inner join branch_master b on a.Dev_Location=b.id where a.Dev_Name=@DevName Order by Dev_Name"
                InitializeCommand(strDbType)
                AddParameter("@DevName", SqlDbType.NVarChar, 100, DevName)
            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
                SQL = "select Dev_Id,Dev_Code,Dev_Name,Dev_SortName,b.name as Dev_Location,Dev_Direction,Dev_ConType,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown,Dev_WorkingStat,Product,server_ip from Device_info a inner join branch_master b on a.Dev_Location=b.id where a.Dev_Name=@DevName Order by a.Dev_Name"
                InitializeCommand(strDbType)
                AddParameter("@DevName", OleDbType.Char, 100, DevName)
            Else
                ' The Oracle query reads Device_info alone. Dev_Location is the stored id rather
                ' than the branch name, Product and server_ip are not returned, and devices
                ' without a matching branch are not excluded.
                SQL = "select Dev_Id,Dev_Code,Dev_Name,Dev_SortName,Dev_Location,Dev_Direction,Dev_ConType,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown,Dev_WorkingStat from Device_info where Dev_Name=:DevName Order by Dev_Name"
                InitializeCommand(strDbType)
                AddParameter(":DevName", OracleDbType.NVarchar2, 100, DevName, ParameterDirection.Input)
            End If
            FillDataSet(_DsDevice, "Device", strDbType)

            Return _DsDevice
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' SQL Server and Access run a DELETE statement while Oracle calls sp_Delete_Device_info, but
    ''' all three return the Boolean result of ExecuteStoredProcedure.
    ''' </summary>
    Public Function DeleteDevice(ByVal Dev_Id As Int32, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            If strDbType.Trim.ToUpper = "SQL" Then
                SQL = "Delete from Device_info where Dev_Id=@Dev_Id"
                InitializeCommand(strDbType)
                AddParameter("@Dev_Id", SqlDbType.Int, 32, Dev_Id)
            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
                SQL = "Delete  from Device_info where Dev_Id=@Dev_Id"
                InitializeCommand(strDbType)
                AddParameter("@Dev_Id", OleDbType.Integer, 32, Dev_Id)
            Else
                SQL = "sp_Delete_Device_info"
                InitializeCommand(strDbType)
                AddParameter(":Dev_Id", OracleDbType.Int32, 32, Dev_Id, ParameterDirection.Input)
            End If
            Return ExecuteStoredProcedure(strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Runs strQry as given, without parameters; strDbType only steers InitializeCommand and
    ''' ExecuteStoredProcedure.
    ''' </summary>
    Public Function DeleteBackup(ByVal strQry As String, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            SQL = strQry
            InitializeCommand(strDbType)
            Return ExecuteStoredProcedure(strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
End Class
