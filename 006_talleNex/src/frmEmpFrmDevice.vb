' Lists the registered attendance devices and lets the user tick some of them. It reads the
' employee records held on the ticked online devices into one in-memory Emp_Punch table, then
' imports them through a staging table. btnDownload_Click rebuilds that table and calls
' DownloadAll_DeviceRecord, which picks a vendor-specific connect and download path from each
' row's BIndex, and then offers to save. btnSave_Click runs the same save if that offer was
' declined. The save creates a staging table for the configured database type, bulk inserts the
' rows, may clear the images, and lists the duplicates the import master returns. Two search boxes
' filter the device grid and the downloaded grid by prefix.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports ADODB
Imports System.IO.Ports
Imports System.Net.Mail
Imports BCLWorkforce
Imports talleNex.sbxpc
Imports System.Drawing.Drawing2D



Partial Public Class frmEmpFrmDevice

    ''' <summary>
    ''' Device master rows bound to dgvDev. The search filter lives on its DefaultView, and the
    ''' download loop walks the whole table, ticked rows or not.
    ''' </summary>
    Dim Dt_Device As DataTable
    ''' <summary>
    ''' Ds_GridRec holds the single Emp_Punch table that every device download appends to and that
    ''' the save bulk inserts; Grid_Dataset replaces it on every download click.
    ''' </summary>
    Dim Ds_GridRec, Ds_Emp As DataSet
    Dim objDevice As BCLDevice
    Dim intDevId, IntCompId As Integer
    ''' <summary>
    ''' Staging table name for the current save: the fixed name Dev_EmpTmp for SQL and
    ''' stored-procedure databases, and a generated name on each save for Access.
    ''' </summary>
    Dim Dev_EmpTmp As String
    ''' <summary>
    ''' Database type passed to the constructor; every BCL call and the choice of staging-table DDL
    ''' depend on it.
    ''' </summary>
    Private strDatatabaseType As String

    '=====================Device Infomation=================================
    Dim strDevCode, strDevLocation, strDevDirection, strDevCate As String
    ''' <summary>
    ''' These device fields are overwritten for each ticked row inside DownloadAll_DeviceRecord, so
    ''' after the loop they hold only the last device read.
    ''' </summary>
    Dim strConnType, strIpAddress, strDevVerifyMod As String
    Dim strCompNm, strBrand, strProduct, strCommunication As String
    Dim strDevStatus, strUniqueId, strDevCategory, strDevSrGot As String
    Dim intPortNum, intCommPort, intbaudRate, intDevLocation As Integer
    Dim intBindex, intIsCloud As Integer
    ''' <summary>
    ''' Declared Long so that the value 4294967295, which replaces a zero password for H-series
    ''' devices, fits.
    ''' </summary>
    Dim intPassword As Long

    '=======================================================================
    Dim m_BlnMachineOpenStat As Boolean
    Dim m_blnRet, blnNewRec, bRet As Boolean
    Dim blnName As Boolean
    '========================HSeries====================================================
    Dim m_IntMachineNumber As Integer
    ''' <summary>
    ''' Column index of dgvDev's current cell, saved before a search filter changes so the cursor
    ''' can return to the same column on the first row; the downloaded-grid search reuses it too.
    ''' </summary>
    Dim vCurCelId As Integer
    Dim m_intTMachineNumber As Integer
    Dim m_IntSMachineNumber As Integer
    Dim m_IntSEnrollNumber As Integer
    Dim m_IntVerifyMode As Integer
    Dim m_intErrorCode As Integer
    Dim idwInOutMode As Integer
    Dim idwWorkcode, vFingerNumber As Integer
    Dim vPrivilege As Integer
    Dim vEnable As Integer
    ''' <summary>
    ''' Reset to 0 before each download and passed to the vendor download routines; both buttons
    ''' test it for a value above 0 to decide whether there is anything to save.
    ''' </summary>
    Dim intDownloadRec As Integer = 0
    Dim n As Integer
    Dim vMaxLogCnt As Integer

    '==========================================================
    '============ Employee Variable ============
    Dim strEmpCode, strEmpCard, strEmpName, strEmpBranch, strEmpDept, strEmpDesig As String
    ''' <summary>
    ''' Name of the column that the device-grid search filters on, taken from the cell entered last.
    ''' </summary>
    Dim strFieldNm As String
    Const gMaxLow As Short = 30000
    Public Const gCompressPhotoSize As Integer = 8192
    Private blnDownload As Boolean = False
    ''' <summary>
    ''' Cleared before each download. Once any ticked online device is an S-B500 or Picture product
    ''' it stays True for the whole batch, and the save then keeps the images.
    ''' </summary>
    Private blnPictureDev As Boolean = False

    ''' <summary>
    ''' SendMessage and ReleaseCapture are used together by the header MouseDown handler to drag the
    ''' form.
    ''' </summary>
    Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean

    ''' <summary>
    ''' Holds the rows that were ticked at the most recent download click.
    ''' </summary>
    Private dtDeviceForRestore As New DataTable
    ''' <summary>
    ''' Progress window; each click creates and disposes it several times, and each path disposes
    ''' the current instance before showing its result.
    ''' </summary>
    Private df As New MyProgress
    ''' <summary>
    ''' Loads the device master under the key FRMBACKUPFINGRE for the configured database type,
    ''' binds it to dgvDev, and sets up the tick column and the text columns. Exceptions go to
    ''' ShowErrorMessage, leaving the grid as far as it got.
    ''' </summary>
    Private Sub Fill_DeviceInfo()
        Try
            Dt_Device = New DataTable
            Using BCLMaster As New BCLCommonMaster(G_ConString, "FRMBACKUPFINGRE", strDatatabaseType, 1)
                Dt_Device = BCLMaster.GetMaster(0, strDatatabaseType).Tables(0)
            End Using
            ' Clears the old binding before the fresh table is attached.
            dgvDev.DataSource = Nothing
            dgvDev.DataSource = Dt_Device

            dgvDev.GridDateFormat = "dd/MM/yyyy"
            dgvDev.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgvDev.CreateTextBox("Dev_Id", "Dev Id", 120, True, False)
            dgvDev.CreateTextBox("Dev_Code", "Code", 110, True, True)
            dgvDev.CreateTextBox("Dev_Name", "Name", 150, True, True)
            dgvDev.CreateTextBox("Dev_SortName", "Short Name", 100, True, True)
            dgvDev.CreateTextBox("Dev_Location", "Location", 150, True, True)
            dgvDev.CreateTextBox("Brand", "Brand", 150, True, True)
            dgvDev.CreateTextBox("Dev_Type", "Category", 100, True, True)
            dgvDev.CreateTextBox("Product", "Product", 100, True, True)
            dgvDev.CreateTextBox("Dev_Direction", "Direction", 80, True, False)
            dgvDev.CreateTextBox("Dev_ConType", "Connection Type", 120, True, False)
            dgvDev.CreateTextBox("Dev_Ip", "IP Address", 110, True, False)
            dgvDev.CreateTextBox("Dev_PortNum", "Port Number", 100, True, False)
            dgvDev.CreateTextBox("Dev_Pwd", "Password", 80, True, False)
            dgvDev.CreateTextBox("Dev_ComPort", "Comm. Port", 100, True, False)
            dgvDev.CreateTextBox("Dev_BaudRate", "Baud Rate", 100, True, False)
            dgvDev.CreateTextBox("Dev_LastLogDown", "Dev_LastLogDown", 80, True, False)
            dgvDev.CreateTextBox("Dev_WorkingStat", "Status", 80, True, False)
            dgvDev.CreateTextBox("Branch_id", "Branch_id", 80, True, False)
            dgvDev.CreateTextBox("server_ip", "server_id", 0, True, False)
            dgvDev.CreateTextBox("UniqueId", "Unique Id", 100, True, True)
            dgvDev.CreateTextBox("dev_sno", "Serial No", 100, True, False)
            dgvDev.CreateTextBox("dev_for", "Device For", 100, True, False)
            dgvDev.CreateTextBox("dev_location_id", "dev_location_id", 0, False, False)
            dgvDev.CreateTextBox("row_num", "row_num", 100, True, False)
            dgvDev.CreateTextBox("BIndex", "BIndex", 100, True, False)
            dgvDev.CreateTextBox("IsCloud", "IsCloud", 100, False, False)
            ' Freezing the tick column keeps it visible while the many device columns scroll
            ' sideways.
            dgvDev.Columns("chk").Frozen = True
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Themes the form, hides the status labels, loads the device list and hooks the border
    ''' painting. Save stays disabled until a download has run.
    ''' </summary>
    Private Sub frmPunchDownload_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, gBoxColor, gGridRowColor, gGridRowAltColor)
            lblMessage.Visible = False
            LabelTotal.Visible = False
            Enable_False(Me)
            btnSave.Enabled = False
            Fill_DeviceInfo()
            Me.txt_Search1.Enabled = True
            ' Paint draws the border, and Resize invalidates the form so the border is redrawn at
            ' the new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#Region "Methods for Download Attendance record from Device (All devices)"

    ''' <summary>
    ''' Walks every row of the given table, ticked or not, and handles only rows whose chk is "1"
    ''' and whose status is ONLINE. It copies each row into the device fields, connects through the
    ''' vendor library that BIndex selects, and for some families downloads employees into
    ''' Ds_GridRec. A failed connect skips only that device. Any exception stops the remaining
    ''' devices and shows its message.
    ''' </summary>
    Private Sub DownloadAll_DeviceRecord(ByVal dtSelectedRec As DataTable)
        Dim ret = True
        Try
            Dim intDeviceCount As Integer = 0
            For intDeviceCount = 0 To dtSelectedRec.Rows.Count - 1
                ' chk is compared as text, so only a stored 1 passes; 0 or an empty cell is
                ' skipped.
                If dtSelectedRec.Rows(intDeviceCount).Item("chk").ToString = "1" Then
                    strBrand = Trim(dtSelectedRec.Rows(intDeviceCount).Item("Brand").ToString())
                    strDevCategory = Trim(dtSelectedRec.Rows(intDeviceCount).Item("Dev_Type").ToString())
                    strProduct = Trim(dtSelectedRec.Rows(intDeviceCount).Item("Product").ToString())
                    ' The numeric columns use implicit conversion; a DBNull or non-numeric value
                    ' throws, and the Catch then ends the loop for every device after it.
                    intBindex = dtSelectedRec.Rows(intDeviceCount).Item("BIndex")
                    intIsCloud = dtSelectedRec.Rows(intDeviceCount).Item("IsCloud")
                    strDevCode = dtSelectedRec.Rows(intDeviceCount).Item("Dev_Code").ToString()
                    strDevLocation = dtSelectedRec.Rows(intDeviceCount).Item("Dev_Location").ToString()
                    strProduct = dtSelectedRec.Rows(intDeviceCount).Item("Product").ToString()
                    strCommunication = dtSelectedRec.Rows(intDeviceCount).Item("Dev_ConType").ToString()
                    strIpAddress = dtSelectedRec.Rows(intDeviceCount).Item("Dev_Ip").ToString()
                    intPortNum = dtSelectedRec.Rows(intDeviceCount).Item("Dev_PortNum")
                    intPassword = dtSelectedRec.Rows(intDeviceCount).Item("Dev_Pwd")
                    intCommPort = dtSelectedRec.Rows(intDeviceCount).Item("Dev_ComPort")
                    intbaudRate = dtSelectedRec.Rows(intDeviceCount).Item("Dev_BaudRate")
                    strDevStatus = dtSelectedRec.Rows(intDeviceCount).Item("Dev_WorkingStat").ToString()
                    strUniqueId = dtSelectedRec.Rows(intDeviceCount).Item("UniqueId").ToString()
                    strDevSrGot = dtSelectedRec.Rows(intDeviceCount).Item("Dev_sno").ToString()

                    ' The status check ignores letter case, and devices that are not online are
                    ' skipped without a message.
                    If strDevStatus.ToUpper = "ONLINE" Then
                        ' The flag is never cleared inside the loop, so one picture device marks
                        ' the whole batch.
                        If strProduct = "S-B500" Or strProduct = "Picture" Then blnPictureDev = True
                        ' BIndex picks the device family: 1, 5, 2, 6, 4 or 7. Any other value
                        ' leaves the row unprocessed.
                        If intBindex = 1 Then

                            Dim strdevid As String
                            ' Cloud devices are addressed by UniqueId and local devices by
                            ' Dev_Code.
                            If intIsCloud = 1 Then
                                strdevid = strUniqueId
                            Else
                                strdevid = strDevCode
                            End If
                            ' Both library setup calls run again before every SmackBio connect.
                            sbxpc.SBXPCDLL.DotNET()
                            sbxpc.SBXPCDLL._DisableTranseiveCallback()
                            Dim blnret_SecurEnhanced As Boolean = Connect_SecurEye(strdevid, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)
                            ' A False connect result moves on to the next row, so one unreachable
                            ' device does not stop the batch.
                            If blnret_SecurEnhanced = False Then
                                Continue For
                            Else
                                If blnret_SecurEnhanced = ret Then
                                    Dim devid As Integer
                                    If intIsCloud = 1 Then
                                        devid = devid
                                    Else
                                        ' Integer.Parse throws on a code that is not numeric,
                                        ' which ends the loop through the outer Catch. The parsed
                                        ' id is used for the Disconnect after the download.
                                        devid = Integer.Parse(strDevCode)
                                    End If

                                    ' The download returns the dataset and it is assigned back, so
                                    ' rows from every device build up in one Emp_Punch table.
                                    Ds_GridRec = DownloadEmployee_SmackBio(Ds_GridRec, strDevCategory, intDownloadRec)
                                    sbxpc.SBXPCDLL.Disconnect(devid)
                                Else
                                    Continue For
                                End If
                            End If


                        ElseIf intBindex = 5 Then
                            ' A zero password is replaced by 4294967295 before the H-series
                            ' connect.
                            If intPassword = 0 Then
                                intPassword = 4294967295
                            End If
                            ' Dev_Code is converted to Double here, so a code that is not numeric
                            ' throws.
                            Dim blnret_Hseries As Boolean = Connect_HSeries(Convert.ToDouble(strDevCode), strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                            If blnret_Hseries = False Then
                                Continue For
                            Else
                                If blnret_Hseries = ret Then
                                    ' After a successful connect both H_Bio connections are
                                    ' closed, the main one first.
                                    H_Bio.CloseComMain()
                                    H_Bio.CloseCom()
                                Else
                                    Continue For
                                End If
                            End If
                        ElseIf intBindex = 2 Then
                            ' Receives the same cloud flag as the SmackBio path.
                            Dim blnret_Zkeeper As Boolean = Connect_Zkeeper(Convert.ToDouble(strDevCode), strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)
                            If blnret_Zkeeper = False Then
                                Continue For
                            Else
                                If blnret_Zkeeper = ret Then

                                Else
                                    Continue For
                                End If
                            End If

                        ElseIf intBindex = 6 Then
                            ' The Hanvon connect takes only the IP address, port and password.
                            Dim blnret_hanvon As Boolean = Connect_hanvon(strIpAddress, intPortNum, intPassword)
                            If blnret_hanvon = False Then
                                Continue For
                            Else
                                If blnret_hanvon = ret Then

                                Else
                                    Continue For
                                End If
                            End If
                        ElseIf intBindex = 4 Then
                            ' Also passes the shared lngLicNo. On success the employees are
                            ' downloaded, then FK_DisConnect(1) ends the session.
                            Dim blnret_Witeasy As Boolean = Connect_Witeasy(strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand, lngLicNo, False)
                            If blnret_Witeasy = False Then
                                Continue For
                            Else
                                If blnret_Witeasy = ret Then
                                    Ds_GridRec = DownloadEmployee_WitEasy(Ds_GridRec)
                                    FK_DisConnect(1)
                                Else
                                    Continue For
                                End If
                            End If
                        ElseIf intBindex = 7 Then

                            ' A new RealTimeOcx is made for each device, so every connect uses a
                            ' fresh AxFPCLOCK control.
                            RealTimeFPclock = New RealTimeOcx
                            Dim blnret_RealTime As Boolean = Connect_RealTime(RealTimeFPclock.AxFPCLOCK, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)
                            If blnret_RealTime = False Then
                                ' On failure the port is closed and the control disposed before
                                ' skipping, so it does not outlive the device it was made for.
                                RealTimeFPclock.AxFPCLOCK.CloseCommPort()
                                RealTimeFPclock.Dispose()
                                Continue For
                            Else
                                If blnret_RealTime = ret Then

                                Else
                                    Continue For
                                End If
                            End If

                            ' Successful devices are downloaded, then get the same close and
                            ' dispose.
                            Ds_GridRec = DownloadEmployee_RealTime(Ds_GridRec, strDevCategory, intDownloadRec)

                            RealTimeFPclock.AxFPCLOCK.CloseCommPort()
                            RealTimeFPclock.Dispose()
                        End If
                    End If

                End If

            Next
        Catch ex As Exception
            ' Reports the message only; Ds_GridRec keeps the rows from the devices read before the
            ' error.
            MessageBox.Show(ex.Message.ToString())
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Checks that devices exist and at least one is ticked, then shows progress and rebuilds an
    ''' empty Emp_Punch grid. It downloads from the ticked devices and, if any employees came back,
    ''' offers to save them. Saving creates the staging table, bulk inserts, optionally clears the
    ''' images, lists duplicates in dgvDup and reports the imported count.
    ''' </summary>
    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        Try

            If dgvDev.RowCount <= 0 Then
                MessageBox.Show("No device found for download attendance record", "Please check device....!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                Dim dtAll As New DataTable
                Dim dtSelected As New DataTable

                ' The check runs on a copy, so the chk filter never replaces the search filter on
                ' Dt_Device.DefaultView, which dgvDev displays. Example: five devices, two ticked,
                ' give two rows in dtSelected.
                dtAll = Dt_Device.Copy
                If dtAll.Rows.Count > 0 Then
                    dtAll.DefaultView.RowFilter = "chk = 1"
                    dtSelected = dtAll.DefaultView.ToTable
                Else
                    Exit Sub
                End If

                ' Rows are present but none is ticked, so nothing is contacted.
                If dtSelected.Rows.Count = 0 Then
                    MessageBox.Show("Please select at least one device for download attendance record", "Please select device....!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                df = New MyProgress
                df.show_Data("Please Wait ...Processing")

                Me.Cursor = Cursors.Hand
                blnDownload = True

                btnSave.Enabled = True
                ' Save is enabled before the download, so the user can save later from btnSave.
                dtDeviceForRestore = dtSelected

                ' Order matters: Grid_Dataset replaces Ds_GridRec with an empty Emp_Punch table,
                ' Fill_grid binds dgvData to it, and only then does the download append rows. Each
                ' click therefore starts from an empty list and a zero count.
                Using BCLDevice As New BCLDevice(G_ConString, 0, strDatatabaseType)
                    Ds_Emp = BCLDevice.GetDeviceEmployee(strDatatabaseType)
                End Using
                Grid_Dataset()
                Fill_grid()
                intDownloadRec = 0
                blnPictureDev = False

                ' The full Dt_Device is passed, and the loop applies its own chk test, which also
                ' reaches ticked rows that the search filter is currently hiding.
                DownloadAll_DeviceRecord(Dt_Device)
                df.Dispose()
                df = New MyProgress
                df.show_Data("Please Wait ...Processing")
                ' A count above 0 means at least one employee reached Emp_Punch; otherwise the
                ' user is told there was nothing to download.
                If intDownloadRec > 0 Then
                    Me.Cursor = Cursors.Default

                    MessageBox.Show("Total " + System.Convert.ToString(intDownloadRec) + " Employee Downloaded successfully", _
                                      "Please Verify Records", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ' Answering No leaves btnSave enabled, so the same save can still run through
                    ' btnSave_Click with the rows already in Ds_GridRec.
                    If MessageBox.Show("Do you want to save Employee..!", "Please confirm", _
                       MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                        btnSave.Enabled = False
                        btnExit.Text = "&Close"
                        '==================================================================================
                        Dim intRowAffected As Integer

                        Using BCLDevice As New BCLDevice(G_ConString, 0, strDatatabaseType)
                            ' The staging table depends on the database type. SQL drops Dev_EmpTmp
                            ' if it exists and recreates it. Access drops and creates a generated
                            ' name with char and LongBinary columns. Any other type runs
                            ' SP_Create_Dev_EmpTmp. DeleteBackup is given the DDL or procedure
                            ' name to run.
                            If strDatatabaseType.ToUpper = "SQL" Then
                                Dev_EmpTmp = "Dev_EmpTmp"
                                BCLDevice.DeleteBackup("if exists (select * from sysobjects where name='Dev_EmpTmp') begin drop table Dev_EmpTmp end CREATE TABLE [dbo].[Dev_EmpTmp]([Emp_Code] [nvarchar](50) NULL,[Card_No] [nvarchar](50) NULL,[Fst_Nm] [nvarchar](50) NULL,[Lst_Nm] [nvarchar](50) NULL,[Emp_Img] [image] NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]", "SQL")
                            ElseIf strDatatabaseType.ToUpper = "ACCESS" Then
                                Dev_EmpTmp = Create_RandomTableName()
                                Drop_Table(Dev_EmpTmp, strDatatabaseType)
                                BCLDevice.DeleteBackup("CREATE TABLE " & Dev_EmpTmp & "([Emp_Code] char(50) NULL,[Card_No] char(50) NULL,[Fst_Nm] char(50) NULL,[Lst_Nm] char(50) NULL,[Emp_Img] LongBinary NULL)", strDatatabaseType)
                            Else
                                Dev_EmpTmp = "Dev_EmpTmp"
                                BCLDevice.DeleteBackup("SP_Create_Dev_EmpTmp", strDatatabaseType)
                            End If
                        End Using

                        Using BCLDevice As New BCLDevice(G_ConString, 0, strDatatabaseType)
                            ' Emp_Punch and the staging table list code, card, first name, last
                            ' name and image in the same order. A result of zero or less skips the
                            ' import and shows the failure message.
                            intRowAffected = BCLDevice.BulkRecordInsert(Ds_GridRec.Tables("Emp_Punch"), Dev_EmpTmp, strDatatabaseType)
                            If intRowAffected > 0 Then
                                ' blnPictureDev is set when any online ticked device read in the
                                ' download loop is a picture model. This choice to keep or clear
                                ' images applies to the whole batch.
                                If blnPictureDev Then

                                Else
                                    ' For a batch with no picture device the staging images are
                                    ' set to null, so no image goes further.
                                    Using BCLDeviceImg As New BCLDevice(G_ConString, 0, strDatatabaseType)
                                        BCLDeviceImg.DeleteBackup("update " & Dev_EmpTmp & " set emp_img=null", strDatatabaseType)
                                    End Using

                                End If

                                ' For Access the staging name and today's date go to
                                ' Execute_StoredProcedure, because the Access table name changes
                                ' on each save. Other types call GetMaster. Every row returned in
                                ' Master_info is reported as a duplicate.
                                Using BCLMaster As New BCLCommonMaster(G_ConString, "IMPDEVEMP", strDatatabaseType, 1)
                                    Dim dtEmp As New DataSet
                                    If strDatatabaseType.ToUpper = "ACCESS" Then
                                        dtEmp = BCLMaster.Execute_StoredProcedure(Dev_EmpTmp, Date.Now.Date, Date.Now.Date, 0, strDatatabaseType, 0, "")
                                    Else
                                        dtEmp = BCLMaster.GetMaster(0, strDatatabaseType)
                                    End If
                                    df.Dispose()
                                    ' Rows.Count - 1 >= 0 simply means one or more duplicates.
                                    If dtEmp.Tables("Master_info").Rows.Count - 1 >= 0 Then

                                        MessageBox.Show("Total " & System.Convert.ToUInt64(dtEmp.Tables("Master_info").Rows.Count) & " Duplicate Employee...!", "Please correct employee details", MessageBoxButtons.OK, MessageBoxIcon.Information)

                                        dgvDup.DataSource = Nothing
                                        dgvDup.DataSource = dtEmp.Tables("Master_info")
                                        dgvDup.GridDateFormat = "dd/MM/yyyy"
                                        dgvDup.CreateTextBox("Emp_Code", "Emp Code", 100, True, True)
                                        dgvDup.CreateTextBox("Card_No", "Card No", 100, True, True)
                                        dgvDup.CreateTextBox("Fst_Nm", "First Name", 100, True, True)
                                        dgvDup.CreateTextBox("Lst_Nm", "Last Name.", 100, True, True)
                                        ' Duplicates are taken off the inserted count; for example
                                        ' 50 inserted with 3 duplicates reports 47 imported.
                                        intRowAffected = intRowAffected - System.Convert.ToUInt32(dtEmp.Tables("Master_info").Rows.Count)
                                    End If
                                End Using

                                ' Returns the buttons, caption and labels to their state before a
                                ' download.
                                btnDownload.Enabled = True
                                btnSave.Enabled = False
                                dgvData.Refresh()
                                btnExit.Text = "E&xit"
                                lblMessage.Text = ""
                                LabelTotal.Text = ""
                                lblMessage.Visible = False
                                LabelTotal.Visible = False
                                MessageBox.Show("Total " & System.Convert.ToUInt64(intRowAffected) & " Employee Imported...!", "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Else
                                MessageBox.Show("Import Process Failed", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)

                            End If
                        End Using
                        '===========================================================================================
                    End If

                Else
                    ' Nothing was downloaded, so progress closes and Download stays usable.
                    df.Dispose()

                    Me.Cursor = Cursors.Default
                    btnDownload.Enabled = True

                    MessageBox.Show("Sorry no records for download", "Try Again", MessageBoxButtons.OK)

                End If
                lblMessage.Text = "Success!"
                Me.Cursor = Cursors.Default
                dgvDev.Refresh()
                df.Dispose()
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            df.Dispose()
            Me.Cursor = Cursors.Default
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Binds dgvData to Emp_Punch and defines its code, card, name and image columns.
    ''' </summary>
    Private Sub Fill_grid()
        Using BCLDevice As New BCLDevice(G_ConString, 0, strDatatabaseType)
            Try

                dgvData.DataSource = Nothing
                dgvData.DataSource = Ds_GridRec.Tables("Emp_Punch")
                dgvData.CreateTextBox("Employee_Code", "Emp. Code", 100, False, True)
                dgvData.CreateTextBox("Card_No", "Card No", 100, True, True)
                dgvData.CreateTextBox("First_Name", "First Name", 300, False, True)
                dgvData.CreateTextBox("Last_Name", "Last Name", 300, False, True)
                dgvData.CreateImageColumn("Emp_Img", "Emp. Image", 3, 100, True, True)


                ' Column index 2 takes the leftover width, and rows grow to fit the image cells.
                dgvData.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgvData.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

                dgvData.ReadOnly = True
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString())

            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Starts a new DataSet with an empty Emp_Punch table whose five columns match the staging
    ''' table's order; Emp_Img holds raw bytes.
    ''' </summary>
    Private Sub Grid_Dataset()
        Try

            Ds_GridRec = New DataSet
            Dim dtblRecord As New DataTable("Emp_Punch")

            dtblRecord.Columns.Add("Employee_Code", Type.GetType("System.String"))
            dtblRecord.Columns.Add("Card_No", Type.GetType("System.String"))
            dtblRecord.Columns.Add("First_Name", Type.GetType("System.String"))
            dtblRecord.Columns.Add("Last_Name", Type.GetType("System.String"))
            dtblRecord.Columns.Add("Emp_Img", Type.GetType("System.Byte[]"))

            Ds_GridRec.Tables.Add(dtblRecord)
        Catch ex As Exception

            MessageBox.Show(ex.Message.ToString())

        End Try
    End Sub
    ''' <summary>
    ''' Runs the same staging, insert, image and duplicate steps as the download click for rows
    ''' already downloaded. It is reached when the earlier save prompt was declined, and refuses to
    ''' run when intDownloadRec is 0.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Depends on the count from the last download; Ds_GridRec still holds those rows,
            ' since nothing clears them after a download.
            If intDownloadRec > 0 Then
                Me.Cursor = Cursors.Default

                If MessageBox.Show("Do you want to save Employee..!", "Please confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    df = New MyProgress
                    df.show_Data("Please Wait ...Processing")
                    btnSave.Enabled = False


                    btnExit.Text = "&Close"
                    '=============================================================================================

                    Dim intRowAffected As Integer

                    Using BCLDevice As New BCLDevice(G_ConString, 0, strDatatabaseType)
                        If strDatatabaseType.ToUpper = "SQL" Then
                            Dev_EmpTmp = "Dev_EmpTmp"
                            BCLDevice.DeleteBackup("if exists (select * from sysobjects where name='Dev_EmpTmp') begin drop table Dev_EmpTmp end CREATE TABLE [dbo].[Dev_EmpTmp]([Emp_Code] [nvarchar](50) NULL,[Card_No] [nvarchar](50) NULL,[Fst_Nm] [nvarchar](50) NULL,[Lst_Nm] [nvarchar](50) NULL,[Emp_Img] [image] NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]", strDatatabaseType)

                        ElseIf strDatatabaseType.ToUpper = "ACCESS" Then
                            Dev_EmpTmp = Create_RandomTableName()
                            Drop_Table(Dev_EmpTmp, strDatatabaseType)
                            BCLDevice.DeleteBackup("CREATE TABLE " & Dev_EmpTmp & "([Emp_Code] char(50) NULL,[Card_No] char(50) NULL,[Fst_Nm] char(50) NULL,[Lst_Nm] char(50) NULL,[Emp_Img] LongBinary NULL)", strDatatabaseType)
                        Else
                            Dev_EmpTmp = "Dev_EmpTmp"
                            BCLDevice.DeleteBackup("SP_Create_Dev_EmpTmp", strDatatabaseType)
                        End If

                    End Using
                    Using BCLDevice As New BCLDevice(G_ConString, 0, strDatatabaseType)
                        intRowAffected = BCLDevice.BulkRecordInsert(Ds_GridRec.Tables("Emp_Punch"), Dev_EmpTmp, strDatatabaseType)
                        If intRowAffected > 0 Then


                            ' The image choice is still the one made for the last downloaded
                            ' batch.
                            If blnPictureDev Then

                            Else
                                Using BCLDeviceImg As New BCLDevice(G_ConString, 0, strDatatabaseType)
                                    BCLDeviceImg.DeleteBackup("update " & Dev_EmpTmp & " set emp_img=null", strDatatabaseType)
                                End Using

                            End If

                            Using BCLMaster As New BCLCommonMaster(G_ConString, "IMPDEVEMP", strDatatabaseType, 1)
                                Dim dtEmp As New DataSet
                                If strDatatabaseType.ToUpper = "ACCESS" Then
                                    dtEmp = BCLMaster.Execute_StoredProcedure(Dev_EmpTmp, Date.Now.Date, Date.Now.Date, 0, strDatatabaseType, 0, "")
                                Else
                                    dtEmp = BCLMaster.GetMaster(0, strDatatabaseType)
                                End If
                                df.Dispose()
                                If dtEmp.Tables("Master_info").Rows.Count - 1 >= 0 Then
                                    MessageBox.Show("Total " & System.Convert.ToUInt64(dtEmp.Tables("Master_info").Rows.Count) & " Duplicate Employee...!", "Please correct employee details", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    dgvDup.DataSource = Nothing
                                    dgvDup.DataSource = dtEmp.Tables("Master_info")
                                    dgvDup.GridDateFormat = "dd/MM/yyyy"
                                    dgvDup.CreateTextBox("Emp_Code", "Emp Code", 100, True, True)
                                    dgvDup.CreateTextBox("Card_No", "Card No", 100, True, True)
                                    dgvDup.CreateTextBox("Fst_Nm", "First Name", 100, True, True)
                                    dgvDup.CreateTextBox("Lst_Nm", "Last Name.", 100, True, True)
                                    intRowAffected = intRowAffected - System.Convert.ToUInt32(dtEmp.Tables("Master_info").Rows.Count)
                                End If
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
                            Me.Cursor = Cursors.Default
                            MessageBox.Show("Total " & System.Convert.ToUInt64(intRowAffected) & " Employee Imported...!", "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            df.Dispose()
                            Me.Cursor = Cursors.Default
                            MessageBox.Show("Import Process Failed", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End If
                    End Using
                    '=====================================================================================================
                End If

            Else
                Me.Cursor = Cursors.Default
                btnDownload.Enabled = True

                MessageBox.Show("Sorry no records for download", "Try Again", MessageBoxButtons.OK)

            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message.ToString())
        Finally
            ' The Finally disposes the progress window on every path, including exceptions thrown
            ' after it was shown.
            df.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' The database type defaults to SQL and is stored before the designer setup; the comparisons
    ''' use ToUpper, so letter case does not matter.
    ''' </summary>
    Public Sub New(Optional ByVal strDbType As String = "SQL")

        ' This call is required by the designer.
        strDatatabaseType = strDbType
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Resets the screen or closes the form, depending on the exit button caption.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            ' A Cancel caption only resets the screen. Any other caption closes the form and
            ' returns to the home screen.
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
            Else
                ' The flag is set before closing, and the home screen is shown after Close
                ' returns.
                blnDownload = True
                Me.Close()
                myStartupForm.MYHome()
            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message.ToString())

        End Try
    End Sub

    ''' <summary>
    ''' Draws a blue one-pixel frame when the form itself paints. The rectangle stops one pixel
    ''' short, so an 800 by 600 form gets a frame from 0,0 that is 799 wide and 599 high, with every
    ''' edge visible.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctrl As Control = CType(sender, Control)
        If ctrl.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        System.GC.Collect()
    End Sub

    ''' <summary>
    ''' Hooked to Resize so the whole form repaints and the border is not left at its old size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        CType(sender, Control).Invalidate()
    End Sub

    ''' <summary>
    ''' Releasing mouse capture and posting a non-client button-down with the caption hit code makes
    ''' Windows drag the form as if its title bar were held.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Header.MouseDown, pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' Writes 1 or 0 into column index 0 of every row dgvDev currently shows, so rows hidden by the
    ''' search filter keep their old tick.
    ''' </summary>
    Private Sub chkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        Try
            If chkAll.Checked = True Then
                Dim i As Integer
                For i = 0 To dgvDev.Rows.Count - 1
                    dgvDev.Item(0, i).Value = 1
                Next
            Else
                Dim i As Integer
                For i = 0 To dgvDev.Rows.Count - 1
                    dgvDev.Item(0, i).Value = 0
                Next
            End If
            ' Commits the edits so the rows carry no pending changes before they are copied for
            ' the download.
            Dt_Device.AcceptChanges()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Remembers the entered column so the next search filters on it.
    ''' </summary>
    Private Sub dgvDev_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDev.CellEnter
        strFieldNm = dgvDev.Columns(e.ColumnIndex).Name
    End Sub

    ''' <summary>
    ''' Typing while dgvDev has focus builds the search text: Backspace removes the last character,
    ''' Tab, Escape and Return are ignored, and any other key is appended, which then fires
    ''' txt_Search_TextChanged.
    ''' </summary>
    Private Sub dgvDev_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvDev.KeyPress
        Try
            Dim intLen As Integer = txt_Search.Text.Length
            If e.KeyChar = Chr(Keys.Tab) Or e.KeyChar = Chr(Keys.Escape) Then
                Exit Sub
            ElseIf e.KeyChar = Chr(Keys.Return) Then
                Exit Sub
            ElseIf e.KeyChar = Chr(Keys.Back) Then
                If intLen > 0 Then
                    txt_Search.Text = txt_Search.Text.Substring(0, intLen - 1)
                End If
            Else
                txt_Search.Text = txt_Search.Text & e.KeyChar
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only arrow keys are passed on to GridCol_TextSerch for dgvDev; every other key returns.
    ''' </summary>
    Private Sub txt_Search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Search.KeyDown
        Try
            If Not (e.KeyCode = Keys.Right) And Not (e.KeyCode = Keys.Left) And Not (e.KeyCode = Keys.Up) And Not (e.KeyCode = Keys.Down) Then
                Exit Sub
            End If
            GridCol_TextSerch(sender, dgvDev, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Filters Dt_Device by the search text as a prefix on the remembered column, then puts the
    ''' cursor on the first row in the same column.
    ''' </summary>
    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try

            ' The current column is saved before the filter changes the rows.
            If dgvDev.RowCount - 1 < 0 Then
                vCurCelId = vCurCelId
            ElseIf dgvDev.RowCount - 1 = 0 Then
                vCurCelId = dgvDev.CurrentCell.ColumnIndex
            Else
                vCurCelId = dgvDev.CurrentCell.ColumnIndex
            End If

            If txt_Search.Text.Trim.Length > 0 Then
                ' Single quotes become spaces before EscapeLikeText. Example: column Dev_Code with
                ' text 10 matches codes 10 and 105 but not 210.
                Dt_Device.DefaultView.RowFilter = " Convert([" & strFieldNm & "],'System.String') Like '" & _
                                                        EscapeLikeText(Replace(txt_Search.Text.Trim(), "'", " ")) & "%'  "
            Else
                Dt_Device.DefaultView.RowFilter = ""
            End If

            If dgvDev.RowCount - 1 < 0 Then

            Else
                ' Skipped when the filter leaves no rows.
                dgvDev.CurrentCell = dgvDev(vCurCelId, 0)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the shared search field to Card_No whenever a cell in the downloaded grid is entered.
    ''' </summary>
    Private Sub dgvData_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvData.CellEnter
        strFieldNm = "Card_No"
    End Sub

    ''' <summary>
    ''' Cancels the grid's data error only when the cell holds DBNull.
    ''' </summary>
    Private Sub dgvData_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvData.DataError
        Dim b As Boolean
        If dgvData.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.Equals(DBNull.Value) Then
            b = True
        Else
            b = False
        End If
        e.Cancel = b
    End Sub

    ''' <summary>
    ''' Only arrow keys reach GridCol_TextSerch for dgvData.
    ''' </summary>
    Private Sub txt_Search1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Search1.KeyDown
        Try
            If Not (e.KeyCode = Keys.Right) And Not (e.KeyCode = Keys.Left) And Not (e.KeyCode = Keys.Up) And Not (e.KeyCode = Keys.Down) Then
                Exit Sub
            End If
            GridCol_TextSerch(sender, dgvData, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Filters Emp_Punch by card number prefix and shows the count: the filtered count while
    ''' searching, the full row count when the box is empty.
    ''' </summary>
    Private Sub txt_Search1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Search1.TextChanged
        Try

            If txt_Search1.Text.Trim.Length > 0 Then
                Ds_GridRec.Tables("Emp_Punch").DefaultView.RowFilter = " Convert([Card_No],'System.String') Like '" & _
                                                   EscapeLikeText(Replace(txt_Search1.Text.Trim(), "'", " ")) & "%'  "
                LabelTotal.Text = "Total : " & Ds_GridRec.Tables("Emp_Punch").DefaultView.Count

                LabelTotal.Refresh()
            Else
                Ds_GridRec.Tables("Emp_Punch").DefaultView.RowFilter = ""
                LabelTotal.Text = "Total : " & Ds_GridRec.Tables("Emp_Punch").Rows.Count

                LabelTotal.Refresh()
            End If
            If dgvData.RowCount - 1 < 0 Then

            Else
                ' Reuses the column index last stored from the device grid, kept within this grid's columns.
                dgvData.CurrentCell = dgvData(Math.Min(vCurCelId, dgvData.ColumnCount - 1), 0)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the box fires TextChanged, which removes the filter and shows the full total.
    ''' </summary>
    Private Sub btn_ClearSearch1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearSearch1.Click
        txt_Search1.Text = String.Empty
    End Sub
End Class
