''' <summary>
''' Drives FK-library attendance terminals. It connects by USB, serial port or network, copies
''' enrolled fingerprint templates between a device and DataTables, reads and sets the clock,
''' messages, names, privileges and counters, clears data, and downloads users and punch logs into
''' grid DataSets. Most device routines first call FK_EnableDevice with 0, then make their library
''' calls, then call FK_EnableDevice with 1 before returning. A library result counts as success
''' only when it is 1, and the enumeration loops treat -7 as the normal end of data. Connect_Witeasy
''' records the device code in intDeviceCode, which Backup_WitEasy writes into each backup row,
''' while DownloadEmployee_WitEasy, DownloadPunch_WitEasy and FuncGetProductData address device 1
''' whatever handle their callers use. Backup_WitEasy and Restore_WitEasy share a per-Finger_No byte
''' layout, and templates for fingers 0 to 9 pass through the two compatibility converters on the
''' way in and out.
''' </summary>
Module mWitEasy
    ''' <summary>The licence number of the FK library that Connect_Witeasy passes on; set per brand.</summary>
    Public lngLicNo As Long
    ''' <summary>
    ''' Opens a connection through the FK call that matches strCommunicationType, compared without
    ''' regard to case, and returns True when that call's result is above zero. On success it also
    ''' stores the device code in intDeviceCode for later backups. A type that matches none of the
    ''' cases leaves intConnect at its starting value of 1, so the result is True. Exceptions go to
    ''' ShowErrorMessage, and the function then returns its default, False.
    ''' </summary>
    Public Function Connect_Witeasy(ByVal lngDeviceCode As Long, ByVal strIpAddress As String, ByVal strCommunicationType As String, _
                              ByVal intPortNum As Integer, ByVal intPassword As UInt32, ByVal intCommPort As Int32, ByVal intbaudRate As Int32, ByVal strBrandNm As String, ByVal intLic As Int32, ByVal blnModem As Boolean) As Boolean
        Try
            Dim intConnect As Integer = 1
            Dim lngMdmsPd As Long
            Dim lngLoginSd As Long

            ' These are the defaults for the serial path: a fixed phone string and a period of 20
            ' for modem use. The 3000 login timeout here is raised to 5000 by the network case.
            Dim strPhoneNb As String = "801"
            lngMdmsPd = 20
            lngLoginSd = 3000
            ' Brand names must match exactly, including case. Any other brand leaves lngLicNo at
            ' its previous value.
            If strBrandNm = "TimeWatch" Then
                lngLicNo = 1261
            ElseIf strBrandNm = "Secureye" Then
                lngLicNo = 1263
            End If
            With strCommunicationType.ToUpper
                Select Case .ToUpper
                    Case "USB"
                        intConnect = FK_ConnectUSB(CInt(lngDeviceCode), intLic)
                    Case "COMM PORT"
                        ' Without a modem, the phone string is emptied and the period set to 0
                        ' before FK_ConnectComm is called; with a modem, the defaults set above
                        ' are passed on.
                        If blnModem = True Then
                            If lngMdmsPd < 10 And lngMdmsPd > 60 Then
                                lngMdmsPd = 10
                            End If
                        Else
                            strPhoneNb = ""
                            lngMdmsPd = 0
                        End If
                        intConnect = FK_ConnectComm(CInt(lngDeviceCode), intCommPort, intbaudRate, strPhoneNb, lngMdmsPd, intLic, lngLoginSd)
                    Case "NETWORK"
                        lngLoginSd = 5000
                        ' CInt on the UInt32 password throws an OverflowException for values above
                        ' 2147483647, and the Catch turns that into a False result.
                        intConnect = FK_ConnectNet(CInt(lngDeviceCode), strIpAddress, intPortNum, lngLoginSd, 0, CInt(intPassword), intLic)
                End Select
            End With

            ' Zero and negative library codes give False and leave intDeviceCode as it was.
            If intConnect > 0 Then
                intDeviceCode = CInt(lngDeviceCode)
                Connect_Witeasy = True
            Else
                Connect_Witeasy = False
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Copies the device's enrolment records into new rows of dbEnrollTble and returns that table.
    ''' It returns Nothing if the device cannot be disabled or its user list cannot be loaded. Each
    ''' pass of the outer loop fetches one record, using string IDs when the device reports support
    ''' for them. It then looks up the card number among the employees returned by
    ''' BCLDevice.GetDeviceEmployee to get a name, and stores the template bytes trimmed to the size
    ''' for that Finger_No. On Error Resume Next makes any failing statement continue with the next
    ''' one.
    ''' </summary>
    Function Backup_WitEasy(ByVal dbEnrollTble As DataTable, ByVal intDevStat As Integer, Optional ByVal strDbType As String = "SQL") As DataTable
        On Error Resume Next
        Dim dbAddNewRow As DataRow
        Dim USeriId As Integer
        Dim i As Long
        Dim data(1003999) As Byte
        Dim intVerify As Integer

        Dim strPassword As String = ""
        Dim intRet As Integer
        ' mData is sized for the largest template, 40080 bytes, which is used by Finger_No 30 and
        ' 50; each copy below takes only the prefix its Finger_No needs.
        Dim mData(40079) As Byte
        Dim strUSeriId As String = ""
        Dim iFlag As Integer = 0

        Dim Finger_No, Admin_no As Integer


        Application.DoEvents()
        '' disable the device
        intRet = FK_EnableDevice(intDevStat, 0)

        If intRet <> 1 Then
            Return Nothing
        End If
        ' FK_ReadAllUserID loads the user list that the FK_GetAllUserID calls below step through.
        ' If it fails, the device is re-enabled before Nothing is returned.
        intRet = FK_ReadAllUserID(intDevStat)
        If intRet <> 1 Then
            Call FK_EnableDevice(intDevStat, 1)
            Return Nothing
        End If
        Dim ds As New DataSet
        ' The employee list is read from the database once per backup and is only filtered inside
        ' the loop, so its first table must have CardNo and Employee Name columns.
        Using objDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbType)
            ds = objDevice.GetDeviceEmployee(strDbType)
        End Using

        Cursor.Current = Cursors.WaitCursor
        Dim ShowMsg As Boolean = True
        Do While (True)
            If FK_GetIsSupportStringID(intDevStat) = 1 Then
                Do While (True)

                    ' The string-ID call fills a buffer the caller supplies, so strUSeriId is
                    ' reset to 16 spaces before each call.
                    strUSeriId = Space(16)

                    intRet = FK_GetAllUserID_StringID(intDevStat, strUSeriId, Finger_No, Admin_no, intVerify)
                    ' Any result other than 1 ends the backup through EndOfData; -7 marks the
                    ' normal end of the list and is turned into success.
                    If intRet <> 1 Then
                        If intRet = -7 Then
                            intRet = 1
                        End If
                        GoTo EndOfData
                    End If

                    intRet = FK_GetEnrollData_StringID(intDevStat, strUSeriId, Finger_No, Admin_no, mData, i)

                    ' A record whose template cannot be read is skipped by fetching the next ID,
                    ' so it never reaches the table.
                    If intRet <> 1 Then
                        Continue Do
                    End If

                    Exit Do
                Loop

            Else

                Do While (True)

                    intRet = FK_GetAllUserID(intDevStat, USeriId, Finger_No, Admin_no, intVerify)

                    If intRet <> 1 Then
                        If intRet = -7 Then
                            intRet = 1
                        End If
                        GoTo EndOfData
                    End If

                    ' Only a successful template read leaves this loop; the numeric ID is
                    ' converted to text so both branches feed the same lookup below.
                    intRet = FK_GetEnrollData(intDevStat, USeriId, Finger_No, Admin_no, mData, i)
                    If intRet = 1 Then
                        strUSeriId = CStr(USeriId)
                        Exit Do
                    End If

                Loop
            End If

            ''
            ds.Tables(0).DefaultView.RowFilter = "CardNo='" & strUSeriId & "'"
            ' The filter set just above matches CardNo as text. The first match supplies the name,
            ' which goes to EnrollName through strPassword, and "NA" marks cards with no matching
            ' employee.
            If ds.Tables(0).DefaultView.ToTable.Rows.Count > 0 Then
                strPassword = ds.Tables(0).DefaultView.ToTable.Rows(0)("Employee Name").ToString
            Else
                strPassword = "NA"
            End If

            dbAddNewRow = dbEnrollTble.NewRow
            ' Device_Id takes the module-level intDeviceCode set by Connect_Witeasy, not
            ' intDevStat.
            dbAddNewRow("Device_Id") = intDeviceCode
            dbAddNewRow("Enroll_No") = strUSeriId
            dbAddNewRow("EnrollName") = strPassword
            dbAddNewRow("Finger_No") = Finger_No
            dbAddNewRow("Privilige") = Admin_no
            ' Stored length depends on Finger_No. 10 and 11 keep 40 bytes, 0 to 9 keep 1680 bytes
            ' re-encoded to 2101, 12 to 16 keep 20080, and 20 keeps 3080. Restore_WitEasy reads
            ' the stored data back.
            If Finger_No = 10 Or Finger_No = 11 Then
                Dim newByteTmpArry(39) As Byte
                Array.Copy(mData, newByteTmpArry, 40)
                dbAddNewRow("FP_Data_Binary") = newByteTmpArry

            ElseIf Finger_No >= 0 And Finger_No <= 9 Then
                Dim newByteTmpArry(1679) As Byte
                Dim newByteTmpArry1(1679) As Byte
                Array.Copy(mData, newByteTmpArry, 1680)
                ' The converter ReDims its ByRef destination, so newByteTmpArry1 is replaced by a
                ' 2101-element array. The stored blob is therefore 2101 bytes, not 1680.
                Call ConvFpDataToSaveInDbForCompatibility(newByteTmpArry, newByteTmpArry1)
                dbAddNewRow("FP_Data_Binary") = newByteTmpArry1

            ElseIf Finger_No = 12 Then
                Dim newByteTmpArry(20079) As Byte
                Array.Copy(mData, newByteTmpArry, 20080)
                dbAddNewRow("FP_Data_Binary") = newByteTmpArry

            ElseIf Finger_No >= 13 And Finger_No <= 16 Then
                Dim newByteTmpArry(20079) As Byte
                Array.Copy(mData, newByteTmpArry, 20080)
                dbAddNewRow("FP_Data_Binary") = newByteTmpArry

            ElseIf Finger_No = 30 Then
                Dim newByteTmpArry(40079) As Byte
                Array.Copy(mData, newByteTmpArry, 40080)
                dbAddNewRow("FP_Data_Binary") = newByteTmpArry

            ElseIf Finger_No = 20 Then
                Dim newByteTmpArry(3079) As Byte
                Array.Copy(mData, newByteTmpArry, 3080)
                dbAddNewRow("FP_Data_Binary") = newByteTmpArry

            ElseIf Finger_No = 50 Then
                Dim newByteTmpArry(40079) As Byte
                Array.Copy(mData, newByteTmpArry, 40080)
                dbAddNewRow("FP_Data_Binary") = newByteTmpArry
            End If


            ' A Finger_No outside the handled cases leaves FP_Data_Binary unset, so that row is
            ' added without template bytes. Backup_Date is today with no time part.
            dbAddNewRow("Backup_Date") = New Date(Date.Today.Year, Date.Today.Month, Date.Today.Day)
            dbEnrollTble.Rows.Add(dbAddNewRow)
            ' AcceptChanges marks every row in the table as Unchanged, including rows the caller
            ' added earlier.
            dbEnrollTble.AcceptChanges()
            ''''''''''''''''''''''''''''''''''
            Application.DoEvents()

        Loop
EndOfData:
        Cursor.Current = Cursors.Default
        Application.DoEvents()
        ' Both enumeration branches reach EndOfData, and this is where the backup loop re-enables
        ' the device.
        Call FK_EnableDevice(intDevStat, 1)
        Return dbEnrollTble
    End Function
    ''' <summary>
    ''' Re-encodes a byte array as consecutive 32-bit integers, writing each as 5 bytes: a sign flag
    ''' followed by the magnitude, most significant byte first. Flag 1 means the value is not
    ''' negative. Flag 0 means it was negative and its absolute value is stored. Flag 2 stands for
    ''' -2147483648, whose magnitude does not fit in Int32, with 2147483647 stored in its place.
    ''' ConvFpDataAfterReadFromDbForCompatibility reverses the encoding.
    ''' </summary>
    Private Sub ConvFpDataToSaveInDbForCompatibility(ByVal abytSrc() As Byte, _
                                               ByRef abytDest() As Byte)
        Dim lngCount As Long
        Dim lngIndex As Int32
        Dim abytTmp() As Byte
        Dim lngDestLen As Long
        Dim lngNewValue As Int32

        '' abytSrc is Template data of 6.0 firmware
        '' 6.0 => 2(Length) + 1680(Template1) + 1680(Template2)  + 800(Template3) +792 (Template4)=
        ''        + 2(CheckSum) + 50 (Reserve) = 7006 bytes

        lngCount = abytSrc.Length / 4
        ' A 1680-byte template gives 420 values and 420 * 5 = 2100 encoded bytes.
        lngDestLen = lngCount * 5
        ' ReDim takes an upper bound, so 2100 yields 2101 elements, and the last one stays 0.
        ReDim abytDest(lngDestLen)
        For lngIndex = 0 To lngCount - 1
            ReDim abytTmp(3)
            abytTmp(0) = abytSrc(lngIndex * 4)
            abytTmp(1) = abytSrc(lngIndex * 4 + 1)
            abytTmp(2) = abytSrc(lngIndex * 4 + 2)
            abytTmp(3) = abytSrc(lngIndex * 4 + 3)

            ' BitConverter uses the machine's byte order. On a little-endian machine, bytes 02 01
            ' 00 00 read as 258 and are encoded as 1, 0, 0, 1, 2.
            lngNewValue = BitConverter.ToInt32(abytTmp, 0)
            abytDest(lngIndex * 5) = 1
            ' Example: -5 gets flag 0 and the magnitude bytes 0, 0, 0, 5.
            If lngNewValue < 0 Then
                ' -2147483648 cannot be negated within Int32, so flag 2 records it instead of a
                ' magnitude.
                If lngNewValue = -2147483648 Then
                    '  +izve num ,but not working in us91100
                    abytDest(lngIndex * 5) = 2
                    lngNewValue = 2147483647
                Else
                    abytDest(lngIndex * 5) = 0
                    lngNewValue = -lngNewValue
                End If
            End If

            abytTmp = BitConverter.GetBytes(lngNewValue)
            abytDest(lngIndex * 5 + 1) = abytTmp(3)
            abytDest(lngIndex * 5 + 2) = abytTmp(2)
            abytDest(lngIndex * 5 + 3) = abytTmp(1)
            abytDest(lngIndex * 5 + 4) = abytTmp(0)
        Next
    End Sub
    
    ''' <summary>
    ''' Writes each row of dbEnrollTble back to the device as an enrolment and returns Dt_Emp_Failed
    ''' with a copy of every row that did not go in. Rows are read in the byte layout Backup_WitEasy
    ''' stores per Finger_No, and templates for fingers 0 to 9 are decoded back to 1680 bytes first.
    ''' FK_SaveEnrollData runs once after all the puts, before the device is re-enabled. The
    ''' function returns Nothing if the device cannot be disabled, and On Error Resume Next lets a
    ''' failing statement continue.
    ''' </summary>
    Function Restore_WitEasy(ByVal intDevStat As Integer, ByVal dbEnrollTble As DataTable, ByVal Dt_Emp_Failed As DataTable) As DataTable
        On Error Resume Next
        Dim dbRecRow As DataRow
        Dim intRet As Integer
        Dim intVerify As Integer
        ' pwdData is the single 40080-byte buffer handed to the put call for every row.
        Dim pwdData(40079) As Byte
        Dim ShowMsg As Boolean
        Dim byteTmpArry() As Byte
        Dim intEnrollNo As Integer
        Dim intFingerNo As Integer
        Dim intAdmin As Integer

        Application.DoEvents()
        intRet = FK_EnableDevice(intDevStat, 0)
        If intRet <> 1 Then
            Return Nothing
        End If

        ShowMsg = True
        Cursor.Current = Cursors.WaitCursor
        Dim lngFileLen As Integer = 0
        If Not dbEnrollTble.Rows.Count = 0 Then
            For Each dbRecRow In dbEnrollTble.Rows

                intEnrollNo = CInt(dbRecRow("Enroll_No"))
                intFingerNo = CInt(dbRecRow("Finger_No"))
                intAdmin = CInt(dbRecRow("Privilige"))
                ' The Password column is passed as the last argument of the put calls.
                intVerify = dbRecRow("Password")

                ' Clearing the buffer for each row zero-fills its tail, so a shorter template
                ' never carries bytes left over from the previous row.
                Array.Clear(pwdData, 0, pwdData.Length)
                If intFingerNo = 10 Or intFingerNo = 11 Then
                    byteTmpArry = dbRecRow("FP_data_Binary")
                    Array.Copy(byteTmpArry, pwdData, 40)
                ElseIf intFingerNo >= 0 And intFingerNo <= 9 Then
                    Dim byteTmpArry1() As Byte
                    byteTmpArry = dbRecRow("FP_data_Binary")
                    ' The converter ReDims byteTmpArry1 to at least 1681 elements, and only the
                    ' first 1680 go to the device. Example: a 2101-byte blob yields 420 values,
                    ' which make 1680 bytes.
                    ReDim byteTmpArry1(1679)
                    Call ConvFpDataAfterReadFromDbForCompatibility(byteTmpArry, byteTmpArry1)
                    Array.Copy(byteTmpArry1, pwdData, 1680)
                ElseIf intFingerNo >= 12 And intFingerNo <= 16 Then
                    byteTmpArry = dbRecRow("FP_data_Binary")
                    Array.Copy(byteTmpArry, pwdData, 20080)
                ElseIf intFingerNo = 20 Then
                    byteTmpArry = dbRecRow("FP_data_Binary")
                    Array.Copy(byteTmpArry, pwdData, 3080)
                ElseIf intFingerNo = 30 Or intFingerNo = 50 Then
                    ' Fingers 30 and 50 copy the blob's full length rather than a fixed size.
                    byteTmpArry = dbRecRow("FP_data_Binary")
                    Array.Copy(byteTmpArry, pwdData, byteTmpArry.Length)
                End If

                ' intRet starts at 0, so a record the device reports as unsupported is never sent
                ' and lands in the failure table.
                intRet = 0
                If FK_GetIsSupportStringID(intDevStat) = 1 Then
                    Dim intIsSupported As Integer
                    ' Both paths ask FK_IsSupportedEnrollData with the numeric enroll number, and
                    ' a zero answer skips the put.
                    FK_IsSupportedEnrollData(intDevStat, intEnrollNo, intIsSupported)
                    If intIsSupported <> 0 Then
                        intRet = FK_PutEnrollData_StringID(intDevStat, CStr(intEnrollNo), intFingerNo, intAdmin, pwdData, intVerify)
                    End If

                Else
                    Dim intIsSupported As Integer
                    FK_IsSupportedEnrollData(intDevStat, intEnrollNo, intIsSupported)
                    If intIsSupported <> 0 Then
                        intRet = FK_PutEnrollData(intDevStat, intEnrollNo, intFingerNo, intAdmin, pwdData, intVerify)
                    End If

                End If
                ' Failed rows are copied by ItemArray, so Dt_Emp_Failed needs the same columns in
                ' the same order as dbEnrollTble.
                If intRet <> 1 Then
                    Dim objStr As Object
                    Dim dataRowTemp As DataRow
                    objStr = dbRecRow.ItemArray
                    dataRowTemp = Dt_Emp_Failed.NewRow
                    dataRowTemp.ItemArray = objStr
                    Dt_Emp_Failed.Rows.Add(dataRowTemp)
                    Dt_Emp_Failed.AcceptChanges()

                End If
                Application.DoEvents()
            Next
        End If
        Cursor.Current = Cursors.Default
        ShowMsg = False
        Application.DoEvents()
        ' The result of the save overwrites intRet and does not change the failure list, which
        ' reflects only the per-row puts.
        intRet = FK_SaveEnrollData(intDevStat)

        intRet = FK_EnableDevice(intDevStat, 1)
        Return Dt_Emp_Failed
    End Function
    ''' <summary>
    ''' Reverses ConvFpDataToSaveInDbForCompatibility. Every 5 source bytes become one 32-bit value,
    ''' rebuilt from the four magnitude bytes read most significant first. The value is negated when
    ''' the flag is 0 and replaced by -2147483648 when the flag is 2; any other flag keeps it as it
    ''' is. Example: 0, 0, 0, 0, 5 gives 5, which is negated to -5 and written back as FB FF FF FF
    ''' on a little-endian machine.
    ''' </summary>
    Private Sub ConvFpDataAfterReadFromDbForCompatibility(ByRef abytSrc() As Byte, _
                                                   ByRef abytDest() As Byte)
        Dim lngCount As Long
        Dim lngIndex As Long
        Dim abytTmp() As Byte
        Dim lngDestLen As Long
        Dim lngNewValue As Long

        '' abytSrc is Template data of 6.0 firmware
        '' 6.0 => 2(Length) + 1680(Template1) + 1680(Template2)  + 800(Template3) +792 (Template4)=
        ''        + 2(CheckSum) + 50 (Reserve) = 7006 bytes

        lngCount = abytSrc.Length / 5
        lngDestLen = lngCount * 4
        ' A destination of at least 1681 elements lets callers always copy 1680 bytes; positions
        ' with no source value stay 0.
        If (lngDestLen < 1680) Then
            lngDestLen = 1680
        End If
        ReDim abytDest(lngDestLen)
        For lngIndex = 0 To lngCount - 1
            ReDim abytTmp(3)
            abytTmp(0) = abytSrc(lngIndex * 5 + 4)
            abytTmp(1) = abytSrc(lngIndex * 5 + 3)
            abytTmp(2) = abytSrc(lngIndex * 5 + 2)
            abytTmp(3) = abytSrc(lngIndex * 5 + 1)

            ' lngNewValue is a Long here, so GetBytes returns 8 bytes. Only the low 4 are kept,
            ' and for any value in Int32 range they equal the Int32 bytes.
            lngNewValue = BitConverter.ToInt32(abytTmp, 0)
            If abytSrc(lngIndex * 5) = 0 Then
                lngNewValue = -lngNewValue
            ElseIf abytSrc(lngIndex * 5) = 2 Then
                lngNewValue = -2147483648
            End If

            abytTmp = BitConverter.GetBytes(lngNewValue)
            abytDest(lngIndex * 4 + 3) = abytTmp(3)
            abytDest(lngIndex * 4 + 2) = abytTmp(2)
            abytDest(lngIndex * 4 + 1) = abytTmp(1)
            abytDest(lngIndex * 4 + 0) = abytTmp(0)
        Next
    End Sub

    ''' <summary>
    ''' Sets the device clock to this computer's current local time and returns whether
    ''' FK_SetDeviceTime reported 1. If the device cannot be disabled, Return Nothing gives False
    ''' without trying.
    ''' </summary>
    Function SetTime_WitEasy(ByVal intDevStat As Integer) As Boolean
        Dim intRet As Integer
        Dim dtDeviceTime As DateTime
        Application.DoEvents()
        intRet = FK_EnableDevice(intDevStat, 0)
        If intRet = 1 Then
            dtDeviceTime = Now
            intRet = FK_SetDeviceTime(intDevStat, dtDeviceTime)
            FK_EnableDevice(intDevStat, 1)
            Application.DoEvents()
            Return intRet = 1
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Returns the device clock as text, an empty string if the read fails, or Nothing if the
    ''' device cannot be disabled. Exceptions go to ShowErrorMessage, and the function then returns
    ''' Nothing.
    ''' </summary>
    Function GetTime_WitEasy(ByVal intDevStat As Integer) As String
        Dim intRet As Integer
        Dim dtReadTime As DateTime
        Dim strTime As String
        Try
            Application.DoEvents()
            intRet = FK_EnableDevice(intDevStat, 0)
            If intRet <> 1 Then
                Return Nothing
            End If
            ' dtReadTime is seeded with the current time before FK_GetDeviceTime fills it by
            ' reference.
            dtReadTime = Now
            intRet = FK_GetDeviceTime(intDevStat, dtReadTime)
            If intRet = 1 Then
                ' In a custom .NET format, / and : are the culture's date and time separators, so
                ' the text can differ between regional settings.
                strTime = dtReadTime.ToString("dd/MM/yyyy HH:mm:ss")
            Else
                strTime = ""
            End If
            FK_EnableDevice(intDevStat, 1)
            Application.DoEvents()
            Return strTime
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns the serial number from product item 1, or an empty string if the device cannot be
    ''' disabled or the read fails. The disable and enable calls use intDevStat, while the read
    ''' itself goes to device 1 through FuncGetProductData.
    ''' </summary>
    Function GetSerialNo_WitEasy(ByVal intDevStat As Integer) As String
        Dim intRet As Integer
        Dim strSerialNo As String = ""
        intRet = FK_EnableDevice(intDevStat, 0)
        If intRet <> 1 Then
            Return strSerialNo
        End If
        FuncGetProductData(1, strSerialNo)
        FK_EnableDevice(intDevStat, 1)
        Return strSerialNo
    End Function

    ''' <summary>
    ''' Empties the device's general log and returns how many records it held beforehand, or 0 when
    ''' the count or the clear fails. Return Nothing in an Integer function gives 0.
    ''' </summary>
    Function ClearAttLog_WitEasy(ByVal intDevStat As Integer) As Integer
        Dim intLogCount As Int32 = 0
        Dim intRet As Integer
        intRet = FK_EnableDevice(intDevStat, 0)
        If intRet <> 1 Then
            Return Nothing
        End If
        ' The count is read first so the return value reports what was removed. If the count
        ' fails, the clear is skipped. Status item 8 is the counter GetDeviceInfo_WitEasy stores
        ' as strTotRecord.
        intRet = FK_GetDeviceStatus(intDevStat, 8, intLogCount)
        If intRet = 1 Then
            intRet = FK_EmptyGeneralLogData(intDevStat)
        End If
        FK_EnableDevice(intDevStat, 1)
        If intRet = 1 Then
            Return intLogCount
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Writes the trimmed company name into message slot 0 and returns whether the device accepted
    ''' it. It returns False when the device cannot be disabled.
    ''' </summary>
    Function SetCompany_WitEasy(ByVal intDevStat As Integer, ByVal strCompNm As String) As Boolean
        Dim intRet As Integer
        Application.DoEvents()
        intRet = FK_EnableDevice(intDevStat, 0)
        If intRet <> 1 Then
            Return Nothing
        End If
        intRet = FK_SetNewsMessage(intDevStat, 0, Trim(strCompNm))
        FK_EnableDevice(intDevStat, 1)
        Application.DoEvents()
        Return intRet = 1
    End Function

    ''' <summary>
    ''' Returns Nothing when the device cannot be disabled; otherwise it returns whatever
    ''' FK_GetNewsMessage left in strGetMsg, which starts as an empty string.
    ''' </summary>
    Function GetCompany_WitEasy(ByVal intDevStat As Integer) As String
        Dim intRet As Integer
        Dim strGetMsg As String = ""
        Application.DoEvents()
        intRet = FK_EnableDevice(intDevStat, 0)
        If intRet <> 1 Then
            Return Nothing
        End If
        ' The company name is read from message slot 0, where SetCompany_WitEasy writes it.
        intRet = FK_GetNewsMessage(intDevStat, 0, strGetMsg)
        FK_EnableDevice(intDevStat, 1)
        Application.DoEvents()
        Return strGetMsg
    End Function

    ''' <summary>
    ''' For each row, sets the device user name for its cardno to the Employee Name column, copies
    ''' failed rows into Dt_Emp_Failed, and returns that table. The device is disabled and
    ''' re-enabled around each single row. If a disable fails, the function stops there and returns
    ''' only the failures gathered so far.
    ''' </summary>
    Function SetName_WitEasy(ByVal intDevStat As Integer, ByVal dsEnrolls As DataTable, ByVal Dt_Emp_Failed As DataTable) As DataTable
        Dim i As Int32
        Dim dbUpdateRow As DataRow
        Dim dataRowTemp As DataRow
        Application.DoEvents()
        For Each dbUpdateRow In dsEnrolls.Rows
            Dim intUserId As Integer = dbUpdateRow("cardno")
            Dim strUserName As String = dbUpdateRow("Employee Name")
            i = FK_EnableDevice(intDevStat, 0)
            If i <> 1 Then
                Return Dt_Emp_Failed
            End If
            i = FK_SetUserName(intDevStat, intUserId, strUserName)
            If i <> 1 Then
                Dim objStr As Object
                objStr = dbUpdateRow.ItemArray
                dataRowTemp = Dt_Emp_Failed.NewRow
                dataRowTemp.ItemArray = objStr
                Dt_Emp_Failed.Rows.Add(dataRowTemp)
                Dt_Emp_Failed.AcceptChanges()
            End If
            FK_EnableDevice(intDevStat, 1)
        Next
        Return Dt_Emp_Failed
    End Function

    ''' <summary>
    ''' For each row of Dt_Permission, sets the device privilege of the user in card_no, with backup
    ''' number 0. The level is 1 when intAdmin is 1 and 0 for any other value. A success writes
    ''' ADMIN or USER to the employees table's dev_admin for that card through
    ''' BCLDevice.DeleteBackup. A failure copies the row into Dt_Emp_Failed, which is returned. On
    ''' Error Resume Next carries on past failing statements.
    ''' </summary>
    Function SetAdmin_WitEasy(ByVal intDevStat As Integer, ByVal intAdmin As Integer, ByVal strDbType As String, ByVal Dt_Permission As DataTable, ByVal Dt_Emp_Failed As DataTable) As DataTable
        On Error Resume Next
        Dim intAdminDev As Integer
        Dim row As Integer
        Dim intUserId, intBackupNum As Integer
        Dim intSuccessCount As Integer
        If intAdmin = 1 Then
            intAdminDev = 1
        Else
            intAdminDev = 0
        End If
        Application.DoEvents()
        For row = 0 To Dt_Permission.Rows.Count - 1
            intUserId = Dt_Permission.Rows(row)("card_no")
            intBackupNum = 0
            If FK_ModifyPrivilege(intDevStat, intUserId, intBackupNum, intAdminDev) = 1 Then
                intSuccessCount = intSuccessCount + 1
                ' A new BCLDevice is opened and disposed for every successful row.
                Using objDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDbType)
                    If intAdmin = 1 Then
                        objDevice.DeleteBackup("Update employees set dev_admin='" & "ADMIN" & "' where CARD_NO='" & intUserId & "' ", strDbType)
                    Else
                        objDevice.DeleteBackup("Update employees set dev_admin='" & "USER" & "' where CARD_NO='" & intUserId & "' ", strDbType)
                    End If
                End Using
            Else
                Dim dataRowTemp As DataRow
                Dim objStr As Object
                dataRowTemp = Dt_Emp_Failed.NewRow
                objStr = Dt_Permission.Rows(row).ItemArray
                dataRowTemp.ItemArray = objStr
                ' No AcceptChanges follows here, so these failure rows stay in the Added state.
                Dt_Emp_Failed.Rows.Add(dataRowTemp)

            End If

        Next
        If intSuccessCount > 0 Then
        End If
        FK_EnableDevice(intDevStat, 1)
        Return Dt_Emp_Failed
    End Function

    ''' <summary>
    ''' Lists the device's users into the first table of Ds_Permission and returns it. Each user is
    ''' looked up by CardNo in the first table of dsEnrolls. A match fills code, name, card and
    ''' branch. An unmatched user gets its device ID as both code and card, with NA for name and
    ''' location. The function returns Nothing if the disable fails; if reading the user list fails,
    ''' it also re-enables and disconnects the device first.
    ''' </summary>
    Function GetAdmin_WitEasy(ByVal dsEnrolls As DataSet, ByVal Ds_Permission As DataSet, ByVal intDevStat As Integer) As DataSet
        On Error Resume Next
        Dim intRet As Integer
        Dim USeriId As Integer
        Dim strAdminNm As String
        Dim intVerify As Integer
        Dim intPass As Integer
        Dim partId As Integer
        Dim enrollCode As Integer
        Dim strCardNo, strEnrolNm, strAdmin, strEmpLoc As String
        ''
        Application.DoEvents()
        intRet = FK_EnableDevice(intDevStat, 0)
        If intRet <> 1 Then
            Return Nothing
        End If

        intRet = FK_ReadAllUserID(intDevStat)
        If intRet <> 1 Then
            Call FK_EnableDevice(intDevStat, 1)
            Call FK_DisConnect(intDevStat)
            Return Nothing
        End If
        partId = 0
        Cursor.Current = Cursors.WaitCursor
        Dim strUserMan As String
        Dim strStatus As String
        Do While (True)
            ' The third out argument, intPass, carries the privilege tested below, and partId
            ' receives the fourth.
            intRet = FK_GetAllUserID(intDevStat, USeriId, intVerify, intPass, partId)
            If intRet <> 1 Then
                If intRet = -7 Then
                    intRet = 1
                End If
                Exit Do
            End If
            If intPass = 1 Then
                strUserMan = "Man"
            Else
                strUserMan = "User"
            End If
            strCardNo = USeriId
            If partId = 1 Then
                strStatus = "E"
            Else
                strStatus = "D"
            End If

            ''
            Dim drRow As DataRow = Ds_Permission.Tables(0).NewRow
            dsEnrolls.Tables(0).DefaultView.RowFilter = "CardNo='" & USeriId & "'"
            If dsEnrolls.Tables(0).DefaultView.ToTable.Rows.Count > 0 Then
                enrollCode = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0)("employee_id")
                strCardNo = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0)("Employee Code").ToString
                strEnrolNm = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0)("CardNo").ToString
                strAdminNm = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0)("Employee Name").ToString
                strAdmin = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0)("dev_admin").ToString
                strEmpLoc = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0)("Branch").ToString
                ''
                drRow("chk") = 0
                drRow("Employee_Code") = strCardNo
                drRow("Name") = strAdminNm
                drRow("card_no") = strEnrolNm
                drRow("Location") = strEmpLoc
                ' The device privilege only overrides toward ADMIN: a user who is not an admin on
                ' the device keeps whatever dev_admin the database holds, or USER when unmatched.
                If intPass = 1 Then
                    drRow("dev_admin") = "ADMIN"
                Else
                    drRow("dev_admin") = strAdmin
                End If
            Else
                enrollCode = 0
                strCardNo = "0"
                strEnrolNm = USeriId.ToString
                strAdminNm = "NA"
                ''
                drRow("chk") = 0
                drRow("Employee_Code") = strEnrolNm
                drRow("Name") = strAdminNm
                drRow("card_no") = strEnrolNm
                drRow("Location") = "NA"
                If intPass = 1 Then
                    drRow("dev_admin") = "ADMIN"
                Else
                    drRow("dev_admin") = "USER"
                End If
            End If
            Ds_Permission.Tables(0).Rows.Add(drRow)
            Application.DoEvents()
        Loop
        '
        Call FK_EnableDevice(intDevStat, 1)
        Cursor.Current = Cursors.Default
        Return Ds_Permission
    End Function

    ''' <summary>
    ''' Deletes all enrolment data on the device through FK_EmptyEnrollData and returns whether that
    ''' call reported 1. It returns False without trying if the device cannot be disabled.
    ''' </summary>
    Function EmptyFinger_WitEasy(ByVal intDevStat As Integer) As Boolean
        Dim intRet As Integer
        Application.DoEvents()
        intRet = FK_EnableDevice(intDevStat, 0)
        If intRet = 1 Then
            intRet = FK_EmptyEnrollData(intDevStat)
            FK_EnableDevice(intDevStat, 1)
            Application.DoEvents()
            Return intRet = 1
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Clears the device through FK_ClearKeeperData and returns whether that call reported 1. It
    ''' returns False without trying if the device cannot be disabled.
    ''' </summary>
    Function EmptyDevice_WitEasy(ByVal intDevStat As Integer) As Boolean
        Dim intRet As Integer
        Application.DoEvents()
        intRet = FK_EnableDevice(intDevStat, 0)
        If intRet = 1 Then
            intRet = FK_ClearKeeperData(intDevStat)
            FK_EnableDevice(intDevStat, 1)
            Application.DoEvents()
            Return intRet = 1
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Deletes the enrolment named by each row's Enroll_No and Finger_No from the device. Both
    ''' columns are converted to Integer, and On Error Resume Next lets a row that fails conversion
    ''' fall through to the next statement.
    ''' </summary>
    Function DeleteFinger_WitEasy(ByVal intDevId As Integer, ByVal dbEnrollTble As DataTable) As Boolean
        On Error Resume Next
        Dim i As Integer = 0
        Dim strUser As Integer
        Dim intFingerNo As Integer
        Dim bolStatus As Boolean
        ' Only 1 counts as done; the result is False when the device or any row's delete fails.
        bolStatus = FK_EnableDevice(intDevId, 0) = 1
        If bolStatus = False Then
            Return bolStatus
        End If
        Application.DoEvents()
        For i = 0 To dbEnrollTble.Rows.Count - 1

            strUser = dbEnrollTble.Rows(i)("Enroll_No")
            intFingerNo = dbEnrollTble.Rows(i)("Finger_No")
            ' For Booleans, And evaluates both sides, so the delete call still runs for every
            ' remaining row after one has failed.
            bolStatus = bolStatus And FK_DeleteEnrollData(intDevId, strUser, intFingerNo) = 1
        Next
        FK_EnableDevice(intDevId, 1)
        Application.DoEvents()
        Return bolStatus
    End Function

    ''' <summary>
    ''' Reads product item anIndex from device 1 into astrItem and returns the library result. The
    ''' string is pre-filled with 256 spaces as the buffer the library writes into, and Trim removes
    ''' the padding. On any result other than 1, astrItem keeps its previous value.
    ''' </summary>
    Public Function FuncGetProductData(ByVal anIndex As Long, ByRef astrItem As String) As Long
        Dim lngReturn As Long
        Dim aszTmpStr As String
        aszTmpStr = Space(256)
        lngReturn = FK_GetProductData(1, CInt(anIndex), aszTmpStr)
        If lngReturn = 1 Then
            astrItem = Trim(aszTmpStr)
        End If
        FuncGetProductData = lngReturn
    End Function

    ''' <summary>
    ''' Fills module-level status and info fields for device intDevId and returns True. As soon as
    ''' the disable or any single query fails, it re-enables the device and returns Nothing, which
    ''' is False. The first loop asks for status items 1 to 11 for type "Finger" and 1 to 13
    ''' otherwise; items 5, 6 and those above 10 are queried but not stored. The serial number is
    ''' read last through GetSerialNo_WitEasy, which disables and re-enables device 1.
    ''' </summary>
    Function GetDeviceInfo_WitEasy(ByVal intDevId As Integer, ByVal strDevType As String) As Boolean
        Dim intRet, intInfo As Integer
        Dim intValue As Integer
        Dim intMaxDevInfo As Integer
        Application.DoEvents()
        intRet = FK_EnableDevice(intDevId, 0)
        If intRet <> 1 Then
            Return Nothing
        End If
        If strDevType = "Finger" Then
            intMaxDevInfo = 11
        Else
            intMaxDevInfo = 13
        End If
        'Device General Information
        For intInfo = 1 To intMaxDevInfo

            intRet = FK_GetDeviceStatus(intDevId, intInfo, intValue)

            If intRet = 1 Then
                Select Case intInfo
                    Case 1
                        strTotManager = intValue

                    Case 2
                        strTotUser = intValue

                    Case 3
                        strTotFinger = intValue

                    Case 4
                        strTotPassword = intValue

                    Case 5, 6

                    Case 7
                        strTotSupLogs = intValue

                    Case 8
                        strTotRecord = intValue

                    Case 9
                        strTotCard = intValue

                    Case 10
                        strTotFace = intValue
                End Select
            Else
                FK_EnableDevice(intDevId, 1)
                Return Nothing
            End If
        Next
        'Device Finger and Verify Information
        For intInfo = 1 To 13
            ' Swapping 11 for 24, and setting intInfo back to 11 inside Case 24, makes the loop
            ' visit items 1 to 10, then 24, 12 and 13. Example: after 10 comes 11, which becomes
            ' 24; the Case 24 branch sets it back to 11, and Next moves on to 12.
            If intInfo = 11 Then
                intInfo = 24
            End If
            intRet = FK_GetDeviceInfo(intDevId, intInfo, intValue)
            If intRet = 1 Then
                Select Case intInfo
                    Case 1
                        strMaxManager = intValue
                    Case 24
                        ' Values outside 0 to 3 leave strVarificationMode as an earlier call set
                        ' it.
                        If intValue = 0 Then
                            strVarificationMode = "Finger/Pass/Card"
                        ElseIf intValue = 1 Then
                            strVarificationMode = "Finger + Pass"
                        ElseIf intValue = 2 Then
                            strVarificationMode = "Finger + Card"
                        ElseIf intValue = 3 Then
                            strVarificationMode = "Card"
                        End If
                        intInfo = 11
                    Case 10
                        strDtSaparator = intValue
                End Select
            Else
                FK_EnableDevice(intDevId, 1)
                Return Nothing
            End If
        Next

        strSerialNo = GetSerialNo_WitEasy(1)
        Return True
    End Function

    ''' <summary>
    ''' Adds a row to the Emp_Punch table of Ds_GridRec for each user on device 1 whose card number
    ''' is not already there, and returns the dataset. The first name comes from the device when
    ''' FK_GetUserName succeeds. The function returns Nothing if the device cannot be disabled or
    ''' its user list cannot be loaded. An exception re-enables the device and returns the dataset
    ''' with whatever rows were added so far.
    ''' </summary>
    Function DownloadEmployee_WitEasy(ByVal Ds_GridRec As DataSet) As DataSet
        Dim returnValue As Boolean
        Dim con As ADODB.Recordset
        Dim i As Int32
        Dim enrollCode As Int32
        Dim name As String
        name = ""
        Dim strDeviceID As Integer = 1
        con = New ADODB.Recordset
        Try
            Dim intRet As Integer
            Dim intPass As Integer
            Dim intVerify As Integer
            Application.DoEvents()
            intRet = FK_EnableDevice(strDeviceID, 0)
            If intRet <> 1 Then
                Return Nothing
            End If
            intRet = FK_ReadAllUserID(strDeviceID)
            If intRet <> 1 Then
                Call FK_EnableDevice(strDeviceID, 1)
                Return Nothing
            End If
            '
            Dim dbAddNewRow As DataRow

            With con
                Dim ShowMsg As Boolean = True
                Dim returnCom As Int32
                Do While (True)
                    intRet = FK_GetAllUserID(strDeviceID, enrollCode, i, intPass, intVerify)
                    If intRet <> 1 Then
                        If intRet = -7 Then
                            intRet = 1
                        End If
                        Exit Do
                    End If
                    
                    ' Rows added earlier in the same pass are already in the table, so an ID the
                    ' device returns several times produces only one row.
                    Ds_GridRec.Tables("Emp_Punch").DefaultView.RowFilter = "Card_No='" & enrollCode & "'"

                    ' The filter is cleared on both branches, leaving the view unfiltered for the
                    ' caller.
                    If Ds_GridRec.Tables("Emp_Punch").DefaultView.ToTable.Rows.Count > 0 Then
                        Ds_GridRec.Tables("Emp_Punch").DefaultView.RowFilter = ""
                        GoTo Skip
                    End If
                    Ds_GridRec.Tables("Emp_Punch").DefaultView.RowFilter = ""

                    ' name is passed by reference and may come back as Nothing; both that and a
                    ' failed call give an empty first name.
                    returnCom = FK_GetUserName(strDeviceID, enrollCode, name)
                    returnValue = (returnCom = 1)
                    If Not returnValue = True Or name Is Nothing Then
                          name = ""
                    End If
                    '
                    dbAddNewRow = Ds_GridRec.Tables("Emp_Punch").NewRow
                    dbAddNewRow("Employee_Code") = Convert.ToString(enrollCode)
                    dbAddNewRow("Card_No") = Convert.ToString(enrollCode)
                    dbAddNewRow("First_Name") = name
                    dbAddNewRow("Last_Name") = ""
                    ' Emp_Img gets 0 rather than image bytes.
                    dbAddNewRow("Emp_Img") = 0
                    Application.DoEvents()
                    Ds_GridRec.Tables("Emp_Punch").Rows.Add(dbAddNewRow)
Skip:
                    Application.DoEvents()
                Loop
                Ds_GridRec.AcceptChanges()
                ShowMsg = False
            End With
            Call FK_EnableDevice(strDeviceID, 1)
            Application.DoEvents()
            Return Ds_GridRec
        Catch ex As Exception
            Call FK_EnableDevice(strDeviceID, 1)
            Return Ds_GridRec
        End Try
    End Function

    ''' <summary>
    ''' Loads the general log of device 1 and turns each kept record into two rows, one in Emp_Punch
    ''' for the grid and one in Tbl_Punch for storage. It returns how many records were added in
    ''' this call. blnNewRec picks the flag passed to FK_LoadGeneralLogData, and when True it keeps
    ''' every record; otherwise only records whose day falls between dtFrom and dtTo are kept.
    ''' intLogCount accumulates across calls and is shown in LabelTotal. An exception re-enables
    ''' device 1 and returns the count reached so far.
    ''' </summary>
    Function DownloadPunch_WitEasy(ByVal strDevCode As String, ByVal strDevDirection As String, _
                                    ByVal strDevSrGot As String, ByVal blnNewRec As Boolean, ByVal dtFrom As Date, ByVal dtTo As Date, _
                                    ByRef Ds_GridRec As DataSet, ByVal Ds_Emp As DataSet, ByVal strCategoryNm As String, ByRef intLogCount As Integer, ByRef LabelTotal As Label) As Integer
        Dim Emp_Code As String
        Dim Emp_status As String
        Dim Emp_card_no, Emp_name, finger_name, strEmpLocation As String
        Dim Dept_name, Desgn_name As String
        Dim Emp_id, Branch, shift_id, mstart_day As Integer
        Dim enroll_No, mode, inOutMode As Int32
        Dim enroll_time As Date
        Dim intRet As Integer
        Dim intLocation As Integer
        Dim LogCount As Integer
        Dim StartDt, EndDt As Date
        Dim dtRecord As New DataTable
        ''''
        Dim strPunchMonth As String = String.Empty
        Dim StrPunchDt As String = String.Empty
        Dim byteTmpArry() As Byte
        Dim iFlag As Integer = 0
        'Photo Download
        ReDim byteTmpArry(8191)
        intRet = 66
        'Fingure verify
        Dim byVerify As Integer = 0
        Dim intPass As Integer = 0
        Dim strReId As Integer
        Dim strAdmin As Integer
        Dim strDuress As Integer
        Dim strInOut As Integer
        Dim strFinger As Integer
        '''''
        strReId = 0
        strAdmin = 0
        strInOut = 0
        strDuress = 0
        strFinger = 0
        Emp_status = ""
        Try
            Application.DoEvents()
            intRet = FK_EnableDevice(1, 0)
            If intRet = 1 Then
                'Downloading sattus paramemter
                Dim intDevRl As Integer
                Dim intLog As Integer
                If blnNewRec Then
                    intDevRl = 1
                Else
                    intDevRl = 0
                End If
                intRet = FK_LoadGeneralLogData(1, intDevRl)
                If intRet = 1 Then
                    Application.DoEvents()
                    intLog = 1
                    Dim newStr1 As String
                    Do While (True)
                        intRet = FK_GetGeneralLogData(1, enroll_No, mode, inOutMode, enroll_time)
                        If intRet <> 1 Then
                            If intRet = -7 Then
                                intRet = 1
                            End If
                            Exit Do
                        End If
                        ''General Information
                        Select Case mode Mod &H20
                            Case 1
                                Emp_status = "Fp"
                            Case 2
                                Emp_status = "Password"
                            Case 3
                                Emp_status = "Card"


                            Case 4
                                Emp_status = "Fp+Password"
                            Case 5
                                Emp_status = "Fp+Card"
                            Case 6
                                Emp_status = "Password+Fp"
                            Case 7
                                Emp_status = "Card+Fp"
                            Case 8
                                Emp_status = "Job No"
                            Case 9
                                Emp_status = "Card+Pass"

                            Case 10
                                Emp_status = "Close Door"
                            Case 11
                                Emp_status = "Hand Open"
                            Case 12
                                Emp_status = "Prog Open"
                            Case 13
                                Emp_status = "PC Close"
                            Case 14
                                Emp_status = "Iregal Open"
                            Case 15
                                Emp_status = "Iregal Close"
                            Case 16
                                Emp_status = "Cover Open"
                            Case 17
                                Emp_status = "Cover Close"
                            Case Else
                                Emp_status = "--"
                        End Select
                        ' Integer division by 48 is 1 for modes 48 to 95, which get the threat
                        ' suffix. Otherwise, division by 32 is 1 for modes 32 to 47, which get the
                        ' open-door suffix. Mode 33 therefore reads "Fp & Open Door", and modes
                        ' below 32 or from 96 up get no suffix.
                        If mode \ &H30 = 1 Then
                            Emp_status &= " & Open Door as Threat"
                        ElseIf mode \ &H20 = 1 Then
                            Emp_status &= " & Open Door"
                        Else
                            Emp_status = Emp_status
                        End If
                        ' strPunchMonth names the first day of the punch's month. StrPunchDt keeps
                        ' the punch only to the minute, so seconds are dropped from every time
                        ' written below.
                        strPunchMonth = enroll_time.Year & "/" & String.Format(enroll_time.Month, "0#") & "/" & String.Format(1, "0#")
                        StrPunchDt = enroll_time.Year & "/" & String.Format(enroll_time.Month, "0#") & "/" & String.Format(enroll_time.Day, "0#") & " " & _
                        String.Format(enroll_time.Hour, "0#") & ":" & String.Format(enroll_time.Minute, "0#")
                        ' newStr1 holds only the punch day, so the range test ignores the time of
                        ' day.
                        newStr1 = enroll_time.Year & "/" & String.Format(enroll_time.Month, "0#") & "/" & String.Format(enroll_time.Day, "0#")
                        If blnNewRec = True OrElse (dtFrom <= newStr1 And newStr1 <= dtTo) Then
                            'getting user information   
                            Dim drRow As DataRow = Ds_GridRec.Tables("Emp_Punch").NewRow
                            Dim drRow1 As DataRow = Ds_GridRec.Tables("Tbl_Punch").NewRow

                            ''

                            Emp_name = Emp_status
                            ''
                            Ds_Emp.Tables("EmpMst").DefaultView.RowFilter = "CardNo='" & enroll_No & "'"
                            ' The first EmpMst row with the punch's CardNo supplies the employee
                            ' fields for both rows; its employee_id, comp_id, start_day and
                            ' shift_id are read as integers.
                            If Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows.Count > 0 Then
                                ''''
                                Emp_id = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0)("employee_id")
                                ''''
                                Emp_Code = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0)("Employee Code").ToString
                                Emp_card_no = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0)("CardNo").ToString
                                finger_name = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0)("Employee Name").ToString
                                strEmpLocation = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0)("Branch").ToString
                                Dept_name = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0)("Department").ToString
                                Desgn_name = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0)("Designation").ToString
                                Branch = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0)("comp_id")
                                mstart_day = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0)("start_day")
                                shift_id = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0)("shift_id")

                                drRow("Employee_Code") = Emp_Code
                                drRow("Card_No") = Emp_card_no
                                drRow("Employee_Name") = finger_name
                                drRow("Branch") = strEmpLocation
                                drRow("Department") = Dept_name
                                drRow("Designation") = Desgn_name
                                drRow("Punch_Time") = CDate(StrPunchDt)
                                drRow("employee_id") = Emp_id

                                ' The pay period begins on the employee's start_day. Example with
                                ' start_day 26: a punch on 10 March gives 26 February to 25 March,
                                ' and a punch on 28 March gives 26 March to 25 April. A start_day
                                ' past the punch month's last day falls on that last day.
                                mstart_day = Math.Min(mstart_day, Date.DaysInMonth(CDate(StrPunchDt).Year, CDate(StrPunchDt).Month))
                                If CDate(StrPunchDt).Day < mstart_day Then
                                    StartDt = New Date(CDate(StrPunchDt).Year, CDate(StrPunchDt).Month, mstart_day)
                                    StartDt = StartDt.AddMonths(-1)
                                Else
                                    StartDt = New Date(CDate(StrPunchDt).Year, CDate(StrPunchDt).Month, mstart_day)
                                End If
                                ''start_day
                                EndDt = StartDt.AddMonths(1).AddDays(-1)
                                drRow("dt_start") = StartDt
                                drRow("dt_end") = EndDt
                                ''
                                drRow1("Punch_month") = strPunchMonth
                                drRow1("Emp_id") = Emp_id
                                drRow1("Card_Number") = Emp_card_no
                                drRow1("Att_PunchDownDate") = GetISODateTime()
                                drRow1("Att_PunchRecDate") = CDate(StrPunchDt)
                                drRow1("Dev_Id") = strDevCode
                                ' intLocation is never assigned in this function, so Dev_Location
                                ' stays 0.
                                drRow1("Dev_Location") = intLocation
                                drRow1("Dev_Direction") = strDevDirection
                                drRow1("Punch_RawDate") = CDate(StrPunchDt)
                                ' Dev_Verify holds the verification and door text built from mode.
                                drRow1("Dev_Verify") = Emp_name
                                drRow1("Punch_Tag") = "Device"
                                drRow1("Aprved_Tag") = "D"
                                drRow1("Apl_userid") = 0
                                drRow1("comp_id") = Branch
                                drRow1("Punch_Img") = byteTmpArry
                                drRow1("remarks") = ""
                                drRow1("tran_id") = 0
                                drRow1("shift_id") = shift_id
                                ''
                                drRow1("dev_sno") = "NA"
                                drRow1("att_status") = "NA"
                                drRow1("antipass") = "NA"

                            Else
                                drRow("Employee_Code") = "Not Found"
                                drRow("Card_No") = Convert.ToString(enroll_No)
                                drRow("Employee_Name") = "NA"
                                drRow("Branch") = "NA"
                                drRow("Department") = "NA"
                                drRow("Designation") = "NA"
                                drRow("Punch_Time") = CDate(StrPunchDt)
                                drRow1("Punch_month") = strPunchMonth
                                drRow1("Emp_id") = 0
                                drRow1("Card_Number") = Convert.ToString(enroll_No)
                                drRow1("Att_PunchDownDate") = GetISODateTime()
                                drRow1("Att_PunchRecDate") = CDate(StrPunchDt)
                                drRow1("Dev_Id") = strDevCode
                                drRow1("Dev_Location") = intLocation
                                drRow1("Dev_Direction") = strDevDirection
                                drRow1("Punch_RawDate") = CDate(StrPunchDt)
                                drRow1("Dev_Verify") = Emp_name
                                drRow1("Punch_Tag") = "Device"
                                drRow1("Aprved_Tag") = "D"
                                drRow1("Apl_userid") = 0
                                drRow1("comp_id") = 0
                                drRow1("Punch_Img") = byteTmpArry
                                drRow1("remarks") = ""
                                drRow1("tran_id") = 0
                                drRow1("shift_id") = 0
                                ''''''''''''''''''''''''''''''
                                drRow1("dev_sno") = "NA"
                                drRow1("att_status") = "NA"
                                drRow1("antipass") = "NA"
                            End If
                                ''
                            Application.DoEvents()
                            LogCount = LogCount + 1
                            intLogCount = intLogCount + 1
                            ' Refresh repaints the label for every record, so the running total
                            ' shows during the download.
                            LabelTotal.Text = "Total : " & intLogCount
                            LabelTotal.Refresh()

                            ' Both rows are added only after all their fields are set, so an
                            ' exception while filling them leaves neither row added for that
                            ' record.
                            Ds_GridRec.Tables("Emp_Punch").Rows.Add(drRow)
                            Ds_GridRec.Tables("Tbl_Punch").Rows.Add(drRow1)
                        End If
                        ''''''''''''''''''''
                        If intRet = 0 Then
                            Exit Do
                        End If
                        intLog = intLog + 1
                    Loop
                    FK_EnableDevice(1, 1)
                    ' AcceptChanges runs only when the loop ends normally; rows added before an
                    ' exception stay in the Added state.
                    Ds_GridRec.AcceptChanges()
                End If
            End If
            Return LogCount
        Catch ex As Exception
            FK_EnableDevice(1, 1)
            Return LogCount
        End Try
    End Function
End Module
