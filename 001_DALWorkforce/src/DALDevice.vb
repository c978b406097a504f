' Writes one device record, taken from the first row of a DataSet table named "Device", to SQL
' Server, to Access through OleDb, or to Oracle, chosen by a text type code. The class inherits
' its command state from DALBase. Each branch follows the same order: it assigns the SQL text,
' calls InitializeCommand for the chosen provider, then adds one AddParameter call per value.
' ExecuteStoredProcedure then runs the command and supplies the Boolean result. The Access path
' runs two inserts one after the other, while the SQL Server and Oracle paths run a single stored
' procedure call.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Oracle.DataAccess
Imports Oracle.DataAccess.Client
Imports System.data

Partial Public Class DALDevice : Inherits DALBase

#Region "Constructor"
    ''' <summary>
    ''' The connection string and type code go straight to DALBase; the type defaults to "SQL" when
    ''' the caller omits it.
    ''' </summary>
    Public Sub New(ByVal ConString As String, Optional ByVal strDbType As String = "SQL")
        MyBase.New(ConString, strDbType)
    End Sub
#End Region

    ''' <summary>
    ''' Overloads rather than overrides the base Dispose and only delegates to it.
    ''' </summary>
    Overloads Sub Dispose()
        MyBase.Dispose()
    End Sub
    ''' <summary>
    ''' The strDbType argument here is separate from the constructor's, so a caller must pass the
    ''' same code for both. It is compared after Trim and ToUpper, so " access " selects Access. Any
    ''' value other than SQL or ACCESS falls to the Oracle branch. The table must exist and hold at
    ''' least one row, or Rows(0) throws. Rows after the first are ignored.
    ''' </summary>
    Public Function AddDevice(ByVal Device As DataSet, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            If strDbType.Trim().ToUpper() = "SQL" Then
                ' The exec text lists the 23 placeholders in the order the procedure takes its
                ' arguments, and the AddParameter calls below supply a value for each name.
                SQL = "exec [sp_Add_Device_info] @Dev_Id,@Dev_Code,@Dev_Name,@Dev_SortName,@Dev_Location,@Dev_Direction,@Dev_ConType,@Dev_Type,@Dev_Ip,@Dev_PortNum,@Dev_BaudRate,@Dev_Pwd,@Dev_ComPort,@Dev_LastLogDown,@Dev_WorkingStat,@Product,@server_ip,@UniqueId,@dev_sno,@dev_for,@Brand,@BIndex,@IsCloud"
                Call InitializeCommand(strDbType)
                'Set input parameters
                Call AddParameter("@Dev_Id", SqlDbType.Int, 32, Device.Tables("Device").Rows(0)("Dev_Id"))
                Call AddParameter("@Dev_Code", SqlDbType.NVarChar, 50, Device.Tables("Device").Rows(0)("Dev_Code"))
                Call AddParameter("@Dev_Name", SqlDbType.NVarChar, 150, Device.Tables("Device").Rows(0)("Dev_Name"))
                Call AddParameter("@Dev_SortName", SqlDbType.NVarChar, 80, Device.Tables("Device").Rows(0)("Dev_SortName"))
                ' Location, port, baud rate, password, COM port, BIndex and IsCloud are sent as
                ' Int, so their column values must convert to integers or execution fails.
                Call AddParameter("@Dev_Location", SqlDbType.Int, 32, Device.Tables("Device").Rows(0)("Dev_Location"))
                Call AddParameter("@Dev_Direction", SqlDbType.NVarChar, 100, Device.Tables("Device").Rows(0)("Dev_Direction"))
                Call AddParameter("@Dev_ConType", SqlDbType.NVarChar, 20, Device.Tables("Device").Rows(0)("Dev_ConType"))
                Call AddParameter("@Dev_Type", SqlDbType.NVarChar, 30, Device.Tables("Device").Rows(0)("Dev_Type"))
                Call AddParameter("@Dev_Ip", SqlDbType.NVarChar, 30, Device.Tables("Device").Rows(0)("Dev_Ip"))
                Call AddParameter("@Dev_PortNum", SqlDbType.Int, 32, Device.Tables("Device").Rows(0)("Dev_PortNum"))
                Call AddParameter("@Dev_BaudRate", SqlDbType.Int, 32, Device.Tables("Device").Rows(0)("Dev_BaudRate"))
                Call AddParameter("@Dev_Pwd", SqlDbType.Int, 32, Device.Tables("Device").Rows(0)("Dev_Pwd"))
                Call AddParameter("@Dev_ComPort", SqlDbType.Int, 32, Device.Tables("Device").Rows(0)("Dev_ComPort"))
                ' The last-download time goes as DateTime. A DBNull in the row is passed through
                ' as the parameter value.
                Call AddParameter("@Dev_LastLogDown", SqlDbType.DateTime, 8, Device.Tables("Device").Rows(0)("Dev_LastLogDown"))
                Call AddParameter("@Dev_WorkingStat", SqlDbType.NVarChar, 30, Device.Tables("Device").Rows(0)("Dev_WorkingStat"))
                Call AddParameter("@Product", SqlDbType.NVarChar, 50, Device.Tables("Device").Rows(0)("Product"))
                Call AddParameter("@server_ip", SqlDbType.NVarChar, 30, Device.Tables("Device").Rows(0)("server_ip"))
                Call AddParameter("@UniqueId", SqlDbType.NVarChar, 50, Device.Tables("Device").Rows(0)("UniqueId"))
                Call AddParameter("@dev_sno", SqlDbType.NVarChar, 50, Device.Tables("Device").Rows(0)("dev_sno"))
                Call AddParameter("@dev_for", SqlDbType.NVarChar, 50, Device.Tables("Device").Rows(0)("dev_for"))
                Call AddParameter("@Brand", SqlDbType.NVarChar, 100, Device.Tables("Device").Rows(0)("Brand"))
                Call AddParameter("@BIndex", SqlDbType.Int, 32, Device.Tables("Device").Rows(0)("BIndex"))
                Call AddParameter("@IsCloud", SqlDbType.Int, 32, Device.Tables("Device").Rows(0)("IsCloud"))
            ElseIf strDbType.Trim().ToUpper() = "ACCESS" Then
                ' The first Access insert creates a status row. Connected is fixed at 0 and both
                ' update times are fixed at '1900-01-01', so only the code, name, product and
                ' serial number come from the DataSet. OleDb binds parameters by position, not by
                ' name, so the four AddParameter calls must stay in the same order as the
                ' placeholders in this VALUES list.
                SQL = "insert into tbl_fkdevice_status (device_id,device_name,connected,last_update_time,last_update_fk_time,device_info,dev_sno) values (@Dev_Code,@Dev_Name,0,'1900-01-01','1900-01-01',@Product,@dev_sno)"
                Call InitializeCommand(strDbType)
                'Set input parameters
                Call AddParameter("@Dev_Code", OleDbType.Char, 50, Device.Tables("Device").Rows(0)("Dev_Code"))
                Call AddParameter("@Dev_Name", OleDbType.Char, 150, Device.Tables("Device").Rows(0)("Dev_Name"))
                Call AddParameter("@Product", OleDbType.Char, 50, Device.Tables("Device").Rows(0)("Product"))
                Call AddParameter("@dev_sno", OleDbType.Char, 50, Device.Tables("Device").Rows(0)("dev_sno"))
                ' The status insert runs here, before the second statement is prepared. AddDevice
                ' is assigned again at the end of the function, so the caller receives the result
                ' of the Device_info insert.
                AddDevice = ExecuteStoredProcedure(strDbType)
                ' AccessCommand is cleared between the two Access statements, before
                ' InitializeCommand is called for the second one.
                AccessCommand = Nothing
                ' The second Access insert writes all 23 device columns directly into Device_info.
                ' Because OleDb binds by position, the AddParameter calls that follow must match
                ' this VALUES order exactly, column by column.
                SQL = "INSERT INTO Device_info (Dev_Id,Dev_Code,Dev_Name,Dev_SortName,Dev_Location,Dev_Direction,Dev_ConType,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown,Dev_WorkingStat,Product,server_ip,UniqueId,dev_sno,dev_for,Brand,BIndex,IsCloud) values (@Dev_Id,@Dev_Code,@Dev_Name,@Dev_SortName,@Dev_Location,@Dev_Direction,@Dev_ConType,@Dev_Type,@Dev_Ip,@Dev_PortNum,@Dev_BaudRate,@Dev_Pwd,@Dev_ComPort,@Dev_LastLogDown,@Dev_WorkingStat,@Product,@server_ip,@UniqueId,@dev_sno,@dev_for,@Brand,@BIndex,@IsCloud)"
                Call InitializeCommand(strDbType)
                'Set input parameters
                Call AddParameter("@Dev_Id", OleDbType.Integer, 32, Device.Tables("Device").Rows(0)("Dev_Id"))
                Call AddParameter("@Dev_Code", OleDbType.Char, 50, Device.Tables("Device").Rows(0)("Dev_Code"))
                Call AddParameter("@Dev_Name", OleDbType.Char, 150, Device.Tables("Device").Rows(0)("Dev_Name"))
                Call AddParameter("@Dev_SortName", OleDbType.Char, 80, Device.Tables("Device").Rows(0)("Dev_SortName"))
                Call AddParameter("@Dev_Location", OleDbType.Integer, 32, Device.Tables("Device").Rows(0)("Dev_Location"))
                Call AddParameter("@Dev_Direction", OleDbType.Char, 100, Device.Tables("Device").Rows(0)("Dev_Direction"))
                Call AddParameter("@Dev_ConType", OleDbType.Char, 20, Device.Tables("Device").Rows(0)("Dev_ConType"))
                Call AddParameter("@Dev_Type", OleDbType.Char, 30, Device.Tables("Device").Rows(0)("Dev_Type"))
                Call AddParameter("@Dev_Ip", OleDbType.Char, 30, Device.Tables("Device").Rows(0)("Dev_Ip"))
                Call AddParameter("@Dev_PortNum", OleDbType.Integer, 32, Device.Tables("Device").Rows(0)("Dev_PortNum"))
                Call AddParameter("@Dev_BaudRate", OleDbType.Integer, 32, Device.Tables("Device").Rows(0)("Dev_BaudRate"))
                Call AddParameter("@Dev_Pwd", OleDbType.Integer, 32, Device.Tables("Device").Rows(0)("Dev_Pwd"))
                Call AddParameter("@Dev_ComPort", OleDbType.Integer, 32, Device.Tables("Device").Rows(0)("Dev_ComPort"))
                ' The Access date parameter is declared with size 16, while the SQL Server path
                ' uses size 8 for the same value.
                Call AddParameter("@Dev_LastLogDown", OleDbType.Date, 16, Device.Tables("Device").Rows(0)("Dev_LastLogDown"))
                Call AddParameter("@Dev_WorkingStat", OleDbType.Char, 30, Device.Tables("Device").Rows(0)("Dev_WorkingStat"))
                Call AddParameter("@Product", OleDbType.Char, 50, Device.Tables("Device").Rows(0)("Product"))
                Call AddParameter("@server_ip", OleDbType.Char, 30, Device.Tables("Device").Rows(0)("server_ip"))
                Call AddParameter("@UniqueId", OleDbType.Char, 50, Device.Tables("Device").Rows(0)("UniqueId"))
                Call AddParameter("@dev_sno", OleDbType.Char, 50, Device.Tables("Device").Rows(0)("dev_sno"))
                Call AddParameter("@dev_for", OleDbType.Char, 50, Device.Tables("Device").Rows(0)("dev_for"))
                Call AddParameter("@Brand", OleDbType.Char, 100, Device.Tables("Device").Rows(0)("Brand"))
                Call AddParameter("@BIndex", OleDbType.Integer, 32, Device.Tables("Device").Rows(0)("BIndex"))
                Call AddParameter("@IsCloud", OleDbType.Integer, 32, Device.Tables("Device").Rows(0)("IsCloud"))


            Else
                ' For Oracle, only the procedure name is set. The values are then bound as
                ' colon-prefixed parameters, each marked ParameterDirection.Input.
                SQL = "sp_Add_Device_info" 'stored procedure name
                Call InitializeCommand(strDbType)
                Call AddParameter(":Dev_Id", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0)("Dev_Id"), ParameterDirection.Input)
                Call AddParameter(":Dev_Code", OracleDbType.NVarchar2, 50, Device.Tables("Device").Rows(0)("Dev_Code"), ParameterDirection.Input)
                Call AddParameter(":Dev_Name", OracleDbType.NVarchar2, 150, Device.Tables("Device").Rows(0)("Dev_Name"), ParameterDirection.Input)
                Call AddParameter(":Dev_SortName", OracleDbType.NVarchar2, 80, Device.Tables("Device").Rows(0)("Dev_SortName"), ParameterDirection.Input)
                Call AddParameter(":Dev_Location", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0)("Dev_Location"), ParameterDirection.Input)
                Call AddParameter(":Dev_Direction", OracleDbType.NVarchar2, 100, Device.Tables("Device").Rows(0)("Dev_Direction"), ParameterDirection.Input)
                Call AddParameter(":Dev_ConType", OracleDbType.NVarchar2, 20, Device.Tables("Device").Rows(0)("Dev_ConType"), ParameterDirection.Input)
                Call AddParameter(":Dev_Type", OracleDbType.NVarchar2, 30, Device.Tables("Device").Rows(0)("Dev_Type"), ParameterDirection.Input)
                Call AddParameter(":Dev_Ip", OracleDbType.NVarchar2, 30, Device.Tables("Device").Rows(0)("Dev_Ip"), ParameterDirection.Input)
                Call AddParameter(":Dev_PortNum", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0)("Dev_PortNum"), ParameterDirection.Input)

                ' Same integer fields as in the SQL Server branch, mapped to OracleDbType.Int32.
                Call AddParameter(":Dev_BaudRate", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0)("Dev_BaudRate"), ParameterDirection.Input)
                Call AddParameter(":Dev_Pwd", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0)("Dev_Pwd"), ParameterDirection.Input)
                Call AddParameter(":Dev_ComPort", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0)("Dev_ComPort"), ParameterDirection.Input)
                ' The last-download time is mapped to OracleDbType.Date for Oracle.
                Call AddParameter(":Dev_LastLogDown", OracleDbType.Date, 8, Device.Tables("Device").Rows(0)("Dev_LastLogDown"), ParameterDirection.Input)
                Call AddParameter(":Dev_WorkingStat", OracleDbType.NVarchar2, 30, Device.Tables("Device").Rows(0)("Dev_WorkingStat"), ParameterDirection.Input)
                ' Product is bound as NVarchar2 with size 50, matching the width used in the other
                ' two branches.
                Call AddParameter(":Product", OracleDbType.NVarchar2, 50, Device.Tables("Device").Rows(0)("Product"), ParameterDirection.Input)

                Call AddParameter(":server_ip", OracleDbType.NVarchar2, 30, Device.Tables("Device").Rows(0)("server_ip"), ParameterDirection.Input)
                Call AddParameter(":UniqueId", OracleDbType.NVarchar2, 50, Device.Tables("Device").Rows(0)("UniqueId"), ParameterDirection.Input)
                Call AddParameter(":dev_sno", OracleDbType.NVarchar2, 50, Device.Tables("Device").Rows(0)("dev_sno"), ParameterDirection.Input)
                Call AddParameter(":dev_for", OracleDbType.NVarchar2, 50, Device.Tables("Device").Rows(0)("dev_for"), ParameterDirection.Input)
                Call AddParameter(":Brand", OracleDbType.NVarchar2, 100, Device.Tables("Device").Rows(0)("Brand"), ParameterDirection.Input)
                Call AddParameter(":BIndex", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0)("BIndex"), ParameterDirection.Input)
                ' IsCloud is the last Oracle parameter; the calls follow the same field order as
                ' the SQL Server exec list.
                Call AddParameter(":IsCloud", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0)("IsCloud"), ParameterDirection.Input)

            End If
            ' Executes the SQL Server exec, the Oracle procedure, or the second Access insert, and
            ' its result becomes the function's return value.
            AddDevice = ExecuteStoredProcedure(strDbType)
        Catch ex As Exception
            ' A new plain Exception is thrown, carrying only the original message and the original
            ' exception's InnerException. The original exception itself is not attached, so its
            ' type and stack trace are lost, and callers cannot catch provider-specific exceptions
            ' such as SqlException.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

End Class
