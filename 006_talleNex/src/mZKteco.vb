' Drives an attendance terminal through the zkemkeeper COM object axCZKEM1: connecting, getting
' and setting the clock, backing up and restoring users with finger and face templates, deleting
' users, changing privileges and names, downloading punch logs into DataSets, clearing data and
' reading counters. Connect_Zkeeper runs first and stores the device number in the shared
' intDeviceCode, which the other functions pass to the device; SetName_ZKteco takes its own number
' and Restore_ZKteco sets it to 1. Most operations disable the device, do their work, refresh
' after writes and enable it again. Functions that write many rows return a DataTable holding
' whole copies of the rows the device refused.
Imports zkemkeeper
Imports System.Runtime.InteropServices
Imports System.Management
Imports System.Data.SqlClient
''' <summary>
''' A standard module, so its members are reached from anywhere in the project without a qualifier,
''' and axCZKEM1 lives for the whole run of the program.
''' </summary>
Module mZKteco
#Region "Machine Specific 3"
    ''' <summary>
    ''' One COM object is shared by every function here, so only one device is connected at a time;
    ''' Connect_Zkeeper disconnects it before opening each new connection.
    ''' </summary>
    Public axCZKEM1 As New zkemkeeper.CZKEMClass


    ''' <summary>
    ''' Opens a connection over the chosen transport. On success it stores strDeviceCode in
    ''' intDeviceCode; on failure it stores 0. The transport name is matched without regard to case,
    ''' so "network" works as well as "NETWORK". An unknown transport leaves blnConn False and
    ''' returns False. A failed USB search also returns False, before any connect call is made.
    ''' "USB" and "COMM PORT" both end in Connect_Com with intCommPort, the device code as a 16-bit
    ''' number and intbaudRate. "NETWORK" uses only strIpAddress and intPortNum.
    ''' </summary>
    Public Function Connect_Zkeeper(ByVal strDeviceCode As String, ByVal strIpAddress As String, ByVal strCommunicationType As String, ByVal intPortNum As Integer, ByVal intPassword As Integer, ByVal intCommPort As Integer, ByVal intbaudRate As Integer, ByVal intIsCloudDev As Integer) As Boolean
        Try

            Dim blnConn As Boolean
            Dim intDeviceIndex As Integer = 0
            Dim strComList As String = ""

            Dim intTypeOfDevice As Integer = 0
            'disconnect from All Devices 
            axCZKEM1.Disconnect()
            ' The password is set before any Connect call below, so the connection that call opens
            ' uses it.
            axCZKEM1.SetCommPassword(intPassword)

            Select Case strCommunicationType.ToUpper
                Case "USB"
                    Dim scUSb As New SearchforUSBCom
                    ' SearchforCom is handed the password, and a False result ends the function
                    ' before any port is opened.
                    Dim blnSucc As Boolean = scUSb.SearchforCom(intPassword)
                    If blnSucc = False Then Return False
                    For intDeviceIndex = 1 To 9
                        If strComList.IndexOf(intDeviceIndex.ToString) > -1 Then
                            Exit For
                        End If
                    Next
                    ' The USB path ends in the same serial connect as "COMM PORT", using the port
                    ' the caller passed.
                    blnConn = axCZKEM1.Connect_Com(intCommPort, Convert.ToInt16(strDeviceCode), intbaudRate)

                Case "COMM PORT"
                    blnConn = axCZKEM1.Connect_Com(intCommPort, Convert.ToInt16(strDeviceCode), intbaudRate)
                Case "NETWORK"
                    ' A network connect ignores the port, baud and device-code arguments; the
                    ' device code is still converted on success below.
                    blnConn = axCZKEM1.Connect_Net(strIpAddress, intPortNum)
            End Select

            If blnConn = True Then
                ' This becomes the device number for all later calls; a code such as "001" becomes
                ' 1.
                intDeviceCode = Convert.ToInt32(strDeviceCode)
                Return True
            Else
                intDeviceCode = 0
                Return False
            End If

        Catch ex As Exception
            ' Any exception reports failure. For example, a device code that is not a number makes
            ' the Int16 conversion throw, and intDeviceCode keeps its earlier value.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the device clock and returns it as "year-month-day hour:minute:second", built by plain
    ''' ToString, so the parts are not zero-padded; month 3 gives "-3-". If the read fails, it
    ''' returns "".
    ''' </summary>
    Public Function GetTime_ZKteco() As String
        Dim idwYear As Integer = 0
        Dim idwMonth As Integer = 0
        Dim idwDay As Integer = 0
        Dim idwHour As Integer = 0
        Dim idwMinute As Integer = 0
        Dim idwSecond As Integer = 0
        Dim blnReply As Boolean = False

        ' The device is disabled around the read and re-enabled after both the success and the
        ' failure path.
        axCZKEM1.EnableDevice(intDeviceCode, False) 'disable the device

        blnReply = axCZKEM1.GetDeviceTime(intDeviceCode, idwYear, idwMonth, idwDay, idwHour, idwMinute, idwSecond)
        If blnReply = True Then
            GetTime_ZKteco = idwYear.ToString + "-" + idwMonth.ToString + "-" + idwDay.ToString + " " + idwHour.ToString + ":" + idwMinute.ToString + ":" + idwSecond.ToString
        Else
            GetTime_ZKteco = ""
        End If
        axCZKEM1.EnableDevice(intDeviceCode, True) 'enable the device
    End Function


    ''' <summary>
    ''' Calls SetDeviceTime, which takes only the device number, and returns whether it succeeded.
    ''' RefreshData runs only after a successful write. The device is re-enabled in either case.
    ''' </summary>
    Public Function SetTime_ZKteco() As Boolean
        Dim blnFlg As Boolean = False
        axCZKEM1.EnableDevice(intDeviceCode, False) 'disable the device
        blnFlg = axCZKEM1.SetDeviceTime(intDeviceCode)

        If blnFlg = True Then
            axCZKEM1.RefreshData(intDeviceCode)
        End If
        axCZKEM1.EnableDevice(intDeviceCode, True) 'enable the device
        Return blnFlg
    End Function

    ''' <summary>
    ''' Appends to dbEnrollTble, for each device user, one row per stored template: a face row with
    ''' Finger_No 50, and a row for each finger index 0 to 9 that has a template. A user with
    ''' neither gets one bare row. The same table is returned, and it must already have the columns
    ''' written here. Names come from the employee list matched on CardNo, not from the device; "NA"
    ''' is used when no employee matches. Each row is accepted as soon as it is added, so every row
    ''' has RowState Unchanged.
    ''' </summary>
    Public Function Backup_ZKteco(ByVal dbEnrollTble As DataTable) As DataTable

        Dim dbEmpName As String = ""
        Dim strPassword As String = ""
        Dim intPrivilige As Integer = 0
        Dim blnEnabled As Boolean = False

        ' Restore_ZKteco reads Finger_No 50 back to tell face rows from finger rows.
        Dim intFingerNumber As Integer = 50 'for face data
        Dim strFaceTemplate As String = ""  'ZK face template field is only single Hence we take template no -50 
        Dim intTmpLength As Integer = 0

        Dim intEnrollNo As Integer = 0
        Dim strEnrollNo As String = ""
        Dim intDevID As Integer = 0
        Dim intFlag As Integer = 0

        Dim strCardData As String = ""

        Dim intTmpNo As Integer = 0
        Dim strFPTemplate As String = ""
        Dim intLenth As Integer = 0
        Dim blnRecFound As Boolean = False

        Dim drtnew As DataRow

        axCZKEM1.EnableDevice(intDeviceCode, False) 'disable the device
        ' The user list and the templates are both loaded before the loop, which then walks the
        ' users one call at a time.
        axCZKEM1.ReadAllUserID(intDeviceCode)
        axCZKEM1.ReadAllTemplate(intDeviceCode)
        Dim DsEmployee As New DataSet
        ' The employee list is loaded once here and filtered for each user below, rather than
        ' queried once per user.
        Using Device As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbtype)
            DsEmployee = Device.GetDeviceEmployee(strDbtype)
        End Using

        ' Each call yields the next user until it returns False. The device name it writes into
        ' dbEmpName is overwritten just below.
        While axCZKEM1.SSR_GetAllUserInfo(intDeviceCode, strEnrollNo, dbEmpName, strPassword, intPrivilige, blnEnabled)


            ' The filter picks the employee whose CardNo equals the enroll number; the first match
            ' gives the name.
            DsEmployee.Tables(0).DefaultView.RowFilter = "CardNo='" & strEnrollNo & "'"

            If DsEmployee.Tables(0).DefaultView.ToTable.Rows.Count > 0 Then

                dbEmpName = DsEmployee.Tables(0).DefaultView.ToTable.Rows(0).Item("Employee Name").ToString
            Else
                dbEmpName = "NA"
            End If
            blnRecFound = False

            ' An empty password is stored as "0" so the Convert.ToInt32 calls below get a number.
            ' Restore_ZKteco turns "0" back into an empty password.
            If strPassword = String.Empty Then
                strPassword = "0"
            End If

            ' GetStrCardNumber takes no user number, so it is called right after the user fetch it
            ' belongs to. The same card text goes into every row of this user.
            axCZKEM1.GetStrCardNumber(strCardData)  '' CardData

            ' The face template is looked up under index 50, and its length goes to FaceLength.
            If axCZKEM1.GetUserFaceStr(intDeviceCode, strEnrollNo, intFingerNumber, strFaceTemplate, intTmpLength) = True Then
                drtnew = dbEnrollTble.NewRow()
                drtnew.Item("Device_Id") = intDeviceCode
                drtnew.Item("Enroll_No") = strEnrollNo
                drtnew.Item("EnrollName") = dbEmpName
                drtnew.Item("Finger_No") = intFingerNumber
                drtnew.Item("Privilige") = intPrivilige
                drtnew.Item("Password") = Convert.ToInt32(strPassword)
                drtnew.Item("User_EnbStat") = blnEnabled
                drtnew.Item("CardData") = strCardData
                drtnew.Item("Face_Data") = strFaceTemplate

                drtnew.Item("FaceLength") = intTmpLength

                ' The backup date is today at midnight, with no time part.
                drtnew.Item("Backup_Date") = New Date(Date.Today.Year, Date.Today.Month, Date.Today.Day)
                dbEnrollTble.Rows.Add(drtnew)
                ' AcceptChanges after each add marks the row Unchanged at once.
                dbEnrollTble.AcceptChanges()
                blnRecFound = True
            End If

            intTmpNo = 0
            ' Finger indexes 0 through 9 are tried. Each one found adds its own row with its
            ' template text, flag and length.
            Do While intTmpNo <= 9 '' Finger Loops for Available Template
                If axCZKEM1.GetUserTmpExStr(intDeviceCode, strEnrollNo, intTmpNo, intFlag, strFPTemplate, intLenth) = True Then
                    drtnew = dbEnrollTble.NewRow()
                    drtnew.Item("Device_Id") = intDeviceCode
                    drtnew.Item("Enroll_No") = strEnrollNo
                    drtnew.Item("EnrollName") = dbEmpName
                    drtnew.Item("Finger_No") = intTmpNo
                    drtnew.Item("Privilige") = intPrivilige
                    drtnew.Item("Password") = Convert.ToInt32(strPassword)
                    drtnew.Item("User_EnbStat") = blnEnabled
                    drtnew.Item("CardData") = strCardData
                    drtnew.Item("FP_Data_String") = strFPTemplate
                    drtnew.Item("User_Flag") = intFlag
                    ' The finger template length is also stored in the FaceLength column, so that
                    ' column holds the length for both row kinds.
                    drtnew.Item("FaceLength") = intLenth
                    drtnew.Item("Backup_Date") = New Date(Date.Today.Year, Date.Today.Month, Date.Today.Day)
                    dbEnrollTble.Rows.Add(drtnew)
                    dbEnrollTble.AcceptChanges()
                    blnRecFound = True
                End If
                intTmpNo = intTmpNo + 1
            Loop

            ' A user with no face and no finger template still gets one row with Finger_No 0, so
            ' the user (name, card, privilege, enabled) survives a restore. It has no template, so
            ' Restore_ZKteco only creates the user from it.
            If blnRecFound = False Then
                drtnew = dbEnrollTble.NewRow()
                drtnew.Item("Device_Id") = intDeviceCode
                drtnew.Item("Enroll_No") = strEnrollNo
                drtnew.Item("EnrollName") = dbEmpName
                drtnew.Item("Finger_No") = 0
                drtnew.Item("Privilige") = intPrivilige
                drtnew.Item("Password") = Convert.ToInt32(strPassword)
                drtnew.Item("User_EnbStat") = blnEnabled
                drtnew.Item("CardData") = strCardData
                drtnew.Item("Face_Data") = ""

                drtnew.Item("Backup_Date") = New Date(Date.Today.Year, Date.Today.Month, Date.Today.Day)
                dbEnrollTble.Rows.Add(drtnew)
                dbEnrollTble.AcceptChanges()
            End If

        End While

        ' The device is re-enabled only after every user and template has been read.
        axCZKEM1.EnableDevice(intDeviceCode, True) 'enable the device

        Backup_ZKteco = dbEnrollTble

    End Function

    ''' <summary>
    ''' Writes each backup row back to the device. It first sets the user's info, then, depending on
    ''' strDeviceCategory, the finger or face template the row holds. Every template row repeats the
    ''' user fields, so SSR_SetUserInfo runs once per row, not once per user. Rows the device
    ''' refuses are copied into Dt_Emp_Failed, and that table is returned. An exception shows a
    ''' message, skips the re-enable below and returns Nothing.
    ''' </summary>
    Public Function Restore_ZKteco(ByVal strDeviceCategory As String, ByVal dbEnrollTble As DataTable, ByVal Dt_Emp_Failed As DataTable) As DataTable
        Try
            Dim strCardNo As String = ""

            Dim strEmpName As String = ""
            Dim blnStatus As Boolean = False
            Dim strCardData As String = ""

            Dim strPassword As String = ""
            Dim intFingerNo As Integer = 0
            Dim strFingerNo As String = ""

            Dim intFlag As Integer = 0
            Dim strTamplate As String = ""

            Dim intCount As Integer = 0
            Dim strFlag As String = ""

            Dim strPrivilige As String = ""
            Dim intPrivilige As Integer = 0

            Dim strFaceData As String = ""
            Dim intFaceLength As Integer = 0

            ' Sets the shared device number to 1 for this call and for later ones, whatever
            ' Connect_Zkeeper stored.
            intDeviceCode = 1
            axCZKEM1.EnableDevice(intDeviceCode, False) 'disable the device


            intCount = 0


            ' An empty table only disables and re-enables the device and skips RefreshData.
            If dbEnrollTble.Rows.Count <> 0 Then


                For Each drw As DataRow In dbEnrollTble.Rows
                    strCardNo = drw("Enroll_No")
                    strCardData = drw("CardData")
                    ' Finger_No is read as text: 50 marks a face row, and 0 to 9 mark a finger
                    ' row.
                    strFingerNo = drw("Finger_No")    'Finger Index  

                    ' A DBNull column becomes empty text. A stored password of "0", written by
                    ' Backup_ZKteco for an empty password, becomes empty again two lines below.
                    intPrivilige = IIf(IsDBNull(drw("Privilige")) = True, "", drw("Privilige"))
                    strPassword = IIf(IsDBNull(drw("Password")) = True, "", drw("Password"))
                    strEmpName = IIf(IsDBNull(drw("EnrollName")) = True, "", drw("EnrollName"))
                    If strPassword = "0" Then strPassword = ""
                    blnStatus = drw("User_EnbStat")
                    strFlag = IIf(IsDBNull(drw("User_Flag")) = True, "", drw("User_Flag"))
                    strTamplate = IIf(IsDBNull(drw("FP_Data_String")) = True, "", drw("FP_Data_String"))
                    strFaceData = IIf(IsDBNull(drw("Face_Data")) = True, "", drw("Face_Data"))
                    ' A missing face length becomes 0.
                    intFaceLength = IIf(IsDBNull(drw("FaceLength")) = True, 0, drw("FaceLength"))
                    ' A card number of "" or "0" is not sent. Any other value is staged so that
                    ' the SSR_SetUserInfo call below stores it with the user.
                    If (strCardData <> "") And (strCardData <> "0") Then axCZKEM1.SetStrCardNumber(strCardData) ''Get Card No 

                    ' Templates are written only after the user info is accepted. A refused row
                    ' goes whole to Dt_Emp_Failed, and its template is not written.
                    If axCZKEM1.SSR_SetUserInfo(intDeviceCode, strCardNo, strEmpName, strPassword, intPrivilige, blnStatus) = True Then
                        ' VB runs only the first matching Case. "Face & Finger" always takes this
                        ' finger branch, so its face rows (Finger_No 50) are written there.
                        Select Case strDeviceCategory

                            Case "Finger", "Face & Finger", "Finger & Picture", "Palm & Finger" 'if device is palm & finger
                                ' Rows with Finger_No 50 hold the face and are written here only for a
                                ' "Face & Finger" device. The string is compared to 50 as a number.
                                If strFingerNo = 50 Then
                                    If strDeviceCategory = "Face & Finger" Then axCZKEM1.SetUserFaceStr(intDeviceCode, strCardNo, strFingerNo, strFaceData, intFaceLength)
                                Else

                                    ' A finger template is written only when index, flag and
                                    ' template text are all present. The bare user rows from
                                    ' Backup_ZKteco have no flag or template, so they only create
                                    ' the user.
                                    If (strFingerNo <> String.Empty) And (strFlag <> String.Empty) And (strTamplate <> String.Empty) Then
                                        intFingerNo = Convert.ToInt32(strFingerNo)
                                        intFlag = Convert.ToInt32(strFlag)
                                        axCZKEM1.SetUserTmpExStr(intDeviceCode, strCardNo, intFingerNo, intFlag, strTamplate)
                                    End If
                                End If


                            ' A "Face" device writes only rows with Finger_No 50. Its finger rows
                            ' still set the user info above.
                            Case "Face", "Face & Finger"
                                If strFingerNo = 50 Then
                                    axCZKEM1.SetUserFaceStr(intDeviceCode, strCardNo, strFingerNo, strFaceData, intFaceLength)
                                End If

                        End Select
                    Else
                        ' ItemArray copies the columns in order, so Dt_Emp_Failed must have the
                        ' same columns, in the same order, as dbEnrollTble.
                        Dim values As Object = drw.ItemArray
                        Dim drF1 As DataRow = Dt_Emp_Failed.NewRow
                        drF1.ItemArray = values
                        Dt_Emp_Failed.Rows.Add(drF1)
                        Dt_Emp_Failed.AcceptChanges()

                    End If
                Next

                ' One refresh runs after all rows, not one per row.
                axCZKEM1.RefreshData(intDeviceCode) ''the data in the device should be updated

            End If
            axCZKEM1.EnableDevice(intDeviceCode, True) 'enable the device

            Restore_ZKteco = Dt_Emp_Failed

        Catch ex As Exception
            ' The error is shown to the user, and the function then returns Nothing instead of the
            ' failed-row table.
            ShowErrorMessage(ex)
        End Try
    End Function


    ''' <summary>
    ''' For each row, deletes the enroll data for that row's Enroll_No and Finger_No, and refreshes
    ''' after each success. Failed rows are copied to Dt_Emp_Failed, which is returned. Because of
    ''' On Error Resume Next, a runtime error, such as a missing column, moves on to the next
    ''' statement instead of stopping the loop.
    ''' </summary>
    Public Function DeleteEmployee_ZKteco(ByVal dbEnrollTble As DataTable, ByVal Dt_Emp_Failed As DataTable) As DataTable
        On Error Resume Next

        Dim intEnrollNo As String
        Dim intBackupNumber As Integer
        Dim dwErrorCode As Integer = 0,
            lwRet As Integer = 0,
            intUserid As Integer = 0
        Dim drF As DataRow

        ' intUserid is 0, so the loop covers every row from the first.
        For lwRet = intUserid To dbEnrollTble.Rows.Count - 1  'update status for each grid row
            intEnrollNo = dbEnrollTble.Rows(lwRet)("Enroll_No")  'Get card no
            ' Backup_ZKteco rows carry 0 to 9 for fingers and 50 for the face, and that number is
            ' passed to the delete unchanged.
            intBackupNumber = dbEnrollTble.Rows(lwRet)("Finger_No")  'Get finger no
            If axCZKEM1.SSR_DeleteEnrollData(intDeviceCode, intEnrollNo, intBackupNumber) Then
                axCZKEM1.RefreshData(intDeviceCode)
            Else
                ' The error code of the failed delete decides the skip below.
                axCZKEM1.GetLastError(dwErrorCode)
                ' A failure with error code 0 on backup number 11 is not recorded as failed.
                If (dwErrorCode = 0) And (intBackupNumber = 11) Then
                    Continue For
                End If
                drF = Dt_Emp_Failed.NewRow
                Dim values As Object = dbEnrollTble.Rows(lwRet).ItemArray
                drF.ItemArray = values
                Dt_Emp_Failed.Rows.Add(drF)
            End If
        Next

        ' Rows added to Dt_Emp_Failed here are not accepted, so they keep RowState Added.
        DeleteEmployee_ZKteco = Dt_Emp_Failed
    End Function

    ''' <summary>
    ''' For each permission row, writes intPrivilege to the device user with that card_no. When the
    ''' user exists, its device name, password, card and enable flag are kept. The role is then
    ''' recorded in the employees table: "ADMIN" for privilege 3 and "USER" for any other value. A
    ''' row goes to Dt_Emp_Failed when its card number is longer than PIN2Width, when it fails the
    ''' digit check below, or when the device refuses the write. The three device options are read
    ''' once, before the loop, and must be numeric text.
    ''' </summary>
    Public Function SetAdmin_ZKteco(ByVal Dt_Permission As DataTable, ByVal Dt_Emp_Failed As DataTable, ByVal intPrivilege As Integer, ByVal strDatabaseType As String) As DataTable
        Dim blnStatus As Boolean
        Dim intPin2Width As Integer = 0
        Dim intIsABCPinEnable As Integer = 0
        Dim intPrivilege2 As Integer
        Dim intT9FunOn As Integer = 0
        Dim strParamValue As String = ""
        Dim lngRowCount As Integer = 0
        Dim i As Integer
        Dim strCardNo As String
        Dim strEmpName As String
        Dim strCardData As String = ""
        Dim strPassword As String = ""
        Dim drF As DataRow
        blnStatus = True

        axCZKEM1.GetSysOption(intDeviceCode, "~PIN2Width", strParamValue)
        ' A card number passes the length check below only when its length does not exceed this
        ' value.
        intPin2Width = Convert.ToInt32(strParamValue)

        axCZKEM1.GetSysOption(intDeviceCode, "~IsABCPinEnable", strParamValue)
        intIsABCPinEnable = Convert.ToInt32(strParamValue)

        axCZKEM1.GetSysOption(intDeviceCode, "~T9FunOn", strParamValue)
        intT9FunOn = Convert.ToInt32(strParamValue)

        For i = 0 To Dt_Permission.Rows.Count - 1

            strCardNo = Dt_Permission.Rows(i).Item("card_no")
            strEmpName = Dt_Permission.Rows(i).Item("Name")
            ' A card the device does not hold yet is written with no password or card, enabled,
            ' not with the previous row's.
            strPassword = "" : strCardData = "" : blnStatus = True
            If strCardNo.Length <= intPin2Width Then

                ' The digit check runs unless both options are nonzero. For example, "A12" or
                ' "012" is rejected when either option is 0 and passes when both are 1.
                If intIsABCPinEnable = 0 OrElse intT9FunOn = 0 Then
                    If strCardNo.Substring(0, 1) = "0" Then GoTo ERROR1
                    For Each c As Char In strCardNo.ToCharArray
                        If Char.IsDigit(c) = False Then GoTo ERROR1
                    Next
                End If

                ' The device is disabled for each row and re-enabled for each row at NEXTROW. Rows
                ' rejected before this point still reach that enable call.
                axCZKEM1.EnableDevice(intDeviceCode, False) 'disable the device

                ' When the user exists, this call replaces strEmpName, strPassword and blnStatus
                ' with the device's values. intPrivilege2 receives the old privilege and is not
                ' written back.
                If axCZKEM1.SSR_GetUserInfo(intDeviceCode, strCardNo, strEmpName, strPassword, intPrivilege2, blnStatus) = True Then

                    axCZKEM1.GetStrCardNumber(strCardData)
                    ' A card value of "0" is treated as no card.
                    If strCardData.Equals("0") Then strCardData = ""

                End If

                ' The staged card is empty for a user the device does not hold, so that user is
                ' written without a card.
                axCZKEM1.SetStrCardNumber(strCardData)

                If axCZKEM1.SSR_SetUserInfo(intDeviceCode, strCardNo, strEmpName, strPassword, intPrivilege, blnStatus) = True Then

                    Using cm As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                        ' The update statement is run through cm.DeleteBackup, with any quote in
                        ' the card number doubled before it goes into the SQL text.
                        If intPrivilege = 3 Then
                            cm.DeleteBackup("Update employees set dev_admin='ADMIN' where CARD_NO='" & strCardNo.Replace("'", "''") & "' ", strDatabaseType)
                        Else
                            cm.DeleteBackup("Update employees set dev_admin='USER' where CARD_NO='" & strCardNo.Replace("'", "''") & "' ", strDatabaseType)
                        End If
                    End Using
                    GoTo NEXTROW

                End If

            End If

' Reached by a rejected card number, a card that is too long, or a refused write. The whole
' permission row is copied, so Dt_Emp_Failed needs the same columns in the same order.
ERROR1:
            Dim values As Object = Dt_Permission.Rows(i).ItemArray
            drF = Dt_Emp_Failed.NewRow
            drF.ItemArray = values
            Dt_Emp_Failed.Rows.Add(drF)

NEXTROW:
            ' Every row, whether it passed or failed, ends with a refresh and a re-enable.
            axCZKEM1.RefreshData(intDeviceCode) ''the data in the device should be updated

            axCZKEM1.EnableDevice(intDeviceCode, True) 'enable the device
        Next

        SetAdmin_ZKteco = Dt_Emp_Failed
    End Function


    ''' <summary>
    ''' Adds to Ds_Permission's first table one row for each device user. Code, name, card, branch
    ''' and role come from the dsEnrolls employee whose CardNo equals the enroll number. Any device
    ''' privilege above 0 shows as "ADMIN". Otherwise a known employee keeps the stored dev_admin
    ''' value, and an unknown one shows "USER" with the enroll number as both code and card and "NA"
    ''' as name and location. The added rows are not accepted.
    ''' </summary>
    Public Function GetAdmin_ZKteco(ByVal dsEnrolls As DataSet, ByVal Ds_Permission As DataSet) As DataSet


        Dim intEnrollNo As String = ""
        Dim strName As String = ""
        Dim strCardStr As String
        Dim strPassword As String = ""
        Dim blnEnabled As Boolean = False
        Dim strEmpName As String
        Dim strBranch As String
        Dim strEnrollNo As String
        Dim strDevAdmin As String
        Dim intAdminPrivilge As Integer = 0
        Dim intEmpNo As Integer


        axCZKEM1.EnableDevice(intDeviceCode, False) 'disable the device
        axCZKEM1.ReadAllUserID(intDeviceCode)

        ' intEnrollNo is declared As String and receives each enroll number in turn until the call
        ' returns False.
        While axCZKEM1.SSR_GetAllUserInfo(intDeviceCode, intEnrollNo, strName, strPassword, intAdminPrivilge, blnEnabled) = True
            Dim drf As DataRow = Ds_Permission.Tables(0).NewRow
            ' The filter on dsEnrolls is left set after the loop ends.
            dsEnrolls.Tables(0).DefaultView.RowFilter = "CardNo='" & intEnrollNo & "'"
            If dsEnrolls.Tables(0).DefaultView.ToTable.Rows.Count > 0 Then
                intEmpNo = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("employee_id")
                strCardStr = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("Employee Code").ToString
                strEnrollNo = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("CardNo").ToString
                strEmpName = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("Employee Name").ToString
                strDevAdmin = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("dev_admin").ToString
                strBranch = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("Branch").ToString
                drf.Item("chk") = 0
                drf.Item("Employee_Code") = strCardStr
                drf.Item("Name") = strEmpName
                drf.Item("card_no") = strEnrollNo
                drf.Item("Location") = strBranch

                ' The device privilege overrides the stored role only upward; a privilege of 0
                ' defers to the database value.
                If intAdminPrivilge > 0 Then
                    drf.Item("dev_admin") = "ADMIN"
                Else
                    drf.Item("dev_admin") = strDevAdmin
                End If

            Else
                intEmpNo = 0
                strCardStr = "0"
                strEnrollNo = intEnrollNo.ToString
                strEmpName = "NA"


                drf.Item("chk") = 0
                drf.Item("Employee_Code") = strEnrollNo
                drf.Item("Name") = strEmpName
                drf.Item("card_no") = strEnrollNo
                drf.Item("Location") = "NA"
                If intAdminPrivilge > 0 Then
                    drf.Item("dev_admin") = "ADMIN"
                Else
                    drf.Item("dev_admin") = "USER"
                End If

            End If
            Ds_Permission.Tables(0).Rows.Add(drf)
        End While
        ' The device is re-enabled only after every user has been read.
        axCZKEM1.EnableDevice(intDeviceCode, True) 'enable the device

        GetAdmin_ZKteco = Ds_Permission
    End Function


    ''' <summary>
    ''' Renames each listed card on the device to the row's "Employee Name". When the user exists,
    ''' the device's password, privilege, enable flag and card are kept. A card the device does not
    ''' hold is created with an empty password, privilege 0, disabled and no card. Rows the device
    ''' refuses are copied to Dt_Emp_Failed, which is returned. Every call uses lngDeviceCode rather
    ''' than the shared intDeviceCode.
    ''' </summary>
    Public Function SetName_ZKteco(ByVal lngDeviceCode As Long, ByVal strDeviceCategory As String, ByVal dbEnrollTble As DataTable, ByVal Dt_Emp_Failed As DataTable) As DataTable

        Dim drfTemp As DataRow
        Dim strCardNo As String = ""
        Dim strCardData As String = ""
        Dim blnStatus As Boolean = False
        Dim strEmpName As String = ""
        Dim strPassword As String = ""
        Dim intPrivilige As Integer = 0
        Dim intFlag As Integer = 0
        Dim strTamplate As String = ""
        Dim intIndex As Integer = 0
        Dim strFingerNo As String = ""
        Dim intTmpLength As Integer = 0

        Dim strEnrollNo As String = ""
        Dim strDtTime As String = ""
        Dim intCount As Integer = 0
        Dim strLocation As String = ""


        axCZKEM1.EnableDevice(lngDeviceCode, False)


        intCount = 0
        If dbEnrollTble.Rows.Count <> 0 Then

            For Each drfTemp In dbEnrollTble.Rows
                strCardNo = drfTemp.Item("cardno")
                strCardData = ""
                ' A card the device does not hold yet takes these start values, not the previous
                ' row's password, privilege and enable flag.
                strPassword = "" : intPrivilige = 0 : blnStatus = False


                ' The name this call returns is replaced by the row's name two lines below; only
                ' password, privilege, enable flag and card are kept.
                If axCZKEM1.SSR_GetUserInfo(lngDeviceCode, strCardNo, strEmpName, strPassword, intPrivilige, blnStatus) = True Then
                    axCZKEM1.GetStrCardNumber(strCardData)   ''Get Card No 
                    If strCardData.Equals("0") Then strCardData = ""
                End If
                ' Only a real card number is sent; "" and "0" are not.
                If (strCardData <> "") AndAlso (strCardData <> "0") Then axCZKEM1.SetStrCardNumber(strCardData)

                strEmpName = drfTemp.Item("Employee Name")

                ' The row's "Employee Name" is cast to String here, so a DBNull name would raise
                ' an error rather than be sent.
                If axCZKEM1.SSR_SetUserInfo(lngDeviceCode, strCardNo, strEmpName, strPassword, intPrivilige, blnStatus) = False Then
                    Dim values As Object = drfTemp.ItemArray
                    Dim drF As DataRow = Dt_Emp_Failed.NewRow
                    drF.ItemArray = values
                    Dt_Emp_Failed.Rows.Add(drF)
                    Dt_Emp_Failed.AcceptChanges()
                End If


            Next
            ' One refresh runs after all rows, and only when the table has rows.
            axCZKEM1.RefreshData(lngDeviceCode) ''the data in the device should be updated
        End If
        axCZKEM1.EnableDevice(lngDeviceCode, True) 'enable the device
        SetName_ZKteco = Dt_Emp_Failed
    End Function


    ''' <summary>
    ''' Reads attendance logs and adds one display row to Emp_Punch and one storage row to Tbl_Punch
    ''' in Ds_GridRec for each log. Both rows are filled from the EmpMst employee whose CardNo
    ''' equals the enroll number. With blnNewRec the new-log read is used and every log is kept;
    ''' otherwise all logs are read and only those whose date lies from dtFrom to dtTo are kept.
    ''' intLogCount and LabelTotal carry a running count across calls. The connection is closed at
    ''' the end, so Connect_Zkeeper must run again before the next device call.
    ''' </summary>
    Public Function DownloadPunch_Zkeeper(ByVal strDevCode As String, ByVal strDevDirection As String, ByVal strDevSrGot As String, ByVal blnNewRec As Boolean, ByVal dtFrom As Date, ByVal dtTo As Date, ByRef Ds_GridRec As DataSet, ByVal Ds_Emp As DataSet, ByVal strCategoryNm As String, ByRef intLogCount As Integer, ByRef LabelTotal As Label) As Integer
        Try

            Dim blnRes As Boolean
            'Device variables		
            Dim intVerifyMode As Integer
            Dim intDateYear As Integer
            Dim intDateMonth As Integer
            Dim intDateDay As Integer
            Dim intDateHour As Integer
            Dim intDateMinute As Integer
            Dim intDateSecond As Integer
            Dim intEnrollNo As Integer
            Dim intInOutMode As Integer
            Dim DT_From As New DateTime
            Dim DT_TO As New DateTime
            Dim strCompDevCode As String

            Dim intDevID As Integer
            Dim strCardNo As String
            Dim strPunchDate As String

            Dim strVerify As String
            Dim intEmpID As Integer
            Dim strEmpCode As String
            Dim strEmpName As String

            Dim strBranchName As String
            Dim strDepartName As String
            Dim strDegName As String
            Dim intCompId As Integer
            Dim intStartDay As Integer
            Dim intdefaultshiftid As Integer
            Dim intCount As Integer

            Dim intPassword As Integer
            Dim strPunchTime As String = String.Empty
            Dim strMonth As String = String.Empty
            Dim strAttStatus As String = "NA"
            Dim strAntipass As String = "NA"
            'device

            Application.DoEvents()

            ' The device is disabled for the download, and the session ends with Disconnect below
            ' rather than a re-enable.
            blnRes = axCZKEM1.EnableDevice(intDeviceCode, False)
            ' The serial number is written into every Tbl_Punch row as dev_sno.
            blnRes = axCZKEM1.GetSerialNumber(intDeviceCode, strCompDevCode)    ''Get Device Serial No
            If blnNewRec = True Then    ''Only New Record Download
                blnRes = axCZKEM1.ReadGeneralLogData(intDeviceCode)
            Else
                blnRes = axCZKEM1.ReadAllGLogData(intDeviceCode)    'Read All Attendance Record From the Device
            End If

            ' If the read fails, no rows are added, but the function still disconnects and sets
            ' its result to True.
            If blnRes = True Then   'if successful in reading record
                Application.DoEvents()
                ' Each call returns the next log until none remain; all the punch values arrive
                ' through ByRef arguments.
                Do While axCZKEM1.SSR_GetGeneralLogData(intDeviceCode, intEnrollNo, intVerifyMode, _
                                                        intInOutMode, intDateYear, intDateMonth, intDateDay, _
                               intDateHour, intDateMinute, intDateSecond, intPassword) = True

                    ' A new zero-filled array of 8192 bytes is created for each log and stored in
                    ' Punch_Img.
                    Dim byBuffer1(8191) As Byte
                    ' The punch time is built to the minute, so seconds are dropped.
                    strPunchTime = intDateYear & "/" & String.Format(intDateMonth, "0#") & "/" & String.Format(intDateDay, "0#") _
                                  & " " & String.Format(intDateHour, "0#") & ":" & String.Format(intDateMinute, "0#")
                    ' strMonth is built from the punch year and month with day 1 and becomes
                    ' Punch_month.
                    strMonth = intDateYear & "/" & String.Format(intDateMonth, "0#") & "/" & String.Format(1, "0#")
                    strPunchDate = intDateYear & "/" & String.Format(intDateMonth, "0#") & "/" & String.Format(intDateDay, "0#")

                    If Not blnNewRec Then
                        ' The punch date at midnight is compared with the range, so a punch at any
                        ' time on the dtTo date is kept when dtTo is that day at midnight or
                        ' later.
                        If Not (dtFrom <= CDate(strPunchDate) And CDate(strPunchDate) <= dtTo) Then Continue Do
                    End If
                    Dim drGridRec As DataRow = Ds_GridRec.Tables("Emp_Punch").NewRow()
                    Dim drTblPunch As DataRow = Ds_GridRec.Tables("Tbl_Punch").NewRow()
                    ' Only the low byte of the verify mode is used; 257 becomes 1 and shows as
                    ' "Fp". Codes not listed below show as "--".
                    intVerifyMode = intVerifyMode Mod 256

                    If intVerifyMode = 1 Then
                        strVerify = "Fp"
                    ElseIf intVerifyMode = 2 Then
                        strVerify = "Password"
                    ElseIf intVerifyMode = 3 Then
                        strVerify = "Card"
                    ElseIf intVerifyMode = 10 Then
                        strVerify = "Hand Lock"
                    ElseIf intVerifyMode = 11 Then
                        strVerify = "Prog Lock"
                    ElseIf intVerifyMode = 12 Then
                        strVerify = "Prog Open"
                    ElseIf intVerifyMode = 13 Then
                        strVerify = "Prog Close"
                    ElseIf intVerifyMode = 14 Then
                        strVerify = "Auto Recover"
                    ElseIf intVerifyMode = 20 Then
                        strVerify = "Lock Over"
                    ElseIf intVerifyMode = 21 Then
                        strVerify = "Illegal Open"
                    ElseIf intVerifyMode = 51 Then
                        strVerify = "Fp_IN"
                    ElseIf intVerifyMode = 52 Then
                        strVerify = "Password_IN"
                    ElseIf intVerifyMode = 53 Then
                        strVerify = "Card_IN"
                    ElseIf intVerifyMode = 101 Then
                        strVerify = "Fp_OUT"
                    ElseIf intVerifyMode = 102 Then
                        strVerify = "Password_OUT"
                    ElseIf intVerifyMode = 103 Then
                        strVerify = "Card_OUT"
                    ElseIf intVerifyMode = 151 Then
                        strVerify = "Fp_OT"
                    ElseIf intVerifyMode = 152 Then
                        strVerify = "Password_OT"
                    ElseIf intVerifyMode = 153 Then
                        strVerify = "Card_OT"
                    Else
                        strVerify = "--"
                    End If

                    ' A number with no matching employee still yields both rows. They are marked
                    ' "Not Found", with employee, company and shift 0, and the grid row has no
                    ' pay-period dates or employee_id.
                    Ds_Emp.Tables("EmpMst").DefaultView.RowFilter = "CardNo='" & intEnrollNo & "'"

                    If Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows.Count > 0 Then

                        intEmpID = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("employee_id")
                        strEmpCode = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("Employee Code").ToString
                        strCardNo = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("CardNo").ToString
                        strEmpName = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("Employee Name").ToString
                        strBranchName = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("Branch").ToString
                        strDepartName = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("Department").ToString
                        strDegName = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("Designation").ToString
                        intCompId = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("comp_id")
                        intStartDay = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("start_day")
                        intdefaultshiftid = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("shift_id")


                        drGridRec.Item("Employee_Code") = strEmpCode
                        drGridRec.Item("Card_No") = strCardNo
                        drGridRec.Item("Employee_Name") = strEmpName
                        drGridRec.Item("Branch") = strBranchName
                        drGridRec.Item("Department") = strDepartName
                        drGridRec.Item("Designation") = strDegName
                        drGridRec.Item("Punch_Time") = CDate(strPunchTime)
                        drGridRec.Item("employee_id") = intEmpID

                        ' Pay periods start on the employee's start_day. With start_day 26, a
                        ' punch on day 10 falls from the 26th of the previous month to the 25th of
                        ' this month. A punch on day 27 falls from the 26th of this month to the
                        ' 25th of the next. A start_day past the month's last day falls on that
                        ' last day.
                        intStartDay = Math.Min(intStartDay, Date.DaysInMonth(CDate(strPunchTime).Year, CDate(strPunchTime).Month))
                        If CDate(strPunchTime).Day < intStartDay Then
                            ' The clamped start day makes this date valid; with start_day 31 in a
                            ' 30-day month, it becomes the 30th.
                            Dim d As New Date(CDate(strPunchTime).Year, CDate(strPunchTime).Month, intStartDay)
                            DT_From = d.AddMonths(-1)
                        Else
                            Dim datestart As New Date(CDate(strPunchTime).Year, CDate(strPunchTime).Month, intStartDay)
                            DT_From = datestart
                        End If
                        DT_TO = DT_From.AddMonths(1).AddDays(-1)
                        drGridRec.Item("dt_start") = DT_From
                        drGridRec.Item("dt_end") = DT_TO

                        drTblPunch.Item("Punch_month") = strMonth
                        drTblPunch.Item("Emp_id") = intEmpID
                        drTblPunch.Item("Card_Number") = strCardNo
                        ' Att_PunchDownDate gets the value of GetISODateTime at download, while
                        ' Att_PunchRecDate and Punch_RawDate hold the punch time.
                        drTblPunch.Item("Att_PunchDownDate") = GetISODateTime()
                        drTblPunch.Item("Att_PunchRecDate") = CDate(strPunchTime)
                        drTblPunch.Item("Dev_Id") = strDevCode
                        drTblPunch.Item("Dev_Location") = intDevID
                        drTblPunch.Item("Dev_Direction") = strDevDirection
                        drTblPunch.Item("Punch_RawDate") = CDate(strPunchTime)
                        drTblPunch.Item("Dev_Verify") = strVerify
                        drTblPunch.Item("Punch_Tag") = "Device"
                        drTblPunch.Item("Aprved_Tag") = "D"
                        drTblPunch.Item("Apl_userid") = 0
                        drTblPunch.Item("comp_id") = intCompId
                        drTblPunch.Item("Punch_Img") = byBuffer1
                        drTblPunch.Item("remarks") = ""
                        drTblPunch.Item("tran_id") = 0
                        ' The employee's default shift from EmpMst is stored with the punch.
                        drTblPunch.Item("shift_id") = intdefaultshiftid
                        drTblPunch.Item("dev_sno") = strCompDevCode
                        drTblPunch.Item("att_status") = strAttStatus
                        drTblPunch.Item("antipass") = strAntipass

                    Else
                        drGridRec.Item("Employee_Code") = "Not Found"
                        drGridRec.Item("Card_No") = Convert.ToString(intEnrollNo)
                        drGridRec.Item("Employee_Name") = "NA"
                        drGridRec.Item("Branch") = "NA"
                        drGridRec.Item("Department") = "NA"
                        drGridRec.Item("Designation") = "NA"
                        drGridRec.Item("Punch_Time") = CDate(strPunchTime)

                        drTblPunch.Item("Punch_month") = strMonth
                        ' An unmatched punch keeps the raw enroll number as Card_Number, so it can
                        ' be matched later.
                        drTblPunch.Item("Emp_id") = 0
                        drTblPunch.Item("Card_Number") = Convert.ToString(intEnrollNo)
                        drTblPunch.Item("Att_PunchDownDate") = GetISODateTime()
                        drTblPunch.Item("Att_PunchRecDate") = CDate(strPunchTime)
                        drTblPunch.Item("Dev_Id") = strDevCode
                        drTblPunch.Item("Dev_Location") = intDevID
                        drTblPunch.Item("Dev_Direction") = strDevDirection
                        drTblPunch.Item("Punch_RawDate") = CDate(strPunchTime)
                        drTblPunch.Item("Dev_Verify") = strVerify
                        drTblPunch.Item("Punch_Tag") = "Device"
                        drTblPunch.Item("Aprved_Tag") = "D"
                        drTblPunch.Item("Apl_userid") = 0
                        drTblPunch.Item("comp_id") = 0
                        drTblPunch.Item("Punch_Img") = byBuffer1
                        drTblPunch.Item("remarks") = ""
                        drTblPunch.Item("tran_id") = 0
                        drTblPunch.Item("shift_id") = 0
                        drTblPunch.Item("dev_sno") = strCompDevCode
                        drTblPunch.Item("att_status") = strAttStatus
                        drTblPunch.Item("antipass") = strAntipass
                    End If
                    ' DoEvents lets pending window messages run, so the form stays responsive and
                    ' the label update below shows during a long download.
                    Application.DoEvents()

                    ' intCount counts only this call's logs. intLogCount continues from the
                    ' caller's value, and the label shows that running total.
                    intCount = intCount + 1             'Increment Log Count
                    intLogCount = intLogCount + 1     'Increment Log Count
                    LabelTotal.Text = "Total : " & intLogCount
                    LabelTotal.Refresh()
                    ' Both rows are added only after all their columns are set; logs filtered out
                    ' above never reach this point.
                    Ds_GridRec.Tables("Emp_Punch").Rows.Add(drGridRec)  'add New Record to the instance dataset

                    Ds_GridRec.Tables("Tbl_Punch").Rows.Add(drTblPunch) 'add New Record to the instance dataset
                Loop        'Continue Loop Till  GetRec is False

            End If  'If Read is Successful 

            ' After this, every added row in Ds_GridRec has RowState Unchanged.
            Ds_GridRec.AcceptChanges()
            ' The connection is closed here, on the success path only; an exception skips it.
            axCZKEM1.Disconnect()
            Application.DoEvents()
            DownloadPunch_Zkeeper = True
        Catch ex As Exception
            ShowErrorMessage(ex)
            ' An error is shown to the user, and the result is 0.
            DownloadPunch_Zkeeper = 0
        End Try
    End Function

    'Clear/Reset Device Attendance Log
    Public Function ClearAttLog_ZKteco() As Integer

        Dim blnConnect As Boolean = False
        Dim blnRes As Boolean
        Dim intAttLogCnt As Integer

        blnRes = False
        intAttLogCnt = 0

        ' Returns the log count read before clearing, not whether the clear worked. If disabling
        ' fails, nothing is cleared and 0 is returned. If the count read fails, nothing is
        ' cleared.
        If axCZKEM1.EnableDevice(intDeviceCode, False) = True Then 'Disable Device 	
            If axCZKEM1.GetDeviceStatus(intDeviceCode, 6, intAttLogCnt) = True Then    'get log count
                blnRes = axCZKEM1.ClearData(intDeviceCode, 1)  ''1 represent Att LOG
            End If
        End If

        If blnRes = True Then
            axCZKEM1.RefreshData(intDeviceCode) 'Every command execution must be followed by this function
        End If

        axCZKEM1.EnableDevice(intDeviceCode, True) 'Enable Device 	
        ClearAttLog_ZKteco = intAttLogCnt
    End Function

    'Clear/Reset Enrolled Employees from Device
    Public Function EmptyEnrollLog_ZKteco() As Boolean

        Dim blnConnect As Boolean = False
        Dim blnRes As Boolean
        Dim intAttLogCnt As Integer

        blnRes = False
        intAttLogCnt = 0

        If axCZKEM1.EnableDevice(intDeviceCode, False) = True Then              'Disable Device 	
            ' RefreshData runs whenever the device was disabled, even if the clear failed; the
            ' result reflects only the clear.
            blnRes = axCZKEM1.ClearData(intDeviceCode, 5)                       ''5 represent Enrolled Device
            axCZKEM1.RefreshData(intDeviceCode)                                 'Every command execution must be followed by this function
        End If

        axCZKEM1.EnableDevice(intDeviceCode, True)                              'Enable Device 
        ' Returns False when the device could not be disabled, since blnRes then stays False.
        If blnRes = True Then Return True Else Return False

    End Function

    'Clear/Reset Device
    Public Function EmptyDevice_ZKteco() As Boolean

        Dim blnConnect As Boolean = False
        Dim blnRes As Boolean
        Dim intAttLogCnt As Integer

        blnRes = False
        intAttLogCnt = 0

        If axCZKEM1.EnableDevice(intDeviceCode, False) = True Then              'Disable Device 	
            ' Clears through ClearKeeperData, which takes no data-type argument, unlike the
            ' ClearData calls above.
            blnRes = axCZKEM1.ClearKeeperData(intDeviceCode)
            axCZKEM1.RefreshData(intDeviceCode)                                 'Every command execution must be followed by this function
        End If
        axCZKEM1.EnableDevice(intDeviceCode, True)                              'Enable Device 

        If blnRes = True Then Return True Else Return False

    End Function

    Public Function GetSerialNo_ZKteco() As String

        Dim strDevSerialNo As String = ""
        Dim blnRes As Boolean = False

        ' Returns the serial number, or "" if the disable or the read fails. GetDeviceInfo_ZKteco
        ' calls this while the device is disabled, so the enable below turns the device back on
        ' before that function's own enable.
        If axCZKEM1.EnableDevice(intDeviceCode, False) = True Then              'Disable Device 
            blnRes = axCZKEM1.GetSerialNumber(intDeviceCode, strDevSerialNo)    'get serial no
        End If

        If blnRes = True Then
            axCZKEM1.RefreshData(intDeviceCode)                                 'Every command execution must be followed by this function
        End If

        axCZKEM1.EnableDevice(intDeviceCode, True)                              'Enable Device 	

        GetSerialNo_ZKteco = strDevSerialNo
    End Function

    'Get Device Info 	
    Public Function GetDeviceInfo_ZKteco() As Boolean

        Dim intTotUserCnt As Integer = 0
        Dim intTotManager As Integer = 0
        Dim intTotFingerCnt As Integer = 0
        Dim intTotPaasswordCnt As Integer = 0
        Dim intTotSupLogCnt As Integer = 0
        Dim intTotalRecordCnt As Integer = 0
        Dim intTotFaceCnt As Integer = 0
        Dim intMaxManagerCnt As Integer = 0
        Dim intDataDateSeparator As Integer = 0


        ' Fills the shared text fields with the counters read below and returns True. If the
        ' device cannot be disabled, no field changes and False is returned. Each status read
        ' ignores its own result, so a failed read leaves its count at 0. strTotCard and
        ' strVarificationMode are set to "NA" on every call that gets this far.
        If axCZKEM1.EnableDevice(intDeviceCode, False) = True Then              'Disable Device 		

            strTotCard = "NA"
            strVarificationMode = "NA"

            axCZKEM1.GetDeviceStatus(intDeviceCode, 2, intTotUserCnt)       ''Get Total User Count
            axCZKEM1.GetDeviceStatus(intDeviceCode, 1, intTotManager)       ''Get Total Manager Count
            axCZKEM1.GetDeviceStatus(intDeviceCode, 3, intTotFingerCnt)     ''Get Total FP Template Count
            axCZKEM1.GetDeviceStatus(intDeviceCode, 4, intTotPaasswordCnt)  ''Get Total Password Count
            axCZKEM1.GetDeviceStatus(intDeviceCode, 5, intTotSupLogCnt)     ''Get Admin Log Count
            axCZKEM1.GetDeviceStatus(intDeviceCode, 6, intTotalRecordCnt)   ''Get Total Record Count
            axCZKEM1.GetDeviceStatus(intDeviceCode, 21, intTotFaceCnt)      ''Get Total Face Template Count
            axCZKEM1.GetDeviceInfo(intDeviceCode, 1, intMaxManagerCnt)      ''Get Max Manager Count
            ' This value is only converted to text and stored in strDtSaparator.
            axCZKEM1.GetDeviceInfo(intDeviceCode, 12, intDataDateSeparator)

            ' The serial number is read through GetSerialNo_ZKteco, which disables and enables the
            ' device on its own.
            strSerialNo = GetSerialNo_ZKteco()
            strTotUser = Convert.ToString(intTotUserCnt)
            strTotManager = Convert.ToString(intTotManager)
            strTotFinger = Convert.ToString(intTotFingerCnt)
            strTotPassword = Convert.ToString(intTotPaasswordCnt)
            strTotSupLogs = Convert.ToString(intTotSupLogCnt)
            strTotRecord = Convert.ToString(intTotalRecordCnt)
            strTotFace = Convert.ToString(intTotFaceCnt)
            strMaxManager = Convert.ToString(intMaxManagerCnt)
            strDtSaparator = Convert.ToString(intDataDateSeparator)

            ' The device is re-enabled only on this path; when the disable at the start fails, no
            ' enable call is made.
            axCZKEM1.EnableDevice(intDeviceCode, True)
            Return True
        End If

        Return False
    End Function

#End Region

End Module
