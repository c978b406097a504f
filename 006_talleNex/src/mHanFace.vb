' Talks to an attendance terminal over IP through HwDevComm by sending text commands such as
' GetDeviceInfo(), GetRecord(...), GetEmployee(...), SetEmployee(...) and SetNameTable(...), then
' reading the quoted text replies into DataTable rows. Every command goes through the string
' overload of HwDev_Execute, which copies the command into unmanaged memory, calls the pointer
' overload and reads the reply back as an ANSI string. Connect_hanvon must run first, because it
' stores the descriptor in the module-level devInfo that Download_hanvonLog, Restore_HanvonFace,
' DelAdmin_HanvonFace and SetName_HanvonFace reuse; Backup_HanvonFace builds its own descriptor.
' Punch records flow from the device into GetAllDeviceLog.txt and then into the Emp_Punch and
' Tbl_Punch tables through DownloadPunch_Hanvon.
Imports System.Runtime.InteropServices
Module mHanFace
    '声明连接设备的信息
    Public devInfo As String
    ''' <summary>
    ''' Shared state: Connect_hanvon fills devInfo, cmdStr and retStr with the descriptor, the
    ''' command and the reply of its connection test. The other functions declare locals with the
    ''' same names, so they only read the module's devInfo and never its cmdStr or retStr.
    ''' </summary>
    Public cmdStr As String
    Public retStr As String
    ''' <summary>
    ''' Holding the delegate in a module field keeps it reachable for as long as the module lives,
    ''' not only for the duration of one call.
    ''' </summary>
    Dim myCallBack As CallBack
    '加密解密函数的声明
    Declare Function HDCP_Base64Decode Lib "HDCP_Utils.dll" Alias "HDCP_Base64Decode" (ByVal pInputInfo As String, ByRef pSizeInput As UInteger) As String
    '通信函数的声明
    ' These run in the managed stand-in of HwDevComm.dll (stubs/HwDevComm): the native library does not load here.
    Function HwDev_Execute(ByVal pDevInfoBuf As String, ByVal nDevInfoLen As Integer, ByVal pSendBuf As IntPtr, ByVal nSendLen As Integer, ByRef pRecvBuf As IntPtr, ByRef pRecvLen As UInteger, ByVal pFuncTotalDone As CallBack) As Integer
        ' Pointer overload: pSendBuf must already hold hLen bytes in unmanaged memory, and the
        ' reply pointer returned in pRecvBuf must be released with HwDev_Finish after it has been
        ' read.
        Return HwDevComm.HwDev_Execute(pDevInfoBuf, nDevInfoLen, pSendBuf, nSendLen, pRecvBuf, pRecvLen, pFuncTotalDone)
    End Function
    Declare Function HwDev_Server Lib "HwDevComm.dll" Alias "HwDev_Server" (ByVal nSwith As Integer, ByVal pServerInfo As String, ByVal nServerInfoLen As Integer, ByVal pFuncProcessData As FuncProcessData) As Integer
    Function HwDev_Finish(ByRef pRecvBuf As IntPtr) As Integer
        ' Releases the reply buffer that HwDev_Execute handed back, so the pointer must not be
        ' read after this call.
        Return HwDevComm.HwDev_Finish(pRecvBuf)
    End Function
    '操作内存函数的声明
    ' These run in the managed stand-in of kernel32 (stubs/HwDevComm): the native library does not load here.
    Function GlobalAlloc(ByVal uFlags As Integer, ByVal dwBytes As Integer) As IntPtr
        Return HwDevComm.GlobalAlloc(uFlags, dwBytes)
    End Function
    Function GlobalFree(ByVal hMem As IntPtr) As IntPtr
        Return HwDevComm.GlobalFree(hMem)
    End Function
    Function GlobalLock(ByVal hMem As IntPtr) As IntPtr
        Return HwDevComm.GlobalLock(hMem)
    End Function
    Function GlobalUnlock(ByVal hMem As IntPtr) As Boolean
        Return HwDevComm.GlobalUnlock(hMem)
    End Function

    Private ret As IntPtr = IntPtr.Zero
    Private retlen As UInteger = 0

    '获取连接设备的信息
    Function GetDeviceInfo(ByVal ip_addr As String, ByVal devPort As Integer, ByVal password As String) As String
        ' A password of "0" means no password, so the descriptor carries password = "" instead.
        If password = "0" Then
            password = ""
        End If

        GetDeviceInfo = "DeviceInfo( dev_id = ""1"" dev_type = ""HW_HDCP"" comm_type = ""ip"" ip_address = " + """" + ip_addr + """" + " password = " + """" + password + """" + ")"
        ' Inserts the port just before the closing parenthesis, so with port 5010 the descriptor
        ' ends in password = "" port_number = "5010").
        GetDeviceInfo = GetDeviceInfo.Insert(GetDeviceInfo.Length - 1, " port_number = " & """" & devPort & """")
    End Function

    ''' <summary>
    ''' Progress callback for HwDev_Execute that ignores both counts and always reports 0.
    ''' </summary>
    Function BeCalled(ByVal nTotal As UInteger, ByVal nDone As UInteger) As Integer
        Return 0
    End Function
    '初始化连接设备（如果pFuncTotalDone为NULL，则每次命令顺序执行，返回为命令的执行结果。如果pFuncTotalDone不为NULL，则多次命令并发执行，返回为敬请执行的状态，并回调函数通知执行结果）
    Function HwDev_Execute(ByVal pDevInfoBuf As String, ByVal nDevInfoLen As Integer, ByVal pSendBuf As String, ByVal nSendLen As Integer, ByRef pRecvBuf As String, ByRef pRecvLen As UInteger, ByVal pFuncTotalDone As CallBack) As Integer
        Dim ret As Integer = 0
        Dim hMem As IntPtr = IntPtr.Zero
        Dim pRecvMem As IntPtr = IntPtr.Zero
        Dim byteSendBuf() As Byte
        Try
            ' Encoding.Default gives ANSI bytes, so hLen is the byte count actually sent, and it
            ' can exceed the character count in nSendLen when the command holds multibyte
            ' characters.
            byteSendBuf = Text.Encoding.Default.GetBytes(pSendBuf) '注意：必须进行此转换，否则将发生错误
            Dim hLen As Integer = byteSendBuf.Length

            ' //申请内存
            hMem = GlobalAlloc(0, hLen)
            If (hMem = System.IntPtr.Zero) Then
                Return (-1)
            End If
            ' GlobalLock's result replaces the handle in hMem, and that same value is later passed
            ' to GlobalUnlock and GlobalFree in Finally.
            hMem = GlobalLock(hMem)
            ' //获取内存指针
            If (hMem = System.IntPtr.Zero) Then
                Return (-1)
            End If
            ' //转化到输入buf
            Marshal.Copy(byteSendBuf, 0, hMem, hLen)
            ' //调用通信函数
            ret = HwDev_Execute(pDevInfoBuf, pDevInfoBuf.Length, hMem, hLen, pRecvMem, pRecvLen, pFuncTotalDone)
            ' The reply has to be copied into a managed string before HwDev_Finish releases it;
            ' PtrToStringAnsi returns Nothing when no reply pointer came back.
            pRecvBuf = Marshal.PtrToStringAnsi(pRecvMem)
            ' //释放内部内存
            HwDev_Finish(pRecvMem)
            Return ret
        Catch e As Exception
            ret = -1
            ' Callers see every failure in this method as an OperationCanceledException that
            ' carries the original message.
            Throw New OperationCanceledException(e.Message)
        Finally
            ' Finally runs on every exit, including the early Return (-1) paths and the rethrow.
            GlobalUnlock(hMem)
            GlobalFree(hMem)
            byteSendBuf = Nothing
        End Try
    End Function
    '判断设备是否连接成功,通过命令GetDeviceInfo()来判断，连接成功返回true,否则返回false
    Function Connect_hanvon(ByVal strIpAddress As String, ByVal intPortNum As Integer, ByVal intPassword As String) As Boolean
        retStr = ""
        ' The descriptor built here stays in devInfo and is used by every later command that has
        ' no descriptor of its own.
        devInfo = GetDeviceInfo(strIpAddress, intPortNum, intPassword)
        cmdStr = "GetDeviceInfo()"
        myCallBack = AddressOf BeCalled '注意：HwDev_Execute 的pFuncTotalDone参数必须是一个CallBack委托，不能是一个Delegate实例，否则将发生错误代码-1
        ' The module-level retlen is passed ByRef, so it keeps whatever length the last connection
        ' test returned.
        Dim ret As Integer = HwDev_Execute(devInfo, devInfo.Length, cmdStr, cmdStr.Length, retStr, retlen, myCallBack)
        ' Only a return code of 0 counts as connected; the reply text in retStr is not checked.
        If ret = 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    '下载hanvon打卡机考勤记录.
    Function Download_hanvonLog(ByVal strStDt As String, ByVal strEndDt As String) As Boolean
        Dim cmdStr As String
        Dim retStr As String = ""
        Dim ret As Integer
        Dim hMem As IntPtr = IntPtr.Zero
        Dim retlen As UInteger = 0

        '获取设备信息以及记录：GetRecord(start_time= "yyyy-MM-dd HH:mm:ss"end_time="yyyy-MM-dd HH:mm:ss")
        cmdStr = "GetRecord(start_time= " + """" + strStDt + """" + "end_time=" + """" + strEndDt + """" + ")"
        myCallBack = AddressOf BeCalled '注意：HwDev_Execute 的pFuncTotalDone参数必须是一个CallBack委托，不能是一个Delegate实例，否则将发生错误代码-1
        ' Passing Nothing as the callback runs the command to completion, so ret is the command's
        ' own result; devInfo must already be set by Connect_hanvon.
        ret = HwDev_Execute(devInfo, devInfo.Length, cmdStr, cmdStr.Length, retStr, retlen, Nothing)
        If ret = 0 Then
            ' The whole reply text goes to GetAllDeviceLog.txt, where DownloadPunch_Hanvon reads
            ' it back line by line.
            writeAllDeviceRecord(retStr)
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' 将所有的命令返回信息写到文件中
    ''' </summary>
    ''' <remarks></remarks>
    Sub writeAllDeviceRecord(ByVal resultStr As String)
        ' FileMode.Create truncates any existing file, so the file only ever holds the reply from
        ' the latest download.
        Dim filestream As New System.IO.FileStream(G_AplPath + "/GetAllDeviceLog.txt", IO.FileMode.Create)
        Dim streamwriter As New System.IO.StreamWriter(filestream)
        streamwriter.WriteLine(resultStr)
        streamwriter.Flush()
        streamwriter.Close()
        filestream.Close()
    End Sub
    '备份hanvon面部数据
    Function Backup_HanvonFace(ByVal strDeviceCode As String, ByVal strIpAddress As String, _
                               ByVal intPortNum As Integer, ByVal intPassword As String, _
                               ByVal dbFaceTble As DataTable) As Boolean
        Dim devInfo As String
        Dim cmdStr As String
        Dim retStr As String = ""
        Dim hMem As IntPtr = IntPtr.Zero
        Dim retlen As UInteger = 0
        devInfo = GetDeviceInfo(strIpAddress, intPortNum, intPassword)
        ' Backup talks to the device named by its own parameters, not to the one stored in the
        ' module-level devInfo.
        cmdStr = "GetEmployeeID()"
        myCallBack = New CallBack(AddressOf BeCalled) '注意：HwDev_Execute 的pFuncTotalDone参数必须是一个CallBack委托，不能是一个Delegate实例，否则将发生错误代码-1
        Dim ret As Integer
        ret = HwDev_Execute(devInfo, devInfo.Length, cmdStr, cmdStr.Length, retStr, retlen, Nothing)
        ' Success is judged from the reply text through CommonFun.isCmdExecSuccess, not from the
        ' return code in ret.
        If CommonFun.isCmdExecSuccess(retStr) Then
            FileAces.writeAllEmployeeInfo(retStr)
            Dim arryStr() As String
            ' The employee IDs come from parsing the GetEmployeeID() reply, and one GetEmployee
            ' command is sent for each ID.
            Dim allEmployeeIDList As List(Of String) = CommonFun.getAllEmployeeID(retStr)
            For Each employeeID As String In allEmployeeIDList
                cmdStr = "GetEmployee(id=" + """" + employeeID + """" + ")"
                hMem = IntPtr.Zero
                retlen = 0
                ' retStr is overwritten on each pass, so each row is built only from the reply to
                ' its own GetEmployee command.
                ret = HwDev_Execute(devInfo, devInfo.Length, cmdStr, cmdStr.Length, retStr, retlen, Nothing)
                If CommonFun.isCmdExecSuccess(retStr) Then
                    ' Drops the first 23 characters and the last one: a 100-character reply keeps
                    ' the 76 characters at indexes 23 through 98. This trimmed text is what
                    ' Restore_HanvonFace later wraps in SetEmployee(...).
                    Dim strFaceData As String = retStr.Substring(23, retStr.Length - 24)
                    ' Splitting on the double-quote character puts quoted values at odd indexes,
                    ' so index 3 is the text inside the second pair of quotes.
                    arryStr = retStr.ToString.Split(Chr(34))
                    Dim objrow As DataRow
                    objrow = dbFaceTble.NewRow
                    objrow("Dev_Id") = strDeviceCode
                    objrow("Card_No") = arryStr(3).ToString
                    objrow("Face_Data") = strFaceData
                    ' Stores today's date with the time of day at midnight.
                    objrow("Backup_Date") = New Date(Date.Today.Year, Date.Today.Month, Date.Today.Day)
                    dbFaceTble.Rows.Add(objrow)
                    ' AcceptChanges marks each new row as Unchanged, so a later adapter update
                    ' does not treat these rows as inserts.
                    dbFaceTble.AcceptChanges()
                End If
            Next
            ' Returns True once the ID list was fetched, even if some GetEmployee replies failed
            ' and produced no row.
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' 恢复hanvon面部数据到设备中
    ''' </summary>
    ''' <param name="dbEnrollTble"></param>
    ''' <remarks></remarks>
    Function Restore_HanvonFace(ByVal dbEnrollTble As DataTable, ByVal Dt_Emp_Failed As DataTable) As DataTable
        Dim cmdStr As String
        Dim objrow As DataRow
        Dim strTempFaceData As String
        Dim retStr As String = ""
        Dim hMem As IntPtr = IntPtr.Zero
        Dim retlen As UInteger = 0
        ' With no rows to restore, the failure table is returned as it was passed in.
        If dbEnrollTble.Rows.Count = 0 Then
            Return Dt_Emp_Failed
        Else
            For Each objrow In dbEnrollTble.Rows
                strTempFaceData = CType(objrow("Face_Data"), String)
                ' Face_Data is placed inside SetEmployee(...) as it stands, with no quoting or
                ' escaping added.
                cmdStr = "SetEmployee(" + strTempFaceData + ")"
                hMem = IntPtr.Zero
                retlen = 0
                ' Success is judged from the reply text, not from the return code in rett.
                Dim rett As Integer = HwDev_Execute(devInfo, devInfo.Length, cmdStr, cmdStr.Length, retStr, retlen, Nothing)
                If CommonFun.isCmdExecSuccess(retStr) Then
                Else
                    Dim dataarr As Object() = objrow.ItemArray
                    Dim nrow As DataRow
                    nrow = Dt_Emp_Failed.NewRow
                    ' Copying by ItemArray matches columns by position, so Dt_Emp_Failed needs a
                    ' column layout compatible with dbEnrollTble; more values than columns throws.
                    nrow.ItemArray = dataarr
                    Dt_Emp_Failed.Rows.Add(nrow)
                    Dt_Emp_Failed.AcceptChanges()
                End If


            Next
            Return Dt_Emp_Failed
        End If
    End Function
    ''' <summary>
    ''' 删除设备中管理员面部
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function DelAdmin_HanvonFace() As Boolean
        Dim cmdStr As String
        Dim retStr As String = ""
        Dim hMem As IntPtr = IntPtr.Zero
        Dim retlen As UInteger = 0
        cmdStr = "InitDeviceAdmin()"
        ' Uses the devInfo stored by Connect_hanvon, and the result depends only on whether the
        ' reply text reports success.
        Dim ret As Integer = HwDev_Execute(devInfo, devInfo.Length, cmdStr, cmdStr.Length, retStr, retlen, Nothing)
        If CommonFun.isCmdExecSuccess(retStr) Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' 将员工姓名发送到考勤机器中
    ''' </summary>
    ''' <param name="DtEnrollTble"></param>
    ''' <remarks></remarks>
    Function SetName_HanvonFace(ByVal DtEnrollTble As DataTable, ByVal Dt_Emp_Failed As DataTable) As DataTable
        Dim cmdStr As String
        Dim objrow As DataRow
        Dim ret As Integer
        Dim tmpStr As String
        Dim retStr As String = ""
        Dim hMem As IntPtr = IntPtr.Zero
        Dim retlen As UInteger = 0
        Dim tmpCardNo As String
        Dim tmpEmpName As String
        If DtEnrollTble.Rows.Count = 0 Then
            Return Dt_Emp_Failed
        Else
            For i As Integer = 0 To DtEnrollTble.Rows.Count - 1
                tmpCardNo = DtEnrollTble.Rows(i)("cardno")
                tmpEmpName = DtEnrollTble.Rows(i)("Employee Name")
                ' tmpStr accumulates across rows, so each command resends every earlier pair:
                ' cards 7 "A" and 9 "B" produce SetNameTable(7="A" ) and then SetNameTable(7="A"
                ' 9="B" ).
                tmpStr = tmpStr + tmpCardNo + "=" + """" + tmpEmpName + """" + " "
                cmdStr = "SetNameTable(" + tmpStr + ")"
                hMem = IntPtr.Zero
                retlen = 0
                ret = HwDev_Execute(devInfo, devInfo.Length, cmdStr, cmdStr.Length, retStr, retlen, Nothing)
                If CommonFun.isCmdExecSuccess(retStr) Then
                Else
                    ' Only the row of the current pass is recorded as failed, even though the
                    ' command also carried every earlier row.
                    objrow = DtEnrollTble.Rows(i)
                    Dim dataarr As Object() = objrow.ItemArray
                    Dim nrow As DataRow
                    nrow = Dt_Emp_Failed.NewRow
                    nrow.ItemArray = dataarr
                    Dt_Emp_Failed.Rows.Add(nrow)
                    Dt_Emp_Failed.AcceptChanges()
                End If
            Next
            Return Dt_Emp_Failed
        End If
    End Function
    ''' <summary>
    ''' 下载汉王面部考勤机的记录
    ''' </summary>
    ''' <param name="strDevCode"></param>
    ''' <param name="strDevDirection"></param>
    ''' <param name="blnNewRec"></param>
    ''' <param name="dtFrom"></param>
    ''' <param name="dtTo"></param>
    ''' <param name="Ds_GridRec"></param>
    ''' <param name="Ds_Emp"></param>
    ''' <param name="strCategoryNm"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function DownloadPunch_Hanvon(ByVal strDevCode As String, ByVal strDevDirection As String, ByVal strDevSrGot As String, ByVal blnNewRec As Boolean, ByVal dtFrom As DateTime, ByVal dtTo As DateTime, ByRef Ds_GridRec As DataSet, ByVal Ds_Emp As DataSet, ByVal strCategoryNm As String, ByRef intLogCount As Integer, ByRef LabelTotal As System.Windows.Forms.Label) As Integer
        Dim intAttStatus As Integer
        Dim intDevMcLocation As Integer
        Dim intRecCount As Integer
        Dim intEmpId As Integer
        Dim intCompId As Integer
        Dim intShiftId As Integer
        Dim dtEmpDateFrom As Date
        Dim dtEmpDateTo As Date
        Dim intEmpStartday As Integer
        Dim strTempFpdata As String
        Dim BoolEofFlag As Boolean
        Dim strDeviceLogId As String = String.Empty
        Dim strEventTime As String = String.Empty
        Dim strPunchMonth As String = String.Empty
        Dim snimage(8 * 1024 - 1) As Byte
        Dim strPunchTag As String
        Dim strAntiPass As String
        Dim strDevSno As String
        strAntiPass = "NA"
        strPunchTag = "NA"
        strDevSno = "NA"
        Dim objStrmRdr As System.IO.StreamReader = Nothing
        Try
            Application.DoEvents()
            Application.DoEvents()
            Dim toDtStr, frmDtStr As String
            ' The range is sent as "yyyy-MM-dd 00:00:00" through "yyyy-MM-dd 24:00:00", built from
            ' the date parts of dtFrom and dtTo only.
            frmDtStr = GetISODateTime(dtFrom, "yyyy-MM-dd")
            frmDtStr = frmDtStr + " 00:00:00"
            toDtStr = GetISODateTime(dtTo, "yyyy-MM-dd")
            toDtStr = toDtStr + " 24:00:00"

            ' When the download fails, control falls past this block and the function returns 0,
            ' the default value of its Integer result.
            If Download_hanvonLog(frmDtStr, toDtStr) Then
                Dim str As String
                Dim line As String
                Dim arryStr() As String
                objStrmRdr = System.IO.File.OpenText(G_AplPath + "/GetAllDeviceLog.txt")
                Dim objNewDsRow As DataRow
                Dim objNewDtblRow As DataRow
                While objStrmRdr.Peek >= 0
                    line = objStrmRdr.ReadLine
                    ' Only lines that start with "time" are treated as punch records; other lines
                    ' in the reply are skipped.
                    If line.StartsWith("time") Then
                        ' Split on double quotes: index 1 is the event time, index 3 the card
                        ' number and index 11 the verify value. A line with fewer than six quoted
                        ' values throws here and ends the whole loop through the Catch.
                        arryStr = line.ToString.Split(Chr(34))
                        If arryStr.Length > 0 Then
                            str = arryStr(3).ToString
                            strTempFpdata = arryStr(11).ToString ''基于指纹
                            strEventTime = arryStr(1).ToString
                            ' Every punch in a month maps to its first day, so a punch on the 20th
                            ' of month M is stored with the date of day 1 of M.
                            strPunchMonth = GetISODateTime(CDate(strEventTime), "yyyy-MM") + "-01"
                            objNewDsRow = Ds_GridRec.Tables("Emp_Punch").NewRow
                            objNewDtblRow = Ds_GridRec.Tables("Tbl_Punch").NewRow
                            ' Single quotes are doubled to keep the RowFilter literal valid, so a
                            ' card value 12'3 becomes the filter CardNo='12''3'.
                            Ds_Emp.Tables("EmpMst").DefaultView.RowFilter = "CardNo='" + str.Replace("'", "''") + "'"
                            ' Only the first matching employee row is used when several share a
                            ' card number.
                            If Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows.Count > 0 Then
                                intEmpId = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("employee_id")
                                Dim strEmpCode As String
                                strEmpCode = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("Employee Code").ToString
                                Dim strCardNo As String
                                strCardNo = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("CardNo").ToString
                                Dim strEmpName As String
                                strEmpName = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("Employee Name").ToString
                                Dim strBr_name As String
                                strBr_name = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("Branch").ToString
                                Dim strDpt_name As String
                                strDpt_name = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("Department").ToString
                                Dim strDg_name As String
                                strDg_name = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("Designation").ToString
                                intCompId = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("comp_id")
                                intEmpStartday = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("start_day")
                                intShiftId = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("shift_id")
                                objNewDsRow("Employee_Code") = strEmpCode
                                objNewDsRow("Card_No") = strCardNo
                                objNewDsRow("Employee_Name") = strEmpName
                                objNewDsRow("Branch") = strBr_name
                                objNewDsRow("Department") = strDpt_name
                                objNewDsRow("Designation") = strDg_name
                                objNewDsRow("Punch_Time") = CDate(strEventTime)
                                objNewDsRow("employee_id") = intEmpId
                                Dim dateStartdy As Date
                                ' Pay period for a punch: start_day 16 and a punch on day 10 of
                                ' month M give day 16 of M-1 to day 15 of M. A punch on day 20
                                ' gives day 16 of M to day 15 of M+1. A start_day past the punch
                                ' month's last day falls on that last day.
                                intEmpStartday = Math.Min(intEmpStartday, Date.DaysInMonth(CDate(strEventTime).Year, CDate(strEventTime).Month))
                                If CDate(strEventTime).Day < intEmpStartday Then
                                    dateStartdy = New Date(CDate(strEventTime).Year, CDate(strEventTime).Month, intEmpStartday)
                                    ' AddMonths clamps to the shorter month. With start_day 31 and
                                    ' a punch on March 10 of a non-leap year, the start day stays
                                    ' 31, dtEmpDateFrom becomes February 28 and dtEmpDateTo
                                    ' becomes March 27.
                                    dtEmpDateFrom = dateStartdy.AddMonths(-1)
                                Else
                                    dateStartdy = New Date(CDate(strEventTime).Year, CDate(strEventTime).Month, intEmpStartday)
                                    dtEmpDateFrom = dateStartdy
                                End If
                                dtEmpDateTo = dtEmpDateFrom.AddMonths(1).AddDays(-1)
                                objNewDsRow("dt_start") = dtEmpDateFrom
                                objNewDsRow("dt_end") = dtEmpDateTo

                                objNewDtblRow("Punch_month") = strPunchMonth
                                objNewDtblRow("Emp_id") = intEmpId
                                objNewDtblRow("Card_Number") = strCardNo
                                objNewDtblRow("Att_PunchDownDate") = GetISODateTime()
                                objNewDtblRow("Att_PunchRecDate") = CDate(strEventTime)
                                objNewDtblRow("Dev_Id") = strDevCode
                                objNewDtblRow("Dev_Location") = intDevMcLocation
                                objNewDtblRow("Dev_Direction") = strDevDirection
                                objNewDtblRow("Punch_RawDate") = CDate(strEventTime)
                                objNewDtblRow("Dev_Verify") = strTempFpdata
                                objNewDtblRow("Punch_Tag") = "Device"
                                objNewDtblRow("Aprved_Tag") = "D"
                                objNewDtblRow("Apl_userid") = 0
                                objNewDtblRow("comp_id") = intCompId
                                ' Every row receives the same 8192-byte snimage array, which is
                                ' never written after it is created.
                                objNewDtblRow("Punch_Img") = snimage
                                objNewDtblRow("remarks") = ""
                                objNewDtblRow("tran_id") = 0
                                objNewDtblRow("shift_id") = intShiftId
                                objNewDtblRow("dev_sno") = strDevSno
                                objNewDtblRow("att_status") = strPunchTag
                                objNewDtblRow("antipass") = strAntiPass
                            Else
                                ' An unknown card still yields both rows, with "Not Found" and
                                ' "NA" placeholders and zero ids; dt_start and dt_end stay unset
                                ' in this branch.
                                objNewDsRow("Employee_Code") = "Not Found"
                                objNewDsRow("Card_No") = Convert.ToString(str)
                                objNewDsRow("Employee_Name") = "NA"
                                objNewDsRow("Branch") = "NA"
                                objNewDsRow("Department") = "NA"
                                objNewDsRow("Designation") = "NA"
                                objNewDsRow("Punch_Time") = CDate(strEventTime)
                                objNewDtblRow("Punch_month") = strPunchMonth
                                objNewDtblRow("Emp_id") = 0
                                objNewDtblRow("Card_Number") = Convert.ToString(str)
                                objNewDtblRow("Att_PunchDownDate") = GetISODateTime()
                                objNewDtblRow("Att_PunchRecDate") = CDate(strEventTime)
                                objNewDtblRow("Dev_Id") = strDevCode
                                objNewDtblRow("Dev_Location") = intDevMcLocation
                                objNewDtblRow("Dev_Direction") = strDevDirection
                                objNewDtblRow("Punch_RawDate") = CDate(strEventTime)
                                objNewDtblRow("Dev_Verify") = strTempFpdata
                                objNewDtblRow("Punch_Tag") = "Device"
                                objNewDtblRow("Aprved_Tag") = "D"
                                objNewDtblRow("Apl_userid") = 0
                                objNewDtblRow("comp_id") = 0
                                objNewDtblRow("Punch_Img") = snimage
                                objNewDtblRow("remarks") = ""
                                objNewDtblRow("tran_id") = 0
                                objNewDtblRow("shift_id") = 0
                                objNewDtblRow("dev_sno") = strDevSno
                                objNewDtblRow("att_status") = strPunchTag
                                objNewDtblRow("antipass") = strAntiPass
                            End If
                            Application.DoEvents()
                            intRecCount = intRecCount + 1
                            intLogCount = intLogCount + 1
                            ' intLogCount is ByRef and is only ever incremented, so it holds a
                            ' running total across calls while intRecCount counts this call's
                            ' records alone.
                            LabelTotal.Text = "Total : " & intLogCount
                            LabelTotal.Refresh()
                            ' A row is added to both tables together only after all of its fields
                            ' are filled, so a line that throws earlier adds nothing.
                            Ds_GridRec.Tables("Emp_Punch").Rows.Add(objNewDsRow)
                            Ds_GridRec.Tables("Tbl_Punch").Rows.Add(objNewDtblRow)
                            Application.DoEvents()
                        End If
                    End If
                End While
                objStrmRdr.Close()
                ' Returns the number of "time" lines turned into rows.
                Return intRecCount
            End If
        Catch ex As Exception
            If objStrmRdr IsNot Nothing Then
                objStrmRdr.Close()
            End If
            ' On any error the reader is closed and the error is shown, and the rows added before
            ' the failure stay in Ds_GridRec along with the count returned.
            ShowErrorMessage(ex)
            Return intRecCount
        End Try
    End Function

End Module
