Option Explicit On
Imports BCLWorkforce
Imports System.Net.NetworkInformation
Imports Microsoft.VisualBasic
Imports System.IO
Imports System.Management
Imports System.Management.ManagementException
Imports System.ServiceProcess
''' <summary>
''' Registration dialog for the product license. The Verify button checks the key against the
''' license database and loads its stored record into the form. The Activate or De-Activate button
''' then calls a stored procedure. The encrypted, "^"-delimited license string it returns is saved
''' to the registry and a license file, and in Server mode also to the company_rules table. The
''' caption of btnAct is the mode switch. Load and btnVerify_Click set it, and btnAct_Click and
''' CheckControl read it.
''' </summary>
Public Class frmRegistration
    Dim objDevice As BCLDevice
    Dim strLic As String
    Dim strDatabaseType As String
    'this local date store on organization detail object 
    Dim dtActivation As Date     'Activation date
    Dim dtValid As Date  'Valid date
    Dim stSurrDt As Date   'Surrender date
    ''' <summary>
    ''' Compared with 1900-01-01 in btnVerify_Click. Only a key with no surrender date and status
    ''' "A" is put into De-Activate mode.
    ''' </summary>
    Dim dtSurrDt As Date  'Surrender date stored here	
    'this local date store on organization detail object 
    Dim strEdition As String
    Dim strSerial As String
    Dim strKey As String
    Dim strOrg As String
    Dim strOrgEmail As String
    Dim strOrgPhone As String
    Dim strOrgAdd1 As String
    Dim strOrgAdd2 As String
    Dim strOrgCountry As String
    Dim strOrgState As String
    Dim strOrgCity As String
    Dim strOrgPin As String
    Dim strContName As String
    Dim strContEmail As String
    Dim strContMobile As String
    Dim strSql As String
    Dim strLicpath As String
    ''' <summary>
    ''' Activation status from field 3 of the decoded registry string (Load), from the server
    ''' "status" column (btnVerify_Click), or from the company_rules string
    ''' (VerifyClientLicActivation). btnExit_Click branches on "D", "A" and empty.
    ''' </summary>
    Dim strActStatus As String
    Dim strValidStatus As String
    ''' <summary>
    ''' Encrypted license string built by ProcessResult. ActivateLicense and DeActivateLicense later
    ''' write it to the database in Server mode.
    ''' </summary>
    Dim strValid As String
    Dim strWinActStatus As String
    Dim strWinValidStatus As String
    Dim strDbVerify As String
    ''' <summary>
    ''' Either "Server" or "Client", taken from the Con_Mode column in btnVerify_Click. "Client"
    ''' adds a check before activation, and "Server" adds the database write after success.
    ''' </summary>
    Dim strConModeStatus As String
    Dim strSerialType As String
    Dim Ds_SerialInfo As DataSet
    Dim strSplitData() As String
    Dim intActCnt As Integer
    ''' <summary>
    ''' Progress dialog created in btnVerify_Click and disposed before any message box is shown.
    ''' </summary>
    Dim df As MyProgress
    ''' <summary>
    ''' Product tag of the entered key. Only "SYW" is accepted by btnVerify_Click.
    ''' </summary>
    Dim strProdTag As String
    ''' <summary>
    ''' Text sent as DbVersion on activation. It holds the SQL Server name and edition, or just the
    ''' database type name for other databases.
    ''' </summary>
    Dim strSqlVersion As String
    Dim strSqlEdition As String
    Dim StrMessage As String
    ''' <summary>
    ''' Checks the required fields in a fixed order and stops at the first one that fails. Exit
    ''' Function leaves the default False, so True is returned only when every check lets execution
    ''' continue. The address and location fields are checked only in activation mode, because
    ''' deactivation needs just the key, the organisation and the contact fields.
    ''' </summary>
    Public Function CheckControl() As Boolean
        ' Makes the error provider icon blink continuously next to the failing control.
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        If Not IsInvalidField(txtKey, ep, "Please enter product key !", "Product key required") Then
            Exit Function
        End If
        If Not IsInvalidField(txtOrg, ep, "Please enter organisation name !", "Organisation name is Required") Then
            Exit Function
        End If
        If btnAct.Text = "&Activate" Then
            If Not IsInvalidField(txtOrgEmail, ep, "Please enter organisation e-mail !", "Organisation e-mail is Required") Then
                Exit Function
            End If
            If Not IsInvalidField(txtOrgPhone, ep, "Please enter organisation phone !", "Organisation phone is Required") Then
                Exit Function
            End If
            If Not IsInvalidField(txtOrgAdd1, ep, "Please enter organisation address !", "Organisation address is Required") Then
                Exit Function
            End If
            If Not IsInvalidField(cboOrgCountry, ep, "Please enter country name !", "Country name is Required") Then
                Exit Function
            End If
            If Not IsInvalidField(cboOrgState, ep, "Please enter state name !", "State name is Required") Then
                Exit Function
            End If
            If Not IsInvalidField(cboOrgCity, ep, "Please enter city name !", "City name is Required") Then
                Exit Function
            End If
            If Not IsInvalidField(txtOrgPin, ep, "Please enter pincode !", "Pincode is Required") Then
                Exit Function
            End If
        End If
        If Not IsInvalidField(txtContPerson, ep, "Please enter contact person name !", "Contact person name is Required") Then
            Exit Function
        End If
        If Not IsInvalidField(txtContEmail, ep, "Please enter contact person e-mail !", "Contact person e-mail is Required") Then
            Exit Function
        End If
        If Not IsInvalidField(txtContMobile, ep, "Please enter contact person mobile !", "Contact person mobile is Required") Then
            Exit Function
        End If
        Return True
    End Function

    ''' <summary>
    ''' Reads the motherboard serial through late-bound WMI (Win32_BaseBoard) and joins all
    ''' instances with ", ". On an exception it shows the message and returns Nothing, the default
    ''' for a String function.
    ''' </summary>
    Private Function SystemSerialNumber() As String

        Try
            Const win32_baseboard As String = "Win32_BaseBoard"
            Const work_tab_winmgmts As String = "WinMgmts:"
            Dim obj As Object, q As Object, serial As String = ""
            obj = GetObject(work_tab_winmgmts)
            For Each q In obj.InstancesOf(win32_baseboard)
                serial &= ", " & q.SerialNumber
            Next
            ' Removes the leading ", " left by the loop. For example, boards "A1" and "B2" build
            ' ", A1, B2", which becomes "A1, B2". No instances leave an empty string.
            If serial.Length > 0 Then serial = serial.Substring(2)
            SystemSerialNumber = serial
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Picks the database type, sets up the form from the registry state, and reads the SQL Server
    ''' version for the activation request. An exception at any step shows its message and stops the
    ''' remaining setup.
    ''' </summary>
    Private Sub frmRegistration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lstSys As List(Of KeyValuePair(Of String, String))
        Dim strPrimaryDisk As Object

        Dim strData() As String
        Try

            'Apply themes on dialog
            Apply_theme(Me, gHeadColor, gBodyColorRepCaller, gGridColor, gTimeMainText, Nothing, Nothing)
            '----------------------------------------------------------------------
            Label10.BackColor = Color.SteelBlue
            Label10.ForeColor = Color.White
            ' The action button stays disabled until btnVerify_Click accepts a key.
            btnAct.Enabled = False
            ' The global flags take precedence over the type passed to the constructor. SQL wins
            ' over Access, and anything else is treated as Oracle.
            If blnSqlServer = True Then
                strDatabaseType = "SQL"
            ElseIf blnAccess = True Then
                strDatabaseType = "ACCESS"
            Else
                strDatabaseType = "ORACLE"
            End If

            strLicpath = G_AplPath

            ' A registry entry means an earlier registration. Its seventh value is an encrypted
            ' "^"-delimited string, or "NA". Field 0 is the product serial and field 3 is the
            ' activation status, in the order ProcessResult writes them.
            If LicRegConfig.CheckRegistry(strRegPathG) = True Then
                lstSys = LicRegConfig.ReadRegistry(strRegPathG)
                strPrimaryDisk = lstSys(6).Value.ToString()
                ' Defaults to a single "NA" element, so the length test below fails and the
                ' previous serial and status are kept.
                strData = New String(0) {"NA"}
                If strPrimaryDisk <> "NA" Then
                    strData = EncDec.DecryptString(strPrimaryDisk).Split(New [Char]() {"^"c})
                End If

                If strData.Length > 1 Then
                    strProdSerial = Convert.ToString(strData(0))
                    strActStatus = Convert.ToString(strData(3))
                End If
                txtSerial.Text = strProdSerial
                ' An active, non-trial license opens in De-Activate mode. Every control is
                ' disabled except the key and the deactivate option.
                If strActStatus = "A" And strProdSerial <> "Trial" Then

                    btnAct.Text = "&De-Activate"
                    txtKey.Text = String.Empty
                    rbtDeact.Enabled = True
                    rbtDeact.Checked = True
                    rbtAct.Enabled = False
                    rbtAct.Checked = False
                    Enable_False(Me)
                    txtKey.Enabled = True
                    gbConMode.Enabled = False
                    rbtServer.Enabled = False
                    rbtClient.Enabled = False
                Else
                    btnAct.Text = "&Activate"
                    txtSerial.Text = String.Empty
                    txtKey.Text = String.Empty
                    rbtDeact.Enabled = False
                    rbtDeact.Checked = False
                    rbtAct.Enabled = True
                    rbtAct.Checked = True
                    Enable_true(Me)
                    txtSerial.Enabled = False
                    txtOrg.Enabled = False
                    gbConMode.Enabled = True
                    rbtServer.Enabled = True
                    rbtClient.Enabled = True
                End If
                ' Shows a mask in place of an empty serial.
                If txtSerial.Text.Trim = "" Then
                    txtSerial.Text = "xxxxxxx-xxxxxxxxx-xxxxx"
                End If
            Else
                ' With no registry entry a network connection is required. Exiting here skips the
                ' version query, so strSqlVersion stays unset.
                If NetworkInterface.GetIsNetworkAvailable = False Then
                    MessageBox.Show("You must be connected to the internet to registration of this software.", "Internet connection not detected", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    MessageBox.Show("Please re-establish connection to the Internet and try again, thank you.")
                    Exit Sub
                End If
                ' Fresh install: disables everything, then re-enables only the serial, the key and
                ' the connection-mode choices.
                Enable_False(Me)
                rbtAct.Enabled = True
                rbtDeact.Enabled = False
                rbtAct.Checked = True
                btnAct.Enabled = False
                txtSerial.Enabled = True
                txtKey.Enabled = True
                gbConMode.Enabled = True
                rbtServer.Enabled = True
                rbtClient.Enabled = True

            End If
            ' In every branch, activation waits for a successful Verify.
            btnAct.Enabled = False
            ' Falls back to the assembly version. The value is sent as AppVersion and used as the
            ' default App_Version in the Verify query.
            If strAppVersion = "" Then
                strAppVersion = My.Application.Info.Version.ToString.Trim
            End If

            'get sql server version
            If strDatabaseType = "SQL" Then

                Ds_SerialInfo = New DataSet()
                strSql = "Declare @ProdVersion nvarchar(50),@Edition nvarchar(50);" _
                         & "SELECT @ProdVersion=substring(cast(SERVERPROPERTY('ProductVersion') as varchar),1,4) " _
                         & "SELECT @Edition=cast(SERVERPROPERTY('Edition') as varchar) " _
                         & "SELECT SqlVersion=" _
                         & "case @ProdVersion " _
                         & "when '10.0' then 'Sql Server 2008' " _
                         & "when '10.5' then 'Sql Server 2008 R2' " _
                         & "when '11.0' then 'Sql Server 2012' " _
                         & "when '12.0' then 'Sql Server 2014' " _
                         & "when '13.0' then 'Sql Server 2016' " _
                         & "when '14.0' then 'Sql Server 2017' " _
                         & "else '' " _
                         & "end+',  '+@Edition;"
                Ds_SerialInfo = ModSql.GetdataSet(strSql, G_ConString, strDatabaseType)
                ' With no row, strSqlVersion keeps its earlier value.
                If Ds_SerialInfo.Tables(0).Rows.Count > 0 Then
                    strSqlVersion = Ds_SerialInfo.Tables(0).Rows(0).Item("SqlVersion").ToString
                End If
            Else

                strSqlVersion = strDatabaseType
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the MAC address of the first IP-enabled adapter reported by WMI, with colons
    ''' removed. For example "00:1A:2B:3C:4D:5E" becomes "001A2B3C4D5E". If no adapter qualifies the
    ''' result is an empty string. On an exception it shows the message and returns Nothing.
    ''' </summary>
    Friend Function GetMACAddress() As String
        Dim mc As ManagementClass
        Dim moc As ManagementObjectCollection
        Dim mo As ManagementObject
        Dim MacAddress As String
        Try
            mc = New ManagementClass("Win32_NetworkAdapterConfiguration")
            moc = mc.GetInstances()
            MacAddress = String.Empty
            For Each mo In moc
                ' Once an address is found, later adapters are skipped, so the first match wins.
                If MacAddress.Equals(String.Empty) Then
                    If CBool(mo("IPEnabled")) Then
                        MacAddress = mo("MacAddress").ToString()
                    End If
                    mo.Dispose()
                End If
                ' Runs on every pass, but removing colons again changes nothing after the first
                ' time.
                MacAddress = MacAddress.Replace(":", String.Empty)
            Next
            GetMACAddress = MacAddress
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try


    End Function
    ''' <summary>
    ''' Reads the volume serial number of a logical drive through WMI. The letter "C" builds the
    ''' path win32_logicaldisk.deviceid="C:", and Get loads its properties. On an exception it shows
    ''' the message and returns Nothing.
    ''' </summary>
    Friend Function GetVolumeSerial(Optional ByVal strDriveLetter As String = "C") As String
        Dim disk As ManagementObject

        Try
            disk = New ManagementObject(String.Format("win32_logicaldisk.deviceid=""{0}:""", strDriveLetter))
            disk.Get()

            GetVolumeSerial = disk("VolumeSerialNumber").ToString
        Catch ex As Exception

            MessageBox.Show(ex.Message.ToString)

        End Try
    End Function

    ''' <summary>
    ''' Status "D" ends the whole application, while an empty status or "A" closes the form and
    ''' returns to the home screen. Any other status leaves the form open. ProcessResult uses its
    ''' own local variable of the same name, so an activation in this session does not change which
    ''' branch runs.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If strActStatus = "D" Then
            System.Windows.Forms.Application.Exit()
        ElseIf strActStatus = String.Empty Then
            Me.Close()
            myStartupForm.MYHome()
        ElseIf strActStatus = "A" Then
            Me.Close()
            myStartupForm.MYHome()
        End If
    End Sub

    ''' <summary>
    ''' Interprets the first row returned by the activate or deactivate call. Status 1 means
    ''' success. It then builds the 16-field "^"-delimited license string, encrypts it into
    ''' strValid, and writes it to the registry and the license file. True is returned only when the
    ''' file save succeeds. A server failure shows the text in column 1, and any exception returns
    ''' False without a message.
    ''' </summary>
    Private Function ProcessResult(ByVal result As DataTable) As Boolean
        Try

            Dim intStatus As Integer
            ' These locals hide the class fields of the same names, so of the values read here
            ' only strValid reaches the rest of the form.
            Dim strActStatus As String = String.Empty
            Dim strValidStatus As String = String.Empty
            Dim dtActivationDt As Date
            Dim dtValidDt As Date
            Dim intValidMachine As Integer
            Dim intValidEmployee As Integer
            Dim strConnectionMode As String
            Dim strOrg As String
            Dim strKey As String
            Dim strReg As String
            Dim strProductSerial As String
            ' The Status text is converted implicitly to Integer. Non-numeric text throws, and the
            ' Catch returns False.
            intStatus = result.Rows(0).Item("Status").ToString

            If intStatus = 1 Then
                ' The ValidFrom and ValidTill texts are converted implicitly to Date, so they must
                ' parse under the current culture.
                dtActivationDt = result.Rows(0).Item("ValidFrom").ToString
                strProductSerial = result.Rows(0).Item("ProductSerial").ToString
                dtValidDt = result.Rows(0).Item("ValidTill").ToString
                strActStatus = result.Rows(0).Item("ActiveStatus").ToString
                strValidStatus = result.Rows(0).Item("ValidStatus").ToString
                intValidMachine = result.Rows(0).Item("ValidMachine").ToString
                intValidEmployee = result.Rows(0).Item("ValidEmployee").ToString
                strConnectionMode = result.Rows(0).Item("ConnectionMode").ToString
                strOrg = result.Rows(0).Item("Organization").ToString
                strKey = "ACTIVE"
                ' Field order: serial, activation date, valid-till with time, active status, valid
                ' status, machines, employees, connection mode, "ACTIVE", system name, OS,
                ' processor, motherboard, disk, memory, organisation. Load reads fields 0 and 3,
                ' and VerifyClientLicActivation reads fields 3 to 6, by these positions.
                strReg = strProductSerial & "^" & dtActivationDt.ToString("yyyy-MM-dd") & "^" & dtValidDt.ToString("yyyy-MM-dd HH:mm:ss") & "^" & strActStatus & "^" & strValidStatus & "^" & intValidMachine & "^" & intValidEmployee & "^" & strConnectionMode & "^" & strKey & "^" & strSysName & "^" & strOSName & "^" & strProcessorSerial & "^" & strMBSerial & "^" & strHDSerial & "^" & strTotMemory & "^" & strOrg
                strValid = EncDec.EncryptData(strReg)
            End If
            'if the registry write and get succesfully then file saved
            'if file save succesfully then show success message other wise show error message
            If intStatus = 1 Then
                'write to registry configuration
                LicRegConfig.WriteRegistry(strRegPathG, strProductSerial, dtActivationDt, dtValidDt, intValidMachine, intValidEmployee, strKey, strValid)
                ' Removes any earlier license file before the new encrypted string is saved.
                If File.Exists(strWindowPath) Then
                    File.Delete(strWindowPath)
                End If
                If IOFunction.SaveEncriptFile(strWindowPath, strValid) = False Then
                    MessageBox.Show("License configuration not applied... Contact system administrator!", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ProcessResult = False
                    Exit Function
                Else
                    ProcessResult = True
                    Exit Function
                End If
            Else
                ' Column 1 of the server row carries the failure text.
                MessageBox.Show("Product Activation Failed : " & result.Rows(0).Item(1).ToString, "Prodcut Activation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ProcessResult = False
            End If

        Catch ex As Exception
            ProcessResult = False
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Sends the form and machine details as a one-row table-valued parameter named "LicenseInfo"
    ''' to udpRegisterLicense over the license connection. ProcessResult stores the result. In
    ''' Server mode the same string is also written to company_rules, and on success the button is
    ''' disabled so the request is not sent twice.
    ''' </summary>
    Sub ActivateLicense()
        Dim spName As String
        Dim pList As List(Of KeyValuePair(Of String, Object))
        Dim dtResult As DataTable
        Try
            ' Runs before the row is filled, which reads the system globals such as strSysName,
            ' strOSName and strMBSerial.
            LicRegConfig.DeviceInformation()

            ' Each name becomes a column of the default String type and is the key used to fill
            ' the row below.
            Dim pColumn() As String = New String() {"KeyNumber", "Organization", "ActivationDate", "Email", "Phone", "Address1", "Address2", "Country", "State", "City", "Pincode", "SysName", "OsName", "OsVersion", "Processor", "MacAddress", "MotherBoard", "HardDisk", "Ram", "ContactPerson", "ContactEmail", "ContactMobile", "AppVersion", "DbType", "DbVersion"}

            Dim Info As DataTable = New DataTable
            For Each s As String In pColumn
                Info.Columns.Add(New DataColumn(s))
            Next
            Dim row As DataRow = Info.NewRow()
            row.Item("KeyNumber") = txtKey.Text.Trim
            row.Item("Organization") = txtOrg.Text.Trim
            ' The activation time is local time in "yyyy-MM-dd HH:mm:ss" form.
            row.Item("ActivationDate") = Date.Now.ToString("yyyy-MM-dd HH:mm:ss")
            ' The organisation e-mail is trimmed and lower-cased, while the contact e-mail is only
            ' trimmed.
            row.Item("Email") = txtOrgEmail.Text.Trim.ToLower
            row.Item("Phone") = txtOrgPhone.Text.Trim
            row.Item("Address1") = txtOrgAdd1.Text.Trim
            row.Item("Address2") = txtOrgAdd2.Text.Trim
            row.Item("Country") = cboOrgCountry.Text.Trim
            row.Item("State") = cboOrgState.Text.Trim
            row.Item("City") = cboOrgCity.Text.Trim
            row.Item("Pincode") = txtOrgPin.Text.Trim
            row.Item("SysName") = strSysName
            row.Item("OsName") = strOSName
            row.Item("OsVersion") = strOSVersion
            row.Item("Processor") = strProcessorSerial
            row.Item("MacAddress") = strMACSerial
            row.Item("MotherBoard") = strMBSerial
            row.Item("HardDisk") = strHDSerial
            row.Item("Ram") = strTotMemory
            row.Item("ContactPerson") = txtContPerson.Text.Trim
            row.Item("ContactEmail") = txtContEmail.Text.Trim
            row.Item("ContactMobile") = txtContMobile.Text.Trim
            row.Item("AppVersion") = strAppVersion
            row.Item("DbType") = strDatabaseType
            row.Item("DbVersion") = strSqlVersion
            Info.Rows.Add(row)

            spName = "udpRegisterLicense"
            pList = New List(Of KeyValuePair(Of String, Object))
            pList.Add(New KeyValuePair(Of String, Object)("LicenseInfo", Info))

            dtResult = BCLCommonMaster.ExecuteCommandWithDataTable(spName, strLicConString, pList)
            If ProcessResult(dtResult) = True Then
                If strConModeStatus = "Server" Then
                    UpdateDatabaseLic(strValid)
                End If
                btnAct.Enabled = False
            End If
            ' Shown on both success and failure. On failure ProcessResult has already shown its
            ' own error, so the user sees two messages.
            StrMessage = dtResult.Rows(0).Item(1).ToString
            MessageBox.Show(StrMessage, "Activation Status", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Calls udpDeactivateLicense with the displayed serial and passes the result through the same
    ''' ProcessResult. The returned row therefore overwrites the registry entry and license file,
    ''' and in Server mode the database string as well.
    ''' </summary>
    Private Sub DeActivateLicense()
        Try
            Ds_SerialInfo = New DataSet
            ' Single quotes are doubled so a quote in the serial stays inside the SQL string
            ' literal.
            strSql = "Exec [udpDeactivateLicense] '" & txtSerial.Text.Trim.Replace("'", "''") & "' "
            Ds_SerialInfo = ModSql.GetdataSet(strSql, strLicConString, "SQL")
            If ProcessResult(Ds_SerialInfo.Tables(0)) = True Then
                If strConModeStatus = "Server" Then
                    UpdateDatabaseLic(strValid)
                End If
                btnAct.Enabled = False
            End If
            StrMessage = Ds_SerialInfo.Tables(0).Rows(0).Item(1).ToString
            MessageBox.Show(StrMessage, "Deactivation Status", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Used only for Client mode before activation. It compares the employee and machine limits of
    ''' the entered key in the license database with fields 5 and 6 of the server's encrypted string
    ''' in company_rules id 1. A deactivated or invalid server license, a missing string or a
    ''' mismatch shows an error and returns False. Exceptions, such as no row for the key, return
    ''' False silently.
    ''' </summary>
    Private Function VerifyClientLicActivation() As Boolean
        Dim strHeader As String
        Dim Ds_Licence As DataSet
        Dim intEmp As Integer
        Dim intDevice As Integer
        Dim strData() As String

        Try
            StrMessage = ""
            strHeader = ""

            Ds_Licence = New DataSet
            ' Missing limits read as 0. Top 1 takes a single record for the key.
            Ds_Licence = GetdataSet("select Top 1 isnull(ValidEmployee,0) Valid_Emp,isnull(ValidMachine,0) Valid_Machine from ProductDetails where KeyNumber='" & strKey.Replace("'", "''") & "' ", strLicConString, "SQL")

            intEmp = Ds_Licence.Tables(0).Rows(0).Item("Valid_Emp").ToString
            intDevice = Ds_Licence.Tables(0).Rows(0).Item("Valid_Machine").ToString

            Ds_Licence = New DataSet
            ' The Access table names the column value_data, while other databases use value.
            If strDatabaseType = "ACCESS" Then
                Ds_Licence = GetdataSet("select value_data from company_rules where id=1", G_ConString, strDatabaseType)
            Else
                Ds_Licence = GetdataSet("select value from company_rules where id=1", G_ConString, strDatabaseType)
            End If

            If Ds_Licence.Tables(0).Rows.Count > 0 Then
                strDbVerify = Ds_Licence.Tables(0).Rows(0).Item(0).ToString

                If strDbVerify <> String.Empty Then
                    ' Decrypts and splits the string at the positions ProcessResult uses. Unlike
                    ' ProcessResult, this writes the class fields strActStatus and strValidStatus
                    ' and the global limits.
                    strDbVerify = EncDec.DecryptString(strDbVerify)
                    strData = strDbVerify.Split(New [Char]() {"^"c})

                    strActStatus = strData(3)

                    strValidStatus = strData(4)

                    intValid_Machine = strData(5)


                    intValid_Emp = strData(6)

                    ' Only the first failing check is reported: status, then employees, then
                    ' machines. For example, status "A", valid "V", equal employees and a server
                    ' machine count of 2 against a key limit of 1 gives the device mismatch
                    ' message.
                    If strActStatus = "D" Or strValidStatus = "I" Then
                        StrMessage = "Sorry could not activate client License because Eduforemost Server licence De-activated or invalid. Please try again.!"
                        strHeader = "Please Activate Eduforemost Server"
                    ElseIf intEmp <> intValid_Emp Then
                        StrMessage = "Sorry could not activate client License because Valid Employee mismatch with server. Please try again.!"
                        strHeader = "Please upgrade Eduforemost Server/Client"
                    ElseIf intDevice <> intValid_Machine Then
                        StrMessage = "Sorry could not activate client License because Valid Device mismatch with server. Please try again.!"
                        strHeader = "Please upgrade Eduforemost Server/Client"
                    End If
                Else
                    StrMessage = "Sorry could not activate client License because Eduforemost Server licence De-activated or invalid. Please try again...!"
                    strHeader = "Please Activate Eduforemost Server"
                End If
            Else
                StrMessage = "Sorry could not activate client License because Eduforemost Server licence De-activated or invalid. Please try again....!"
                strHeader = "Please Activate Eduforemost Server"
            End If
            ' An empty message means every check passed.
            If StrMessage <> "" Then
                MessageBox.Show(StrMessage, strHeader, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the encrypted license string into company_rules id 1 by passing an UPDATE statement
    ''' to BCLDevice.DeleteBackup. The statement is built from the class field strValid, which
    ''' ProcessResult sets, and both callers pass that same value.
    ''' </summary>
    Private Sub UpdateDatabaseLic(ByVal strVal As String)

        Try
            ' Using disposes the BCLDevice after the update, including when the update throws.
            Using obj As New BCLDevice(G_ConString, 0, strDatabaseType)

                If strDatabaseType = "ACCESS" Then
                    obj.DeleteBackup("Update company_rules set value_data='" & strValid.Replace("'", "''") & "' where id=1", strDatabaseType)
                Else
                    obj.DeleteBackup("Update company_rules set value='" & strValid.Replace("'", "''") & "' where id=1", strDatabaseType)

                End If

            End Using

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Validates the fields and checks the network, then activates or deactivates according to the
    ''' button caption. In Client mode, activation runs only after VerifyClientLicActivation
    ''' succeeds.
    ''' </summary>
    Private Sub btnAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAct.Click

        Try
            If CheckControl() = False Then Exit Sub
            If NetworkInterface.GetIsNetworkAvailable = False Then
                MessageBox.Show("You must be connected to the internet to registration of this software.", "Internet connection not detected", MessageBoxButtons.OK, MessageBoxIcon.Error)
                MessageBox.Show("Please re-establish connection to the Internet and try again, thank you.")
                Exit Sub
            End If
            ' The ampersand is part of the caption text, so the comparison must include it.
            If btnAct.Text = "&Activate" Then

                If strConModeStatus = "Client" Then
                    If VerifyClientLicActivation() = False Then
                        Exit Sub
                    End If
                End If
                ActivateLicense()

            ElseIf btnAct.Text = "&De-Activate" Then
                DeActivateLicense()
            End If
        Catch ex As Exception
            df.Dispose()
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Verifies the key in two queries. The first confirms the key is 19 characters, exists, has
    ''' been sold, is active and carries the "SYW" tag. The second loads the full record, fills the
    ''' form, checks that an earlier registration belongs to this machine, and chooses Activate or
    ''' De-Activate mode.
    ''' </summary>
    Private Sub btnVerify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerify.Click
        Dim strDebug As String
        Try
            ' A file named Debug.txt in the startup folder turns on the tracing message boxes
            ' below.
            strDebug = Application.StartupPath() + "\"
            If NetworkInterface.GetIsNetworkAvailable = False Then
                MessageBox.Show("You must be connected to the internet to registration of this software.", "Internet connection not detected", MessageBoxButtons.OK, MessageBoxIcon.Error)
                MessageBox.Show("Please re-establish connection to the Internet and try again, thank you.")
                Exit Sub
            End If
            ' The length test uses the untrimmed text, so surrounding spaces make a key fail.
            If txtKey.Text = String.Empty Or txtKey.Text.Length <> 19 Then
                MessageBox.Show("Invalid Product Key. Please try again...!", "Please enter valid Key", MessageBoxButtons.OK, MessageBoxIcon.Error)
                btnAct.Enabled = False
                txtKey.Focus()
                Exit Sub
            End If
            df = New MyProgress()
            df.show_data("Please Wait ...Validating License")
            Ds_SerialInfo = New DataSet
            strSql = "select a.KeyNumber,a.ProductSerial,b.Tag from ProductDetails a inner join  Products b on a.ProductId=b.ProductId where a.KeyNumber='" & txtKey.Text.Trim.Replace("'", "''") & "' and a.SaleDate<>'1900-01-01' and a.IsActive=1"
            Ds_SerialInfo = GetdataSet(strSql, strLicConString, "SQL")
            ' The progress dialog closes before any result message is shown.
            df.Dispose()
            If Ds_SerialInfo.Tables(0).Rows.Count > 0 Then
                strProdTag = Ds_SerialInfo.Tables(0).Rows(0).Item("Tag").ToString

            Else

                ' With no matching row, the application tag is used instead, but the zero row
                ' count still rejects the key below.
                strProdTag = strAppTag
            End If
            strLicCate = ""
            ' Any tag other than "SYW" is marked with the literal "IVALID", which the next check
            ' compares exactly.
            If strProdTag <> "SYW" Then
                strLicCate = "IVALID"

            End If
            If Ds_SerialInfo.Tables(0).Rows.Count = 0 Or strLicCate = "IVALID" Then
                MessageBox.Show("Invalid Product Key, Not found...!", "Please enter valid Product Key", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            MessageBox.Show("Product Key verified successfully. Congratulations...!", "Valid Product Key", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Locks the key once verified, so the record loaded below matches the key that will be
            ' activated.
            txtKey.Enabled = False
            btnVerify.Enabled = False
            txtOrg.Focus()

            ' The left join returns a row even for a key that was never registered, with defaults:
            ' 1900-01-01 dates, empty text, 1 machine, 500 employees, Server mode, the current
            ' application version, and SQL for both database fields.
            strSql = "select c.Edition,isnull(b.ActivationDate,'1900-01-01') as ActivationDt,isnull(b.ValidDate,'1900-01-01') as ValidDt,isnull(b.SurrenderDate,'1900-01-01') as SurrenderDt,a.ProductSerial,a.KeyNumber,isnull(a.Organization,'') as Organisation," _
                      & "isnull(b.Email,'') as Email,isnull(b.Phone,'') as Phone,isnull(b.Address1,'') as Address1,isnull(b.Address2,'') as Address2,isnull(b.Country,'') as Country,isnull(b.State,'') as State,isnull(b.City,'') as City,isnull(b.Pincode,'') as Pincode," _
                      & "isnull(b.SysName,'') as SysName,isnull(b.OsName,'') as OsName,isnull(b.OsVersion,'') as OsVersion,isnull(b.Processor,'') as Processor,isnull(b.MacAddress,'') as MacAddress,isnull(b.MotherBoard,'') as MotherBoard,isnull(b.HardDisk,'') as HardDisk,isnull(b.Ram,'') as Ram," _
                      & "isnull(b.ContactPerson,'') as ContPerson,isnull(b.ContactEmail,'') as ContEmail,isnull(b.ContactMobile,'') as ContMobile,a.status,isnull(a.valid,'V') as valid,isnull(a.Saledate,'1900-01-01') as Saledate,isnull(a.ValidMachine,1) as Valid_Machine," _
                      & "isnull(a.ValidEmployee,500) as Valid_Emp,isnull(a.ConnectionMode,'Server') as Con_Mode,isnull(b.AppVersion,'" & strAppVersion & "') as App_Version, " _
                      & "isnull(b.DbType,'SQL') as Db_Type,isnull(b.DbVersion,'SQL') as DbVersion from ProductDetails a Left outer join TranRegistrationDetail b on a.ProductDetailId=b.ProductDetailId inner join  Products c on a.ProductId=c.ProductId where a.KeyNumber='" & txtKey.Text.Trim.Replace("'", "''") & "' "

            Ds_SerialInfo = New DataSet
            Ds_SerialInfo = GetdataSet(strSql, strLicConString, "SQL")
            If File.Exists(strDebug + "Debug.txt") Then MsgBox("Before Ds") ' For debugging
            If Ds_SerialInfo Is Nothing Then
                df.Dispose()
                Exit Sub
            Else
                ' Continues only when the key returned at least one row.
                If (Ds_SerialInfo.Tables(0).Rows.Count - 1) >= 0 Then
                    'enable form field
                    If Ds_SerialInfo.Tables(0).Rows(0).Item("Saledate") = "01/01/1900" Then
                        df.Dispose()

                        btnAct.Enabled = False
                        MessageBox.Show("License validity period is expired...!", "Please contact support team", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    If File.Exists(strDebug + "Debug.txt") Then MsgBox("Enable True") ' For debugging
                    ' Enables every field except the serial, which only the server supplies.
                    Enable_true(Me)

                    txtSerial.Enabled = False
                    'get all edition detail 
                    strEdition = Ds_SerialInfo.Tables(0).Rows(0).Item("Edition")

                    'read latest registration detail from server 
                    dtActivation = Ds_SerialInfo.Tables(0).Rows(0).Item("ActivationDt")
                    dtValid = Ds_SerialInfo.Tables(0).Rows(0).Item("ValidDt")
                    dtSurrDt = Ds_SerialInfo.Tables(0).Rows(0).Item("SurrenderDt")
                    strSerial = Ds_SerialInfo.Tables(0).Rows(0).Item("ProductSerial")
                    strKey = Ds_SerialInfo.Tables(0).Rows(0).Item("KeyNumber")
                    strOrg = Ds_SerialInfo.Tables(0).Rows(0).Item("Organisation")
                    strOrgEmail = Ds_SerialInfo.Tables(0).Rows(0).Item("Email")
                    strOrgPhone = Ds_SerialInfo.Tables(0).Rows(0).Item("Phone")
                    strOrgAdd1 = Ds_SerialInfo.Tables(0).Rows(0).Item("Address1")
                    strOrgAdd2 = Ds_SerialInfo.Tables(0).Rows(0).Item("Address2")
                    strOrgCountry = Ds_SerialInfo.Tables(0).Rows(0).Item("Country")
                    strOrgState = Ds_SerialInfo.Tables(0).Rows(0).Item("State")
                    strOrgCity = Ds_SerialInfo.Tables(0).Rows(0).Item("City")
                    strOrgPin = Ds_SerialInfo.Tables(0).Rows(0).Item("Pincode")

                    ' These globals now hold the hardware stored for the earlier registration,
                    ' which the comparison below checks against the current machine.
                    strSysName = Ds_SerialInfo.Tables(0).Rows(0).Item("SysName")
                    strOSName = Ds_SerialInfo.Tables(0).Rows(0).Item("OsName")
                    strOSVersion = Ds_SerialInfo.Tables(0).Rows(0).Item("OsVersion")
                    strProcessorSerial = Ds_SerialInfo.Tables(0).Rows(0).Item("Processor")
                    strMACSerial = Ds_SerialInfo.Tables(0).Rows(0).Item("MacAddress")
                    strMBSerial = Ds_SerialInfo.Tables(0).Rows(0).Item("MotherBoard")
                    strHDSerial = Ds_SerialInfo.Tables(0).Rows(0).Item("HardDisk")
                    strTotMemory = Ds_SerialInfo.Tables(0).Rows(0).Item("Ram")

                    strContName = Ds_SerialInfo.Tables(0).Rows(0).Item("ContPerson")
                    strContEmail = Ds_SerialInfo.Tables(0).Rows(0).Item("ContEmail")
                    strContMobile = Ds_SerialInfo.Tables(0).Rows(0).Item("ContMobile")
                    strActStatus = Ds_SerialInfo.Tables(0).Rows(0).Item("status")
                    strValidStatus = Ds_SerialInfo.Tables(0).Rows(0).Item("valid")

                    ' These are the global limits, which also feed VerifyClientLicActivation's
                    ' comparison.
                    intValid_Machine = Ds_SerialInfo.Tables(0).Rows(0).Item("Valid_Machine")
                    intValid_Emp = Ds_SerialInfo.Tables(0).Rows(0).Item("Valid_Emp")
                    strConModeStatus = Ds_SerialInfo.Tables(0).Rows(0).Item("Con_Mode")

                    ' The radio buttons mirror the connection mode stored for the key.
                    If strConModeStatus = "Server" Then
                        rbtServer.Checked = True
                        rbtClient.Checked = False
                    Else
                        rbtServer.Checked = False
                        rbtClient.Checked = True
                    End If

                    If File.Exists(strDebug + "Debug.txt") Then MsgBox("Before Lic Act status") ' For debugging
                    ' A non-empty serial means the key has a registration, so its stored details
                    ' are shown.
                    If strSerial.Length > 0 Then
                        'If activation status is D Then no generate the error 
                        If strActStatus <> "D" Then
                            If LicRegConfig.CompareSystemInformation(strSysName, strOSName, strProcessorSerial, strMBSerial, strHDSerial, strTotMemory) = False Then
                                MessageBox.Show("This license aready activated, Please deactivate from previous system", "Contact with support team", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                txtKey.Enabled = True
                                btnVerify.Enabled = True
                                Exit Sub
                            End If
                        End If
                        txtSerial.Text = strSerial
                        txtKey.Text = strKey
                        txtOrg.Text = strOrg
                        txtOrgEmail.Text = strOrgEmail
                        txtOrgPhone.Text = strOrgPhone
                        txtOrgAdd1.Text = strOrgAdd1
                        txtOrgAdd2.Text = strOrgAdd2
                        cboOrgCountry.Text = strOrgCountry
                        cboOrgState.Text = strOrgState
                        cboOrgCity.Text = strOrgCity
                        txtOrgPin.Text = strOrgPin
                        txtContPerson.Text = strContName
                        txtContEmail.Text = strContEmail
                        txtContMobile.Text = strContMobile
                    End If
                    ' No surrender date together with status "A" gives De-Activate mode, and every
                    ' other combination gives Activate mode. For example, "A" with 1900-01-01
                    ' allows deactivation, while "D" allows reactivation. Both paths enable the
                    ' button.
                    If (Date.Compare(dtSurrDt, "01/01/1900") = 0) And (strActStatus = "A") Then
                        txtOrg.Enabled = False
                        rbtDeact.Enabled = True
                        rbtDeact.Checked = True
                        rbtAct.Checked = False
                        rbtAct.Enabled = False
                        btnAct.Enabled = True
                        btnAct.Text = "&De-Activate"
                    Else
                        rbtDeact.Checked = False
                        rbtDeact.Enabled = False
                        rbtAct.Enabled = True
                        rbtAct.Checked = True
                        btnAct.Enabled = True
                        btnAct.Text = "&Activate"
                    End If
                End If

            End If
            ' Shows a mask in place of an empty serial.
            If txtSerial.Text.Trim = "" Then
                txtSerial.Text = "xxxxxxx-xxxxxxxxx-xxxxx"
            End If
            df.Dispose()
        Catch ex As Exception
            df.Dispose()
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the database type before the designer code runs. Load later replaces it using the
    ''' global flags.
    ''' </summary>
    Public Sub New(Optional ByVal strDbType As String = "SQL")

        ' This call is required by the Windows Form Designer.
        strDatabaseType = strDbType
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Opens frmQueryLogin modally with "RENEW_TRIAL" to request a trial renewal. Errors are shown
    ''' through ShowErrorMessage.
    ''' </summary>
    Private Sub btnGetTrial_Click(sender As System.Object, e As System.EventArgs) Handles btnGetTrial.Click

        Try
            Dim obj As New frmQueryLogin("RENEW_TRIAL")
            obj.ShowDialog()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


End Class
