' Lets an operator pick an attendance device stored in the database, connect to it and run
' maintenance on it: read its counters, read and set its clock, read and set an organisation name,
' wipe enrolments or logs, and open the employee transfer dialog in several modes. Load fills a
' branch list and a device list; choosing a device copies that device's row into private fields
' through Fill_DeviceRecord, and every later handler reads those fields. Each operation branches
' on intBindex, the row's BIndex value, to a helper for that device family, and families without a
' feature get a "not supported" message. The operation buttons stay disabled until btnConnect
' succeeds, and the device list stays locked while connected so the fields used to disconnect
' cannot change underneath. Clearing attendance logs also writes one audit row to the
' devlog_deleted table.
Option Explicit On

Imports BCLWorkforce

Public Class frmDevAdmin
    Const DATASIZE As Short = 354
    Const NAMESIZE As Short = 54

    Public gGetState As Boolean
    Private gTemplngEnrollData(354) As Integer
    Private glngEnrollPData As Integer
    Private gbytEnrollData(1770) As Byte

    Private dsEnrolls As DataSet
    Private Dt_Device, Dt_Branch As DataTable
    Private Dt_AttLog As DataTable

    Private objDevice As BCLDevice
    ''' <summary>
    ''' Dev_Id of the device picked in cboDeviceName; written into the audit row when logs are
    ''' cleared.
    ''' </summary>
    Private intDevId As Integer

    ''' <summary>
    ''' Set once by the constructor and passed to every data-layer call; btn_ClearLog also compares
    ''' it, ignoring case, with "ACCESS".
    ''' </summary>
    Private strDatatbaseType As String

    ''' <summary>
    ''' Device settings copied from the selected row by Fill_DeviceRecord; connect, disconnect and
    ''' the employee dialogs all read these copies, not the table.
    ''' </summary>
    Private strDevNm, strDevSortNm, strDevCode, strDevLocation, strDevDirection, strDevCate As String
    Private strDevType, strConnType, strIpAddress, strDevVerifyMod, strDevStatus As String
    Private strProduct, strCommunication, strBrand, strUniqueId, strDevCategory, strDevSerial, strDevSrGot As String
    Private intPortNum, intCommPort, intbaudRate As Integer
    Private m_intErrorCode As Integer
    ''' <summary>
    ''' Branch id chosen in ddl_Branch; 0 is the added "All" row and means no branch filter.
    ''' </summary>
    Private intBranchId As Integer
    Private intUpto As Integer
    ''' <summary>
    ''' intBindex is the device family from the BIndex column and picks the branch in every
    ''' operation (1, 2, 4, 5, 6 and 7 are handled); intIsCloud, when 1, makes family 1 connect by
    ''' UniqueId instead of Dev_Code.
    ''' </summary>
    Private intBindex, intIsCloud As Integer

    ''' <summary>
    ''' Win32 calls used by lbl_Header_MouseDown to let the header panel drag the form.
    ''' </summary>
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    Public Const MAX_BELLCOUNT_DAY As Short = 24
    Public Const gCompressPhotoSize As Integer = 8192
    Public Const gTempPhotoFile As String = "C:\TempPhoto.jpg"

    ''' <summary>
    ''' Connection result set by whichever connect branch runs and read after the NoDevice label to
    ''' choose the success or failure path.
    ''' </summary>
    Dim blnDevConStat As Boolean
    ''' <summary>
    ''' Progress window used only by btnConnect_Click; objShow below is the one ShowWorking and
    ''' HideWorking manage.
    ''' </summary>
    Dim df As MyProgress
    Dim intAttCount As Long
    ''' <summary>
    ''' Long rather than Integer so it can hold 4294967295, which the family-5 connect uses in place
    ''' of a zero password.
    ''' </summary>
    Dim intPassword As Long
    ''' <summary>
    ''' "FACE" for face-capable device types, otherwise empty; passed to the family-1 device-info
    ''' helper.
    ''' </summary>
    Dim strFaceTag As String
    Dim objShow As MyProgress

    ''' <summary>
    ''' Opens a fresh progress window and keeps it in objShow; each operation handler pairs it with
    ''' HideWorking before it shows any message box, so the progress window is gone by then.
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
    ''' Disposes the window from the latest ShowWorking. objShow is Nothing until ShowWorking first
    ''' runs, so a call before that throws, and the exception is caught and shown.
    ''' </summary>
    Private Sub HideWorking()
        Try
            objShow.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub frmDevAdmin_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed

    End Sub
    Private Sub frmDevAdmin_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Load order matters: themed colours first, then the lists are filled, then the operation
    ''' buttons are disabled until a connection exists.
    ''' </summary>
    Private Sub frmDevAdmin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objPermis As UserAccess
        Dim tgrd As Color
        Try
            Apply_theme(Me, gTimeMainBody, gBodyColor, gGridColor, gTimeMainText, tgrd, tgrd)

            pnl_Header.BackColor = gHeadColor
            btnConnect.BackColor = gHeadColor
            lbl_Header.BackColor = gHeadColor
            btn_Exit.BackColor = gHeadColor
            lblMessage.BackColor = gHeadColor

            lblMessage.Text = ""
            txtCompDisp.Enabled = False

            ' Loads devices and branches; selecting the first branch there can filter the device
            ' list and select the first device before Load continues.
            Fill_DeviceCombo_DataTable()
            EnableDisable(False)

            ' Every tab page is removed here; each operation later adds only the page it fills, so
            ' one page shows at a time.
            tcDevice.TabPages.Clear()

            ' Paint draws the blue border, and Resize forces a full repaint so the border follows
            ' the new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

            If intGlobalUserID <> 1 Then    'all access for admin
                objPermis = New UserAccess(intGlobalUserID, strDatatbaseType)
                objPermis.UserVsForm_Restriction(Me, "DEVADMIN", intGlobalUserID, strDatatbaseType)
            End If
            cboDeviceName.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Two separate Try blocks, so a failure loading branches still leaves the device list filled.
    ''' </summary>
    Private Sub Fill_DeviceCombo_DataTable()
        Dim dr As DataRow
        Try
            Dt_Device = New DataTable
            ' The Using block disposes the data object once the table is read; Dt_Device keeps the
            ' result for the whole form's life.
            Using objDevice As New BCLDevice(G_ConString, 0, strDatatbaseType)
                Dt_Device = objDevice.GetDevice(strDatatbaseType).Tables("Device")
            End Using

            cboDeviceName.Items.Clear()
            cboDeviceName.LoadingType = CustomComboBox.CaricamentoCombo.ComboBox
            ' The third name, Dev_Id, is what cboDeviceName_SelectedIndexChanged later reads back
            ' as Col3.
            cboDeviceName.SourceDataString = New String() {"Dev_Name", "Dev_Code", "Dev_Id"}
            cboDeviceName.SourceDataTable = Dt_Device

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Using objcommon As New BCLCommonMaster(G_ConString, "SELECT_BRANCH", strDatatbaseType, intGlobalUserID)
                Dt_Branch = objcommon.GetMaster(0, strDatatbaseType).Tables("Master_info")
            End Using
            ' An "All" row with id 0 is added and the table sorted by id, so "All" comes first
            ' when the real ids are positive and is the default selection.
            dr = Dt_Branch.NewRow
            dr("id") = 0
            dr("name") = "All"
            Dt_Branch.Rows.Add(dr)
            SortTable(Dt_Branch, "id")

            ' Selection is cleared before the items are reset, so no change event fires against
            ' the old list.
            ddl_Branch.SelectedIndex = -1
            ddl_Branch.Items.Clear()
            ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.ComboBox
            ddl_Branch.SourceDataString = New String() {"name", "id"}
            ddl_Branch.SourceDataTable = Dt_Branch
            ' Selecting index 0 hands "All" to ddl_Branch_SelectedIndexChanged when the combo
            ' raises its change event, which loads the device list.
            If Dt_Branch.Rows.Count > 0 Then
                ddl_Branch.SelectedIndex = 0
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A negative index is how the combo reports no selection, so nothing is loaded then.
    ''' </summary>
    Private Sub cboDeviceName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDeviceName.SelectedIndexChanged
        If cboDeviceName.SelectedIndex < 0 Then Exit Sub
        ' Col3 is read as the device id; Dev_Id is the third name given in SourceDataString.
        intDevId = cboDeviceName.SelectedItem.Col3


        ' The view filter narrows Dt_Device to the one chosen device so Fill_DeviceRecord can read
        ' Rows(0).
        Dt_Device.DefaultView.RowFilter = "Dev_id=" & intDevId.ToString & ""
        Fill_DeviceRecord()
    End Sub

    ''' <summary>
    ''' Needs the row filter set by the caller to match at least one row; with no match Rows(0)
    ''' throws. Every field comes from the first matching row.
    ''' </summary>
    Private Sub Fill_DeviceRecord()
        strBrand = Dt_Device.DefaultView.ToTable.Rows(0)("Brand").ToString()
        strDevCategory = Dt_Device.DefaultView.ToTable.Rows(0)("Dev_Type").ToString()
        strProduct = Dt_Device.DefaultView.ToTable.Rows(0)("Product").ToString()
        ' Numeric columns are assigned without ToString and converted implicitly, so a DBNull in
        ' BIndex, IsCloud, port, password, COM port or baud rate throws here.
        intBindex = Dt_Device.DefaultView.ToTable.Rows(0)("BIndex")
        intIsCloud = Dt_Device.DefaultView.ToTable.Rows(0)("IsCloud")

        strDevType = Dt_Device.DefaultView.ToTable.Rows(0)("Dev_Type")
        ' Only these four exact Dev_Type strings count as face devices: "Face & Finger" gives
        ' "FACE", while "Finger" or "Face&Finger" with no spaces give an empty tag.
        If strDevType = "Face" Or strDevType = "Face & Finger" Or strDevType = "Face & Camera" Or strDevType = "Face, Finger & Camera" Then
            strFaceTag = "FACE"
        Else
            strFaceTag = ""
        End If

        strDevCode = Dt_Device.DefaultView.ToTable.Rows(0)("Dev_Code").ToString()
        strDevNm = Dt_Device.DefaultView.ToTable.Rows(0)("Dev_Name").ToString()
        strDevSortNm = Dt_Device.DefaultView.ToTable.Rows(0)("Dev_SortName").ToString()
        strDevLocation = Dt_Device.DefaultView.ToTable.Rows(0)("Dev_Location").ToString()
        strDevDirection = Dt_Device.DefaultView.ToTable.Rows(0)("Dev_Direction").ToString()
        strCommunication = Dt_Device.DefaultView.ToTable.Rows(0)("Dev_ConType").ToString()
        strIpAddress = Dt_Device.DefaultView.ToTable.Rows(0)("Dev_Ip").ToString()
        intPortNum = Dt_Device.DefaultView.ToTable.Rows(0)("Dev_PortNum")
        intPassword = Dt_Device.DefaultView.ToTable.Rows(0)("Dev_Pwd")
        intCommPort = Dt_Device.DefaultView.ToTable.Rows(0)("Dev_ComPort")
        intbaudRate = Dt_Device.DefaultView.ToTable.Rows(0)("Dev_BaudRate")
        strDevStatus = Dt_Device.DefaultView.ToTable.Rows(0)("Dev_WorkingStat").ToString()
        strUniqueId = Dt_Device.DefaultView.ToTable.Rows(0)("UniqueId").ToString()
        strDevSrGot = Dt_Device.DefaultView.ToTable.Rows(0)("Dev_sno").ToString()

        ' The filter is cleared so later branch filtering starts from the whole table;
        ' cboDeviceName is unaffected because it was loaded from a ToTable copy.
        Dt_Device.DefaultView.RowFilter = ""
    End Sub


#Region "Get Devcie Info"

    ''' <summary>
    ''' Clears the old counters first, then asks the connected device for its information and fills
    ''' the labels or puts "None" in them.
    ''' </summary>
    Private Sub btnGetDevInfo_Click(sender As System.Object, e As System.EventArgs) Handles btnGetDevInfo.Click
        Try
            FillDefaultValue()

            ShowWorking()
            ' Get_DeviceInfoNew returns False for an offline device, an unhandled family, family 6
            ' or a caught exception, and each of these lands in the "could not fetch" branch.
            If Get_DeviceInfoNew() = True Then
                FillDeviceInfoLabel(True)
                HideWorking()
                MessageBox.Show("Device information fetch successfully", "Device Information.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                FillDeviceInfoLabel(False)
                HideWorking()
                MessageBox.Show("Sorry.. could not fetch device information", "Device Information.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            HideWorking()
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' With True, copies the shared counter strings into the info labels; with False, writes "None"
    ''' to every label so a failed fetch is plain to see.
    ''' </summary>
    Private Function FillDeviceInfoLabel(ByVal blnStatus As Boolean)
        If blnStatus = True Then
            lblManagerCnt.Text = strTotManager
            lblUserCnt.Text = strTotUser
            lblFingerCnt.Text = strTotFinger
            lblFaceCnt.Text = strTotFace
            lblPswCnt.Text = strTotPassword
            lblSlogCnt.Text = strTotSupLogs
            lblTotRec.Text = strTotRecord
            lblCardCnt.Text = strTotCard


            lblMaxManager.Text = strMaxManager
            lblDevId.Text = StrDevIdInfo
            lblVerifyMod.Text = strVarificationMode
            txt_DevSno.Text = strSerialNo.ToString()
            lblDateSaprate.Text = strDtSaparator

        Else
            lblManagerCnt.Text = "None"
            lblUserCnt.Text = "None"
            lblFingerCnt.Text = "None"
            lblFaceCnt.Text = "None"
            lblPswCnt.Text = "None"
            lblSlogCnt.Text = "None"
            lblTotRec.Text = "None"
            lblCardCnt.Text = "None"

            lblMaxManager.Text = "None"
            lblDevId.Text = "None"
            lblVerifyMod.Text = "None"
            txt_DevSno.Text = "None"
            lblDateSaprate.Text = "None"

        End If
    End Function

    ''' <summary>
    ''' Blanks both the labels and the shared strings the device-info helpers fill, so nothing from
    ''' an earlier device can show after a fetch that leaves some of them unset.
    ''' </summary>
    Private Sub FillDefaultValue()
        lblManagerCnt.Text = ""
        lblUserCnt.Text = ""
        lblFingerCnt.Text = ""
        lblFaceCnt.Text = ""
        lblPswCnt.Text = ""
        lblSlogCnt.Text = ""
        lblTotRec.Text = ""
        lblCardCnt.Text = ""

        lblMaxManager.Text = ""
        lblDevId.Text = ""
        lblVerifyMod.Text = ""
        txt_DevSno.Text = ""
        lblDateSaprate.Text = ""

        StrDevIdInfo = ""
        strDtSaparator = ""
        strVarificationMode = ""
        strMaxManager = ""
        strTotManager = ""
        strTotUser = ""
        strTotFace = ""
        strTotFinger = ""
        strTotCard = ""
        strTotPassword = ""
        strTotRecord = ""
        strTotSupLogs = ""
        strSerialNo = ""
        strDtSaparator = ""
    End Sub

    ''' <summary>
    ''' Shows only the device-info page, then calls the helper for intBindex. An exception is shown
    ''' and the function ends without Return, so it yields the Boolean default False.
    ''' </summary>
    Private Function Get_DeviceInfoNew() As Boolean
        Dim bol As Boolean = False
        tcDevice.TabPages.Clear()
        tcDevice.TabPages.Add(tpDevInfo)
        Try
            ' Case-insensitive, so "Online" and "ONLINE" both pass; any other status skips the
            ' device and returns False.
            If strDevStatus.ToUpper = "ONLINE" Then



                If intBindex = 1 Then
                    If GetDeviceInfo_SmackBio(strFaceTag) = True Then
                        bol = True
                    End If
                ElseIf intBindex = 5 Then

                    If GetDeviceInfo_Hseries() = True Then
                        bol = True
                    End If
                ElseIf intBindex = 2 Then

                    If GetDeviceInfo_ZKteco() = True Then
                        bol = True
                    End If
                ElseIf intBindex = 6 Then
                    ' Family 6 has no info helper; after this message the caller still reports a
                    ' failed fetch, because bol stays False.
                    MessageBox.Show("This feature not supported by device : " + strDevNm + " with IP Address : " + strIpAddress, "Feature not supported", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ElseIf intBindex = 4 Then
                    If GetDeviceInfo_WitEasy(1, strDevType) = True Then
                        bol = True
                    End If

                ElseIf intBindex = 7 Then
                    If GetDeviceInfo_RealTime() = True Then
                        bol = True
                    End If
                End If
            Else

            End If
            Return bol
        Catch ex As Exception

            ShowErrorMessage(ex)
        End Try

    End Function

#End Region

#Region "Connect Device"

    ''' <summary>
    ''' Toggles the connection. The button caption shows the state: "&amp;Connect" means
    ''' disconnected and starts a connect; any other caption runs the disconnect branch.
    ''' </summary>
    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        Dim blConStatus As Boolean = True

        Try
            ' An empty combo text means no device was chosen, so the device fields are not loaded
            ' yet.
            If cboDeviceName.Text = "" Then
                MessageBox.Show("Please select device...!", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Blanks the previous device's info before the connection changes.
            FillDefaultValue()

            ' Both connecting and disconnecting are refused for an offline device, with only the
            ' message below.
            If strDevStatus.ToUpper() = "ONLINE" Then
                df = New MyProgress
                If btnConnect.Text = "&Connect" Then
                    df.show_data("Please Wait ...")


                    ' For family 1, a cloud device is addressed by its UniqueId and a local one by
                    ' Dev_Code.
                    If intBindex = 1 Then

                        Dim strDevId As String
                        If intIsCloud = 1 Then
                            strDevId = strUniqueId
                        Else
                            strDevId = strDevCode
                        End If
                        ' The two library setup calls run before the family-1 connect is tried.
                        sbxpc.SBXPCDLL.DotNET()
                        sbxpc.SBXPCDLL._DisableTranseiveCallback()
                        Select Case Connect_SecurEye(strDevId, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)
                            Case False : blnDevConStat = False
                            Case blConStatus : blnDevConStat = True
                            Case Else : GoTo NoDevice
                        End Select

                    ElseIf intBindex = 5 Then
                        ' A stored password of 0 is replaced before the family-5 connect.
                        ' intPassword keeps the new value, so later dialogs also receive it.
                        If intPassword = 0 Then
                            intPassword = 4294967295
                        End If

                        If Connect_HSeries(Convert.ToDouble(strDevCode), strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand) = True Then
                            blnDevConStat = True
                        Else
                            blnDevConStat = False
                        End If

                    ElseIf intBindex = 2 Then
                        Select Case Connect_Zkeeper(Convert.ToDouble(strDevCode), strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)
                            Case False : blnDevConStat = False
                            Case blConStatus : blnDevConStat = True
                            Case Else : GoTo NoDevice
                        End Select

                    ElseIf intBindex = 6 Then
                        If Connect_hanvon(strIpAddress, intPortNum, intPassword) Then
                            blnDevConStat = True
                        Else
                            blnDevConStat = False
                        End If

                    ElseIf intBindex = 4 Then  ' witeasy card device
                        ' lngLicNo is set only for the two brand strings tested; any other brand
                        ' connects with whatever value lngLicNo already holds.
                        If strBrand = "TimeWatch" Then
                            lngLicNo = 1261
                        ElseIf strBrand = "Secureye" Then
                            lngLicNo = 1263
                        End If
                        If Connect_Witeasy(Convert.ToInt64(strDevCode), strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand, lngLicNo, False) Then
                            blnDevConStat = True
                        Else
                            blnDevConStat = False
                        End If

                    ElseIf intBindex = 7 Then
                        ' A new RealTimeOcx is created on every connect. A failed connect and the
                        ' disconnect branch close its port and dispose it.
                        RealTimeFPclock = New RealTimeOcx
                        Select Case Connect_RealTime(RealTimeFPclock.AxFPCLOCK, strDevCode, strIpAddress, strCommunication, _
                                    intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)
                            ' A failed family-7 connect closes the port and disposes the clock
                            ' object at once, so only a connected session keeps it.
                            Case False : blnDevConStat = False : RealTimeFPclock.AxFPCLOCK.CloseCommPort() : RealTimeFPclock.Dispose()
                            Case blConStatus : blnDevConStat = True
                            Case Else : GoTo NoDevice
                        End Select

                    End If
' All connect branches meet here, and blnDevConStat alone decides between the success and failure
' paths.
NoDevice:

                    If blnDevConStat = True Then
                        btnConnect.Text = "&Dis-Connect"
                        lblMessage.Text = "Device connected successfully"
                        lblMessage.ForeColor = Color.Lime

                        ' EnableDisable(True) turns every device button on, so the user
                        ' restriction is applied again afterwards and any control it turns off
                        ' stays off.
                        EnableDisable(True)
                        If intGlobalUserID <> 1 Then    'all access for admin
                            Dim objPermis As New UserAccess(intGlobalUserID, strDatatbaseType)
                            objPermis.UserVsForm_Restriction(Me, "DEVADMIN", intGlobalUserID, strDatatbaseType)
                        End If

                        df.Dispose()
                        ' The device list is locked while connected, so the fields the disconnect
                        ' branch uses still describe the connected device.
                        cboDeviceName.Enabled = False
                    Else
                        ' The caption goes back to "&Connect" so the next click tries to connect
                        ' again.
                        btnConnect.Text = "&Connect"
                        lblMessage.Text = "Sorry could not connect to device...!"
                        btnConnect.Image = My.Resources.connect_creating__1_
                        lblMessage.ForeColor = Color.Red

                        MessageBox.Show("Could not connect to device...!", "Please try again.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        cboDeviceName.Enabled = True
                        df.Dispose()

                    End If


                Else
                    ' Disconnect path: each family has its own close call; family 6 has none.
                    df.show_data("Please Wait ...")

                    If intBindex = 1 Then
                        sbxpc.SBXPCDLL.Disconnect(intDeviceCode)
                    ElseIf intBindex = 5 Then
                        CloseComMain()
                        CloseCom()
                    ElseIf intBindex = 2 Then
                        axCZKEM1.Disconnect()
                    ElseIf intBindex = 6 Then
                    ElseIf intBindex = 4 Then
                        FK_DisConnect(1)
                    ElseIf intBindex = 7 Then

                        RealTimeFPclock.AxFPCLOCK.CloseCommPort()
                        RealTimeFPclock.Dispose()
                    End If

                    ' After disconnecting, the form goes back to its loaded state: buttons off and
                    ' device list open again.
                    btnConnect.Text = "&Connect"
                    lblMessage.Text = "Device disconnected successfully...!"
                    lblMessage.ForeColor = Color.Red
                    lblMessage.Refresh()
                    btnConnect.Image = My.Resources.connect_creating__1_
                    EnableDisable(False)
                    cboDeviceName.Enabled = True
                    df.Dispose()
                End If
            Else

                MessageBox.Show("Offline device could not perform operation...!", "Device is offline.", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Catch ex As Exception
            ' df exists on every path that can throw after the offline check, so it is disposed
            ' here along with showing the error.
            df.Dispose()
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Turns every device operation button and the tab control on or off together; Load and
    ''' disconnect pass False, a good connect passes True.
    ''' </summary>
    Private Sub EnableDisable(ByVal binVal As Boolean)
        btnGetDevInfo.Enabled = binVal
        btnGetDevTime.Enabled = binVal
        btnUpdateDevTime.Enabled = binVal
        btnUploadEmp.Enabled = binVal
        btnDownloadEmp.Enabled = binVal
        btnClearPunch.Enabled = binVal
        btnDelEmp.Enabled = binVal

        btnGetCompany.Enabled = binVal
        btnSetCompany.Enabled = binVal
        tcDevice.Enabled = binVal

        btnPermission.Enabled = binVal
        btnUploadName.Enabled = binVal
        btnEmptyUser.Enabled = binVal
        btn_ClearLog.Enabled = binVal
    End Sub

#End Region


#Region "Get Device Time"

    ''' <summary>
    ''' Reads the device clock through the family helper and shows it on the time page.
    ''' </summary>
    Private Sub btnGetDevTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetDevTime.Click
        Dim strDevTime As String
        Try
            ShowWorking()
            ' If intBindex matches none of the handled families, strDevTime stays Nothing and is
            ' treated as a failure below.
            If intBindex = 1 Then

                strDevTime = GetTime_SmackBio()
            ElseIf intBindex = 5 Then

                strDevTime = GetTime_Hseries()
            ElseIf intBindex = 2 Then

                strDevTime = GetTime_ZKteco()
            ElseIf intBindex = 6 Then
                HideWorking()
                MessageBox.Show("This feature not supported by device : " + strDevNm + " with IP Address : " + strIpAddress, "Feature not supported", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf intBindex = 4 Then
                strDevTime = GetTime_WitEasy(1)
            ElseIf intBindex = 7 Then
                strDevTime = GetTime_RealTime()
            End If
            HideWorking()


            ' VB string equality treats Nothing as equal to String.Empty, so both a helper
            ' returning "" and no branch running show "Operation Fail".
            If strDevTime = String.Empty Then

                lblMessage.Text = "Error"
                MessageBox.Show("Sorry... Operation Fail", "Try Again", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' The time page is shown only once a value was read.
                tcDevice.TabPages.Clear()
                tcDevice.TabPages.Add(tpDevTime)
                lblCurrentTime.Text = strDevTime
                MessageBox.Show("Get Device Time successfully", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If


        Catch ex As Exception
            HideWorking()
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Turns a 1-based weekday number into its English name: 1 gives "Sunday", 4 gives "Wednesday",
    ''' and 0 or 8 give an empty string. ByRef is not used to change the argument.
    ''' </summary>
    Private Function GetWeekDay(ByRef anDay As Integer) As String
        Dim vdWeekDay As String

        Select Case anDay
            Case 1 : vdWeekDay = "Sunday"
            Case 2 : vdWeekDay = "Monday"
            Case 3 : vdWeekDay = "Tuesday"
            Case 4 : vdWeekDay = "Wednesday"
            Case 5 : vdWeekDay = "Thursday"
            Case 6 : vdWeekDay = "Friday"
            Case 7 : vdWeekDay = "Saturday"
            Case Else : vdWeekDay = ""
        End Select
        Return vdWeekDay
    End Function

#End Region

#Region "Update Device Time"

    ''' <summary>
    ''' Sets the device clock, then reads it back; both the set result and a non-empty read are
    ''' needed to report success.
    ''' </summary>
    Private Sub btnUpdateDevTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateDevTime.Click
        Dim bol As Boolean = False
        Dim strDevTime As String = ""
        Try
            ' The time page is shown before the work starts, so it stays visible even when the
            ' update fails.
            tcDevice.TabPages.Clear()
            tcDevice.TabPages.Add(tpDevTime)

            ShowWorking()
            ' Each family's setter is followed right away by its getter, so the displayed time is
            ' what the device reports after the change.
            If intBindex = 1 Then
                bol = SetTime_SmackBio()
                strDevTime = GetTime_SmackBio()
            ElseIf intBindex = 5 Then
                bol = SetTime_Hseries()
                strDevTime = GetTime_Hseries()
            ElseIf intBindex = 2 Then
                bol = SetTime_ZKteco()
                strDevTime = GetTime_ZKteco()
            ElseIf intBindex = 6 Then
                HideWorking()
                MessageBox.Show("This feature not supported by device : " + strDevNm + " with IP Address : " + strIpAddress, "Feature not supported", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf intBindex = 4 Then
                bol = SetTime_WitEasy(1)
                strDevTime = GetTime_WitEasy(1)
            ElseIf intBindex = 7 Then
                bol = SetTime_RealTime()
                strDevTime = GetTime_RealTime()
            End If

            HideWorking()
            ' And is not short-circuiting here, but both values already exist, so only the
            ' combined result matters.
            If bol = True And strDevTime <> String.Empty Then
                tcDevice.TabPages.Clear()
                tcDevice.TabPages.Add(tpDevTime)
                lblCurrentTime.Text = strDevTime
                ' The weekday label is hidden because only the time text is refreshed by this
                ' update.
                lblCurDay.Visible = False
                lblMessage.Text = "Success!"
                MessageBox.Show("Set Device Time successfully", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                lblMessage.Text = "Failed!"
                MessageBox.Show("Sorry could not set device time...!", "Please try again...!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            HideWorking()
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Set Device Name"

    ''' <summary>
    ''' Writes an organisation name to the device; only families 1, 4 and 7 have a setter, and the
    ''' others stop with a message.
    ''' </summary>
    Private Sub btnSetCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetCompany.Click
        Dim strOrg As String
        Dim bol As Boolean = False
        Try
            ' An empty text box sends "Demo Company" instead of a blank name.
            If txtComp.Text = String.Empty Then
                strOrg = "Demo Company"
            Else
                strOrg = txtComp.Text
            End If

            tcDevice.TabPages.Clear()
            tcDevice.TabPages.Add(tpCompNm)
            ' The input group is shown for setting a name and hidden by btnGetCompany_Click when
            ' reading one.
            grpBxCompNm.Visible = True

            ShowWorking()


            If intBindex = 1 Then
                bol = SetCompanyName_SmackBio(strOrg)
            ElseIf intBindex = 5 Then
                HideWorking()
                MessageBox.Show("This feature not supported by device : " + strDevNm + " with IP Address : " + strIpAddress, "Feature not supported", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub

            ElseIf intBindex = 2 Then
                HideWorking()
                MessageBox.Show("This feature not supported by device : " + strDevNm + " with IP Address : " + strIpAddress, "Feature not supported", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf intBindex = 6 Then
                HideWorking()
                MessageBox.Show("This feature not supported by device : " + strDevNm + " with IP Address : " + strIpAddress, "Feature not supported", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf intBindex = 4 Then
                bol = SetCompany_WitEasy(1, strOrg)
            ElseIf intBindex = 7 Then
                bol = SetCompanyName_RealTime(strOrg)
            End If
            ' The setter's result in bol is not shown to the user; only the progress window is
            ' closed.
            HideWorking()

        Catch ex As Exception
            HideWorking()
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Get Device Name"

    ''' <summary>
    ''' Reads the organisation name, which only families 1 and 4 support; the read name goes to
    ''' txtCompDisp, which Load set to read-only display.
    ''' </summary>
    Private Sub btnGetCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetCompany.Click
        Dim strOrg As String = ""
        Try
            tcDevice.TabPages.Clear()
            tcDevice.TabPages.Add(tpCompNm)
            grpBxCompNm.Visible = False

            ShowWorking()
            If intBindex = 1 Then
                strOrg = GetCompany_SmackBio()
            ElseIf intBindex = 5 Then
                HideWorking()
                MessageBox.Show("This feature not supported by device : " + strDevNm + " with IP Address : " + strIpAddress, "Feature not supported", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf intBindex = 2 Then
                HideWorking()
                MessageBox.Show("This feature not supported by device : " + strDevNm + " with IP Address : " + strIpAddress, "Feature not supported", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf intBindex = 6 Then
                HideWorking()
                MessageBox.Show("This feature not supported by device : " + strDevNm + " with IP Address : " + strIpAddress, "Feature not supported", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf intBindex = 4 Then
                strOrg = GetCompany_WitEasy(1)
            ElseIf intBindex = 7 Then
                HideWorking()
                MessageBox.Show("This feature not supported by device : " + strDevNm + " with IP Address : " + strIpAddress, "Feature not supported", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            HideWorking()
            ' An empty result, which includes a family that was not matched, counts as a failure.
            If strOrg <> String.Empty Then
                txtCompDisp.Text = strOrg
                MessageBox.Show("Get Organisation name successfully", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Sorry... Operation Fail", "Try Again", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            HideWorking()
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region


#Region "Employee Upload/Download"

    ''' <summary>
    ''' Opens the shared employee transfer dialog in "BACKUP" mode. All device settings are passed
    ''' as they stand at click time, and ShowDialog blocks this form until the dialog closes.
    ''' </summary>
    Private Sub btnDownloadEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownloadEmp.Click
        Dim frmNewUser As frmEmpUpDown
        Try
            frmNewUser = New frmEmpUpDown(strDevNm, strDevCode, strCommunication, strIpAddress, intPortNum, intPassword, _
                                          intCommPort, intbaudRate, strDevStatus, strBrand, strProduct, "BACKUP", strUniqueId, strDevCategory, intBindex, intIsCloud, strDatatbaseType)

            frmNewUser.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnUploadEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUploadEmp.Click
        Dim frmNewUser As frmEmpUpDown
        Try
            ' Same dialog and arguments as the download button, but in "RESTORE" mode.
            frmNewUser = New frmEmpUpDown(strDevNm, strDevCode, strCommunication, strIpAddress, intPortNum, intPassword, _
                                 intCommPort, intbaudRate, strDevStatus, strBrand, strProduct, "RESTORE", strUniqueId, strDevCategory, intBindex, intIsCloud, strDatatbaseType)
            frmNewUser.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnDelEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelEmp.Click
        Dim frmDelEmp As frmEmpUpDown

        Try
            ' Same dialog in "DELETE" mode.
            frmDelEmp = New frmEmpUpDown(strDevNm, strDevCode, strCommunication, strIpAddress, intPortNum, intPassword, _
                                          intCommPort, intbaudRate, strDevStatus, strBrand, strProduct, "DELETE", strUniqueId, strDevCategory, intBindex, intIsCloud, strDatatbaseType)

            frmDelEmp.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

#Region "Clear All Punchs / Clear Register Fingerprint"

    ''' <summary>
    ''' After confirmation, wipes the device's stored data; families 1, 2, 4 and 7 have a helper, 5
    ''' is refused and 6 runs nothing.
    ''' </summary>
    Private Sub btnClearPunch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearPunch.Click
        Dim bol As Boolean = False
        Try
            If MessageBox.Show("Are you sure you want to Clear All Data od this device, Card Information..?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then


                ShowWorking()

                ' For family 6 no call is made, so bol stays False and the failure message
                ' follows.
                If intBindex = 1 Then

                    bol = EmptyDevice_SmackBio()
                ElseIf intBindex = 5 Then
                    HideWorking()
                    MessageBox.Show("This feature not supported by device : " + strDevNm + " with IP Address : " + strIpAddress, "Feature not supported", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                ElseIf intBindex = 2 Then
                    bol = EmptyDevice_ZKteco()
                ElseIf intBindex = 6 Then
                Else
                    If intBindex = 4 Then

                        bol = EmptyDevice_WitEasy(1)
                    ElseIf intBindex = 7 Then
                        bol = EmptyDevice_RealTime()
                    End If
                End If

                HideWorking()
                ' The helpers return only True or False, so the failure text covers both "nothing
                ' to delete" and "not connected".
                If bol = True Then
                    MessageBox.Show("All enrolled data is deleted successfully", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    lblMessage.Text = "Success!"
                Else
                    MessageBox.Show("Either not record found or device disconnected", "Try Again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    lblMessage.Text = "Failed!"
                End If
            End If
        Catch ex As Exception
            HideWorking()
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, clears enrolment data; family 4 uses its fingerprint-clear helper,
    ''' family 6 is refused, and the other handled families use their enrol-log helpers.
    ''' </summary>
    Private Sub btnEmptyUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmptyUser.Click
        Dim bol As Boolean = False
        Try
            If MessageBox.Show("Are you sure you want to clear all attendance Information and Fingerprint..?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                ShowWorking()

                If intBindex = 1 Then
                    bol = EmptyEnrollLog_SmackBio()

                ElseIf intBindex = 5 Then
                    bol = EmptyEnrollLog_Hseries()
                ElseIf intBindex = 2 Then
                    bol = EmptyEnrollLog_ZKteco()

                ElseIf intBindex = 6 Then
                    HideWorking()
                    MessageBox.Show("This feature not supported by device : " + strDevNm + " with IP Address : " + strIpAddress, "Feature not supported", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                ElseIf intBindex = 4 Then
                    bol = EmptyFinger_WitEasy(1)
                ElseIf intBindex = 7 Then
                    bol = EmptyEnrollLog_RealTime()

                End If
                HideWorking()

                ' An unmatched family leaves bol False and reports failure, like a helper
                ' returning False.
                If bol = True Then
                    MessageBox.Show("All enrolled data of this device deleted successfully", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    lblMessage.Text = "Success!"
                Else
                    MessageBox.Show("Either not record found or device disconnected", "Try Again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    lblMessage.Text = "Failed!"
                End If
            End If
        Catch ex As Exception
            HideWorking()
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same dialog in "UPLOAD" mode.
    ''' </summary>
    Private Sub btnUploadName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUploadName.Click
        Dim frmUploadNm As frmEmpUpDown

        Try
            frmUploadNm = New frmEmpUpDown(strDevNm, strDevCode, strCommunication, strIpAddress, intPortNum, intPassword, _
                                    intCommPort, intbaudRate, strDevStatus, strBrand, strProduct, "UPLOAD", strUniqueId, strDevCategory, intBindex, intIsCloud, strDatatbaseType)

            frmUploadNm.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same dialog in "ADMIN" mode.
    ''' </summary>
    Private Sub btnPermission_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPermission.Click
        Dim frmpermiss As frmEmpUpDown

        Try
            frmpermiss = New frmEmpUpDown(strDevNm, strDevCode, strCommunication, strIpAddress, intPortNum, intPassword, _
                                 intCommPort, intbaudRate, strDevStatus, strBrand, strProduct, "ADMIN", strUniqueId, strDevCategory, intBindex, intIsCloud, strDatatbaseType)
            frmpermiss.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        ' The disconnect call is chosen by intBindex alone, whether or not a connection is open;
        ' the RealTime clock, made at connect, is closed only while connected.
        If intBindex = 1 Then

            sbxpc.SBXPCDLL.Disconnect(intDeviceCode)
        ElseIf intBindex = 5 Then
            CloseComMain()
            CloseCom()

        ElseIf intBindex = 2 Then
            axCZKEM1.Disconnect()
        ElseIf intBindex = 6 Then
        ElseIf intBindex = 4 Then
            FK_DisConnect(1)
        ElseIf intBindex = 7 And btnConnect.Text = "&Dis-Connect" Then
            RealTimeFPclock.AxFPCLOCK.CloseCommPort()
            RealTimeFPclock.Dispose()

        End If
        ' The form is closed before control returns to the home screen.
        Me.Close()
        myStartupForm.MYHome()
    End Sub

#End Region

#Region "Others..."

    ''' <summary>
    ''' Handles Paint for the form only. The Name check limits drawing to the form itself, and the
    ''' -1 on width and height keeps the right and bottom edges of the one-pixel outline inside the
    ''' visible area.
    ''' </summary>
    Private Sub BorderPaint(ByVal Sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim Ctrl As Control
        Ctrl = CType(Sender, Control)
        '=============== remove this code for border close========
        If Ctrl.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        '========================================================
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Resize handler; calls the base Invalidate so the whole form, border included, is redrawn at
    ''' the new size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Releasing the mouse capture and sending a non-client left-button-down on the caption area
    ''' makes Windows drag the form as if its title bar were held.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(sender As Object, e As MouseEventArgs) Handles pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' On Error Resume Next lets the image be set to Nothing even when there was no image to
    ''' dispose.
    ''' </summary>
    Private Sub ClearUserPhoto()
        On Error Resume Next

        PictureBox1.Image.Dispose()
        PictureBox1.Image = Nothing
    End Sub

    ''' <summary>
    ''' The database type defaults to "SQL" and is stored before InitializeComponent, so it is
    ''' already set when Load runs.
    ''' </summary>
    Public Sub New(Optional ByVal strDbtype As String = "SQL")
        strDatatbaseType = strDbtype
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' To Select Branch
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ddl_Branch_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ddl_Branch.SelectedIndexChanged
        Try
            ' An empty or blank branch text leaves the device list as it is.
            If ddl_Branch.Text.Trim.Length = 0 Then Exit Sub
            Dim drLoc() As DataRow
            ' Single quotes are doubled for the DataTable.Select expression; a branch named O'Hare
            ' becomes name='O''Hare'.
            drLoc = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")

            If drLoc.Length > 0 Then
                intBranchId = drLoc(0)("id")
            Else
                ' With no matching row the id falls back to 0, which loads all devices the same as
                ' "All".
                intBranchId = "0"
            End If

            ' A positive id keeps only devices at that location; 0 uses dev_id>0, which keeps
            ' every device with a positive id.
            If intBranchId > 0 Then
                Dt_Device.DefaultView.RowFilter = "dev_location_id=" & intBranchId.ToString & " "
            Else
                Dt_Device.DefaultView.RowFilter = "dev_id>0 "
            End If

            cboDeviceName.Items.Clear()
            cboDeviceName.LoadingType = CustomComboBox.CaricamentoCombo.ComboBox
            cboDeviceName.SourceDataString = New String() {"Dev_Name", "Dev_Code", "Dev_Id"}
            ' The combo gets a ToTable copy, so later filter changes on the view, such as the one
            ' Fill_DeviceRecord clears, do not change the list.
            cboDeviceName.SourceDataTable = Dt_Device.DefaultView.ToTable()
            ' Selecting the first device triggers Fill_DeviceRecord through
            ' cboDeviceName_SelectedIndexChanged; an empty branch leaves the previous device's
            ' fields loaded.
            If Dt_Device.DefaultView.ToTable().Rows.Count > 0 Then
                cboDeviceName.SelectedIndex = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#Region "Clear Log File"

    ''' <summary>
    ''' Clears the device's attendance log and, when records were removed, writes an audit row with
    ''' the device, its serial number, the count and the user.
    ''' </summary>
    Private Sub btn_ClearLog_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_ClearLog.Click
        Dim inIntFlag As Integer = 0

        Try
            If MessageBox.Show("Are you sure you want to Clear All Attendance Log..?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                ShowWorking()

                ' The serial number is read before clearing, so the audit row records the device
                ' the logs came from.
                If intBindex = 1 Then
                    strDevSerial = GetSerialNo_SmackBio()
                    inIntFlag = ClearAttLog_SmackBio()
                ElseIf intBindex = 5 Then
                    strDevSerial = GetSerialNo_Hseries()
                    inIntFlag = ClearAttLog_Hseries()
                ElseIf intBindex = 2 Then
                    strDevSerial = GetSerialNo_ZKteco()
                    inIntFlag = ClearAttLog_ZKteco()
                ElseIf intBindex = 6 Then
                    HideWorking()
                    MessageBox.Show("This feature not supported by device : " + strDevNm + " with IP Address : " + strIpAddress, "Feature not supported", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                ElseIf intBindex = 4 Then
                    strDevSerial = GetSerialNo_WitEasy(1)
                    inIntFlag = ClearAttLog_WitEasy(1)



                ElseIf intBindex = 7 Then
                    strDevSerial = GetSerialNo_RealTime()

                    inIntFlag = ClearAttLog_RealTime()
                End If
                ' The clear helpers return a record count: above 0 means that many were removed, 0
                ' means there was nothing, and a negative value means failure.
                HideWorking()
                If inIntFlag > 0 Then
                    lblMessage.Text = "Success!"

                    If inIntFlag > 0 Then
                        'Save into log Table..                  
                        Call Grid_DataTable()

                        ' For example, a clear of 250 records on device 12 gives a row with dev_id
                        ' 12, rec_count 250 and del_by set to the current user id; sno is left
                        ' empty.
                        Dim drTemp As DataRow = Dt_AttLog.NewRow
                        drTemp("dev_id") = intDevId
                        drTemp("dev_code") = strDevCode
                        drTemp("dev_sno") = strDevSerial
                        drTemp("rec_count") = inIntFlag
                        drTemp("del_by") = intGlobalUserID
                        ' Only an Access database gets del_time from this code; for other database
                        ' types the column stays empty in the row.
                        If strDatatbaseType.ToUpper = "ACCESS" Then drTemp("del_time") = Date.Now
                        Dt_AttLog.Rows.Add(drTemp)

                        ' A new data object writes the single-row table to devlog_deleted and is
                        ' disposed right after.
                        Using objLogDel As New BCLDevice(G_ConString, 0, strDatatbaseType)
                            objLogDel.BulkRecordInsert(Dt_AttLog, "devlog_deleted", strDatatbaseType)
                        End Using

                    End If
                    MessageBox.Show("Device attendance logs deleted successfully", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ElseIf inIntFlag = 0 Then
                    MessageBox.Show("No attendance log found to delete", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Sorry... Operation Fail", "Try Again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    lblMessage.Text = "Failed!"
                End If

            End If
        Catch ex As Exception
            HideWorking()
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the empty audit table; its column names and types must match what BulkRecordInsert
    ''' writes to devlog_deleted.
    ''' </summary>
    Private Sub Grid_DataTable()
        Try
            'Table Column Set up
            Dt_AttLog = New DataTable

            Dt_AttLog.Columns.Add("sno", System.Type.GetType("System.Int32"))
            Dt_AttLog.Columns.Add("dev_id", System.Type.GetType("System.Int32"))
            Dt_AttLog.Columns.Add("dev_code", System.Type.GetType("System.String"))
            Dt_AttLog.Columns.Add("dev_sno", System.Type.GetType("System.String"))
            ' rec_count is Int64, so the Integer count from the clear helpers fits without loss.
            Dt_AttLog.Columns.Add("rec_count", System.Type.GetType("System.Int64"))
            Dt_AttLog.Columns.Add("del_by", System.Type.GetType("System.Int32"))
            Dt_AttLog.Columns.Add("del_time", System.Type.GetType("System.DateTime"))

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString())
        End Try
    End Sub

#End Region

#End Region

End Class
