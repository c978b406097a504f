' Drives a biometric attendance terminal through the imported device library. It connects once,
' then backs up, restores, lists, renames, deletes or re-privileges enrolled users, reads and
' clears device data, and downloads punches into DataTables that the caller supplies. The connect
' function stores the device number in the module field intDeviceCode, and most later routines
' read it from there, so a successful connect must come first. Each device routine calls
' EnableDevice with 0 before its work and with 255 afterwards on its normal path. Templates move
' between the library's pinned integer arrays and byte columns in a 5-bytes-per-integer layout,
' which the backup routines write and the restore routine reads back.
Imports talleNex.sbxpc.SBXPCDLL
Imports BCLWorkforce

Module ModDev
#Region "Variable Declaration"

#Region "SecurEye"
    ''' <summary>
    ''' Holds the last error code written by the cloud connect call and by GetLastError after a
    ''' failed photo request in the employee download.
    ''' </summary>
    Public m_intErrorCode As Integer
    ''' <summary>
    ''' Device number shared by every routine here that takes no device argument. The connect
    ''' function sets it, so the other routines depend on a connect having succeeded first. In the
    ''' cloud branch it holds the converted ConnectP2p result rather than the parsed device code.
    ''' </summary>
    Public intDeviceCode As Integer
    ''' <summary>
    ''' This field and the ones below are filled by the device-info routine from numeric readings
    ''' converted to text. The exceptions are the date separator and the verification mode, which
    ''' get labels from a lookup instead.
    ''' </summary>
    Public StrDevIdInfo As String
    Public strDtSaparator As String
    Public strVarificationMode As String
    Public strMaxManager As String
    Public strTotManager As String
    Public strTotUser As String
    Public strTotFace As String
    Public strTotFinger As String
    Public strTotCard As String
    Public strTotPassword As String
    Public strTotRecord As String
    Public strTotSupLogs As String
    Public strSerialNo As String

#End Region

#End Region


#Region " Procudures & Functions "

#Region "SecurEye"

    ''' <summary>
    ''' Integers per finger template. Each integer packs into 5 bytes, so 354 × 5 = 1770 bytes,
    ''' which matches the copy loops over 0..1769.
    ''' </summary>
    Private Const DATASIZE As Short = 354
    ''' <summary>
    ''' Integers per face template (finger number 17): 6917 × 5 = 34585 bytes, which matches the
    ''' face copy loop over 0..34584. Used as an array bound, the Double converts to 6917, giving
    ''' arrays of 6918 elements.
    ''' </summary>
    Private Const DATASIZE_FACE As Double = 6917
    ''' <summary>
    ''' Photo size handed to XML_ParseBinaryLong. Photo buffers are declared with upper bound
    ''' gCompressPhotoSize - 1, so each one holds exactly 8192 bytes.
    ''' </summary>
    Private Const gCompressPhotoSize As Integer = 8192
    Private gbytEnrollData(34585) As Byte
    ''' <summary>
    ''' Module-level template buffer pinned by both admin-listing routines so GetEnrollData1 can
    ''' write into it. Because it is shared, each read overwrites the previous contents.
    ''' </summary>
    Private gTemplngEnrollData(DATASIZE_FACE) As Integer

    ''' <summary>
    ''' Turns a library error code 0–8 into its symbolic name; any other code yields an empty
    ''' string. Callers obtain the code from GetLastError before calling this.
    ''' </summary>
    Public Function ErrorPrint(ByRef aErrorCode As Integer) As String
        Select Case aErrorCode
            Case 0
                Return "SUCCESS"
            Case 1
                Return "ERR_COMPORT_ERROR"
            Case 2
                Return "ERR_WRITE_FAIL"
            Case 3
                Return "ERR_READ_FAIL"
            Case 4
                Return "ERR_INVALID_PARAM"
            Case 5
                Return "ERR_NON_CARRYOUT"
            Case 6
                Return "ERR_LOG_END"
            Case 7
                Return "ERR_MEMORY"
            Case 8
                Return "ERR_MULTIUSER"
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' Resolves hostname and tries a TCP connect over IPv4 to the first address returned. Returns
    ''' True only when the socket reports connected, and closes the socket first. The name lookup
    ''' runs outside the Try, so a lookup failure propagates as an exception to the caller.
    ''' </summary>
    Public Function CheckPortOpen(ByVal hostname As String, ByVal portnum As Integer) As Boolean
        Dim IPAddr As System.Net.IPAddress = System.Net.Dns.GetHostAddresses(hostname)(0)
        Try
            Dim client As System.Net.Sockets.Socket
            Dim port As System.Net.Sockets.SocketOptionName

            client = New System.Net.Sockets.Socket(System.Net.Sockets.AddressFamily.InterNetwork, System.Net.Sockets.SocketType.Stream, System.Net.Sockets.ProtocolType.Tcp)
            client.Connect(IPAddr, portnum)
            If client.Connected = True Then
                client.Close()
                client = Nothing
                Return True
            End If
        Catch Exc As System.Net.Sockets.SocketException
            ' Error 10061 (connection refused) and every other socket error both give False.
            If Exc.ErrorCode = 10061 Then
                Return False
            Else
                Return False
            End If
        End Try
    End Function

    ''' <summary>
    ''' Checks reachability by ICMP ping only; no port is tested. Returns False without pinging when
    ''' the machine reports no network available.
    ''' </summary>
    Public Function CheckPortOpen1(ByVal hostname As String) As Boolean
        Dim a As Boolean
        Dim b As String
        b = hostname
        If My.Computer.Network.IsAvailable Then
            If My.Computer.Network.Ping(b) Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Builds the XML command string that the photo requests start from: REQUEST, MSGTYPE fixed to
    ''' request, and MachineID. Callers then append UserID with XML_AddLong before passing the
    ''' string to GeneralOperationXML.
    ''' </summary>
    Public Function MakeXMLCommandHeader(ByVal request As String, ByVal intDevId As Long) As String
        Dim cmd As String = ""
        XML_AddString(cmd, "REQUEST", request)
        XML_AddString(cmd, "MSGTYPE", "request")
        XML_AddInt(cmd, "MachineID", intDevId)

        Return cmd
    End Function
    ''' <summary>
    ''' Opens a link to one device and, on success, stores its number in intDeviceCode for the later
    ''' routines. Returns True on success and False on any failure or exception.
    ''' </summary>
    Public Function Connect_SecurEye(ByVal strDeviceCode As String, ByVal strIpAddress As String, ByVal strCommunicationType As String, ByVal intPortNum As Integer, ByVal intPassword As Integer, _
                                     ByVal intCommPort As Integer, ByVal intbaudRate As Integer, ByVal intIsCloudDev As Integer) As Boolean

        Dim a As Boolean
        Dim b As Boolean = True
        Dim c As String

        Try

            ' Cloud devices bypass the communication type entirely. The result of ConnectP2p
            ' passes through a string into the Integer field, and only values above 5 count as
            ' success.
            If intIsCloudDev = 1 Then
                intDeviceCode = Convert.ToString(ConnectP2p(strDeviceCode, strIpAddress, intPortNum, intPassword, m_intErrorCode))

                If intDeviceCode > 5 Then
                    Return True
                Else
                    Return False
                End If
            End If

            ' Type matching ignores case. A type other than USB, NETWORK or COMM PORT leaves the
            ' Select without a Return, so the function gives its default False. strDeviceCode must
            ' parse as Int16, or Convert throws and the Catch returns False.
            c = strCommunicationType.ToUpper
            Select Case c
                Case "USB"

                    ' USB goes through the serial connect with port and baud both 0, while COMM
                    ' PORT passes the caller's values.
                    a = ConnectSerial(Convert.ToInt16(strDeviceCode), 0, 0)
                    If a = False Then
                        Return False
                    Else
                        If a = b Then
                            intDeviceCode = Convert.ToInt16(strDeviceCode)
                            Return True
                        End If
                    End If

                Case "NETWORK"
                    a = ConnectTcpip(Convert.ToInt16(strDeviceCode), strIpAddress, intPortNum, intPassword)
                    If a = False Then
                        Return False
                    Else
                        If a = b Then
                            intDeviceCode = Convert.ToInt16(strDeviceCode)
                            Return True
                        End If
                    End If
                Case "COMM PORT"
                    a = ConnectSerial(Convert.ToInt16(strDeviceCode), intCommPort, intbaudRate)
                    If a = False Then
                        Return False
                    Else
                        If a = b Then
                            intDeviceCode = Convert.ToInt16(strDeviceCode)
                            Return True
                        End If
                    End If
            End Select

        Catch ex As Exception
            ' Any exception, such as a non-numeric device code or a failed connect call, gives
            ' False.
            Return False
        End Try
    End Function

    '-----------------------------Backup -------------------------

    Public Function Backup_SmackBio(ByVal dbEnrollTble As DataTable, ByVal strDeviceId As String, Optional ByVal strDbType As String = "SQL") As DataTable
        ' Walks the connected device's user list and appends one row per new enrollment to
        ' dbEnrollTble, then returns that same table. Returns Nothing if the device cannot be
        ' prepared or its user list cannot be read. With On Error Resume Next, a runtime error
        ' such as a missing column skips to the next statement, so a row can be added with some
        ' fields unset.
        On Error Resume Next
        Dim dbEnrollRec As DataRow
        Dim inti, i, intError, intPassword, intEnrollNo, intDeviceNo, intFingerNo, intPrivilige As Integer
        Dim bytClearPwd As Boolean
        ' Pinned below so GetEnrollData1 can write a template straight into it through pntrFPData.
        ' The pin lasts for the whole loop and is released on each return path.
        Dim arrintFPData(DATASIZE_FACE) As Integer
        ' Staging buffer with 5 bytes per template integer, large enough for a face template.
        Dim bytEnrollData(DATASIZE_FACE * 5) As Byte
        Dim pntrFPData As IntPtr
        Dim h As System.Runtime.InteropServices.GCHandle
        Dim strResultMsg As String = ""

        h = System.Runtime.InteropServices.GCHandle.Alloc(arrintFPData, System.Runtime.InteropServices.GCHandleType.Pinned)
        pntrFPData = h.AddrOfPinnedObject()
        inti = intDeviceCode
        Application.DoEvents()
        ' A 0 result aborts with Nothing after unpinning, and the device does not get its 255 call
        ' on this path.
        intError = EnableDevice(inti, 0)
        If intError = 0 Then
            h.Free()
            Return Nothing
        End If
        ' ReadAllUserID loads the user list that GetAllUserID then walks one entry per call.
        ' Success is -1, the Integer value of True.
        intError = ReadAllUserID(inti)
        If intError <> -1 Then
            GetLastError(inti, intError)
            EnableDevice(inti, 255)
            h.Free()
            Return Nothing
        End If

        Dim dsEnrolls As New DataSet()
        ' Employee names are loaded from the database once, before the loop, rather than per
        ' record.
        Using objEmp As New BCLDevice(m_Variable.G_ConString, 0, strDbType)
            dsEnrolls = objEmp.GetDeviceEmployee(strDbType)
        End Using

        Cursor.Current = Cursors.WaitCursor
        Dim blnDataFound As Boolean = False
        Dim bytDataFound As Boolean = True

        ' Each pass yields one enrollment, meaning one enroll number with one finger number. A
        ' person with two fingers and a card gives three passes and up to three rows.
        Do While GetAllUserID(inti, intEnrollNo, intDeviceNo, intFingerNo, intPrivilige, intPassword) = -1
            blnDataFound = True
            ' Finger numbers of 50 and above are skipped without reading any data.
            If intFingerNo < 50 Then
                intError = GetEnrollData1(inti, intEnrollNo, intFingerNo, intPrivilige, pntrFPData, intPassword)
                ' On a failed read, the error goes into intError via GetLastError and the entry is
                ' skipped; the loop continues with the next enrollment.
                If intError <> -1 Then
                    blnDataFound = False
                    strResultMsg = "GetEnrollData"
                    GetLastError(inti, intError)
                Else

                    ' Rows already in the table with the same enroll number, device id and finger
                    ' number are left untouched. Running a backup twice into the same table
                    ' therefore adds nothing new.
                    For Each dbEnrollRec In dbEnrollTble.Rows
                        If dbEnrollRec("Enroll_No") = intEnrollNo And dbEnrollRec("Device_Id") = strDeviceId And dbEnrollRec("Finger_No") = intFingerNo Then
                            GoTo NextEnroll
                        End If
                    Next

                    Dim strEmpNm As String
                    ' The filter compares the enroll number as text against CardNo. A person
                    ' missing from the database still gets a row, with the name NA.
                    dsEnrolls.Tables(0).DefaultView.RowFilter = "CardNo='" & intEnrollNo & "'"
                    If dsEnrolls.Tables(0).DefaultView.ToTable.Rows.Count > 0 Then
                        strEmpNm = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0)("Employee Name").ToString()
                    Else
                        strEmpNm = "NA"
                    End If

                    dbEnrollRec = dbEnrollTble.NewRow()
                    dbEnrollRec("Device_Id") = strDeviceId
                    dbEnrollRec("Enroll_No") = intEnrollNo
                    dbEnrollRec("EnrollName") = strEmpNm
                    dbEnrollRec("Finger_No") = intFingerNo
                    dbEnrollRec("Privilige") = intPrivilige

                    ' Finger numbers 10 and 11 keep only the number reported in intPassword. They
                    ' get no template bytes and no Backup_Date.
                    If intFingerNo = 10 Then 'Password
                        dbEnrollRec("Password") = intPassword
                    ElseIf intFingerNo = 11 Then 'Card
                        dbEnrollRec("Password") = intPassword
                    ElseIf intFingerNo = 17 Then

                        dbEnrollRec("Password") = 0
                        ' Each integer becomes 5 bytes: a sign flag (1 for zero or positive, 0 for
                        ' negative) followed by the absolute value, high byte first. For -300 the
                        ' flag is 0, then 300/16777216 gives 0, 300/65536 gives 0, 300/256 gives
                        ' 1, and 300 Mod 256 gives 44, so the bytes are 0,0,0,1,44.
                        For i = 0 To DATASIZE_FACE - 1
                            bytEnrollData(i * 5) = 1
                            If arrintFPData(i) < 0 Then
                                bytEnrollData(i * 5) = 0
                                ' The absolute value is written back into the pinned array, so
                                ' after packing that slot no longer holds the signed value the
                                ' device gave.
                                arrintFPData(i) = Math.Abs(arrintFPData(i))
                            End If
                            ' Mod binds more loosely than /, so each byte is the quotient taken
                            ' Mod 256 and then truncated by Int before CByte.
                            bytEnrollData(i * 5 + 1) = CByte(Int(arrintFPData(i) / 256 / 256 / 256))
                            bytEnrollData(i * 5 + 2) = CByte(Int(arrintFPData(i) / 256 / 256 Mod 256))
                            bytEnrollData(i * 5 + 3) = CByte(Int(arrintFPData(i) / 256 Mod 256))
                            bytEnrollData(i * 5 + 4) = CByte(arrintFPData(i) Mod 256)

                        Next i

                        ' 6917 integers × 5 = 34585 bytes, exactly the length of DataFP.
                        Dim DataFP(34584) As Byte
                        For i = 0 To 34584
                            DataFP(i) = bytEnrollData(i)
                        Next i

                        dbEnrollRec("FP_Data_Binary") = DataFP
                        ' Only the date is stored; the time of day is dropped.
                        dbEnrollRec("Backup_Date") = New DateTime(DateTime.Today.Year, DateTime.Today.Month, DateTime.Today.Day)
                    Else

                        dbEnrollRec("Password") = 0
                        For i = 0 To DATASIZE - 1
                            bytEnrollData(i * 5) = 1
                            If arrintFPData(i) < 0 Then
                                bytEnrollData(i * 5) = 0
                                arrintFPData(i) = Math.Abs(arrintFPData(i))
                            End If
                            bytEnrollData(i * 5 + 1) = CByte(Int(arrintFPData(i) / 256 / 256 / 256))
                            bytEnrollData(i * 5 + 2) = CByte(Int(arrintFPData(i) / 256 / 256 Mod 256))
                            bytEnrollData(i * 5 + 3) = CByte(Int(arrintFPData(i) / 256 Mod 256))
                            bytEnrollData(i * 5 + 4) = CByte(arrintFPData(i) Mod 256)
                        Next i
                        ' 354 × 5 = 1770 bytes, the whole finger template.
                        Dim data(1769) As Byte

                        For i = 0 To 1769
                            data(i) = bytEnrollData(i)
                        Next i
                        dbEnrollRec("FP_Data_Binary") = data
                        dbEnrollRec("Backup_Date") = New DateTime(DateTime.Today.Year, DateTime.Today.Month, DateTime.Today.Day)
                    End If
                    dbEnrollTble.Rows.Add(dbEnrollRec)
                    ' AcceptChanges marks the new row Unchanged at once, so the table keeps no
                    ' Added state for it.
                    dbEnrollTble.AcceptChanges()
                End If
            End If
' Target of the duplicate check: jumping here leaves the row loop and moves on to the next
' enrollment.
NextEnroll:
            Application.DoEvents()
        Loop


        h.Free()
        bytDataFound = False

        Cursor.Current = Cursors.Default
        Application.DoEvents()

        ' Reached on the normal path; with Resume Next in force, earlier runtime errors do not
        ' skip it.
        EnableDevice(inti, 255)

        Return dbEnrollTble
    End Function

    ''' <summary>
    ''' Runs the same walk as the backup above, with these differences. The device number is a
    ''' parameter. Each row's Device_Id is either strCloudId or the device number reported for the
    ''' entry. Names go to Emp_Name and templates to FP_Data. Finger 17 has no separate branch, so
    ''' it is packed as a 354-integer template like any number other than 10 and 11.
    ''' </summary>
    Public Function Backup_Employee_FaceFinger(dbEnrollTble As DataTable, intDevId As Integer, Optional strCloudId As String = "", Optional blnCloud As Boolean = False, Optional strDbType As String = "SQL") As DataTable
        On Error Resume Next
        Dim dbEnrollRec As DataRow
        Dim inti, i, intError, intPassword, intEnrollNo, intDeviceNo, intFingerNo, intPrivilige As Integer
        Dim bytClearPwd As Boolean
        ' 355 elements, sized for a finger template, which is what GetEnrollData1 writes into
        ' here.
        Dim arrintFPData(DATASIZE) As Integer
        Dim bytEnrollData(DATASIZE * 5 - 1) As Byte
        Dim pntrFPData As IntPtr
        Dim h As System.Runtime.InteropServices.GCHandle
        Dim strResultMsg As String = ""

        h = System.Runtime.InteropServices.GCHandle.Alloc(arrintFPData, System.Runtime.InteropServices.GCHandleType.Pinned)
        pntrFPData = h.AddrOfPinnedObject()
        inti = intDevId
        Application.DoEvents()
        intError = EnableDevice(inti, 0)
        If intError = 0 Then
            h.Free()
            Return Nothing
        End If
        intError = ReadAllUserID(inti)
        If intError <> -1 Then
            GetLastError(inti, intError)
            EnableDevice(inti, 255)
            h.Free()
            Return Nothing
        End If

        Dim dsEnrolls As New DataSet()
        Using objEmp As New BCLDevice(m_Variable.G_ConString, 0, strDbType)
            dsEnrolls = objEmp.GetDeviceEmployee(strDbType)
        End Using

        Cursor.Current = Cursors.WaitCursor
        Dim blnDataFound As Boolean = False
        Dim bytDataFound As Boolean = True

        Do While GetAllUserID(inti, intEnrollNo, intDeviceNo, intFingerNo, intPrivilige, intPassword) = -1
            blnDataFound = True
            If intFingerNo < 50 Then
                intError = GetEnrollData1(inti, intEnrollNo, intFingerNo, intPrivilige, pntrFPData, intPassword)
                If intError <> -1 Then
                    blnDataFound = False
                    strResultMsg = "GetEnrollData"
                    GetLastError(inti, intError)
                Else

                    Dim strSelectedEmployee As String

                    For Each dbEnrollRec In dbEnrollTble.Rows
                        ' In cloud mode, only rows carrying strCloudId count as duplicates;
                        ' Continue For moves on when a row does not match.
                        If blnCloud = True Then
                            If dbEnrollRec("Enroll_No") = intEnrollNo AndAlso dbEnrollRec("Device_Id") = strCloudId AndAlso dbEnrollRec("Finger_No") = intFingerNo Then
                                GoTo NextEnroll
                            Else
                                Continue For
                            End If
                        Else
                            ' Otherwise the match uses the device number GetAllUserID reported for
                            ' this entry, not the intDevId parameter.
                            If dbEnrollRec("Enroll_No") = intEnrollNo AndAlso dbEnrollRec("Device_Id") = intDeviceNo AndAlso dbEnrollRec("Finger_No") = intFingerNo Then
                                strSelectedEmployee = dbEnrollRec("Enroll_No").ToString
                                GoTo NextEnroll
                            End If
                        End If

                    Next

                    Dim strEmpNm As String
                    dsEnrolls.Tables(0).DefaultView.RowFilter = "CardNo='" & intEnrollNo & "'"
                    If dsEnrolls.Tables(0).DefaultView.ToTable.Rows.Count > 0 Then
                        strEmpNm = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0)("Employee Name").ToString()
                    Else
                        strEmpNm = "NA"
                    End If

                    dbEnrollRec = dbEnrollTble.NewRow()
                    ' Device_Id follows the same choice as the duplicate check above, so later
                    ' backups recognise these rows.
                    If blnCloud = True Then
                        dbEnrollRec("Device_Id") = strCloudId
                    Else
                        dbEnrollRec("Device_Id") = intDeviceNo
                    End If

                    dbEnrollRec("Enroll_No") = intEnrollNo
                    dbEnrollRec("Emp_Name") = strEmpNm
                    dbEnrollRec("Finger_No") = intFingerNo
                    dbEnrollRec("Privilige") = intPrivilige

                    If intFingerNo = 10 Then 'Password
                        dbEnrollRec("Password") = intPassword
                    ElseIf intFingerNo = 11 Then 'Card
                        dbEnrollRec("Password") = intPassword
                    Else
                        dbEnrollRec("Password") = 0
                        For i = 0 To DATASIZE - 1
                            bytEnrollData(i * 5) = 1
                            If arrintFPData(i) < 0 Then
                                bytEnrollData(i * 5) = 0
                                arrintFPData(i) = Math.Abs(arrintFPData(i))
                            End If
                            bytEnrollData(i * 5 + 1) = CByte(Int(arrintFPData(i) / 256 / 256 / 256))
                            bytEnrollData(i * 5 + 2) = CByte(Int(arrintFPData(i) / 256 / 256 Mod 256))
                            bytEnrollData(i * 5 + 3) = CByte(Int(arrintFPData(i) / 256 Mod 256))
                            bytEnrollData(i * 5 + 4) = CByte(arrintFPData(i) Mod 256)
                        Next i
                        Dim data(1769) As Byte

                        For i = 0 To 1769
                            data(i) = bytEnrollData(i)
                        Next i
                        dbEnrollRec("FP_Data") = data
                        dbEnrollRec("Backup_Date") = New DateTime(DateTime.Today.Year, DateTime.Today.Month, DateTime.Today.Day)
                    End If
                    dbEnrollTble.Rows.Add(dbEnrollRec)
                    dbEnrollTble.AcceptChanges()
                End If
            End If
NextEnroll:
            Application.DoEvents()
        Loop


        h.Free()
        bytDataFound = False

        Cursor.Current = Cursors.Default
        Application.DoEvents()
        EnableDevice(inti, 255)

        Return dbEnrollTble
    End Function

    '-----------------------------Restore-------------------------------

    Public Function Restore_SmackBio(ByVal intDevId As Integer, ByVal strDeviceCategory As String, ByVal dbEnrollTble As DataTable, Dt_Emp_Failed As DataTable, Optional blnCloud As Boolean = False) As DataTable
        ' Writes each table row back to the device given by intDevId with SetEnrollData1. Returns
        ' Dt_Emp_Failed holding copies of the rows the device refused, or Nothing when the first
        ' EnableDevice fails. Each row must carry Device_Id, Enroll_No, Finger_No, Privilige,
        ' Password and FP_Data_Binary.
        On Error Resume Next
        Dim dbEnrollRec As DataRow
        Dim bytClearPwd As Boolean
        Dim h As System.Runtime.InteropServices.GCHandle
        Dim intPassword As Integer
        Dim arrintFPData(DATASIZE_FACE) As Integer
        ' Reassigned from each row's FP_Data_Binary, so the declared size does not limit what a
        ' row supplies.
        Dim bytFPData(1770) As Byte
        Dim bytEnrollData(DATASIZE * 5 - 1) As Byte
        Dim inti As Integer
        ' Device number used for every library call in this routine; it is intDevId, not the
        ' shared intDeviceCode.
        Dim inti1 As Integer = intDevId
        Dim intResult, intError As Integer

        Application.DoEvents()
        intResult = EnableDevice(inti1, 0)
        If intResult = 0 Then Return Nothing
        Dim blnDataFound As Boolean = False
        Dim bytDataFound As Boolean = True
        Cursor.Current = Cursors.WaitCursor
        Dim intRec, intDeviceNo, intEnrollNo, intFingerNo, intPrivilige As Integer
        Dim pntrFPData As IntPtr

        intRec = 0
        If dbEnrollTble.Rows.Count <> 0 Then

            For Each dbEnrollRec In dbEnrollTble.Rows
                If blnCloud = True Then
                    ' In cloud mode the device number comes from the parameter instead of the
                    ' row's Device_Id.
                    intDeviceNo = intDevId
                Else
                    intDeviceNo = dbEnrollRec("Device_Id")
                End If
                intEnrollNo = dbEnrollRec("Enroll_No")
                intFingerNo = dbEnrollRec("Finger_No")
                intPrivilige = dbEnrollRec("Privilige")
                intPassword = dbEnrollRec("Password")
                bytFPData = dbEnrollRec("FP_Data_Binary")

                intRec = intRec + 1
                ' Face rows (17) are unpacked only for devices in the Face or Face & Finger
                ' category. For any other category the row is skipped and is not listed as failed.
                If intFingerNo = 17 Then
                    If strDeviceCategory = "Face" Or strDeviceCategory = "Face & Finger" Then
                        bytFPData = dbEnrollRec("FP_Data_Binary")
                        ' Reverses the backup packing: the four value bytes combine high byte
                        ' first and the flag restores the sign. Bytes 0,0,0,1,44 give
                        ' ((0×256+0)×256+1)×256+44 = 300, and flag 0 turns that into -300.
                        For inti = 0 To DATASIZE_FACE - 1
                            arrintFPData(inti) = bytFPData(inti * 5 + 1)
                            arrintFPData(inti) = arrintFPData(inti) * 256 + bytFPData(inti * 5 + 2)
                            arrintFPData(inti) = arrintFPData(inti) * 256 + bytFPData(inti * 5 + 3)
                            arrintFPData(inti) = arrintFPData(inti) * 256 + bytFPData(inti * 5 + 4)
                            If bytFPData(inti * 5) = 0 Then arrintFPData(inti) = -arrintFPData(inti)
                        Next inti
                    Else
                        Continue For
                    End If
                End If
                ' Finger numbers 0–9 are unpacked as 354-integer templates. Numbers 10, 11 and
                ' those from 12 up other than 17 unpack nothing, so arrintFPData keeps what the
                ' previous row left there.
                If intFingerNo < 10 Then
                    bytFPData = dbEnrollRec("FP_Data_Binary")
                    For inti = 0 To DATASIZE - 1
                        arrintFPData(inti) = bytFPData(inti * 5 + 1)
                        arrintFPData(inti) = arrintFPData(inti) * 256 + bytFPData(inti * 5 + 2)
                        arrintFPData(inti) = arrintFPData(inti) * 256 + bytFPData(inti * 5 + 3)
                        arrintFPData(inti) = arrintFPData(inti) * 256 + bytFPData(inti * 5 + 4)
                        If bytFPData(inti * 5) = 0 Then arrintFPData(inti) = -arrintFPData(inti)
                    Next inti
                End If
                ' A pinned handle is taken per row so SetEnrollData1 receives a fixed address for
                ' the array.
                h = System.Runtime.InteropServices.GCHandle.Alloc(arrintFPData, System.Runtime.InteropServices.GCHandleType.Pinned)
                pntrFPData = h.AddrOfPinnedObject()
                intError = SetEnrollData1(inti1, intEnrollNo, intFingerNo, intPrivilige, pntrFPData, intPassword)

                ' A refused row is copied through ItemArray, so Dt_Emp_Failed must have the same
                ' columns in the same order as dbEnrollTble.
                If intError <> -1 Then
                    bytDataFound = False
                    Dim strResultMsg As String = "SetEnrollData"
                    Dim dr1 As DataRow
                    dr1 = Dt_Emp_Failed.NewRow
                    dr1.ItemArray = dbEnrollRec.ItemArray
                    Dt_Emp_Failed.Rows.Add(dr1)
                    Dt_Emp_Failed.AcceptChanges()
                End If

                Application.DoEvents()
            Next dbEnrollRec
        End If

        Cursor.Current = Cursors.Default
        bytDataFound = False

        Application.DoEvents()
        EnableDevice(inti1, 255)
        Return Dt_Emp_Failed
    End Function

    ''' <summary>
    ''' Lists the users on the connected device, with their admin status, into the first table of
    ''' Ds_Permission and returns that DataSet. Returns Nothing if the device cannot be prepared or
    ''' its user list cannot be read. Employee details come from the first table of dsEnrolls,
    ''' matched by CardNo.
    ''' </summary>
    Public Function GetAdmin_Secureye(ByVal dsEnrolls As DataSet, Ds_Permission As DataSet) As DataSet
        On Error Resume Next
        Dim drEnroll As DataRow
        Dim intError As Integer
        Dim bytClearPwd As Boolean
        Dim h As System.Runtime.InteropServices.GCHandle
        Dim intPassword As Integer
        Dim intEnrollNo As Integer
        Dim intFingerNo As Integer
        Dim intPrivilige As Integer
        Dim inti As Integer
        Dim inti1, intResult As Integer

        Dim strCardNo, strEmpCode, strEmpNm, strLocation, strAdmin As String


        Dim pntrFPData As IntPtr
        Dim intMachineNo As Integer
        Dim blnDataFound As Boolean = False
        Dim bytDataFound As Boolean = True
        Dim strResultMsg As String = ""
        ' Pins the shared template buffer so GetEnrollData1 has an address to write into.
        h = System.Runtime.InteropServices.GCHandle.Alloc(gTemplngEnrollData, System.Runtime.InteropServices.GCHandleType.Pinned)
        pntrFPData = h.AddrOfPinnedObject()
        inti1 = intDeviceCode
        Application.DoEvents()
        intResult = EnableDevice(inti1, 0)
        If intResult = 0 Then
            h.Free()
            Return Nothing
        End If
        intResult = ReadAllUserID(inti1)
        If intResult <> -1 Then
            ' GetLastError writes the code into inti, which later feeds ErrorPrint for the prompt.
            GetLastError(inti1, inti)
            EnableDevice(inti1, 255)
            h.Free()
            Return Nothing
        End If

        Cursor.Current = Cursors.WaitCursor
        blnDataFound = False
        bytDataFound = True

        Do While GetAllUserID(inti1, intEnrollNo, intMachineNo, intFingerNo, intPrivilige, intPassword) = -1
            blnDataFound = True

            ' The inner loop repeats while blnDataFound is False. The only line that clears it is
            ' followed by Exit Do on every path, so each pass runs once.
            Do
                If intFingerNo < 50 Then

                    intError = GetEnrollData1(inti1, intEnrollNo, intFingerNo, intPrivilige, pntrFPData, intPassword)

                    Dim dr1 As DataRow
                    dr1 = Ds_Permission.Tables(0).NewRow

                    If intError <> -1 Then
                        blnDataFound = False
                        strResultMsg = "GetEnrollData"
                        GetLastError(inti1, inti)
                        ' MsgBox returns 6 for Yes and 2 for Cancel. Whichever button is pressed,
                        ' the code leaves the inner loop and continues with the next user.
                        intResult = MsgBox(ErrorPrint(inti) + ": Continue ?", vbYesNoCancel, "GetEnrollData")
                        If intResult = 6 Then
                        ElseIf intResult = 2 Then
                            Exit Do
                        End If
                        Exit Do
                    End If


                    ' A user already listed under the same card_no is skipped, but only when the
                    ' connected device number equals the machine number GetAllUserID reported.
                    For Each drEnroll In Ds_Permission.Tables(0).Rows
                        If drEnroll("card_no") = intEnrollNo And inti1 = intMachineNo Then
                            Exit Do
                        End If
                    Next
                    Dim dsEmp As DataSet
                    ' dsEmp refers to the same DataSet as dsEnrolls, so the RowFilter set here
                    ' stays on the caller's default view after return.
                    dsEmp = dsEnrolls

                    dsEmp.Tables(0).DefaultView.RowFilter = "CardNo='" & intEnrollNo & "'"

                    If dsEmp.Tables(0).DefaultView.ToTable.Rows.Count > 0 Then
                        intResult = dsEmp.Tables(0).DefaultView.ToTable.Rows(0)("employee_id")
                        strEmpCode = dsEmp.Tables(0).DefaultView.ToTable.Rows(0)("Employee Code").ToString()
                        strCardNo = dsEmp.Tables(0).DefaultView.ToTable.Rows(0)("CardNo").ToString()
                        strEmpNm = dsEmp.Tables(0).DefaultView.ToTable.Rows(0)("Employee Name").ToString()
                        strAdmin = dsEmp.Tables(0).DefaultView.ToTable.Rows(0)("dev_admin").ToString()
                        strLocation = dsEmp.Tables(0).DefaultView.ToTable.Rows(0)("Branch").ToString()
                        dr1("chk") = 0
                        dr1("Employee_Code") = strEmpCode
                        dr1("Name") = strEmpNm
                        dr1("card_no") = strCardNo
                        dr1("Location") = strLocation
                        ' A device privilege above 0 shows as ADMIN. Otherwise known employees
                        ' show their database dev_admin value and unknown ones show USER.
                        If intPrivilige > 0 Then
                            dr1("dev_admin") = "ADMIN"
                        Else
                            dr1("dev_admin") = strAdmin
                        End If
                    Else
                        ' For an unknown card, the enroll number fills both Employee_Code and
                        ' card_no.
                        intResult = 0
                        strEmpCode = "0"
                        strCardNo = intEnrollNo.ToString()
                        strEmpNm = "NA"
                        dr1("chk") = 0
                        dr1("Employee_Code") = strCardNo
                        dr1("Name") = strEmpNm
                        dr1("card_no") = strCardNo
                        dr1("Location") = "NA"
                        If intPrivilige > 0 Then
                            dr1("dev_admin") = "ADMIN"
                        Else
                            dr1("dev_admin") = "USER"
                        End If
                    End If
                    Ds_Permission.Tables(0).Rows.Add(dr1)
                    Ds_Permission.AcceptChanges()

                End If
            Loop While blnDataFound = False

            Application.DoEvents()

        Loop


        h.Free()
        bytDataFound = False

        Cursor.Current = Cursors.Default
        Application.DoEvents()
        EnableDevice(inti1, 255)

        Return Ds_Permission
    End Function

    ''' <summary>
    ''' Reads the connected device's serial number and returns whatever GetSerialNumber left in the
    ''' string, or empty if it never ran. The 255 call is made even when the 0 call failed.
    ''' </summary>
    Public Function GetSerialNo_SmackBio() As String
        Dim strSrNum As String = ""
        Dim test As Boolean

        test = EnableDevice(intDeviceCode, 0)
        If test = True Then
            test = False
            test = GetSerialNumber(intDeviceCode, strSrNum)
        End If

        test = EnableDevice(intDeviceCode, 255)
        Return strSrNum

    End Function

    ''' <summary>
    ''' Empties the device's general log and returns how many records it held beforehand. The count
    ''' comes from status slot 6, the slot the device-info routine stores as strTotRecord. Returns 0
    ''' when the device cannot be prepared, the count cannot be read, or the emptying fails; with
    ''' 120 stored records and a successful empty, it returns 120.
    ''' </summary>
    Public Function ClearAttLog_SmackBio() As Integer
        Dim test As Boolean
        Dim intLogCount As Integer
        test = talleNex.sbxpc.SBXPCDLL.EnableDevice(intDeviceCode, 0)
        If test = False Then
            Return 0
        End If
        test = talleNex.sbxpc.SBXPCDLL.GetDeviceStatus(intDeviceCode, 6, intLogCount)
        If test = False Then
            talleNex.sbxpc.SBXPCDLL.EnableDevice(intDeviceCode, 255)
            Return 0
        End If
        test = talleNex.sbxpc.SBXPCDLL.EmptyGeneralLogData(intDeviceCode)
        If test = False Then
            intLogCount = 0
        End If
        test = talleNex.sbxpc.SBXPCDLL.EnableDevice(intDeviceCode, 255)
        Return intLogCount
    End Function

    ''' <summary>
    ''' Clears device data with ClearKeeperData, but only after reading status slot 6. The Integer
    ''' count is returned through the Boolean result type. A successful clear therefore returns True
    ''' only if that count was nonzero; a failed clear or a count of 0 gives False.
    ''' </summary>
    Public Function EmptyDevice_SmackBio() As Boolean
        Dim test As Boolean
        Dim intLogCount As Integer
        test = talleNex.sbxpc.SBXPCDLL.EnableDevice(intDeviceCode, 0)
        If test = False Then
            Return False
        End If
        test = talleNex.sbxpc.SBXPCDLL.GetDeviceStatus(intDeviceCode, 6, intLogCount)
        If test = False Then
            talleNex.sbxpc.SBXPCDLL.EnableDevice(intDeviceCode, 255)
            Return False
        End If
        test = talleNex.sbxpc.SBXPCDLL.ClearKeeperData(intDeviceCode)
        If test = False Then
            intLogCount = 0
        End If
        test = talleNex.sbxpc.SBXPCDLL.EnableDevice(intDeviceCode, 255)
        Return intLogCount
    End Function

    ''' <summary>
    ''' Follows the same steps as the routine above, with EmptyEnrollData doing the clearing, so the
    ''' result again reflects the status-6 count converted to Boolean.
    ''' </summary>
    Public Function EmptyEnrollLog_SmackBio() As Boolean
        Dim test As Boolean
        Dim intLogCount As Integer
        test = talleNex.sbxpc.SBXPCDLL.EnableDevice(intDeviceCode, 0)
        If test = False Then
            Return False
        End If
        test = talleNex.sbxpc.SBXPCDLL.GetDeviceStatus(intDeviceCode, 6, intLogCount)
        If test = False Then
            talleNex.sbxpc.SBXPCDLL.EnableDevice(intDeviceCode, 255)
            Return False
        End If
        test = talleNex.sbxpc.SBXPCDLL.EmptyEnrollData(intDeviceCode)
        If test = False Then
            intLogCount = 0
        End If
        test = talleNex.sbxpc.SBXPCDLL.EnableDevice(intDeviceCode, 255)
        Return intLogCount
    End Function

    ''' <summary>
    ''' Writes the company name to the connected device. The function's own name serves as the
    ''' result variable, so a failed EnableDevice returns False without writing and without the 255
    ''' call.
    ''' </summary>
    Public Function SetCompanyName_SmackBio(ByVal strCompanyNm As String) As Boolean
        Application.DoEvents()
        Dim inti As Integer
        Dim failconn As Integer
        Dim strCompanyNmData As String

        SetCompanyName_SmackBio = EnableDevice(intDeviceCode, 0)
        If SetCompanyName_SmackBio = False Then
        Else
            strCompanyNmData = strCompanyNm
            SetCompanyName_SmackBio = SetCompanyName1(intDeviceCode, 1, strCompanyNmData)

            EnableDevice(intDeviceCode, 255)
        End If

        Return SetCompanyName_SmackBio
    End Function

    ''' <summary>
    ''' Reads the company name, returning an empty string when the device cannot be prepared. On an
    ''' exception it shows the error, makes the 255 call, and returns the name as read so far.
    ''' </summary>
    Public Function GetCompany_SmackBio() As String
        Dim strCompanyNm As String = ""
        Try
            Dim blnResult As Boolean

            blnResult = EnableDevice(intDeviceCode, 0)
            If blnResult = False Then
            Else
                blnResult = GetCompanyName1(intDeviceCode, strCompanyNm)

                Dim test As Boolean

                test = EnableDevice(intDeviceCode, 255)
            End If

            Return strCompanyNm
        Catch ex As Exception
            ShowErrorMessage(ex)
            EnableDevice(intDeviceCode, 255)
            Return strCompanyNm
        End Try


    End Function

    ''' <summary>
    ''' Sends each row's Employee Name to the device under its cardno and returns Dt_Emp_Failed with
    ''' copies of the rows the device rejected. The loop runs whatever the first EnableDevice
    ''' returns, and with Resume Next a row whose fields fail to convert still proceeds to the next
    ''' statement.
    ''' </summary>
    Public Function SetName_SmackBio(ByVal DtEnrolls As DataTable, ByVal Dt_Emp_Failed As DataTable) As DataTable
        On Error Resume Next
        Dim inti1 As Integer
        Dim strEmpcode As String = ""
        Dim strEmpNm As String = ""
        Dim failconn As Integer

        inti1 = EnableDevice(intDeviceCode, 0)
        Dim intEmpCode As Integer
        Dim retCode As String
        For inti As Integer = 0 To DtEnrolls.Rows.Count - 1
            intEmpCode = DtEnrolls.Rows(inti)("cardno")
            strEmpNm = DtEnrolls.Rows(inti)("Employee Name")

            retCode = SetUserName1(intDeviceCode, intEmpCode, strEmpNm)

            ' The result of SetUserName1 arrives as text in retCode and is converted back with
            ' CBool to decide whether the row counts as failed.
            If Not CBool(retCode) Then
                Dim rowEmpFailed As DataRow
                rowEmpFailed = Dt_Emp_Failed.NewRow
                Dim dr As DataRow = DtEnrolls.Rows(inti)
                Dim arr As Object = dr.ItemArray
                rowEmpFailed.ItemArray = arr
                Dt_Emp_Failed.Rows.Add(rowEmpFailed)
            End If
        Next inti

        inti1 = EnableDevice(intDeviceCode, 255)
        Return Dt_Emp_Failed
    End Function

    ''' <summary>
    ''' Applies privilege intAdmin on the device to every row's card_no. On success it records ADMIN
    ''' (intAdmin = 1) or USER in the employees table. Failures are copied into Dt_Emp_Failed, which
    ''' the caller sees because DataTable is a reference type even when passed ByVal. The declared
    ''' result is Object, and Nothing is returned on every path.
    ''' </summary>
    Public Function SetPermission_SmackBio(ByVal intAdmin As Integer, ByVal Dt_Permission As DataTable, ByVal Dt_Emp_Failed As DataTable, Optional strDatabaseType As String = "SQL")
        On Error Resume Next
        Dim inti As Integer
        Dim intEmpId As Integer
        Dim strCardNo As String

        Application.DoEvents()

        Dim test As Boolean
        Dim intPrivilege As Integer
        Dim password As Integer
        Dim intTotRec As Integer

        test = EnableDevice(intDeviceCode, 0)

        If test = False Then
            Exit Function
        End If


        For inti = 0 To Dt_Permission.Rows.Count - 1
            ' card_no must convert to an Integer, because it is passed on as the enroll number.
            intEmpId = Dt_Permission.Rows(inti)("card_no")

            intPrivilege = 0
            ' The connected device number is passed both as the device and as the machine
            ' argument.
            test = ModifyPrivilege(intDeviceCode, intEmpId, intDeviceCode, intPrivilege, intAdmin)

            If test = True Then
                intTotRec = intTotRec + 1
                Using objDev As New BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)
                    If intAdmin = 1 Then
                        ' The statement goes through the data layer's DeleteBackup method, which
                        ' takes a statement and the database type.
                        objDev.DeleteBackup("Update employees set dev_admin='ADMIN' where CARD_NO='" & intEmpId & "' ", strDatabaseType)
                    Else
                        objDev.DeleteBackup("Update employees set dev_admin='USER' where CARD_NO='" & intEmpId & "' ", strDatabaseType)
                    End If
                End Using

            Else
                Dim rowEmpFailed As DataRow
                rowEmpFailed = Dt_Emp_Failed.NewRow
                Dim dr As DataRow = Dt_Permission.Rows(inti)
                Dim arr As Object = dr.ItemArray
                rowEmpFailed.ItemArray = arr
                Dt_Emp_Failed.Rows.Add(rowEmpFailed)
            End If
        Next inti

        If intTotRec > 0 Then
        End If

        test = EnableDevice(intDeviceCode, 255)

        Return Nothing

    End Function


    ''' <summary>
    ''' Fills the module's info strings from device info slots 1–13 and status slots 1–8 (1–9 when
    ''' strDevType is FACE), then reads the serial number. Returns True only if every read
    ''' succeeded. The first failed read jumps to Finish, leaving the later fields holding earlier
    ''' values.
    ''' </summary>
    Public Function GetDeviceInfo_SmackBio(Optional strDevType As String = "") As Boolean
        Dim inti, i As Integer
        Dim test As Boolean
        ' One-element array whose first slot receives each reading by reference.
        Dim arrIntData(0) As Integer

        Application.DoEvents()
        test = EnableDevice(intDeviceCode, 0)
        If test = False Then
        Else

            If test = True Then
                ' Only slots 1, 2, 12 and 13 are kept; the others are read and discarded, yet a
                ' failure on any of them still ends the routine.
                For inti = 1 To 13
                    test = talleNex.sbxpc.SBXPCDLL.GetDeviceInfo(intDeviceCode, inti, arrIntData(0))
                    If test = False Then
                        GoTo Finish
                    Else

                        If test = True Then

                            Select Case inti

                                Case 1
                                    strMaxManager = arrIntData(0)
                                Case 2
                                    StrDevIdInfo = arrIntData(0)
                                Case 12
                                    ' Any value other than 0 or 1 leaves the previous separator in
                                    ' place; the verification-mode lookup below behaves the same
                                    ' for values outside 0–4.
                                    Select Case arrIntData(0)
                                        Case 0
                                            strDtSaparator = "/"
                                        Case 1
                                            strDtSaparator = "-"
                                    End Select

                                Case 13

                                    Select Case arrIntData(0)
                                        Case 0
                                            strVarificationMode = "FP or Card or PWD"
                                        Case 1
                                            strVarificationMode = "FP & Card"
                                        Case 2
                                            strVarificationMode = "FP & PWD"
                                        Case 3
                                            strVarificationMode = "Card & PWD"
                                        Case 4
                                            strVarificationMode = "FP & Card & PWD"
                                    End Select

                            End Select
                        End If
                    End If
                Next inti
            End If

            ' The type must equal FACE exactly, in upper case, to read status slot 9 into
            ' strTotFace. Slot 8 is read in both cases but stored nowhere.
            If strDevType = "FACE" Then
                i = 9
            Else
                i = 8
            End If
            For inti = 1 To i
                test = GetDeviceStatus(intDeviceCode, inti, arrIntData(0))
                If test = False Then
                    GoTo Finish
                Else

                    If test = True Then

                        Select Case inti

                            Case 1
                                strTotManager = arrIntData(0)
                            Case 2
                                strTotUser = arrIntData(0)
                            Case 3
                                strTotFinger = arrIntData(0)
                            Case 4
                                strTotPassword = arrIntData(0)
                            Case 5
                                strTotSupLogs = arrIntData(0)

                            Case 6
                                strTotRecord = arrIntData(0)

                            Case 7
                                strTotCard = arrIntData(0)
                            Case 9
                                strTotFace = arrIntData(0)
                        End Select
                    End If
                End If
            Next inti


            ' The serial helper makes its own 0 and 255 calls, so the device gets a 255 call
            ' before the one at Finish.
            strSerialNo = GetSerialNo_SmackBio()
        End If

Finish:
        ' test still holds the result of the last read, which is True on the full success path.
        If test = True Then
            GetDeviceInfo_SmackBio = True
        Else
            GetDeviceInfo_SmackBio = False
        End If
        test = EnableDevice(intDeviceCode, 255)

    End Function

    ''' <summary>
    ''' Deletes each row's enrollment (Enroll_No with Finger_No) from the connected device and
    ''' returns the failed rows in Dt_Emp_Failed. When the device cannot be prepared it returns
    ''' dbEnrollTble itself instead of the failure table.
    ''' </summary>
    Public Function DeleteEmployee_SmackBio(ByVal dbEnrollTble As DataTable, ByVal Dt_Emp_Failed As DataTable) As DataTable
        On Error Resume Next
        Dim inti, intEnrollNo, intFingerNo, intPrivilige As Integer
        Dim test As Boolean

        test = EnableDevice(intDeviceCode, 0)
        If test = False Then
            Return dbEnrollTble
        End If

        For inti = 0 To dbEnrollTble.Rows.Count - 1
            intEnrollNo = dbEnrollTble.Rows(inti)("Enroll_No")
            intFingerNo = dbEnrollTble.Rows(inti)("Finger_No")


            test = DeleteEnrollData(intDeviceCode, intEnrollNo, intDeviceCode, intFingerNo)

            If Not test Then
                Dim rowEmpFailed As DataRow
                rowEmpFailed = Dt_Emp_Failed.NewRow
                Dim dr As DataRow = dbEnrollTble.Rows(inti)
                Dim arr As Object = dr.ItemArray
                rowEmpFailed.ItemArray = arr
                Dt_Emp_Failed.Rows.Add(rowEmpFailed)
            End If
        Next inti

        test = EnableDevice(intDeviceCode, 255)

        Return Dt_Emp_Failed
    End Function

    ''' <summary>
    ''' Lists users and their admin status into dtPermission, taking details from dtEnrolls by
    ''' card_no. The Finally block frees the pinned buffer and makes the 255 call on every exit,
    ''' including the early returns inside the Try.
    ''' </summary>
    Public Function GetAdmin_SmackBio(ByVal dtEnrolls As DataTable, ByVal dtPermission As DataTable) As DataTable
        ' test is an Integer, so Boolean results land as -1 for True and 0 for False; the vbYes
        ' comparison in the loop relies on this.
        Dim test As Integer
        Dim inti As Integer
        Dim drEnroll As DataRow
        Dim strCardNo, strEmpCode, strEmpNm, strLocation, strAdmin As String
        Dim intEnrollNo As Integer
        Dim intFingerNo As Integer
        Dim intPrivilige As Integer
        Dim intPassword As Integer
        Dim intEnable As Integer
        Dim intMachineNo As Integer
        Dim bytClearPwd As Boolean
        Dim pntrFPData As IntPtr
        Dim h As System.Runtime.InteropServices.GCHandle
        Dim strResultMsg As String = ""

        h = Runtime.InteropServices.GCHandle.Alloc(gTemplngEnrollData, Runtime.InteropServices.GCHandleType.Pinned)
        pntrFPData = h.AddrOfPinnedObject()

        Try
            test = EnableDevice(intDeviceCode, 0)

            If test = False Then
                Return dtPermission
            End If

            test = ReadAllUserID(intDeviceCode)

            If test = False Then
                Return dtPermission
            End If

            Dim blnDataFound As Boolean 'Read all enroll successfully?
            Dim bytDataFound As Boolean 'Found enroll?

            blnDataFound = False
            bytDataFound = True

            Do While GetAllUserID(intDeviceCode, intEnrollNo, intMachineNo, intFingerNo, intPrivilige, intEnable)
                blnDataFound = True 'Get AllUserID OK

                ' Inner loop for one enrollment; it repeats only while test equals vbYes (6).
                ' After a successful read test is -1, so the loop runs once. After a failed read
                ' answered Yes, Continue Do jumps to the condition and the read is tried again.
                Do
                    If intFingerNo >= 50 Then Exit Do


                    test = GetEnrollData1(intDeviceCode, intEnrollNo, intFingerNo, intPrivilige, pntrFPData, intPassword)


                    Dim dr1 As DataRow
                    dr1 = dtPermission.NewRow

                    If Not test Then
                        blnDataFound = False
                        strResultMsg = "GetEnrollData"
                        GetLastError(intDeviceCode, inti)
                        ' On No or Cancel execution falls through, so a row is still added for
                        ' this enrollment.
                        test = MsgBox(ErrorPrint(inti) & ": Continue ?", MsgBoxStyle.YesNoCancel, "GetEnrollData")
                        If test = vbYes Then
                            Continue Do
                        ElseIf test = vbCancel Then
                            bytDataFound = False
                        End If
                    End If

                    ' The RowFilter stays set on the default view of dtEnrolls after the routine
                    ' returns.
                    dtEnrolls.DefaultView.RowFilter = "card_no='" & intEnrollNo & "'"

                    If dtEnrolls.DefaultView.ToTable.Rows.Count > 0 Then
                        strEmpCode = Trim(dtEnrolls.DefaultView.ToTable.Rows(0)("Employee_Code").ToString())
                        strCardNo = Trim(dtEnrolls.DefaultView.ToTable.Rows(0)("Card_No").ToString())
                        strEmpNm = Trim(dtEnrolls.DefaultView.ToTable.Rows(0)("Name").ToString())
                        strLocation = Trim(dtEnrolls.DefaultView.ToTable.Rows(0)("Location").ToString())
                        dr1("Name") = strEmpNm
                    Else
                        strEmpCode = "0"
                        strCardNo = intEnrollNo.ToString()
                        strEmpNm = "NA"
                        strLocation = "NA"
                        dr1("Name") = strEmpNm
                    End If
                    dr1("Employee_Code") = strEmpCode
                    dr1("Card_No") = strCardNo
                    dr1("Location") = strLocation
                    If intPrivilige > 0 Then
                        dr1("dev_admin") = "ADMIN"
                    Else
                        dr1("dev_admin") = "USER"
                    End If
                    dtPermission.Rows.Add(dr1)
                    dtPermission.AcceptChanges()
                Loop While test = vbYes
            Loop
        Catch ex As Exception
            Return dtPermission
        Finally
            h.Free()
            EnableDevice(intDeviceCode, 255)
        End Try

        Return dtPermission

    End Function

    ''' <summary>
    ''' Returns the device clock as text: day/month/year, then hours, minutes and seconds padded to
    ''' two digits (9 becomes 09); day and month are not padded. Returns an empty string when the
    ''' device cannot be prepared or the read fails.
    ''' </summary>
    Public Function GetTime_SmackBio() As String
        Dim test As Boolean
        Dim intError As Integer
        Dim serverTime As String = ""

        Dim dtTime As New DateTime()
        Dim intYear, intDay, intHour, intMin, intSec, intWeekDay, intMonth As Integer

        Try
            test = EnableDevice(intDeviceCode, 0)

            If test = False Then
                Return ""
            End If

            test = GetDeviceTime(intDeviceCode, intYear, intMonth, intDay, intHour, intMin, intSec, intWeekDay)

            If test Then
                ' Weekday 0 becomes 7, but the text built below does not include the weekday.
                If intWeekDay = 0 Then
                    intWeekDay = 7
                End If
                ' The doubled ampersand is part of the literal text.
                serverTime = "Current Date && Time = " & intDay & "/" & intMonth & "/" & intYear & " " & intHour.ToString("00") & ":" & intMin.ToString("00") & ":" & intSec.ToString("00")
            Else
                GetLastError(intDeviceCode, intError)
                serverTime = ""
            End If

            test = EnableDevice(intDeviceCode, 255)
            Return serverTime

        Catch ex As Exception
            ShowErrorMessage(ex)
            EnableDevice(intDeviceCode, 255)
            Return serverTime
        End Try
    End Function

    ''' <summary>
    ''' Sets the device clock with SetDeviceTime, passing only the device number, and returns that
    ''' call's result. Returns False without touching the clock when the device cannot be prepared.
    ''' </summary>
    Public Function SetTime_SmackBio() As Boolean
        Dim test As Boolean
        Application.DoEvents()
        test = EnableDevice(intDeviceCode, 0)
        If test = False Then
            Return False
        End If

        test = SetDeviceTime(intDeviceCode)

        EnableDevice(intDeviceCode, 255)
        Application.DoEvents()
        Return test
    End Function

    ''' <summary>
    ''' Adds to the Emp_Punch table one row per device user whose card number is not already there,
    ''' with the name stored on the device and, for camera categories, the user's photo.
    ''' intDownloadRec rises per added row and is not reset, so it accumulates across calls. Returns
    ''' the DataSet, or Nothing when preparation or the user-list read fails.
    ''' </summary>
    Public Function DownloadEmployee_SmackBio(ByVal dsEnrollTble As DataSet, strCategoryNm As String, ByRef intDownloadRec As Integer) As DataSet
        On Error Resume Next
        Dim bytClearPwd, test As Boolean
        Dim dbEnrollRec As DataRow
        Dim arrintFPData(DATASIZE) As Integer
        Dim bytEnrollData(DATASIZE * 5 - 1) As Byte

        Dim intMachineNo As Integer
        Dim strName As String
        Dim intError As Integer

        Dim blnResult As Boolean
        Dim inti As Integer
        Dim strResultMsg As String = ""
        intMachineNo = intDeviceCode

        blnResult = EnableDevice(intDeviceCode, 0)
        If blnResult = False Then Return Nothing

        Application.DoEvents()
        test = ReadAllUserID(intDeviceCode)
        If Not test Then
            GetLastError(intDeviceCode, inti)
            EnableDevice(intDeviceCode, 255)
            Return Nothing
        End If
        Dim intEnrollNo, intEMachineNo, intFingerNo, intPrivilige, intPassword As Integer

        Cursor.Current = Cursors.WaitCursor
        Dim blnDataFound As Boolean = False 'Read all enroll successfully?

        Do While GetAllUserID(intDeviceCode, intEnrollNo, intEMachineNo, intFingerNo, intPrivilige, intPassword) = True
            blnDataFound = True

            ' A user with several enrollments appears once per enrollment. After the first is
            ' added, the filter finds that card and the rest are skipped, so each user yields one
            ' row.
            dsEnrollTble.Tables("Emp_Punch").DefaultView.RowFilter = "Card_No='" & intEnrollNo & "'"
            If dsEnrollTble.Tables("Emp_Punch").DefaultView.ToTable.Rows.Count > 0 Then
                ' The filter is cleared on both branches so the table's default view is left
                ' unfiltered.
                dsEnrollTble.Tables("Emp_Punch").DefaultView.RowFilter = ""
            Else
                dsEnrollTble.Tables("Emp_Punch").DefaultView.RowFilter = ""

                blnResult = GetUserName1(intDeviceCode, intEnrollNo, strName)
                If Not blnResult Then
                    strName = ""
                End If

                ' A fresh 8192-byte buffer per user gives each row its own image array, which
                ' stays all zeros when no photo is fetched.
                Dim dbEmpRec As DataRow, bytEmpImage(gCompressPhotoSize - 1) As Byte


                Select Case strCategoryNm
                    ' Only these three category names fetch a photo, matched exactly and with
                    ' case.
                    Case "Finger & Camera", "Face & Camera", "Face, Finger & Camera"
                        Dim strCmdheader As String = MakeXMLCommandHeader("GetUserPhotoData", intDeviceCode)
                        XML_AddLong(strCmdheader, "UserID", intEnrollNo)

                        Dim res As Boolean
                        res = GeneralOperationXML(intDeviceCode, strCmdheader)

                        If Not res Then
                            ' A failed photo request stores its error code in m_intErrorCode, and
                            ' the user is still added without an image.
                            GetLastError(intDeviceCode, m_intErrorCode)
                        Else
                            Dim h As System.Runtime.InteropServices.GCHandle
                            Dim dataEmpImage As IntPtr
                            h = Runtime.InteropServices.GCHandle.Alloc(bytEmpImage, Runtime.InteropServices.GCHandleType.Pinned)
                            dataEmpImage = h.AddrOfPinnedObject()


                            ' The photo is parsed from the same command-string variable into the
                            ' pinned buffer through dataEmpImage, up to gCompressPhotoSize bytes.
                            res = XML_ParseBinaryLong(strCmdheader, "PhotoData", dataEmpImage, gCompressPhotoSize)
                        End If
                End Select

                dbEmpRec = dsEnrollTble.Tables("Emp_Punch").NewRow()
                ' The enroll number fills both Employee_Code and Card_No.
                dbEmpRec("Employee_Code") = (Convert.ToString(intEnrollNo))
                dbEmpRec("Card_No") = (Convert.ToString(intEnrollNo))
                dbEmpRec("First_Name") = strName
                dbEmpRec("Last_Name") = ""
                dbEmpRec("Emp_Img") = bytEmpImage
                Application.DoEvents()
                intDownloadRec = intDownloadRec + 1
                dsEnrollTble.Tables("Emp_Punch").Rows.Add(dbEmpRec)
                dsEnrollTble.Tables("Emp_Punch").AcceptChanges()
            End If
            Application.DoEvents()
        Loop
        Cursor.Current = Cursors.Default
        Application.DoEvents()
        EnableDevice(intMachineNo, 255)


        Return dsEnrollTble
    End Function

    ''' <summary>
    ''' Reads attendance logs from the connected device and, for each accepted record, adds a
    ''' display row to Emp_Punch and a storage row to Tbl_Punch in Ds_GridRec. With blnNewRec it
    ''' reads new logs only and accepts every one; otherwise it reads all logs and keeps those dated
    ''' between dtFrom and dtTo. Returns the number of rows added by this call.
    ''' </summary>
    Public Function PunchDownload_SmackBio(ByVal strDevCode As String, ByVal strDevDirection As String, ByVal strDevSrGot As String, ByVal blnNewRec As Boolean, ByVal dtFrom As Date, ByVal dtTo As Date, _
                                           ByRef Ds_GridRec As DataSet, ByVal Ds_Emp As DataSet, strCategoryNm As String, ByRef intLogCount As Integer, ByRef LabelTotal As Label) As Integer
        Dim test, test1 As Boolean
        Dim test2 As Boolean = True
        Dim inti As Integer
        Dim intEnrollNo, intMachineNo, intEMachineNo, intFingerNo, intPrivilige, intEventSource, intSensorCode, intVerifyMode, intError As Integer
        Dim dtLogDt, dtJoinDt, dtStartDt, dtEndDt As Date
        Dim intDevLogId, intMultiSide, intDay, intHour, intMin, intSec, intMonth, intYear As Integer
        Dim strZoneName, strCardNumber, strEmp_Id, strLocation, strDevSerialNum, strDepartment, strDesignation, strEmpName, strEmpCode, strPunch_Time, strPunch_month, strPunch_Verify, strStatus, strAntipass As String
        Dim intyear1, intMonth1, intDay1, intHour1, intMin1, intSec1 As Integer
        Dim dtPayStartDt, dtPayEndDt, dtAdjustStart, dtAdjustEnd, dtPayFromYear, dtPayToYear, dtPayFromMonth, dtPayToMonth, dtPayFromDay, dtPayToDay As DateTime
        Dim str_append As String
        Dim inti1 As Integer
        Dim intReturn, paydays, intyear2, intMonth2, intStartDt As Integer
        Dim intCount, intShiftCd As Integer
        strPunch_Time = String.Empty
        strPunch_month = String.Empty
        ' 65536 splits the verify word into the part above 16 bits and the part below.
        Dim byrecord As Integer = 65536
        Dim rowEmpPunch, rowTblEmpPunch As DataRow
        Dim bytPhotoData() As Byte
        Dim pntrPhotoData As IntPtr
        Dim h1 As System.Runtime.InteropServices.GCHandle
        Try
            intMachineNo = intDeviceCode
            inti1 = intDeviceCode
            intEMachineNo = intDeviceCode
            Application.DoEvents()
            test = EnableDevice(intMachineNo, 0)
            If test = True Then
                ' The serial number is stamped on each punch row as dev_sno; it is NA when it
                ' cannot be read.
                test = GetSerialNumber(intMachineNo, strDevSerialNum)
                If Not test Then
                    strDevSerialNum = "NA"
                End If

                If blnNewRec = True Then
                    test = ReadGeneralLogData(intMachineNo, 255)
                Else
                    test = ReadAllGLogData(intMachineNo)
                End If

                If test = False Then
                Else
                    intCount = 0
                    Application.DoEvents()

                    If test = True Then
                        ' The loop ends when the Get call reports no further record, or when an
                        ' exception reaches the Catch.
                        Do While True

                            If blnNewRec = True Then
                                test = talleNex.sbxpc.SBXPCDLL.GetGeneralLogData(intMachineNo, inti1, intEnrollNo, intEMachineNo, intVerifyMode, intYear, intMonth, intDay, intHour, intMin, intSec)
                            Else
                                test = talleNex.sbxpc.SBXPCDLL.GetAllGLogData(intMachineNo, inti1, intEnrollNo, intEMachineNo, intVerifyMode, intYear, intMonth, intDay, intHour, intMin, intSec)
                            End If

                            If Not test Then
                                Exit Do
                            Else
                                ' ReDim creates a new array per record, so each Tbl_Punch row
                                ' keeps its own photo bytes instead of sharing one buffer.
                                ReDim bytPhotoData(gCompressPhotoSize - 1)
                                Select Case strCategoryNm
                                    Case "Finger & Camera", "Face & Camera", "Face, Finger & Camera"
                                        Dim strCmdheader As String = MakeXMLCommandHeader("GetUserPhotoData", intMachineNo)
                                        XML_AddLong(strCmdheader, "UserID", intEnrollNo)

                                        test2 = GeneralOperationXML(intMachineNo, strCmdheader)

                                        If Not test2 Then
                                            GetLastError(intMachineNo, intError)
                                        Else
                                            ' Pinned per record so XML_ParseBinaryLong writes into
                                            ' the array that belongs to this record.
                                            h1 = Runtime.InteropServices.GCHandle.Alloc(bytPhotoData, Runtime.InteropServices.GCHandleType.Pinned)
                                            pntrPhotoData = h1.AddrOfPinnedObject()
                                            test2 = XML_ParseBinaryLong(strCmdheader, "PhotoData", pntrPhotoData, gCompressPhotoSize)
                                        End If
                                End Select
                                ' This text is parsed back with CDate for the punch-time columns
                                ' and compared as a Date in the range test; seconds are left out.
                                strPunch_Time = intYear.ToString() + "/" + String.Format(intMonth, "0#") + "/" + String.Format(intDay, "0#") + " " + String.Format(intHour, "0#") + ":" + String.Format(intMin, "0#")
                                strPunch_month = intYear.ToString() + "/" + String.Format(intMonth, "0#") + "/" + String.Format(1, "0#")
                                strPunch_Verify = intYear.ToString() + "/" + String.Format(intMonth, "0#") + "/" + String.Format(intDay, "0#")

                                'Allow the records within the scheduled dates; a new-only download takes every new record.
                                If blnNewRec Or (dtFrom <= strPunch_Verify And strPunch_Verify <= dtTo) Then
                                    rowEmpPunch = Ds_GridRec.Tables("Emp_Punch").NewRow
                                    rowTblEmpPunch = Ds_GridRec.Tables("Tbl_Punch").NewRow
                                    Dim intVerifyMode1, antispass As Integer
                                    antispass = 0
                                    intVerifyMode1 = 0
                                    strAntipass = ""
                                    strStatus = ""
                                    ' Decodes the verify word in three parts. For 196915: 196915 \
                                    ' 65536 = 3 gives (AP_Out); the remainder 307 \ 256 = 1 gives
                                    ' Duty Off; and 307 Mod 256 = 51 gives Fp_IN.
                                    antispass = intVerifyMode \ byrecord
                                    intVerifyMode = intVerifyMode Mod byrecord
                                    intVerifyMode1 = intVerifyMode \ 256
                                    intVerifyMode = intVerifyMode Mod 256

                                    Select Case intVerifyMode
                                        Case 1 : strPunch_Verify = "Fp"
                                        Case 2 : strPunch_Verify = "Password"
                                        Case 3 : strPunch_Verify = "Card"
                                        Case 10 : strPunch_Verify = "Hand Lock"
                                        Case 11 : strPunch_Verify = "Prog Lock"
                                        Case 12 : strPunch_Verify = "Prog Open"
                                        Case 13 : strPunch_Verify = "Prog Close"
                                        Case 14 : strPunch_Verify = "Auto Recover"
                                        Case 20 : strPunch_Verify = "Lock Over"
                                        Case 21 : strPunch_Verify = "Illegal Open"
                                        Case 51 : strPunch_Verify = "Fp_IN"
                                        Case 52 : strPunch_Verify = "Password_IN"
                                        Case 53 : strPunch_Verify = "Card_IN"
                                        Case 101 : strPunch_Verify = "Fp_OUT"
                                        Case 102 : strPunch_Verify = "Password_OUT"
                                        Case 103 : strPunch_Verify = "Card_OUT"
                                        Case 151 : strPunch_Verify = "Fp_OT"
                                        Case 152 : strPunch_Verify = "Password_OT"
                                        Case 153 : strPunch_Verify = "Card_OT"
                                        Case 30 : strPunch_Verify = "Face"
                                        Case Else
                                            strPunch_Verify = "--"
                                    End Select
                                    ' Status codes 0–5 get labels; any other value leaves
                                    ' att_status blank.
                                    Select Case intVerifyMode1
                                        Case 0 : strStatus = "Duty On"
                                        Case 1 : strStatus = "Duty Off"
                                        Case 2 : strStatus = "Overtime On"
                                        Case 3 : strStatus = "Overtime Off"
                                        Case 4 : strStatus = "In"
                                        Case 5 : strStatus = "Out"
                                        Case Else
                                            strStatus = ""
                                    End Select
                                    ' Anti-passback codes 1 and 3 get labels; all others,
                                    ' including 0 and 2, leave it blank.
                                    Select Case antispass
                                        Case 1 : strAntipass = "(AP_In)"
                                        Case 3 : strAntipass = "(AP_Out)"
                                        Case Else
                                            strAntipass = ""
                                    End Select

                                    Ds_Emp.Tables("EmpMst").DefaultView.RowFilter = "CardNo='" & intEnrollNo & "'"

                                    If Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows.Count > 0 Then
                                        ' employee_id, comp_id, start_day and shift_id convert to
                                        ' numbers. A DBNull in any of them throws into the Catch,
                                        ' which ends the download without adding the current
                                        ' record.
                                        intReturn = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0)("employee_id")
                                        strEmpCode = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0)("Employee Code").ToString()
                                        strCardNumber = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0)("CardNo").ToString()
                                        strEmpName = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0)("Employee Name").ToString()
                                        strLocation = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0)("Branch").ToString()
                                        strDepartment = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0)("Department").ToString()
                                        strDesignation = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0)("Designation").ToString()
                                        intMultiSide = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0)("comp_id")
                                        intStartDt = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0)("start_day")
                                        intShiftCd = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0)("shift_id")

                                        rowEmpPunch("Employee_Code") = strEmpCode
                                        rowEmpPunch("Card_No") = strCardNumber
                                        rowEmpPunch("Employee_Name") = strEmpName
                                        rowEmpPunch("Branch") = strLocation
                                        rowEmpPunch("Department") = strDepartment
                                        rowEmpPunch("Designation") = strDesignation
                                        rowEmpPunch("Punch_Time") = CDate(strPunch_Time)
                                        rowEmpPunch("employee_id") = intReturn

                                        ' The pay period runs from start_day of one month to the
                                        ' day before start_day of the next. With start_day 21, a
                                        ' punch on day 10 gives dt_start on day 21 of the previous
                                        ' month and dt_end on day 20 of the punch month; a punch
                                        ' on day 25 gives day 21 of this month to day 20 of the
                                        ' next.
                                        ' A start_day past the punch month's last day falls
                                        ' on that last day.
                                        intStartDt = Math.Min(intStartDt, Date.DaysInMonth(CDate(strPunch_Time).Year, CDate(strPunch_Time).Month))
                                        If CDate(strPunch_Time).Day < intStartDt Then
                                            dtPayStartDt = New Date(CDate(strPunch_Time).Year, CDate(strPunch_Time).Month, intStartDt)
                                            dtPayEndDt = dtPayStartDt.AddMonths(-1)
                                        Else
                                            dtPayEndDt = New Date(CDate(strPunch_Time).Year, CDate(strPunch_Time).Month, intStartDt)
                                        End If
                                        ' The names are crossed here: dtPayEndDt holds the period
                                        ' start written to dt_start, and dtStartDt holds the
                                        ' period end written to dt_end.
                                        dtStartDt = dtPayEndDt.AddMonths(1).AddDays(-1)

                                        rowEmpPunch("dt_start") = dtPayEndDt
                                        rowEmpPunch("dt_end") = dtStartDt
                                        rowTblEmpPunch("Punch_month") = strPunch_month
                                        rowTblEmpPunch("Emp_id") = intReturn
                                        rowTblEmpPunch("Card_Number") = strCardNumber
                                        ' GetISODateTime stamps the download time, while the
                                        ' punch's own time goes into the date columns next to it.
                                        rowTblEmpPunch("Att_PunchDownDate") = GetISODateTime()
                                        rowTblEmpPunch("Att_PunchRecDate") = CDate(strPunch_Time)
                                        rowTblEmpPunch("Dev_Id") = strDevCode
                                        ' intDevLogId is not assigned anywhere in this routine, so
                                        ' Dev_Location receives 0.
                                        rowTblEmpPunch("Dev_Location") = intDevLogId
                                        rowTblEmpPunch("Dev_Direction") = strDevDirection
                                        rowTblEmpPunch("Punch_RawDate") = CDate(strPunch_Time)
                                        rowTblEmpPunch("Dev_Verify") = strPunch_Verify
                                        rowTblEmpPunch("Punch_Tag") = "Device"
                                        rowTblEmpPunch("Aprved_Tag") = "D" 'punched by employee
                                        rowTblEmpPunch("Apl_userid") = 0
                                        rowTblEmpPunch("comp_id") = intMultiSide
                                        rowTblEmpPunch("Punch_Img") = bytPhotoData
                                        rowTblEmpPunch("remarks") = ""
                                        rowTblEmpPunch("tran_id") = 0
                                        rowTblEmpPunch("shift_id") = intShiftCd
                                        rowTblEmpPunch("dev_sno") = strDevSerialNum
                                        rowTblEmpPunch("att_status") = strStatus
                                        rowTblEmpPunch("antipass") = strAntipass
                                    Else
                                        ' An unknown card still yields both rows, with Not Found
                                        ' as the code, NA for the details, and 0 for the emp,
                                        ' company and shift ids; dt_start and dt_end are left
                                        ' unset.
                                        intReturn = 0
                                        strEmpCode = "Not Found"
                                        strCardNumber = Convert.ToString(intEnrollNo)
                                        strEmpName = "NA"
                                        strLocation = "NA"
                                        strDepartment = "NA"
                                        strDesignation = "NA"
                                        rowEmpPunch("Employee_Code") = strEmpCode
                                        rowEmpPunch("Card_No") = strCardNumber
                                        rowEmpPunch("Employee_Name") = strEmpName
                                        rowEmpPunch("Branch") = strLocation
                                        rowEmpPunch("Department") = strDepartment
                                        rowEmpPunch("Designation") = strDesignation
                                        rowEmpPunch("Punch_Time") = CDate(strPunch_Time)
                                        rowTblEmpPunch("Punch_month") = strPunch_month
                                        rowTblEmpPunch("Emp_id") = 0
                                        rowTblEmpPunch("Card_Number") = Convert.ToString(intEnrollNo)
                                        rowTblEmpPunch("Att_PunchDownDate") = GetISODateTime()
                                        rowTblEmpPunch("Att_PunchRecDate") = CDate(strPunch_Time)
                                        rowTblEmpPunch("Dev_Id") = strDevCode
                                        rowTblEmpPunch("Dev_Location") = intDevLogId
                                        rowTblEmpPunch("Dev_Direction") = strDevDirection
                                        rowTblEmpPunch("Punch_RawDate") = CDate(strPunch_Time)
                                        rowTblEmpPunch("Dev_Verify") = strPunch_Verify
                                        rowTblEmpPunch("Punch_Tag") = "Device"
                                        rowTblEmpPunch("Aprved_Tag") = "D" 'punched by employee
                                        rowTblEmpPunch("Apl_userid") = 0
                                        rowTblEmpPunch("comp_id") = 0
                                        rowTblEmpPunch("Punch_Img") = bytPhotoData
                                        rowTblEmpPunch("remarks") = ""
                                        rowTblEmpPunch("tran_id") = 0
                                        rowTblEmpPunch("shift_id") = 0
                                        rowTblEmpPunch("dev_sno") = strDevSerialNum
                                        rowTblEmpPunch("att_status") = strStatus
                                        rowTblEmpPunch("antipass") = strAntipass
                                    End If

                                    ' intCount counts this call only, while intLogCount keeps
                                    ' adding to the caller's value.
                                    intCount = intCount + 1
                                    intLogCount = intLogCount + 1
                                    ' The label is refreshed per record so the running total stays
                                    ' visible while the loop runs.
                                    LabelTotal.Text = "Total : " + CStr(intLogCount)
                                    LabelTotal.Refresh()


                                    Application.DoEvents()
                                    Ds_GridRec.Tables("Emp_Punch").Rows.Add(rowEmpPunch)
                                    Ds_GridRec.Tables("Tbl_Punch").Rows.Add(rowTblEmpPunch)
                                End If
                            End If
                        Loop
                    End If
                    ' A single AcceptChanges after the loop marks every added row in both tables
                    ' Unchanged.
                    Ds_GridRec.AcceptChanges()
                End If
            End If
            test = EnableDevice(intMachineNo, 255)
            Application.DoEvents()
            Return intCount
        Catch ex As Exception
            ' On any exception the device gets its 255 call, the error is shown, and the rows
            ' added before it stay in the tables and in the count.
            test = EnableDevice(intMachineNo, 255)
            ShowErrorMessage(ex)
            Return intCount
        End Try
    End Function

#End Region


    ''' <summary>
    ''' Numbers the device makers from 1 to 8; no member has the value 0.
    ''' </summary>
    Public Enum Manufacturer
        SmackBio = 1
        ZKteco = 2
        ZKtecoOld = 3
        Witeasy = 4
        Sylvia = 5
        Hanvon = 6
        Realtime = 7
        Fcard = 8
    End Enum

#End Region
End Module
