' Manages the application's license, stored in two places: a per-user registry key and the file at
' m_Variable.strWindowPath. Save_DemoLic calls DeviceInformation to collect hardware identity
' through WMI, builds a caret-separated record, encrypts it and stores the same text in both
' places, using WriteRegistry for the registry. ValidateActivatedLic later reads the record back
' through CheckRegistry and ReadRegistry, then decrypts and splits it. It checks dates, activation
' flags and agreement with the file and database copies, then calls CompareSystemInformation to
' match the recorded hardware against the current machine. Outcomes are returned as short status
' codes and kept in shared m_Variable fields, and a Debug.txt file in the application path makes
' many steps show progress message boxes.
Option Explicit On

Imports Microsoft.Win32
Imports System.Security.Principal
Imports System.Management
Imports System.Reflection

Module LicRegConfig

    ''' <summary>
    ''' Creates or opens the per-user key at RegPath and stores seven string values under fixed
    ''' short names. ReadRegistry uses the same name list in the same order and callers read its
    ''' result by index, so any rename or reordering here must be mirrored there. Dates are stored
    ''' as milliseconds since 1970-01-01, and COLL holds the encrypted license record that
    ''' ValidateActivatedLic decrypts.
    ''' </summary>
    Public Sub WriteRegistry(ByVal RegPath As String, ByVal ProductId As String, ByVal ValidFrom As DateTime, ByVal ValidTill As DateTime, ByVal ValidMachine As Integer, ByVal ValidEmployee As Integer, ByVal LicenseStatus As String, ByVal strValColl As String)
        Dim regKey As RegistryKey
        Dim regNames() As String
        Dim regName, regValue As String
        Dim dblValidFrom, dblValidTill As Double
        Try
            If IO.File.Exists(m_Variable.G_AplPath & "\Debug.txt") Then
                MsgBox("Registration 1")
            End If
            regNames = New String() {"PId", "VF", "VT", "VM", "VE", "LC", "COLL"}
            regKey = Registry.CurrentUser.CreateSubKey(RegPath)
            For Each regName In regNames
                regValue = String.Empty
                Select Case regName
                    Case "PId"
                        regValue = ProductId
                    Case "VF"
                        ' VF and VT are saved as the text of a Double; a moment exactly one day
                        ' after the base date is stored as 86400000.
                        dblValidFrom = Date2Milliseconds(ValidFrom)
                        regValue = dblValidFrom.ToString()
                    Case "VT"
                        dblValidTill = Date2Milliseconds(ValidTill)
                        regValue = dblValidTill.ToString()
                    Case "VM"
                        regValue = ValidMachine.ToString()
                    Case "VE"
                        regValue = ValidEmployee.ToString()
                    Case "LC"
                        regValue = LicenseStatus
                    Case "COLL"
                        regValue = strValColl
                End Select
                ' Every value is written as a string, including the numeric ones, so readers
                ' always get text back.
                regKey.SetValue(regName, regValue)
            Next
            regKey.Close()
        Catch ex As Exception
            ' The error is shown and not rethrown; values already written before the failure
            ' remain in the key.
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Counts milliseconds from 1970-01-01 00:00 to d by plain subtraction, ignoring the DateTime's
    ''' Kind, so local times are measured on the same clock as the base. Example: midday on
    ''' 1970-01-02 gives 129600000. On an exception the error is shown and 0 is returned.
    ''' </summary>
    Public Function Date2Milliseconds(ByVal d As DateTime) As Double
        Dim span As Object
        Try
            Dim baseDate As New DateTime(1970, 1, 1)
            span = d.Subtract(baseDate)
            Date2Milliseconds = CDbl(span.TotalMilliseconds)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Reports whether the per-user subkey exists by opening it read-only and closing it again;
    ''' ValidateActivatedLic calls this before ReadRegistry. If opening throws, the error is shown
    ''' and the default False is returned.
    ''' </summary>
    Public Function CheckRegistry(ByVal path As String) As Boolean
        Try
            Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey(path)
            If regKey Is Nothing Then
                CheckRegistry = False
                Exit Function
            End If
            regKey.Close()
            CheckRegistry = True
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns name/value pairs in the fixed order PId, VF, VT, VM, VE, LC, COLL, so position 6 is
    ''' COLL whenever the key exists; ValidateActivatedLic relies on that index. An absent value
    ''' becomes the text NA, and a missing key yields an empty list.
    ''' </summary>
    Public Function ReadRegistry(ByVal path As String) As List(Of KeyValuePair(Of String, String))
        Dim regValue As String
        Dim lstValues As List(Of KeyValuePair(Of String, String))
        Dim regKey As RegistryKey
        Dim regNames() As String
        Dim regName As String
        Try
            regNames = New String() {"PId", "VF", "VT", "VM", "VE", "LC", "COLL"}
            lstValues = New List(Of KeyValuePair(Of String, String))
            regKey = Registry.CurrentUser.OpenSubKey(path)
            regValue = ""
            If regKey IsNot Nothing Then
                For Each regName In regNames
                    ' IIf evaluates both branches, so GetValue runs twice; the first result only
                    ' decides between NA and the second read.
                    regValue = CStr(IIf(regKey.GetValue(regName) Is Nothing, "NA", regKey.GetValue(regName)))
                    lstValues.Add(New KeyValuePair(Of String, String)(regName, regValue))
                Next
                regKey.Close()
            End If
            ReadRegistry = lstValues
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Collects the values stored under keys i, l and r. It returns False when the install moment
    ''' is after the last moment, when it is after the current UTC time, or when install plus r days
    ''' is still later than the local time.
    ''' </summary>
    Public Function CheckApplicationValidity(ByVal data As List(Of KeyValuePair(Of String, String))) As Boolean
        Dim dtInstall, dtLast As DateTime
        Dim strInstall, strLast, strRemain As String
        Dim blnValid As Boolean
        Dim strTime As String
        Try
            blnValid = True
            strInstall = ""
            strLast = ""
            strTime = ""
            strRemain = ""
            For Each item As KeyValuePair(Of String, String) In data
                If item.Key = "i" Then
                    strInstall = item.Value
                End If
                If item.Key = "l" Then
                    strLast = item.Value
                End If
                If item.Key = "r" Then
                    strRemain = item.Value
                End If
                If item.Key = "t" Then
                    strTime = item.Value
                End If
            Next
            dtInstall = Milliseconds2Date(Convert.ToDouble(strInstall))
            dtLast = Milliseconds2Date(Convert.ToDouble(strLast))
            If DateTime.Compare(dtInstall, dtLast) > 0 Then
                blnValid = False
            End If
            If DateTime.Compare(dtInstall, DateTime.UtcNow) > 0 Then
                blnValid = False
            End If
            ' With r = 30, the result is False while fewer than 30 days have passed since the
            ' install moment.
            If DateTime.Compare(dtInstall.AddDays(Convert.ToInt32(strRemain)), DateTime.Now) > 0 Then
                blnValid = False
            End If
            CheckApplicationValidity = blnValid
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Inverse of Date2Milliseconds: it adds the milliseconds to 1970-01-01, so 86400000 gives
    ''' 1970-01-02 00:00. Values outside the TimeSpan or DateTime range throw; the error is shown
    ''' and the default DateTime.MinValue is returned.
    ''' </summary>
    Public Function Milliseconds2Date(ByVal d As Double) As DateTime
        Dim span As TimeSpan
        Try
            span = TimeSpan.FromMilliseconds(d)
            Dim baseDate As New DateTime(1970, 1, 1)
            Milliseconds2Date = baseDate + span
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Checks whether the current Windows identity belongs to the built-in Administrators role. On
    ''' an exception the error is shown and False is returned.
    ''' </summary>
    Public Function IsAdministrator() As Boolean
        Dim identity As Object
        Dim principal As Object
        Try
            identity = WindowsIdentity.GetCurrent()
            principal = New WindowsPrincipal(CType(identity, WindowsIdentity))
            IsAdministrator = CBool(principal.IsInRole(WindowsBuiltInRole.Administrator))
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Runs stored procedure udpCheckLicenseStatus on the license database for the current serial.
    ''' If a row comes back, its first column is shown as an error, Application.Exit is requested,
    ''' and that text is returned. For the serial Trial and the two other listed serials the
    ''' function exits before any assignment, so it returns Nothing. Any failure, including an
    ''' unreachable database, returns an empty string without a message.
    ''' </summary>
    Public Function CheckBlockedLicenseStatus() As String
        Try
            If m_Variable.strProdSerial = "<LICENSE_SERIAL_1>" Or m_Variable.strProdSerial = "<LICENSE_SERIAL_2>" Or m_Variable.strProdSerial = "Trial" Then Exit Function
            If IO.File.Exists(G_AplPath & "\Debug.txt") Then
                MsgBox("LicenseStatus Block 1")
            End If
            Dim Checkdts As DataTable
            CheckBlockedLicenseStatus = ""
            Checkdts = New DataTable
            ' The serial is concatenated into the SQL text with each single quote doubled, so it
            ' stays inside the string literal; only the first result table is read.
            Checkdts = ModSql.GetdataSet("exec udpCheckLicenseStatus '" & Replace(m_Variable.strProdSerial, "'", "''") & "'", m_Variable.strLicConString, "SQL").Tables(0)
            If IO.File.Exists(G_AplPath & "\Debug.txt") Then
                MsgBox("LicenseStatus Block 2")
            End If
            If Checkdts.Rows.Count > 0 Then
                CheckBlockedLicenseStatus = Checkdts.Rows(0).Item(0).ToString
                MessageBox.Show(CheckBlockedLicenseStatus, "Validated", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Application.Exit asks the message loop to close but does not stop this method,
                ' so the status text is still returned.
                Application.Exit()
            End If
        Catch ex As Exception
            CheckBlockedLicenseStatus = ""
        End Try
    End Function


    ''' <summary>
    ''' Decides the license state and returns a status code: GETTRIAL or REGDEL when no usable
    ''' record exists, otherwise TRIALEXPIRED, INVALIDDATE, DEACTIVE, REGWINFAIL, REGDBFAIL,
    ''' MISMATCHCLIENTSERVER, SYSINFO, LICEXPIRED or VALID. An empty string comes back when no check
    ''' fails and no VALID or LICEXPIRED branch applies, as for a running trial. Along the way it
    ''' fills m_Variable with serial, validity, counts, license type, blnActiveLic and blnValidLic.
    ''' Any exception yields REGDEL.
    ''' </summary>
    Public Function ValidateActivatedLic() As String
        Dim tmpErrFlag As String
        Dim strEncRegData, strComDBData, strAppPath, STRCharge As String
        Dim strstartDate As DateTime
        Dim ChkCompRuleDT As DataSet
        Dim strEncDBData As String
        Dim strWinData As String
        Dim strValColl As KeyValuePair(Of String, String)
        Dim lst As List(Of KeyValuePair(Of String, String))
        Dim regVal As Object
        Dim aryLicDetail() As String
        Try
            ValidateActivatedLic = ""
            strAppPath = Application.StartupPath & "\"
            strEncDBData = ""
            strEncRegData = ""
            strWinData = ""
            If CheckRegistry(m_Variable.strRegPathG) Then
                lst = ReadRegistry(m_Variable.strRegPathG)
                ' Position 6 of the ReadRegistry list is COLL, the encrypted caret-separated
                ' record written by Save_DemoLic.
                strValColl = CType(lst.Item(6), KeyValuePair(Of String, String))
                regVal = strValColl.Value.ToString()

                ' A missing COLL value (NA) leaves a one-element array, which sends control to the
                ' REGDEL/GETTRIAL branch below.
                aryLicDetail = New String() {"NA"}
                If regVal <> "NA" Then
                    aryLicDetail = EncDec.DecryptString(regVal).Split("^")
                End If

                ' Fields are read by position: 0 serial, 1 start date (yyyy-MM-dd), 2 end
                ' (yyyy-MM-dd HH:mm:ss), 3 charge flag (D means deactivated), 4 flag V or I, 5
                ' machine count, 6 employee count, 7 server type, 8 license type, 9 to 14 hardware
                ' identity. A record with more than one but fewer than fifteen fields throws on
                ' indexing and ends in REGDEL.
                If aryLicDetail.Length > 1 Then
                    m_Variable.strProdSerial = Convert.ToString(aryLicDetail(0))
                    strstartDate = ModGeneral.stringToDate(aryLicDetail(1), "yyyy-MM-dd")
                    m_Variable.dtValidity = ModGeneral.stringToDate(aryLicDetail(2), "yyyy-MM-dd HH:mm:ss")
                    STRCharge = Convert.ToString(aryLicDetail(3))
                    tmpErrFlag = Convert.ToString(aryLicDetail(4))
                    m_Variable.intValid_Machine = Integer.Parse(aryLicDetail(5))
                    m_Variable.intValid_Emp = Integer.Parse(aryLicDetail(6))
                    strComDBData = Convert.ToString(aryLicDetail(7))
                    m_Variable.strLicType = Convert.ToString(aryLicDetail(8))

                    Dim RegMcAdd As String = Convert.ToString(aryLicDetail(9))
                    Dim RegSysName As String = Convert.ToString(aryLicDetail(10))
                    Dim RegOsName As String = Convert.ToString(aryLicDetail(11))
                    Dim RegProcSerial As String = Convert.ToString(aryLicDetail(12))
                    Dim RegMbSerial As String = Convert.ToString(aryLicDetail(13))
                    Dim RegHdSerial As String = Convert.ToString(aryLicDetail(14))

                    ' Trials are judged by calendar date only: an end date before today or a start
                    ' date after today means expired. A trial ending at 23:59:59 today is still
                    ' accepted until midnight.
                    If m_Variable.strLicType = "Trial" And (m_Variable.dtValidity.Date < Date.Now.Date Or strstartDate.Date > Date.Now.Date) Then
                        ValidateActivatedLic = "TRIALEXPIRED"
                        Exit Function
                    End If
                    ' A non-trial, V-flagged record whose start date is after today sets
                    ' blnValidLic to True yet still returns INVALIDDATE.
                    If Not m_Variable.strLicType = "Trial" And tmpErrFlag = "V" And strstartDate.Date > Date.Now.Date Then
                        m_Variable.blnValidLic = True
                        ValidateActivatedLic = "INVALIDDATE"
                        Exit Function
                    End If

                    If STRCharge = "D" Then
                        m_Variable.blnActiveLic = False
                        ValidateActivatedLic = "DEACTIVE"
                        Exit Function
                    Else
                        m_Variable.blnActiveLic = True
                        ' The license file holds the same encrypted record. It is read with
                        ' ReadDecriptFile and then decrypted, so it can be compared as plaintext
                        ' with the registry copy. A missing file counts as empty.
                        If System.IO.File.Exists(m_Variable.strWindowPath) Then
                            strWinData = IOFunction.ReadDecriptFile(m_Variable.strWindowPath)
                            strWinData = EncDec.DecryptString(strWinData)
                        Else
                            strWinData = ""
                        End If

                        ' Non-trial licenses also load the database copy from company_rules row 1;
                        ' Access and SQL databases use different column names. An empty value
                        ' stays empty.
                        If Not m_Variable.strLicType = "Trial" Then
                            If m_Variable.strDbtype = "ACCESS" Then
                                ChkCompRuleDT = ModSql.GetdataSet("select value_data from company_rules where id=1", m_Variable.G_ConString, m_Variable.strDbtype)
                            Else
                                ChkCompRuleDT = ModSql.GetdataSet("select value from company_rules where id=1", m_Variable.G_ConString, "SQL")
                            End If
                            If ChkCompRuleDT.Tables(0).Rows.Count > 0 Then
                                strEncDBData = ChkCompRuleDT.Tables(0).Rows(0).Item(0).ToString
                            End If

                            If strEncDBData.Length > 0 Then
                                strEncDBData = EncDec.DecryptString(strEncDBData)
                            Else
                                strEncDBData = ""
                            End If
                        End If

                        ' regVal is decrypted again here so strEncRegData holds the whole
                        ' plaintext record for comparison with the file and database copies.
                        strEncRegData = EncDec.DecryptString(regVal)

                        Dim aryStr() As String
                        Dim aryStrCol() As String
                        ' For the Client server type, the registry and file copies must match
                        ' exactly. Fields 3, 5 and 6 of the database copy are then checked against
                        ' the registry copy: a server copy with charge D, or a different machine
                        ' or employee count, returns MISMATCHCLIENTSERVER. An empty database copy
                        ' makes the field-3 index throw, giving REGDEL.
                        If strComDBData = "Client" Then
                            ''Client need to check client pc details with server db and wb file (wb file is not maintain in server)
                            If (strEncRegData.Length > 0 Or strWinData.Length > 0) Then
                                If Not strEncRegData = strWinData Then
                                    ValidateActivatedLic = "REGWINFAIL"
                                    Exit Function
                                Else
                                    aryStrCol = strEncDBData.Split("^")
                                    aryStr = strEncRegData.Split("^")

                                    If aryStrCol(3).ToUpper = "D" Then
                                        MessageBox.Show("License at server is De-activated. Please activate server license and try again", "Contact with ixdador support team", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        ValidateActivatedLic = "MISMATCHCLIENTSERVER"
                                        Exit Function
                                    End If

                                    If aryStrCol(5).Trim <> aryStr(5).Trim Then
                                        MessageBox.Show("Use of valid device mismatch for Server and Client license", "Contact with ixdador support team", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        ValidateActivatedLic = "MISMATCHCLIENTSERVER"
                                        Exit Function
                                    End If
                                    If aryStrCol(6).Trim <> aryStr(6).Trim Then
                                        MessageBox.Show("Use of valid employee mismatch for Server and Client license", "Contact with ixdador support team", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        ValidateActivatedLic = "MISMATCHCLIENTSERVER"
                                        Exit Function
                                    End If

                                End If
                            End If
                        Else
                            ' Other server types, including the Server type written for trials,
                            ' require the registry and file copies to be identical; the database
                            ' comparison applies only when both of those are empty.
                            If (strEncRegData.Length > 0 Or strWinData.Length > 0) Then
                                If strEncRegData <> strWinData Then
                                    ValidateActivatedLic = "REGWINFAIL"
                                    Exit Function
                                End If
                            ElseIf (strEncRegData.Length > 0 Or strEncDBData.Length > 0) And Not m_Variable.strLicType = "Trial" Then
                                If strEncRegData <> strEncDBData Then
                                    ValidateActivatedLic = "REGDBFAIL"
                                    Exit Function
                                End If
                            End If
                        End If
                    End If

                    ' Fields 9 to 14 are passed by position, in the order Save_DemoLic writes
                    ' them: system name, OS name, processor id, board serial, disk serial, total
                    ' memory.
                    If CompareSystemInformation(RegMcAdd, RegSysName, RegOsName, RegProcSerial, RegMbSerial, RegHdSerial) Then
                        If Not m_Variable.strLicType = "Trial" And (tmpErrFlag = "I" Or m_Variable.dtValidity.Date < Date.Now.Date) Then
                            m_Variable.blnValidLic = False
                            ValidateActivatedLic = "LICEXPIRED"
                            Exit Function
                        ElseIf Not m_Variable.strLicType = "Trial" And tmpErrFlag = "V" And m_Variable.dtValidity >= Date.Now Then
                            m_Variable.blnValidLic = True
                            ValidateActivatedLic = "VALID"
                            Exit Function
                        End If
                    Else
                        ValidateActivatedLic = "SYSINFO"
                        Exit Function
                    End If
                Else
                    ' The key exists but COLL is NA: REGDEL if the license file is still present,
                    ' otherwise GETTRIAL.
                    If System.IO.File.Exists(m_Variable.strWindowPath) Then
                        ValidateActivatedLic = "REGDEL"
                    Else
                        ValidateActivatedLic = "GETTRIAL"
                    End If
                    Exit Function
                End If
            Else
                ' The same rule applies when the registry key itself is absent.
                If System.IO.File.Exists(m_Variable.strWindowPath) Then
                    ValidateActivatedLic = "REGDEL"
                Else
                    ValidateActivatedLic = "GETTRIAL"
                End If
                Exit Function
            End If
        Catch ex As Exception
            ' Every exception, such as a decrypt error, a short record or an unparsable date or
            ' number, maps to REGDEL.
            ValidateActivatedLic = "REGDEL"
        End Try
    End Function

    ''' <summary>
    ''' Reads the current machine's OS name, computer name, processor id, baseboard serial and first
    ''' disk serial through WMI. It returns True only when all five equal the stored values passed
    ''' in. Empty WMI values become NONE, following the same rules DeviceInformation uses when the
    ''' record is created, so an unchanged machine produces the same strings. On a mismatch a
    ''' message is shown and, if ErrorLog.txt already exists, an encrypted old/new line is appended.
    ''' Any exception returns False.
    ''' </summary>
    Public Function CompareSystemInformation(ByVal strSysName As String, ByVal strOSName As String, ByVal strProcessorSerial As String, ByVal strMBSerial As String, ByVal strHDSerial As String, ByVal strTotMemory As String) As Boolean
        Dim szOsName As String
        Dim szSysName As String
        Dim szOSVersion As String
        Dim szProcessorId As String
        Dim szMACSerialNumber As String
        Dim szMBSerialNumber As String
        Dim szHDSerialNumber As String
        Dim query As ManagementObjectSearcher
        Try
            query = New ManagementObjectSearcher("SELECT * FROM Win32_OperatingSystem")
            ' When WMI returns several rows the loop keeps the last row's values. A class with no
            ' rows leaves the variable Nothing, which VB string comparison treats as equal to an
            ' empty string.
            For Each mo As ManagementObject In query.Get
                If Convert.ToString(mo.Item("name")) = String.Empty Then
                    szOsName = "NONE"
                Else
                    szOsName = Convert.ToString(mo.Item("name"))
                End If
                If Convert.ToString(mo.Item("version")) = String.Empty Then
                    szOSVersion = "NONE"
                Else
                    szOSVersion = Convert.ToString(mo.Item("version"))
                End If
                If Convert.ToString(mo.Item("csname")) = String.Empty Then
                    szSysName = "NONE"
                Else
                    szSysName = Convert.ToString(mo.Item("csname"))
                End If
            Next

            query = New ManagementObjectSearcher("select * from Win32_Processor")
            For Each mo As ManagementObject In query.Get
                If Convert.ToString(mo.Item("ProcessorId")) = String.Empty Then
                    szProcessorId = "NONE"
                Else
                    szProcessorId = Convert.ToString(mo.Item("ProcessorId"))
                End If
            Next

            If Convert.ToString(getMacAddress()) = String.Empty Then
                szMACSerialNumber = "NONE"
            Else
                szMACSerialNumber = Convert.ToString(getMacAddress())
            End If

            query = New ManagementObjectSearcher("select * from Win32_BaseBoard")
            For Each mo As ManagementObject In query.Get
                ' Emptiness of the board serial is tested after trimming, but the untrimmed text
                ' is kept, as in DeviceInformation.
                If Convert.ToString(mo.Item("SerialNumber")).Trim = String.Empty Then
                    szMBSerialNumber = "NONE"
                Else
                    szMBSerialNumber = Convert.ToString(mo.Item("SerialNumber"))
                End If
            Next

            If IO.File.Exists(m_Variable.G_AplPath & "\Debug.txt") Then
                MsgBox("Get HDisk Info")
            End If

            ' The disk lookup has its own handler, so a WMI failure records NONE instead of
            ' abandoning the whole comparison. Only the first drive WMI returns is used.
            Try
                szHDSerialNumber = ""

                query = New ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive")
                For Each queryObj As ManagementObject In query.Get()
                    '... incase, one pc is havinf more than one hard disk, then we only need first one.
                    If Convert.ToString(queryObj.Item("SerialNumber")) = String.Empty Then
                        szHDSerialNumber = "NONE"
                        Exit For
                    Else
                        szHDSerialNumber = Convert.ToString(queryObj.Item("SerialNumber"))
                        Exit For
                    End If
                Next

                If IO.File.Exists(m_Variable.G_AplPath & "\Debug.txt") Then
                    MsgBox(szHDSerialNumber)
                End If

            Catch ex As Exception
                szHDSerialNumber = "NONE"
                ModGeneral.ShowErrorMessage(ex)
            End Try

            ' The five values must match exactly, including letter case.
            If Not (szOsName = strOSName) Or Not (szSysName = strSysName) Or Not (szProcessorId = strProcessorSerial) Or Not szMBSerialNumber = strMBSerial Or Not szHDSerialNumber = strHDSerial Then
                MessageBox.Show("System information mismatched, Please verify...", "Contact with your system administrator", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' The log line is written only when the log file already exists, even though
                ' ErrorLog could create it.
                If (IO.File.Exists(m_Variable.G_AplPath & "\ErrorLog.txt")) Then
                    Dim strMsg As String
                    Dim strOldMsg As String
                    Dim strNewMsg As String
                    strOldMsg = "Old OS Name= " & strOSName & ", Old SysName= " & strSysName & ", Old Processor= " & strProcessorSerial & ", Old MB= " & strMBSerial & ", Old HDD= " & strHDSerial & ""
                    strNewMsg = "New OS Name= " & szOsName & ", New SysName= " & szSysName & ", New Processor= " & szProcessorId & ", New MB= " & szMBSerialNumber & ", New HDD= " & szHDSerialNumber & ""
                    strMsg = strOldMsg & vbCrLf & strNewMsg
                    strMsg = EncDec.EncryptData(strMsg)
                    ErrorLog(m_Variable.G_AplPath & "\ErrorLog.txt", strMsg)
                End If
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Creates a trial license valid from now until the end of the day intdays days ahead. It
    ''' collects hardware identity, builds the fifteen-field caret record that ValidateActivatedLic
    ''' parses, encrypts it, and stores it in the registry and the license file. It then updates the
    ''' shared license fields. It returns False with a message if the file cannot be saved or
    ''' anything throws.
    ''' </summary>
    Public Function Save_DemoLic(Optional ByVal intdays As Integer = 7) As Boolean
        Dim dtValidFrom, dtValidTill, dtStart, dtEnd As DateTime
        Dim intValidEmp, intValidMachine As Integer
        Dim strCharge, strServerType, strLicType, strProdId, strLicData, strEncLicData, strFlag As String
        Try
            If IO.File.Exists(m_Variable.G_AplPath & "\Debug.txt") Then
                MsgBox("Trial Setup")
            End If
            ' Rebuilding the current time from its parts drops the fraction of a second.
            dtStart = New DateTime(Date.Now.Year, Date.Now.Month, Date.Now.Day, Date.Now.Hour, Date.Now.Minute, Date.Now.Second)
            ' Example: started at 10:15:30 with the default 7 days, the trial ends at 23:59:59 on
            ' the seventh day after today; an intdays of 0 ends it tonight.
            dtEnd = dtStart.Date.AddDays(intdays).AddHours(23).AddMinutes(59).AddSeconds(59)
            dtValidFrom = dtStart
            strProdId = "Trial"
            dtValidTill = dtEnd
            strCharge = "A"
            strFlag = "V"
            intValidMachine = CInt("10")
            intValidEmp = CInt("150")
            ' Server is not Client, so ValidateActivatedLic checks this record only against the
            ' license file, not against the database copy.
            strServerType = "Server"
            strLicType = "Trial"
            ' This must run before the record is built, because it fills the m_Variable hardware
            ' fields placed at positions 9 to 14.
            DeviceInformation()
            ' Field order must match the positions ValidateActivatedLic reads. The start keeps
            ' only the day, while the end keeps its time, matching the formats parsed there.
            strLicData = strProdId & "^" & dtValidFrom.ToString("yyyy-MM-dd") & "^" & dtValidTill.ToString("yyyy-MM-dd HH:mm:ss") & "^" & strCharge & "^" & strFlag & "^" & intValidMachine & "^" & intValidEmp & "^" & strServerType & "^" & strLicType & "^" & m_Variable.strSysName & "^" & m_Variable.strOSName & "^" & m_Variable.strProcessorSerial & "^" & m_Variable.strMBSerial & "^" & m_Variable.strHDSerial & "^" & m_Variable.strTotMemory
            strEncLicData = EncDec.EncryptData(strLicData)
            WriteRegistry(m_Variable.strRegPathG, strProdId, dtValidFrom, dtValidTill, intValidMachine, intValidEmp, strLicType, strEncLicData)
            ' The old file is deleted before the new one is written, so file and registry end up
            ' holding identical encrypted text, which ValidateActivatedLic requires to avoid
            ' REGWINFAIL.
            If IO.File.Exists(m_Variable.strWindowPath) Then
                IO.File.Delete(m_Variable.strWindowPath)
            End If
            If IO.File.Exists(m_Variable.G_AplPath & "\Debug.txt") Then
                MsgBox("Registration 2")
            End If
            ' If the save fails, the registry already holds the new trial but the shared fields
            ' are left unchanged.
            If Not IOFunction.SaveEncriptFile(m_Variable.strWindowPath, strEncLicData) Then
                MessageBox.Show("Trial License configuration not applied... Contact system administrator!", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            ' The values of the trial just written, as ValidateActivatedLic reads them back.
            m_Variable.strProdSerial = strProdId
            m_Variable.dtValidity = dtValidTill
            m_Variable.intValid_Machine = intValidMachine
            m_Variable.intValid_Emp = intValidEmp
            Return True
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills the shared m_Variable hardware fields with OS name, version, computer name, processor
    ''' id, MAC address, baseboard serial, first disk serial and total physical memory, using NONE
    ''' for empty values. The OS, processor, board and disk queries and their NONE rules mirror
    ''' CompareSystemInformation, so a later comparison on the same machine matches. An exception
    ''' outside the disk block stops the remaining lookups, shows its message and leaves the later
    ''' fields as they were.
    ''' </summary>
    Sub DeviceInformation()
        Try
            Dim query As ManagementObjectSearcher
            If IO.File.Exists(m_Variable.G_AplPath & "\Debug.txt") Then
                MsgBox("Get OS Info")
            End If
            query = New ManagementObjectSearcher("SELECT * FROM Win32_OperatingSystem")
            For Each mo As ManagementObject In query.Get
                If Convert.ToString(mo.Item("name")) = String.Empty Then
                    m_Variable.strOSName = "NONE"
                Else
                    m_Variable.strOSName = Convert.ToString(mo.Item("name"))
                End If

                If Convert.ToString(mo.Item("version")) = String.Empty Then
                    m_Variable.strOSVersion = "NONE"
                Else
                    m_Variable.strOSVersion = Convert.ToString(mo.Item("version"))
                End If

                If Convert.ToString(mo.Item("csname")) = String.Empty Then
                    m_Variable.strSysName = "NONE"
                Else
                    m_Variable.strSysName = Convert.ToString(mo.Item("csname"))
                End If
            Next

            If IO.File.Exists(m_Variable.G_AplPath & "\Debug.txt") Then
                MsgBox("Get Processor Info")
            End If
            query = New ManagementObjectSearcher("select * from Win32_Processor")
            For Each mo As ManagementObject In query.Get
                If Convert.ToString(mo.Item("ProcessorId")) = String.Empty Then
                    m_Variable.strProcessorSerial = "NONE"
                Else
                    m_Variable.strProcessorSerial = Convert.ToString(mo.Item("ProcessorId"))
                End If
            Next

            If IO.File.Exists(m_Variable.G_AplPath & "\Debug.txt") Then
                MsgBox("Get MAC Info")
            End If
            If Convert.ToString(getMacAddress()) = String.Empty Then
                m_Variable.strMACSerial = "NONE"
            Else
                m_Variable.strMACSerial = Convert.ToString(getMacAddress())
            End If

            If IO.File.Exists(m_Variable.G_AplPath & "\Debug.txt") Then
                MsgBox("Get MBoard Info")
            End If
            query = New ManagementObjectSearcher("select * from Win32_BaseBoard")
            For Each mo As ManagementObject In query.Get
                If Convert.ToString(mo.Item("SerialNumber")).Trim = String.Empty Then
                    m_Variable.strMBSerial = "NONE"
                Else
                    m_Variable.strMBSerial = Convert.ToString(mo.Item("SerialNumber"))
                End If
            Next

            If IO.File.Exists(m_Variable.G_AplPath & "\Debug.txt") Then
                MsgBox("Get HDisk Info")
            End If
            ' The disk serial is cleared first, so a failing query cannot leave an older value;
            ' the catch stores NONE.
            Try
                m_Variable.strHDSerial = ""
                query = New ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive")
                For Each queryObj As ManagementObject In query.Get()
                    '... incase, one pc is havinf more than one hard disk, then we only need first one.
                    If Convert.ToString(queryObj.Item("SerialNumber")) = String.Empty Then
                        m_Variable.strHDSerial = "NONE"
                        Exit For
                    Else
                        m_Variable.strHDSerial = Convert.ToString(queryObj.Item("SerialNumber"))
                        Exit For
                    End If
                Next
                If IO.File.Exists(m_Variable.G_AplPath & "\Debug.txt") Then
                    MsgBox(m_Variable.strHDSerial)
                End If
            Catch ex As Exception
                m_Variable.strHDSerial = "NONE"
                ModGeneral.ShowErrorMessage(ex)
            End Try

            If IO.File.Exists(m_Variable.G_AplPath & "\Debug.txt") Then
                MsgBox("Get Memory Info")
            End If
            ' Total memory is read from Win32_ComputerSystem as text giving the byte count.
            query = New ManagementObjectSearcher("SELECT * FROM Win32_ComputerSystem")
            For Each mo As ManagementObject In query.Get
                If Convert.ToString(mo.Item("totalphysicalmemory")) = String.Empty Then
                    m_Variable.strTotMemory = "NONE"
                Else
                    m_Variable.strTotMemory = Convert.ToString(mo.Item("totalphysicalmemory"))
                End If
            Next
        Catch e As Exception
            MessageBox.Show(e.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Appends one line to sPathName, prefixed with the local short date, long time and an arrow;
    ''' the StreamWriter opened in append mode creates the file if it is missing. Failures are shown
    ''' in a message box and not rethrown.
    ''' </summary>
    Public Sub ErrorLog(ByVal sPathName As String, ByVal sErrMsg As String)
        Dim FILE_NAME As String
        Try
            FILE_NAME = DateTime.Now.ToShortDateString.ToString() & " " & DateTime.Now.ToLongTimeString.ToString() & " ==> "
            Dim objWriter As New System.IO.StreamWriter(sPathName, True)

            objWriter.WriteLine(FILE_NAME & sErrMsg)
            objWriter.Flush()
            objWriter.Close()
        Catch e As Exception
            MessageBox.Show(e.Message.ToString)
        End Try
    End Sub

End Module
