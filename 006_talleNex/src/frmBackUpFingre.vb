' Lists the biometric devices held in the device master table and runs one operation at a time
' over the rows the user has ticked. The operations are: backing up enrolled users, templates,
' cards and faces into temporary tables; writing a company name; setting device clocks; refreshing
' stored serial numbers; and clearing attendance logs. Each handler copies the grid's filtered
' DefaultView, skips unticked rows and rows whose status is not ONLINE, and branches on the BIndex
' column to a connect, act and disconnect sequence for that device family. Outcomes colour the
' dgvDev rows, and failed devices are copied into DtBackupFailedDevice for the second grid.
' Per-device settings live in class-level fields that every iteration overwrites, and the
' constructor's database type picks the "SQL" or "ACCESS" statement variants.
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.PowerPacks
Imports talleNex.sbxpc
Public Class frmBackUpFingre
    Private strSplitData() As String
    Dim Dt_Grid As DataTable
    Dim Ds_GridRec As DataSet
    ''' <summary>
    ''' Filled once by Fill_grid. Its first table backs dgvDev, and every operation reads ticked
    ''' rows from that table's DefaultView. So the search RowFilter also limits which devices an
    ''' operation touches.
    ''' </summary>
    Dim Ds_Device As DataSet
    Dim Ds_Emp As DataSet
    Dim imgListStst As New ImageList
    ''' <summary>
    ''' Shared by all operations but rebuilt with a different schema by each one. CreateTable builds
    ''' it for backup, company name and clock setting, CreateTblDevSno for the serial update, and
    ''' Grid_DataTable for log clearing. Code that reads it must match whichever builder ran last.
    ''' </summary>
    Dim dbEnrollTble As DataTable
    Dim mytimer As Timer
    Dim myactionStatus As Boolean
    ''' <summary>
    ''' Set only in the constructor. It is compared upper-cased against "SQL" and "ACCESS" to choose
    ''' statements. Any other value follows the Else branches where they exist and issues nothing
    ''' where they do not.
    ''' </summary>
    Private strDatatbaseType As String
    Dim strEmpCode As String
    Dim strEmpCard As String
    Dim strEmpName As String
    Dim strEmpBranch As String
    Dim strEmpDept As String
    Dim strEmpDesig As String
    ''' <summary>
    ''' These per-device fields are overwritten for each ticked row before its Connect_ call. A
    ''' value from the previous device therefore stays in place until the next ticked row replaces
    ''' it.
    ''' </summary>
    Dim strDevCategory As String
    Dim strDevCode As String
    Dim strDevSortNm As String
    Dim strDevNm As String
    Dim strDevLocation As String
    Dim strDevDirection As String
    Dim strDevCate As String
    Dim strConnType As String
    Dim strIpAddress As String
    Dim strDevVerifyMod As String
    Dim strCompNm As String
    Dim strProduct As String
    Dim strCommunication As String
    Dim strDevStatus As String
    Dim strBrand As String
    Dim strUniqueId As String
    Dim intPortNum As Integer
    Dim intCommPort As Integer
    Dim intbaudRate As Integer
    Dim IntCompId As Integer
    Dim intDevId As Integer
    Dim vCurCelId As Integer
    Dim m_intErrorCode As Integer
    Dim intDevLocation As Integer
    Dim intCheck As Integer
    ''' <summary>
    ''' Chooses the device-family branch in every loop: 1 through 7, with each handler supporting a
    ''' different subset.
    ''' </summary>
    Dim intBindex As Integer
    Dim intIsCloud As Integer
    Dim strCompanyName As String
    Dim strCardNo As String
    Dim strFieldNm As String
    ''' <summary>
    ''' Replaced in Fill_grid by a Clone of Master_info, which has the same columns and no rows.
    ''' Failed devices are added through ItemArray copies of view rows, which relies on the column
    ''' order matching. Each operation clears it first, so it only ever holds the last run's
    ''' failures.
    ''' </summary>
    Dim DtBackupFailedDevice As New DataTable
    ''' <summary>
    ''' Holds the progress window created by ShowWorking; HideWorking disposes whichever instance
    ''' was created last.
    ''' </summary>
    Dim objShow As MyProgress
    ''' <summary>
    ''' Stays Nothing unless a face backup ran in the current backup run; the bulk insert of face
    ''' rows is skipped while it is Nothing.
    ''' </summary>
    Dim dbFaceEnrollTble As DataTable
    ''' <summary>
    ''' Declared Long so that it can hold 4294967295, which the BIndex 5 paths substitute for a zero
    ''' password and which is larger than Integer.MaxValue (2147483647).
    ''' </summary>
    Dim intPassword As Long
    Dim intAttCount As Long
    Dim blnDevSr As Boolean
    Dim vRet As Boolean
    ''' <summary>
    ''' Only btn_ClearLog_Click uses this field. btn_UpdateSNO_Click, cmdbackup_Click and
    ''' SetCompanyName declare a local of the same name that hides it.
    ''' </summary>
    Dim blnIsConnected As Boolean
    Dim strDevSerial As String
    Dim strDevSrGot As String
    ''' <summary>
    ''' Clears the status label, applies the global theme colours, then loads the device grid; any
    ''' exception is shown as a message box and the form still opens.
    ''' </summary>
    Private Sub frmDownload_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Color As Color
        Try
            lblStatus.Text = ""
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Color, gGridRowColor, gGridRowAltColor)
            Fill_grid()
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The result comes only from whether the host answers a ping; no port is contacted, and
    ''' hostname may be a name or an address.
    ''' </summary>
    Public Function CheckPortOpen1(ByVal hostname As String) As Boolean
        If My.Computer.Network.Ping(hostname) Then
            CheckPortOpen1 = True
        Else
            CheckPortOpen1 = False
        End If
    End Function
    ''' <summary>
    ''' Loads the device list through BCLCommonMaster.GetMaster and binds it to dgvDev. It also
    ''' resets DtBackupFailedDevice to an empty table with the same columns, so the failed list can
    ''' receive row copies later.
    ''' </summary>
    Private Sub Fill_grid()
        Try
            Ds_Device = New DataSet
            Using obj As New BCLWorkforce.BCLCommonMaster(G_ConString, "FRMBACKUPFINGRE", strDatatbaseType, 1)
                Ds_Device = obj.GetMaster(0, strDatatbaseType)
                DtBackupFailedDevice = Ds_Device.Tables("Master_info").Clone()
            End Using
            ' Clearing the binding first means the grid takes the newly loaded table rather than
            ' keeping settings tied to an earlier DataSource.
            dgvDev.DataSource = Nothing
            dgvDev.DataSource = Ds_Device.Tables(0)
            dgvDev.GridDateFormat = "dd/MM/yyyy"
            ' The tick column. Every operation selects rows with "chk = 1", so a ticked row must
            ' hold a value that compares equal to 1.
            dgvDev.CreateCheckBox("chk", "", 40, False, True, False, False)
            dgvDev.CreateTextBox("Dev_Id", "Dev Id", 120, True, False)
            dgvDev.CreateTextBox("Dev_Code", "Dev Code", 120, True, True)
            dgvDev.CreateTextBox("Dev_Name", "Device Name", 150, True, True)
            dgvDev.CreateTextBox("Dev_SortName", "Short Name", 105, True, True)
            dgvDev.CreateTextBox("Dev_Location", "Location", 150, True, True)
            dgvDev.CreateTextBox("Brand", "Brand", 150, True, True)
            dgvDev.CreateTextBox("Dev_Type", "Category", 100, True, True)
            dgvDev.CreateTextBox("Product", "Model", 100, True, True)
            dgvDev.CreateTextBox("Dev_Direction", "Direction", 80, True, True)
            dgvDev.CreateTextBox("Dev_ConType", "Connection Type", 130, True, True)
            dgvDev.CreateTextBox("Dev_Ip", "IP Address", 110, True, True)
            dgvDev.CreateTextBox("Dev_PortNum", "Port Number", 120, True, True)
            dgvDev.CreateTextBox("Dev_Pwd", "Password", 80, True, False)
            dgvDev.CreateTextBox("Dev_ComPort", "ComPort", 80, True, True)
            dgvDev.CreateTextBox("Dev_BaudRate", "Baud Rate", 100, True, True)
            dgvDev.CreateTextBox("Dev_LastLogDown", "Dev_LastLogDown", 80, True, False)
            dgvDev.CreateTextBox("Dev_WorkingStat", "Status", 80, True, True)
            dgvDev.CreateTextBox("Branch_id", "Branch_id", 80, True, False)
            dgvDev.CreateTextBox("server_ip", "server_ip", 0, True, False)
            dgvDev.CreateTextBox("UniqueId", "Unique Id", 100, True, True)
            dgvDev.CreateTextBox("BIndex", "BIndex", 100, True, False)
            dgvDev.CreateTextBox("IsCloud", "IsCloud", 100, False, False)
            dgvDev.CreateTextBox("Dev_Sno", "Dev_Sno", 100, False, False)
            dgvDev.DefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Regular)
            ' The header height can only be set while resizing is enabled; switching to
            ' DisableResizing afterwards fixes it at 25 so the user cannot drag it.
            dgvDev.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            dgvDev.ColumnHeadersHeight = 25
            dgvDev.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            ' Freezing keeps the tick column visible while the many device columns scroll
            ' horizontally.
            dgvDev.Columns("chk").Frozen = True
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Rebinds the failed-device table to the second grid after an operation finishes and
    ''' re-declares its columns on every call, so the grid always shows exactly the rows gathered in
    ''' the last run.
    ''' </summary>
    Private Sub Fill_grid_back_Failed()
        Try
            dgvBackupFailedDevice.DataSource = Nothing
            dgvBackupFailedDevice.DataSource = DtBackupFailedDevice
            dgvBackupFailedDevice.GridDateFormat = "dd/MM/yyyy"
            dgvBackupFailedDevice.CreateCheckBox("chk", "", 40, False, False, False, False)
            dgvBackupFailedDevice.CreateTextBox("Dev_Id", "Dev Id", 120, True, False)
            dgvBackupFailedDevice.CreateTextBox("Dev_Code", "Dev Code", 100, True, True)
            dgvBackupFailedDevice.CreateTextBox("Dev_Name", "Device Name", 150, True, True)
            dgvBackupFailedDevice.CreateTextBox("Dev_SortName", "Short Name", 100, True, True)
            dgvBackupFailedDevice.CreateTextBox("Dev_Location", "Location", 150, True, True)
            dgvBackupFailedDevice.CreateTextBox("Brand", "Brand", 150, True, True)
            dgvBackupFailedDevice.CreateTextBox("Dev_Type", "Category", 100, True, True)
            dgvBackupFailedDevice.CreateTextBox("Product", "Model", 100, True, True)
            dgvBackupFailedDevice.CreateTextBox("Dev_ConType", "Connection Type", 130, True, True)
            dgvBackupFailedDevice.CreateTextBox("Dev_Ip", "IP Address", 110, True, True)
            dgvBackupFailedDevice.CreateTextBox("Dev_PortNum", "Port Number", 120, True, True)
            dgvBackupFailedDevice.CreateTextBox("Dev_Pwd", "Password", 80, True, False)
            dgvBackupFailedDevice.CreateTextBox("Dev_ComPort", "ComPort", 80, True, True)
            dgvBackupFailedDevice.CreateTextBox("Dev_BaudRate", "Baud Rate", 100, True, True)
            dgvBackupFailedDevice.CreateTextBox("Dev_LastLogDown", "Dev_LastLogDown", 80, True, False)
            dgvBackupFailedDevice.CreateTextBox("Dev_WorkingStat", "Status", 80, True, True)
            dgvBackupFailedDevice.CreateTextBox("server_ip", "server_ip", 80, True, False)
            dgvBackupFailedDevice.CreateTextBox("UniqueId", "Unique Id", 100, True, True)
            dgvBackupFailedDevice.CreateTextBox("BIndex", "BIndex", 100, True, False)
            dgvBackupFailedDevice.CreateTextBox("IsCloud", "IsCloud", 100, False, False)
            dgvBackupFailedDevice.CreateTextBox("Dev_Sno", "Dev_Sno", 100, False, False)
            dgvBackupFailedDevice.DefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Regular)
            dgvBackupFailedDevice.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            dgvBackupFailedDevice.ColumnHeadersHeight = 25
            dgvBackupFailedDevice.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing

            dgvBackupFailedDevice.Columns("chk").Frozen = True
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Each call replaces Ds_GridRec with a new DataSet holding one empty Emp_Punch table, so
    ''' earlier punch rows are dropped rather than appended to.
    ''' </summary>
    Private Sub Grid_Dataset()
        'In this procedure the Record Grid is created
        'This wiil mainly display the attendance record along with the date
        Try
            Ds_GridRec = New DataSet
            Dim Dt_EmpPunch As New DataTable("Emp_Punch")
            With Dt_EmpPunch
                .Columns.Add("Employee_Code", Type.GetType("System.String"))
                .Columns.Add("Card_No", Type.GetType("System.String"))
                .Columns.Add("Employee_Name", Type.GetType("System.String"))
                .Columns.Add("Branch", Type.GetType("System.String"))
                .Columns.Add("Department", Type.GetType("System.String"))
                .Columns.Add("Designation", Type.GetType("System.String"))
                .Columns.Add("Punch_Time", Type.GetType("System.DateTime"))
            End With
            Ds_GridRec.Tables.Add(Dt_EmpPunch)
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' All SBXPCDLL connections are closed before the process exits, so no device session is left
    ''' open by this form.
    ''' </summary>
    Private Sub btn_Exit_Click(sender As Object, e As EventArgs)
        SBXPCDLL.DisconnectAll()
        Application.Exit()
    End Sub
    ''' <summary>
    ''' Reads the serial number of each ticked, ONLINE BIndex 1 device and collects those that
    ''' differ from the stored Dev_sno. It then writes them to Device_info and tbl_fkdevice_status
    ''' through a temporary table. Ticked rows of every other BIndex are passed over without
    ''' connecting.
    ''' </summary>
    Private Sub btn_UpdateSNO_Click(sender As Object, e As EventArgs) Handles btn_UpdateSNO.Click
        Dim blnIsConnected As Boolean = True
        Dim strSqlQry As String
        lblStatus.Text = ""
        lblStatus.Refresh()
        Dim tmpDelTbl As String
        Try
            Btn_Status(False)
            ' The failed list is cleared even though this handler never adds to it, so after a
            ' serial update the second grid keeps no earlier failures once it is next rebound.
            DtBackupFailedDevice.Rows.Clear()
            ' Accepts pending row changes on the device table before the view is copied, so the
            ' copy sees the current tick values as unchanged rows.
            Ds_Device.Tables(0).AcceptChanges()
            Dim dt_Temp0 As DataTable
            dt_Temp0 = New DataTable
            ' DefaultView.ToTable copies only rows passing the current RowFilter, in the view's
            ' sort order. Because dgvDev is bound to the same view, row i of this copy is expected
            ' to be row i of dgvDev, which the row colouring below relies on.
            dt_Temp0 = Ds_Device.Tables(0).DefaultView.ToTable.Copy
            ' Used only to refuse an empty selection; the loop below walks every copied row and
            ' re-tests the tick itself.
            Dim rowsArr0() As DataRow = dt_Temp0.Select("chk = 1", "")
            If rowsArr0.Length = 0 Then
                MsgBox("Please select at least one device for backup")
                Btn_Status(True)
                Exit Sub
            End If
            ShowWorking()

            Dim intDevSer As String
            Dim drEnroll As DataRow
            ' Builds dbEnrollTble with two columns; Device_Id receives the device code, not
            ' Dev_Id.
            CreateTblDevSno()
            dbEnrollTble.Clear()
            Dim i As Integer
            Dim dt_Temp As DataTable
            dt_Temp = dt_Temp0.Copy
            If dt_Temp.Rows.Count = 0 Then
                Exit Sub
            End If
            MyProgress.Visible = True
            ' Maximum is one more than the row count because Value starts at 1. For example, 3
            ' rows give Maximum 4, and each row that reaches AA adds 1.
            MyProgress.Maximum = dt_Temp.Rows.Count + 1
            MyProgress.Value = 1
            lblStatus.Text = ""
            For i = 0 To dt_Temp.Rows.Count - 1
                ' A DBNull tick counts as 0, so rows never ticked are skipped like unticked ones.
                intCheck = IIf(IsDBNull(dt_Temp.Rows(i)("chk")) = True, 0, dt_Temp.Rows(i)("chk"))
                If intCheck = 1 Then
                    strBrand = Trim(dt_Temp.Rows(i)("Brand").ToString)
                    strDevCategory = Trim(dt_Temp.Rows(i)("Dev_Type").ToString)
                    strProduct = Trim(dt_Temp.Rows(i)("Product").ToString)
                    intBindex = dt_Temp.Rows(i)("BIndex")
                    intIsCloud = dt_Temp.Rows(i)("IsCloud")
                    intDevId = Trim(dt_Temp.Rows(i)("Dev_Id").ToString)
                    strDevCode = Trim(dt_Temp.Rows(i)("Dev_Code").ToString)
                    strDevLocation = Trim(dt_Temp.Rows(i)("Dev_Location").ToString)
                    intDevLocation = Trim(dt_Temp.Rows(i)("Branch_id").ToString)
                    strDevDirection = Trim(dt_Temp.Rows(i)("Dev_Direction").ToString)
                    strCommunication = Trim(dt_Temp.Rows(i)("Dev_ConType").ToString)
                    strIpAddress = Trim(dt_Temp.Rows(i)("Dev_Ip").ToString)
                    intPortNum = dt_Temp.Rows(i)("Dev_PortNum")
                    intPassword = dt_Temp.Rows(i)("Dev_Pwd")
                    intCommPort = dt_Temp.Rows(i)("Dev_ComPort")
                    intbaudRate = dt_Temp.Rows(i)("Dev_BaudRate")
                    strDevStatus = dt_Temp.Rows(i)("Dev_WorkingStat").ToString
                    strUniqueId = dt_Temp.Rows(i)("UniqueId").ToString
                    strDevSrGot = dt_Temp.Rows(i)("Dev_sno").ToString
                    lblStatus.Text = "Working For Device ID : " & strDevCode & ",  Location : " & strDevLocation & " , with IP Address : " & strIpAddress
                    lblStatus.Refresh()
                    If strDevStatus.ToUpper = "ONLINE" Then
                        If intBindex = 1 Then
                            Dim strDevCd1 As String
                            ' Cloud devices connect by their UniqueId instead of Dev_Code; every
                            ' BIndex 1 path in this form makes the same choice.
                            If intIsCloud = 1 Then
                                strDevCd1 = strUniqueId
                            Else
                                strDevCd1 = strDevCode
                            End If
                            ' These two SBXPCDLL calls come immediately before every
                            ' Connect_SecurEye in this form.
                            SBXPCDLL.DotNET()
                            SBXPCDLL._DisableTranseiveCallback()
                            Dim vRetVal As Boolean = Connect_SecurEye(strDevCd1, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)
                            If vRetVal = False Then
                                blnIsConnected = False
                                lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                                lblStatus.Refresh()
                                dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                dgvDev.Refresh()
                                Continue For
                            ElseIf vRetVal = True Then
                                ' The serial is read while connected and the session is closed
                                ' right after, before the comparison, so no device stays connected
                                ' while the table is updated.
                                strDevSerial = GetSerialNo_SmackBio()
                                SBXPCDLL.Disconnect(intDeviceCode)
                                ' A row is added only when the device reports something other than
                                ' the stored value. For example, stored "" and reported "A1B2"
                                ' adds a row, while equal values add none, and the row is still
                                ' coloured green.
                                If strDevSrGot <> strDevSerial Then
                                    drEnroll = dbEnrollTble.NewRow
                                    drEnroll("device_id") = strDevCode
                                    drEnroll("dev_sno") = strDevSerial
                                    dbEnrollTble.Rows.Add(drEnroll)
                                    dbEnrollTble.AcceptChanges()
                                End If
                                dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Green
                                dgvDev.Refresh()
                            Else
                                GoTo AA
                            End If
                        ElseIf intBindex = 6 Then
                            Continue For
                        ElseIf intBindex = 5 Then
                            Continue For
                        ElseIf intBindex = 4 Then
                            Continue For
                        ElseIf intBindex = 2 Then
                            Continue For
                        ElseIf intBindex = 3 Then
                            Continue For
                        Else
                        End If
                    End If
                Else
                    GoTo AA
                End If
' Reached by unticked rows and by ticked rows that fall out of the branches above; each arrival
' advances the progress bar by one.
AA:
                Me.MyProgress.Value = Me.MyProgress.Value + 1
            Next
            ' When no serial differs, no temporary table is created and the database is not
            ' touched.
            If dbEnrollTble.Rows.Count > 0 Then
                Using objc As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatatbaseType)
                    If strDatatbaseType.ToUpper() = "SQL" Then
                        tmpDelTbl = "tmp_devsno"
                        ' SELECT INTO fails if the target exists, so the table is dropped first.
                        ' The false predicate 1=2 copies the two columns' definitions into a new,
                        ' empty table.
                        strSqlQry = "if exists (select * from sysobjects where name='" & tmpDelTbl & "') " & _
                                    "begin " & _
                                    "drop table " & tmpDelTbl & " end " &
                                    "select dev_code,dev_sno into " & tmpDelTbl & " from device_info where 1=2"
                        objc.DeleteBackup(strSqlQry, strDatatbaseType)
                    ElseIf strDatatbaseType.ToUpper() = "ACCESS" Then
                        ' On Access a freshly generated name is used for each run, and Drop_Table
                        ' runs on it before the SELECT INTO; the Access updates below join on that
                        ' same name.
                        tmpDelTbl = Create_RandomTableName()
                        Drop_Table(tmpDelTbl, strDatatbaseType)
                        objc.DeleteBackup("select dev_code,dev_sno into " & tmpDelTbl & " from device_info where 1=2", strDatatbaseType)
                    End If
                End Using
                Using objc As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatatbaseType)
                    ' Loads the collected rows into the temporary table. Any return above zero is
                    ' taken as success; zero or less reports failure and skips both updates.
                    Dim iVal As Integer = objc.BulkRecordInsert(dbEnrollTble, tmpDelTbl, strDatatbaseType)
                    If iVal > 0 Then
                        Using objc1 As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatatbaseType)
                            If strDatatbaseType.ToUpper() = "SQL" Then
                                ' Both statements join on the device code. The second names
                                ' tmp_devsno directly, which is the value tmpDelTbl holds on this
                                ' SQL branch, so the two must be changed together.
                                strSqlQry = "update Device_info set dev_sno=a.dev_sno from " & tmpDelTbl & " a inner join Device_info b on " &
                                            "a.dev_code=b.Dev_Code;update tbl_fkdevice_status set dev_sno=a.dev_sno from tmp_devsno a inner join tbl_fkdevice_status b on a.dev_code=b.device_id"
                                objc1.ExecuteProcedure(strSqlQry, strDatatbaseType)
                            ElseIf strDatatbaseType.ToUpper() = "ACCESS" Then
                                Dim alParamTraps As ArrayList
                                alParamTraps = New ArrayList
                                ' The two Access updates are handed to Insert_Multiple_Tran
                                ' together as one list, in the same order as the SQL statements.
                                alParamTraps.Add("update Device_info a inner join " & tmpDelTbl & " b ON a.dev_code=b.Dev_Code set a.dev_sno=b.dev_sno")
                                alParamTraps.Add("update tbl_fkdevice_status a inner join " & tmpDelTbl & " b ON a.device_id=b.dev_code set a.dev_sno=b.dev_sno")
                                Insert_Multiple_Tran(G_ConString, alParamTraps, "ACCESS")
                            End If
                        End Using
                        lblStatus.Text = "Device serial no updated successfully"
                        lblStatus.Refresh()
                    Else
                        lblStatus.Text = "Sorry, Update serial no failed"
                        lblStatus.Refresh()
                    End If
                End Using
            Else
                lblStatus.Text = "No valid device found to update serial number"
                lblStatus.Refresh()
            End If
            ' Normal completion hides the progress window and re-enables the buttons; the Catch
            ' below does the same, except for hiding MyProgress.
            HideWorking()
            MyProgress.Visible = False
            Btn_Status(True)
        Catch ex As Exception
            HideWorking()
            ShowErrorMessage(ex)
            Btn_Status(True)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the two-column table used only by the serial-number update; errors are reported and
    ''' leave dbEnrollTble as it was.
    ''' </summary>
    Private Sub CreateTblDevSno()
        Try
            dbEnrollTble = New DataTable
            With dbEnrollTble
                .Columns.Add("Device_Id", GetType(String))
                .Columns.Add("dev_sno", GetType(String))
            End With
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' When the user minimises the form it is hidden as well, so it leaves the screen until
    ''' something shows it again.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As Object, _
ByVal e As System.EventArgs) Handles Me.Resize
        Try
            If Me.WindowState = FormWindowState.Minimized Then

                Me.WindowState = FormWindowState.Minimized
                Me.Hide()


            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The form is closed before MYHome runs, so nothing after Close may touch this form's
    ''' controls.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            Me.Close()
            myStartupForm.MYHome()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#Region "Download Fingers in temp table"
    ''' <summary>
    ''' Sets the tick on every row currently in dgvDev. Rows hidden by the search filter are not in
    ''' the grid and keep their old tick.
    ''' </summary>
    Private Sub chkAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkAll.CheckedChanged
        Try
            For Each row As DataGridViewRow In dgvDev.Rows
                row.Cells("chk").Value = chkAll.Checked
            Next
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Backs up enrolment data from each ticked ONLINE device into dbEnrollTble (and
    ''' dbFaceEnrollTble for BIndex 6). It then empties the two temp tables, bulk inserts the rows
    ''' and runs the InsertDeviceBackUP procedure when anything was inserted.
    ''' </summary>
    Private Sub cmdbackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackUp.Click
        Dim blnIsConnected As Boolean = True
        Dim strSqlQry As String
        lblStatus.Text = ""
        lblStatus.Refresh()
        Try
            Btn_Status(False)
            DtBackupFailedDevice.Rows.Clear()
            Ds_Device.Tables(0).AcceptChanges()
            Dim dt_Temp0 As DataTable
            dt_Temp0 = New DataTable
            dt_Temp0 = Ds_Device.Tables(0).DefaultView.ToTable.Copy
            Dim rowsArr0() As DataRow = dt_Temp0.Select("chk = 1", "")
            If rowsArr0.Length = 0 Then
                MsgBox("Please select at least one device for backup")
                Btn_Status(True)
                Exit Sub
            End If
            ShowWorking()
            ' A new dbEnrollTble is built for every run, so rows from an earlier backup are never
            ' re-inserted.
            CreateTable()
            dbFaceEnrollTble = Nothing
            dbEnrollTble.Clear()
            Dim i As Integer
            Dim dt_Temp As DataTable
            dt_Temp = dt_Temp0.Copy
            If dt_Temp.Rows.Count = 0 Then

                Exit Sub
            End If
            MyProgress.Visible = True
            MyProgress.Maximum = dt_Temp.Rows.Count + 1

            MyProgress.Value = 1
            lblStatus.Text = ""
            Dim dr As DataRow
            Dim drEnroll As DataRow
            Dim drRow As DataRow
            Dim drBioRow As DataRow
            Dim drSecuR As DataRow
            Dim drIdemia As DataRow
            Dim drWitEasy As DataRow
            Dim drRealtime As DataRow
            ' The progress bar starts at 1 with Maximum rows + 1. Each row, whether failed,
            ' skipped or backed up, adds exactly one, so with 3 rows Value ends at 4.
            For i = 0 To dt_Temp.Rows.Count - 1
                intCheck = IIf(IsDBNull(dt_Temp.Rows(i)("chk")) = True, 0, dt_Temp.Rows(i)("chk"))
                If intCheck = 1 Then
                    strBrand = Trim(dt_Temp.Rows(i)("Brand").ToString)
                    strDevCategory = Trim(dt_Temp.Rows(i)("Dev_Type").ToString)
                    strProduct = Trim(dt_Temp.Rows(i)("Product").ToString)
                    intBindex = dt_Temp.Rows(i)("BIndex")
                    intIsCloud = dt_Temp.Rows(i)("IsCloud")
                    strDevCode = Trim(dt_Temp.Rows(i)("Dev_Code").ToString)
                    strDevLocation = Trim(dt_Temp.Rows(i)("Dev_Location").ToString)
                    intDevLocation = Trim(dt_Temp.Rows(i)("Branch_id").ToString)
                    strDevDirection = Trim(dt_Temp.Rows(i)("Dev_Direction").ToString)
                    strCommunication = Trim(dt_Temp.Rows(i)("Dev_ConType").ToString)
                    strIpAddress = Trim(dt_Temp.Rows(i)("Dev_Ip").ToString)
                    intPortNum = dt_Temp.Rows(i)("Dev_PortNum")
                    intPassword = dt_Temp.Rows(i)("Dev_Pwd")
                    intCommPort = dt_Temp.Rows(i)("Dev_ComPort")
                    intbaudRate = dt_Temp.Rows(i)("Dev_BaudRate")
                    strDevStatus = dt_Temp.Rows(i)("Dev_WorkingStat").ToString
                    strUniqueId = dt_Temp.Rows(i)("UniqueId").ToString
                    strDevSrGot = dt_Temp.Rows(i)("Dev_sno").ToString
                    lblStatus.Text = "Working For Device ID : " & strDevCode & ",  Location : " & strDevLocation & " , with IP Address : " & strIpAddress
                    lblStatus.Refresh()
                    ' Rows not marked ONLINE are never contacted; they are painted yellow further
                    ' down and are not added to the failed list.
                    If strDevStatus.ToUpper = "ONLINE" Then
                        If intBindex = 1 Then
                            Dim strDevCd1 As String
                            If intIsCloud = 1 Then
                                strDevCd1 = strUniqueId
                            Else
                                strDevCd1 = strDevCode
                            End If
                            SBXPCDLL.DotNET()
                            SBXPCDLL._DisableTranseiveCallback()
                            Dim vRetVal As Boolean = Connect_SecurEye(strDevCd1, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)
                            If vRetVal = False Then
                                blnIsConnected = False
                                lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                                lblStatus.Refresh()
                                dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                dgvDev.Refresh()
                                ' A failed connect copies the whole view row into the failed list
                                ' and advances the progress bar here, because Continue For
                                ' bypasses the AA step.
                                dr = DtBackupFailedDevice.NewRow
                                dr.ItemArray = dt_Temp.Rows(i).ItemArray
                                DtBackupFailedDevice.Rows.Add(dr)
                                MyProgress.Value = MyProgress.Value + 1
                                Continue For
                            ElseIf vRetVal = True Then
                                ' Backup_SmackBio receives dbEnrollTble and returns the table to
                                ' use next, so rows from earlier devices in this run are carried
                                ' forward. Int32.Parse throws on a non-numeric Dev_Code, which
                                ' ends the whole run in the Catch before anything reaches the
                                ' database.
                                dbEnrollTble = Backup_SmackBio(dbEnrollTble, Int32.Parse(strDevCode), "SQL")
                                dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Green
                                dgvDev.Refresh()
                                SBXPCDLL.Disconnect(intDeviceCode)
                            Else
                                GoTo AA
                            End If
                        ElseIf intBindex = 5 Then
                            ' A stored password of 0 is replaced with 4294967295 before
                            ' Connect_HSeries; the same substitution appears on every BIndex 5
                            ' path in this form.
                            If intPassword = 0 Then
                                intPassword = 4294967295
                            End If
                            Dim vRetVal As Boolean = Connect_HSeries(Convert.ToDouble(strDevCode), strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                            If vRetVal = False Then
                                lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                                lblStatus.Refresh()
                                dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                dgvDev.Refresh()
                                drBioRow = DtBackupFailedDevice.NewRow
                                drBioRow.ItemArray = dt_Temp.Rows(i).ItemArray
                                DtBackupFailedDevice.Rows.Add(drBioRow)
                                MyProgress.Value = MyProgress.Value + 1
                                Continue For
                            ElseIf vRetVal = True Then
                                ' Both the connect and the backup take the device code as a
                                ' Double. CloseComMain and CloseCom are both called once the
                                ' backup has returned.
                                dbEnrollTble = Backup_Hseries(dbEnrollTble, Convert.ToDouble(strDevCode))
                                dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Green
                                dgvDev.Refresh()
                                H_Bio.CloseComMain()
                                H_Bio.CloseCom()
                            Else
                                GoTo AA
                            End If
                        ElseIf intBindex = 2 Then
                            ' Unlike Connect_HSeries, Connect_Zkeeper receives the device code
                            ' here as the trimmed string.
                            Dim vRetVal As Boolean = Connect_Zkeeper(strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)
                            If vRetVal = False Then
                                lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                                lblStatus.Refresh()
                                dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                dgvDev.Refresh()
                                drSecuR = DtBackupFailedDevice.NewRow
                                drSecuR.ItemArray = dt_Temp.Rows(i).ItemArray
                                DtBackupFailedDevice.Rows.Add(drSecuR)
                                MyProgress.Value = MyProgress.Value + 1
                                Continue For
                            ElseIf vRetVal = True Then
                                ' Backup_ZKteco gets no device number, so it works on the
                                ' connection Connect_Zkeeper just opened; axCZKEM1.Disconnect then
                                ' ends that connection.
                                dbEnrollTble = Backup_ZKteco(dbEnrollTble)
                                dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Green
                                dgvDev.Refresh()
                                axCZKEM1.Disconnect()
                            Else
                                GoTo AA
                            End If
                        ElseIf intBindex = 6 Then
                            ' This connection needs only IP address, port and password; the device
                            ' code is passed later to the face backup.
                            Dim vRetVal As Boolean = Connect_hanvon(strIpAddress, intPortNum, intPassword)
                            If vRetVal = False Then
                                lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                                lblStatus.Refresh()
                                dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                dgvDev.Refresh()
                                drIdemia = DtBackupFailedDevice.NewRow
                                drIdemia.ItemArray = dt_Temp.Rows(i).ItemArray
                                DtBackupFailedDevice.Rows.Add(drIdemia)
                                MyProgress.Value = MyProgress.Value + 1
                                Continue For
                            ElseIf vRetVal = True Then
                                ' The face table is created before the first BIndex 6 backup of a
                                ' run. It stays Nothing until at least one such device has connected.
                                If dbFaceEnrollTble Is Nothing Then
                                    CreatefaceTable()
                                End If
                                ' Face data goes into dbFaceEnrollTble, not dbEnrollTble. A False
                                ' result is treated exactly like a failed connection: the row
                                ' turns red and is copied to the failed list.
                                If Backup_HanvonFace(strDevCode, strIpAddress, intPortNum, intPassword, dbFaceEnrollTble) Then
                                    dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Green
                                    dgvDev.Refresh()
                                Else
                                    lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                                    lblStatus.Refresh()
                                    dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                    dgvDev.Refresh()
                                    drRow = DtBackupFailedDevice.NewRow
                                    drRow.ItemArray = dt_Temp.Rows(i).ItemArray
                                    DtBackupFailedDevice.Rows.Add(drRow)
                                    MyProgress.Value = MyProgress.Value + 1
                                    Continue For
                                End If
                            Else
                                GoTo AA
                            End If
                        ElseIf intBindex = 4 Then
                            ' The licence number and a False flag are passed the same way on every
                            ' BIndex 4 connect in this form.
                            Dim vRetVal As Boolean = Connect_Witeasy(strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand, lngLicNo, False)
                            If vRetVal = False Then
                                lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                                lblStatus.Refresh()
                                dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                dgvDev.Refresh()
                                drWitEasy = DtBackupFailedDevice.NewRow
                                drWitEasy.ItemArray = dt_Temp.Rows(i).ItemArray
                                DtBackupFailedDevice.Rows.Add(drWitEasy)
                                MyProgress.Value = MyProgress.Value + 1
                                Continue For
                            ElseIf vRetVal = True Then
                                ' The literal 1 given to Backup_WitEasy and FK_DisConnect is the
                                ' same value used by all BIndex 4 calls here, so the backup and
                                ' the disconnect address the same machine number.
                                dbEnrollTble = Backup_WitEasy(dbEnrollTble, Int32.Parse(strDevCode), 1)
                                dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Green
                                dgvDev.Refresh()
                                FK_DisConnect(1)
                            Else
                                GoTo AA
                            End If
                        ElseIf intBindex = 7 Then
                            ' A new RealTimeOcx is created for each device and disposed after a
                            ' successful backup or a failed connect.
                            RealTimeFPclock = New RealTimeOcx
                            Dim vRetVal As Boolean = Connect_RealTime(RealTimeFPclock.AxFPCLOCK, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)
                            If vRetVal = False Then
                                RealTimeFPclock.AxFPCLOCK.CloseCommPort()
                                RealTimeFPclock.Dispose()
                                lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                                lblStatus.Refresh()
                                dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                dgvDev.Refresh()
                                drRealtime = DtBackupFailedDevice.NewRow
                                drRealtime.ItemArray = dt_Temp.Rows(i).ItemArray
                                DtBackupFailedDevice.Rows.Add(drRealtime)
                                MyProgress.Value = MyProgress.Value + 1
                                Continue For
                            ElseIf vRetVal = True Then
                                ' Like the BIndex 1 path, this call passes the literal "SQL"
                                ' rather than strDatatbaseType.
                                dbEnrollTble = Backup_RealTime(dbEnrollTble, Int32.Parse(strDevCode), "SQL")
                                dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Green
                                dgvDev.Refresh()
                                RealTimeFPclock.AxFPCLOCK.CloseCommPort()
                                RealTimeFPclock.Dispose()
                            Else
                                GoTo AA
                            End If
                        End If
                    Else
                        ' Yellow marks a ticked device that was not ONLINE and was skipped.
                        dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Yellow
                    End If
                Else
                    GoTo AA
                End If
AA:
                MyProgress.Value = MyProgress.Value + 1
            Next
            ' On Access the Password and Privilige columns are renamed with a trailing underscore
            ' before the bulk insert; other database types keep the names CreateTable gave them.
            If strDatatbaseType.ToUpper = "ACCESS" Then
                dbEnrollTble.Columns("Password").ColumnName = "Password_"
                dbEnrollTble.Columns("Privilige").ColumnName = "Privilige_"
            End If
            Dim alParamTraps As ArrayList
            alParamTraps = New ArrayList
            ' Both temp tables are emptied on every run, even when no device produced rows. A run
            ' where every device failed therefore leaves them empty and ends with the "not
            ' available" message.
            alParamTraps.Add("delete from Temp_Mst_DevBackup")
            alParamTraps.Add("delete from Temp_tbl_FaceBackup")
            Insert_Multiple_Tran(G_ConString, alParamTraps, strDatatbaseType)
            Using objc As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatatbaseType)
                Dim iVal As Integer = objc.BulkRecordInsert(dbEnrollTble, "Temp_Mst_DevBackup", strDatatbaseType)
                '----------------face
                If dbFaceEnrollTble IsNot Nothing Then
                    ' Face rows are counted into iVal too. For example, 0 finger rows and 12 face
                    ' rows give 12, so the procedure still runs for a face-only backup.
                    iVal = iVal + objc.BulkRecordInsert(dbFaceEnrollTble, "Temp_tbl_FaceBackup", strDatatbaseType)
                End If
                If iVal > 0 Then
                    Using objc1 As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatatbaseType)
                        ' The procedure is invoked through DeleteBackup with "exec" on SQL and
                        ' through InsertDeviceBackUP on Access. Any other database type passes the
                        ' bare procedure name to DeleteBackup.
                        If strDatatbaseType.ToUpper() = "SQL" Then
                            objc1.DeleteBackup("exec sp_InsertDeviceBackUP", strDatatbaseType)

                        ElseIf strDatatbaseType.ToUpper() = "ACCESS" Then
                            objc1.InsertDeviceBackUP("InsertDeviceBackUP", strDatatbaseType, "")
                        Else
                            objc1.DeleteBackup("sp_InsertDeviceBackUP", strDatatbaseType)
                        End If
                    End Using
                    lblStatus.Text = "Backup Successfully taken"
                    lblStatus.Refresh()
                Else
                    lblStatus.Text = "Sorry, Fingers data is not available"
                    lblStatus.Refresh()
                End If
            End Using

            ' Reached only on normal completion; an exception goes to the Catch and leaves the
            ' second grid showing the previous run's failures.
            Fill_grid_back_Failed()
            HideWorking()
            MyProgress.Visible = False
            Btn_Status(True)
        Catch ex As Exception
            HideWorking()
            ShowErrorMessage(ex)
            Btn_Status(True)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the backup row layout. Backup_FingerFace fills one row per user record, card,
    ''' fingerprint template or face, and columns it does not set stay DBNull. Password and
    ''' Privilige are Integer, so values written into them must convert to Integer.
    ''' </summary>
    Private Sub CreateTable()
        Try
            dbEnrollTble = New DataTable
            With dbEnrollTble
                .Columns.Add("Device_Id", GetType(String))
                .Columns.Add("Enroll_No", GetType(String))
                .Columns.Add("EnrollName", GetType(String))
                .Columns.Add("Finger_No", GetType(Integer))
                .Columns.Add("Privilige", GetType(Integer))
                .Columns.Add("Password", GetType(Integer))
                .Columns.Add("CardData", GetType(String))
                .Columns.Add("FP_Data_Binary", Type.GetType("System.Byte[]"))
                .Columns.Add("FP_Data_String", GetType(String))
                .Columns.Add("Backup_Date", GetType(Date))
                .Columns.Add("comp_id", GetType(Integer))


                .Columns.Add("Face_Data", GetType(String))
                .Columns.Add("User_EnbStat", GetType(Boolean))
                .Columns.Add("User_Flag", GetType(Integer))

                .Columns.Add("FaceLength", GetType(Integer))


            End With
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Four-column layout for face backups; it is created lazily on the first BIndex 6 device and
    ''' inserted into Temp_tbl_FaceBackup.
    ''' </summary>
    Private Sub CreatefaceTable()
        Try
            dbFaceEnrollTble = New DataTable
            With dbFaceEnrollTble
                .Columns.Add("Dev_Id", GetType(String))
                .Columns.Add("Card_No", GetType(String))
                .Columns.Add("Face_Data", GetType(String))
                .Columns.Add("Backup_Date", GetType(Date))
            End With
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reads every user from the connected axCZKEM1 device and adds rows to dbEnrollTble. Each user
    ''' gets one user row, a card row if a card is set, one row per stored template and one row if a
    ''' face is stored. For example, a user with a card, two templates and no face produces 4 rows.
    ''' The method disconnects the device itself at the end.
    ''' </summary>
    Private Sub Backup_FingerFace(ByVal intDevId As Integer)
        Dim strEnrollNumber As String = ""
        Dim Finger_Data As String = ""
        Dim strNm As String = ""
        Dim Privilege As Integer
        Dim Password As String
        Dim User_EnbStat As Boolean = False
        Dim strFcTxt As String = ""
        Dim strCardNo As String = ""
        Dim intDevNo As Integer
        Dim PwdVal As Integer
        Dim intFinChkS As Integer
        Dim intFinIndS As Integer
        Dim FingerIndex As Integer
        Dim drEnroll As DataRow
        Dim dr As DataRow
        intDevNo = intDevId
        ' The device is disabled while all users are read and enabled again after the loop, so the
        ' reading happens with the device out of normal use.
        axCZKEM1.EnableDevice(intDevNo, False)
        Me.Cursor = Cursors.WaitCursor
        ' Both buffers are loaded before the loop, so the per-user calls below read data that has
        ' already been fetched.
        axCZKEM1.ReadAllUserID(intDevNo)
        axCZKEM1.ReadAllTemplate(intDevNo)
        ' Each pass fills strEnrollNumber, strNm, Password, Privilege and User_EnbStat for the
        ' next user, and the loop ends when no user is left.
        Do While axCZKEM1.SSR_GetAllUserInfo(intDevNo, strEnrollNumber, strNm, Password, Privilege, User_EnbStat)
            ' An empty password becomes 0. Any other value goes through Int32.Parse, which throws
            ' if it is not numeric.
            If Password = String.Empty Then
                PwdVal = 0
            Else
                PwdVal = Int32.Parse(Password)
            End If
            dr = dbEnrollTble.NewRow
            dr("Device_Id") = intDevNo
            dr("Enroll_No") = strEnrollNumber
            ' Finger_No marks the kind of row: 52 for the user record, 51 for the card, 0 to 9 for
            ' fingerprint templates and 50 for the face. Non-user rows carry 99 in Privilige and
            ' Password.
            dr("Finger_No") = 52
            dr("Privilige") = Privilege
            dr("Password") = PwdVal
            dr("FP_Data_String") = 0
            dr("Face_Data") = ""
            ' Building the date from year, month and day stores today's date with no time part.
            dr("Backup_Date") = New Date(Date.Today.Year, Date.Today.Month, Date.Today.Day)
            dr("User_EnbStat") = User_EnbStat
            dr("User_Flag") = 99
            dbEnrollTble.Rows.Add(dr)
            ' No user is named in this call, so it reads the card of the user SSR_GetAllUserInfo
            ' has just returned.
            axCZKEM1.GetStrCardNumber(strCardNo)
            ' A card value of "" or "0" adds no card row.
            If strCardNo <> String.Empty And strCardNo <> "0" Then
                dr = dbEnrollTble.NewRow
                dr("Device_Id") = intDevNo
                dr("Enroll_No") = strEnrollNumber
                dr("Finger_No") = 51
                dr("Privilige") = 99
                dr("Password") = 99
                dr("FP_Data_String") = 0
                dr("Face_Data") = strCardNo
                dr("Backup_Date") = New Date(Date.Today.Year, Date.Today.Month, Date.Today.Day)
                dr("User_EnbStat") = User_EnbStat
                dr("User_Flag") = 99
                dbEnrollTble.Rows.Add(dr)
            End If
            ' For each finger index that returns a template, a row is added with the template text
            ' in Face_Data and intFinChkS in User_Flag.
            For FingerIndex = 0 To 9
                If axCZKEM1.GetUserTmpExStr(intDevNo, strEnrollNumber, FingerIndex, intFinChkS, strFcTxt, intFinIndS) Then
                    dr = dbEnrollTble.NewRow
                    dr("Device_Id") = intDevNo
                    dr("Enroll_No") = strEnrollNumber
                    dr("Finger_No") = FingerIndex
                    dr("Privilige") = 99
                    dr("Password") = 99
                    dr("FP_Data_String") = 0
                    dr("Face_Data") = strFcTxt
                    dr("Backup_Date") = New Date(Date.Today.Year, Date.Today.Month, Date.Today.Day)
                    dr("User_EnbStat") = User_EnbStat
                    dr("User_Flag") = intFinChkS
                    dbEnrollTble.Rows.Add(dr)
                End If
            Next
            ' The face is requested with index 50, the same number written into Finger_No, and
            ' User_Flag takes intFinIndS instead of the template flag.
            FingerIndex = 50
            If axCZKEM1.GetUserFaceStr(intDevNo, strEnrollNumber, FingerIndex, strFcTxt, intFinIndS) Then
                dr = dbEnrollTble.NewRow
                dr("Device_Id") = intDevNo
                dr("Enroll_No") = strEnrollNumber
                dr("Finger_No") = FingerIndex
                dr("Privilige") = 99
                dr("Password") = 99
                dr("FP_Data_String") = 0
                dr("Face_Data") = strFcTxt
                dr("Backup_Date") = New Date(Date.Today.Year, Date.Today.Month, Date.Today.Day)
                dr("User_EnbStat") = User_EnbStat
                dr("User_Flag") = intFinIndS
                dbEnrollTble.Rows.Add(dr)
            End If
            ' Accepting changes after each user marks all rows added so far as unchanged.
            dbEnrollTble.AcceptChanges()
        Loop
        axCZKEM1.EnableDevice(intDevNo, True)
        Me.Cursor = Cursors.Default
        axCZKEM1.Disconnect()
    End Sub

    ''' <summary>
    ''' Turns an IFP_ERROR_TYPE value into its member name, for example ERR_READ_FAIL; any value not
    ''' listed yields an empty string. aErrorCode is ByRef but is not changed.
    ''' </summary>
    Function ErrorPrint(ByRef aErrorCode As Integer) As String
        Select Case aErrorCode
            Case IFP_ERROR_TYPE.SUCCESS
                ErrorPrint = "SUCCESS"
            Case IFP_ERROR_TYPE.ERR_COMPORT_ERROR
                ErrorPrint = "ERR_COMPORT_ERROR"
            Case IFP_ERROR_TYPE.ERR_WRITE_FAIL
                ErrorPrint = "ERR_WRITE_FAIL"
            Case IFP_ERROR_TYPE.ERR_READ_FAIL
                ErrorPrint = "ERR_READ_FAIL"
            Case IFP_ERROR_TYPE.ERR_INVALID_PARAM
                ErrorPrint = "ERR_INVALID_PARAM"
            Case IFP_ERROR_TYPE.ERR_NON_CARRYOUT
                ErrorPrint = "ERR_NON_CARRYOUT"
            Case IFP_ERROR_TYPE.ERR_LOG_END
                ErrorPrint = "ERR_LOG_END"
            Case IFP_ERROR_TYPE.ERR_MEMORY
                ErrorPrint = "ERR_MEMORY"
            Case IFP_ERROR_TYPE.ERR_MULTIUSER
                ErrorPrint = "ERR_MULTIUSER"
            Case Else
                ErrorPrint = ""
        End Select
    End Function

#End Region
#Region "Set Company Name"
    ''' <summary>
    ''' The buttons are disabled before the prompt and re-enabled afterwards, whether or not a name
    ''' was entered.
    ''' </summary>
    Private Sub btnSetCompanyName_Click(sender As Object, e As EventArgs) Handles btnSetCompanyName.Click
        Try
            Btn_Status(False)
            lblStatus.Text = ""
            lblStatus.Refresh()
            strCompanyName = String.Empty
            ' InputBox returns an empty string when the user cancels, so Cancel and an empty entry
            ' both skip SetCompanyName.
            strCompanyName = InputBox("Set Company Name", "Set Company Name")
            If String.IsNullOrEmpty(strCompanyName) Then
            Else
                SetCompanyName()
            End If
            Btn_Status(True)
        Catch ex As Exception
            Btn_Status(True)
            MsgBox(ex.Message.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Writes strCompanyName to each ticked ONLINE device. Success is supported for BIndex 1, 4 and
    ''' 7; every other ticked ONLINE device ends up red and in the failed list. Button state is left
    ''' to the caller.
    ''' </summary>
    Private Sub SetCompanyName()
        Dim blnIsConnected As Boolean = True
        Try
            DtBackupFailedDevice.Rows.Clear()
            Ds_Device.Tables(0).AcceptChanges()
            Dim dt_Temp0 As DataTable
            dt_Temp0 = New DataTable
            dt_Temp0 = Ds_Device.Tables(0).DefaultView.ToTable.Copy
            Dim rowsArr0() As DataRow = dt_Temp0.Select("chk = 1", "")
            ' Returning here happens before ShowWorking, so there is no progress window to hide.
            If rowsArr0.Length = 0 Then
                MsgBox("Please select at least one device for Set Company Name", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ShowWorking()
            CreateTable()
            dbEnrollTble.Clear()
            Dim i As Integer
            Dim dt_Temp As DataTable
            dt_Temp = dt_Temp0.Copy
            If dt_Temp.Rows.Count = 0 Then

                Exit Sub
            End If
            MyProgress.Visible = True
            MyProgress.Maximum = dt_Temp.Rows.Count + 1

            MyProgress.Value = 1
            For i = 0 To dt_Temp.Rows.Count - 1
                ' The progress bar advances at the top of every row, ticked or not. With 3 rows
                ' and Maximum 4, Value goes from 1 to 4.
                MyProgress.Value = MyProgress.Value + 1
                intCheck = IIf(IsDBNull(dt_Temp.Rows(i)("chk")) = True, 0, dt_Temp.Rows(i)("chk"))
                If intCheck = 0 Then
                    Continue For
                End If
                strBrand = Trim(dt_Temp.Rows(i)("Brand").ToString)
                strDevCategory = Trim(dt_Temp.Rows(i)("Dev_Type").ToString)
                strProduct = Trim(dt_Temp.Rows(i)("Product").ToString)
                intBindex = dt_Temp.Rows(i)("BIndex")
                intIsCloud = dt_Temp.Rows(i)("IsCloud")
                strDevCode = dt_Temp.Rows(i)("Dev_Code").ToString
                strDevNm = dt_Temp.Rows(i)("Dev_Name").ToString
                strDevSortNm = dt_Temp.Rows(i)("Dev_SortName").ToString
                strDevLocation = dt_Temp.Rows(i)("Dev_Location").ToString
                strDevDirection = dt_Temp.Rows(i)("Dev_Direction").ToString
                strCommunication = dt_Temp.Rows(i)("Dev_ConType").ToString
                strIpAddress = dt_Temp.Rows(i)("Dev_Ip").ToString
                ' Convert.ToInt32 on ToString turns a DBNull value into an empty string, which
                ' throws and ends the whole run in the Catch.
                intPortNum = Convert.ToInt32(dt_Temp.Rows(i)("Dev_PortNum").ToString)
                intPassword = Convert.ToInt32(dt_Temp.Rows(i)("Dev_Pwd").ToString)
                intCommPort = Convert.ToInt32(dt_Temp.Rows(i)("Dev_ComPort").ToString)
                intbaudRate = Convert.ToInt32(dt_Temp.Rows(i)("Dev_BaudRate").ToString)
                strDevStatus = dt_Temp.Rows(i)("Dev_WorkingStat").ToString
                strUniqueId = dt_Temp.Rows(i)("UniqueId").ToString
                strDevSrGot = dt_Temp.Rows(i)("Dev_sno").ToString
                lblStatus.Text = "Working For Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address : " & strIpAddress
                lblStatus.Refresh()
                ' Starts False for each row. Only a successful SetCompanyName_SmackBio,
                ' SetCompany_WitEasy or SetCompanyName_RealTime sets it True; every other outcome
                ' reaches AA as a failure.
                Dim blnCmpName As Boolean = False
                If strDevStatus.ToUpper = "ONLINE" Then
                    If intBindex = 1 Then

                        Dim strDevCd1 As String
                        If intIsCloud = 1 Then
                            strDevCd1 = strUniqueId
                        Else
                            strDevCd1 = strDevCode
                        End If
                        SBXPCDLL.DotNET()
                        SBXPCDLL._DisableTranseiveCallback()
                        Dim vRetVal As Boolean = Connect_SecurEye(strDevCd1, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)
                        If vRetVal = False Then
                            blnCmpName = False
                        ElseIf vRetVal = True Then
                            If SetCompanyName_SmackBio(strCompanyName) Then
                                blnCmpName = True
                            Else
                                blnCmpName = False
                            End If
                            SBXPCDLL.Disconnect(intDeviceCode)
                        Else
                            GoTo AA
                        End If

                    ElseIf intBindex = 5 Then
                        ' BIndex 5, 2 and 6 devices only get a message box. blnCmpName stays
                        ' False, so they are also painted red and copied to the failed list with
                        ' the "is not connected" status text.
                        MessageBox.Show("This feature not supported by device : " & strDevNm & " with IP Address : " & strIpAddress, "Feature not supported", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ElseIf intBindex = 2 Then
                        MessageBox.Show("This feature not supported by device : " & strDevNm & " with IP Address : " & strIpAddress, "Feature not supported", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ElseIf intBindex = 6 Then
                        MessageBox.Show("This feature not supported by device : " & strDevNm & " with IP Address : " & strIpAddress, "Feature not supported", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ElseIf intBindex = 4 Then
                        Dim vRetVal As Boolean = Connect_Witeasy(strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand, lngLicNo, False)
                        If vRetVal = False Then
                            blnCmpName = False
                        ElseIf vRetVal = True Then
                            If SetCompany_WitEasy(1, strCompanyName) Then
                                blnCmpName = True
                            Else
                                blnCmpName = False
                            End If
                            FK_DisConnect(1)
                        Else
                            GoTo AA
                        End If
                    ElseIf intBindex = 7 Then
                        ' A new RealTimeOcx is created per device and disposed on both the
                        ' failed-connect and the success paths.
                        RealTimeFPclock = New RealTimeOcx
                        Dim vRetVal As Boolean = Connect_RealTime(RealTimeFPclock.AxFPCLOCK, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)
                        If vRetVal = False Then
                            RealTimeFPclock.AxFPCLOCK.CloseCommPort()
                            RealTimeFPclock.Dispose()

                        ElseIf vRetVal = True Then
                            If SetCompanyName_RealTime(strCompanyName) Then
                                blnCmpName = True
                            Else
                                blnCmpName = False
                            End If
                            RealTimeFPclock.AxFPCLOCK.CloseCommPort()
                            RealTimeFPclock.Dispose()
                            ' Jumping to AA on success bypasses the reset below the If block,
                            ' which only a failed BIndex 7 connect reaches.
                            GoTo AA
                        Else
                            GoTo AA
                        End If
                        blnCmpName = False
                    End If
AA:
                    ' Green marks a device whose name was written. Anything else is painted red
                    ' and copied to the failed list, which Fill_grid_back_Failed shows after the
                    ' loop.
                    If blnCmpName = True Then
                        dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Green
                        dgvDev.Refresh()
                    Else
                        lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                        lblStatus.Refresh()
                        dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Red
                        dgvDev.Refresh()
                        Dim dr As DataRow
                        dr = DtBackupFailedDevice.NewRow
                        dr.ItemArray = dt_Temp.Rows(i).ItemArray
                        DtBackupFailedDevice.Rows.Add(dr)
                    End If
                Else
                    ' A ticked device that is not ONLINE is painted yellow, is not contacted and
                    ' is not added to the failed list.
                    dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Yellow
                End If
            Next
            Fill_grid_back_Failed()
            lblStatus.Text = "Finish Working"
            lblStatus.Refresh()
            HideWorking()
        Catch ex As Exception
            HideWorking()
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region
#Region "Set Device Time"
    ''' <summary>
    ''' Sets the clock of each ticked ONLINE device through the family's SetTime_ function,
    ''' following the same connect, act and disconnect pattern as SetCompanyName. Unticked rows
    ''' continue without advancing the progress bar; every other row advances it once.
    ''' </summary>
    Private Sub SetDeviceTime()
        Dim blnIsConnected As Boolean = True
        Dim strServerIp As String
        Try
            DtBackupFailedDevice.Rows.Clear()
            Ds_Device.Tables(0).AcceptChanges()
            Dim dt_Temp0 As DataTable
            dt_Temp0 = New DataTable
            dt_Temp0 = Ds_Device.Tables(0).DefaultView.ToTable.Copy
            Dim rowsArr0() As DataRow = dt_Temp0.Select("chk = 1", "")
            If rowsArr0.Length = 0 Then
                MsgBox("Please select at least one device for Set Device Time", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ShowWorking()
            CreateTable()
            dbEnrollTble.Clear()
            Dim i As Integer
            Dim dt_Temp As DataTable
            dt_Temp = dt_Temp0.Copy
            If dt_Temp.Rows.Count = 0 Then

                Exit Sub
            End If
            MyProgress.Visible = True
            MyProgress.Maximum = dt_Temp.Rows.Count + 1

            MyProgress.Value = 1
            For i = 0 To dt_Temp.Rows.Count - 1
                intCheck = IIf(IsDBNull(dt_Temp.Rows(i)("chk")) = True, 0, dt_Temp.Rows(i)("chk"))
                If intCheck = 0 Then
                    Continue For
                End If
                strBrand = Trim(dt_Temp.Rows(i)("Brand").ToString)
                strDevCategory = Trim(dt_Temp.Rows(i)("Dev_Type").ToString)
                strProduct = Trim(dt_Temp.Rows(i)("Product").ToString)
                intBindex = dt_Temp.Rows(i)("BIndex")
                intIsCloud = dt_Temp.Rows(i)("IsCloud")
                strDevCode = Trim(dt_Temp.Rows(i)("Dev_Code").ToString)
                strDevNm = Trim(dt_Temp.Rows(i)("Dev_Name").ToString)
                strDevSortNm = Trim(dt_Temp.Rows(i)("Dev_SortName").ToString)
                strDevLocation = Trim(dt_Temp.Rows(i)("Dev_Location").ToString)
                strDevDirection = Trim(dt_Temp.Rows(i)("Dev_Direction").ToString)
                strCommunication = Trim(dt_Temp.Rows(i)("Dev_ConType").ToString)
                strIpAddress = Trim(dt_Temp.Rows(i)("Dev_Ip").ToString)
                intPortNum = Convert.ToInt32(dt_Temp.Rows(i)("Dev_PortNum").ToString)
                intPassword = Convert.ToInt32(dt_Temp.Rows(i)("Dev_Pwd").ToString)
                intCommPort = Convert.ToInt32(dt_Temp.Rows(i)("Dev_ComPort").ToString)
                intbaudRate = Convert.ToInt32(dt_Temp.Rows(i)("Dev_BaudRate").ToString)
                strDevStatus = Trim(dt_Temp.Rows(i)("Dev_WorkingStat").ToString)
                strUniqueId = Trim(dt_Temp.Rows(i)("UniqueId").ToString)
                strDevSrGot = dt_Temp.Rows(i)("Dev_sno").ToString
                ' Despite its name, strServerIp holds the Dev_Location text and is used only in
                ' the status messages.
                strServerIp = dt_Temp.Rows(i)("Dev_Location").ToString
                lblStatus.Text = "Working For Device ID :" & strDevCode & ", Location : " & strServerIp & " ,with IP Address : " & strIpAddress
                lblStatus.Refresh()
                ' Starts False for each row and becomes True only when a SetTime_ call reports
                ' success.
                Dim blnsettime As Boolean = False
                If strDevStatus.ToUpper = "ONLINE" Then
                    If intBindex = 1 Then
                        blnsettime = False

                        Dim strDevCd1 As String
                        If intIsCloud = 1 Then
                            strDevCd1 = strUniqueId
                        Else
                            strDevCd1 = strDevCode
                        End If
                        SBXPCDLL.DotNET()
                        SBXPCDLL._DisableTranseiveCallback()
                        Dim vRetVal As Boolean = Connect_SecurEye(strDevCd1, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)
                        If vRetVal = False Then
                            blnsettime = False
                        ElseIf vRetVal = True Then
                            If SetTime_SmackBio() Then
                                blnsettime = True
                            Else
                                blnsettime = False
                            End If
                            SBXPCDLL.Disconnect(intDeviceCode)
                        Else
                            GoTo AA
                        End If

                    ElseIf intBindex = 5 Then
                        ' A zero password is replaced with 4294967295 for the BIndex 5 connect, as
                        ' in the backup and log-clearing paths.
                        If intPassword = 0 Then
                            intPassword = 4294967295
                        End If
                        blnsettime = False
                        Dim vRetVal As Boolean = Connect_HSeries(Convert.ToDouble(strDevCode), strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                        If vRetVal = False Then
                            blnsettime = False
                        ElseIf vRetVal = True Then
                            If SetTime_Hseries() Then
                                blnsettime = True
                            Else
                                blnsettime = False
                            End If
                            H_Bio.CloseComMain()
                            H_Bio.CloseCom()
                        Else
                            GoTo AA
                        End If
                    ElseIf intBindex = 2 Then
                        ' On this path the device code goes to Connect_Zkeeper as a Double,
                        ' whereas the backup path passes the string.
                        Dim vRetVal As Boolean = Connect_Zkeeper(Convert.ToDouble(strDevCode), strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)
                        If vRetVal = False Then
                            blnsettime = False
                        ElseIf vRetVal = True Then
                            If SetTime_ZKteco() Then
                                blnsettime = True
                            Else
                                blnsettime = False
                            End If
                            axCZKEM1.Disconnect()
                        Else
                            GoTo AA
                        End If
                    ElseIf intBindex = 6 Then
                    ElseIf intBindex = 4 Then
                        blnsettime = False
                        Dim vRetVal As Boolean = Connect_Witeasy(strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand, lngLicNo, False)
                        If vRetVal = False Then
                            blnsettime = False
                        ElseIf vRetVal = True Then
                            If SetTime_WitEasy(1) Then
                                blnsettime = True
                            Else
                                blnsettime = False
                            End If
                            FK_DisConnect(1)
                        Else
                            GoTo AA
                        End If
                    ElseIf intBindex = 7 Then
                        RealTimeFPclock = New RealTimeOcx
                        Dim vRetVal As Boolean = Connect_RealTime(RealTimeFPclock.AxFPCLOCK, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)
                        If vRetVal = False Then
                            RealTimeFPclock.AxFPCLOCK.CloseCommPort()
                            RealTimeFPclock.Dispose()
                        ElseIf vRetVal = True Then
                            If SetTime_RealTime() Then
                                blnsettime = True
                            Else
                                blnsettime = False
                            End If
                            RealTimeFPclock.AxFPCLOCK.CloseCommPort()
                            RealTimeFPclock.Dispose()
                            ' Success jumps to AA so the reset after the If block is bypassed; a
                            ' failed connect falls through to it with blnsettime already False.
                            GoTo AA
                        Else
                            GoTo AA
                        End If
                        blnsettime = False
                    End If
' BIndex 6 has an empty branch and unlisted BIndex values match no branch, so both reach here with
' blnsettime False and are recorded as failures.
AA:
                    If blnsettime = False Then
                        lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strServerIp & " ,with IP Address :" & strIpAddress & " is not connected"
                        lblStatus.Refresh()
                        dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Red
                        dgvDev.Refresh()
                        Dim dr As DataRow
                        dr = DtBackupFailedDevice.NewRow
                        dr.ItemArray = dt_Temp.Rows(i).ItemArray
                        DtBackupFailedDevice.Rows.Add(dr)
                        ' The failure path advances the progress bar itself, because Continue For
                        ' skips the increment at the end of the loop body.
                        MyProgress.Value = MyProgress.Value + 1
                        Continue For
                    Else
                        dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Green
                        dgvDev.Refresh()
                    End If
                Else

                    ' A ticked device that is not ONLINE is only counted in the progress bar; its
                    ' row colour is left unchanged.
                    MyProgress.Value = MyProgress.Value + 1
                    Continue For
                End If
                MyProgress.Value = MyProgress.Value + 1
            Next
            Fill_grid_back_Failed()
            lblStatus.Text = "Finish Working"
            lblStatus.Refresh()
            MyProgress.Visible = False

            HideWorking()
        Catch ex As Exception
            HideWorking()
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Button state is handled here because SetDeviceTime does not touch it.
    ''' </summary>
    Private Sub btnSetDeviceTime_Click(sender As Object, e As EventArgs) Handles btnSetDeviceTime.Click

        Try
            Btn_Status(False)
            lblStatus.Text = ""
            lblStatus.Refresh()
            SetDeviceTime()
            Btn_Status(True)
        Catch ex As Exception
            ShowErrorMessage(ex)
            Btn_Status(True)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Every call creates a fresh MyProgress window in objShow and shows the working text. Each
    ''' operation calls it after its selection check and pairs it with HideWorking on both the
    ''' normal and the Catch path.
    ''' </summary>
    Private Sub ShowWorking()
        Try
            objShow = New MyProgress
            objShow.show_data("Working in Progress.......")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' If ShowWorking has not run since the form opened, objShow is Nothing and the Dispose call
    ''' lands in this Catch.
    ''' </summary>
    Private Sub HideWorking()
        Try
            objShow.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Filters the device view on the column last entered in dgvDev, then puts the current cell
    ''' back on row 0 of the column that was current before filtering.
    ''' </summary>
    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            ' With no rows there may be no current cell, so the previously stored column index is
            ' kept; otherwise the current column is remembered.
            If dgvDev.RowCount - 1 < 0 Then
                vCurCelId = vCurCelId
            ElseIf dgvDev.RowCount - 1 = 0 Then
                vCurCelId = dgvDev.CurrentCell.ColumnIndex
            Else
                vCurCelId = dgvDev.CurrentCell.ColumnIndex
            End If
            If txt_Search.Text.Trim.Length > 0 Then
                ' For example, with strFieldNm "Dev_Code" and text "AB", the filter keeps rows
                ' whose code starts with AB. Converting to string lets LIKE work on numeric
                ' columns, and a typed quote is turned into a space before EscapeLikeText runs.
                Ds_Device.Tables(0).DefaultView.RowFilter = " Convert([" & strFieldNm & "],'System.String') Like '" & _
                EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  "
            Else
                Ds_Device.Tables(0).DefaultView.RowFilter = ""
            End If
            If dgvDev.RowCount - 1 < 0 Then
                Exit Sub
            Else
                ' Moving to row 0 of the same column keeps the search column current, so CellEnter
                ' leaves strFieldNm pointing at it.
                dgvDev.CurrentCell = dgvDev.Item(vCurCelId, 0)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Records which column the search box filters on and shows its header text in the search
    ''' label.
    ''' </summary>
    Private Sub dgvDev_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDev.CellEnter
        strFieldNm = dgvDev.Columns(e.ColumnIndex).Name
        lbl_Search.Text = "Search On " & dgvDev.Columns(e.ColumnIndex).HeaderText
    End Sub
    ''' <summary>
    ''' Typing while the grid has focus edits txt_Search, whose TextChanged handler refilters. For
    ''' example, "DEV" followed by Backspace becomes "DE"; Tab, Escape and Enter are ignored.
    ''' </summary>
    Private Sub dgvDev_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvDev.KeyPress
        Dim intLngth As Integer
        Try
            intLngth = txt_Search.Text.Length
            If e.KeyChar = Chr(Keys.Tab) Or e.KeyChar = Chr(Keys.Escape) Then
                Exit Sub
            End If
            If e.KeyChar = Chr(Keys.Enter) Then
                Exit Sub
            End If
            If e.KeyChar = Chr(Keys.Back) Then
                If intLngth > 0 Then
                    txt_Search.Text = txt_Search.Text.Substring(0, intLngth - 1)
                End If
            Else
                txt_Search.Text = txt_Search.Text + e.KeyChar
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Only these four buttons are toggled during a run; other buttons on the form, such as
    ''' btn_UpdateSNO and btn_ClearLog, stay enabled.
    ''' </summary>
    Private Sub Btn_Status(ByVal blnEnb As Boolean)
        btnSetDeviceTime.Enabled = blnEnb
        btnSetCompanyName.Enabled = blnEnb
        cmdBackUp.Enabled = blnEnb

        btnExit.Enabled = blnEnb
    End Sub
    ''' <summary>
    ''' The database type defaults to "SQL" and is stored before InitializeComponent. Fill_grid
    ''' reads it during Load, so it must be set here rather than after the form is shown.
    ''' </summary>
    Public Sub New(Optional ByVal strDbtype As String = "SQL")
        MyBase.New()
        Me.strDatatbaseType = strDbtype
        ' Call the InitializeComponent() call which is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Clearing the text fires TextChanged, which removes the row filter.
    ''' </summary>
    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Clear()
    End Sub
    ''' <summary>
    ''' Draws a one-pixel blue frame only when the sender is the form itself; Width - 1 and Height -
    ''' 1 keep the right and bottom edges inside the drawable area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctrl As Control = CType(sender, Control)
        If ctrl.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()

    End Sub
    ''' <summary>
    ''' Forwards to the base Invalidate so the whole form is repainted; its event-handler signature
    ''' lets it be attached to events.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Releasing the mouse capture and sending a caption-area button-down message makes Windows
    ''' start a move, so the form can be dragged by its header panel. Dragging is blocked while
    ''' blnWizardOn is set.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(sender As Object, e As MouseEventArgs) Handles pnl_Header.MouseDown
        If blnWizardOn Then
            Exit Sub
        End If
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    ''' <summary>
    ''' WM_NCLBUTTONDOWN is the Win32 non-client left-button-down message, and HT_CAPTION is the
    ''' hit-test code for the title bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    <DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    <DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function


    ''' <summary>
    ''' After confirmation, clears the attendance log on each ticked ONLINE device and reads its
    ''' serial number. It then records one row per device that reported cleared records into
    ''' devlog_deleted.
    ''' </summary>
    Private Sub btn_ClearLog_Click(sender As Object, e As EventArgs) Handles btn_ClearLog.Click
        If MessageBox.Show("Are you sure you want to Clear All Attendance Log..?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        Else
        End If
        lblStatus.Text = ""
        lblStatus.Refresh()
        Dim blnEmptyAttLog As Boolean = False
        Dim strSql As String
        Dim drEnroll As DataRow
        Dim intCheck As Integer
        Try
            Btn_Status(False)
            DtBackupFailedDevice.Rows.Clear()
            Ds_Device.Tables(0).AcceptChanges()
            Dim dt_Temp0 As DataTable
            dt_Temp0 = New DataTable
            dt_Temp0 = Ds_Device.Tables(0).DefaultView.ToTable.Copy
            Dim rowsArr0() As DataRow = dt_Temp0.Select("chk = 1", "")
            If rowsArr0.Length = 0 Then
                MsgBox("Please select at least one device for backup")
                Btn_Status(True)
                Exit Sub
            End If
            ShowWorking()
            ' Rebuilds dbEnrollTble in the devlog_deleted layout; the sno column is never filled
            ' in this handler.
            Grid_DataTable()
            dbEnrollTble.Clear()
            Dim i As Integer
            Dim dt_Temp As DataTable
            dt_Temp = dt_Temp0.Copy
            If dt_Temp.Rows.Count = 0 Then
                Exit Sub
            End If
            MyProgress.Visible = True
            MyProgress.Maximum = dt_Temp.Rows.Count + 1

            MyProgress.Value = 1
            lblStatus.Text = ""
            For i = 0 To dt_Temp.Rows.Count - 1
                intCheck = IIf(IsDBNull(dt_Temp.Rows(i)("chk")) = True, 0, dt_Temp.Rows(i)("chk"))
                ' Reset for every row so that a count, serial or connected flag from the previous
                ' device is not carried into the AA block.
                intAttCount = 0
                strDevSerial = ""
                blnIsConnected = False
                If intCheck = 1 Then
                    strBrand = Trim(dt_Temp.Rows(i)("Brand").ToString)
                    strDevCategory = Trim(dt_Temp.Rows(i)("Dev_Type").ToString)
                    strProduct = Trim(dt_Temp.Rows(i)("Product").ToString)
                    intBindex = dt_Temp.Rows(i)("BIndex")
                    intIsCloud = dt_Temp.Rows(i)("IsCloud")
                    intDevId = Trim(dt_Temp.Rows(i)("Dev_Id").ToString)
                    strDevCode = Trim(dt_Temp.Rows(i)("Dev_Code").ToString)
                    strDevLocation = Trim(dt_Temp.Rows(i)("Dev_Location").ToString)
                    intDevLocation = Trim(dt_Temp.Rows(i)("Branch_id").ToString)
                    strDevDirection = Trim(dt_Temp.Rows(i)("Dev_Direction").ToString)
                    strCommunication = Trim(dt_Temp.Rows(i)("Dev_ConType").ToString)
                    strIpAddress = Trim(dt_Temp.Rows(i)("Dev_Ip").ToString)
                    intPortNum = dt_Temp.Rows(i)("Dev_PortNum")
                    intPassword = dt_Temp.Rows(i)("Dev_Pwd")
                    intCommPort = dt_Temp.Rows(i)("Dev_ComPort")
                    intbaudRate = dt_Temp.Rows(i)("Dev_BaudRate")
                    strDevStatus = dt_Temp.Rows(i)("Dev_WorkingStat").ToString
                    strUniqueId = dt_Temp.Rows(i)("UniqueId").ToString
                    strDevSrGot = dt_Temp.Rows(i)("Dev_sno").ToString
                    lblStatus.Text = "Working For Device ID : " & strDevCode & ",  Location : " & strDevLocation & " , with IP Address : " & strIpAddress
                    lblStatus.Refresh()
                    If strDevStatus.ToUpper = "ONLINE" Then
                        If intBindex = 1 Then
                            Dim strDevCd1 As String
                            If intIsCloud = 1 Then
                                strDevCd1 = strUniqueId
                            Else
                                strDevCd1 = strDevCode
                            End If
                            SBXPCDLL.DotNET()
                            SBXPCDLL._DisableTranseiveCallback()
                            Dim vRetVal As Boolean = Connect_SecurEye(strDevCd1, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)
                            If vRetVal = False Then
                                blnIsConnected = False
                                ' A failed connection continues straight to the next row, so that
                                ' row is not coloured, not counted in the progress bar and not
                                ' logged.
                                Continue For
                            ElseIf vRetVal = True Then
                                strDevSerial = GetSerialNo_SmackBio()
                                ' The clear call's return value is taken as the number of records
                                ' removed and decides below whether a log row is written.
                                intAttCount = ClearAttLog_SmackBio()
                                SBXPCDLL.Disconnect(intDeviceCode)
                                blnIsConnected = True
                            Else
                                GoTo AA
                            End If
                        ElseIf intBindex = 5 Then
                            If intPassword = 0 Then
                                intPassword = 4294967295
                            End If
                            Dim vRetVal As Boolean = Connect_HSeries(Convert.ToDouble(strDevCode), strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                            If vRetVal = False Then
                                blnIsConnected = False
                                Continue For
                            ElseIf vRetVal = True Then
                                strDevSerial = GetSerialNo_Hseries()
                                intAttCount = ClearAttLog_Hseries()
                                H_Bio.CloseComMain()
                                H_Bio.CloseCom()
                                blnIsConnected = True
                            Else
                                GoTo AA
                            End If
                        ElseIf intBindex = 2 Then
                            Dim vRetVal As Boolean = Connect_Zkeeper(Convert.ToDouble(strDevCode), strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)
                            If vRetVal = False Then
                                blnIsConnected = False
                                Continue For
                            ElseIf vRetVal = True Then
                                strDevSerial = GetSerialNo_ZKteco()
                                intAttCount = ClearAttLog_ZKteco()
                                axCZKEM1.Disconnect()
                                blnIsConnected = True
                            Else
                                GoTo AA
                            End If
                        ElseIf intBindex = 6 Then
                        ElseIf intBindex = 4 Then
                            Dim vRetVal As Boolean = Connect_Witeasy(strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand, lngLicNo, False)
                            If vRetVal = False Then
                                blnIsConnected = False
                                Continue For
                            ElseIf vRetVal = True Then
                                strDevSerial = GetSerialNo_WitEasy(1)
                                intAttCount = ClearAttLog_WitEasy(1)
                                FK_DisConnect(1)
                                blnIsConnected = True
                            Else
                                GoTo AA
                            End If
                        ElseIf intBindex = 7 Then
                            RealTimeFPclock = New RealTimeOcx
                            Dim vRetVal As Boolean = Connect_RealTime(RealTimeFPclock.AxFPCLOCK, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)
                            If vRetVal = False Then
                                RealTimeFPclock.AxFPCLOCK.CloseCommPort()
                                RealTimeFPclock.Dispose()
                                blnIsConnected = False
                                Continue For
                            ElseIf vRetVal = True Then
                                strDevSerial = GetSerialNo_RealTime()
                                intAttCount = ClearAttLog_RealTime()
                                RealTimeFPclock.AxFPCLOCK.CloseCommPort()
                                RealTimeFPclock.Dispose()
                                blnIsConnected = True
                            Else
                                GoTo AA
                            End If
                        Else
                        End If
' Connected devices are painted green and others red. BIndex 6 and unlisted values arrive here
' unconnected with a count of 0.
AA:
                        If blnIsConnected = True Then
                            dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Green
                        Else
                            dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Red

                        End If
                        ' For example, a device that reports 250 cleared records adds a row with
                        ' rec_count 250. A connected device reporting 0 is painted orange over the
                        ' green and shows the "is not connected" text.
                        If intAttCount > 0 Then
                            blnEmptyAttLog = True
                            drEnroll = dbEnrollTble.NewRow
                            drEnroll("dev_id") = intDevId
                            drEnroll("dev_code") = strDevCode
                            drEnroll("dev_sno") = strDevSerial
                            drEnroll("rec_count") = intAttCount
                            drEnroll("del_by") = intGlobalUserID
                            ' del_time is filled only on Access; on other database types the
                            ' column is left DBNull.
                            If strDatatbaseType.ToUpper() = "ACCESS" Then
                                drEnroll("del_time") = Date.Now
                            End If
                            dbEnrollTble.Rows.Add(drEnroll)
                            dgvDev.Refresh()
                        Else
                            lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                            lblStatus.Refresh()
                            dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Orange
                            dgvDev.Refresh()
                        End If
                    End If
                End If
                MyProgress.Value = MyProgress.Value + 1
            Next
            ' Only devices with a positive count reach devlog_deleted. If none did, nothing is
            ' inserted and the status says no valid device was found.
            If dbEnrollTble.Rows.Count > 0 Then
                Using objc As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatatbaseType)
                    Dim iVal As Integer = objc.BulkRecordInsert(dbEnrollTble, "devlog_deleted", strDatatbaseType)
                    If iVal > 0 Then
                        lblStatus.Text = "Device attendance log deleted successfully"
                    Else
                        lblStatus.Text = "Sorry, attendance log deletion failed"

                    End If
                End Using
            Else
                lblStatus.Text = "No valid device found to clear attendance log"
            End If
            HideWorking()
            MyProgress.Visible = False
            Btn_Status(True)
        Catch ex As Exception
            HideWorking()
            ShowErrorMessage(ex)
            Btn_Status(True)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the seven-column log-deletion layout whose rows are bulk inserted into
    ''' devlog_deleted; on error it shows a message and keeps the previous dbEnrollTble.
    ''' </summary>
    Private Sub Grid_DataTable()
        Try
            dbEnrollTble = New DataTable
            dbEnrollTble.Columns.Add("sno", Type.GetType("System.Int32"))
            dbEnrollTble.Columns.Add("dev_id", Type.GetType("System.Int32"))
            dbEnrollTble.Columns.Add("dev_code", Type.GetType("System.String"))
            dbEnrollTble.Columns.Add("dev_sno", Type.GetType("System.String"))
            dbEnrollTble.Columns.Add("rec_count", Type.GetType("System.Int64"))
            dbEnrollTble.Columns.Add("del_by", Type.GetType("System.Int32"))
            dbEnrollTble.Columns.Add("del_time", Type.GetType("System.DateTime"))
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub
End Class
