' Writes device data in an OleDb database, and each method works inside one transaction that is
' committed at the end or rolled back when any step throws, leaving the function's default result
' False. sp_Update_Device_info saves an edited device row and, when its code changed, moves the
' old code to the new one in the tables that refer to it. sp_InsertDeviceBackUP merges staged
' fingerprint and face backup rows into the master backup tables, replacing rows with matching
' keys. InsertAttendance copies punch records from a caller-named staging table into
' Tran_DeviceAttRec, skipping ones already present, then drops the staging table. Scratch tables
' with generated names hold keys for these comparisons and are dropped before commit.
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Module DalModuleFunction

#Region "Global Declarartion"
#End Region

#Region "Update - Delete"
    ''' <summary>
    ''' Reads only row 0 of the "Device" table. That row must also carry Dev_PrvsCode, the code the
    ''' device had before the edit, and Dev_Id, which selects the row to update. Returns True only
    ''' after commit.
    ''' </summary>
    Public Function sp_Update_Device_info(ByVal connectionString As String, ByVal Device As DataSet, Optional ByVal strDbType As String = "SQL") As Boolean
        Using connection As New OleDbConnection(connectionString)
            Dim cmd As New OleDbCommand
            cmd.Connection = connection
            Dim prvsCode As String
            Dim code As String
            Dim sqlTran As OleDbTransaction

            Try
                connection.Open()
                sqlTran = connection.BeginTransaction()
                cmd.Connection = connection
                cmd.Transaction = sqlTran
                cmd.CommandText = "Update Device_info Set " & _
                    "Dev_Code=?, Dev_Name=?, Dev_SortName=?, Dev_Location=?, Dev_Direction=?, Dev_ConType=?, Dev_Type=?, Dev_Ip=?, " & _
                    "Dev_PortNum=?, Dev_BaudRate=?, Dev_Pwd=?, Dev_ComPort=?, Dev_WorkingStat=?,Product=?,server_ip=?,UniqueId=?,dev_sno=?,dev_for=?,Brand=?,BIndex=?,IsCloud=? " & _
                    "where  Dev_Id=?"
                ' OleDb binds parameters by position, not by name, so the order of these calls
                ' must match the order of the ? marks above, with Dev_Id last for the where
                ' clause.
                AddParameter(cmd, "@Dev_Code", OleDbType.Char, 50, Device.Tables("Device").Rows(0)("Dev_Code"))
                AddParameter(cmd, "@Dev_Name", OleDbType.Char, 150, Device.Tables("Device").Rows(0)("Dev_Name"))
                AddParameter(cmd, "@Dev_SortName", OleDbType.Char, 80, Device.Tables("Device").Rows(0)("Dev_SortName"))
                AddParameter(cmd, "@Dev_Location", OleDbType.Integer, 32, Device.Tables("Device").Rows(0)("Dev_Location"))
                AddParameter(cmd, "@Dev_Direction", OleDbType.Char, 100, Device.Tables("Device").Rows(0)("Dev_Direction"))
                AddParameter(cmd, "@Dev_ConType", OleDbType.Char, 20, Device.Tables("Device").Rows(0)("Dev_ConType"))
                AddParameter(cmd, "@Dev_Type", OleDbType.Char, 30, Device.Tables("Device").Rows(0)("Dev_Type"))
                AddParameter(cmd, "@Dev_Ip", OleDbType.Char, 30, Device.Tables("Device").Rows(0)("Dev_Ip"))
                AddParameter(cmd, "@Dev_PortNum", OleDbType.Integer, 32, Device.Tables("Device").Rows(0)("Dev_PortNum"))
                AddParameter(cmd, "@Dev_BaudRate", OleDbType.Integer, 32, Device.Tables("Device").Rows(0)("Dev_BaudRate"))
                AddParameter(cmd, "@Dev_Pwd", OleDbType.Integer, 32, Device.Tables("Device").Rows(0)("Dev_Pwd"))
                AddParameter(cmd, "@Dev_ComPort", OleDbType.Integer, 32, Device.Tables("Device").Rows(0)("Dev_ComPort"))
                AddParameter(cmd, "@Dev_WorkingStat", OleDbType.Char, 30, Device.Tables("Device").Rows(0)("Dev_WorkingStat"))
                AddParameter(cmd, "@Product", OleDbType.Char, 50, Device.Tables("Device").Rows(0)("Product"))
                AddParameter(cmd, "@server_ip", OleDbType.Char, 30, Device.Tables("Device").Rows(0)("server_ip"))
                AddParameter(cmd, "@UniqueId", OleDbType.Char, 50, Device.Tables("Device").Rows(0)("UniqueId"))
                AddParameter(cmd, "@dev_sno", OleDbType.Char, 50, Device.Tables("Device").Rows(0)("dev_sno"))
                AddParameter(cmd, "@dev_for", OleDbType.Char, 50, Device.Tables("Device").Rows(0)("dev_for"))
                AddParameter(cmd, "@Brand", OleDbType.Char, 100, Device.Tables("Device").Rows(0)("Brand"))
                AddParameter(cmd, "@BIndex", OleDbType.Integer, 32, Device.Tables("Device").Rows(0)("BIndex"))
                AddParameter(cmd, "@IsCloud", OleDbType.Integer, 32, Device.Tables("Device").Rows(0)("IsCloud"))
                AddParameter(cmd, "@Dev_Id", OleDbType.Integer, 32, Device.Tables("Device").Rows(0)("Dev_Id"))
                cmd.ExecuteNonQuery()
                code = Device.Tables("Device").Rows(0)("Dev_Code")
                prvsCode = Device.Tables("Device").Rows(0)("Dev_PrvsCode")
                ' A changed code is carried into the five tables that store the device code, so
                ' their rows keep pointing at this device. For example, if the code is edited from
                ' 101 to 205, each update sets 205 where the stored value is 101.
                If code <> prvsCode Then
                    cmd.Parameters.Clear()
                    ' Both parameters stay in place for all five commands below, and each
                    ' command's first ? takes the new code while its second takes the old one.
                    cmd.Parameters.AddWithValue("@code", code)
                    cmd.Parameters.AddWithValue("@prvsCode", prvsCode)

                    cmd.CommandText = "update tran_deviceattrec set dev_id= ? where dev_id=?"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "update Mst_DevBackup set device_id=? where device_id=?"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "update tbl_FaceBackup set dev_code=? where dev_code=?"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "update finalday_attendance set dev_id=? where dev_id=?"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "update Mst_DeviceAttRec set dev_id=? where dev_id=?"
                    cmd.ExecuteNonQuery()
                End If
                ' This runs whether or not the code changed, because the status row is found by
                ' the previous code, which equals the current one when nothing was renamed.
                cmd.Parameters.Clear()
                cmd.CommandText = "update tbl_fkdevice_status set device_id=?,device_name=?,device_info=?,dev_sno=? where device_id= ? "
                cmd.Parameters.AddWithValue("@device_id", Device.Tables("Device").Rows(0)("Dev_Code").ToString())
                cmd.Parameters.AddWithValue("@device_name", Device.Tables("Device").Rows(0)("Dev_Name").ToString())
                cmd.Parameters.AddWithValue("@device_info", Device.Tables("Device").Rows(0)("Product").ToString())
                cmd.Parameters.AddWithValue("@dev_sno", Device.Tables("Device").Rows(0)("dev_sno").ToString())
                cmd.Parameters.AddWithValue("@prvsCode", prvsCode)
                cmd.ExecuteNonQuery()
                sqlTran.Commit()
                sp_Update_Device_info = True
            Catch ex As Exception
                ' With no commit the function keeps its default value False, which is what the
                ' caller sees on any failure.
                If sqlTran IsNot Nothing Then sqlTran.Rollback()
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Staging tables Temp_Mst_DevBackup and Temp_tbl_FaceBackup must already be filled, and both
    ''' end empty after a successful run.
    ''' </summary>
    Public Function sp_InsertDeviceBackUP(ByVal connectionString As String, Optional ByVal strDbType As String = "ACCESS") As Boolean
        Using connection As New OleDbConnection(connectionString)
            Dim cmd As New OleDbCommand
            cmd.Connection = connection
            Dim sqlTran As OleDbTransaction
            Try
                connection.Open()
                sqlTran = connection.BeginTransaction()
                cmd.Connection = connection
                cmd.Transaction = sqlTran
                Dim tblName As String
                Dim count As Integer = 0
                Dim count1 As Integer = 0
                ' These counts decide whether each merge runs at all, so an empty staging table
                ' creates no scratch table.
                cmd.CommandText = "(select count(*) from Temp_Mst_DevBackup)"
                count = cmd.ExecuteScalar
                cmd.CommandText = "(select count(*) from Temp_tbl_FaceBackup)"
                count1 = cmd.ExecuteScalar
                ' The generated name keeps the scratch key table apart from the real tables, and
                ' it is dropped within the same branch before commit.
                tblName = Create_RandomTableName() & "_Del"
                If count > 0 Then
                    ' A row's key is Device_Id, Enroll_No and Finger_No as text, joined. The staged
                    ' rows' keys are deleted, so a device's backup replaces its own rows only.
                    cmd.CommandText = "select cstr([Device_Id])+cstr([Enroll_No])+cstr([Finger_No]) as DeleteId into " & tblName & " from Temp_Mst_DevBackup"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "delete from Mst_DevBackup  where cstr([Device_Id])+cstr([Enroll_No])+cstr([Finger_No]) in (select DeleteId from " & tblName & " )"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "insert into Mst_DevBackup select * from Temp_Mst_DevBackup"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table " & tblName & ""
                    cmd.ExecuteNonQuery()
                End If
                ' This table is cleared even when it had no rows, so the next backup starts from
                ' an empty staging table.
                cmd.CommandText = "delete from Temp_Mst_DevBackup"
                cmd.ExecuteNonQuery()
                If count1 > 0 Then
                    Dim tblName1 As String
                    tblName1 = Create_RandomTableName() & "_Del1"
                    ' Face rows are keyed by Dev_Code and Card_No joined as text, so only the
                    ' cards being restored are replaced.
                    cmd.CommandText = "select cstr(Dev_Code)+cstr(Card_No) as DeleteId into " & tblName1 & " from Temp_tbl_FaceBackup"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "delete from tbl_FaceBackup  where cstr(Dev_Code)+cstr(Card_No) in (select DeleteId from " & tblName1 & " )"
                    cmd.ExecuteNonQuery()
                    ' New ids continue after the highest id left once old rows are deleted,
                    ' ordered by numeric card number. With max id 10 and staged cards 5, 7 and 9,
                    ' the inner count gives 0, 1 and 2, so the ids are 11, 12 and 13. An empty
                    ' table counts as max 0. Card_No must convert with clng, or the statement
                    ' fails and the whole backup rolls back.
                    cmd.CommandText = "insert into tbl_FaceBackup(id,Dev_Code ,Card_No,Face_Data,Backup_Date) " & _
                            " select ( (select iif(isnull(max(id)),0,max(id)) from  tbl_FaceBackup) +  (select   iif(isnull(count(card_no)),0,count(card_no)+1)  from  Temp_tbl_FaceBackup  where clng(card_no)<clng(a.card_no))) AS id , " & _
                            " Dev_Code ,Card_No,Face_Data,Backup_Date from Temp_tbl_FaceBackup a"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "delete from Temp_tbl_FaceBackup"
                    cmd.ExecuteNonQuery()

                    cmd.CommandText = "drop table " & tblName1 & ""
                    cmd.ExecuteNonQuery()
                End If
                sqlTran.Commit()
                sp_InsertDeviceBackUP = True
                Exit Function
            Catch ex As Exception
                If sqlTran IsNot Nothing Then sqlTran.Rollback()
            End Try
        End Using
    End Function
    ''' <summary>
    ''' strTableName names a staging table with the same column layout as Tran_DeviceAttRec, since
    ''' rows are copied with select *. It is dropped on success.
    ''' </summary>
    Public Function InsertAttendance(ByVal connectionString As String, ByVal strTableName As String, Optional ByVal strDbType As String = "ACCESS") As Boolean
        Using connection As New OleDbConnection(connectionString)
            Dim cmd As New OleDbCommand
            cmd.Connection = connection
            Dim sqlTran As OleDbTransaction
            Dim strTempTable As String
            Try
                connection.Open()
                sqlTran = connection.BeginTransaction()
                cmd.Connection = connection
                cmd.Transaction = sqlTran
                strTempTable = Create_RandomTableName()
                ' This guards against a leftover table with the generated name, which would make
                ' the select into below fail.
                If TableExist(strTempTable, connection) = True Then
                    cmd.CommandText = "DROP TABLE " & strTempTable & ""
                    cmd.ExecuteNonQuery()
                End If
                ' A punch is identified by employee, punch date and device joined as text, so
                ' employee 12, the date text and device 3 together form one string.
                cmd.CommandText = "select (cstr(emp_id)+cstr(Att_PunchRecDate)+cstr(Dev_Id)) as AttRecord into " & strTempTable & " from Tran_DeviceAttRec"
                cmd.ExecuteNonQuery()
                ' Only staged punches whose key is not already in the snapshot are inserted, so
                ' rows already in Tran_DeviceAttRec are not added again when a batch is imported
                ' twice.
                cmd.CommandText = "insert into Tran_DeviceAttRec select * from " & strTableName & " where cstr(emp_id)+cstr(Att_PunchRecDate)+cstr(Dev_Id) not in (select * from " & strTempTable & ");"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "drop table " & strTempTable & ""
                cmd.ExecuteNonQuery()
                cmd.CommandText = "drop table " & strTableName & ""
                cmd.ExecuteNonQuery()
                sqlTran.Commit()
                Return True
            Catch Ex As Exception
                ' After rollback, the staging table name is handed to Drop_Table in a separate
                ' call outside the rolled-back transaction.
                If sqlTran IsNot Nothing Then sqlTran.Rollback()
                Call Drop_Table(strConstring, strTableName)
            End Try
        End Using
    End Function
#End Region


End Module
