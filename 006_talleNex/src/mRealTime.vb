'[Code for USB_Device/NetWork_Device Communication with FpClock]
Imports System
Imports System.Resources
Imports System.Data
Imports System.Runtime.InteropServices
Imports AxFP_CLOCKLib
Imports talleNex.ModGeneral
''' <summary>
''' Wraps the FP_CLOCK ActiveX control for a single fingerprint clock. Connect_RealTime opens the
''' device and stores its number in the shared intDeviceCode. Most other public methods address the
''' device through that number. They disable it with EnableDevice(…, 0) before talking to it and
''' re-enable it with -1 afterwards.
''' </summary>
Module mRealTime
    ''' <summary>
    ''' Every method except FormString and Connect_RealTime calls the device through
    ''' RealTimeFPclock.AxFPCLOCK, so this must be assigned before any of them runs.
    ''' </summary>
    Public RealTimeFPclock As RealTimeOcx
    ''' <summary>
    ''' Used as an array upper bound, so arrays declared with it hold 355 Integers, which is 1420
    ''' bytes.
    ''' </summary>
    Private Const DATASIZE As Short = 354
    ''' <summary>
    ''' Holds DATASIZE + 1 = 355 Integers (1420 bytes). Both GetAdmin methods pin it and pass its
    ''' address to GetEnrollData as the template buffer, so the two methods share it.
    ''' </summary>
    Private gTemplngEnrollData(DATASIZE) As Integer

    ''' <summary>
    ''' Upper bound 5 × 354 = 1770, giving 1771 bytes.
    ''' </summary>
    Private gbytEnrollData(5 * DATASIZE) As Byte

#Region " Error_Response "
    ''' <summary>
    ''' Turns a log entry's codes into a short status label. nVerify picks one of eight names by its
    ''' remainder mod 8. nEnrollNum only chooses the table: zero picks the Closed/Opened/Alarm set,
    ''' and any other value picks the Normal/f1…/in/out set.
    ''' </summary>
    Private Function FormString(ByVal nVerify As Integer, ByVal nEnrollNum As Integer) As String
        Dim strVerName As String
        If nEnrollNum = 0 Then
            ' For nVerify 10, 10 Mod 8 = 2 gives "HandOpen". VB's Mod keeps the sign of the
            ' dividend, so a negative nVerify such as -3 gives -3 and falls to Case Else.
            Select Case nVerify Mod 8
                Case 0
                    strVerName = "Closed"
                Case 1
                    strVerName = "Opened"
                Case 2
                    strVerName = "HandOpen"
                Case 3
                    strVerName = "ProcOpen"
                Case 4
                    strVerName = "ProcClose"
                Case 5
                    strVerName = "IllegalOpen"
                Case 6
                    strVerName = "IlleagalRemove"
                Case 7
                    strVerName = "Alarm"
                Case 8
                    strVerName = "--"
                Case Else
                    strVerName = "Not my fault"
            End Select
        Else
            ' The same remainder rule applies on the second table: nVerify 13 with a nonzero
            ' nEnrollNum gives 13 Mod 8 = 5, which is "in".
            Select Case nVerify Mod 8
                Case 0
                    strVerName = "Normal"
                Case 1
                    strVerName = "f1"
                Case 2
                    strVerName = "f2"
                Case 3
                    strVerName = "f3"
                Case 4
                    strVerName = "f4"
                Case 5
                    strVerName = "in"
                Case 6
                    strVerName = "out"
                Case 7
                    strVerName = "--"
                Case Else
                    strVerName = "Not my fault"
            End Select
        End If
        Return strVerName
    End Function


#End Region
#Region "Set Device_Data"

#Region "Enrollment_Data"
    ''' <summary>
    ''' Opens the clock identified by strDeviceCode over USB, network or serial, as chosen by
    ''' strCommunicationType, and on success records the device number in intDeviceCode. It works on
    ''' the control passed in, not on RealTimeFPclock; later methods reuse only the stored number.
    ''' It returns False when the network address is rejected, the port does not open, or any
    ''' exception is thrown.
    ''' </summary>
    Public Function Connect_RealTime(ByVal FP_CLOCK As AxFP_CLOCKLib.AxFP_CLOCK, ByVal strDeviceCode As String, ByVal strIpAddress As String, ByVal strCommunicationType As String, ByVal intPortNum As Integer, ByVal intPassword As Integer, ByVal intCommPort As Integer, ByVal intbaudRate As Integer, ByVal strBrandNm As String) As Boolean
        Dim blnNetConnect As Boolean = True
        Dim blnNetworkPresent As Boolean = False
        Dim retVal As Boolean = False
        Try
            blnNetworkPresent = False
            'Connect With Fingerprint Reader  .
            retVal = FP_CLOCK.OpenCommPort(Convert.ToInt32(strDeviceCode))
            ' ToUpper makes the match case-insensitive. A type other than these three sets no
            ' transport property, and the open below uses whatever the control already has.
            Select Case strCommunicationType.ToUpper
                Case "USB"
                    FP_CLOCK.IsUSB = True

                Case "NETWORK"

                    ' On the network path, a rejected SetIPAddress ends the method at once with
                    ' False, before the second open.
                    blnNetworkPresent = FP_CLOCK.SetIPAddress(strIpAddress, intPortNum, intPassword)
                    If blnNetworkPresent = False Then
                        Return False
                    End If


                Case "COMM PORT"

                    ' On the serial path, port number and baud rate are set before the open below
                    ' so it uses them.
                    FP_CLOCK.CommPort = intCommPort
                    FP_CLOCK.Baudrate = intbaudRate
            End Select

            ' This open runs after the transport settings, and its result alone decides success or
            ' failure.
            retVal = FP_CLOCK.OpenCommPort(CInt(strDeviceCode))
            If Not retVal Then
                Return False
            End If
            ' This is reached only with retVal True, which equals blnNetConnect, so this case
            ' always stores the device code and returns True.
            Select Case retVal
                Case blnNetConnect
                    ' Most later methods address the device only through this shared value, so a
                    ' successful connect must come first.
                    intDeviceCode = Convert.ToInt32(strDeviceCode)
                    Return True
            End Select
        Catch ex As Exception
            'Handle Exception if generated .
            Return False
        End Try
    End Function

    '/////////// Set Time /////////////////
    Public Function SetTime_RealTime() As Boolean
        ' Lets the UI process pending messages before the blocking device calls.
        Application.DoEvents()

        ' If the device cannot be disabled, the function exits without a Return and yields False,
        ' and the clock is left untouched.
        Dim Res As Boolean = RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, 0)
        If Not Res Then Exit Function

        Res = RealTimeFPclock.AxFPCLOCK.SetDeviceTime(intDeviceCode)
        ' Re-enables the device whatever SetDeviceTime returned, so a failed set does not leave
        ' the clock disabled.
        RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, -1)
        Application.DoEvents()
        Return Res

    End Function

    '/////////// Get Time /////////////////
    Public Function GetTime_RealTime() As String
        Dim strTime As String = ""
        Dim strDate As String = ""
        Dim DY As Integer
        Dim MH As Integer
        Dim DD As Integer
        Dim Hour As Integer
        Dim Minute As Integer
        Dim Second As Integer
        Dim Res As Boolean
        Dim nErrCode As Integer
        Dim nYear As Integer
        Try
            'Disable the device before Executing specific functions for the Com Communication
            Res = RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, 0)

            ' When disabling fails, the result is an empty string and the re-enable further down
            ' is skipped.
            If Not Res Then
                strTime = ""
            Else

                ' Read the Device Time 
                Res = RealTimeFPclock.AxFPCLOCK.GetDeviceTime(intDeviceCode, nYear, MH, DD, Hour, Minute, Second)
                ' Only a successful read builds text. A failed read fetches GetLastError into
                ' nErrCode and still returns an empty string.
                If Res Then
                    If Second = 0 Then Second = 7
                    ' Day and month are unpadded while hour and minute use "00". For example, day
                    ' 5, month 3, hour 9, minute 4 give "…5/3/<year> 09:04". Seconds are not part
                    ' of the text.
                    strTime = "Current Date && Time = " & DD & "/" & MH & "/" & nYear & " " & Hour.ToString("00") & ":" & Minute.ToString("00")
                Else
                    RealTimeFPclock.AxFPCLOCK.GetLastError(nErrCode)
                    strTime = ""
                End If
                ' Re-enables after both a successful and a failed read.
                RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, -1)
            End If
            Return strTime
        Catch ex As Exception
            ' On an exception the error is shown, the device is re-enabled, and whatever strTime
            ' holds at that point is returned.
            Call ShowErrorMessage(ex)
            RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, -1)
            Return strTime
        End Try
    End Function

    '////////////Get DeviceInfo////////////
    Public Function GetDeviceInfo_RealTime() As Boolean
        ' Fills shared summary variables from two query loops and returns True only when every
        ' query succeeds. GetDeviceInfo commands 1 to 10 are all issued, but only 1, 2 and 10 are
        ' kept. GetDeviceStatus commands 1 to 6 supply the totals. Any failed call jumps to GoExit
        ' and leaves values already stored by earlier commands in place.
        Dim nValue As Integer
        Dim Res As Boolean
        Dim nCommand As Integer

        ' Reset to "NA" at the start of every call.
        strVarificationMode = "NA"

        Application.DoEvents()
        Res = RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, 0)
        If Not Res Then GoTo GoExit

        If Res Then
            For nCommand = 1 To 10
                Res = RealTimeFPclock.AxFPCLOCK.GetDeviceInfo(intDeviceCode, nCommand, nValue)
                If Not Res Then GoTo GoExit
                If Res Then
                    Select Case nCommand
                        Case 1
                            strMaxManager = nValue
                        Case 2
                            StrDevIdInfo = nValue
                        Case 10
                            ' Only 0 and 1 are mapped; any other value leaves strDtSaparator as it
                            ' was.
                            If nValue = 0 Then
                                strDtSaparator = "/"
                            ElseIf nValue = 1 Then
                                strDtSaparator = "-"
                            End If
                    End Select
                End If
            Next
        End If
        If Res Then
            ' Status 6, stored as strTotRecord, is the same count that ClearAttLog_RealTime and
            ' the two Empty methods read before clearing.
            For nCommand = 1 To 6
                Res = RealTimeFPclock.AxFPCLOCK.GetDeviceStatus(intDeviceCode, nCommand, nValue)
                If Not Res Then GoTo GoExit
                If Res Then
                    Select Case nCommand
                        Case 1
                            strTotManager = nValue
                        Case 2
                            strTotUser = nValue
                        Case 3
                            strTotFinger = nValue
                        Case 4
                            strTotPassword = nValue
                        Case 5
                            strTotSupLogs = nValue
                        Case 6
                            strTotRecord = nValue
                    End Select
                End If
            Next
            ' GetSerialNo_RealTime disables and re-enables the device itself. Once it returns, the
            ' device is already enabled again, and the EnableDevice at the end of this method runs
            ' a second time.
            strSerialNo = GetSerialNo_RealTime()
        End If
GoExit:
        ' Res still holds the outcome of the last device call, so a jump from any failed query
        ' returns False.
        If Not Res Then
            GetDeviceInfo_RealTime = False
        Else
            GetDeviceInfo_RealTime = True
        End If
        ' Re-enables on every path, including a failed disable.
        Res = RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, -1)
    End Function

    ''' <summary>
    ''' Returns the device serial number, or an empty string when disabling or reading fails. The
    ''' re-enable is sent in every case, even when disabling failed. GetDeviceInfo_RealTime calls
    ''' this while the device is already disabled.
    ''' </summary>
    Public Function GetSerialNo_RealTime() As String
        Dim strSerialNumber As String = ""
        Dim RetVal As Boolean

        RetVal = RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, 0)
        If RetVal Then
            RetVal = False
            RetVal = RealTimeFPclock.AxFPCLOCK.GetSerialNumber(intDeviceCode, strSerialNumber)
        End If
        RetVal = RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, -1)
        Return strSerialNumber

    End Function


    '/////////// Backup From RealTime To Database /////////////////
    Public Function Backup_RealTime(ByVal dbEnrollTble As DataTable, ByVal strDeviceId As String, Optional ByVal strDbType As String = "SQL") As DataTable
        ' Reads every enrolled user and finger from the device and appends one row per fingerprint
        ' template to dbEnrollTble. Each card is named from the employee list loaded from the
        ' database. It returns the same table it was given, or Nothing when the device cannot be
        ' disabled or the user list cannot be read. On Error Resume Next skips any failing
        ' statement, such as a missing column, and the loop carries on.
        On Error Resume Next

        Dim dbRow As DataRow
        Dim FP_Templete As Byte()                                    '// Fingerprint Data
        Dim Ds_Enrolls As DataSet
        Dim nBackupNumber As Integer
        Dim intDevId As Integer
        Dim Res As Boolean
        Dim PassWord As Integer                                      '// Password
        Dim Dev_Id As Integer                                        '// Device Id
        Dim Enroll_No As Integer                                     '// Enroll Number(Card No)
        Dim Finger_No As Integer                                     '// Finger Number
        Dim AdminLev As Integer                                      '// Admin Level
        Dim nErrCode As Integer                                      '// Error Code
        Dim strErrMessage As String = ""
        Dim tempData As Integer()
        Dim vtTempData As Object
        Dim Msbox As MsgBoxResult
        Dim EnrollName As String
        Dim blnEnrollSuccess As Boolean = False
        Dim bData As Boolean = True

        ' PassWord is passed to GetEnrollData. It starts at 0 here and is set back to 0 after each
        ' record, so one user's value is not carried into the next read.
        PassWord = 0
        intDevId = intDeviceCode

        Application.DoEvents()
        '--- Disable the device is for Com Communication
        If (Not RealTimeFPclock.AxFPCLOCK.EnableDevice(intDevId, 0)) Then Exit Function

        ' ReadAllUserID loads the device's user list, and GetAllUserID below then returns one
        ' entry per call until it returns False. On failure the error code is fetched and the
        ' device is re-enabled before leaving.
        If Not RealTimeFPclock.AxFPCLOCK.ReadAllUserID(intDevId) Then
            RealTimeFPclock.AxFPCLOCK.GetLastError(nErrCode)
            RealTimeFPclock.AxFPCLOCK.EnableDevice(intDevId, -1)
            Exit Function
        End If

        Ds_Enrolls = New DataSet
        ' Table 0 of this DataSet must have CardNo and "Employee Name" columns for the name lookup
        ' below.
        Using ObjBCLDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbType)
            Ds_Enrolls = ObjBCLDevice.GetDeviceEmployee(strDbType)
        End Using
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim blnProcessing As Boolean = False
        bData = True
        Dim dtBakDate As Date

        ' bData never changes inside the loop; the loop ends only when GetAllUserID has no further
        ' entry.
        While bData = True
            Dim nVal As Integer
            ' A fresh 355-Integer buffer is wrapped in a VariantWrapper for every record, so the
            ' control receives it as a by-reference array variant.
            tempData = New Integer(DATASIZE) {}
            vtTempData = New VariantWrapper(tempData)

            If Not RealTimeFPclock.AxFPCLOCK.GetAllUserID(intDevId, Enroll_No, Dev_Id, Finger_No, AdminLev, nBackupNumber) Then
                '--- Dealing with the error
                Exit While
            End If
            blnProcessing = True

            ' Finger numbers of 50 and above are skipped without reading a template and produce no
            ' row.
            If Finger_No >= 50 Then
                Continue While
            End If

            ' The device number fills both the machine argument and the enrolled-machine argument.
            ' The user's enroll number, finger and admin level come from the GetAllUserID call
            ' above.
            Res = RealTimeFPclock.AxFPCLOCK.GetEnrollData(intDevId, Enroll_No, intDevId, Finger_No, AdminLev, vtTempData, PassWord)

            ' Res is Boolean, so comparing it with 0 tests for False. A failed read adds no row
            ' and only records the error code.
            If Res = 0 Then
                blnEnrollSuccess = False
                strErrMessage = "GetEnrollData"
                RealTimeFPclock.AxFPCLOCK.GetLastError(nErrCode)
            Else

                ' The template comes back through vtTempData and is cast to an Integer array.
                tempData = DirectCast(vtTempData, Integer())
                Dim arrData As Byte()
                Dim ptr As IntPtr


                ' 355 Integers × 4 bytes = 1420 bytes, so this byte array matches the Integer
                ' template exactly. The copy passes through a temporary unmanaged block: Integers
                ' go in, bytes come out, and the block is freed straight after.
                arrData = New Byte(1419) {}

                ptr = System.Runtime.InteropServices.Marshal.AllocHGlobal(arrData.Length)
                System.Runtime.InteropServices.Marshal.Copy(tempData, 0, ptr, 355)
                System.Runtime.InteropServices.Marshal.Copy(ptr, arrData, 0, 1420)
                System.Runtime.InteropServices.Marshal.FreeHGlobal(ptr)

                ' Enroll_No 1024 becomes the filter CardNo='1024'. If nothing matches, the name is
                ' "NA". The filter stays set on the view after the loop.
                Ds_Enrolls.Tables(0).DefaultView.RowFilter = "CardNo='" & Enroll_No & "'"
                If Ds_Enrolls.Tables(0).DefaultView.ToTable().Rows.Count > 0 Then
                    EnrollName = Ds_Enrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("Employee Name").ToString
                Else
                    EnrollName = "NA"
                End If
                ' dbEnrollTble must carry every column set below. FP_Data_Binary receives the
                ' 1420-byte template that Restore_RealTime later sends back to a device.
                dbRow = dbEnrollTble.NewRow
                dbRow("Device_Id") = strDeviceId
                dbRow("Enroll_No") = Enroll_No
                dbRow("EnrollName") = EnrollName
                dbRow("Finger_No") = Finger_No
                dbRow("Privilige") = AdminLev
                dbRow("Password") = PassWord
                dbRow("FP_Data_Binary") = arrData
                ' Stores only today's date, at midnight.
                dbRow("Backup_Date") = New DateTime(Date.Today.Year, Date.Today.Month, Date.Today.Day)
                dbEnrollTble.Rows.Add(dbRow)
                ' Accepting each added row at once leaves the returned table with no pending
                ' additions.
                dbEnrollTble.AcceptChanges()
            End If
            PassWord = 0
            ' Application,Dispatchcommands for Windows Messaging
            Application.DoEvents()
        End While
        bData = False
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Application.DoEvents()
        RealTimeFPclock.AxFPCLOCK.EnableDevice(intDevId, -1)
        Return dbEnrollTble

    End Function

    ''' <summary>
    ''' Writes each row of dbEnrollTble to the device numbered intDevId with SetEnrollData and
    ''' copies every row that fails into Dt_Emp_Failed, which it returns. It returns Nothing when
    ''' the device cannot be disabled. An empty dbEnrollTble makes no enroll calls and returns
    ''' Dt_Emp_Failed as given.
    ''' </summary>
    Public Function Restore_RealTime(ByVal intDevId As Integer, ByVal strDeviceCategory As String, ByVal dbEnrollTble As DataTable, ByVal Dt_Emp_Failed As DataTable, Optional ByVal blnCloud As Boolean = False) As DataTable
        On Error Resume Next

        Dim Res As Boolean
        Dim dbRow As DataRow
        Dim tempData(DATASIZE) As Integer
        Dim PassWord As Integer             '// Password
        Dim Enroll_No As Integer            '// Enroll Number(Card No)
        Dim Finger_No As Integer            '// Finger Number
        Dim AdminLev As Integer             '// Admin Level
        Dim vtTempData As Object = 0
        Dim FP_Templete As Byte()           '// Fingerprint Data
        Dim nErrCode As Integer
        Dim strErrMessage As String
        Dim Msgbx As MsgBoxResult
        Dim blnEnrollSuccess As Boolean = False
        Dim bData As Boolean = True
        Dim Dev_Id As Integer

        intDevId = intDevId
        Application.DoEvents()

        '--- Disable the device is for Com Communication
        If Not (RealTimeFPclock.AxFPCLOCK.EnableDevice(intDevId, 0)) Then Exit Function


        blnEnrollSuccess = False
        bData = True

        Cursor.Current = Cursors.WaitCursor

        Dim i As Integer = 0
        Dim Count As Integer

        If dbEnrollTble.Rows.Count <> 0 Then
            For Each dbRow In dbEnrollTble.Rows
                ' With blnCloud set, the row's Device_Id column is not read and the passed device
                ' number is used instead.
                If blnCloud = True Then
                    Dev_Id = intDevId
                Else
                    Dev_Id = CInt(dbRow("Device_Id"))
                End If
                Enroll_No = CInt(dbRow("Enroll_No"))
                Finger_No = CInt(dbRow("Finger_No"))
                AdminLev = CInt(dbRow("Privilige"))
                PassWord = CInt(dbRow("Password"))
                ' FP_Data_Binary holds the byte template that Backup_RealTime stored.
                FP_Templete = CType(dbRow("FP_Data_Binary"), Byte())
                i += 1
                ' Finger numbers below 10 send the stored byte template. Finger numbers of 10 and
                ' above send the local tempData Integer array instead.
                If Finger_No < 10 Then
                    vtTempData = New VariantWrapper(FP_Templete)
                Else
                    vtTempData = New VariantWrapper(tempData)
                End If


                ' The columns read above mirror those Backup_RealTime writes: Enroll_No,
                ' Finger_No, Privilige and Password.
                Res = RealTimeFPclock.AxFPCLOCK.SetEnrollData(intDevId, Enroll_No, intDevId, Finger_No, AdminLev, vtTempData, PassWord)
                '---Error Correspond
                If Res = 0 Then
                    blnEnrollSuccess = False
                    strErrMessage = "SetEnrollData"
                    Dim Dr As DataRow
                    ' ItemArray copies values by position, so Dt_Emp_Failed needs the same column
                    ' layout as dbEnrollTble.
                    Dim arrValue As Object = dbRow.ItemArray()
                    Dr = Dt_Emp_Failed.NewRow()
                    Dr.ItemArray = arrValue
                    Dt_Emp_Failed.Rows.Add(Dr)
                    Dt_Emp_Failed.AcceptChanges()
                End If
                Application.DoEvents()
            Next
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        bData = False
        Application.DoEvents()
        ' Re-enables after all rows, whether they succeeded or failed.
        RealTimeFPclock.AxFPCLOCK.EnableDevice(intDevId, -1)
        Return Dt_Emp_Failed

    End Function

    '///////////////Clear Log Details//////////////
    Public Function ClearAttLog_RealTime() As Integer
        Dim blnPower As Integer
        Dim Res As Boolean
        Dim RecordNo As Integer


        ' Clears the attendance log and returns how many records it held, read from status 6 just
        ' before clearing. A result of 250 means 250 records were cleared. A result of 0 means the
        ' disable, the count or the clear failed, or the log was already empty.
        Res = RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, 0)
        If Not Res Then
            Return 0
        End If


        Res = RealTimeFPclock.AxFPCLOCK.GetDeviceStatus(intDeviceCode, 6, RecordNo)
        If Not Res Then
            RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, -1)
            Return 0
        End If
        ' Zeroing the count on a failed clear means any nonzero result implies the clear call
        ' succeeded.
        Res = RealTimeFPclock.AxFPCLOCK.EmptyGeneralLogData(intDeviceCode)
        If Not Res Then
            RecordNo = 0
        End If
        Res = RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, -1)
        Return RecordNo

    End Function

    ''' <summary>
    ''' Clears device data with ClearKeeperData and reports True only when the status 6 count read
    ''' beforehand was nonzero and the clear succeeded. A device whose count is already 0 gives
    ''' False even when ClearKeeperData succeeds.
    ''' </summary>
    Public Function EmptyDevice_RealTime() As Boolean
        Dim blnPower As Integer
        Dim Res As Boolean
        Dim RecordNo As Integer


        Res = RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, 0)
        If Not Res Then
            Return False
        End If


        Res = RealTimeFPclock.AxFPCLOCK.GetDeviceStatus(intDeviceCode, 6, RecordNo)
        If Not Res Then
            RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, -1)
            Return False
        End If
        Res = RealTimeFPclock.AxFPCLOCK.ClearKeeperData(intDeviceCode)

        If Not Res Then
            RecordNo = 0
        End If
        Res = RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, -1)
        ' IIf turns the count into a Boolean. For example, 120 records and a successful clear give
        ' True, while a failed clear zeroes RecordNo and gives False.
        Return IIf(RecordNo = 0, False, True)

    End Function

    '///////////////Clear EnrollLog Details//////////////
    Public Function EmptyEnrollLog_RealTime() As Boolean
        Dim blnPower As Integer
        Dim Res As Boolean
        Dim RecordNo As Integer

        ' Follows the same pattern as EmptyDevice_RealTime but calls EmptyEnrollData. Success is
        ' judged from the status 6 record count, so True needs that count to be nonzero and the
        ' clear to succeed. A failed disable exits with the default False.
        Res = RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, 0)
        If Not Res Then Exit Function

        Res = RealTimeFPclock.AxFPCLOCK.GetDeviceStatus(intDeviceCode, 6, RecordNo)
        If Not Res Then
            RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, -1)
            Return False
        End If
        Res = RealTimeFPclock.AxFPCLOCK.EmptyEnrollData(intDeviceCode)
        If Not Res Then
            RecordNo = 0
        End If

        Res = RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, -1)
        Return IIf(RecordNo = 0, False, True)

    End Function
    '/////////// Set Company Name //////////////
    Public Function SetCompanyName_RealTime(ByVal strCompanyNm As String) As Boolean
        ' Sends strCompanyNm to the device as the company name. Returns the SetCompanyName result,
        ' or False when the device cannot be disabled.
        Application.DoEvents()
        Dim Res As Boolean = RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, 0)
        If Not Res Then Exit Function
        ' Wrapping the string in a VariantWrapper makes the control receive it as a by-reference
        ' variant.
        Dim Company As Object = New VariantWrapper(strCompanyNm)
        Res = RealTimeFPclock.AxFPCLOCK.SetCompanyName(intDeviceCode, 1, Company)

        RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, -1)
        Return Res
    End Function


    '///////////////Get CompanyName////////////////////////
    Public Function GetCompany_RealTime() As String
        ' Returns the company name stored on the device, or an empty string when disabling or
        ' reading fails.
        Dim ResString As String = ""
        Try
            Dim result As Boolean
            result = RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, 0)
            If Not result Then Return ResString
            ' Starts as a by-reference variant over the empty string. The name is read back from
            ' strCompany only when GetCompanyName returns True.
            Dim strCompany As Object = New VariantWrapper(ResString)
            result = RealTimeFPclock.AxFPCLOCK.GetCompanyName(intDeviceCode, strCompany)
            If result Then ResString = Convert.ToString(strCompany)

            RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, -1)
            Return ResString
        Catch ex As Exception
            ' On an exception the error is shown, the device is re-enabled, and the result
            ' returned is still empty unless the read had already filled it.
            Call ShowErrorMessage(ex)
            RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, -1)
            Return ResString
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Walks the device's user list and adds one row to Ds_Permission table 0 for each card not yet
    ''' listed. Rows are filled from the employee master in dsEnrolls, or with placeholders for
    ''' unknown cards. Each user's template read goes into the pinned shared gTemplngEnrollData, and
    ''' only the success of that read decides whether the user is considered. Returns Ds_Permission,
    ''' or Nothing when the device cannot be disabled or the user list cannot be read.
    ''' </summary>
    Public Function GetAdmin_Secureye_Dataset(ByVal dsEnrolls As DataSet, Ds_Permission As DataSet) As DataSet
        Dim maxSize As Int32 = 1420
        Dim totalSize As Int32 = maxSize
        Dim Res As Boolean
        Dim drEmp As DataRow
        Dim PassWord As Integer             '// Password
        Dim Enroll_No As Integer            '// Enroll Number(Card No)
        Dim EMachine_No As Integer          '// Enrolled Device Number
        Dim Finger_No As Integer            '// Finger Number
        Dim AdminLev As Integer             '// Admin Level
        Dim Enable_Flag As Integer          '// Enable Flag
        Dim Dev_Id As Integer               '// Device Id
        Dim nErrCode As Integer             '// Error Code
        Dim blnEnrollSuccess As Boolean
        Dim strErrMessage As String = ""    '// Error Message
        Dim arrData As Byte()
        Dim ptr As IntPtr
        Dim gch As GCHandle
        Dim bData As Boolean

        On Error Resume Next

        ' Pinning fixes the array's address so the pointer taken below stays valid for the whole
        ' loop. Each exit path frees the handle.
        gch = GCHandle.Alloc(gTemplngEnrollData, GCHandleType.Pinned)

        ptr = gch.AddrOfPinnedObject()

        Dev_Id = intDeviceCode

        Application.DoEvents()
        '--- Disable the device is for Com Communication
        Res = RealTimeFPclock.AxFPCLOCK.EnableDevice(Dev_Id, 0)

        ' If not disable
        If Not Res Then
            gch.Free()
            Exit Function
        End If

        ' On failure the error code is fetched, the device re-enabled and the pin released before
        ' leaving.
        If Not RealTimeFPclock.AxFPCLOCK.ReadAllUserID(Dev_Id) Then
            RealTimeFPclock.AxFPCLOCK.GetLastError(nErrCode)
            RealTimeFPclock.AxFPCLOCK.EnableDevice(Dev_Id, -1)
            gch.Free()
            Exit Function
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        blnEnrollSuccess = False
        bData = True

        While bData = True
            If Not RealTimeFPclock.AxFPCLOCK.GetAllUserID(Dev_Id, Enroll_No, EMachine_No, Finger_No, AdminLev, Enable_Flag) Then
                '--- Dealing with the error
                Exit While
            End If
            blnEnrollSuccess = True
            ' Finger numbers of 50 and above are skipped before any template read.
            If Finger_No >= 50 Then Continue While
            ' Passes the pinned buffer's address as a 32-bit integer for the control to write the
            ' template into.
            Res = RealTimeFPclock.AxFPCLOCK.GetEnrollData(Dev_Id, Enroll_No, Dev_Id, Finger_No, AdminLev, ptr.ToInt32, PassWord)
            ' A failed read skips this user entirely by jumping to LOOP_END.
            If Res = 0 Then
                blnEnrollSuccess = False
                strErrMessage = "GetEnrollData"
                RealTimeFPclock.AxFPCLOCK.GetLastError(nErrCode)
                GoTo LOOP_END
            End If
            drEmp = Ds_Permission.Tables(0).NewRow
            '--- To check whether the Fingerprints is downloaded or not
            For Each drRow As DataRow In Ds_Permission.Tables(0).Rows
                If drRow.Item("card_no") = Enroll_No And Dev_Id = EMachine_No Then GoTo LOOP_END
            Next

            Dim EmployeeCode As String
            Dim CardNumber As String
            Dim EmployeeName As String
            Dim DevAdmin As String
            Dim Branch As String
            Dim EmployeeId As Integer


            ' Uses the same card lookup as Backup_RealTime. The first matching employee supplies
            ' code, name, role and branch.
            dsEnrolls.Tables(0).DefaultView.RowFilter = "CardNo='" & Enroll_No & "'"
            If dsEnrolls.Tables(0).DefaultView.ToTable().Rows.Count > 0 Then
                EmployeeId = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("employee_id")
                EmployeeCode = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("Employee Code").ToString
                CardNumber = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("CardNo").ToString
                EmployeeName = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("Employee Name").ToString
                DevAdmin = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("dev_admin").ToString
                Branch = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("Branch").ToString
                drEmp("chk") = 0
                drEmp("Employee_Code") = EmployeeCode
                drEmp("Name") = EmployeeName
                drEmp("card_no") = CardNumber
                drEmp("Location") = Branch
                ' A nonzero device privilege always shows as ADMIN; otherwise the master's
                ' dev_admin value is kept.
                If AdminLev > 0 Then
                    drEmp("dev_admin") = "ADMIN"
                Else
                    drEmp("dev_admin") = DevAdmin
                End If
            Else
                ' Unknown cards use the card number as Employee_Code, "NA" for name and location,
                ' and USER unless the device marks them as admin.
                EmployeeId = 0
                EmployeeCode = "0"
                CardNumber = Enroll_No.ToString
                EmployeeName = "NA"
                drEmp("chk") = 0
                drEmp("Employee_Code") = CardNumber
                drEmp("Name") = EmployeeName
                drEmp("card_no") = CardNumber
                drEmp("Location") = "NA"
                If AdminLev > 0 Then
                    drEmp("dev_admin") = "ADMIN"
                Else
                    drEmp("dev_admin") = "USER"
                End If
            End If


            Ds_Permission.Tables(0).Rows.Add(drEmp)
            ' AcceptChanges on the whole DataSet marks this row, and any pending changes in other
            ' tables, as unchanged.
            Ds_Permission.AcceptChanges()
LOOP_END:
            Application.DoEvents()
        End While
        gch.Free()
        bData = False
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Application.DoEvents()
        RealTimeFPclock.AxFPCLOCK.EnableDevice(Dev_Id, -1)
        Return Ds_Permission
    End Function


    '///////////////Download Emplooyee Details from the device///////////////
    Public Function GetAdmin_RealTime(ByVal dsEnrolls As DataSet, Ds_Permission As DataSet) As DataSet
        ' Performs the same steps as GetAdmin_Secureye_Dataset: same pinned shared buffer, same
        ' skip of fingers 50 and above, same duplicate test, and same ADMIN/USER rules, returning
        ' Ds_Permission or Nothing on the same failures.
        Dim maxSize As Int32 = 1420
        Dim totalSize As Int32 = maxSize
        Dim Res As Boolean
        Dim drEmp As DataRow
        Dim PassWord As Integer             '// Password
        Dim Enroll_No As Integer            '// Enroll Number(Card No)
        Dim EMachine_No As Integer          '// Enrolled Device Number
        Dim Finger_No As Integer            '// Finger Number
        Dim AdminLev As Integer             '// Admin Level
        Dim Enable_Flag As Integer          '// Enable Flag
        Dim Dev_Id As Integer               '// Device Id
        Dim nErrCode As Integer             '// Error Code
        Dim blnEnrollSuccess As Boolean
        Dim strErrMessage As String = ""    '// Error Message
        Dim arrData As Byte()
        Dim ptr As IntPtr
        Dim gch As GCHandle
        Dim bData As Boolean

        On Error Resume Next

        ' The shared gTemplngEnrollData is pinned so the address handed to GetEnrollData stays
        ' fixed for the whole loop.
        gch = GCHandle.Alloc(gTemplngEnrollData, GCHandleType.Pinned)


        '--- Storing the value to a pointer
        ptr = gch.AddrOfPinnedObject()


        Dev_Id = intDeviceCode

        Application.DoEvents()
        '--- Disable the device is for Com Communication
        Res = RealTimeFPclock.AxFPCLOCK.EnableDevice(Dev_Id, 0)

        ' If not disable
        If Not Res Then
            gch.Free()
            Exit Function
        End If

        If Not RealTimeFPclock.AxFPCLOCK.ReadAllUserID(Dev_Id) Then
            RealTimeFPclock.AxFPCLOCK.GetLastError(nErrCode)
            RealTimeFPclock.AxFPCLOCK.EnableDevice(Dev_Id, -1)
            gch.Free()
            Exit Function
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        blnEnrollSuccess = False
        bData = True

        While bData = True
            If Not RealTimeFPclock.AxFPCLOCK.GetAllUserID(Dev_Id, Enroll_No, EMachine_No, Finger_No, AdminLev, Enable_Flag) Then
                '--- Dealing with the error
                Exit While
            End If
            blnEnrollSuccess = True
            If Finger_No >= 50 Then Continue While
            ' The template lands in the pinned shared buffer. Only Res is used afterwards, to
            ' decide whether the user is listed.
            Res = RealTimeFPclock.AxFPCLOCK.GetEnrollData(Dev_Id, Enroll_No, Dev_Id, Finger_No, AdminLev, ptr.ToInt32, PassWord)
            If Res = 0 Then
                blnEnrollSuccess = False
                strErrMessage = "GetEnrollData"
                RealTimeFPclock.AxFPCLOCK.GetLastError(nErrCode)
                GoTo LOOP_END
            End If
            drEmp = Ds_Permission.Tables(0).NewRow
            '--- To check whether the Fingerprints is downloaded or not
            For Each drRow As DataRow In Ds_Permission.Tables(0).Rows
                ' Skips a card already listed when the device's enrolled machine number equals
                ' intDeviceCode, so several fingers of one user give a single row.
                If drRow.Item("card_no") = Enroll_No And Dev_Id = EMachine_No Then GoTo LOOP_END
            Next

            Dim EmployeeCode As String
            Dim CardNumber As String
            Dim EmployeeName As String
            Dim DevAdmin As String
            Dim Branch As String
            Dim EmployeeId As Integer


            ' DefaultView's filter stays on the last card after the loop ends.
            dsEnrolls.Tables(0).DefaultView.RowFilter = "CardNo='" & Enroll_No & "'"
            If dsEnrolls.Tables(0).DefaultView.ToTable().Rows.Count > 0 Then
                EmployeeId = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("employee_id")
                EmployeeCode = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("Employee Code").ToString
                CardNumber = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("CardNo").ToString
                EmployeeName = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("Employee Name").ToString
                DevAdmin = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("dev_admin").ToString
                Branch = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("Branch").ToString
                drEmp("chk") = 0
                drEmp("Employee_Code") = EmployeeCode
                drEmp("Name") = EmployeeName
                drEmp("card_no") = CardNumber
                drEmp("Location") = Branch
                If AdminLev > 0 Then
                    drEmp("dev_admin") = "ADMIN"
                Else
                    drEmp("dev_admin") = DevAdmin
                End If
            Else
                EmployeeId = 0
                EmployeeCode = "0"
                CardNumber = Enroll_No.ToString
                EmployeeName = "NA"
                drEmp("chk") = 0
                drEmp("Employee_Code") = CardNumber
                drEmp("Name") = EmployeeName
                drEmp("card_no") = CardNumber
                drEmp("Location") = "NA"
                If AdminLev > 0 Then
                    drEmp("dev_admin") = "ADMIN"
                Else
                    drEmp("dev_admin") = "USER"
                End If


            End If


            Ds_Permission.Tables(0).Rows.Add(drEmp)
            Ds_Permission.AcceptChanges()
LOOP_END:
            Application.DoEvents()
        End While
        ' The pin is released only after the last GetEnrollData that could write to the buffer.
        gch.Free()
        bData = False
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Application.DoEvents()
        RealTimeFPclock.AxFPCLOCK.EnableDevice(Dev_Id, -1)
        Return Ds_Permission

    End Function

    '/////////// Set User(Employee Name) //////////////////
    Public Function SetName_RealTime(DtEnrolls As DataTable, Dt_Emp_Failed As DataTable) As DataTable
        ' Sends each employee's name to the device, keyed by the cardno column. Returns
        ' Dt_Emp_Failed holding a copy of every row whose SetUserName call failed. Unlike most
        ' methods here, the result of disabling the device is not checked, so names are attempted
        ' even if that call fails.
        On Error Resume Next
        Dim Res As Boolean
        Dim strName As String
        Dim CardNo As String
        Dim i As Integer
        Dim DrNew As DataRow
        Dim DrOri As DataRow
        Dim itemAry As Object


        RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, 0)

        Dim intSucessStart As Integer = 0

        For i = intSucessStart To DtEnrolls.Rows.Count - 1
            ' DtEnrolls needs "cardno" and "Employee Name" columns. Under On Error Resume Next, a
            ' value that fails to convert skips its statement, and the variable keeps the previous
            ' row's value.
            CardNo = DtEnrolls.Rows(i).Item("cardno")
            strName = DtEnrolls.Rows(i).Item("Employee Name")

            Dim strTempName As Object = strName

            ' The name is passed as an Object so the control can take it as a variant, and the
            ' device number fills both device arguments.
            Res = RealTimeFPclock.AxFPCLOCK.SetUserName(0, intDeviceCode, CardNo, intDeviceCode, strTempName)

            strName = strTempName
            Dim blnResult As String = Res
            If blnResult Then
            Else
                ' Failed rows are copied by position, so Dt_Emp_Failed needs the same column
                ' layout as DtEnrolls.
                DrNew = Dt_Emp_Failed.NewRow
                DrOri = DtEnrolls.Rows(i)
                itemAry = DrOri.ItemArray
                DrNew.ItemArray = itemAry
                Dt_Emp_Failed.Rows.Add(DrNew)
            End If
        Next

        Res = RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, -1)
        Return Dt_Emp_Failed

    End Function

    '/////////// Set Employee Admin /////////////////////
    Public Function SetAdmin_RealTime(ByVal intAdmin As Integer, ByVal Dt_Permission As DataTable, ByVal Dt_Emp_Failed As DataTable, Optional ByVal strDatabaseType As String = "SQL")
        ' Sets the device privilege of each card in Dt_Permission to intAdmin. For each success it
        ' updates dev_admin in the employees table to ADMIN when intAdmin is 1 and to USER for any
        ' other value. Failed rows are copied into Dt_Emp_Failed for the caller to read
        ' afterwards; the function itself never assigns a return value.
        On Error Resume Next

        Dim Res As Boolean
        Dim Enroll_No As Integer            '// Enroll Number(Card No)
        Dim Finger_No As Integer            '// Finger Number
        Dim i As Integer
        Dim SetAdminNo As Integer


        Application.DoEvents()
        Res = RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, 0)
        ' When disabling fails no privilege changes, but the re-enable at GoExit is still sent.
        If Not Res Then GoTo GoExit


        Dim intSucessStart As Integer = 0

        Dim DrNew As DataRow
        Dim DrOri As DataRow
        Dim itemAry As Object

        For i = intSucessStart To Dt_Permission.Rows.Count - 1
            ' card_no must convert to Integer, and finger number 0 is always used for the
            ' privilege change.
            Enroll_No = CType(Dt_Permission.Rows(i).Item("card_no"), Integer)
            Finger_No = 0
            Res = RealTimeFPclock.AxFPCLOCK.ModifyPrivilege(intDeviceCode, Enroll_No, intDeviceCode, Finger_No, intAdmin)
            If Res Then
                ' SetAdminNo counts successful changes.
                SetAdminNo = SetAdminNo + 1
                ' A database object is created for each successful card and disposed by Using
                ' right after its update statement is passed to BCLDevice.DeleteBackup.
                Using ObjBCLDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                    If intAdmin = 1 Then
                        ObjBCLDevice.DeleteBackup("Update employees set dev_admin='ADMIN' where CARD_NO='" & Enroll_No & "' ", strDatabaseType)
                    Else
                        ObjBCLDevice.DeleteBackup("Update employees set dev_admin='USER' where CARD_NO='" & Enroll_No & "' ", strDatabaseType)
                    End If
                End Using
            Else
                ' Copies by position, so Dt_Emp_Failed needs the same column layout as
                ' Dt_Permission.
                DrNew = Dt_Emp_Failed.NewRow
                DrOri = Dt_Permission.Rows(i)
                itemAry = DrOri.ItemArray
                DrNew.ItemArray = itemAry
                Dt_Emp_Failed.Rows.Add(DrNew)
            End If
        Next
GoExit:
        Res = RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, -1)

    End Function

    '/////////// Delete Enroll Data //////////////
    Public Function DeleteEmployee_RealTime(ByVal dbEnrollTble As DataTable, ByVal Dt_Emp_Failed As DataTable) As DataTable
        ' Deletes each enroll-number/finger pair listed in dbEnrollTble from the device and
        ' returns Dt_Emp_Failed with copies of the rows that failed. If the device cannot be
        ' disabled it returns dbEnrollTble itself, so the caller then receives the input table
        ' rather than a failure table.
        On Error Resume Next
        Dim Res As Boolean
        Dim Enroll_No As Integer
        Dim Finger_No As Integer
        Dim i As Integer


        Res = RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, 0)
        If Not Res Then Return dbEnrollTble

        For i = 0 To dbEnrollTble.Rows.Count - 1
            Enroll_No = dbEnrollTble.Rows(i).Item("Enroll_No")
            Finger_No = dbEnrollTble.Rows(i).Item("Finger_No")
            ' Each row addresses one finger of one user by its Enroll_No and Finger_No.
            Res = RealTimeFPclock.AxFPCLOCK.DeleteEnrollData(intDeviceCode, Enroll_No, intDeviceCode, Finger_No)
            If Not Res Then
                Dim Dr_New As DataRow = Dt_Emp_Failed.NewRow
                Dim Dr_Old As DataRow = dbEnrollTble.Rows(i)
                Dim arrValue As Object = Dr_Old.ItemArray()
                Dr_New.ItemArray = arrValue
                Dt_Emp_Failed.Rows.Add(Dr_New)
            End If
        Next

        Res = RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, -1)
        Return Dt_Emp_Failed

    End Function


    '/////////// Download AttendaceLog From RealTime device to Database /////////////////
    Public Function PunchDownload_RealTime(ByVal strDevCode As String, ByVal strDevDirection As String, ByVal strDevSrGot As String, ByVal blnNewRec As Boolean, ByVal dtFrom As Date, ByVal dtTo As Date, ByRef Ds_GridRec As DataSet, ByVal Ds_Emp As DataSet, ByVal strCategoryNm As String, ByRef intLogCount As Integer, ByRef LabelTotal As Label) As Integer

        ' Reads punch logs and adds one Emp_Punch row and one Tbl_Punch row for each punch dated
        ' within dtFrom..dtTo. blnNewRec chooses new records only (all of them) or the whole log. Returns the
        ' count added by this call, while intLogCount keeps adding up across calls and is shown in
        ' LabelTotal.
        Dim i As Integer, ACUint As Integer '// For looping

        Dim DevPunchTime As Date                                     '// Dev1 Date & Time
        Dim IsoInTime As DateTime                                    '// IsoDate
        Dim LogTime As DateTime                                     '// Date Format
        Dim RealDate As DateTime
        Dim Dev_id As Integer                                        '// Device ID
        Dim Enroll_No As Integer                                     '// Enroll Number(Card No)
        Dim Ver_mode As Integer                                      '// Varification mode
        Dim InOut_mode As Integer                                    '// In-Out
        Dim Year As Integer                                          '// Year
        Dim Month As Integer                                         '// Month
        Dim Day As Integer                                           '// Day
        Dim Hour As Integer                                          '// Hour
        Dim Minute As Integer                                        '// Minute
        Dim Second As Integer                                        '// Second
        Dim dwWorkcode As Integer                                    '// Workcode
        Dim Res As Boolean                                           '// Boolean Condition
        Dim nErrCode As Integer                                      '// Error Code
        Dim blnPower As Integer
        Dim ADMin As Integer
        Dim buf As Integer
        Dim ID As Integer
        Dim i_nLggCnt As Integer
        Dim intLog As Integer
        Dim intPunchDown As Integer

        Dim StrDTakenFor As String
        Dim StrDTakenTime As String
        Dim strEmployeeCode As String
        Dim strCardNo As String
        Dim strEMployeeName As String
        Dim intDeviceLocation As Integer
        Dim strDeviceDirection As String
        Dim strVerification As String
        Dim strReason As String = String.Empty
        Dim strStatus As String
        Dim strAntiPass As String
        Dim strSerialNumber As String

        Dim strShortLogTime As String = String.Empty
        Dim strShortLogDtae As String = String.Empty
        Dim strAttMonth As String = String.Empty
        Dim strApprovedUser As String

        Dim dtStartDate As Date = Nothing
        Dim dtEndDate As Date = Nothing

        Dim strBranchNm As String
        Dim strDepartment As String
        Dim strEmpajob As String


        buf = 64 * 1024


        Dim Empimage() As Byte
        Dim strEmployeeCodeRealTime As String
        Dim strEMployeeNameRealTime As String
        Dim strBranchRealTime As String
        Dim intempId As Integer
        Dim c_Id As Integer
        Dim s_Day As Integer
        Dim shiftid As Integer

        ' 1024 - 1 is the upper bound, so Empimage holds 1024 bytes, and this same array is stored
        ' as Punch_Img in every punch row.
        ReDim Empimage(1024 - 1)
        Dim drEmpRec As DataRow
        Dim drPunchRec As DataRow

        Try
            '---- Since there's only one device exist, so this will try to take the main form's Device_Code
            Dev_id = intDeviceCode : ACUint = intDeviceCode : ID = intDeviceCode
            Application.DoEvents()

            ' A failed disable jumps straight to ConnClose and returns 0 without calling
            ' AcceptChanges.
            Res = RealTimeFPclock.AxFPCLOCK.EnableDevice(Dev_id, 0)
            If Not Res Then GoTo ConnClose


            ' The serial number is written into every punch row as dev_sno, or "NA" if it cannot
            ' be read.
            Res = RealTimeFPclock.AxFPCLOCK.GetSerialNumber(Dev_id, strSerialNumber)
            If Not Res Then strSerialNumber = "NA"
            RealTimeFPclock.AxFPCLOCK.ReadMark = True
            ' blnNewRec picks the ReadGeneralLogData/GetGeneralLogData pair; otherwise
            ' ReadAllGLogData/GetAllGLogData read the whole log. The loop makes the same choice,
            ' so the read and fetch calls always come from one pair.
            If blnNewRec Then
                Res = RealTimeFPclock.AxFPCLOCK.ReadGeneralLogData(Dev_id)
            Else
                Res = RealTimeFPclock.AxFPCLOCK.ReadAllGLogData(Dev_id)
            End If
            If Not Res Then GoTo ConnClose
            If Res Then
                i_nLggCnt = 0
                Application.DoEvents()
                '---- Getting the generalLogData form ResponseEvent 
                While True
                    If blnNewRec Then
                        ' The loop stops at the first fetch that returns False. The code treats
                        ' the value returned in InOut_mode as the card number and as FormString's
                        ' table selector, and Ver_mode as the status code.
                        Res = RealTimeFPclock.AxFPCLOCK.GetGeneralLogData(Dev_id, ACUint, InOut_mode, ID, Ver_mode, Year, Month, Day, Hour, Minute)
                    Else
                        Res = RealTimeFPclock.AxFPCLOCK.GetAllGLogData(Dev_id, ACUint, InOut_mode, ID, Ver_mode, Year, Month, Day, Hour, Minute)
                    End If
                    If Not Res Then Exit While
                    '----Collecting the Time from devices and converting as ShortDate [yyyy/MM/dd]
                    StrDTakenTime = Year & "/" & String.Format(Month, "0#") & "/" & String.Format(Day, "0#") & " " & String.Format(Hour, "0#") & ":" & String.Format(Minute, "0#")
                    ' strAttMonth is the punch's year and month with day 1, and it is stored as
                    ' Punch_month.
                    strAttMonth = Year & "/" & String.Format(Month, "0#") & "/" & String.Format(1, "0#")
                    Dim strTempAttDate As String = Year & "/" & String.Format(Month, "0#") & "/" & String.Format(Day, "0#")
                    '------If count the date range (not for a new-only download, which takes every new record)
                    If blnNewRec Or (dtFrom <= CDate(strTempAttDate) And CDate(strTempAttDate) <= dtTo) Then
                        ' The date check above includes both ends by calendar day. The punch date
                        ' has no time, so a dtTo at any time on the last day still admits that
                        ' day, while a dtFrom later than midnight excludes punches on its own day.
                        ' VB's Or evaluates both sides, so CDate runs even for new-only downloads,
                        ' and an unparsable date ends the download through the Catch.
                        drEmpRec = Ds_GridRec.Tables("Emp_Punch").NewRow()
                        drPunchRec = Ds_GridRec.Tables("Tbl_Punch").NewRow()

                        ' A nonzero InOut_mode selects FormString's verification names, and zero
                        ' selects the Closed/Opened set.
                        strStatus = FormString(Ver_mode, InOut_mode)

                        strVerification = "NA"
                        intPunchDown = 0

                        'To download record
                        Ds_Emp.Tables("EmpMst").DefaultView.RowFilter = "CardNo='" & InOut_mode & "'"
                        ' EmpMst needs the columns employee_id, Employee Code, CardNo, Employee
                        ' Name, Branch, Department, Designation, comp_id, start_day and shift_id,
                        ' and the first matching row is used.
                        If Ds_Emp.Tables("EmpMst").DefaultView.ToTable().Rows.Count > 0 Then
                            intempId = Ds_Emp.Tables("EmpMst").DefaultView.ToTable().Rows(0).Item("employee_id")
                            strEmployeeCode = Ds_Emp.Tables("EmpMst").DefaultView.ToTable().Rows(0).Item("Employee Code").ToString
                            strCardNo = Ds_Emp.Tables("EmpMst").DefaultView.ToTable().Rows(0).Item("CardNo").ToString
                            strEMployeeName = Ds_Emp.Tables("EmpMst").DefaultView.ToTable().Rows(0).Item("Employee Name").ToString
                            strDeviceDirection = Ds_Emp.Tables("EmpMst").DefaultView.ToTable().Rows(0).Item("Branch").ToString
                            strBranchNm = Ds_Emp.Tables("EmpMst").DefaultView.ToTable().Rows(0).Item("Department").ToString
                            strEmpajob = Ds_Emp.Tables("EmpMst").DefaultView.ToTable().Rows(0).Item("Designation").ToString
                            c_Id = Ds_Emp.Tables("EmpMst").DefaultView.ToTable().Rows(0).Item("comp_id")
                            s_Day = Ds_Emp.Tables("EmpMst").DefaultView.ToTable().Rows(0).Item("start_day")
                            shiftid = Ds_Emp.Tables("EmpMst").DefaultView.ToTable().Rows(0).Item("shift_id")
                            drEmpRec("Employee_Code") = strEmployeeCode
                            drEmpRec("Card_No") = strCardNo
                            drEmpRec("Employee_Name") = strEMployeeName
                            drEmpRec("Branch") = strDeviceDirection
                            drEmpRec("Department") = strBranchNm
                            drEmpRec("Designation") = strEmpajob

                            drEmpRec("Punch_Time") = CDate(StrDTakenTime)
                            drEmpRec("employee_id") = intempId

                            '---find startdate and end date of punch record
                            ' A start_day past the punch month's last day falls on that last
                            ' day. A value of 0 makes New Date throw, and the Catch ends the
                            ' whole download with the count so far.
                            s_Day = Math.Min(s_Day, Date.DaysInMonth(CDate(StrDTakenTime).Year, CDate(StrDTakenTime).Month))
                            ' With start_day 26, a punch on the 10th falls before it, so the
                            ' period starts on the 26th of the previous month. A punch on the 28th
                            ' starts the period on the 26th of its own month.
                            If CDate(StrDTakenTime).Day < s_Day Then
                                Dim dtTempStartDate As Date = New Date(CDate(StrDTakenTime).Year, CDate(StrDTakenTime).Month, s_Day)
                                'end date should be start date of new month -1(previous month date) 
                                dtStartDate = dtTempStartDate.AddMonths(-1)
                            Else
                                Dim dtTempStartDate As Date = New Date(CDate(StrDTakenTime).Year, CDate(StrDTakenTime).Month, s_Day)
                                'end date should be start date of new month Or previous month date
                                dtStartDate = dtTempStartDate
                            End If
                            ' The period ends the day before the next start, e.g. the 26th of one
                            ' month to the 25th of the next. With start_day 1 it runs from the
                            ' first to the last day of the punch's month.
                            dtEndDate = dtStartDate.AddMonths(+1).AddDays(-1)  'end date for the end of the month

                            drEmpRec("dt_start") = dtStartDate
                            drEmpRec("dt_end") = dtEndDate


                            drPunchRec("Punch_month") = strAttMonth
                            drPunchRec("Emp_id") = intempId
                            drPunchRec("Card_Number") = strCardNo
                            ' Download time comes from GetISODateTime, while Att_PunchRecDate,
                            ' Punch_RawDate and Punch_Time all hold the device time.
                            drPunchRec("Att_PunchDownDate") = GetISODateTime()

                            drPunchRec("Att_PunchRecDate") = CDate(StrDTakenTime)
                            drPunchRec("Dev_Id") = strDevCode
                            drPunchRec("Dev_Location") = intDeviceLocation
                            drPunchRec("Dev_Direction") = strDevDirection
                            drPunchRec("Punch_RawDate") = CDate(StrDTakenTime)
                            drPunchRec("Dev_Verify") = strStatus
                            drPunchRec("Punch_Tag") = "Device"
                            drPunchRec("Aprved_Tag") = "D"
                            drPunchRec("Apl_userid") = 0
                            drPunchRec("comp_id") = c_Id
                            drPunchRec("Punch_Img") = Empimage
                            drPunchRec("remarks") = ""
                            drPunchRec("tran_id") = 0
                            drPunchRec("shift_id") = shiftid
                            drPunchRec("dev_sno") = strSerialNumber
                            drPunchRec("att_status") = strVerification
                            drPunchRec("antipass") = strAntiPass

                        Else

                            ' Unknown cards get "Not Found", zero ids, and no dt_start or dt_end
                            ' values.
                            drEmpRec("Employee_Code") = "Not Found"
                            drEmpRec("Card_No") = Convert.ToString(InOut_mode)
                            drEmpRec("Employee_Name") = "NA"
                            drEmpRec("Branch") = "NA"
                            drEmpRec("Department") = "NA"
                            drEmpRec("Designation") = "NA"

                            drEmpRec("Punch_Time") = CDate(StrDTakenTime)

                            drPunchRec("Punch_month") = strAttMonth
                            drPunchRec("Emp_id") = 0
                            drPunchRec("Card_Number") = Convert.ToString(InOut_mode)
                            drPunchRec("Att_PunchDownDate") = GetISODateTime()

                            drPunchRec("Att_PunchRecDate") = CDate(StrDTakenTime)
                            drPunchRec("Dev_Id") = strDevCode
                            drPunchRec("Dev_Location") = intDeviceLocation
                            drPunchRec("Dev_Direction") = strDevDirection
                            drPunchRec("Punch_RawDate") = CDate(StrDTakenTime)
                            drPunchRec("Dev_Verify") = strStatus
                            drPunchRec("Punch_Tag") = "Device"
                            drPunchRec("Aprved_Tag") = "D"
                            drPunchRec("Apl_userid") = 0
                            drPunchRec("comp_id") = 0
                            drPunchRec("Punch_Img") = Empimage
                            drPunchRec("remarks") = ""
                            drPunchRec("tran_id") = 0
                            drPunchRec("shift_id") = 0
                            drPunchRec("dev_sno") = strSerialNumber
                            drPunchRec("att_status") = strVerification
                            drPunchRec("antipass") = strAntiPass

                        End If

                        ' i_nLggCnt counts only this call's accepted punches and becomes the
                        ' return value. intLogCount is the caller's running total shown in
                        ' LabelTotal.
                        i_nLggCnt += 1
                        intLogCount += 1
                        LabelTotal.Text = "Total : " & intLogCount
                        LabelTotal.Refresh()
                        Application.DoEvents()

                        ' Both rows are added together, so Emp_Punch and Tbl_Punch stay in step
                        ' row for row.
                        Ds_GridRec.Tables("Emp_Punch").Rows.Add(drEmpRec)
                        Ds_GridRec.Tables("Tbl_Punch").Rows.Add(drPunchRec)
                    End If
                End While
            End If
            ' Reached only after the log loop finishes. On the exception path this is skipped, so
            ' rows added before an exception stay as pending additions.
            Ds_GridRec.AcceptChanges()
ConnClose:
            ' Reached on normal completion and after a failed disable or failed read, and returns
            ' the count added by this call.
            Res = RealTimeFPclock.AxFPCLOCK.EnableDevice(Dev_id, -1)
            Application.DoEvents()
            PunchDownload_RealTime = i_nLggCnt
        Catch ex As Exception
            ' After an exception the device is re-enabled and the count reached so far is
            ' returned.
            RealTimeFPclock.AxFPCLOCK.EnableDevice(Dev_id, -1)
            ShowErrorMessage(ex)
            PunchDownload_RealTime = i_nLggCnt
        End Try


    End Function

    '///////////////Download Emplooyee Details from the device///////////////
    Public Function DownloadEmployee_RealTime(ByVal dsEnrollTble As DataSet, ByVal strCategoryNm As String, ByRef intDownloadRec As Integer) As DataSet
        ' Adds one Emp_Punch row for each enroll number on the device not yet present by Card_No,
        ' using the device's user name as First_Name, and increments intDownloadRec for each.
        ' Returns dsEnrollTble, or Nothing when the device cannot be disabled or the user list
        ' cannot be read.
        On Error Resume Next
        Dim EmpFingerPrint() As Byte
        Dim Res As Boolean
        Dim devId As Integer
        Dim EmpImage(1023) As Byte
        Dim UserName As String
        Dim PassWord As Integer             '// Password
        Dim Enroll_No As Integer            '// Enroll Number(Card No)
        Dim Finger_No As Integer            '// Finger Number
        Dim AdminLev As Integer             '// Admin Level
        Dim Dev_Id As Integer               '// Device Id
        Dim nErrCode As Integer             '// Error Code
        Dim blnEnrollSuccess As Boolean     '// True || False
        Dim strErrMessage As String = ""    '// Error Message
        Dim Status As Integer         '// Status [Backup To Machine]
        Dim xErrCount As Integer = 0
        Dim blnUnSaveEnroll As Boolean = False
        Dim b_True As Boolean
        Dim drEmpRec As DataRow
        Dim dr As DataRow


        devId = intDeviceCode
        UserName = ""


        '--- Disable the device is for Com Communication
        b_True = RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, 0)
        If Not b_True Then Exit Function

        Application.DoEvents()

        ' On failure the error code is fetched and the device re-enabled before leaving.
        b_True = RealTimeFPclock.AxFPCLOCK.ReadAllUserID(intDeviceCode)
        If b_True Then
        Else
            RealTimeFPclock.AxFPCLOCK.GetLastError(nErrCode)
            RealTimeFPclock.AxFPCLOCK.EnableDevice(intDeviceCode, -1)
            Exit Function
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim vbSelect As MsgBoxResult

        blnEnrollSuccess = False
        Dim blnLoopStart As Boolean = False
        Dim bTrue As Boolean = False

        ' GetAllUserID returns one user-finger entry per call. A card with several fingers gets
        ' one row, because its later entries find the row added for the first.
        While (RealTimeFPclock.AxFPCLOCK.GetAllUserID(intDeviceCode, Enroll_No, Dev_Id, Finger_No, AdminLev, PassWord))

            blnLoopStart = True

            dsEnrollTble.Tables("Emp_Punch").DefaultView.RowFilter = "Card_No='" & Enroll_No & "'"
            If dsEnrollTble.Tables("Emp_Punch").DefaultView.ToTable().Rows.Count > 0 Then
                ' The filter is cleared in both branches, so the view is left unfiltered whether
                ' or not the card was found.
                dsEnrollTble.Tables("Emp_Punch").DefaultView.RowFilter = ""
            Else
                dsEnrollTble.Tables("Emp_Punch").DefaultView.RowFilter = ""
                Dim tempEnrollName As Object = New VariantWrapper(UserName)
                Dim tempEnrollno As Object = New Object

                ' The variant passed to GetUserName starts with the previous user's name. Only a
                ' True result replaces UserName; otherwise it is reset to empty.
                tempEnrollno = UserName
                '--- Gettingthe user name by using GetUserName Function from SDK
                bTrue = RealTimeFPclock.AxFPCLOCK.GetUserName(0, intDeviceCode, Enroll_No, intDeviceCode, tempEnrollno)
                '--- If GetUserName is true then write UserName
                If bTrue = True Then
                    UserName = tempEnrollno
                Else
                    UserName = ""
                End If

                drEmpRec = dsEnrollTble.Tables("Emp_Punch").NewRow
                ' The card number doubles as Employee_Code, and EmpImage is the same 1024-byte
                ' array for every row.
                drEmpRec("Employee_Code") = Convert.ToString(Enroll_No)
                drEmpRec("Card_No") = Convert.ToString(Enroll_No)

                drEmpRec("First_Name") = UserName
                drEmpRec("Last_Name") = ""
                drEmpRec("Emp_Img") = EmpImage
                Application.DoEvents()
                ' intDownloadRec is ByRef, so the caller's count keeps growing across calls.
                intDownloadRec += 1
                dsEnrollTble.Tables("Emp_Punch").Rows.Add(drEmpRec)
                dsEnrollTble.Tables("Emp_Punch").AcceptChanges()
            End If
            Application.DoEvents()
        End While
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Application.DoEvents()
        ' Re-enables using devId, the copy of intDeviceCode taken at the start.
        RealTimeFPclock.AxFPCLOCK.EnableDevice(devId, -1)
        Return dsEnrollTble

    End Function
#End Region


End Module
