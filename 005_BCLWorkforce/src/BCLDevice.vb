' Gives callers access to device records, backups, bulk imports, reports and raw queries by
' forwarding each call to one DALDevice created in the constructor. Most methods pass their
' arguments through unchanged and rethrow failures as a plain Exception carrying the original
' message and the original's inner exception. GetNewDeviceDS builds a 23-column 'Device' table
' schema locally, and the four IsAlready methods return True when a DAL lookup yields any row.
' Defaults for strDbType differ: most use "SQL", GetToDevice, GetEmployee4Restore and
' InsertDeviceBackUP use "ACCESS", and some methods require it explicitly.
Imports System.Data.SqlClient
Imports System.Data
Imports DALWorkforce

Public Class BCLDevice
    Implements IDisposable


    ''' <summary>
    ''' Single data-access object behind every method. It becomes Nothing after Dispose, so any
    ''' later call fails with a wrapped null-reference error.
    ''' </summary>
    Private objDALDevice As DALDevice

    Public Sub New(ByVal Constring As String, Optional ByVal intCaller As Integer = 0, Optional ByVal strDbType As String = "SQL")
        ' Only the connection string and database type reach the DAL object.
        objDALDevice = New DALDevice(Constring, strDbType)

    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean = False        ' To detect redundant calls
    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The guard lets Dispose run twice without touching the cleared field.
        If Not Me.disposedValue Then
            objDALDevice.Dispose()
            objDALDevice = Nothing
        End If
        Me.disposedValue = True
    End Sub
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    Public Function IsAlreadyDevice(ByVal MachineName As String, ByVal dev_id As Integer, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            Dim Ds_dev As New DataSet
            ' dev_id is forwarded with the machine name. Whether it excludes a particular device
            ' is decided in the DAL, not here.
            Ds_dev = objDALDevice.GetDeviceByDeviceName(MachineName, dev_id, strDbType)
            ' Expects the result to contain a table named 'Device'. A missing table gives Nothing,
            ' and the Rows access then throws. One matching row or more returns True.
            If Ds_dev.Tables("Device").Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function GetDevice(Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            ' The ordering by id is applied inside the DAL query, not here.
            Return objDALDevice.GetDevice_OrderByID(strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Unlike most methods, this one returns a DataTable and defaults to "ACCESS". Omitting
    ''' strDbType therefore targets a different database type than omitting it in GetDevice.
    ''' </summary>
    Public Function GetToDevice(ByVal deviceID As Integer, Optional ByVal strDbType As String = "ACCESS") As DataTable
        Try
            Return objDALDevice.GetToDevice(deviceID, strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function GetSingle_Value(ByVal strQry As String) As String
        Try
            ' The query string goes through as given. There is no database-type argument, so the
            ' DAL's own setting applies.
            Return objDALDevice.GetSingle_Value(strQry)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function ImportUHF_Data(ByVal strDbType As String) As Boolean
        Try

            ' strDbType has no default here, so callers must always name the database type.
            Return objDALDevice.ImportUHF_Data(strDbType)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' deviceID is a String here, while GetToDevice takes an Integer device id.
    ''' </summary>
    Public Function GetEmployee4Restore(ByVal deviceID As String, ByVal strTag As String, Optional ByVal strDbType As String = "ACCESS") As DataTable
        Try
            Return objDALDevice.GetEmployee4Restore(deviceID, strTag, strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function GetMaxDeviceID(Optional ByVal strDbType As String = "SQL") As Integer
        Try
            ' Returns the DAL's integer as is. Deriving a new id from it is left to the caller.
            Return objDALDevice.GetMaxDeviceId(strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function GetMaxImportID(Optional ByVal strDbType As String = "SQL") As Integer
        Try
            ' Same pass-through as GetMaxDeviceID, but for the import sequence kept by the DAL.
            Return objDALDevice.GetMaxImportID(strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function GetDeviceByName(ByVal DevName As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Return objDALDevice.GetDeviceOrderByName(DevName, strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function GetNewDeviceDS() As DataSet
        Try
            Dim ldstIn As New DataSet
            Dim ldtblDevice As DataTable
            Dim ldclColumn As DataColumn

            ' Builds a new, empty DataSet with one table named 'Device' and 23 typed columns. No
            ' rows or primary key are added, and each call returns a fresh instance.
            ldtblDevice = ldstIn.Tables.Add("Device")
            ldclColumn = New DataColumn("Brand", System.Type.GetType("System.String"))
            ldclColumn.AllowDBNull = True
            ldclColumn.MaxLength = 50
            ldtblDevice.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("Dev_Type", System.Type.GetType("System.String"))
            ldclColumn.AllowDBNull = True
            ldclColumn.MaxLength = 30
            ldtblDevice.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("Product", System.Type.GetType("System.String"))
            ldclColumn.AllowDBNull = True
            ldclColumn.MaxLength = 50
            ldtblDevice.Columns.Add(ldclColumn)

            ' BIndex and Dev_Id are Int32 columns and take no MaxLength, which applies only to
            ' string columns.
            ldclColumn = New DataColumn("BIndex", System.Type.GetType("System.Int32"))
            ' Six columns reject DBNull: BIndex, Dev_Id, Dev_Code, Dev_Name, Dev_WorkingStat and
            ' IsCloud. A row added without values for any of them throws.
            ldclColumn.AllowDBNull = False
            ldtblDevice.Columns.Add(ldclColumn)
            ldclColumn = New DataColumn("Dev_Id", System.Type.GetType("System.Int32"))
            ldclColumn.AllowDBNull = False
            ldtblDevice.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("Dev_Code", System.Type.GetType("System.String"))
            ldclColumn.AllowDBNull = False
            ldclColumn.MaxLength = 50
            ldtblDevice.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("Dev_Name", System.Type.GetType("System.String"))
            ldclColumn.AllowDBNull = False
            ' Dev_Name allows up to 150 characters, the longest limit in this table. A
            ' 151-character name is rejected on assignment rather than truncated.
            ldclColumn.MaxLength = 150
            ldtblDevice.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("Dev_SortName", System.Type.GetType("System.String"))
            ldclColumn.AllowDBNull = True
            ldclColumn.MaxLength = 80
            ldtblDevice.Columns.Add(ldclColumn)

            ' Dev_Location is an integer column, not text, so only numeric values convert into it.
            ldclColumn = New DataColumn("Dev_Location", System.Type.GetType("System.Int32"))
            ldclColumn.AllowDBNull = True
            ldtblDevice.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("Dev_Direction", System.Type.GetType("System.String"))
            ldclColumn.AllowDBNull = True
            ldclColumn.MaxLength = 20
            ldtblDevice.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("Dev_ConType", System.Type.GetType("System.String"))
            ldclColumn.AllowDBNull = True
            ldclColumn.MaxLength = 30
            ldtblDevice.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("Dev_Ip", System.Type.GetType("System.String"))
            ldclColumn.AllowDBNull = True
            ldclColumn.MaxLength = 30
            ldtblDevice.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("Dev_PortNum", System.Type.GetType("System.Int32"))
            ldclColumn.AllowDBNull = True
            ldtblDevice.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("Dev_BaudRate", System.Type.GetType("System.Int32"))
            ldclColumn.AllowDBNull = True
            ldtblDevice.Columns.Add(ldclColumn)

            ' Dev_Pwd is typed Int32, so a value such as "12ab" fails conversion when stored.
            ldclColumn = New DataColumn("Dev_Pwd", System.Type.GetType("System.Int32"))
            ldclColumn.AllowDBNull = True
            ldtblDevice.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("Dev_ComPort", System.Type.GetType("System.Int32"))
            ldclColumn.AllowDBNull = True
            ldtblDevice.Columns.Add(ldclColumn)

            ' This is the only DateTime column in the schema. It is nullable, so a new row can
            ' leave it unset.
            ldclColumn = New DataColumn("Dev_LastLogDown", System.Type.GetType("System.DateTime"))
            ldclColumn.AllowDBNull = True
            ldtblDevice.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("Dev_WorkingStat", System.Type.GetType("System.String"))
            ' Dev_WorkingStat must be filled even though the columns around it are optional.
            ldclColumn.AllowDBNull = False
            ldclColumn.MaxLength = 30
            ldtblDevice.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("server_ip", System.Type.GetType("System.String"))
            ldclColumn.AllowDBNull = True
            ldclColumn.MaxLength = 30
            ldtblDevice.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("UniqueId", System.Type.GetType("System.String"))
            ldclColumn.AllowDBNull = True
            ldclColumn.MaxLength = 50
            ldtblDevice.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("dev_sno", System.Type.GetType("System.String"))
            ldclColumn.AllowDBNull = True
            ldclColumn.MaxLength = 50
            ldtblDevice.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("dev_for", System.Type.GetType("System.String"))
            ldclColumn.AllowDBNull = True
            ldclColumn.MaxLength = 50
            ldtblDevice.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("IsCloud", System.Type.GetType("System.Int32"))
            ' IsCloud is a required Int32 with no default value, so every row must set it
            ' explicitly or adding the row throws.
            ldclColumn.AllowDBNull = False
            ldtblDevice.Columns.Add(ldclColumn)

            Return ldstIn

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function AddDevice(ByVal Device As DataSet, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            ' The DataSet is forwarded untouched. Nothing here checks that it matches the schema
            ' built by GetNewDeviceDS.
            Return objDALDevice.AddDevice(Device, strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function UpdateDevice(ByVal Device As DataSet, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            Return objDALDevice.UpdateDevice(Device, strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Defaults to "ACCESS" and an empty table name. Both are forwarded, so the DAL decides what an
    ''' empty name means.
    ''' </summary>
    Public Function InsertDeviceBackUP(ByVal strTagType As String, Optional ByVal strDbtype As String = "ACCESS", Optional ByVal strTableName As String = "") As Boolean
        Try
            Return objDALDevice.InsertDeviceBackUP(strTagType, strDbtype, strTableName)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Two overloads share this name. A call with two strings, such as ExecuteProcedure(q, "SQL"),
    ''' binds here and returns a DataTable. A third string argument selects the DataSet overload
    ''' below.
    ''' </summary>
    Public Function ExecuteProcedure(ByVal strQuery As String, ByVal strDbtype As String) As DataTable
        Try
            Return objDALDevice.ExecuteProcedure(strQuery, strDbtype)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' The three optional parameter strings default to empty and are forwarded in order. Here the
    ''' tag type comes before the database type, which sits second in the two-argument overload.
    ''' </summary>
    Public Function ExecuteProcedure(ByVal strQuery As String, ByVal strTagtype As String, ByVal strDbtype As String, Optional ByVal strpara_1 As String = "", Optional ByVal strpara_2 As String = "", Optional ByVal strpara_3 As String = "") As DataSet
        Try
            Return objDALDevice.ExecuteProcedure(strQuery, strTagtype, strDbtype, strpara_1, strpara_2, strpara_3)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Deletes by integer device id, while DeleteBackup takes a query string instead.
    ''' </summary>
    Public Function DeleteDevice(ByVal Dev_Id As Integer, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            Return objDALDevice.DeleteDevice(Dev_Id, strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function DeleteBackup(ByVal strQry As String, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            ' strQry is sent to the DAL as given, with only a Boolean coming back.
            Return objDALDevice.DeleteBackup(strQry, strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function BulkRecordInsert(ByVal Dt_Record As DataTable, ByVal TableName As String, Optional ByVal strDbType As String = "SQL") As Integer
        Try
            ' Returns the DAL's integer result unchanged. What the number counts is defined by
            ' ExecuteBulkInsert.
            Return objDALDevice.ExecuteBulkInsert(Dt_Record, TableName, strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function BulkInsert_tran(ByVal Dt_Record As DataTable, ByVal TableName As String, ByVal strSql As String, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            ' Passes the rows, the target table and an extra SQL string together, and reports only
            ' success or failure.
            Return objDALDevice.BulkInsert_tran(Dt_Record, TableName, strSql, strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function GetDeviceEmployee(Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Return objDALDevice.GetDeviceEmpMst(strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function GetDeviceBackupEmployee(ByVal Dev_Id As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            ' Dev_Id is a String here, unlike DeleteDevice, which takes an Integer.
            Return objDALDevice.GetDeviceBackupEmployee(Dev_Id, strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function Device_Count(Optional ByVal strDbtype As String = "SQL") As Integer
        Try
            ' The device count comes straight from the DAL, with no caching at this level.
            Return objDALDevice.Device_Count(strDbtype)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' dtTo defaults to Nothing, which for a DateTime is DateTime.MinValue, so omitting it sends
    ''' that value rather than a null. The five condition strings default to empty and are forwarded
    ''' in order, with strDbtype last.
    ''' </summary>
    Public Function GetReport_DataSet(ByVal intCaller As Integer, ByVal strEmpID As String, ByVal dtpFrom As DateTime, Optional ByVal dtTo As DateTime = Nothing, Optional ByVal Cond1 As String = "", Optional ByVal Cond2 As String = "", Optional ByVal Cond3 As String = "", Optional ByVal Cond4 As String = "", Optional ByVal Cond5 As String = "", Optional ByVal strDbtype As String = "SQL") As DataSet
        Try
            Return objDALDevice.GetReport_DataSet(intCaller, strEmpID, dtpFrom, dtTo, Cond1, Cond2, Cond3, Cond4, Cond5, strDbtype)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function GetMax_MinDate(ByVal intCaller As Integer, ByVal strMaxMin As String, Optional ByVal strDbtype As String = "SQL") As DateTime
        Try
            ' strMaxMin is forwarded as text, and which date it selects is decided in the DAL.
            Return objDALDevice.GetMax_MinDate(intCaller, strMaxMin, strDbtype)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    Public Function IsAlreadyDevice_Code(ByVal Device_Code As String, ByVal dev_id As Integer, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            Dim Ds_Device As New DataSet
            ' Follows the same row-count rule as IsAlreadyDevice, with dev_id forwarded alongside
            ' the device code.
            Ds_Device = objDALDevice.GetDeviceByDeviceCode(Device_Code, dev_id, strDbType)
            If Ds_Device.Tables("Device").Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function IsAlreadyUniqueNo(ByVal UniqueNo As String, ByVal dev_id As Integer, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            Dim Ds_Device As New DataSet
            ' Checks the unique number through its own DAL lookup. It also reads the 'Device'
            ' table and returns True for one row or more.
            Ds_Device = objDALDevice.GetDeviceByUniqueNo(UniqueNo, dev_id, strDbType)
            If Ds_Device.Tables("Device").Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function IsAlreadyDevice_IP(ByVal DeviceIP As String, ByVal dev_id As Integer, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            Dim Ds_Device As New DataSet
            ' Same check keyed by IP address. A result without a 'Device' table throws here just
            ' as in the other IsAlready methods.
            Ds_Device = objDALDevice.GetDeviceByDeviceIP(DeviceIP, dev_id, strDbType)
            If Ds_Device.Tables("Device").Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class
