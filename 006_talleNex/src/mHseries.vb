' Drives a biometric attendance terminal through the H_Bio wrapper. It opens a session over USB,
' network or serial port, reads and sets the clock, and reads counters and the serial number. It
' also clears users and logs, backs enrolments up to a DataTable and restores them, changes admin
' rights and names, deletes users, and downloads punch records into grid datasets. Apart from
' Connect_HSeries, the routines take no device address and call H_Bio directly, so they rely on a
' session opened beforehand. Backup_Hseries writes the same Device_Id, Enroll_No, Finger_No,
' Privilige, Password and FP_Data_Binary columns that Restore_Hseries reads back. Most routines
' treat a device status of 0 as success, and several copy rows that fail into a caller-supplied
' table.
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports BCLWorkforce
Imports System.Text
Imports Oracle.DataAccess.Client


Module mHseries
    ''' <summary>
    ''' Opens a session by communication type, matched case-insensitively against USB, NETWORK or
    ''' COMM PORT. Any other type leaves the result at its default False, and so does any exception.
    ''' strIpAddress and intPortNum matter only for NETWORK, and intCommPort and intbaudRate only
    ''' for COMM PORT. strBrandNm is not read.
    ''' </summary>
    Public Function Connect_HSeries(ByVal lngDeviceCode As Long, ByVal strIpAddress As String, ByVal strCommunicationType As String, ByVal intPortNum As Integer, ByVal intPassword As UInt32, ByVal intCommPort As Integer, ByVal intbaudRate As Integer, ByVal strBrandNm As String) As Boolean
        Dim kh As Integer
        Dim retValue As Boolean
        Dim retValueint As Integer
        Dim strComDevice As String
        Dim buffer As IntPtr
        Dim dwMchID As Integer
        Dim IpInt As Integer
        Dim strMachineIP As String
        Dim devinfoBuffer As Integer
        Try
            retValueint = 1
            ' The shared intDeviceCode is set before any attempt, so it holds the new code even
            ' when the connection then fails.
            intDeviceCode = lngDeviceCode
            ' A null communication type throws on ToUpper, and the Catch at the end turns that
            ' into False.
            Select Case strCommunicationType.ToUpper()
                Case "USB"
                    strComDevice = "Finger Module USB Device"
                    ' Opens by USB device name. A return of 0 gives True and 1 gives False; any
                    ' other value matches neither Case and leaves the default False.
                    retValueint = H_Bio.CmdOpenDeviceByUsb(strComDevice, lngDeviceCode, intPassword, 0)
                    Select Case retValueint
                        Case 0
                            Connect_HSeries = True

                        Case 1
                            Connect_HSeries = False
                    End Select
                Case "NETWORK"


                    devinfoBuffer = System.Runtime.InteropServices.Marshal.SizeOf(H_Bio.devInfoArray)
                    Try
                        ' The shared devInfoArray structure gets TCP mode, the port and a 4-byte
                        ' address array (indices 0 to 3). That array is handed to
                        ' pubIPAddrToByteArray together with the dotted address text.
                        H_Bio.devInfoArray.IsTCP = 1
                        H_Bio.devInfoArray.port = intPortNum
                        H_Bio.devInfoArray.IpAddr = New Byte(3) {}
                        IpInt = H_Bio.pubIPAddrToByteArray(strIpAddress, H_Bio.devInfoArray.IpAddr)
                        strMachineIP = strIpAddress
                        ' CmdOpenDevice takes a pointer, so the structure is copied into unmanaged
                        ' memory first. The Finally below releases that block whether the open
                        ' succeeds, fails or throws.
                        buffer = Marshal.AllocHGlobal(Marshal.SizeOf(H_Bio.devInfoArray))
                        Marshal.StructureToPtr(H_Bio.devInfoArray, buffer, False)
                        ' The first argument is passed as the literal 3. Only when the open
                        ' returns 0 is the link checked with CmdTestConn2Device, and only a 0 from
                        ' that check gives True.
                        dwMchID = H_Bio.CmdOpenDevice(3, buffer, lngDeviceCode, intPassword, 0)
                        If dwMchID = 0 Then
                            kh = H_Bio.CmdTestConn2Device
                            If kh = 0 Then
                                Connect_HSeries = True
                            Else
                                Connect_HSeries = False
                            End If
                        Else
                            Connect_HSeries = False
                        End If

                    Finally
                        Marshal.FreeHGlobal(buffer)
                    End Try
                Case "COMM PORT"
                    Dim intComPort As String
                    ' The port number reaches OpenCom as its decimal text; for example, port 3
                    ' becomes "3".
                    intComPort = CStr(intCommPort)
                    ' OpenCom gives a Boolean here, so True or False passes straight through as
                    ' the connection result.
                    retValue = H_Bio.OpenCom(intComPort, lngDeviceCode, intbaudRate)
                    If (Not retValue) Then
                        Connect_HSeries = False
                    ElseIf retValue = True Then
                        Connect_HSeries = True
                    End If
            End Select
        Catch ex As Exception
            Connect_HSeries = False
        End Try
    End Function
    ''' <summary>
    ''' Returns the device clock as text, or an empty string when CmdGetTime does not return 0. Day
    ''' and month are printed unpadded and the time parts with two digits. For example, day 5, month
    ''' 3 and 9:07:02 give "Current Date &amp;&amp; Time = 5/3/&lt;year&gt; 09:07:02". A WinForms
    ''' label with mnemonics on shows the doubled ampersand as one &amp;.
    ''' </summary>
    Public Function GetTime_Hseries() As String
        Dim year As Integer
        Dim month As Byte
        Dim dayOfweek As Byte
        Dim day As Byte
        Dim hour As Byte
        Dim minute As Byte
        Dim second As Byte
        Dim retValue As Integer
        ' The locals start from the PC clock before they go to CmdGetTime. The text is built from
        ' whatever they hold after a 0 return, and dayOfweek is passed but never printed.
        Dim dt As DateTime = Now()
        System.Windows.Forms.Application.DoEvents()

        year = dt.Year
        month = dt.Month
        day = dt.Day
        hour = dt.Hour
        minute = dt.Minute
        second = dt.Second
        retValue = H_Bio.CmdGetTime(year, month, day, dayOfweek, hour, minute, second)
        System.Windows.Forms.Application.DoEvents()
        If retValue = 0 Then
            GetTime_Hseries = "Current Date && Time = " & day & "/" & month & "/" & year & " " & hour.ToString("00") & ":" & minute.ToString("00") & ":" & second.ToString("00")
        Else
            GetTime_Hseries = ""

        End If

    End Function
    ''' <summary>
    ''' Sends the PC's current local time, including the weekday, to the device.
    ''' </summary>
    Public Function SetTime_Hseries() As Boolean
        Dim year As Integer
        Dim month As Byte
        Dim dayOfweek As Byte
        Dim day As Byte
        Dim hour As Byte
        Dim minute As Byte
        Dim second As Byte
        Dim retValue As Integer
        Dim dt As DateTime = Now()
        System.Windows.Forms.Application.DoEvents()
        year = dt.Year
        month = dt.Month
        day = dt.Day
        hour = dt.Hour
        minute = dt.Minute
        second = dt.Second
        ' DayOfWeek numbers Sunday as 0 through Saturday as 6, and that number is what goes into
        ' the Byte.
        dayOfweek = dt.DayOfWeek

        retValue = H_Bio.CmdSetDeviceTime(year, month, day, dayOfweek, hour, minute, second)
        ' A device return of 0 becomes -1 and anything else becomes 0. Return then converts that
        ' to the Boolean result, so -1 gives True and 0 gives False.
        If retValue = 0 Then
            retValue = -1
        Else
            retValue = 0
        End If
        System.Windows.Forms.Application.DoEvents()
        Return retValue
    End Function
    ''' <summary>
    ''' Reads the system info block and returns the serial number as text. Any status other than 1
    ''' gives an empty string.
    ''' </summary>
    Public Function GetSerialNo_Hseries() As String
        Dim SystemInfoA As New H_Bio.SySystemInfo()
        Dim kh As Integer
        Dim SerialNo As String
        SerialNo = ""
        ' Sized to 13 bytes (0 to 12) before the call, matching the 13 bytes converted below.
        SystemInfoA.cSerialNum = New Byte(12) {}

        ' The serial bytes are treated as text in the code page passed to GetEncoding.
        Dim fromEncoding As System.Text.Encoding = System.Text.Encoding.GetEncoding(20936)
        Try
            kh = H_Bio.CmdGetSystemInfo(SystemInfoA)

        Finally
        End Try
        System.Windows.Forms.Application.DoEvents()
        ' Only a status of exactly 1 leads to decoding here.
        If kh <> 1 Then
            SerialNo = ""
            Return SerialNo
        Else
            ' Encoding.Convert re-encodes the 13 bytes from the source code page into the system
            ' default code page, and GetString then decodes them. Zero bytes stay in the result as
            ' NUL characters.
            SerialNo = System.Text.Encoding.Default.GetString(System.Text.Encoding.Convert(fromEncoding, System.Text.Encoding.[Default], SystemInfoA.cSerialNum, 0, 13))
            Return SerialNo
        End If
    End Function
    ''' <summary>
    ''' Reads the fingerprint count, then deletes all users with CmdClearAllUser. Returns True only
    ''' when the clear returned 0 and the count read before it was nonzero. For example, 25 prints
    ''' with a successful clear give True; an empty device gives False even though the clear
    ''' succeeded. An exception is shown in a message box and the function returns its default
    ''' False.
    ''' </summary>
    Public Function EmptyEnrollLog_Hseries() As Boolean
        Try
            Dim kh As Integer
            Dim gi, userId As Integer
            Dim encoder As System.Text.Encoding
            Dim sysInfoA As New H_Bio.SySystemInfo()

            Dim result1 As Boolean
            ' The text fields of the structure get arrays of 13, 16, 8, 16 and 24 bytes before it
            ' is passed to CmdGetSystemInfo. LogCount_Hseries and GetDeviceInfo_Hseries do the
            ' same.
            sysInfoA.cSerialNum = New Byte(12) {}
            sysInfoA.cManuName = New Byte(15) {}
            sysInfoA.cDevName = New Byte(7) {}
            sysInfoA.cAlgVer = New Byte(15) {}
            sysInfoA.cFirmwareVer = New Byte(23) {}

            System.Windows.Forms.Application.DoEvents()
            kh = &H42
            encoder = System.Text.Encoding.GetEncoding(20936)
            Try
                kh = H_Bio.CmdGetSystemInfo(sysInfoA)
            Finally
            End Try

            ' The fingerprint count is taken from the structure as it stands after the call; the
            ' call's status is not compared here.
            userId = sysInfoA.wFpCnt

            gi = H_Bio.CmdClearAllUser()
            ' A nonzero clear status forces the count to 0, which makes the result False.
            If gi <> 0 Then
                userId = 0
            End If
            result1 = (userId <> 0)

            Return (result1)


        Catch e As Exception
            ' The message is shown to the user, and the function then falls through to return
            ' False.
            MsgBox(e.Message.ToString())
        End Try

    End Function

    ''' <summary>
    ''' Returns the attendance log count read just before clearing all daily entries. It returns 0
    ''' when the info call does not return 0, or when the clear returns exactly 1.
    ''' </summary>
    Public Function ClearAttLog_Hseries() As Integer
        System.Windows.Forms.Application.DoEvents()
        Dim iMachineNumber As Long
        Dim ret As Double = 66
        Dim fromEncoding As System.Text.Encoding = System.Text.Encoding.GetEncoding(20936)
        Dim SystemInfoA As New H_Bio.SySystemInfo()
        Try
            ret = H_Bio.CmdGetSystemInfo(SystemInfoA)
        Finally

        End Try
        If ret = 0 Then

            iMachineNumber = Convert.ToDouble(String.Format("{0, 6:D}", SystemInfoA.wAttLogCnt))

            ret = 1
            ret = H_Bio.CmdClearAllDailyEntry
            ' Only a return of exactly 1 from CmdClearAllDailyEntry zeroes the result; any other
            ' value keeps the count from before the clear.
            If ret = 1 Then
                iMachineNumber = 0

            End If
        End If
        Return iMachineNumber
    End Function


    ''' <summary>
    ''' Returns the attendance log count from the system info block, using the same width-6
    ''' format-and-parse round trip as ClearAttLog_Hseries. It returns 0 when the info call does not
    ''' return 0, and the Long is widened to Double on return.
    ''' </summary>
    Public Function LogCount_Hseries() As Double
        Dim SystemInfoA As New H_Bio.SySystemInfo()
        Dim iMachineNumber As Long
        SystemInfoA.cSerialNum = New Byte(12) {}
        SystemInfoA.cManuName = New Byte(15) {}
        SystemInfoA.cDevName = New Byte(7) {}
        SystemInfoA.cAlgVer = New Byte(15) {}
        SystemInfoA.cFirmwareVer = New Byte(23) {}


        System.Windows.Forms.Application.DoEvents()
        Dim ret As Double = &H42
        Dim fromEncoding As System.Text.Encoding = System.Text.Encoding.GetEncoding(20936)
        Try
            ret = H_Bio.CmdGetSystemInfo(SystemInfoA)
        Finally

        End Try
        ' Only a status of 0 lets the count through.
        If ret = 0 Then
            iMachineNumber = Convert.ToDouble(String.Format("{0, 6:D}", SystemInfoA.wAttLogCnt))


        Else
            iMachineNumber = 0

        End If
        Return iMachineNumber
    End Function


    ''' <summary>
    ''' Walks the valid users on the device and adds rows to dbEnrollTble: one for a card, one for a
    ''' password and one per enrolled finger slot. Each row carries the device code, user ID, name,
    ''' privilege and today's date. Names come from GetDeviceEmployee, matched by CardNo against the
    ''' device user ID, or NA when no employee matches. AcceptChanges after each add leaves every
    ''' added row in the Unchanged state. The same table is returned.
    ''' </summary>
    Public Function Backup_Hseries(ByVal dbEnrollTble As DataTable, ByVal lngDeviceCode As Long) As DataTable
        Dim rwDbEnrollData As DataRow = Nothing
        Dim i, retValue As Integer
        Dim dwUserIDN As UInt16 = 0
        Dim pFingerTemplate As New H_Bio.SyFingerTemplate
        Dim rwEnrollData As DataRow() = Nothing
        Dim dsEmpName As DataSet

        retValue = 0
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        System.Windows.Forms.Application.DoEvents()


        dsEmpName = New DataSet
        ' The employee list is loaded through BCLDevice with the shared connection string and
        ' database type; Using disposes the helper once the DataSet is in hand.
        Using dbDevice As New BCLDevice(G_ConString, 0, strDbtype)
            dsEmpName = dbDevice.GetDeviceEmployee(strDbtype)
        End Using

        ' dwUserIDN, after the call to CmdGetCount, is taken as the number of users. Nothing is
        ' read when it is 0 or the call does not return 0.
        retValue = H_Bio.CmdGetCount(dwUserIDN)
        If dwUserIDN > 0 And retValue = 0 Then
            ' VB array bounds are inclusive, so the list holds dwUserIDN + 1 entries. With 20
            ' users, indices run 0 to 20; the loop below visits all of them, and the last slot
            ' stays 0 from Array.Clear.
            Dim dwUserIDNList(dwUserIDN) As UInt16
            Dim dwUid As UInt16
            Dim userInfo As H_Bio.SyUserInfoExt
            Dim iMachineNumber, intRecCount As Integer
            Dim strName, strPasword, strCard As String
            Array.Clear(dwUserIDNList, 0, dwUserIDNList.Length)
            ' The first element is passed as the start of the buffer that receives the ID list,
            ' the usual interop pattern for an array argument.
            retValue = H_Bio.CmdGetAllValidUserID(dwUserIDNList(0), dwUserIDN)
            userInfo = New H_Bio.SyUserInfoExt()
            intRecCount = 1
            For i = 0 To dwUserIDN
                If dwUserIDNList(i) >= 0 Then
                    dwUid = dwUserIDNList(i)
                End If
                If dwUserIDNList(i) < 0 Then
                    dwUid = &H10000 + dwUserIDNList(i)
                End If

                ' Only IDs from 1 to 65534 are read; 0 and 65535 get no rows.
                If dwUid < &HFFFF And dwUid > 0 Then

                    retValue = H_Bio.CmdGetUserInfo(userInfo, dwUid)

                    ' A user whose info cannot be read gets no rows. Continue For also skips the
                    ' zero-ID check and DoEvents at the bottom of the loop.
                    If retValue <> 0 Then Continue For

                    ' A nonzero card ID gives a row with the card marker in Finger_No and the card
                    ' ID in Password. FP_Data_Binary takes pFingerTemplate.data as it stands at
                    ' that point, which is the last template read, if any.
                    If userInfo.dwCardID <> 0 Then
                        ' The filter compares CardNo as text with the device user ID; for example,
                        ' user 42 gives the filter CardNo='42'. The same lookup is repeated before
                        ' each row of this user.
                        dsEmpName.Tables(0).DefaultView.RowFilter = "CardNo='" & CStr(dwUid) & "'"
                        If dsEmpName.Tables(0).DefaultView.ToTable().Rows.Count > 0 Then
                            strName = dsEmpName.Tables(0).DefaultView.ToTable().Rows(0).Item("Employee Name").ToString
                        Else
                            strName = "NA"

                        End If

                        rwDbEnrollData = dbEnrollTble.NewRow
                        rwDbEnrollData.Item("Device_Id") = lngDeviceCode
                        rwDbEnrollData.Item("Enroll_No") = dwUid
                        rwDbEnrollData.Item("EnrollName") = strName
                        rwDbEnrollData.Item("Finger_No") = H_Bio.FingerNumber.FINGER_CARD
                        rwDbEnrollData.Item("Privilige") = userInfo.sUserInfo.sUserType
                        rwDbEnrollData.Item("Password") = userInfo.dwCardID
                        rwDbEnrollData.Item("FP_Data_Binary") = pFingerTemplate.data
                        ' Backup_Date is today's date with the time at midnight.
                        rwDbEnrollData.Item("Backup_Date") = New DateTime(DateTime.Today.Year, DateTime.Today.Month, DateTime.Today.Day)
                        dbEnrollTble.Rows.Add(rwDbEnrollData)
                        dbEnrollTble.AcceptChanges()
                    End If


                    ' A nonzero password gives a row with the password marker in Finger_No and the
                    ' password value in Password.
                    If userInfo.dwPws <> 0 Then
                        dsEmpName.Tables(0).DefaultView.RowFilter = "CardNo='" & CStr(dwUid) & "'"
                        If dsEmpName.Tables(0).DefaultView.ToTable().Rows.Count > 0 Then
                            strName = dsEmpName.Tables(0).DefaultView.ToTable().Rows(0).Item("Employee Name").ToString
                        Else
                            strName = "NA"

                        End If

                        rwDbEnrollData = dbEnrollTble.NewRow
                        rwDbEnrollData.Item("Device_Id") = lngDeviceCode
                        rwDbEnrollData.Item("Enroll_No") = dwUid
                        rwDbEnrollData.Item("EnrollName") = strName
                        rwDbEnrollData.Item("Finger_No") = H_Bio.FingerNumber.FINGER_PASSWORD
                        rwDbEnrollData.Item("Privilige") = userInfo.sUserInfo.sUserType
                        rwDbEnrollData.Item("Password") = userInfo.dwPws
                        rwDbEnrollData.Item("FP_Data_Binary") = pFingerTemplate.data
                        rwDbEnrollData.Item("Backup_Date") = New DateTime(DateTime.Today.Year, DateTime.Today.Month, DateTime.Today.Day)
                        dbEnrollTble.Rows.Add(rwDbEnrollData)
                        dbEnrollTble.AcceptChanges()
                    End If

                    ' Visits MbIndex slots 0 to MAXFINGER inclusive; a value above 0 marks an
                    ' enrolled finger. The template is fetched as finger number slot + 1 but
                    ' stored in Finger_No as the zero-based slot. For example, slot 2 is read as
                    ' finger 3 and saved with Finger_No 2. Password is 0 on these rows.
                    For iMachineNumber = 0 To H_Bio.MAXFINGER      ' for finger prints
                        If userInfo.sUserInfo.MbIndex(iMachineNumber) > 0 Then
                            retValue = H_Bio.CmdGetUserFingerPrint(pFingerTemplate, dwUid, iMachineNumber + 1)
                            dsEmpName.Tables(0).DefaultView.RowFilter = "CardNo='" & CStr(dwUid) & "'"
                            If dsEmpName.Tables(0).DefaultView.ToTable().Rows.Count > 0 Then
                                strName = dsEmpName.Tables(0).DefaultView.ToTable().Rows(0).Item("Employee Name").ToString
                            Else
                                strName = "NA"

                            End If
                            rwDbEnrollData = dbEnrollTble.NewRow

                            rwDbEnrollData.Item("Device_Id") = lngDeviceCode
                            rwDbEnrollData.Item("Enroll_No") = dwUid
                            rwDbEnrollData.Item("EnrollName") = strName
                            rwDbEnrollData.Item("Finger_No") = iMachineNumber
                            rwDbEnrollData.Item("Privilige") = userInfo.sUserInfo.sUserType
                            rwDbEnrollData.Item("Password") = 0
                            rwDbEnrollData.Item("FP_Data_Binary") = pFingerTemplate.data
                            rwDbEnrollData.Item("Backup_Date") = New DateTime(DateTime.Today.Year, DateTime.Today.Month, DateTime.Today.Day)
                            dbEnrollTble.Rows.Add(rwDbEnrollData)
                            dbEnrollTble.AcceptChanges()
                        End If
                    Next
                    intRecCount = intRecCount + 1
                End If

                ' A zero ID ends the walk. That is the cleared slot after the last user, or any
                ' zero entry the device left in the list.
                If dwUid = 0 Then Exit For
                System.Windows.Forms.Application.DoEvents()
            Next
        End If
        System.Windows.Forms.Cursor.Current = Cursors.Default

        Return dbEnrollTble

    End Function
    ''' <summary>
    ''' Writes dbEnrollTble back to the device, one user per run of consecutive rows with the same
    ''' Enroll_No. Templates from rows with Finger_No below 5 go to CmdSetUserFingerPrint. A
    ''' Finger_No 10 row supplies the password and an 11 row the card ID, and CmdSetUserInfo stores
    ''' the assembled user. Rows of one user must be adjacent, because a user whose rows are split
    ''' is written once per run. Errors are shown in a message box.
    ''' </summary>
    Public Function Restore_Hseries(ByVal dbEnrollTble As DataTable, ByVal Dt_Emp_Failed As DataTable) As DataTable
        Try
            Dim FingerData As Integer
            Dim PasswordData As Integer
            Dim currentRecord As DataRow = Nothing
            Dim nextRecord As DataRow = Nothing
            Dim pRegEnrollData As New H_Bio.SyFingerTemplate
            Dim i As Integer = 0
            Dim regnum As Integer
            Dim ik As Integer
            Dim k As Integer
            Dim wcValidTime As Byte()
            Dim privilege As Byte = 0
            Dim IsPassword As Byte = 0
            Dim IsCard As Byte = 0
            Dim CombinedMode As Byte = 0
            Dim seriesmgmt As New List(Of String)
            Dim datarecord As Byte = 0
            Dim EmployeeId As UInt16
            Dim Finger As String
            Dim dwEnrollTime As String = "15:30:45"
            Dim retValue As Integer = 0
            Dim pfingertemplate As New H_Bio.SyFingerTemplate
            Dim userInfo As New H_Bio.SyUserInfoExt
            Dim dwUserIDN As UInt16
            Dim strName As String
            Dim temp As Integer

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
            'Fetching Employee Id of Employee in datatable
            EmployeeId = Convert.ToUInt16(dbEnrollTble.Rows(0)("Enroll_No"))

            ' i runs up to Rows.Count inclusive. On that extra pass the same-user branch cannot
            ' match, so the last group is written; i then moves past Count and the loop ends. An
            ' empty table throws at Rows(0) above, and the Catch shows the message.
            While (i <= dbEnrollTble.Rows.Count)


                ' On the extra pass, currentRecord keeps the last row, so the column reads below
                ' still find values.
                If Not (i = dbEnrollTble.Rows.Count) Then
                    currentRecord = dbEnrollTble.Rows(i)
                End If

                Dim Device_id As Integer = currentRecord("Device_Id")
                regnum = currentRecord("Enroll_No")
                Dim fingerid As Integer = currentRecord("Finger_No")
                Dim Password As Integer = currentRecord("Password")

                ' Assuming same employee 
                If (EmployeeId = Convert.ToUInt16(regnum) And Not (i = dbEnrollTble.Rows.Count)) Then
                    PasswordData = 0
                    FingerData = 0
                    ' Both values come from the row's Password column. Finger_No 10 feeds the
                    ' password and 11 feeds the card ID; they reach userInfo when the group is
                    ' written. Comparing an Integer with Nothing compares it with 0.
                    If (fingerid = 10 AndAlso Password <> Nothing) Then
                        PasswordData = Password
                    End If
                    If (fingerid = 11 AndAlso currentRecord("Password") <> 0) Then
                        FingerData = Password
                    End If
                    Dim strfp As String = ""
                    ' Each qualifying template is turned into text one byte at a time through
                    ' HexByte2Char. That text is read back further down, two characters per byte,
                    ' as base 16.
                    If currentRecord("Finger_No") < 5 Then

                        pRegEnrollData.data = currentRecord("FP_Data_Binary")
                        For ik = 0 To (pRegEnrollData.data.Length - 1)
                            strfp = strfp + H_Bio.HexByte2Char(pRegEnrollData.data(ik))
                        Next

                        seriesmgmt.Add(strfp)
                    End If
                    ' i advances only in this branch. At a group change it stays put, so the same
                    ' row is read again as the first row of the next group.
                    i = i + 1

                Else

                    ' At a group boundary, row i - 1 is the last row of the finished group and
                    ' supplies its privilege.
                    nextRecord = dbEnrollTble.Rows(i - 1)

                    ' Each write starts from a reset structure: no card or password, an 8-space
                    ' name, a 3-byte valid-time field and an MbIndex array of MAXFINGER + 1 slots.
                    userInfo.dwCardID = Nothing
                    userInfo.dwPws = Nothing
                    userInfo.sUserInfo.strName = "        "
                    userInfo.sUserInfo.cValidTime = New Byte(2) {}
                    userInfo.sUserInfo.MbIndex = New UInt16(H_Bio.MAXFINGER) {}

                    privilege = nextRecord("Privilige")


                    ' The user ID is the group's Enroll_No, and the row's privilege goes into both
                    ' sUserType and cVerifyType.
                    userInfo.sUserInfo.wUserID = EmployeeId
                    userInfo.sUserInfo.sUserType = privilege
                    userInfo.sUserInfo.cVerifyType = privilege


                    Try


                        userInfo.dwCardID = FingerData
                    Catch e As Exception
                    End Try

                    Try

                        userInfo.dwPws = PasswordData
                    Catch e As Exception

                    End Try
                    If seriesmgmt.Count > 0 Then
                        ' The number of templates is set first. Only if that returns 0 is each
                        ' template written, in list order, with a 1-based finger number.
                        retValue = H_Bio.CmdSetCountOfUserFingerPrint(userInfo.sUserInfo.wUserID, seriesmgmt.Count)

                        If retValue = 0 Then

                            Dim strfp As String = ""
                            For temp = 0 To seriesmgmt.Count - 1
                                strfp = seriesmgmt.Item(temp).ToString
                                ' Each template buffer is 512 bytes. Hex pairs fill it from the
                                ' start, and bytes past the end of the text stay 0. For example, a
                                ' 400-character string fills bytes 0 to 199 and zeroes 200 to 511.
                                pfingertemplate.data = New Byte(&H1FF) {}
                                For k = 0 To &H1FF
                                    If strfp.Length >= ((k + 1) * 2) Then

                                        pfingertemplate.data(k) = Convert.ToByte(strfp.Substring(k * 2, 2), 16)

                                    Else
                                        pfingertemplate.data(k) = 0
                                    End If
                                Next
                                retValue = H_Bio.CmdSetUserFingerPrint(pfingertemplate, userInfo.sUserInfo.wUserID, temp + 1)


                            Next
                        End If
                    End If
                    datarecord = seriesmgmt.Count

                    IsPassword = 0
                    ' A password sets the password flag and the password mode. A card then sets
                    ' the card flag and overrides the mode with VERIFY_CARD when both are present.
                    If (userInfo.dwPws > 0) Then
                        IsPassword = 1
                        CombinedMode = H_Bio.VerifyType.VERIFY_PWD
                    End If
                    If (userInfo.dwCardID > 0) Then
                        IsCard = 1
                        CombinedMode = H_Bio.VerifyType.VERIFY_CARD
                    End If

                    ' privilege is switched to the Normal user type for the status byte below;
                    ' sUserType keeps the row's privilege set above.
                    privilege = H_Bio.UserType.Normal

                    ' CmdReg runs only for users without templates, using the mode chosen above,
                    ' and is followed by a 50 ms pause.
                    If seriesmgmt.Count < 1 Then
                        retValue = H_Bio.CmdReg(userInfo, CombinedMode)
                        System.Threading.Thread.Sleep(50)
                    End If

                    ' sEnrollStatus adds the template count to flags: 0x10 for a password, 0x20
                    ' for a card, and the privilege times 0x40. For example, 2 templates with a
                    ' password and no card give 2 + 16 = 18, plus 0x40 times the Normal value.
                    userInfo.sUserInfo.sEnrollStatus = datarecord + (IsPassword * &H10) + (IsCard * &H20) + (privilege * &H40)
                    retValue = H_Bio.CmdSetUserInfo(userInfo, userInfo.sUserInfo.wUserID)
                    ik = ik + 1
                    seriesmgmt.Clear()
                    PasswordData = 0
                    FingerData = 0

                    ' The next group's ID comes from the current row, which is that group's first
                    ' row.
                    EmployeeId = regnum
                    If (i = dbEnrollTble.Rows.Count) Then
                        i = i + 1
                    End If

                End If


                System.Windows.Forms.Application.DoEvents()
            End While

            System.Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception

            MsgBox(ex.Message.ToString())

        End Try
    End Function

    ''' <summary>
    ''' For each row, reads the device user whose ID is card_no, sets sUserType to vPermission and
    ''' writes the user back. When both calls return 0, dev_admin in the employees table becomes
    ''' ADMIN for vPermission 1 and USER for any other value. A row whose read or write does not
    ''' return 0 is copied into Dt_Emp_Failed, which is returned.
    ''' </summary>
    Public Function SetAdmin_Hseries(ByVal Dt_Permission As DataTable, ByVal Dt_Emp_Failed As DataTable, ByVal vPermission As Integer, ByVal strDatabaseType As String) As DataTable

        Dim i As Integer
        Dim strCardno As Integer
        Dim EmpCode As Integer
        Dim vPrivilege As Integer
        Dim result As Integer
        For i = 0 To Dt_Permission.Rows.Count - 1
            ' card_no has to convert to an Integer, because it is used directly as the device user
            ' ID.
            strCardno = Dt_Permission.Rows(i).Item("card_no")
            vPrivilege = 0
            result = 1

            System.Windows.Forms.Application.DoEvents()
            ' A fresh structure is built for each row, initialised as in Restore_Hseries, so no
            ' values carry over between users.
            Dim pUserInfo As New H_Bio.SyUserInfoExt
            pUserInfo.dwCardID = Nothing
            pUserInfo.dwPws = Nothing
            pUserInfo.sUserInfo.strName = "        "
            pUserInfo.sUserInfo.cValidTime = New Byte(2) {}
            pUserInfo.sUserInfo.MbIndex = New UInt16(H_Bio.MAXFINGER) {}

            result = H_Bio.CmdGetUserInfo(pUserInfo, strCardno)

            If result = 0 Then
                pUserInfo.sUserInfo.sUserType = vPermission
                result = 1
                result = H_Bio.CmdSetUserInfo(pUserInfo, strCardno)
                If result = 0 Then
                    ' The UPDATE is sent through BCLDevice.DeleteBackup, with the card number
                    ' written into the SQL text, and only after the device write has returned 0.
                    Using dbServer As New BCLDevice(G_ConString, 0, strDatabaseType)
                        If (vPermission = 1) Then
                            dbServer.DeleteBackup("Update employees set dev_admin='ADMIN' where CARD_NO='" & strCardno & "' ", strDatabaseType)
                        Else
                            dbServer.DeleteBackup("Update employees set dev_admin='USER' where CARD_NO='" & strCardno & "' ", strDatabaseType)
                        End If
                    End Using
                Else
                    Dim objDestRow As DataRow
                    Dim objSrcRow As DataRow
                    objDestRow = Dt_Emp_Failed.NewRow
                    objSrcRow = Dt_Permission.Rows(i)
                    ' ItemArray copies the values by position, so Dt_Emp_Failed needs the same
                    ' column layout as Dt_Permission.
                    objDestRow.ItemArray = objSrcRow.ItemArray
                    Dt_Emp_Failed.Rows.Add(objDestRow)
                End If

            Else
                Dim objDestRow As DataRow
                Dim objSrcRow As DataRow
                objDestRow = Dt_Emp_Failed.NewRow
                objSrcRow = Dt_Permission.Rows(i)
                objDestRow.ItemArray = objSrcRow.ItemArray
                Dt_Emp_Failed.Rows.Add(objDestRow)
            End If

        Next

        Return Dt_Emp_Failed

    End Function

    ''' <summary>
    ''' Lists device users in Ds_Permission.Tables(0) with their admin status. Each user gets one
    ''' row per card, password and enrolled finger, so a user can appear several times. Details come
    ''' from dsEnrolls matched by CardNo. Unmatched users get code "0", their device ID as card
    ''' number, and NA for name and location. The user walk works as in Backup_Hseries.
    ''' </summary>
    Public Function GetAdmin_Hseries(ByVal dsEnrolls As DataSet, ByVal Ds_Permission As DataSet) As DataSet

        Dim i As Integer
        Dim retValue As Integer
        Dim EmployeeId As Integer
        Dim dwUserIDN As UInt16 = 0
        Dim pFingerTemplate As New H_Bio.SyFingerTemplate
        Dim rwEnrollData As DataRow() = Nothing


        Dim strCardno As String
        Dim strEmpCode As String
        Dim EmpUserType As String
        Dim strLocation As String

        Dim strName As String


        retValue = 0
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        System.Windows.Forms.Application.DoEvents()

        retValue = H_Bio.CmdGetCount(dwUserIDN)

        If dwUserIDN > 0 And retValue = 0 Then
            ' Inclusive bounds give dwUserIDN + 1 slots. The extra slot stays 0 after Array.Clear
            ' and ends the loop at the zero-ID check.
            Dim dwUserIDNList(dwUserIDN) As UInt16
            Dim userInfo As H_Bio.SyUserInfoExt
            Dim iMachineNumber, intRecCount As Integer
            Dim rwDbEnrollData As DataRow
            Dim rwDbEnrollData2 As DataRow
            Dim rwDbEnrollData1 As DataRow
            Dim dwUid As UInt16
            Array.Clear(dwUserIDNList, 0, dwUserIDNList.Length)
            retValue = H_Bio.CmdGetAllValidUserID(dwUserIDNList(0), dwUserIDN)
            userInfo = New H_Bio.SyUserInfoExt()
            intRecCount = 1
            For i = 0 To dwUserIDN
                If dwUserIDNList(i) >= 0 Then
                    dwUid = dwUserIDNList(i)
                End If
                If dwUserIDNList(i) < 0 Then
                    dwUid = &H10000 + dwUserIDNList(i)
                End If

                ' Only IDs from 1 to 65534 are looked up, and a user whose info read fails is
                ' skipped.
                If dwUid < &HFFFF And dwUid > 0 Then

                    retValue = H_Bio.CmdGetUserInfo(userInfo, dwUid)
                    If retValue <> 0 Then Continue For


                    If userInfo.dwCardID <> 0 Then
                        ' The filter matches CardNo as text against the device user ID. Each row
                        ' added for this user repeats the same lookup.
                        dsEnrolls.Tables(0).DefaultView.RowFilter = "CardNo='" & CStr(dwUid) & "'"
                        If dsEnrolls.Tables(0).DefaultView.ToTable().Rows.Count > 0 Then
                            EmployeeId = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("employee_id")
                            strEmpCode = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("Employee Code").ToString
                            strCardno = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("CardNo").ToString
                            strName = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("Employee Name").ToString
                            EmpUserType = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("dev_admin").ToString
                            strLocation = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("Branch").ToString
                        Else
                            EmployeeId = 0
                            strEmpCode = "0"
                            strCardno = dwUid.ToString()
                            strName = "NA"
                            strLocation = "NA"
                        End If
                        rwDbEnrollData1 = Ds_Permission.Tables(0).NewRow
                        rwDbEnrollData1.Item("chk") = 0
                        rwDbEnrollData1.Item("Employee_Code") = strEmpCode
                        rwDbEnrollData1.Item("Name") = strName
                        rwDbEnrollData1.Item("card_no") = strCardno
                        rwDbEnrollData1.Item("Location") = strLocation
                        ' Any user type above 0 is listed as ADMIN, and 0 as USER.
                        If System.Convert.ToInt16(userInfo.sUserInfo.sUserType) > 0 Then
                            rwDbEnrollData1.Item("dev_admin") = "ADMIN"
                        Else
                            rwDbEnrollData1.Item("dev_admin") = "USER"

                        End If
                        Ds_Permission.Tables(0).Rows.Add(rwDbEnrollData1)
                    End If

                    If userInfo.dwPws <> 0 Then
                        dsEnrolls.Tables(0).DefaultView.RowFilter = "CardNo='" & CStr(dwUid) & "'"
                        If dsEnrolls.Tables(0).DefaultView.ToTable().Rows.Count > 0 Then
                            EmployeeId = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("employee_id")
                            strEmpCode = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("Employee Code").ToString
                            strCardno = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("CardNo").ToString
                            strName = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("Employee Name").ToString
                            EmpUserType = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("dev_admin").ToString
                            strLocation = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("Branch").ToString
                        Else
                            EmployeeId = 0
                            strEmpCode = "0"
                            strCardno = dwUid.ToString()
                            strName = "NA"
                            strLocation = "NA"
                        End If
                        rwDbEnrollData2 = Ds_Permission.Tables(0).NewRow
                        rwDbEnrollData2.Item("chk") = 0
                        rwDbEnrollData2.Item("Employee_Code") = strEmpCode
                        rwDbEnrollData2.Item("Name") = strName
                        rwDbEnrollData2.Item("card_no") = strCardno
                        rwDbEnrollData2.Item("Location") = strLocation
                        If System.Convert.ToInt16(userInfo.sUserInfo.sUserType) > 0 Then
                            rwDbEnrollData2.Item("dev_admin") = "ADMIN"
                        Else
                            rwDbEnrollData2.Item("dev_admin") = "USER"

                        End If

                        Ds_Permission.Tables(0).Rows.Add(rwDbEnrollData2)
                    End If

                    ' One row per MbIndex slot above 0, from slot 0 to MAXFINGER inclusive.
                    For iMachineNumber = 0 To H_Bio.MAXFINGER
                        If userInfo.sUserInfo.MbIndex(iMachineNumber) > 0 Then


                            dsEnrolls.Tables(0).DefaultView.RowFilter = "CardNo='" & CStr(dwUid) & "'"
                            If dsEnrolls.Tables(0).DefaultView.ToTable().Rows.Count > 0 Then
                                EmployeeId = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("employee_id")
                                strEmpCode = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("Employee Code").ToString
                                strCardno = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("CardNo").ToString
                                strName = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("Employee Name").ToString
                                EmpUserType = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("dev_admin").ToString
                                strLocation = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("Branch").ToString
                            Else
                                EmployeeId = 0
                                strEmpCode = "0"
                                strCardno = dwUid.ToString()
                                strName = "NA"
                                strLocation = "NA"
                            End If

                            rwDbEnrollData = Ds_Permission.Tables(0).NewRow
                            rwDbEnrollData.Item("chk") = 0
                            rwDbEnrollData.Item("Employee_Code") = strEmpCode
                            rwDbEnrollData.Item("Name") = strName
                            rwDbEnrollData.Item("card_no") = strCardno
                            rwDbEnrollData.Item("Location") = strLocation
                            If System.Convert.ToInt16(userInfo.sUserInfo.sUserType) > 0 Then
                                rwDbEnrollData.Item("dev_admin") = "ADMIN"
                            Else
                                rwDbEnrollData.Item("dev_admin") = "USER"

                            End If
                            Ds_Permission.Tables(0).Rows.Add(rwDbEnrollData)
                        End If
                    Next
                    intRecCount = intRecCount + 1
                End If

                ' A zero ID marks the end of the ID list, so the walk stops.
                If dwUid = 0 Then Exit For
                System.Windows.Forms.Application.DoEvents()
            Next
        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default

        Return Ds_Permission


    End Function

    ''' <summary>
    ''' Writes each row's Employee Name to the device user whose ID is the row's cardno. Rows whose
    ''' write does not return 0 are copied into Dt_Emp_Failed, which is returned after CloseComMain
    ''' and CloseCom. The structure is reused for every row, and only wUserID and strName are set
    ''' here. An exception skips the close calls and is shown in a message box.
    ''' </summary>
    Public Function SetEmpName_Hseries(ByVal dbEnrollTble As DataTable, ByVal Dt_Emp_Failed As DataTable) As DataTable
        Try

            Dim rwEnrollData As DataRow = Nothing
            Dim regnum As Integer
            Dim retValue As Integer = 0
            Dim i As Integer = 0
            Dim userInfo As New H_Bio.SyUserInfoExt

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            System.Windows.Forms.Application.DoEvents()

            Do While i < dbEnrollTble.Rows.Count
                rwEnrollData = dbEnrollTble.Rows(i)
                ' cardno is taken as the device user ID.
                regnum = rwEnrollData.Item("cardno")
                userInfo.sUserInfo.wUserID = regnum
                userInfo.sUserInfo.strName = rwEnrollData.Item("Employee Name")
                retValue = H_Bio.CmdSetUserInfo(userInfo, userInfo.sUserInfo.wUserID)

                If retValue <> 0 Then
                    Dim objDestRow As DataRow
                    Dim objSrcRow As DataRow
                    objDestRow = Dt_Emp_Failed.NewRow
                    objSrcRow = dbEnrollTble.Rows(i)
                    ' Values are copied by position, so Dt_Emp_Failed needs the same column layout
                    ' as dbEnrollTble.
                    objDestRow.ItemArray = objSrcRow.ItemArray
                    Dt_Emp_Failed.Rows.Add(objDestRow)
                End If
                i = i + 1
                System.Windows.Forms.Application.DoEvents()
            Loop

            System.Windows.Forms.Cursor.Current = Cursors.Default
            ' These close calls run only after every row has been processed.
            H_Bio.CloseComMain()
            H_Bio.CloseCom()
            Return Dt_Emp_Failed
        Catch ex As Exception

            MsgBox(ex.Message.ToString())

        End Try
    End Function

    ''' <summary>
    ''' Reads the valid daily entry records from the locked device in chunks of at most
    ''' MAXDAILYENTRY. For each record kept, it adds a display row to Emp_Punch and a storage row to
    ''' Tbl_Punch in Ds_GridRec. With blnNewRec every record is kept; otherwise only those dated
    ''' from dtFrom to dtTo inclusive. Returns the number of records added, adds the same number to
    ''' intLogCount and shows the total in LabelTotal after each chunk.
    ''' </summary>
    Public Function DownloadPunch_Hseries(ByVal strDevCode As String, ByVal strDevDirection As String, ByVal strDevSrGot As String, ByVal blnNewRec As Boolean, ByVal dtFrom As Date, _
                                    ByVal dtTo As Date, ByRef Ds_GridRec As DataSet, ByVal Ds_Emp As DataSet, ByVal strCategoryNm As String, ByRef intLogCount As Integer, _
                                    ByRef LabelTotal As Label) As Integer
        Dim SlogInfoA As H_Bio.SyLogRecord() = Nothing
        Dim kh As Integer
        Dim dttodate As DateTime
        Dim dtfromdate As DateTime

        Dim dtLogRecord As DataTable
        Dim dwYear As UInt16 = Nothing
        Dim dwMonth As Byte = Nothing
        Dim dwDay As Byte = Nothing
        Dim dwHour As Byte = Nothing
        Dim dwMinute As Byte = Nothing
        Dim dwSecond As Byte = Nothing
        Dim dwMachineNumber As Integer
        Dim dwRecordType, dwVerifyMode, dwReserved, dwInOutMode, dwWorkCode As Byte
        Dim iCount As Integer
        Dim dwValidDailyEntryNum As Integer
        Dim dwValidDailyEntryPosi As Integer
        Dim dwValidDailyEntryCnt As Byte
        Dim DailyEntryInfo(8191) As Byte
        Dim intDeviceId As Int64
        Dim intRetVal As Integer
        Dim rowRecord, rowTblRecord As DataRow
        Dim PunchType As Integer
        Dim LocationCode As Integer
        Dim PunchTime As String
        Dim strAttReceivingDate As String
        Dim strAttReceivingYrMnth As String = String.Empty
        Dim strPunchRecDate As String = String.Empty
        Dim TranId As Integer
        Dim PunchImage As Byte()
        Dim comp_id As Integer
        Dim month_start_day As Integer
        Dim punch_start_day As Date
        Dim EmployeeId As Integer
        Dim shift_id As Integer
        Dim CardNo, Branch, EmployeeCode, EmpName, Dept, Designation As String
        Dim PunchDevType As String
        '-----This function is used for Downloading "actual punch" and not logs saved in HSeries-----

        ReDim PunchImage(8191)
        Dim retValue As Integer = &H42
        intRetVal = 0
        TranId = 0
        dwValidDailyEntryNum = 0
        dwValidDailyEntryPosi = 0
        dwValidDailyEntryCnt = 0
        dwRecordType = 0
        dwVerifyMode = 0
        dwInOutMode = 0
        dwReserved = 0
        dwWorkCode = 0
        dwYear = 0
        PunchDevType = ""


        dtLogRecord = New DataTable

        Try
            ' The device stays locked for the whole read. It is unlocked on the normal path and in
            ' the Catch.
            H_Bio.CmdLockDevice()
            retValue = H_Bio.CmdGetCountOfValidDailyEntryRecord(dwValidDailyEntryNum, dwValidDailyEntryPosi)
            ' The position returned by the count call is discarded, so reading always starts at
            ' record 0 and covers every valid record.
            dwValidDailyEntryPosi = 0
            Dim intForcount As Integer = 0
            If retValue = 0 Then

                Dim startPos As Integer = dwValidDailyEntryPosi
                Dim remainNum As Integer = dwValidDailyEntryNum - dwValidDailyEntryPosi
                While startPos < dwValidDailyEntryNum
                    ' Each chunk takes the smaller of MAXDAILYENTRY and the records left. If
                    ' MAXDAILYENTRY were 100, 250 records would be read as 100, 100 and 50,
                    ' starting at positions 0, 100 and 200.
                    If remainNum > H_Bio.MAXDAILYENTRY Then
                        dwValidDailyEntryCnt = H_Bio.MAXDAILYENTRY
                    Else
                        dwValidDailyEntryCnt = remainNum
                    End If

                    ReDim SlogInfoA(dwValidDailyEntryCnt - 1)
                    ' SlogInfoA(0) starts an array sized to exactly this chunk. A chunk whose read
                    ' does not return 0 adds no rows, but startPos still advances and later chunks
                    ' are still tried.
                    retValue = H_Bio.CmdGetValidDailyEntryRecord(SlogInfoA(0), startPos, dwValidDailyEntryCnt)
                    If retValue = 0 Then
                        For i As Integer = 0 To dwValidDailyEntryCnt - 1
                            ' Records with user ID 0 or above 65534 are skipped.
                            If SlogInfoA(i).wUserID = 0 Or SlogInfoA(i).wUserID > &HFFFE Then Continue For
                            dwMachineNumber = SlogInfoA(i).wUserID
                            ' The packed cLogType yields record type, verify mode, in/out mode and
                            ' work code; only the record type is used below.
                            H_Bio.DecodeSyDailyEntryType(SlogInfoA(i).cLogType, dwRecordType, dwVerifyMode, dwInOutMode, dwReserved, dwWorkCode)


                            H_Bio.DecodeSyDailyEntryTime(SlogInfoA(i).sRecordTime, _
                                                  dwSecond, dwMinute, dwHour, _
                                                  dwDay, dwMonth, dwYear)

                            ' The record type is reduced modulo MAX_RECORD_TYPE and mapped to the
                            ' label stored in Dev_Verify: FP, Card or Password, or empty for any
                            ' other type.
                            PunchType = dwRecordType Mod H_Bio.MAX_RECORD_TYPE
                            Select Case PunchType
                                Case H_Bio.RECORD_TYPE.ENTER_ATT
                                    PunchDevType = "FP"
                                Case H_Bio.RECORD_TYPE.EXIT_ATT
                                    PunchDevType = "FP"
                                Case H_Bio.RECORD_TYPE.BREAK_OUT
                                    PunchDevType = "FP"
                                Case H_Bio.RECORD_TYPE.RETURN_BACK
                                    PunchDevType = "Card"
                                Case H_Bio.RECORD_TYPE.OVERTIME_IN
                                    PunchDevType = "FP"
                                Case H_Bio.RECORD_TYPE.OVERTIME_OUT
                                    PunchDevType = "Password"
                                Case H_Bio.RECORD_TYPE.SPECIAL_1
                                    PunchDevType = "Card"
                                Case Else
                                    PunchDevType = ""

                            End Select

                            ' strAttReceivingYrMnth refers to day 1 of the punch month. PunchTime
                            ' adds hour and minute but drops seconds, and strAttReceivingDate
                            ' keeps only the date for the range test.
                            strAttReceivingYrMnth = CStr(dwYear) & "/" & String.Format(dwMonth, "0#") & "/" & String.Format(1, "0#")
                            PunchTime = CStr(dwYear) & "/" & String.Format(dwMonth, "0#") & "/" & String.Format(dwDay, "0#") & " " & String.Format(dwHour, "0#") & ":" & String.Format(dwMinute, "0#")

                            strAttReceivingDate = CStr(dwYear) & "/" & String.Format(dwMonth, "0#") & "/" & String.Format(dwDay, "0#")

                            ' The range test uses the date only, so a punch late on the dtTo day
                            ' is still kept when dtTo is at midnight.
                            If (blnNewRec = True OrElse (dtFrom <= CDate(strAttReceivingDate) And CDate(strAttReceivingDate) <= dtTo)) Then

                                rowRecord = Ds_GridRec.Tables("Emp_Punch").NewRow
                                rowTblRecord = Ds_GridRec.Tables("Tbl_Punch").NewRow

                                ' The EmpMst lookup matches CardNo against the device user ID. An
                                ' unmatched punch is still added, with Not Found or NA text and
                                ' employee, company and shift IDs of 0.
                                Ds_Emp.Tables("EmpMst").DefaultView.RowFilter = "CardNo='" & dwMachineNumber & "'"
                                If Ds_Emp.Tables("EmpMst").DefaultView.ToTable().Rows.Count > 0 Then
                                    EmployeeId = CInt(Ds_Emp.Tables("EmpMst").DefaultView.ToTable().Rows(0).Item("employee_id"))
                                    EmployeeCode = Ds_Emp.Tables("EmpMst").DefaultView.ToTable().Rows(0).Item("Employee Code").ToString
                                    CardNo = Ds_Emp.Tables("EmpMst").DefaultView.ToTable().Rows(0).Item("CardNo").ToString
                                    EmpName = Ds_Emp.Tables("EmpMst").DefaultView.ToTable().Rows(0).Item("Employee Name").ToString
                                    Branch = Ds_Emp.Tables("EmpMst").DefaultView.ToTable().Rows(0).Item("Branch").ToString
                                    Dept = Ds_Emp.Tables("EmpMst").DefaultView.ToTable().Rows(0).Item("Department").ToString
                                    Designation = Ds_Emp.Tables("EmpMst").DefaultView.ToTable().Rows(0).Item("Designation").ToString
                                    comp_id = CInt(Ds_Emp.Tables("EmpMst").DefaultView.ToTable().Rows(0).Item("comp_id"))
                                    month_start_day = CInt(Ds_Emp.Tables("EmpMst").DefaultView.ToTable().Rows(0).Item("start_day"))
                                    shift_id = CInt(Ds_Emp.Tables("EmpMst").DefaultView.ToTable().Rows(0).Item("shift_id"))
                                    rowRecord("Employee_Code") = EmployeeCode
                                    rowRecord("Card_No") = CardNo
                                    rowRecord("Employee_Name") = EmpName
                                    rowRecord("Branch") = Branch
                                    rowRecord("Department") = Dept
                                    rowRecord("Designation") = Designation
                                    rowRecord("Punch_Time") = CDate(PunchTime)
                                    rowRecord("employee_id") = EmployeeId
                                    ' The pay period starts on the employee's start_day. With
                                    ' start_day 26, a punch on 10 March falls in 26 Feb to 25 Mar,
                                    ' and a punch on 27 March falls in 26 Mar to 25 Apr. A
                                    ' start_day past the punch month's last day falls on that
                                    ' last day.
                                    month_start_day = Math.Min(month_start_day, Date.DaysInMonth(CDate(PunchTime).Year, CDate(PunchTime).Month))
                                    If CDate(PunchTime).Day < month_start_day Then
                                        ' A start_day of 0 or below makes the Date constructor
                                        ' throw. The Catch then unlocks the device and returns the
                                        ' count so far.
                                        punch_start_day = New Date(CDate(PunchTime).Year, CDate(PunchTime).Month, month_start_day)
                                        dtfromdate = punch_start_day.AddMonths(-1)
                                    Else
                                        Dim month_start_dayA As New Date(CDate(PunchTime).Year, CDate(PunchTime).Month, month_start_day)
                                        dtfromdate = month_start_dayA
                                    End If
                                    ' The period ends the day before the next start. With
                                    ' start_day 1 this is the calendar month, for example 1 to 30
                                    ' April.
                                    dttodate = dtfromdate.AddMonths(1).AddDays(-1)

                                    rowRecord("dt_start") = dtfromdate
                                    rowRecord("dt_end") = dttodate
                                    rowTblRecord("Punch_month") = strAttReceivingYrMnth
                                    rowTblRecord("Emp_id") = EmployeeId
                                    rowTblRecord("Card_Number") = CardNo
                                    ' Att_PunchDownDate records when the download ran, from
                                    ' GetISODateTime. Att_PunchRecDate and Punch_RawDate both hold
                                    ' the punch time.
                                    rowTblRecord("Att_PunchDownDate") = GetISODateTime()
                                    rowTblRecord("Att_PunchRecDate") = CDate(PunchTime)
                                    rowTblRecord("Dev_Id") = strDevCode
                                    rowTblRecord("Dev_Location") = LocationCode
                                    rowTblRecord("Dev_Direction") = strDevDirection
                                    rowTblRecord("Punch_RawDate") = CDate(PunchTime)
                                    rowTblRecord("Dev_Verify") = PunchDevType
                                    rowTblRecord("Punch_Tag") = "Device"
                                    rowTblRecord("Aprved_Tag") = "D"
                                    rowTblRecord("Apl_userid") = 0
                                    rowTblRecord("comp_id") = comp_id
                                    ' Punch_Img gets the 8192-byte all-zero array set up by the
                                    ' ReDim above.
                                    rowTblRecord("Punch_Img") = PunchImage
                                    rowTblRecord("remarks") = ""
                                    rowTblRecord("tran_id") = 0
                                    rowTblRecord("shift_id") = shift_id
                                    rowTblRecord("dev_sno") = "NA"
                                    rowTblRecord("att_status") = "NA"
                                    rowTblRecord("antipass") = "NA"
                                Else

                                    rowRecord("Employee_Code") = "Not Found"
                                    rowRecord("Card_No") = Convert.ToString(dwMachineNumber)
                                    rowRecord("Employee_Name") = "NA"
                                    rowRecord("Branch") = "NA"
                                    rowRecord("Department") = "NA"
                                    rowRecord("Designation") = "NA"
                                    rowRecord("Punch_Time") = CDate(PunchTime)

                                    rowTblRecord("Punch_month") = strAttReceivingYrMnth
                                    rowTblRecord("Emp_id") = 0
                                    rowTblRecord("Card_Number") = Convert.ToString(dwMachineNumber)
                                    rowTblRecord("Att_PunchDownDate") = GetISODateTime()
                                    rowTblRecord("Att_PunchRecDate") = CDate(PunchTime)
                                    rowTblRecord("Dev_Id") = strDevCode
                                    rowTblRecord("Dev_Location") = LocationCode
                                    rowTblRecord("Dev_Direction") = strDevDirection
                                    rowTblRecord("Punch_RawDate") = CDate(PunchTime)

                                    rowTblRecord("Dev_Verify") = PunchDevType
                                    rowTblRecord("Punch_Tag") = "Device"
                                    rowTblRecord("Aprved_Tag") = "D"
                                    rowTblRecord("Apl_userid") = 0
                                    rowTblRecord("comp_id") = 0
                                    rowTblRecord("Punch_Img") = PunchImage
                                    rowTblRecord("remarks") = ""
                                    rowTblRecord("tran_id") = 0
                                    rowTblRecord("shift_id") = 0
                                    rowTblRecord("dev_sno") = "NA"
                                    rowTblRecord("att_status") = "NA"
                                    rowTblRecord("antipass") = "NA"
                                End If

                                System.Windows.Forms.Application.DoEvents()
                                ' intLogCount keeps a running total across calls, while iCount
                                ' counts only this call.
                                intLogCount = intLogCount + 1
                                iCount = iCount + 1
                                ' The two rows are added together, so Emp_Punch and Tbl_Punch grow
                                ' row for row in step.
                                Ds_GridRec.Tables("Emp_Punch").Rows.Add(rowRecord)

                                Ds_GridRec.Tables("Tbl_Punch").Rows.Add(rowTblRecord)


                            End If
                            intForcount = intForcount + 1
                        Next i
                    End If

                    ' The label is refreshed once per chunk, not per record.
                    LabelTotal.Text = "Total : " & CStr(intLogCount)
                    LabelTotal.Refresh()

                    startPos = startPos + dwValidDailyEntryCnt
                    remainNum = dwValidDailyEntryNum - startPos
                End While

            End If

            ' AcceptChanges marks every added row Unchanged before the device is unlocked.
            Ds_GridRec.AcceptChanges()
            H_Bio.CmdUnLockDevice()

            Return iCount

        Catch ex As Exception
            ' On any exception the device is unlocked and the count so far is returned. Rows
            ' already added stay in the dataset without AcceptChanges.
            H_Bio.CmdUnLockDevice()

            Return iCount
        End Try

    End Function


    ''' <summary>
    ''' Deletes each row's Enroll_No from the device with CmdDeleteUserInfo(ID, 0). Rows whose call
    ''' returns 0 are copied into Dt_Emp_Failed, which is returned. On Error Resume Next moves past
    ''' any statement that fails, such as a missing column or a bad conversion, and carries on.
    ''' </summary>
    Public Function DeleteEmployee_Hseries(ByVal dbEnrollTble As DataTable, ByVal Dt_Emp_Failed As DataTable) As DataTable
        On Error Resume Next
        Dim iMachineNumber As Integer
        Dim retValue, iFingerNumber As Integer
        Dim Success As Boolean
        Dim kh1 As Date

        For i As Integer = 0 To dbEnrollTble.Rows.Count - 1
            iMachineNumber = dbEnrollTble.Rows(i).Item("Enroll_No")
            iFingerNumber = dbEnrollTble.Rows(i).Item("Finger_No")

            ' Success here means a nonzero return from CmdDeleteUserInfo, so a 0 return counts as
            ' a failure.
            Success = (H_Bio.CmdDeleteUserInfo(iMachineNumber, 0) <> 0)
            If Not Success Then
                Dim objDestRow As DataRow
                Dim objSrcRow As DataRow
                objDestRow = Dt_Emp_Failed.NewRow
                objSrcRow = dbEnrollTble.Rows(i)
                ' The ItemArray is cloned before assignment. Dt_Emp_Failed needs the same column
                ' layout as dbEnrollTble.
                objDestRow.ItemArray = DirectCast(objSrcRow.ItemArray.Clone(), Object())
                Dt_Emp_Failed.Rows.Add(objDestRow)
            End If

        Next

        Return Dt_Emp_Failed

    End Function
    ''' <summary>
    ''' Reads the system info block into shared display strings and returns True only when the call
    ''' returns 0. Counts are right-aligned to width 6, so 42 becomes "    42". The serial number is
    ''' re-encoded the same way as in GetSerialNo_Hseries.
    ''' </summary>
    Public Function GetDeviceInfo_Hseries() As Boolean
        Dim kh As Integer
        Dim SystemInfoA As New H_Bio.SySystemInfo()

        SystemInfoA.cSerialNum = New Byte(12) {}
        SystemInfoA.cManuName = New Byte(15) {}
        SystemInfoA.cDevName = New Byte(7) {}
        SystemInfoA.cAlgVer = New Byte(15) {}
        SystemInfoA.cFirmwareVer = New Byte(23) {}


        System.Windows.Forms.Application.DoEvents()
        kh = &H42
        Dim fromEncoding As System.Text.Encoding = System.Text.Encoding.GetEncoding(20936)
        Try
            kh = H_Bio.CmdGetSystemInfo(SystemInfoA)
        Finally
        End Try
        ' These four strings are set to NA on every call, even when the read fails. The others
        ' keep their previous values unless the read returns 0.
        strDtSaparator = "NA"
        strVarificationMode = "NA"
        strMaxManager = "NA"
        strTotFace = "NA"
        If (kh = 0) Then

            strTotManager = String.Format("{0, 6:D}", SystemInfoA.wAdminCnt)
            strTotUser = String.Format("{0, 6:D}", SystemInfoA.wUserCnt)
            strTotFinger = String.Format("{0, 6:D}", SystemInfoA.wFpCnt)
            strTotRecord = String.Format("{0, 6:D}", SystemInfoA.wLogCnt)
            strTotCard = String.Format("{0, 6:D}", SystemInfoA.wCardCnt)
            strTotPassword = String.Format("{0, 6:D}", SystemInfoA.wPwsCnt)
            strTotSupLogs = String.Format("{0, 6:D}", SystemInfoA.wAdminLogCnt)
            ' The 13 serial bytes go from the GetEncoding code page into the default code page;
            ' zero bytes stay as NUL characters.
            strSerialNo = System.Text.Encoding.Default.GetString(System.Text.Encoding.Convert(fromEncoding, System.Text.Encoding.[Default], SystemInfoA.cSerialNum, 0, 13))

            Return True

        Else

            Return False

        End If
    End Function

End Module
