' Lists the attendance devices, downloads punch records from the ticked online devices and saves
' them to the database. Each device's brand module is chosen by its BIndex value, and every module
' fills the shared Ds_GridRec. That dataset holds Emp_Punch for display and attendance processing,
' and Tbl_Punch for saving. Grid_Dataset must rebuild Ds_GridRec and Fill_grid must bind it before
' any device is read. Saving either goes through SaveFromDatatable or creates a temporary table,
' bulk-inserts Tbl_Punch into it and runs InsertAttendance. Two search boxes filter each grid by
' the column the user last entered in that grid.
Imports BCLWorkforce
Imports System.Runtime.InteropServices

Public Class frmPunchDownload
    ''' <summary>
    ''' Device master rows bound to dgvDev, so ticks in the "chk" column are stored here; txt_Search
    ''' filters it through its DefaultView.
    ''' </summary>
    Dim Dt_Device As DataTable
    ''' <summary>
    ''' Ds_GridRec is rebuilt by Grid_Dataset on every download and then filled by the brand
    ''' modules; Ds_Emp is reloaded from GetDeviceEmployee on every download and passed to each
    ''' module.
    ''' </summary>
    Dim Ds_GridRec, Ds_Emp As DataSet
    Dim objDevice As BCLDevice
    ''' <summary>
    ''' These per-device settings are overwritten for each ticked row in DownloadAll_DeviceRecord,
    ''' so they only ever hold the values of the device being processed.
    ''' </summary>
    Dim intDevId, IntCompId, intShiftID As Integer
    Dim strDatabaseType, strDevCode, strDevLocation, strDevDirection, strDevCate, strConnType, strIpAddress, strDevVerifyMod, strCompNm, strBrand, strProduct As String
    Dim strCommunication, strDevStatus, strUniqueId, strDevCategory As String
    Dim intPortNum, intCommPort, intbaudRate, intDevLocation, intBindex, intIsCloud As Integer
    ''' <summary>
    ''' Declared Long because the HSeries branch assigns 4294967295, which does not fit in an
    ''' Integer.
    ''' </summary>
    Dim intPassword As Long
    Dim m_BlnMachineOpenStat As Boolean
    Dim m_blnRet, blnNewRec, bRet As Boolean
    Dim m_IntMachineNumber As Integer
    Dim vCurCelId As Integer
    ''' <summary>
    ''' btnDownload_Click sets intLogCount to 0 before a run, hands it to every brand download
    ''' routine and reads it afterwards to report the total and decide whether to save.
    ''' </summary>
    Dim m_intTMachineNumber, m_IntSMachineNumber, m_IntSEnrollNumber, m_IntVerifyMode, m_intYear, m_IntMonth, m_IntDay, m_IntHour, m_IntMinute, m_IntSecond, m_intErrorCode, idwInOutMode, idwWorkcode As Integer, intLogCount As Integer = 1
    Dim n, vMaxLogCnt As Integer
    Dim strEmpCode, strEmpCard, strEmpName, strEmpBranch, strEmpDept, strEmpDesig As String
    Dim strFieldNm, strDevFieldNm As String
    Const gMaxLow As Int16 = 30000
    Dim blnDownload As Boolean = False
    ''' <summary>
    ''' Receives a full copy of the device view and is the table DownloadAll_DeviceRecord walks; its
    ''' row order matches dgvDev.
    ''' </summary>
    Dim dtDeviceForRestore As New DataTable
    ''' <summary>
    ''' Progress window; a new one is created for the download phase and again for the save phase,
    ''' and each is disposed before the next is shown.
    ''' </summary>
    Dim df As New MyProgress
    Public Const gCompressPhotoSize As Int32 = 8192
    Dim dt_start, dt_end As Date
    Dim intStartDay As Integer
    Dim vVerifyMode As Integer
    ''' <summary>
    ''' When False, the prompt to process attendance after a save is skipped; the Load handler sets
    ''' it False for two serial numbers.
    ''' </summary>
    Private blnAutoCalculate As Boolean = True
    Dim Tran_DeviceAttTmp, strDevSerial, strDevSrGot As String
    Dim blnDevSr As Boolean
    Dim intAttStatus, intAntipass As Integer
    Dim stAttStatus, stAntipass As String
    Private intDiv As Integer = 65536
    Dim intDownloadLogsRec As Integer

    '''Methode to move the form to any Panel On MouseDown
    <DllImport("user32.dll")> Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    <DllImport("user32.dll")> Public Shared Function ReleaseCapture() As Boolean
    End Function
    ''' <summary>
    ''' When WM_NCLBUTTONDOWN is sent with HT_CAPTION, Windows treats the press as a press on the
    ''' title bar, so the borderless form can be dragged.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = 2

    ''  Device Information 
    Private Sub Fill_DeviceInfo()
        ' Loads the device master through BCLCommonMaster with the "DEVPUNCHDOWN" key and defines
        ' every visible grid column; errors are shown rather than raised.
        Try
            Dt_Device = New DataTable
            ' The master object is disposed when the Using block ends, but the DataTable it
            ' returned stays in Dt_Device.
            Using lobjDevice As New BCLCommonMaster(G_ConString, "DEVPUNCHDOWN", strDatabaseType, 1)
                Dt_Device = lobjDevice.GetMaster(0, strDatabaseType).Tables(0)
            End Using
            ' The DataSource is cleared before rebinding so the grid drops the binding left from a
            ' previous load.
            dgvDev.DataSource = Nothing
            dgvDev.DataSource = Dt_Device

            dgvDev.GridDateFormat = "dd/MM/yyyy"

            ' The checkbox column must stay the first column, because chkAll writes into column
            ' index 0 and btnDownload_Click filters on chk = 1.
            dgvDev.CreateCheckBox("chk", "", 40S, False, True, False, False)
            dgvDev.CreateTextBox("Dev_Id", "Dev Id", 120S, True, False)
            dgvDev.CreateTextBox("Dev_Code", "Dev Code", 120S, True, True)
            dgvDev.CreateTextBox("Dev_Name", "Device Name", 150S, True, True)
            dgvDev.CreateTextBox("Dev_SortName", "Short Name", 105S, True, True)

            dgvDev.CreateTextBox("Dev_Location", "Location", 150S, True, True)
            dgvDev.CreateTextBox("Brand", "Brand", 150S, True, True)
            dgvDev.CreateTextBox("Dev_Type", "Category", 100S, True, True)
            dgvDev.CreateTextBox("Product", "Model", 100S, True, True)

            dgvDev.CreateTextBox("Dev_Direction", "Direction", 80S, True, True)
            dgvDev.CreateTextBox("Dev_ConType", "Connection Type", 130S, True, True)
            dgvDev.CreateTextBox("Dev_Ip", "IP Address", 110S, True, True)
            dgvDev.CreateTextBox("Dev_PortNum", "Port Number", 120S, True, True)
            dgvDev.CreateTextBox("Dev_Pwd", "Password", 80S, True, False)
            dgvDev.CreateTextBox("Dev_ComPort", "ComPort", 80S, True, True)
            dgvDev.CreateTextBox("Dev_BaudRate", "Baud Rate", 100S, True, True)
            dgvDev.CreateTextBox("Dev_LastLogDown", "Dev_LastLogDown", 80S, True, False)
            dgvDev.CreateTextBox("Dev_WorkingStat", "Status", 80S, True, True)
            dgvDev.CreateTextBox("Branch_id", "Branch_id", 80S, True, False)

            dgvDev.CreateTextBox("server_ip", "server_ip", 0S, True, False)
            dgvDev.CreateTextBox("UniqueId", "Unique Id", 100S, True, True)
            dgvDev.CreateTextBox("BIndex", "BIndex", 100S, True, False)
            dgvDev.CreateTextBox("IsCloud", "IsCloud", 100S, False, False)
            dgvDev.CreateTextBox("Dev_Sno", "Dev_Sno", 100S, False, False)

            ' The first and third columns stay in place when the grid is scrolled sideways.
            dgvDev.Columns(0).Frozen = True
            dgvDev.Columns(2).Frozen = True

            dgvDev.AllowUserToResizeRows = False
            ' The header height can only be set while resizing is enabled, so the mode is switched
            ' on, the height of 22 is applied, and the mode is switched off again to lock it.
            dgvDev.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            dgvDev.ColumnHeadersHeight = 22
            dgvDev.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing

            ' Counts the grid rows after binding; txt_Search_TextChanged updates the same label
            ' when a filter is applied.
            lbl_TotalRecord.Text = "Total Dev : " & dgvDev.RowCount

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub frmPunchDownload_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            lblMessage.Visible = False
            LabelTotal.Visible = False
            ' Every control is disabled first and then only the date pickers are enabled; Save
            ' stays off until a download has filled Ds_GridRec.
            Enable_False(Me)
            dtpFrom.Enabled = True
            dtpTo.Enabled = True
            btnSave.Enabled = False
            Fill_DeviceInfo()
            ' For these two serial numbers, no prompt to process attendance is shown after a save.
            If strSerialNo = "S01443612" Or strSerialNo = "S81352245" Then
                blnAutoCalculate = False
            End If
            ' The border is drawn by BorderPaint, and each resize invalidates the form so the
            ' border is redrawn at the new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub DownloadAll_DeviceRecord(ByVal dtSelectedRec As DataTable)
        ' Walks every row of the table it is given but only acts on rows whose chk is "1" and
        ' whose status is ONLINE. For each such row it connects through the module chosen by
        ' BIndex, downloads the punches into Ds_GridRec and disconnects. It then colours the
        ' matching dgvDev row. CurrRow indexes both this table and dgvDev, so the table must hold
        ' the same rows in the same order as the grid.
        Try
            Dim blnStat As Boolean
            Dim dtStart, dtEnd As Date
            Dim CurrRow As Integer
            blnStat = False
            For CurrRow = 0 To dtSelectedRec.Rows.Count - 1
                ' chkAll stores 1 or 0 in this column, so its string form is compared with "1".
                If dtSelectedRec.Rows(CurrRow).Item("chk").ToString() = "1" Then
                    strBrand = Trim(dtSelectedRec.Rows(CurrRow).Item("Brand").ToString())
                    strDevCategory = Trim(dtSelectedRec.Rows(CurrRow).Item("Dev_Type").ToString()) 'Biometric or RFID Device
                    strProduct = Trim(dtSelectedRec.Rows(CurrRow).Item("Product").ToString())
                    ' These cells are converted to Integer or Long implicitly, so a DBNull or
                    ' non-numeric value throws and ends the whole loop through the outer Catch.
                    intBindex = dtSelectedRec.Rows(CurrRow).Item("BIndex")
                    intIsCloud = dtSelectedRec.Rows(CurrRow).Item("IsCloud")
                    intDevId = Trim(dtSelectedRec.Rows(CurrRow).Item("Dev_Id").ToString())
                    strDevCode = Trim(dtSelectedRec.Rows(CurrRow).Item("Dev_Code").ToString())
                    strDevLocation = Trim(dtSelectedRec.Rows(CurrRow).Item("Dev_Location").ToString())
                    intDevLocation = Trim(dtSelectedRec.Rows(CurrRow).Item("Branch_id").ToString())
                    strDevDirection = Trim(dtSelectedRec.Rows(CurrRow).Item("Dev_Direction").ToString())
                    strCommunication = Trim(dtSelectedRec.Rows(CurrRow).Item("Dev_ConType").ToString())
                    strIpAddress = Trim(dtSelectedRec.Rows(CurrRow).Item("Dev_Ip").ToString())
                    intPortNum = dtSelectedRec.Rows(CurrRow).Item("Dev_PortNum")
                    intPassword = dtSelectedRec.Rows(CurrRow).Item("Dev_Pwd")
                    intCommPort = dtSelectedRec.Rows(CurrRow).Item("Dev_ComPort")
                    intbaudRate = dtSelectedRec.Rows(CurrRow).Item("Dev_BaudRate")
                    strDevStatus = dtSelectedRec.Rows(CurrRow).Item("Dev_WorkingStat").ToString()
                    strUniqueId = dtSelectedRec.Rows(CurrRow).Item("UniqueId").ToString()
                    strDevSrGot = dtSelectedRec.Rows(CurrRow).Item("Dev_sno").ToString()
                    ' The same flag is read again by btnDownload_Click after the loop, where it
                    ' holds the value set for the last ticked row.
                    If cbxNew.Checked Then
                        blnNewRec = True
                    Else
                        blnNewRec = False
                    End If
                    ' Only the date part of each picker is used, so the range runs from midnight
                    ' of the start date.
                    dtStart = dtpFrom.Value.Date : dtEnd = dtpTo.Value.Date
                    ' Devices that are not ONLINE are skipped without connecting, and their rows
                    ' keep their colour.
                    If strDevStatus.ToUpper() = "ONLINE" Then
                        If intBindex = 1 Then 'SbxPC Biometric Machine
                            Dim strIPFlag As String
                            ' Cloud devices are addressed by UniqueId and local devices by
                            ' Dev_Code.
                            If intIsCloud = 1 Then
                                strIPFlag = strUniqueId
                            Else
                                strIPFlag = strDevCode
                            End If
                            sbxpc.SBXPCDLL.DotNET()
                            sbxpc.SBXPCDLL._DisableTranseiveCallback()
                            Select Case Connect_SecurEye(strIPFlag, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)
                                Case False
                                    blnStat = False
                                Case True
                                    Dim intSbxMach As Integer
                                    If intIsCloud = 1 Then
                                        intSbxMach = intSbxMach
                                    Else
                                        ' For a local device, Dev_Code must parse as an Integer
                                        ' for the disconnect call; a non-numeric code throws and
                                        ' stops the loop.
                                        intSbxMach = Integer.Parse(strDevCode)
                                    End If
                                    blnStat = True
                                    ' Ds_GridRec and Ds_Emp are passed in so the module adds the
                                    ' downloaded rows to the shared dataset.
                                    intDownloadLogsRec = PunchDownload_SmackBio(strDevCode, strDevDirection, strDevSrGot, blnNewRec, dtStart, dtEnd, Ds_GridRec, Ds_Emp, strDevCategory, intLogCount, LabelTotal)
                                    sbxpc.SBXPCDLL.Disconnect(intSbxMach)
                            End Select
                        ElseIf intBindex = 5 Then 'HSeries Biometric Machine
                            ' HSeries devices cannot download new records only. The row is skipped
                            ' with a message, and Continue For leaves its colour unchanged.
                            If blnNewRec = True Then
                                MessageBox.Show("This feature not supported by the device with IP Address : " & strIpAddress, "Feature not supported", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Continue For
                            End If
                            ' A zero password is replaced with 4294967295, the largest unsigned
                            ' 32-bit value, before connecting.
                            If intPassword = 0 Then
                                intPassword = 4294967295
                            End If
                            Select Case mHseries.Connect_HSeries(Convert.ToDouble(strDevCode), strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                                Case False
                                    blnStat = False
                                Case True 'Login In Device
                                    intDownloadLogsRec = mHseries.DownloadPunch_Hseries(strDevCode, strDevDirection, strDevSrGot, blnNewRec, dtStart, dtEnd, Ds_GridRec, Ds_Emp, strDevCategory, intLogCount, LabelTotal)
                                    blnStat = True
                                    ' Both H_Bio ports are closed only after a successful
                                    ' download; a failed connect skips these calls.
                                    H_Bio.CloseComMain()
                                    H_Bio.CloseCom()
                            End Select
                        ElseIf intBindex = 2 Then 'ZKTeco Biometric Machine
                            Select Case mZKteco.Connect_Zkeeper(Convert.ToDouble(strDevCode), strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)
                                Case False
                                    blnStat = False
                                Case True
                                    blnStat = True
                                    intDownloadLogsRec = mZKteco.DownloadPunch_Zkeeper(strDevCode, strDevDirection, strDevSrGot, blnNewRec, dtStart, dtEnd, Ds_GridRec, Ds_Emp, strDevCategory, intLogCount, LabelTotal)
                                    ' The ZKTeco session is disconnected only on the success path.
                                    mZKteco.axCZKEM1.Disconnect()
                            End Select
                        ElseIf intBindex = 6 Then 'Hanvon Biometric Machine
                            ' The Hanvon connection uses only the IP address, port and password
                            ' from the row.
                            Select Case mHanFace.Connect_hanvon(strIpAddress, intPortNum, intPassword)
                                Case False
                                    blnStat = False
                                Case True
                                    blnStat = True
                                    intDownloadLogsRec = mHanFace.DownloadPunch_Hanvon(strDevCode, strDevDirection, strDevSrGot, blnNewRec, dtStart, dtEnd, Ds_GridRec, Ds_Emp, strDevCategory, intLogCount, LabelTotal)
                            End Select
                        ElseIf intBindex = 4 Then 'Witeasy Biometric Machine
                            ' The licence number lngLicNo is passed as well, and the last argument
                            ' is always False here.
                            Select Case mWitEasy.Connect_Witeasy(strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand, lngLicNo, False)
                                Case False
                                    blnStat = False
                                Case True
                                    blnStat = True
                                    intDownloadLogsRec = mWitEasy.DownloadPunch_WitEasy(strDevCode, strDevDirection, strDevSrGot, blnNewRec, dtStart, dtEnd, Ds_GridRec, Ds_Emp, strDevCategory, intLogCount, LabelTotal)
                                    ' The FK_DisConnect(1) call runs only after a successful
                                    ' download.
                                    mdlPublic.FK_DisConnect(1)
                            End Select
                        ElseIf intBindex = 7 Then 'RealTime Biometric Machine
                            ' A fresh RealTimeOcx is built for every RealTime device and disposed
                            ' after its download or a failed connect.
                            RealTimeFPclock = New RealTimeOcx
                            ' Both the success and failure branches close the comm port and
                            ' dispose the control, so nothing carries over to the next RealTime
                            ' device.
                            Select Case mRealTime.Connect_RealTime(mRealTime.RealTimeFPclock.AxFPCLOCK, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)
                                Case False
                                    blnStat = False
                                    mRealTime.RealTimeFPclock.AxFPCLOCK.CloseCommPort()
                                    mRealTime.RealTimeFPclock.Dispose()
                                Case True
                                    blnStat = True
                                    intDownloadLogsRec = mRealTime.PunchDownload_RealTime(strDevCode, strDevDirection, strDevSrGot, blnNewRec, dtStart, dtEnd, Ds_GridRec, Ds_Emp, strDevCategory, intLogCount, LabelTotal)
                                    mRealTime.RealTimeFPclock.AxFPCLOCK.CloseCommPort()
                                    mRealTime.RealTimeFPclock.Dispose()
                            End Select
                        End If
                        ' Green marks a device that connected and downloaded, and red marks a
                        ' failed connect.
                        If blnStat Then
                            dgvDev.Rows(CurrRow).DefaultCellStyle.BackColor = Color.Green
                            dgvDev.Rows(CurrRow).DefaultCellStyle.ForeColor = Color.Black
                            dgvDev.Refresh()
                        Else
                            dgvDev.Rows(CurrRow).DefaultCellStyle.BackColor = Color.Red
                            dgvDev.Rows(CurrRow).DefaultCellStyle.ForeColor = Color.Black
                            dgvDev.Refresh()
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            ' Because the Try wraps the whole For loop, one failing device stops the download for
            ' every ticked device after it.
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        ' Validates the selection, then rebuilds the result tables and downloads from every ticked
        ' device. If punches were found, it either saves them now or leaves Save enabled so the
        ' user can save later.
        Try
            If dgvDev.RowCount <= 0 Then
                MessageBox.Show("No device found for download punch", "Please check device....!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            ' Reset before the run, so the total reported below counts only this download.
            intLogCount = 0
            Dim dtSelectedDevices, dtChkedDevices As New DataTable
            ' Copies the current view of Dt_Device, so an active search filter limits which
            ' devices can be downloaded.
            dtSelectedDevices = Dt_Device.DefaultView.ToTable().Copy

            If dtSelectedDevices.Rows.Count > 0 Then
                ' This filter is only used to count ticked rows; the full copy is what gets
                ' downloaded.
                dtSelectedDevices.DefaultView.RowFilter = "chk = 1"
                dtChkedDevices = dtSelectedDevices.DefaultView.ToTable()
            Else
                Return
            End If

            If dtChkedDevices.Rows.Count = 0 Then
                MessageBox.Show("Please select at least one device for download attendance record", "Please select device....!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            df = New MyProgress
            df.show_data("Please Wait ...Processing")
            Me.Cursor = Cursors.Hand
            lblMessage.Visible = True : LabelTotal.Visible = True
            lblMessage.Text = "" : LabelTotal.Text = ""
            blnDownload = True
            btnSave.Enabled = True
            ' dtDeviceForRestore is cleared and refilled with the current copy before each run.
            dtDeviceForRestore.Clear()
            Using LobjDevice As New BCLDevice(G_ConString, 0, strDatabaseType)
                Ds_Emp = LobjDevice.GetDeviceEmployee(strDatabaseType)
            End Using
            ' Grid_Dataset must run before Fill_grid, because Fill_grid binds dgvData to the
            ' Emp_Punch table that Grid_Dataset creates.
            Call Grid_Dataset()
            Call Fill_grid()
            dtDeviceForRestore = dtSelectedDevices.Copy
            ' The unfiltered copy is passed, not dtChkedDevices, so row indexes still match dgvDev
            ' for colouring; DownloadAll_DeviceRecord checks chk itself.
            Call DownloadAll_DeviceRecord(dtDeviceForRestore)
            ' The download progress window is closed and a new one is shown for the save phase.
            df.Dispose()
            df = New MyProgress
            df.show_data("Please Wait ...Processing")
            If intLogCount > 0 Then
                Me.Cursor = Cursors.Default
                MessageBox.Show("Total " & Convert.ToString(intLogCount) & " Punch Download successfully", "Please Verify Records", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Dim blnSavePunch As Boolean = True
                ' For one serial number, or when new records only was chosen, no confirmation is
                ' asked and blnSavePunch stays True, so the punches are saved at once.
                If Not (strSerialNo = "S01443612" Or blnNewRec = True) Then
                    If MessageBox.Show("Do you want to save attendance punch..!", "Please confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' For these five serial numbers, a Yes saves through SaveFromDatatable,
                        ' which disposes the progress window, and returns before the
                        ' temporary-table path.
                        If strSerialNo = "S41541031" Or strSerialNo = "S41540809" Or strSerialNo = "S81352245" Or strSerialNo = "S81352246" Or strSerialNo = "F71653823" Then
                            SaveFromDatatable()
                            Exit Sub
                        End If
                    Else
                        ' On No, nothing is saved but Save was already enabled above, so
                        ' btnSave_Click can save the same Ds_GridRec later.
                        blnSavePunch = False
                    End If
                End If
                If blnSavePunch Then
                    btnSave.Enabled = False : btnExit.Text = "&Close"
                    Using lobjdev As New BCLDevice(G_ConString, 0, strDatabaseType)
                        ' SQL Server drops any old Tran_DeviceAttTmp and recreates it empty with
                        ' SELECT INTO and WHERE 1=2, which copies only the structure of
                        ' Tran_DeviceAttRec. Access uses a new random table name each time. Other
                        ' databases call a stored procedure.
                        If strDatabaseType.ToUpper() = "SQL" Then
                            Tran_DeviceAttTmp = "Tran_DeviceAttTmp"
                            lobjdev.DeleteBackup("if exists (select * from sysobjects where name='" & Tran_DeviceAttTmp & "') begin drop table " & Tran_DeviceAttTmp & " end select * into " & Tran_DeviceAttTmp & " from Tran_DeviceAttRec where 1=2", strDatabaseType)
                        ElseIf strDatabaseType.ToUpper() = "ACCESS" Then
                            Tran_DeviceAttTmp = Create_RandomTableName()
                            Drop_Table(Tran_DeviceAttTmp, strDatabaseType)
                            lobjdev.DeleteBackup("select * into " & Tran_DeviceAttTmp & " from Tran_DeviceAttRec where 1=2", strDatabaseType)
                        Else
                            Tran_DeviceAttTmp = "Tran_DeviceAttTmp"
                            lobjdev.DeleteBackup("SP_Create_Tran_DeviceAttTmp", strDatabaseType)
                        End If
                    End Using
                    Dim intInsertStatus As Integer
                    Using lobjdev As New BCLDevice(G_ConString, 0, strDatabaseType)
                        ' Tbl_Punch is bulk-inserted into the temporary table, and the returned
                        ' count decides whether InsertAttendance runs.
                        intInsertStatus = lobjdev.BulkRecordInsert(Ds_GridRec.Tables("Tbl_Punch"), Tran_DeviceAttTmp, strDatabaseType)
                        If intInsertStatus > 0 Then
                            Using lobjAtt As New BCLDevice(G_ConString, 0, strDatabaseType)
                                If strDatabaseType.ToUpper() = "SQL" Then
                                    lobjAtt.DeleteBackup("Exec InsertAttendance", strDatabaseType)
                                ElseIf strDatabaseType.ToUpper() = "ACCESS" Then
                                    ' For Access, the temporary table name is passed, because it
                                    ' differs on every save.
                                    lobjAtt.InsertDeviceBackUP("InsertAttendance", strDatabaseType, Tran_DeviceAttTmp)
                                Else
                                    lobjAtt.DeleteBackup("InsertAttendance", strDatabaseType)
                                End If
                            End Using
                            ' The processing prompt appears only when blnAutoCalculate is True and
                            ' at least one row was inserted.
                            If blnAutoCalculate Then
                                If MessageBox.Show("Do you wish to process attendance..!", "Please confirm...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                    Attendance_Process_All()
                                End If
                            End If

                            MessageBox.Show("Total " & System.Convert.ToUInt64(intInsertStatus) & " Employee Punch Updated...!", "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            btnDownload.Enabled = True : btnSave.Enabled = False : dgvData.Refresh() : btnExit.Text = "E&xit"
                        Else
                            MessageBox.Show("Insert Employee Punch Failed", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End Using
                End If
            Else
                ' When no punches were downloaded, the progress window is closed and Download is
                ' enabled again for another try.
                df.Dispose()
                Me.Cursor = Cursors.Default
                btnDownload.Enabled = True
                MessageBox.Show("Sorry no records for download", "Try Again", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

            lblMessage.Text = "Success!"
            Me.Cursor = Cursors.Default
            dgvDev.Refresh()
            df.Dispose()

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' On any failure the progress window is closed and the cursor restored before the
            ' error is shown.
            df.Dispose()
            Me.Cursor = Cursors.Default
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sends the whole Tbl_Punch table to InsertFromTableReturn with "SQL" as the database type,
    ''' whatever strDatabaseType holds. It then resets the buttons and labels to their state before
    ''' a download.
    ''' </summary>
    Private Sub SaveFromDatatable()
        Try
            Using lobjMaster As New BCLCommonMaster(G_ConString, "ATTENDANCE", "SQL", intGlobalUserID)
                Dim ds As DataSet = lobjMaster.InsertFromTableReturn(Ds_GridRec.Tables("Tbl_Punch"), "SQL")
                MessageBox.Show("Employee Punch Updated...!", "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Using
            btnDownload.Enabled = True : btnSave.Enabled = False : dgvData.Refresh() : btnExit.Text = "E&xit" : lblMessage.Text = ""
            LabelTotal.Text = "" : lblMessage.Visible = False : LabelTotal.Visible = False
            ' Disposes the shared progress window, which btnDownload_Click relies on when it exits
            ' right after calling this method.
            df.Dispose()
        Catch ex As Exception
            df.Dispose()
            Me.Cursor = Cursors.Default
            ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub cbxNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxNew.Click
        Try
            ' While new records only is ticked, the date pickers are disabled;
            ' DownloadAll_DeviceRecord still reads their current values.
            If cbxNew.Checked Then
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
    ''' Binds dgvData to Emp_Punch and defines its columns, so it must run after Grid_Dataset has
    ''' built that table.
    ''' </summary>
    Private Sub Fill_grid()
        Using lobjDevice As New BCLDevice(G_ConString, 0, strDatabaseType)
            Try
                dgvData.DataSource = Nothing
                dgvData.DataSource = Ds_GridRec.Tables("Emp_Punch")
                dgvData.CreateTextBox("Employee_Code", "Employee Code", 80S, True, False)
                dgvData.CreateTextBox("Card_No", "Card No", 90S, True, True)
                dgvData.CreateTextBox("Employee_Name", "Employee Name", 150S, True, True)
                dgvData.CreateTextBox("Branch", "Branch", 150S, True, True)
                dgvData.CreateTextBox("Department", "Department", 150S, True, True)
                dgvData.CreateTextBox("Designation", "Designation", 150S, True, True)
                dgvData.CreateTextBox("Punch_Time", "Punch Time", 140S, True, True)
                dgvData.CreateTextBox("employee_id", "employee_id", 0, True, False)
                dgvData.CreateTextBox("start_day", "start_day", 0, True, False)
                dgvData.CreateTextBox("dt_start", "dt_start", 120S, True, False)
                dgvData.CreateTextBox("dt_end", "dt_end", 120S, True, False)
                ' The third column takes the width left over when the grid is resized.
                dgvData.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using

    End Sub

    ''' <summary>
    ''' Builds a new Ds_GridRec on each download, so results from the previous run are dropped.
    ''' Emp_Punch is shown in dgvData and supplies employee_id, dt_start and dt_end to
    ''' Attendance_Process_All. Tbl_Punch is the table that both save paths write to the database.
    ''' </summary>
    Private Sub Grid_Dataset()
        Try
            Ds_GridRec = New DataSet
            Dim dt_Head As New DataTable("Emp_Punch")
            dt_Head.Columns.Add("Employee_Code", System.Type.GetType("System.String"))
            dt_Head.Columns.Add("Card_No", System.Type.GetType("System.String"))
            dt_Head.Columns.Add("Employee_Name", System.Type.GetType("System.String"))
            dt_Head.Columns.Add("Branch", System.Type.GetType("System.String"))
            dt_Head.Columns.Add("Department", System.Type.GetType("System.String"))
            dt_Head.Columns.Add("Designation", System.Type.GetType("System.String"))
            dt_Head.Columns.Add("Punch_Time", System.Type.GetType("System.DateTime"))
            dt_Head.Columns.Add("employee_id", System.Type.GetType("System.Int32"))
            dt_Head.Columns.Add("start_day", System.Type.GetType("System.Int32"))
            dt_Head.Columns.Add("dt_start", System.Type.GetType("System.DateTime"))
            dt_Head.Columns.Add("dt_end", System.Type.GetType("System.DateTime"))
            Ds_GridRec.Tables.Add(dt_Head)

            ' The temporary table is created from the structure of Tran_DeviceAttRec, so
            ' BulkRecordInsert writes the columns of this table into it.
            Dim dt_Detail As New DataTable("Tbl_Punch")
            dt_Detail.Columns.Add("Punch_month", System.Type.GetType("System.DateTime"))
            dt_Detail.Columns.Add("Emp_id", System.Type.GetType("System.Int32"))
            dt_Detail.Columns.Add("Card_Number", System.Type.GetType("System.String"))
            dt_Detail.Columns.Add("Att_PunchDownDate", System.Type.GetType("System.DateTime"))
            dt_Detail.Columns.Add("Att_PunchRecDate", System.Type.GetType("System.DateTime"))
            dt_Detail.Columns.Add("Dev_Id", System.Type.GetType("System.String"))
            dt_Detail.Columns.Add("Dev_Location", System.Type.GetType("System.Int32"))
            dt_Detail.Columns.Add("Dev_Direction", System.Type.GetType("System.String"))
            dt_Detail.Columns.Add("Punch_RawDate", System.Type.GetType("System.DateTime"))
            dt_Detail.Columns.Add("Dev_Verify", System.Type.GetType("System.String"))
            dt_Detail.Columns.Add("Punch_Tag", System.Type.GetType("System.String"))
            dt_Detail.Columns.Add("Aprved_Tag", System.Type.GetType("System.String"))
            dt_Detail.Columns.Add("Apl_userid", System.Type.GetType("System.Int32"))
            dt_Detail.Columns.Add("comp_id", System.Type.GetType("System.Int32"))
            dt_Detail.Columns.Add("Punch_Img", System.Type.GetType("System.Byte[]"))
            dt_Detail.Columns.Add("remarks", System.Type.GetType("System.String"))
            dt_Detail.Columns.Add("tran_id", System.Type.GetType("System.Int64"))
            dt_Detail.Columns.Add("shift_id", System.Type.GetType("System.Int32"))
            dt_Detail.Columns.Add("dev_sno", System.Type.GetType("System.String"))
            dt_Detail.Columns.Add("att_status", System.Type.GetType("System.String"))
            dt_Detail.Columns.Add("antipass", System.Type.GetType("System.String"))
            Ds_GridRec.Tables.Add(dt_Detail)
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Declared outside the Try so the Catch can drop the temporary table if the save fails
        ' partway.
        Dim TempTable As String = String.Empty
        Try
            Me.Cursor = Cursors.Default
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Uses the same five serial numbers and the same SaveFromDatatable path as
                ' btnDownload_Click.
                If strSerialNo = "S41541031" Or strSerialNo = "S41540809" Or strSerialNo = "S81352245" Or strSerialNo = "S81352246" Or strSerialNo = "F71653823" Then
                    SaveFromDatatable()
                    Exit Sub
                Else
                    ' Repeats the temporary-table, bulk-insert and InsertAttendance sequence from
                    ' btnDownload_Click for data that was downloaded earlier but not saved.
                    Using lobjdev As New BCLDevice(G_ConString, 0, strDatabaseType)
                        If strDatabaseType.ToUpper() = "SQL" Then
                            TempTable = "Tran_DeviceAttTmp"
                            lobjdev.DeleteBackup("if exists (select * from sysobjects where name='" & TempTable & "') begin drop table " & TempTable & " end select * into " & TempTable & " from Tran_DeviceAttRec where 1=2", strDatabaseType)
                        ElseIf strDatabaseType.ToUpper() = "ACCESS" Then
                            TempTable = Create_RandomTableName()
                            Drop_Table(TempTable, strDatabaseType)
                            lobjdev.DeleteBackup("select * into " & TempTable & " from Tran_DeviceAttRec where 1=2", strDatabaseType)
                        Else
                            TempTable = "Tran_DeviceAttTmp"
                            lobjdev.DeleteBackup("SP_Create_Tran_DeviceAttTmp", strDatabaseType)
                        End If
                    End Using
                    Dim intInsertStatus As Integer
                    Using lobjdev As New BCLDevice(G_ConString, 0, strDatabaseType)
                        intInsertStatus = lobjdev.BulkRecordInsert(Ds_GridRec.Tables("Tbl_Punch"), TempTable, strDatabaseType)
                        If intInsertStatus > 0 Then
                            Using lobjAtt As New BCLDevice(G_ConString, 0, strDatabaseType)
                                If strDatabaseType.ToUpper() = "SQL" Then
                                    lobjAtt.DeleteBackup("Exec InsertAttendance", strDatabaseType)
                                ElseIf strDatabaseType.ToUpper() = "ACCESS" Then
                                    lobjAtt.InsertDeviceBackUP("InsertAttendance", strDatabaseType, TempTable)
                                Else
                                    lobjAtt.DeleteBackup("InsertAttendance", strDatabaseType)
                                End If
                            End Using
                            If blnAutoCalculate Then
                                If MessageBox.Show("Do you wish to process attendance..!", "Please confirm...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                    Attendance_Process_All()
                                End If
                            End If
                            MessageBox.Show("Total " & System.Convert.ToUInt64(intInsertStatus) & " Employee Punch Updated...!", "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            MessageBox.Show("Insert Employee Punch Failed", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End Using
                    ' Save is disabled after this attempt whether the insert count was positive or
                    ' not.
                    btnSave.Enabled = False : btnExit.Text = "&Close"
                End If
            End If
        Catch ex As Exception
            ' TempTable is still empty if the failure happened before a name was chosen, and then
            ' nothing is dropped.
            If TempTable.Length > 0 Then
                Drop_Table(TempTable, strDatabaseType)
            End If
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Public Sub New(Optional ByVal strDbType As String = "SQL")
        ' Only the blnSqlServer branch changes strDatabaseType; otherwise the argument, "SQL" by
        ' default, sets the database type.
        strDatabaseType = strDbType
        If blnSqlServer = True Then
            strDatabaseType = "SQL"
        ElseIf blnAccess = True Then
            strDbType = "ACCESS"
        Else
            strDbType = "ORACLE"
        End If
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            ' With the caption "&Cancel", the form is reset to its state before a download and
            ' stays open; any other caption closes it.
            If btnExit.Text = "&Cancel" Then
                btnDownload.Enabled = True : btnSave.Enabled = False : dgvData.DataSource = Nothing : dgvData.Refresh() : btnExit.Text = "E&xit" : lblMessage.Text = ""
                LabelTotal.Text = "" : lblMessage.Visible = False : LabelTotal.Visible = False
                Exit Sub
            Else
                blnDownload = True
                ' The form is closed before the home screen is shown. Closing, not disposing,
                ' ends a dialog so that the forms ShowDialog disabled are enabled again (under
                ' Mono only FormClosed does that); shown inside the main window, it is disposed.
                Me.Close()
                myStartupForm.MYHome()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a one-pixel blue border only when the form itself is painted. Width - 1 and Height - 1
    ''' keep the right and bottom edges inside the client area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim ctl As Control = DirectCast(sender, Control)
        If ctl.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Declared with the same name as Control.Invalidate so that the AddressOf in the Load handler
    ''' binds to it; it repaints the whole form.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.Invalidate()
    End Sub

    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Header.MouseDown, pnl_Header.MouseDown
        ' Mouse capture is released first, so the caption message can start the system move loop
        ' for the drag.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' Ticks or unticks column 0 in every row the grid shows, so rows hidden by the device filter
    ''' keep their state. AcceptChanges then commits the edits in Dt_Device.
    ''' </summary>
    Private Sub chkAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        Try
            Dim CurrRow As Integer
            If chkAll.Checked = True Then
                For CurrRow = 0 To dgvDev.Rows.Count - 1
                    dgvDev.Item(0, CurrRow).Value = 1
                Next
            Else
                For CurrRow = 0 To dgvDev.Rows.Count - 1
                    dgvDev.Item(0, CurrRow).Value = 0
                Next
            End If
            Dt_Device.AcceptChanges()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgvDev_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDev.CellEnter
        ' The column name is kept so the device search applies to the column the user last
        ' entered in this grid.
        strDevFieldNm = dgvDev.Columns(e.ColumnIndex).Name
    End Sub

    ''' <summary>
    ''' Typing while dgvDev has focus is passed to txt_Search, which filters through its TextChanged
    ''' handler. Tab, Escape and Enter are ignored, and Backspace removes the last character when
    ''' there is one.
    ''' </summary>
    Private Sub dgvDev_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvDev.KeyPress
        Try
            Dim intI As Integer
            intI = txt_Search.Text.Length
            If (e.KeyChar = ControlChars.Tab) Or e.KeyChar = Chr(27) Then Exit Sub
            If e.KeyChar = ControlChars.Cr Then Exit Sub
            If e.KeyChar = ControlChars.Back Then
                If intI > 0 Then
                    txt_Search.Text = txt_Search.Text.Substring(0, intI - 1)
                End If
            Else
                txt_Search.Text = txt_Search.Text & e.KeyChar
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    Private Sub txt_Search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Search.KeyDown
        Try
            ' Only arrow keys are forwarded to GridCol_TextSerch; every other key is left to the
            ' text box.
            If e.KeyCode <> Keys.Right And e.KeyCode <> Keys.Left And e.KeyCode <> Keys.Up And e.KeyCode <> Keys.Down Then Exit Sub
            GridCol_TextSerch(CType(sender, CustomTextBox.CustomTextBox), dgvDev, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the current column index, then applies a prefix LIKE filter on the column stored in
    ''' strDevFieldNm, comparing its value as text. For example, typing 12 in Dev_Code gives Like
    ''' '12%', which matches 12 and 120 but not 312. Single quotes become spaces before escaping, so
    ''' they cannot end the literal.
    ''' </summary>
    Private Sub txt_Search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            If dgvDev.RowCount - 1 < 0 Then
                vCurCelId = vCurCelId
            ElseIf dgvDev.RowCount - 1 = 0 Then
                vCurCelId = dgvDev.CurrentCell.ColumnIndex
            Else
                vCurCelId = dgvDev.CurrentCell.ColumnIndex
            End If
            If txt_Search.Text.Trim.Length > 0 Then
                Dt_Device.DefaultView.RowFilter = " Convert([" & strDevFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  "
            Else
                Dt_Device.DefaultView.RowFilter = ""
            End If
            If dgvDev.RowCount - 1 < 0 Then Exit Sub
            ' After filtering, the current cell moves to the first row in the same column, so that
            ' column is still the search target.
            dgvDev.CurrentCell = dgvDev(vCurCelId, 0)
            lbl_TotalRecord.Text = "Total Dev : " & dgvDev.RowCount
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Stores the last entered column of the punch grid, which txt_Search1_TextChanged uses as the
    ''' search column.
    ''' </summary>
    Private Sub dgvData_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvData.CellEnter
        strFieldNm = dgvData.Columns(e.ColumnIndex).Name
    End Sub

    ''' <summary>
    ''' Same key routing as dgvDev_KeyPress, but the text goes to txt_Search1 for the punch grid.
    ''' </summary>
    Private Sub dgvData_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvData.KeyPress
        Dim intI As Integer
        Try
            intI = txt_Search1.Text.Length
            If (e.KeyChar = ControlChars.Tab) Or e.KeyChar = Chr(27) Then Exit Sub
            If e.KeyChar = ControlChars.Cr Then Exit Sub
            If e.KeyChar = ControlChars.Back Then
                If intI > 0 Then
                    txt_Search1.Text = txt_Search1.Text.Substring(0, intI - 1)
                End If
            Else
                txt_Search1.Text = txt_Search1.Text & e.KeyChar
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_Search1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Search1.KeyDown
        Try
            If e.KeyCode <> Keys.Right And e.KeyCode <> Keys.Left And e.KeyCode <> Keys.Up And e.KeyCode <> Keys.Down Then Exit Sub
            GridCol_TextSerch(CType(sender, CustomTextBox.CustomTextBox), dgvData, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub txt_Search1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Search1.TextChanged
        Try
            ' Before the first download Ds_GridRec does not exist yet, so typing does nothing.
            If Ds_GridRec Is Nothing Then
                Exit Sub
            End If
            If dgvData.RowCount - 1 < 0 Then
                vCurCelId = vCurCelId
            ElseIf dgvData.RowCount - 1 = 0 Then
                vCurCelId = dgvData.CurrentCell.ColumnIndex
            Else
                vCurCelId = dgvData.CurrentCell.ColumnIndex
            End If
            If txt_Search1.Text.Trim.Length > 0 Then
                ' No filter is applied while Emp_Punch has no rows.
                If Ds_GridRec.Tables("Emp_Punch").Rows.Count <= 0 Then Exit Sub
                Ds_GridRec.Tables("Emp_Punch").DefaultView.RowFilter = " Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search1.Text.Trim, "'", " ")) & "%'  "
                ' The label shows the number of filtered rows, and clearing the search shows the
                ' full row count again.
                LabelTotal.Text = "Total : " & Ds_GridRec.Tables("Emp_Punch").DefaultView.Count
                LabelTotal.Refresh()
            Else
                Ds_GridRec.Tables("Emp_Punch").DefaultView.RowFilter = ""
                LabelTotal.Text = "Total : " & Ds_GridRec.Tables("Emp_Punch").Rows.Count
                LabelTotal.Refresh()
            End If
            If dgvData.RowCount - 1 < 0 Then Exit Sub
            dgvData.CurrentCell = dgvData(vCurCelId, 0)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        ' Clearing the text raises TextChanged, which removes the punch-grid filter.
        txt_Search1.Text = String.Empty
    End Sub

    'Attendance Process Start
    Private Sub Attendance_Process_All()
        ' Collects the distinct dt_start and dt_end pairs from rows whose name is not 'NA' and
        ' makes one pass per pair. Each pass writes that period's distinct employee ids to a bulk
        ' table and runs the ATTENDANCE_PROCESS_ALL procedure over the range. For example, punches
        ' that share one period and a few that share another give two passes.
        Try
            Dim dtGrid As New DataTable
            Dim dtDeviceEmp As New DataTable
            Dim dtEmployee, dtTemp As New DataTable
            Dim CurrRow As Integer
            dtTemp = Ds_GridRec.Tables("Emp_Punch").Copy
            dtTemp.DefaultView.RowFilter = "Employee_name<>'NA'"
            dtGrid = dtTemp.DefaultView.ToTable(True, "dt_start", "dt_end")
            For CurrRow = 0 To dtGrid.Rows.Count - 1
                dt_start = dtGrid.Rows(CurrRow).Item("dt_start") : dt_end = dtGrid.Rows(CurrRow).Item("dt_end")
                ' The rows other than 'NA' are narrowed to one period by dt_start alone, then
                ' reduced to distinct employee_id values.
                dtTemp.DefaultView.RowFilter = "Employee_name<>'NA' AND dt_start='" & dt_start & "'"
                dtDeviceEmp = dtTemp.DefaultView.ToTable(String.Empty, True, "employee_id")
                ' A period with no matching employees ends the whole method, so any periods after
                ' it are not processed.
                If dtDeviceEmp.Rows.Count = 0 Then Exit Sub
                ' The id table written here is the one named by strstaticTable, which the next
                ' call passes to the procedure.
                CraeteStaticBulk_EmpTable(dtDeviceEmp, strDatabaseType, "TABLE", "Emp")
                Using MasterProcess As New BCLCommonMaster(G_ConString, "ATTENDANCE_PROCESS_ALL", strDatabaseType, 1)
                    dtEmployee = MasterProcess.Execute_StoredProcedure(strstaticTable, dt_start, dt_end, 0, strDatabaseType, 0, "").Tables("Attendance_info")
                End Using
            Next
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Clearing the device search box raises TextChanged, which removes the device filter.
        txt_Search.Clear()
    End Sub
End Class
