' Runs a Windows Forms dialog that lists the configured attendance devices, downloads punch
' records from the ones the user ticks, shows them in a second grid and saves them to the
' database. btnDownload_Click drives the flow. It loads the employee set, builds the two-table
' Ds_GridRec with Grid_Dataset, binds it with Fill_grid, then calls DownloadAll_DeviceRecord,
' which picks a connect and download routine for each online device by its BIndex value. The
' device-setting fields are overwritten for each device row, so they describe only the device
' being handled at that moment. Saving bulk-copies Tbl_Punch into a staging table, runs
' InsertAttendance and can then call Attendance_Process_All for each date range. Two search boxes
' filter the grids by the column last entered.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports BCLWorkforce
Imports BCLWorkforce.BCLDevice
Imports BCLWorkforce.BCLCommonMaster

Public Class frmPunchDownloadTest
#Region "DECLARE"

    'Field define for grid 
    Private Dt_Device As DataTable
    ''' <summary>
    ''' Rebuilt by Grid_Dataset on every download. Emp_Punch feeds dgvData and
    ''' Attendance_Process_All, and Tbl_Punch is the table that both save paths bulk-insert.
    ''' </summary>
    Private Ds_GridRec As DataSet '' dataset for grid
    ''' <summary>
    ''' Loaded once per download click from GetDeviceEmployee and handed to every per-device
    ''' download routine.
    ''' </summary>
    Private Ds_Emp As DataSet '' dataset for Employee information


    'Field is define for Device Module
    Private objDevice As BCLDevice
    Private intDevId As Integer
    Private IntCompId As Integer
    Private intShiftID As Integer
    Private strDatabaseType As String

    Private strDevCode As String
    Private strDevLocation As String
    Private strDevDirection As String
    Private strDevCate As String

    'Hanvon
    Private strConnType As String
    Private strIpAddress As String
    Private strDevVerifyMod As String

    Private strCompNm As String
    Private strBrand As String
    Private strProduct As String

    Private strCommunication As String
    Private strDevStatus As String
    Private strUniqueId As String
    Private strDevCategory As String
    Private intPortNum As Integer
    Private intCommPort As Integer
    Private intbaudRate As Integer
    Private intDevLocation As Integer
    Private intBindex As Integer
    Private intIsCloud As Integer
    Private intPassword As Long
    Private m_BlnMachineOpenStat As Boolean
    Private m_blnRet As Boolean

    Private blnNewRec As Boolean
    Private bRet As Boolean
    Private m_IntMachineNumber As Integer
    Private vCurCelId As Integer
    Private m_intTMachineNumber As Integer
    Private m_IntSMachineNumber As Integer
    Private m_IntSEnrollNumber As Integer '//the current enrollnumber that has been download
    Private m_IntVerifyMode As Integer '//the verify mode that current enrollnumber was verified
    Private m_intYear As Integer '//the verified time , year , month , day, hour, minute, second
    Private m_IntMonth As Integer
    Private m_IntDay As Integer
    Private m_IntHour As Integer
    Private m_IntMinute As Integer
    Private m_IntSecond As Integer
    Private m_intErrorCode As Integer '//when the result is false, you can automatically get the error code

    Private idwInOutMode As Integer
    Private idwWorkcode As Integer

    ''' <summary>
    ''' btnDownload_Click resets this to 0 before downloading. A value above 0 afterward is the only
    ''' test for whether anything was downloaded, and it is the total shown to the user.
    ''' </summary>
    Private intLogCount As Integer = 1
    Private n As Integer
    Private vMaxLogCnt As Integer
    Private strEmpCode As String
    Private strEmpCard As String
    Private strEmpName As String
    Private strEmpBranch As String
    Private strEmpDept As String
    Private strEmpDesig As String
    Private strFieldNm As String
    Private strDevFieldNm As String
    Private Const gMaxLow As Short = 30000
    Dim blnDownload As Boolean = False

    ''**** for restoring the DB

    Private dtDeviceForRestore As New DataTable
    ''' <summary>
    ''' Progress window. btnDownload_Click replaces it with a new instance, and the save paths
    ''' dispose it.
    ''' </summary>
    Private df As New MyProgress
    '*******

    '*** Global Variable *******

    Public Const gCompressPhotoSize As Integer = 8192

    ''' <summary>
    ''' Read by Attendance_Process_All for each date range. DownloadAll_DeviceRecord declares locals
    ''' with the same names, so the download does not touch these.
    ''' </summary>
    Dim dt_start As Date
    Dim dt_end As Date

    Dim intStartDay As Integer
    Dim vVerifyMode As Integer
    ''' <summary>
    ''' Cleared in the Load handler for two listed serial numbers. While False, both save paths skip
    ''' the prompt to process attendance.
    ''' </summary>
    Dim blnAutoCalculate As Boolean = True

    ''' <summary>
    ''' Staging table name chosen in btnDownload_Click by database type: a fixed name for SQL and
    ''' other types, and a generated name for Access.
    ''' </summary>
    Dim Tran_DeviceAttTmp As String
    Dim strDevSerial As String
    Dim strDevSrGot As String
    Dim blnDevSr As Boolean
    Dim intAttStatus As Integer
    Dim intAntipass As Integer

    Dim stAttStatus As String
    Dim stAntipass As String

    Dim intDiv As Integer = 65536

    Private intDownloadLogsRec As Integer

#End Region


    ''' <summary>
    ''' SendMessage and ReleaseCapture let the borderless form be dragged by its header (see
    ''' lbl_Header_MouseDown).
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean

    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat a press on the header as a
    ''' press on a title bar, so its own move loop drags the window.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' Loads the device master table into Dt_Device and binds it to dgvDev. The grid then shows
    ''' Dt_Device's default view, which the search box filters and from which btnDownload_Click
    ''' later copies the rows to download.
    ''' </summary>
    Private Sub Fill_DeviceInfo()
        Try
            '********** Devices *********
            Dt_Device = New DataTable
            ' This Using variable shadows the objDevice field, so the field is not assigned here.
            Using objDevice As New BCLCommonMaster(G_ConString, "FRMBACKUPFINGRE", strDatabaseType, 1)
                Dt_Device = objDevice.GetMaster(0, strDatabaseType).Tables(0)
            End Using


            dgvDev.DataSource = Nothing
            dgvDev.DataSource = Dt_Device
            dgvDev.GridDateFormat = "dd/MM/yyyy"

            ' The "chk" checkbox column is what chkAll writes and what both btnDownload_Click and
            ' DownloadAll_DeviceRecord test for the value 1.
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

            ' Freezing the first and third grid columns keeps them in place while the user scrolls
            ' horizontally.
            dgvDev.Columns(0).Frozen = True
            dgvDev.Columns(2).Frozen = True
            dgvDev.AllowUserToResizeRows = False
            ' The header height can only be set while resizing is enabled. It is set to 22 and
            ' then resizing is disabled, which fixes it at that height.
            dgvDev.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            dgvDev.ColumnHeadersHeight = 22
            dgvDev.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing

            ' The count reflects the grid's rows; txt_Search_TextChanged updates it again after
            ' each filter.
            lbl_TotalRecord.Text = "Total Dev : " & dgvDev.RowCount

            '*******************
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the form: theme first, then every control disabled except the date range, with Save
    ''' kept off until a download has produced data.
    ''' </summary>
    Private Sub frmPunchDownload_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            '***** frmPunchDownload - Form All Function Are Valid For All Devices 

            Dim gFontColor As Color
            talleNex.ModTheme.Apply_theme(Me, ModTheme.gHeadColor, ModTheme.gBodyColor, ModTheme.gGridColor, gFontColor, ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)


            lblMessage.Visible = False
            LabelTotal.Visible = False
            ' Enable_False(Me) disables the form's controls as a group, so the date pickers are
            ' turned back on individually afterward.
            Enable_False(Me)
            dtpFrom.Enabled = True
            dtpTo.Enabled = True
            btnSave.Enabled = False
            Fill_DeviceInfo()

            ' For these two serial numbers, the prompt to process attendance after a save is
            ' switched off.
            If strSerialNo = "S01443612" Or strSerialNo = "S81352245" Then
                blnAutoCalculate = False
            End If

            ' Paint draws the blue border, and Resize invalidates the form so the border is
            ' redrawn at the new size instead of leaving stale edges.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    '////////////////////////////////////////////////////////////// DOWNLOAD LOG ///////////////////////////////////////////////////////////////////////
    Private Sub DownloadAll_DeviceRecord(ByVal dtSelectedRec As DataTable)
        ' Walks every row of the passed device table, skips rows whose chk is not "1" and devices
        ' that are not ONLINE, and connects, downloads and disconnects per device. It then colours
        ' the matching dgvDev row green or red. This local starts at 0 and is separate from the
        ' field of the same name.
        Dim m_IntMachineNumber As Integer
        Dim blnConnect As Boolean = True
        Dim Cr As Integer
        Dim blnFlag As Boolean
        Dim dt_start As Date
        Dim dt_end As Date
        Try

            blnFlag = False
            ' Cr indexes both dtSelectedRec and dgvDev.Rows. This works because btnDownload_Click
            ' passes a copy of Dt_Device's default view, which has the same rows in the same order
            ' as the grid shows. Filtering that copy first would put the colours on the wrong
            ' rows.
            For Cr = 0 To dtSelectedRec.Rows.Count - 1

                If dtSelectedRec.Rows(Cr).Item("chk").ToString = "1" Then

                    strBrand = Trim(dtSelectedRec.Rows(Cr).Item("Brand").ToString)
                    strDevCategory = Trim(dtSelectedRec.Rows(Cr).Item("Dev_Type").ToString)
                    strProduct = Trim(dtSelectedRec.Rows(Cr).Item("Product").ToString)

                    ' CInt and CLng throw on DBNull or non-numeric values in these columns. The
                    ' outer Catch then ends the whole loop, so devices after that row are not
                    ' downloaded.
                    intBindex = CInt(dtSelectedRec.Rows(Cr).Item("BIndex"))
                    intIsCloud = CInt(dtSelectedRec.Rows(Cr).Item("IsCloud"))

                    intDevId = CInt(Trim(dtSelectedRec.Rows(Cr).Item("Dev_Id").ToString))
                    strDevCode = Trim(dtSelectedRec.Rows(Cr).Item("Dev_Code").ToString)
                    strDevLocation = Trim(dtSelectedRec.Rows(Cr).Item("Dev_Location").ToString)
                    intDevLocation = CInt(Trim(dtSelectedRec.Rows(Cr).Item("Branch_id").ToString))
                    strDevDirection = Trim(dtSelectedRec.Rows(Cr).Item("Dev_Direction").ToString)
                    strCommunication = Trim(dtSelectedRec.Rows(Cr).Item("Dev_ConType").ToString)
                    strIpAddress = Trim(dtSelectedRec.Rows(Cr).Item("Dev_Ip").ToString)
                    intPortNum = CInt(dtSelectedRec.Rows(Cr).Item("Dev_PortNum"))
                    intPassword = CLng(dtSelectedRec.Rows(Cr).Item("Dev_Pwd"))

                    intCommPort = CInt(dtSelectedRec.Rows(Cr).Item("Dev_ComPort"))
                    intbaudRate = CInt(dtSelectedRec.Rows(Cr).Item("Dev_BaudRate"))

                    strDevStatus = dtSelectedRec.Rows(Cr).Item("Dev_WorkingStat").ToString

                    strUniqueId = dtSelectedRec.Rows(Cr).Item("UniqueId").ToString
                    strDevSrGot = dtSelectedRec.Rows(Cr).Item("Dev_sno").ToString

                    ' New-records mode comes from cbxNew. The same value is also read after the
                    ' loop by btnDownload_Click to skip the save confirmation.
                    If cbxNew.Checked = True Then
                        blnNewRec = True
                    Else
                        blnNewRec = False
                    End If

                    ' The range is re-read for each device and truncated to whole days; the time
                    ' parts of the pickers are dropped.
                    dt_start = dtpFrom.Value.Date
                    dt_end = dtpTo.Value.Date

                    ' Devices with any other status are not contacted, and their grid row keeps
                    ' its colour.
                    If strDevStatus.ToUpper = "ONLINE" Then

                        Dim strConnType As String
                        Dim intConnPass As Integer

                        Dim intPort As Integer
                        Dim strPass As String
                        Dim strConTy As String

                        ' BIndex selects the connection routine, download routine and disconnect
                        ' call. Each branch follows the same pattern: connect, download only if
                        ' the connection succeeded, then close.
                        If intBindex = 1 Then     ' Security Eye Device

                            ' Cloud devices are addressed by UniqueId and others by Dev_Code.
                            If intIsCloud = 1 Then
                                strConnType = strUniqueId
                            Else
                                strConnType = strDevCode
                            End If

                            'Security Eye Device is Connected at test button press or at download button press by source code.
                            sbxpc.SBXPCDLL.DotNET()
                            sbxpc.SBXPCDLL._DisableTranseiveCallback()
                            bRet = Connect_SecurEye(strConnType, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)
                            If bRet = False Then
                                blnFlag = False
                            ElseIf bRet = blnConnect Then

                                If intIsCloud = 1 Then
                                    m_IntMachineNumber = m_IntMachineNumber
                                Else
                                    ' For non-cloud devices, the machine number used to disconnect
                                    ' is parsed from Dev_Code. A non-numeric code throws here,
                                    ' after the connection is already open.
                                    m_IntMachineNumber = Integer.Parse(strDevCode)
                                End If
                                blnFlag = True

                                intDownloadLogsRec = PunchDownload_SmackBio(strDevCode, strDevDirection, strDevSrGot, blnNewRec, dt_start, dt_end, Ds_GridRec, Ds_Emp, strDevCategory, intLogCount, LabelTotal)
                                sbxpc.SBXPCDLL.Disconnect(m_IntMachineNumber)
                            End If

                        ElseIf intBindex = 5 Then    '' HSeries Device

                            ' New-records mode is refused for BIndex 5. Continue For moves to the
                            ' next device without colouring this row.
                            If blnNewRec = True Then
                                MessageBox.Show("This feature not supported by the device with IP Address : " & strIpAddress, "Feature not supported", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Continue For
                            End If
                            ' intPassword is a field, but the replacement does not leak into other
                            ' devices because the next selected row overwrites it from Dev_Pwd.
                            If intPassword = 0 Then
                                intPassword = 4294967295
                            End If
                            ' Dev_Code is converted to Double here and for BIndex 2, so it must
                            ' parse as a number for these devices.
                            bRet = Connect_HSeries(Convert.ToDouble(strDevCode), strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)

                            If bRet = False Then
                                blnFlag = False
                            ElseIf bRet = blnConnect Then
                                intDownloadLogsRec = DownloadPunch_Hseries(strDevCode, strDevDirection, strDevSrGot, blnNewRec, dt_start, dt_end, Ds_GridRec, Ds_Emp, strDevCategory, intLogCount, LabelTotal)

                                blnFlag = True
                                H_Bio.CloseComMain()
                                H_Bio.CloseCom()
                            End If

                        ElseIf intBindex = 2 Then  '  ZKTeco Device

                            bRet = Connect_Zkeeper(Convert.ToDouble(strDevCode), strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)
                            If bRet = False Then
                                blnFlag = False
                            ElseIf bRet = blnConnect Then
                                blnFlag = True
                                intDownloadLogsRec = DownloadPunch_Zkeeper(strDevCode, strDevDirection, strDevSrGot, blnNewRec, dt_start, dt_end, Ds_GridRec, Ds_Emp, strDevCategory, intLogCount, LabelTotal)

                                axCZKEM1.Disconnect()
                            End If

                        ElseIf intBindex = 6 Then  ' Hanvon

                            ' Only the IP address, port and password are passed for BIndex 6; the
                            ' connection type, COM port and baud rate from the row are not used.
                            bRet = Connect_hanvon(strIpAddress, intPortNum, intPassword)
                            If bRet = False Then
                                blnFlag = False
                            ElseIf bRet = blnConnect Then
                                blnFlag = True
                                intDownloadLogsRec = DownloadPunch_Hanvon(strDevCode, strDevDirection, strDevSrGot, blnNewRec, dt_start, dt_end, Ds_GridRec, Ds_Emp, strDevCategory, intLogCount, LabelTotal)
                            End If
                        ElseIf intBindex = 4 Then  ' WitEasy
                            bRet = Connect_Witeasy(strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand, lngLicNo, False)

                            If bRet = False Then
                                blnFlag = False
                            ElseIf bRet = blnConnect Then
                                blnFlag = True
                                intDownloadLogsRec = DownloadPunch_WitEasy(strDevCode, strDevDirection, strDevSrGot, blnNewRec, dt_start, dt_end, Ds_GridRec, Ds_Emp, strDevCategory, intLogCount, LabelTotal)

                                FK_DisConnect(1)
                            End If

                        ElseIf intBindex = 7 Then  ' RealTime

                            'Before connect device Load RealTimeOcx 
                            RealTimeFPclock = New RealTimeOcx
                            bRet = Connect_RealTime(RealTimeFPclock.AxFPCLOCK, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)

                            If bRet = False Then
                                blnFlag = False
                                RealTimeFPclock.AxFPCLOCK.CloseCommPort()
                                RealTimeFPclock.Dispose()
                            ElseIf bRet = blnConnect Then
                                blnFlag = True
                                intDownloadLogsRec = PunchDownload_RealTime(strDevCode, strDevDirection, strDevSrGot, blnNewRec, _
                                                                            dt_start, dt_end, Ds_GridRec, Ds_Emp, strDevCategory, intLogCount, LabelTotal)
                                RealTimeFPclock.AxFPCLOCK.CloseCommPort()
                                'for closing the RealTime Ocx
                                RealTimeFPclock.Dispose()
                            End If
                        End If

                        ' Green means the connect succeeded and the download routine ran. Red
                        ' means the connect returned False.
                        If blnFlag = True Then
                            dgvDev.Rows(Cr).DefaultCellStyle.BackColor = Color.Green
                            dgvDev.Rows(Cr).DefaultCellStyle.ForeColor = Color.Black
                            dgvDev.Refresh()
                        Else
                            dgvDev.Rows(Cr).DefaultCellStyle.BackColor = Color.Red
                            dgvDev.Rows(Cr).DefaultCellStyle.ForeColor = Color.Black
                            dgvDev.Refresh()
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            ' Any exception is shown once and ends processing of all remaining devices.
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Validates the selection, rebuilds the punch tables, downloads from the ticked devices and,
    ''' if punches arrived, saves them through a staging table. Depending on serial number and user
    ''' answers, it can take the SaveFromDatatable path or leave saving to btnSave.
    ''' </summary>
    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        Try
            Dim dtSelected As DataTable
            Dim dtSelectedRec As DataTable

            If dgvDev.RowCount <= 0 Then
                MessageBox.Show("No device found for download punch", "Please check device....!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            intLogCount = 0
            dtSelected = New DataTable
            dtSelectedRec = New DataTable

            ' Copies the grid's current view, so a search filter in effect limits the download to
            ' the visible devices. Working on a copy keeps the grid's own view untouched.
            dtSelected = Dt_Device.DefaultView.ToTable.Copy
            If dtSelected.Rows.Count > 0 Then
                ' The chk = 1 filter only counts whether anything is selected. The unfiltered copy
                ' is still what is downloaded, because its rows line up with dgvDev for colouring.
                dtSelected.DefaultView.RowFilter = "chk = 1"
                dtSelectedRec = dtSelected.DefaultView.ToTable
            Else
                Exit Sub
            End If

            If dtSelectedRec.Rows.Count = 0 Then
                MessageBox.Show("Please select at least one device for download attendance record", "Please select device....!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            df = New MyProgress

            df.show_data("Please Wait ...Processing")

            Me.Cursor = Cursors.Hand
            lblMessage.Visible = True
            LabelTotal.Visible = True
            lblMessage.Text = ""
            LabelTotal.Text = ""

            blnDownload = True
            btnSave.Enabled = True
            dtDeviceForRestore.Clear()

            ' Employee data is fetched once per click and shared by every device's download.
            Using objDevice As New BCLDevice(G_ConString, 0, strDatabaseType)
                Ds_Emp = objDevice.GetDeviceEmployee(strDatabaseType)
            End Using

            ' Grid_Dataset must run before Fill_grid, because Fill_grid binds to the Emp_Punch
            ' table that Grid_Dataset creates.
            Grid_Dataset()

            Fill_grid()

            dtDeviceForRestore = dtSelected.Copy

            DownloadAll_DeviceRecord(dtDeviceForRestore)

            ' The progress window shown during the download is swapped for a new one for the save
            ' phase.
            df.Dispose()
            df = New MyProgress
            df.show_data("Please Wait ...Processing")

            If intLogCount > 0 Then
                Me.Cursor = Cursors.Default

                MessageBox.Show("Total " & Convert.ToString(intLogCount) & " Punch Download successfully", "Please Verify Records", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Dim blnSave As Boolean = True
                ' For serial S01443612 or in new-records mode, no question is asked and blnSave
                ' stays True, so the save below runs directly.
                If strSerialNo = "S01443612" Or blnNewRec = True Then

                Else

                    If MessageBox.Show("Do you want to save attendance punch..!", "Please confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        blnSave = False
                    ElseIf strSerialNo = "S41541031" Or strSerialNo = "S41540809" Or strSerialNo = "S81352245" Or strSerialNo = "S81352246" Or strSerialNo = "F71653823" Then
                        SaveFromDatatable()
                        Exit Sub
                    End If
                End If

                If blnSave Then
                    btnSave.Enabled = False
                    btnExit.Text = "&Close"

                    ' Creates an empty staging table with Tran_DeviceAttRec's columns. The WHERE
                    ' 1=2 copies only the structure. SQL drops and recreates the fixed name,
                    ' Access uses a generated name after dropping any table of that name, and
                    ' other types call SP_Create_Tran_DeviceAttTmp.
                    Using objDevice As New BCLDevice(G_ConString, 0, strDatabaseType)
                        If strDatabaseType.ToUpper = "SQL" Then
                            Tran_DeviceAttTmp = "Tran_DeviceAttTmp"
                            objDevice.DeleteBackup("if exists (select * from sysobjects where name='" & Tran_DeviceAttTmp & "') begin drop table " & Tran_DeviceAttTmp & " end select * into " & Tran_DeviceAttTmp & " from Tran_DeviceAttRec where 1=2", strDatabaseType)
                        ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                            Tran_DeviceAttTmp = Create_RandomTableName()
                            Drop_Table(Tran_DeviceAttTmp, strDatabaseType)
                            objDevice.DeleteBackup("select * into " & Tran_DeviceAttTmp & " from Tran_DeviceAttRec where 1=2", strDatabaseType)
                        Else
                            Tran_DeviceAttTmp = "Tran_DeviceAttTmp"
                            objDevice.DeleteBackup("SP_Create_Tran_DeviceAttTmp", strDatabaseType)

                        End If
                    End Using

                    Dim intRows As Integer

                    Using oBulkIns As New BCLDevice(G_ConString, 0, strDatabaseType)
                        ' intRows is the number of Tbl_Punch rows the bulk insert reports. Zero is
                        ' treated as failure, and InsertAttendance is then not run.
                        intRows = oBulkIns.BulkRecordInsert(Ds_GridRec.Tables("Tbl_Punch"), Tran_DeviceAttTmp, strDatabaseType)

                        If intRows > 0 Then
                            Using obj As New BCLDevice(G_ConString, 0, strDatabaseType)
                                If strDatabaseType.ToUpper = "SQL" Then
                                    ' Moves the staged rows on through InsertAttendance: with Exec
                                    ' for SQL, through InsertDeviceBackUP with the staging table
                                    ' name for Access, and by name for other types.
                                    obj.DeleteBackup("Exec InsertAttendance", strDatabaseType)
                                ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                                    obj.InsertDeviceBackUP("InsertAttendance", strDatabaseType, Tran_DeviceAttTmp)
                                Else
                                    obj.DeleteBackup("InsertAttendance", strDatabaseType)
                                End If
                            End Using

                            ' Processing is offered only after a successful insert and only while
                            ' blnAutoCalculate is True.
                            If blnAutoCalculate = True Then
                                If MessageBox.Show("Do you wish to process attendance..!", "Please confirm...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                    Attendance_Process_All()
                                End If
                            End If

                            MessageBox.Show("Total " & Convert.ToUInt64(intRows) & " Employee Punch Updated...!", "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)

                            btnDownload.Enabled = True
                            btnSave.Enabled = False
                            dgvData.Refresh()
                            btnExit.Text = "E&xit"
                        Else
                            MessageBox.Show("Insert Employee Punch Failed", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End Using
                End If
            Else
                ' With no punches downloaded, nothing is saved, and the user is told to try again.
                df.Dispose()
                Me.Cursor = Cursors.Default
                btnDownload.Enabled = True
                MessageBox.Show("Sorry no records for download", "Try Again", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

            lblMessage.Text = "Success!"
            Me.Cursor = Cursors.Default
            dgvDev.Refresh()
            df.Dispose()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' On any error, the progress window is closed and the cursor restored before the
            ' message, so the form is not left in its busy state.
            df.Dispose()
            Me.Cursor = Cursors.Default
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Saves Tbl_Punch in one call through BCLCommonMaster's InsertFromTableReturn, without a
    ''' staging table, then resets the buttons, labels and progress window. The database type passed
    ''' is always "SQL", whatever strDatabaseType holds.
    ''' </summary>
    Private Sub SaveFromDatatable()
        Try

            Using objpunchUpdate As New BCLCommonMaster(G_ConString, "ATTENDANCE", "SQL", intGlobalUserID)
                Dim dsPunchMsg As DataSet = objpunchUpdate.InsertFromTableReturn(Ds_GridRec.Tables("Tbl_Punch"), "SQL")
                MessageBox.Show("Employee Punch Updated...!", "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Using

            btnDownload.Enabled = True
            btnSave.Enabled = False
            dgvData.Refresh()
            btnExit.Text = "E&xit"
            lblMessage.Text = ""
            LabelTotal.Text = ""
            lblMessage.Visible = False
            LabelTotal.Visible = False
            df.Dispose()
        Catch ex As Exception
            df.Dispose()
            Me.Cursor = Cursors.Default
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' While new-records mode is checked, the date range cannot be edited. DownloadAll_DeviceRecord
    ''' still reads the pickers' values.
    ''' </summary>
    Private Sub cbxNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxNew.Click
        Try
            If cbxNew.Checked = True Then
                dtpFrom.Enabled = False
                dtpTo.Enabled = False
            Else
                dtpFrom.Enabled = True
                dtpTo.Enabled = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Binds Emp_Punch to dgvData and defines its columns. Width 0 hides employee_id and start_day
    ''' while keeping them in the table for Attendance_Process_All.
    ''' </summary>
    Private Sub Fill_grid()
        Using objDevice As New BCLDevice(G_ConString, 0, strDatabaseType)
            Try

                dgvData.DataSource = Nothing
                dgvData.DataSource = Ds_GridRec.Tables("Emp_Punch")

                dgvData.CreateTextBox("Employee_Code", "Employee Code", 80, True, False)
                dgvData.CreateTextBox("Card_No", "Card No", 90, True, True)
                dgvData.CreateTextBox("Employee_Name", "Employee Name", 150, True, True)
                dgvData.CreateTextBox("Branch", "Branch", 150, True, True)
                dgvData.CreateTextBox("Department", "Department", 150, True, True)
                dgvData.CreateTextBox("Designation", "Designation", 150, True, True)
                dgvData.CreateTextBox("Punch_Time", "Punch Time", 140, True, True)
                dgvData.CreateTextBox("employee_id", "employee_id", 0, True, False)
                dgvData.CreateTextBox("start_day", "start_day", 0, True, False)
                ' dt_start and dt_end stay in each row because Attendance_Process_All groups
                ' punches by these two values.
                dgvData.CreateTextBox("dt_start", "dt_start", 120, True, False)
                dgvData.CreateTextBox("dt_end", "dt_end", 120, True, False)

                ' The third column takes up the remaining grid width.
                dgvData.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Creates a new DataSet with two tables. Emp_Punch holds the readable punch list for display
    ''' and attendance processing. Tbl_Punch holds the rows written to the database by both save
    ''' paths.
    ''' </summary>
    Private Sub Grid_Dataset()
        Try
            Ds_GridRec = New DataSet

            Dim Dt_Emp_Punch As New DataTable("Emp_Punch")
            Dt_Emp_Punch.Columns.Add("Employee_Code", GetType(System.String))
            Dt_Emp_Punch.Columns.Add("Card_No", GetType(System.String))
            Dt_Emp_Punch.Columns.Add("Employee_Name", GetType(System.String))
            Dt_Emp_Punch.Columns.Add("Branch", GetType(System.String))
            Dt_Emp_Punch.Columns.Add("Department", GetType(System.String))
            Dt_Emp_Punch.Columns.Add("Designation", GetType(System.String))
            Dt_Emp_Punch.Columns.Add("Punch_Time", GetType(System.DateTime))
            Dt_Emp_Punch.Columns.Add("employee_id", GetType(System.Int32))
            Dt_Emp_Punch.Columns.Add("start_day", GetType(System.Int32))
            Dt_Emp_Punch.Columns.Add("dt_start", GetType(System.DateTime))
            Dt_Emp_Punch.Columns.Add("dt_end", GetType(System.DateTime))
            Ds_GridRec.Tables.Add(Dt_Emp_Punch)

            ' Tbl_Punch is passed as a whole to BulkRecordInsert and InsertFromTableReturn, so its
            ' column names and types are what those calls receive.
            Dim Dt_TblPunch As New DataTable("Tbl_Punch")

            Dt_TblPunch.Columns.Add("Punch_month", GetType(System.DateTime))
            Dt_TblPunch.Columns.Add("Emp_id", GetType(System.Int32))
            Dt_TblPunch.Columns.Add("Card_Number", GetType(System.String))
            Dt_TblPunch.Columns.Add("Att_PunchDownDate", GetType(System.DateTime))
            Dt_TblPunch.Columns.Add("Att_PunchRecDate", GetType(System.DateTime))
            Dt_TblPunch.Columns.Add("Dev_Id", GetType(System.String))

            Dt_TblPunch.Columns.Add("Dev_Location", GetType(System.Int32))
            Dt_TblPunch.Columns.Add("Dev_Direction", GetType(System.String))
            Dt_TblPunch.Columns.Add("Punch_RawDate", GetType(System.DateTime))
            Dt_TblPunch.Columns.Add("Dev_Verify", GetType(System.String))
            Dt_TblPunch.Columns.Add("Punch_Tag", GetType(System.String))
            Dt_TblPunch.Columns.Add("Aprved_Tag", GetType(System.String))
            Dt_TblPunch.Columns.Add("Apl_userid", GetType(System.Int32))
            Dt_TblPunch.Columns.Add("comp_id", GetType(System.Int32))
            Dt_TblPunch.Columns.Add("Punch_Img", GetType(System.Byte()))
            Dt_TblPunch.Columns.Add("remarks", GetType(System.String))
            Dt_TblPunch.Columns.Add("tran_id", GetType(System.Int64))
            Dt_TblPunch.Columns.Add("shift_id", GetType(System.Int32))
            Dt_TblPunch.Columns.Add("dev_sno", GetType(System.String))
            Dt_TblPunch.Columns.Add("att_status", GetType(System.String))
            Dt_TblPunch.Columns.Add("antipass", GetType(System.String))
            Dt_TblPunch.Columns.Add("Temperature", GetType(System.Decimal))
            Ds_GridRec.Tables.Add(Dt_TblPunch)

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Lets the user save a download later, after reviewing the grid. It follows the same
    ''' staging-table path as btnDownload_Click, including the serial-number shortcut to
    ''' SaveFromDatatable.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Starts empty so that the Catch drops a staging table only when a name was actually
        ' chosen.
        Dim strRandomTbl As String = String.Empty
        Try
            Dim intRows As Integer
            Me.Cursor = Cursors.Default

            If MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                If strSerialNo = "S41541031" Or strSerialNo = "S41540809" Or strSerialNo = "S81352245" Or strSerialNo = "S81352246" Or strSerialNo = "F71653823" Then
                    SaveFromDatatable()
                    Exit Sub
                End If

                Using objDevice As New BCLDevice(G_ConString, 0, strDatabaseType)
                    If strDatabaseType.ToUpper = "SQL" Then
                        strRandomTbl = "Tran_DeviceAttTmp"
                        objDevice.DeleteBackup("if exists (select * from sysobjects where name='" & strRandomTbl & "') begin drop table " & strRandomTbl & " end select * into " & strRandomTbl & " from Tran_DeviceAttRec where 1=2", strDatabaseType)
                    ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                        strRandomTbl = Create_RandomTableName()
                        Drop_Table(strRandomTbl, strDatabaseType)
                        objDevice.DeleteBackup("select * into " & strRandomTbl & " from Tran_DeviceAttRec where 1=2", strDatabaseType)
                    Else
                        strRandomTbl = "Tran_DeviceAttTmp"
                        objDevice.DeleteBackup("SP_Create_Tran_DeviceAttTmp", strDatabaseType)
                    End If
                End Using

                Using oBulkIns As New BCLDevice(G_ConString, 0, strDatabaseType)

                    ' Zero inserted rows skips InsertAttendance and reports a failure, but Save is
                    ' still disabled below.
                    intRows = oBulkIns.BulkRecordInsert(Ds_GridRec.Tables("Tbl_Punch"), strRandomTbl, strDatabaseType)

                    If intRows > 0 Then
                        Using obj As New BCLDevice(G_ConString, 0, strDatabaseType)
                            If strDatabaseType.ToUpper = "SQL" Then
                                obj.DeleteBackup("Exec InsertAttendance", strDatabaseType)
                            ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                                obj.InsertDeviceBackUP("InsertAttendance", strDatabaseType, strRandomTbl)

                            Else
                                obj.DeleteBackup("InsertAttendance", strDatabaseType)
                            End If
                        End Using

                        If blnAutoCalculate = True Then

                            If MessageBox.Show("Do you wish to process attendance..!", "Please confirm...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                Attendance_Process_All()
                            End If
                        End If

                        MessageBox.Show("Total " & Convert.ToUInt64(intRows) & " Employee Punch Updated...!", "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Else
                        MessageBox.Show("Insert Employee Punch Failed", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End Using

                btnSave.Enabled = False
                btnExit.Text = "&Close"

            End If


        Catch ex As Exception
            ' On an error after the staging table was named, it is dropped, so a failed save does
            ' not leave a temporary table behind.
            If strRandomTbl.Length > 0 Then
                Drop_Table(strRandomTbl, strDatabaseType)
            End If
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The strDbType argument is always overwritten by the global flags. The SQL flag takes
    ''' precedence, then Access, and anything else becomes ORACLE.
    ''' </summary>
    Public Sub New(Optional ByVal strDbType As String = "SQL")
        strDatabaseType = strDbType
        If blnSqlServer Then
            strDatabaseType = "SQL"
        ElseIf blnAccess Then
            strDatabaseType = "ACCESS"
        Else
            strDatabaseType = "ORACLE"
        End If

        InitializeComponent()
    End Sub

    ''' <summary>
    ''' With the "&amp;Cancel" caption, the button clears the punch grid and labels and re-enables
    ''' Download instead of closing. Any other caption closes the form.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            If btnExit.Text = "&Cancel" Then
                btnDownload.Enabled = True
                btnSave.Enabled = False
                dgvData.DataSource = Nothing
                dgvData.Refresh()
                btnExit.Text = "E&xit"
                lblMessage.Text = ""
                LabelTotal.Text = ""
                lblMessage.Visible = False
                LabelTotal.Visible = False
                Exit Sub
            End If
            blnDownload = True
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Draws a one-pixel blue frame only when the form itself is painting. Width-1 and Height-1
    ''' keep the right and bottom edges inside the drawable area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

        Dim c As Control
        c = CType(sender, Control)
        If c.Name = Me.Name Then
            With e.Graphics
                .DrawRectangle(Pens.Blue, New Rectangle(0, 0, (Me.Width - 1), (Me.Height - 1)))
            End With
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' This handler shares the name Invalidate, so MyBase is needed to reach the form's own repaint
    ''' request instead of calling itself.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown, lbl_Header.MouseDown
        ' Releasing the mouse capture first lets the simulated caption press take over the drag.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' Writes 1 or 0 into the first cell of every row the grid currently shows, which writes
    ''' through to Dt_Device's chk column. Rows hidden by the search filter keep their previous
    ''' state.
    ''' </summary>
    Private Sub chkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        Dim cnt As Integer
        Try

            If chkAll.Checked = True Then

                For cnt = 0 To dgvDev.Rows.Count - 1
                    dgvDev.Item(0, cnt).Value = 1
                Next
            Else
                For cnt = 0 To dgvDev.Rows.Count - 1
                    dgvDev.Item(0, cnt).Value = 0
                Next
            End If
            ' Commits the changed chk values in Dt_Device, so later copies of the view see them as
            ' unchanged rows.
            Dt_Device.AcceptChanges()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' strDevFieldNm holds the device grid's search column and strFieldNm the punch grid's. The
    ''' last cell entered in each grid decides which column its search box searches.
    ''' </summary>
    Private Sub dgvDev_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDev.CellEnter
        '' To get the Column name
        strDevFieldNm = dgvDev.Columns.Item(e.ColumnIndex).Name
    End Sub

    ''' <summary>
    ''' Typing while dgvDev has focus edits txt_Search, which drives the filter through its
    ''' TextChanged handler. Backspace removes the last character, so "AB" becomes "A". Tab, Escape
    ''' and Enter are ignored.
    ''' </summary>
    Private Sub dgvDev_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles dgvDev.KeyPress
        'This event for serach the contain values in DataGridView
        Try
            Dim intCurPos As Integer
            intCurPos = txt_Search.Text.Length

            If e.KeyChar = ControlChars.Tab Or e.KeyChar = ChrW(Keys.Escape) Then
                Exit Sub
            End If
            If e.KeyChar = ControlChars.Cr Then
                Exit Sub
            End If

            If e.KeyChar = ControlChars.Back Then
                If intCurPos > 0 Then
                    txt_Search.Text = txt_Search.Text.Substring(0, intCurPos - 1)
                End If
            Else
                txt_Search.Text = txt_Search.Text & e.KeyChar
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only arrow keys are passed to GridCol_TextSerch; every other key is left to the text box.
    ''' </summary>
    Private Sub txt_Search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Search.KeyDown
        Try

            If e.KeyCode <> Keys.Right And e.KeyCode <> Keys.Left And _
               e.KeyCode <> Keys.Up And e.KeyCode <> Keys.Down Then Exit Sub
            GridCol_TextSerch(sender, dgvDev, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Remembers the current column, filters Dt_Device to rows whose strDevFieldNm value, converted
    ''' to text, starts with the search text, then puts the current cell on the first row in the
    ''' same column. For example, "10" on Dev_Code keeps "10" and "105".
    ''' </summary>
    Private Sub txt_Search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            If dgvDev.RowCount - 1 < 0 Then
            ElseIf dgvDev.RowCount - 1 = 0 Then
                vCurCelId = dgvDev.CurrentCell.ColumnIndex
            Else
                vCurCelId = dgvDev.CurrentCell.ColumnIndex
            End If
            If txt_Search.Text.Trim.Length > 0 Then
                '' Replace Single qoute from string   
                Dt_Device.DefaultView.RowFilter = " Convert([" & strDevFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  "
            Else
                Dt_Device.DefaultView.RowFilter = ""
            End If


            ' After a filter that leaves no rows, the current cell is not moved and the count
            ' label is not updated.
            If dgvDev.RowCount - 1 < 0 Then
                Exit Sub
            End If
            dgvDev.CurrentCell = dgvDev.Item(vCurCelId, 0)
            lbl_TotalRecord.Text = "Total Dev : " & dgvDev.RowCount
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    ''Punch Attendance 

    Private Sub dgvData_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvData.CellEnter
        '' To get the Column name
        strFieldNm = dgvData.Columns.Item(e.ColumnIndex).Name

    End Sub
    ''' <summary>
    ''' Mirrors dgvDev_KeyPress for the punch grid, feeding txt_Search1 instead.
    ''' </summary>
    Private Sub dgvData_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles dgvData.KeyPress
        'This event for serach the contain values in DataGridView
        Try
            Dim intCurPos As Integer
            intCurPos = txt_Search1.Text.Length

            If e.KeyChar = ControlChars.Tab Or e.KeyChar = ChrW(Keys.Escape) Then
                Exit Sub
            End If
            If e.KeyChar = ControlChars.Cr Then
                Exit Sub
            End If

            If e.KeyChar = ControlChars.Back Then
                If intCurPos > 0 Then
                    txt_Search1.Text = txt_Search1.Text.Substring(0, intCurPos - 1)
                End If
            Else
                txt_Search1.Text = txt_Search1.Text & e.KeyChar
            End If


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Arrow keys in the punch search box are passed to GridCol_TextSerch with dgvData.
    ''' </summary>
    Private Sub txt_Search1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Search1.KeyDown
        Try

            If e.KeyCode <> Keys.Right And e.KeyCode <> Keys.Left And _
               e.KeyCode <> Keys.Up And e.KeyCode <> Keys.Down Then Exit Sub
            GridCol_TextSerch(sender, dgvData, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Filters Emp_Punch the same way the device search filters Dt_Device, using strFieldNm.
    ''' LabelTotal shows the filtered count while a search is active and the full row count when it
    ''' is cleared.
    ''' </summary>
    Private Sub txt_Search1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Search1.TextChanged
        Try
            ' Ds_GridRec does not exist until the first download, so typing before then does
            ' nothing.
            If Ds_GridRec Is Nothing Then Exit Sub
            If dgvData.RowCount - 1 < 0 Then
            ElseIf dgvData.RowCount - 1 = 0 Then
                vCurCelId = dgvData.CurrentCell.ColumnIndex
            Else
                vCurCelId = dgvData.CurrentCell.ColumnIndex
            End If

            If txt_Search1.Text.Trim.Length > 0 Then
                ' An empty Emp_Punch leaves the filter and label unchanged.
                If Ds_GridRec.Tables("Emp_Punch").Rows.Count <= 0 Then : Exit Sub : End If
                '' Replace Single qoute from string   
                Ds_GridRec.Tables("Emp_Punch").DefaultView.RowFilter = " Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search1.Text.Trim, "'", " ")) & "%'  "
                LabelTotal.Text = "Total : " & Ds_GridRec.Tables("Emp_Punch").DefaultView.Count
                LabelTotal.Refresh()
            Else
                Ds_GridRec.Tables("Emp_Punch").DefaultView.RowFilter = ""
                LabelTotal.Text = "Total : " & Ds_GridRec.Tables("Emp_Punch").Rows.Count
                LabelTotal.Refresh()
            End If

            ' When the filter leaves no rows, the current cell is not moved.
            If dgvData.RowCount - 1 < 0 Then : Exit Sub : End If
            dgvData.CurrentCell = dgvData.Item(vCurCelId, 0)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


#Region "Attendance_Process_All"

    ''' <summary>
    ''' Processes attendance once for each distinct (dt_start, dt_end) pair among punches whose
    ''' Employee_name is not 'NA'. For each pair, it collects the distinct employee_id values,
    ''' writes them to the static bulk table and runs the stored procedure for that range. Two
    ''' distinct pairs mean two procedure calls.
    ''' </summary>
    Private Sub Attendance_Process_All()
        Try
            Dim dt_SelectedMonth As New DataTable
            Dim dt_SelectedEmp As New DataTable
            Dim dt_ProcessFinal As New DataTable
            Dim dt_GridRec As New DataTable

            ' Works on a copy, so the row filters below do not change what dgvData shows.
            dt_GridRec = Ds_GridRec.Tables("Emp_Punch").Copy
            dt_GridRec.DefaultView.RowFilter = "Employee_name<>'NA'"

            ' ToTable with distinct set to True reduces the rows to unique start and end pairs,
            ' giving one loop pass per range.
            dt_SelectedMonth = dt_GridRec.DefaultView.ToTable(True, "dt_start", "dt_end")

            For Cr As Integer = 0 To dt_SelectedMonth.Rows.Count - 1
                dt_start = dt_SelectedMonth.Rows(Cr).Item("dt_start")
                dt_end = dt_SelectedMonth.Rows(Cr).Item("dt_end")

                dt_GridRec.DefaultView.RowFilter = "Employee_name<>'NA' AND dt_start='" & dt_start & "'"

                ' Distinct employee ids for this range only. If a range has none, Exit Sub ends
                ' the whole method, and later ranges are not processed.
                dt_SelectedEmp = dt_GridRec.DefaultView.ToTable(String.Empty, True, "employee_id")
                If dt_SelectedEmp.Rows.Count = 0 Then : Exit Sub : End If
                ' CraeteStaticBulk_EmpTable must run before the procedure, whose first argument is
                ' strstaticTable.
                CraeteStaticBulk_EmpTable(dt_SelectedEmp, strDatabaseType, "TABLE", "Emp")

                Using objAttProcess As New BCLCommonMaster(G_ConString, "ATTENDANCE_PROCESS_ALL", strDatabaseType, 1)
                    dt_ProcessFinal = objAttProcess.Execute_StoredProcedure(strstaticTable, dt_start, dt_end, 0, strDatabaseType, 0, "").Tables("Attendance_info")
                End Using
            Next
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Clearing the text fires txt_Search1_TextChanged, which removes the punch grid filter and
    ''' resets the total.
    ''' </summary>
    Private Sub btn_Clear_Click(sender As System.Object, e As System.EventArgs) Handles btn_Clear.Click
        txt_Search1.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Clearing fires txt_Search_TextChanged, which removes the device grid filter.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        txt_Search.Clear()
    End Sub


End Class
