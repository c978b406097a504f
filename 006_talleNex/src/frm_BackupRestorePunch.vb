' Pushes employee data from the database to attendance terminals: restoring backed-up enrolment
' records, writing employee names, and granting or removing device administrator rights. An option
' radio button picks the mode, and Load Data fills the grids for it: dgv_Device with source
' devices, dgv_Employee with employees, backup rows or admins, and dgv_ToDevice with target
' devices. Process then loops over the ticked target devices. For each online device the BIndex
' value picks a connect routine and a per-brand helper, and failed employees collect in
' Dt_Emp_Failed for dgv_backup_failed. The current device's settings live in form-level fields
' that every device loop overwrites, so later code sees the values left by the last device
' handled. Load Data must run before Process, since Process reads Dt_ToDevice and either Dt_Emp or
' Ds_Permission.
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports Oracle.DataAccess.Client
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports talleNex.sbxpc
Public Class frm_BackupRestorePunch

#Region "Variable Declaration"

    ''' <summary>
    ''' Declared without As, so as a field it is typed Object; the Load handler keeps it True until
    ''' its work is done and then sets it False.
    ''' </summary>
    Dim blnLoad = True
    ''' <summary>
    ''' When True, the Resize handler skips its repaint of the form.
    ''' </summary>
    Dim blnSizeChange As Boolean
    Dim gGetState As Boolean
    Dim m_BlnMachineOpenStat As Boolean

    ''' <summary>
    ''' Flips on each click of the Employee Code header, so successive clicks alternate between
    ''' descending and ascending order; it starts False, so the first click sorts descending.
    ''' </summary>
    Private blnSort As Boolean
    ''' <summary>
    ''' Holds the DataSet returned by GetDevice; its "Device" table gains a chk column and becomes
    ''' Dt_Device.
    ''' </summary>
    Private objMasterDataSet As DataSet
    ''' <summary>
    ''' Filled by Fill_PermissionGrid from GetDeviceEmployee and handed to every GetAdmin_* helper
    ''' together with Ds_Permission.
    ''' </summary>
    Private dsEnrolls As DataSet
    ''' <summary>
    ''' Employee rows for the current mode. The Load handler, Fill_UploadGrid and a click in the
    ''' source-device grid each replace it. Outside the admin modes, Process filters on its chk
    ''' column, and each run clones its schema for Dt_Emp_Failed.
    ''' </summary>
    Private Dt_Emp As DataTable
    ''' <summary>
    ''' Source devices bound to dgv_Device; the source-device search box filters its DefaultView.
    ''' </summary>
    Private Dt_Device As DataTable
    Private DtEmpBack As DataTable
    Private DtBackDt As DataTable
    ''' <summary>
    ''' Target devices bound to dgv_ToDevice. Process and both admin readers walk its Rows
    ''' collection, not its DefaultView, so a ticked row hidden by the search filter is still
    ''' processed.
    ''' </summary>
    Private Dt_ToDevice As DataTable
    ''' <summary>
    ''' Distinct card_no values, used only to count users for the Total User label in restore mode.
    ''' </summary>
    Private distinctUser As DataTable
    ''' <summary>
    ''' Starts as an empty table so the Clear calls in Load Data work before any run; each run then
    ''' replaces it with an empty clone of Dt_Emp that the brand helpers receive and return.
    ''' </summary>
    Private Dt_Emp_Failed As New DataTable
    Private intRow As Integer
    Private intDevId As Integer
    Private intPortNum As Integer
    Private intCommPort As Integer
    Private intbaudRate As Integer
    Private intCount As Integer
    ''' <summary>
    ''' Copied from the BIndex column of each target device. Its value (1, 2, 4, 5, 6 or 7) selects
    ''' the connect routine and helpers the device loops use; any other value makes the loop do
    ''' nothing for that device.
    ''' </summary>
    Private intBindex As Integer
    ''' <summary>
    ''' Copied from the IsCloud column. When it is 1, the first brand branch passes UniqueId to the
    ''' connect call instead of Dev_Code, and several connect routines receive the flag itself.
    ''' </summary>
    Private intIsCloud As Integer

    ''' <summary>
    ''' Database kind given to the constructor. Every query compares it in upper case against "SQL"
    ''' and "ACCESS"; any other value takes the ExecuteProcedure path that names a procedure and a
    ''' mode string.
    ''' </summary>
    Dim strDatabaseType As String
    Private strDevCode As String
    Private strDevNm As String
    Private strDevSortNm As String
    Private strDevLocation As String
    Private strDevDirection As String
    Private strDevCate As String
    Private strConnType As String
    Private strIpAddress As String
    Private strProduct As String
    Private strCommunication As String
    Private strDevStatus As String
    Private strBrand As String
    Private strUniqueId As String
    Private strDevCategory As String
    Private mMachineNumber As Integer
    Private glngEnrollPData As Integer

    ' Finger Template Variables
    Private intDevLocation As Integer
    ''' <summary>
    ''' VB array bounds are upper indexes, so this holds 355 Integers, one more than DATASIZE.
    ''' </summary>
    Private gTemplngEnrollData() As Integer = New Integer(354) {}
    Const DATASIZE As Short = 354
    ''' <summary>
    ''' Upper bound 1770, so the array holds 1771 bytes.
    ''' </summary>
    Private gbytEnrollData(1770) As Byte ' Template Data
    Private Dt_Temp As New DataTable
    Private Dt_Temp_A As New DataTable

    ''' <summary>
    ''' The pop-up progress window made by ShowWorking and disposed by HideWorking. It is separate
    ''' from the form's own MyProgress control, which counts devices during a run.
    ''' </summary>
    Private objShow As MyProgress
    ''' <summary>
    ''' Column name of the cell last entered in any of the three grids. All three search handlers
    ''' build their filter on it, so a search uses the column last entered, whichever grid that was.
    ''' A column missing from the filtered table makes RowFilter throw, and the handler's Catch
    ''' reports it.
    ''' </summary>
    Dim strFieldNm As String
    ''' <summary>
    ''' Column index saved before a filter change and restored afterwards, so the current cell stays
    ''' in the same column after the rows change.
    ''' </summary>
    Dim vCurCelId As Integer
    Dim m_intErrorCode As Integer
    ''' <summary>
    ''' Built by Grid_Permission. In the two admin modes it replaces Dt_Emp as the employee grid's
    ''' source and as the table that Process and the search box read.
    ''' </summary>
    Dim Ds_Permission As DataSet
    ''' <summary>
    ''' Emptied at the start of each Get_DeviceAdmin call.
    ''' </summary>
    Private DtBackupFailedDevice As New DataTable
    ''' <summary>
    ''' Declared Long, so the UInt32.MaxValue (4294967295) assigned in the HSeries branches fits; an
    ''' Integer tops out at 2147483647.
    ''' </summary>
    Private intPassword As Long

    Private strDevSerial As String
    Private strDevSrGot As String

#End Region

#Region " Mouse Move "
    ''' <summary>
    ''' Win32 imports used to drag the form by its header. After ReleaseCapture, sending
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat the press as a click on a title bar and
    ''' run its own move loop.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
#End Region

#Region " Load "
    ''' <summary>
    ''' Leaves the form idle through EnableTrue and preloads Dt_Emp from GetDeviceEmployee, so the
    ''' Clear in Load Data's name mode and the Clone in Process have a table before any other fill.
    ''' It then hooks painting. An exception stops the remaining steps and goes to ShowErrorMessage,
    ''' so a failed query also leaves the paint and resize handlers unhooked.
    ''' </summary>
    Private Sub frm_BackupRestorePunch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call ModTheme.Apply_theme(Me, ModTheme.gHeadColor, ModTheme.gBodyColor, ModTheme.gGridColor, Nothing, ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)

            Me.chk_All_ToDevice.Visible = False
            Me.lbl_TotalUser.Text = ""
            Me.lbl_TotalFinger.Text = ""
            Me.lbl_backup.Text = ""
            Me.lbl_restore.Text = ""
            Me.lbl_Search.Text = ""

            Call EnableTrue()
            Call ShowHideDate(False)
            blnLoad = True

            ' The Using block disposes the BCLDevice when it ends, including when
            ' GetDeviceEmployee throws.
            Using obj As New BCLWorkforce.BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)
                Me.Dt_Emp = obj.GetDeviceEmployee(strDatabaseType).Tables(0)
            End Using

            Me.lbl_Header.Text = "Restore Punch Record"
            Me.btn_Save.Text = "Process"

            Call Fill_Backupdate(DtBackDt)
            ' BorderPaint draws the blue frame. Each resize invalidates the whole form, so the
            ' frame is redrawn at the new size rather than leaving the old edges.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
            blnLoad = False
            Me.MyProgress.Visible = False
            Exit Try
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub cboDt_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
        Try
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub Fill_Backupdate(ByVal DtRecord As DataTable)

    End Sub

    ''' <summary>
    ''' Loads every device into the source grid with no device-code filter. Errors go to a plain
    ''' MessageBox, and the Using block still disposes the data object.
    ''' </summary>
    Private Sub FillGrid_Device()
        Using obj As New BCLWorkforce.BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)
            Try
                objMasterDataSet = obj.GetDevice(strDatabaseType)
                ' Columns.Add with only a name makes a String column. It is added before binding,
                ' so the grid's chk check box has a table field of the same name.
                objMasterDataSet.Tables("Device").Columns.Add("chk")
                ' Clearing DataSource first drops the previous binding before the new table is
                ' attached.
                Me.dgv_Device.DataSource = Nothing
                Me.Dt_Device = objMasterDataSet.Tables("Device")
                Me.dgv_Device.DataSource = Dt_Device
                Me.dgv_Device.GridDateFormat = "dd/MM/yyyy"

                Me.dgv_Device.CreateCheckBox("chk", "", 30, False, True, False, False)
                Me.dgv_Device.CreateTextBox("Dev_Id", "Dev Id", 120, True, False)
                Me.dgv_Device.CreateTextBox("Dev_Code", "Code", 110, True, True)
                Me.dgv_Device.CreateTextBox("Dev_Name", "Name", 150, True, True)
                Me.dgv_Device.CreateTextBox("Dev_SortName", "Short Name", 100, True, True)
                Me.dgv_Device.CreateTextBox("Dev_Location", "Location", 150, True, True)
                Me.dgv_Device.CreateTextBox("Brand", "Brand", 150, True, True)
                Me.dgv_Device.CreateTextBox("Dev_Type", "Category", 100, True, True)
                Me.dgv_Device.CreateTextBox("Product", "Product", 100, True, True)
                Me.dgv_Device.CreateTextBox("Dev_Direction", "Direction", 80, True, False)
                Me.dgv_Device.CreateTextBox("Dev_ConType", "Connection Type", 120, True, False)
                Me.dgv_Device.CreateTextBox("Dev_Ip", "IP Address", 110, True, False)
                Me.dgv_Device.CreateTextBox("Dev_PortNum", "Port Number", 100, True, False)
                Me.dgv_Device.CreateTextBox("Dev_Pwd", "Password", 80, True, False)
                Me.dgv_Device.CreateTextBox("Dev_ComPort", "Comm. Port", 100, True, False)
                Me.dgv_Device.CreateTextBox("Dev_BaudRate", "Baud Rate", 100, True, False)
                Me.dgv_Device.CreateTextBox("Dev_LastLogDown", "Dev_LastLogDown", 80, True, False)
                Me.dgv_Device.CreateTextBox("Dev_WorkingStat", "Status", 80, True, False)
                Me.dgv_Device.CreateTextBox("server_ip", "server_id", 0, True, False)
                Me.dgv_Device.CreateTextBox("UniqueId", "Unique Id", 100, True, True)
                Me.dgv_Device.CreateTextBox("dev_sno", "Serial No", 100, True, False)
                Me.dgv_Device.CreateTextBox("dev_for", "Device For", 100, True, False)
                Me.dgv_Device.CreateTextBox("dev_location_id", "dev_location_id", 0, False, False)

                Me.dgv_Device.CreateTextBox("row_num", "row_num", 100, True, False)
                Me.dgv_Device.CreateTextBox("BIndex", "BIndex", 100, True, False)
                Me.dgv_Device.CreateTextBox("IsCloud", "IsCloud", 100, False, False)
                ' A frozen column stays put while the grid scrolls sideways, keeping the tick
                ' boxes in view.
                Me.dgv_Device.Columns("chk").Frozen = True
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Sub
#End Region

#Region " FillGrid_ToDevice "

    ''' <summary>
    ''' Loads the target devices for a source device code into dgv_ToDevice; callers pass "-1" when
    ''' no source device applies. The SQL path inlines the code in an exec string with single quotes
    ''' doubled, so AB'C becomes 'AB''C'. ACCESS converts it with CInt, which throws for a
    ''' non-numeric code. Other kinds hand it to ExecuteProcedure with RESTORE_DEVICE and take the
    ''' first table.
    ''' </summary>
    Private Sub FillGrid_ToDevice(ByVal strDevCode As String)
        Using obj As New BCLWorkforce.BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)
            Try
                If strDatabaseType.ToUpper = "SQL" Then
                    Dt_ToDevice = obj.ExecuteProcedure("exec sp_GetToDevice '" & Replace(strDevCode, "'", "''") & "' ", strDatabaseType)
                ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                    Dt_ToDevice = obj.GetToDevice(CInt(strDevCode), strDatabaseType)
                Else
                    Dt_ToDevice = obj.ExecuteProcedure("sp_GetToDevice", "RESTORE_DEVICE", strDatabaseType, strDevCode, "", "").Tables(0)
                End If

                dgv_ToDevice.DataSource = Dt_ToDevice
                dgv_ToDevice.GridDateFormat = "dd/MM/yyyy"

                dgv_ToDevice.CreateCheckBox("chk", "", 30, False, True, False, False)
                dgv_ToDevice.CreateTextBox("Dev_Id", "Dev Id", 120, True, False)
                dgv_ToDevice.CreateTextBox("Dev_Code", "Code", 110, True, True)
                dgv_ToDevice.CreateTextBox("Dev_Name", "Name", 150, True, True)
                dgv_ToDevice.CreateTextBox("Dev_SortName", "Short Name", 100, True, True)
                dgv_ToDevice.CreateTextBox("Dev_Location", "Location", 150, True, True)
                dgv_ToDevice.CreateTextBox("Brand", "Brand", 150, True, True)
                dgv_ToDevice.CreateTextBox("Dev_Type", "Category", 100, True, True)
                dgv_ToDevice.CreateTextBox("Product", "Product", 100, True, True)
                dgv_ToDevice.CreateTextBox("Dev_Direction", "Direction", 80, True, False)
                dgv_ToDevice.CreateTextBox("Dev_ConType", "Connection Type", 120, True, False)
                dgv_ToDevice.CreateTextBox("Dev_Ip", "IP Address", 110, True, False)
                dgv_ToDevice.CreateTextBox("Dev_PortNum", "Port Number", 100, True, False)
                dgv_ToDevice.CreateTextBox("Dev_Pwd", "Password", 80, True, False)
                dgv_ToDevice.CreateTextBox("Dev_ComPort", "Comm. Port", 100, True, False)
                dgv_ToDevice.CreateTextBox("Dev_BaudRate", "Baud Rate", 100, True, False)
                dgv_ToDevice.CreateTextBox("Dev_LastLogDown", "Dev_LastLogDown", 80, True, False)
                dgv_ToDevice.CreateTextBox("Dev_WorkingStat", "Status", 80, True, False)
                dgv_ToDevice.CreateTextBox("server_ip", "server_id", 0, True, False)
                dgv_ToDevice.CreateTextBox("UniqueId", "Unique Id", 100, True, True)
                dgv_ToDevice.CreateTextBox("dev_sno", "Serial No", 100, True, False)
                dgv_ToDevice.CreateTextBox("dev_for", "Device For", 100, True, False)
                dgv_ToDevice.CreateTextBox("dev_location_id", "dev_location_id", 0, False, False)
                dgv_ToDevice.CreateTextBox("rownum", "rownum", 100, True, False)
                dgv_ToDevice.CreateTextBox("BIndex", "BIndex", 100, True, False)
                dgv_ToDevice.CreateTextBox("IsCloud", "IsCloud", 100, False, False)
                dgv_ToDevice.Columns("chk").Frozen = True
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Sub

#End Region

#Region " Paint Event - Draw Border "
    ''' <summary>
    ''' Width-1 and Height-1 are used because a one-pixel rectangle of width w covers w+1 pixels. On
    ''' an 800 by 600 form the frame runs from 0,0 to 799,599, the last visible pixels. The name
    ''' check limits drawing to the form itself.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim frm As Control = DirectCast(sender, Control)

        If frm.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub
#End Region

#Region " ReSize Event and Size Event Avoiding Blink Events And Border Display From Child Module "
    ''' <summary>
    ''' Overloads Control.Invalidate with event-handler parameters so it can serve as the Resize
    ''' handler. The body calls MyBase.Invalidate to repaint the whole form, which redraws the
    ''' border.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        If blnSizeChange = True Then Exit Sub
        MyBase.Invalidate()
    End Sub
#End Region

#Region " Mouse Down "
    ''' <summary>
    ''' Does nothing while blnWizardOn is True. Otherwise it releases the capture the header panel
    ''' took on the mouse press and sends the caption message, so dragging the header moves the
    ''' form.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If blnWizardOn = True Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
#End Region

    ''' <summary>
    ''' The database kind must be given here, before Load runs, because Load and every fill pass
    ''' strDatabaseType on; when it is omitted the form uses "SQL".
    ''' </summary>
    Public Sub New(Optional ByVal strDbType As String = "SQL")
        strDatabaseType = strDbType
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region " Exit Event "
    ''' <summary>
    ''' The button text doubles as a mode flag: EnableFalse and the admin option set it to
    ''' "&amp;Cancel", and EnableTrue sets "E&amp;xit". Cancel unbinds all four grids, returns to
    ''' the idle state and selects the restore option. Exit closes the form.
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try

            If btn_Exit.Text.ToUpper.Equals("&CANCEL") Then
                Call EnableTrue()
                Me.dgv_Device.DataSource = Nothing
                Me.dgv_ToDevice.DataSource = Nothing
                Me.dgv_Employee.DataSource = Nothing
                Me.dgv_backup_failed.DataSource = Nothing
                Me.dgv_ToDevice.ReadOnly = False
                Me.chk_All_ToDevice.Enabled = True


                Me.chk_All_ToDevice.Visible = False
                Me.rdRestore.Checked = True
                Me.lbl_TotalUser.Text = ""
                Me.lbl_TotalFinger.Text = ""

            Else
                ' The form is closed before the home screen is shown.
                Me.Close()
                myStartupForm.MYHome()
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub
#End Region

#Region " dgv ToDevice CellContentClick "
    Private Sub dgv_ToDevice_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ToDevice.CellContentClick

    End Sub
#End Region

#Region " Admin - Check Change "
    ''' <summary>
    ''' CheckedChanged also fires when the option is cleared, and only the checked case acts. It
    ''' locks the option panel, turns Exit into Cancel, and lists every target device with "-1" so
    ''' devices can be ticked before Load Data reads their admins.
    ''' </summary>
    Private Sub rdAdmin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdAdmin.CheckedChanged
        If rdAdmin.Checked = True Then
            Me.dgv_Employee.DataSource = Nothing
            Me.pnOption.Enabled = False
            Me.btn_Exit.Text = "&Cancel"
            Me.dgv_ToDevice.Enabled = True
            Call FillGrid_ToDevice("-1")
        End If

    End Sub
#End Region

#Region " Working "
    ''' <summary>
    ''' Creates a fresh window on every call, so each ShowWorking needs a matching HideWorking. A
    ''' second ShowWorking without one replaces objShow and leaves the earlier window undisposed.
    ''' </summary>
    Private Sub ShowWorking()
        Try
            objShow = New MyProgress
            objShow.show_data("Working in Progress.......")
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Disposing closes the window; if objShow was never created, the resulting exception is shown
    ''' by ShowErrorMessage.
    ''' </summary>
    Private Sub HideWorking()
        Try
            objShow.Dispose()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region " Save "
    ''' <summary>
    ''' Validates the selections, then works through each ticked, online target device in turn: it
    ''' connects by brand, runs the helper for the chosen option with the selected employee rows,
    ''' and disconnects. Devices that fail to connect are painted red. Employees reported back by
    ''' the helpers land in Dt_Emp_Failed and the failure grid, and the form returns to the idle
    ''' state through EnableTrue.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Dim SelecetdDevice As Integer
        Dim blnStaus As Boolean = True
        Dim intDevCode As String
        Dim vConStatus As Boolean
        Dim bytManageIp As Integer
        Dim l As Integer
        Dim vFinger As Integer

        ' strBrand still holds the brand of the last device handled by an earlier loop, since it
        ' is a field. For a Face brand in delete-admin mode the employee checks are skipped, and
        ' an empty table is sent as the employee list.
        If strBrand = "Face" And rdDeleteDeviceAdmin.Checked Then
        Else
            If Me.dgv_Employee.RowCount = 0 Then
                Call MessageBox.Show("Employee not found for processing", "Employee Not Fund", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If
        ' The form's progress bar is shown before validation; the normal path and the Catch hide
        ' it again at the end.
        Me.MyProgress.Visible = True
        lblStatus.Text = String.Empty
        lblStatus.Refresh()

        Try
            Dim Dt_Emp_Selected As New DataTable
            Dim Dt_Dev_Selected As New DataTable

            If strBrand = "Face" And rdDeleteDeviceAdmin.Checked Then
            Else
                ' AcceptChanges commits the row states before Copy takes the tick values. The
                ' admin modes read their ticks from Ds_Permission, the others from Dt_Emp.
                Me.Dt_Emp.AcceptChanges()
                If Me.rdDeleteDeviceAdmin.Checked Or rdAdmin.Checked Then
                    Dt_Emp_Selected = Ds_Permission.Tables(0).Copy
                Else
                    Dt_Emp_Selected = Me.Dt_Emp.Copy
                End If
                ' A RowFilter on the copy's view plus ToTable produces a new table holding only
                ' the ticked rows. Despite its name, Dt_Dev_Selected holds employees, and an empty
                ' result stops the run before anything connects.
                Dt_Emp_Selected.DefaultView.RowFilter = "chk =1"
                Dt_Dev_Selected = Dt_Emp_Selected.DefaultView.ToTable
                If Dt_Dev_Selected.Rows.Count = 0 Then
                    Call MessageBox.Show("Please select at least one employee ", "Employee Not Selected", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            End If
            Me.Dt_ToDevice.AcceptChanges()

            Dim dtToDeviceCopy As DataTable = New DataTable
            dtToDeviceCopy = Me.Dt_ToDevice.Copy
            ' The count runs on a copy, so the live table and its view are untouched. Select
            ' ignores the view's RowFilter, so a ticked device hidden by the search still counts.
            If dtToDeviceCopy.Select("chk = 1", "").Length = 0 Then
                Call MessageBox.Show("Please select at least one device", "Device Not Selected", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' DtDevice is the live Dt_ToDevice, not the copy. A failed device is painted on the
            ' grid row bound to its table row; a row hidden by the search filter is not painted.
            Dim DtDevice As DataTable = Me.Dt_ToDevice
            Dim Dt_DevSel As New DataTable

            If strBrand = "Face" And rdDeleteDeviceAdmin.Checked Then
            Else
                Dt_DevSel = Dt_Dev_Selected
                If rdAdmin.Checked Then
                    ' Every row left in Dt_DevSel has chk = 1, so sum(chk) equals the number of
                    ' chosen employees. Six ticked gives 6, which exceeds 5 and stops the run
                    ' before anything connects.
                    vFinger = Dt_DevSel.Compute("sum(chk)", "chk=1")
                    If vFinger > 5 Then
                        MessageBox.Show("Maximum 5 employee can be selected" & Chr(13) & "To set as Device Administrator or Delete Device Administrator", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                End If
            End If

            ' The progress window opens only after every validation exit, so those early returns
            ' leave no window behind.
            Call ShowWorking()

            'added on 31jan2018
            Dt_Emp_Failed = Dt_Emp.Clone()
            ' Together with the Clone above, this gives each run an empty failure table with
            ' Dt_Emp's columns and no rows; the helpers below receive it and hand back the table
            ' they return.
            Dt_Emp_Failed.Clear()
            'addedd end

            Me.MyProgress.Maximum = DtDevice.Rows.Count
            ' The bar counts every row, ticked or not, because each row reaches Nextone and adds
            ' one. With 4 rows and 1 ticked, the value still ends at 4, the maximum.
            Me.MyProgress.Minimum = 0
            Me.MyProgress.Value = 0
            ' An empty device table skips the loop and the failure grid and goes straight to the
            ' closing steps at label 10.
            If DtDevice.Rows.Count = 0 Then GoTo 10
            For l = 0 To DtDevice.Rows.Count - 1
                ' A DBNull tick counts as 0. IIf evaluates both arms, so the cell is read either
                ' way, but only the chosen result is used.
                SelecetdDevice = IIf(IsDBNull(DtDevice.Rows(l).Item("chk")) = True, 0, DtDevice.Rows.Item(l).Item("chk"))
                If SelecetdDevice <> 1 Then GoTo Nextone

                ' The row's settings are copied into form fields that the connect calls and
                ' helpers use. Numeric columns are converted implicitly, so a DBNull in BIndex,
                ' IsCloud, port, password, comm port or baud rate throws, and the Catch ends the
                ' whole run.
                strBrand = Trim(DtDevice.Rows(l).Item("Brand").ToString)
                strDevCategory = Trim(DtDevice.Rows(l).Item("Dev_Type").ToString)
                strProduct = Trim(DtDevice.Rows(l).Item("Product").ToString)
                intBindex = DtDevice.Rows(l).Item("BIndex")
                intIsCloud = DtDevice.Rows(l).Item("IsCloud")
                strDevCode = DtDevice.Rows(l).Item("Dev_Code").ToString
                strDevLocation = DtDevice.Rows(l).Item("Dev_Location").ToString

                strProduct = DtDevice.Rows(l).Item("Product").ToString
                strCommunication = DtDevice.Rows(l).Item("Dev_ConType").ToString
                strIpAddress = DtDevice.Rows(l).Item("Dev_Ip").ToString
                intPortNum = DtDevice.Rows(l).Item("Dev_PortNum")
                intPassword = DtDevice.Rows(l).Item("Dev_Pwd")
                intCommPort = DtDevice.Rows(l).Item("Dev_ComPort")
                intbaudRate = DtDevice.Rows(l).Item("Dev_BaudRate")
                strDevStatus = DtDevice.Rows(l).Item("Dev_WorkingStat").ToString
                strUniqueId = DtDevice.Rows(l).Item("UniqueId").ToString
                strDevSrGot = DtDevice.Rows(l).Item("Dev_sno").ToString

                Me.lblStatus.Text = "Working For Device ID : " & strDevCode & ", Location : " & strDevLocation & " , with IP Address : " & strIpAddress
                Me.lblStatus.Refresh()

                ' Only devices whose status reads ONLINE, in any case, are contacted; others are
                ' skipped without a status message or colour.
                If strDevStatus.ToUpper = "ONLINE" Then
                    If intBindex = 1 Then ''sagem
                        ' A cloud device passes UniqueId instead of the device code to the connect
                        ' call.
                        If intIsCloud = 1 Then
                            intDevCode = strUniqueId
                        Else
                            intDevCode = strDevCode
                        End If
                        ' Both SBXPCDLL calls come before each connect in this branch, in the same
                        ' order in every device loop of the form.
                        SBXPCDLL.DotNET()
                        SBXPCDLL._DisableTranseiveCallback()
                        vConStatus = ModDev.Connect_SecurEye(intDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)

                        ' A failed connect writes the status line, paints the device's grid row
                        ' red and moves on to the next device.
                        If vConStatus = False Then
                            Me.lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                            Me.lblStatus.Refresh()
                            Call MarkToDeviceRow(DtDevice.Rows(l), Color.Red)
                            Me.dgv_ToDevice.Refresh()
                            GoTo Nextone
                        ElseIf vConStatus = blnStaus Then
                            If intIsCloud = 1 Then
                                bytManageIp = bytManageIp
                            Else
                                ' Non-cloud devices use the numeric device code as the machine
                                ' number for the restore call and for Disconnect. A non-numeric
                                ' code throws in Integer.Parse and ends the run in the Catch.
                                bytManageIp = Integer.Parse(strDevCode)
                            End If
                            ' The checked option picks the helper. Each one receives and returns
                            ' the failure table, and the admin calls pass 1 to grant and 0 to
                            ' remove rights, with "SQL" as the database argument in both.
                            If Me.rdRestore.Checked Then
                                Dt_Emp_Failed = Restore_SmackBio(bytManageIp, strDevCategory, Dt_DevSel, Dt_Emp_Failed, False)
                            ElseIf Me.rdSetEmployeeName.Checked Then
                                Dt_Emp_Failed = SetName_SmackBio(Dt_DevSel, Dt_Emp_Failed)
                            ElseIf Me.rdAdmin.Checked Then
                                Dt_Emp_Failed = SetPermission_SmackBio(1, Dt_DevSel, Dt_Emp_Failed, "SQL")
                            ElseIf Me.rdDeleteDeviceAdmin.Checked Then
                                Dt_Emp_Failed = SetPermission_SmackBio(0, Dt_DevSel, Dt_Emp_Failed, "SQL")
                            End If
                            SBXPCDLL.Disconnect(bytManageIp)
                        Else
                            GoTo Nextone
                        End If
                    ElseIf intBindex = 5 Then   'hseries/axxon
                        ' A stored password of 0 is replaced by UInt32.MaxValue (4294967295)
                        ' before the HSeries connect; both admin readers make the same
                        ' substitution.
                        If intPassword = 0 Then intPassword = UInt32.MaxValue
                        vConStatus = mHseries.Connect_HSeries(Convert.ToDouble(strDevCode), strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)

                        If vConStatus = False Then
                            Me.lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                            Me.lblStatus.Refresh()
                            Call MarkToDeviceRow(DtDevice.Rows(l), Color.Red)
                            Me.dgv_ToDevice.Refresh()
                            GoTo Nextone
                        ElseIf vConStatus = blnStaus Then
                            If Me.rdRestore.Checked Then
                                Dt_Emp_Failed = Restore_Hseries(Dt_DevSel, Dt_Emp_Failed)
                            ElseIf Me.rdSetEmployeeName.Checked Then
                                Dt_Emp_Failed = SetEmpName_Hseries(Dt_DevSel, Dt_Emp_Failed)
                            ElseIf Me.rdAdmin.Checked Then
                                ' In this branch the admin helper's return value is not stored,
                                ' unlike the restore and name helpers.
                                SetAdmin_Hseries(Dt_DevSel, Dt_Emp_Failed, 1, strDatabaseType)
                            ElseIf Me.rdDeleteDeviceAdmin.Checked Then
                                SetAdmin_Hseries(Dt_DevSel, Dt_Emp_Failed, 0, strDatabaseType)
                            End If
                            ' Both H_Bio ports are closed after the work; a failed connect skips
                            ' them.
                            H_Bio.CloseComMain()
                            H_Bio.CloseCom()
                        Else
                            GoTo Nextone
                        End If

                    ElseIf intBindex = 2 Then   'zkteco
                        vConStatus = Connect_Zkeeper(Convert.ToDouble(strDevCode), strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)

                        If vConStatus = False Then
                            Me.lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                            Me.lblStatus.Refresh()
                            Call MarkToDeviceRow(DtDevice.Rows(l), Color.Red)
                            Me.dgv_ToDevice.Refresh()
                            GoTo Nextone
                        ElseIf vConStatus = blnStaus Then
                            If Me.rdRestore.Checked Then
                                Dt_Emp_Failed = Restore_ZKteco(strDevCategory, Dt_DevSel, Dt_Emp_Failed)
                            ElseIf Me.rdSetEmployeeName.Checked Then
                                ' The name helper also receives the device code as a number and
                                ' the device category.
                                Dt_Emp_Failed = SetName_ZKteco(Convert.ToDouble(strDevCode), strDevCategory, Dt_DevSel, Dt_Emp_Failed)
                            ElseIf Me.rdAdmin.Checked Then
                                ' This brand receives 3 as the admin level to grant, where the
                                ' other brands pass 1; every brand passes 0 for removal.
                                Dt_Emp_Failed = SetAdmin_ZKteco(Dt_DevSel, Dt_Emp_Failed, 3, strDatabaseType)
                            ElseIf Me.rdDeleteDeviceAdmin.Checked Then
                                Dt_Emp_Failed = SetAdmin_ZKteco(Dt_DevSel, Dt_Emp_Failed, 0, strDatabaseType)
                            End If
                            axCZKEM1.Disconnect()
                        Else
                            GoTo Nextone
                        End If

                    ElseIf intBindex = 6 Then   'hanvon
                        ' A failed hanvon connect moves on without a status message or red mark,
                        ' unlike the other branches. This branch has no action for the grant-admin
                        ' option and no disconnect call.
                        vConStatus = Connect_hanvon(strIpAddress, intPortNum, intPassword)

                        If vConStatus = False Then
                            GoTo Nextone
                        ElseIf vConStatus = blnStaus Then
                            If Me.rdRestore.Checked Then
                                Dt_Emp_Failed = Restore_HanvonFace(Dt_DevSel, Dt_Emp_Failed)
                            ElseIf Me.rdSetEmployeeName.Checked Then
                                Dt_Emp_Failed = SetName_HanvonFace(Dt_DevSel, Dt_Emp_Failed)
                            ElseIf Me.rdDeleteDeviceAdmin.Checked Then
                                DelAdmin_HanvonFace()
                            End If
                        Else
                            GoTo Nextone
                        End If
                    ElseIf intBindex = 4 Then       'eswipe, witeasy
                        ' lngLicNo and the final False go to the connect routine as given. Machine
                        ' number 1 is then used for every helper and for FK_DisConnect.
                        vConStatus = Connect_Witeasy(strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand, lngLicNo, False)

                        If vConStatus = False Then
                            Me.lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                            Me.lblStatus.Refresh()
                            Call MarkToDeviceRow(DtDevice.Rows(l), Color.Red)
                            Me.dgv_ToDevice.Refresh()
                            GoTo Nextone
                        ElseIf vConStatus = blnStaus Then
                            If Me.rdRestore.Checked Then
                                Dt_Emp_Failed = Restore_WitEasy(1, Dt_DevSel, Dt_Emp_Failed)
                            ElseIf Me.rdSetEmployeeName.Checked Then
                                SetName_WitEasy(1, Dt_DevSel, Dt_Emp_Failed)
                            ElseIf Me.rdAdmin.Checked Then
                                Dt_Emp_Failed = SetAdmin_WitEasy(1, 1, strDatabaseType, Dt_DevSel, Dt_Emp_Failed)
                            ElseIf Me.rdDeleteDeviceAdmin.Checked Then
                                Dt_Emp_Failed = SetAdmin_WitEasy(1, 0, strDatabaseType, Dt_DevSel, Dt_Emp_Failed)
                            End If
                            FK_DisConnect(1)
                        Else
                            GoTo Nextone
                        End If

                    ElseIf intBindex = 7 Then   'realtime
                        ' A new control host is created for each device and disposed in both
                        ' outcomes. On success the GoTo skips the red marking below. On failure
                        ' the port is closed and execution falls through to the not-connected
                        ' message and the red row.
                        RealTimeFPclock = New RealTimeOcx()
                        vConStatus = Connect_RealTime(RealTimeFPclock.AxFPCLOCK, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)

                        If vConStatus = False Then
                            RealTimeFPclock.AxFPCLOCK.CloseCommPort()
                            RealTimeFPclock.Dispose()

                        ElseIf vConStatus = True Then
                            If Me.rdRestore.Checked Then
                                ' intDeviceCode is passed as it stands; this loop does not assign
                                ' it.
                                Dt_Emp_Failed = Restore_RealTime(intDeviceCode, strDevCategory, Dt_DevSel, Dt_Emp_Failed, False)
                            ElseIf Me.rdSetEmployeeName.Checked Then
                                Dt_Emp_Failed = SetName_RealTime(Dt_DevSel, Dt_Emp_Failed)
                            ElseIf Me.rdAdmin.Checked Then
                                Dt_Emp_Failed = SetAdmin_RealTime(1, Dt_DevSel, Dt_Emp_Failed, "SQL")
                            ElseIf Me.rdDeleteDeviceAdmin.Checked Then
                                Dt_Emp_Failed = SetAdmin_RealTime(0, Dt_DevSel, Dt_Emp_Failed, "SQL")
                            End If

                            RealTimeFPclock.AxFPCLOCK.CloseCommPort()
                            RealTimeFPclock.Dispose()
                            GoTo Nextone
                        Else
                            GoTo Nextone
                        End If

                        Me.lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                        Me.lblStatus.Refresh()
                        Call MarkToDeviceRow(DtDevice.Rows(l), Color.Red)
                        Me.dgv_ToDevice.Refresh()
                    End If
                End If
' Every row reaches this label, ticked or not, so the progress value advances once per row.
Nextone:
                Me.MyProgress.Value += 1
            Next

            ' The failure grid is rebound only when the run produced failures; otherwise it keeps
            ' whatever it showed before.
            If Not Dt_Emp_Failed Is Nothing Then
                If Dt_Emp_Failed.Rows.Count > 0 Then
                    Call Fill_grid_Failed_Backup()
                End If
            Else
                Dt_Emp_Failed = New DataTable
            End If
            Me.MyProgress.Visible = False

10:
            ' This is the shared end for the normal path and the empty-table jump. It closes the
            ' pop-up and returns to the idle state, then re-enables the target grid in the
            ' delete-admin and restore options. In the other options EnableTrue leaves the target
            ' grid disabled.
            lblStatus.Text = "Finish Working"
            Call HideWorking()
            Call EnableTrue()
            Me.chk_All_ToDevice.Visible = False

            If rdDeleteDeviceAdmin.Checked = True Then
                Me.dgv_ToDevice.Enabled = True
                Me.dgv_ToDevice.ReadOnly = False
                Me.chk_All_ToDevice.Visible = False
            ElseIf Me.rdRestore.Checked = True Then
                Me.chk_All_ToDevice.Visible = True
                Me.dgv_ToDevice.ReadOnly = False
                Me.dgv_ToDevice.Enabled = True
            Else
                If Me.rdRestore.Checked = True Then
                ElseIf Me.rdAdmin.Checked = True Then
                End If
            End If
            Me.MyProgress.Visible = False

        Catch ex As Exception
            ' The Catch closes the pop-up and hides the bar but does not call EnableTrue, so the
            ' form stays in its working layout.
            Call HideWorking()
            Me.MyProgress.Visible = False
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Finds the grid row bound to the given DataRow by reference, not by position, so a sorted
    ''' grid still colours the right row; the loop stops at the first match.
    ''' </summary>
    Private Sub MarkToDeviceRow(ByVal drDevice As DataRow, ByVal clrBack As Color)
        For Each grRow As DataGridViewRow In Me.dgv_ToDevice.Rows
            Dim drv As DataRowView = TryCast(grRow.DataBoundItem, DataRowView)
            If drv IsNot Nothing AndAlso drv.Row Is drDevice Then
                grRow.DefaultCellStyle.BackColor = clrBack
                Exit For
            End If
        Next
    End Sub

#End Region

#Region " Fill Upload Grid "
    ''' <summary>
    ''' Reloads every employee for the set-name option. The query's sel column is renamed chk so the
    ''' check box, the check-all box and Process's chk = 1 filter all use it. Without a sel column,
    ''' Columns("sel") is Nothing and the rename throws into the Catch.
    ''' </summary>
    Private Sub Fill_UploadGrid()
        Try
            Using obj As New BCLWorkforce.BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)
                Me.Dt_Emp = obj.GetDeviceEmployee(strDatabaseType).Tables(0)
            End Using

            Me.Dt_Emp.Columns("sel").ColumnName = "chk"
            Me.dgv_Employee.DataSource = Nothing
            ' The grid's columns are cleared because the restore and admin fills create columns
            ' with other names on the same grid.
            Me.dgv_Employee.Columns.Clear()
            Me.dgv_Employee.DataSource = Me.Dt_Emp
            Me.dgv_Employee.GridDateFormat = "dd/MM/yyyy"

            Me.dgv_Employee.CreateCheckBox("chk", "", 50, False, True, False, False)
            Me.dgv_Employee.CreateTextBox("Company Name", "Company Name", 0, True, False)
            Me.dgv_Employee.CreateTextBox("CardNo", "Card No", 100, True, True)
            Me.dgv_Employee.CreateTextBox("Employee Code", "Emp. Code", 100, True, False)
            Me.dgv_Employee.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            Me.dgv_Employee.CreateTextBox("Father Name", "Father Name", 150, True, False)
            Me.dgv_Employee.CreateTextBox("Designation", "Designation", 100, True, True)
            Me.dgv_Employee.CreateTextBox("Department", "Department", 100, True, True)
            Me.dgv_Employee.CreateTextBox("Branch", "Branch", 100, True, True)

            Me.dgv_Employee.CreateTextBox("employee_id", "employee_id", 0, True, False)

            Me.dgv_Employee.CreateTextBox("shift_id", "shift_id", 0, True, False)
            Me.dgv_Employee.CreateTextBox("comp_id", "comp_id", 0, True, False)
            Me.dgv_Employee.CreateTextBox("Dev_Admin", "Dev_Admin", 100, True, False)
            Me.dgv_Employee.CreateTextBox("status", "status", 0, True, False)
            Me.dgv_Employee.CreateTextBox("start_day", "start_day", 0, True, False)
            Me.dgv_Employee.CreateTextBox("row_num", "row_num", 0, True, False)

            ' The name column takes whatever width the fixed-width columns leave.
            Me.dgv_Employee.Columns("Employee Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

#End Region

#Region " Fill Grid "
    ''' <summary>
    ''' Binds Dt_Emp after a source-device click and fills the totals. With no rows it shows the
    ''' no-backup message and leaves the grid unbound, so Process later stops at its empty-grid
    ''' check.
    ''' </summary>
    Private Sub Fill_grid()
        Dim count As Integer

        Try
            Me.dgv_Employee.AutoGenerateColumns = True
            Me.dgv_Employee.DataSource = Nothing
            If Me.Dt_Emp.Rows.Count = 0 Then
                MessageBox.Show("There is no backup for selected device", "Device Not Selected", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Me.chk_AllEmp.Visible = True
            Me.dgv_Employee.DataSource = Me.Dt_Emp
            Me.dgv_Employee.CreateCheckBox("chk", "", 30, False, True, False, False)

            Me.dgv_Employee.CreateTextBox("employee_code", "Employee Code", 120, True, True)
            Me.dgv_Employee.CreateTextBox("card_no", "Card No", 100, True, True)
            Me.dgv_Employee.CreateTextBox("name", "Employee Name", 200, True, True)
            Me.dgv_Employee.CreateTextBox("location", "Location", 150, True, True)
            Me.dgv_Employee.CreateTextBox("dev_admin", "User Type", 100, True, True)

            Me.dgv_Employee.CreateTextBox("Device_Id", "Device Code", 100, True, False)
            Me.dgv_Employee.CreateTextBox("Enroll_No", "Enroll_No", 100, True, False)
            Me.dgv_Employee.CreateTextBox("Finger_No", "Finger No", 100, True, True)
            Me.dgv_Employee.CreateTextBox("Privilige", "Privilige", 100, True, True)
            Me.dgv_Employee.CreateTextBox("Password", "Password", 100, True, True)
            Me.dgv_Employee.CreateTextBox("FP_Data_Binary", "Finger data", 250, True, False)
            Me.dgv_Employee.CreateTextBox("Face_Data", "Face_Data", 100, True, False)

            Me.dgv_Employee.CreateTextBox("User_EnbStat", "User_EnbStat", 50, True, False)
            Me.dgv_Employee.CreateTextBox("User_Flag", "User_Flag", 50, True, False)

            Me.dgv_Employee.CreateTextBox("EnrollName", "EnrollName", 200, True, False)
            Me.dgv_Employee.CreateTextBox("CardData", "CardData", 100, True, False)
            Me.dgv_Employee.CreateTextBox("FP_Data_String", "Finger data string", 250, True, False)

            Me.dgv_Employee.CreateTextBox("FaceLength", "FaceLength", 50, True, False)

            Me.dgv_Employee.CreateTextBox("row_num", "row_num", 100, True, False)
            'add directly for restore


            distinctUser = New DataTable
            ' Each row is one template, so users are counted by distinct card_no and fingers by
            ' rows. Two cards with three rows each show Total User : 2 and Total Finger : 6.
            If rdRestore.Checked = True Then
                'COUNT DISTINCT RECORDS FOR FILLING TOTAL USER CONTROL
                Me.distinctUser = Me.Dt_Emp.DefaultView.ToTable(True, "card_no")
                Me.lbl_TotalUser.Text = "Total User : " & distinctUser.Rows.Count
                Me.lbl_TotalFinger.Text = "Total Finger : " & Dt_Emp.Rows.Count
            ElseIf rdAdmin.Checked = True Then
                ' Compute counts the rows whose dev_admin is ADMIN. Subtraction binds tighter than
                ' &, so with 10 rows and 3 admins the labels read Total User : 7 and Total Admin :
                ' 3.
                count = Dt_Emp.Compute("count(dev_admin)", "dev_admin='ADMIN'")
                Me.lbl_TotalUser.Text = "Total User : " & Dt_Emp.Rows.Count - count
                Me.lbl_TotalFinger.Text = "Total Admin : " & count
            Else
                Me.lbl_TotalUser.Text = ""
                Me.lbl_TotalFinger.Text = ""
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

#End Region

#Region " Fill Failed Restore Record Grid "

    ''' <summary>
    ''' Shows the employees Process reported as failed. AutoGenerateColumns is off, so only the five
    ''' columns created below appear, with the name column filling the rest of the width.
    ''' </summary>
    Private Sub Fill_grid_Failed_Backup()
        Try
            Me.dgv_backup_failed.AutoGenerateColumns = False
            Me.dgv_backup_failed.DataSource = Nothing
            If Me.Dt_Emp.Rows.Count = 0 Then
                MsgBox("There is no backup for selected device and date")
                Exit Sub
            End If
            Me.dgv_backup_failed.DataSource = Me.Dt_Emp_Failed
            Me.dgv_backup_failed.CreateCheckBox("chk", "", 30, False, False, False, False)
            Me.dgv_backup_failed.CreateTextBox("employee_code", "Employee Code", 120, True, True)
            Me.dgv_backup_failed.CreateTextBox("card_no", "Card No", 100, True, True)
            Me.dgv_backup_failed.CreateTextBox("name", "Employee Name", 200, True, True)
            Me.dgv_backup_failed.CreateTextBox("location", "Location", 200, True, True)

            Me.dgv_backup_failed.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

#End Region

#Region " All Check Device Event "
    ''' <summary>
    ''' Writes the header box's state into every row the grid shows. Rows hidden by the search
    ''' filter are not grid rows, so they keep their ticks.
    ''' </summary>
    Private Sub chk_All_ToDevice_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_All_ToDevice.CheckedChanged
        Try
            For Each DtRow As DataGridViewRow In Me.dgv_ToDevice.Rows
                DtRow.Cells("chk").Value = Me.chk_All_ToDevice.Checked
            Next
        Catch ex As Exception
            Call ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region " All Check Employee Event "
    ''' <summary>
    ''' Addresses the check box by index 0 rather than by the name chk used elsewhere, and sets
    ''' every row the grid currently shows.
    ''' </summary>
    Private Sub chk_AllEmp_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_AllEmp.CheckedChanged
        Try
            For Each DtRow As DataGridViewRow In Me.dgv_Employee.Rows
                DtRow.Cells(0).Value = Me.chk_AllEmp.Checked
            Next
        Catch ex As Exception
            Call ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region " Device Main Grid Content Click For Grid Value Change "
    ''' <summary>
    ''' Reads the clicked device's code, category, product and connection type, then loads the
    ''' employee or backup rows for it into Dt_Emp according to database kind and option. It shows
    ''' them through Fill_grid and then loads the matching target devices.
    ''' </summary>
    Private Sub dgv_Device_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv_Device.CellContentClick
        Dim strDevNm As String
        Dim strDevCode As String
        Dim strDevBrand As String
        Dim strConnType As String
        Dim strCategory As String

        Try
            ' Only clicks in the chk column act.
            If Me.dgv_Device.Columns(e.ColumnIndex).Name = "chk" Then
                ' A DBNull tick unbinds the employee grid and stops.
                If IsDBNull(Me.dgv_Device.Rows(e.RowIndex).Cells(0).Value) = True Then
                    Me.dgv_Employee.DataSource = Nothing
                    Exit Sub
                End If
                ' When the clicked box reads True, every row's box is cleared first; the clicked
                ' row is then set True in either case.
                If Me.dgv_Device.Rows(e.RowIndex).Cells(0).Value = True Then
                    For Each dr As DataGridViewRow In Me.dgv_Device.Rows
                        dr.Cells(0).Value = False
                    Next
                End If

                Me.dgv_Device.Rows(e.RowIndex).Cells(0).Value = True
                ' Cell values go into String variables by implicit conversion, so a DBNull cell
                ' throws and the Catch reports it. The product column is the one held in
                ' strDevBrand.
                strDevCode = Me.dgv_Device.Rows(e.RowIndex).Cells("Dev_Code").Value
                strCategory = Me.dgv_Device.Rows(e.RowIndex).Cells("Dev_Type").Value
                strDevBrand = Me.dgv_Device.Rows(e.RowIndex).Cells("Product").Value
                strConnType = Me.dgv_Device.Rows(e.RowIndex).Cells("Dev_ConType").Value
                Using obj As New BCLWorkforce.BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)
                    Dim strSql = String.Empty
                    If Me.rdRestore.Checked Then
                        ' For face devices on NETWORK only the S-F1K and S-F2K products, in any
                        ' case, reload Dt_Emp. Other face network products get an empty Dt_Emp.
                        If strCategory = "Face" And strConnType = "NETWORK" Then
                            If strDevBrand.ToUpper = ("S-F1K").ToUpper Or strDevBrand.ToUpper = ("S-F2K").ToUpper Then
                                If strDatabaseType.ToUpper = "SQL" Then
                                    strSql = "exec sp_GetEmployeeForRestoreByDevIDandDate '" & Replace(strDevCode, "'", "''") & "','restoreface'"
                                    Dt_Emp = obj.ExecuteProcedure(strSql, strDatabaseType)
                                ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                                    Dt_Emp = obj.GetEmployee4Restore(strDevCode, "restoreface", strDatabaseType)
                                Else
                                    Dt_Emp = obj.ExecuteProcedure("sp_GetEmpForRestoreByDevID", "RESTOREFACE", strDatabaseType, strDevCode, "", "").Tables(0)
                                End If
                            Else
                                Dt_Emp = Dt_Emp.Clone()
                            End If
                        Else
                            If strDatabaseType.ToUpper = "SQL" Then
                                strSql = "exec sp_GetEmployeeForRestoreByDevIDandDate '" & Replace(strDevCode, "'", "''") & "','restore'"
                                Dt_Emp = obj.ExecuteProcedure(strSql, strDatabaseType)
                            ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                                Dt_Emp = obj.GetEmployee4Restore(strDevCode, "restore", strDatabaseType)
                            Else
                                Dt_Emp = obj.ExecuteProcedure("sp_GetEmpForRestoreByDevID", "RESTORE", strDatabaseType, strDevCode, "", "").Tables(0)
                            End If
                        End If
                    Else
                        If strDatabaseType.ToUpper = "SQL" Then
                            ' Outside restore mode the mode argument is empty on the SQL and
                            ' ACCESS paths and BLANK on the third.
                            strSql = "exec sp_GetEmployeeForRestoreByDevIDandDate '" & Replace(strDevCode, "'", "''") & "',''"
                            Dt_Emp = obj.ExecuteProcedure(strSql, strDatabaseType)

                            Dim myDS As New DataSet
                            myDS.Tables.Add(Dt_Emp)
                        ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                            Dt_Emp = obj.GetEmployee4Restore(strDevCode, "", strDatabaseType)
                        Else
                            Dt_Emp = obj.ExecuteProcedure("sp_GetEmpForRestoreByDevID", "BLANK", strDatabaseType, strDevCode, "", "").Tables(0)
                        End If

                    End If

                    ' Fill_grid runs inside the Using block. FillGrid_ToDevice then opens its own
                    ' data object with the same device code.
                    Call Fill_grid()
                End Using
                Call FillGrid_ToDevice(strDevCode)
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region " Device Grid CurrentCellDirtystate Chnaged "
    ''' <summary>
    ''' Commits a check-box edit as soon as the cell turns dirty, so the tick reaches the bound
    ''' table straight away instead of when the cell loses focus.
    ''' </summary>
    Private Sub dgv_Device_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Device.CurrentCellDirtyStateChanged
        Try
            If dgv_Device.IsCurrentCellDirty Then
                Me.dgv_Device.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region " Restore Face Backup Records "
    ''' <summary>
    ''' Writes face-device records to the connected axCZKEM1 device. The device is disabled, each
    ''' row is written according to its Finger_No, and then the data is refreshed and the device
    ''' enabled again. The success message appears whatever the write calls returned.
    ''' </summary>
    Private Sub Restore_FaceBackup(ByVal intDevId As Integer, ByVal dbEnrollTble As DataTable)
        Dim intEnableDev As Boolean
        Dim strSqlCol As String

        Dim strEnrollNo As String
        Dim intEnrollBackupNo As Integer
        Dim DrDBlist As DataRow
        Dim intFingerNo As Integer
        Dim intPrivilege As Integer
        Dim strEnrollName As String = ""
        Dim strFaceData As String = ""
        Dim strPassword As String = ""
        Dim intUserFlag As Integer
        Dim strFaceLength As String = ""
        Dim blnEnableStat As Boolean = False
        Dim blnIsSave As Boolean = False
        ' The parameter shadows the form field intDevId, so the machine number here is always the
        ' argument.
        Dim intMcNumber As Integer = intDevId

        If dbEnrollTble.Rows.Count = 0 Then GoTo 20

        ' The device stays disabled for the writes and is re-enabled after label 20, which an
        ' empty table also reaches.
        axCZKEM1.EnableDevice(intDevId, 0)

        For Each DrDBlist In dbEnrollTble.Rows

            ' Parsing as Integer and storing the result back in a String drops leading zeros, so
            ' Enroll_No 007 is written as 7; a non-numeric value throws.
            strEnrollNo = Integer.Parse(DrDBlist("Enroll_No").ToString())
            intFingerNo = DrDBlist("Finger_No")
            strFaceData = DrDBlist("Face_Data")
            intPrivilege = DrDBlist("Privilige")
            strPassword = DrDBlist("Password")
            blnEnableStat = DrDBlist("User_EnbStat")
            intUserFlag = DrDBlist("User_Flag")

            strEnrollName = DrDBlist("name")

            ' Rows with Finger_No 52 carry the user record (name, password, privilege, enable
            ' state). This If is separate from the chain below, and 52 matches none of its arms,
            ' so such a row writes nothing else.
            If intFingerNo = 52 Then
                blnIsSave = False
                blnIsSave = axCZKEM1.SSR_SetUserInfo(intMcNumber, strEnrollNo, strEnrollName, strPassword, intPrivilege, blnEnableStat)
            End If

            ' Values 0 to 9 are finger templates, 50 a face template and 51 a card number; all
            ' three take their payload from the Face_Data column.
            If intFingerNo >= 0 And intFingerNo <= 9 Then
                blnIsSave = False
                blnIsSave = axCZKEM1.SetUserTmpExStr(intMcNumber, strEnrollNo, intFingerNo, intUserFlag, strFaceData)
            ElseIf intFingerNo = 50 Then
                blnIsSave = False
                blnIsSave = axCZKEM1.SetUserFaceStr(intMcNumber, strEnrollNo, intFingerNo, strFaceData, intUserFlag)
            ElseIf intFingerNo = 51 Then
                blnIsSave = False
                blnIsSave = axCZKEM1.SetStrCardNumber(strFaceData)
            End If
        Next

20:
        axCZKEM1.RefreshData(intMcNumber)

        axCZKEM1.EnableDevice(intDevId, 1)

        Me.Cursor = Cursors.Default
        MsgBox("Successfully Upload User templates", MsgBoxStyle.Information, "Success")

    End Sub
#End Region

#Region " Device ToDevice Grid Value Changed Event "
    ''' <summary>
    ''' Makes the same commit as the dirty-state handler; it only acts while the current cell is
    ''' still dirty.
    ''' </summary>
    Private Sub dgv_ToDevice_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ToDevice.CellValueChanged
        Try
            If dgv_ToDevice.IsCurrentCellDirty Then
                Me.dgv_ToDevice.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region " Device ToDevice Grid CurrentCellDirtyStateChanged Event "

    ''' <summary>
    ''' Commits each tick at once, so Process, the admin readers and the search filter see the live
    ''' value in Dt_ToDevice.
    ''' </summary>
    Private Sub dgv_ToDevice_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_ToDevice.CurrentCellDirtyStateChanged
        Try
            If dgv_ToDevice.IsCurrentCellDirty Then
                Me.dgv_ToDevice.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try

    End Sub
#End Region

#Region " Enable True "
    ''' <summary>
    ''' Idle state: options open, Load Data on, Process off, target grid disabled, and the exit
    ''' button reading E&amp;xit, so btn_Exit_Click closes the form.
    ''' </summary>
    Private Sub EnableTrue()
        Try
            Me.pnOption.Enabled = True
            Me.btn_Save.Enabled = False
            Me.btn_Exit.Text = "E&xit"
            Me.dgv_ToDevice.Enabled = False
            Me.btnLoadData.Enabled = True
        Catch ex As Exception
            Call ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region " Enable False "
    ''' <summary>
    ''' Working state, the inverse of EnableTrue: options locked, Process on, Load Data off, target
    ''' grid enabled, and the button reading &amp;Cancel, so btn_Exit_Click resets the form instead
    ''' of closing it.
    ''' </summary>
    Private Sub EnableFalse()
        Try
            Me.pnOption.Enabled = False
            Me.btn_Save.Enabled = True
            Me.btn_Exit.Text = "&Cancel"
            Me.dgv_ToDevice.Enabled = True
            Me.btnLoadData.Enabled = False
        Catch ex As Exception
            Call ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "show hide Date"
    Private Sub ShowHideDate(ByVal blnvalue As Boolean)
        Try

        Catch ex As Exception
            Call ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region " Load Data Event "
    ''' <summary>
    ''' Prepares the chosen option's grids. Restore and set-name first enter the working state and
    ''' list all target devices; each option then fills its employee side. In the two admin modes
    ''' the admins are read from devices here, before Process can run.
    ''' </summary>
    Private Sub btnLoadData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadData.Click
        Try
            ' Outside the grant-admin option the target grid becomes editable and the employee
            ' grid is unbound. The grant option only swaps the Process and Load Data buttons.
            If Not rdAdmin.Checked Then
                Me.dgv_ToDevice.ReadOnly = False
                Me.chk_All_ToDevice.Enabled = True
                Me.dgv_Employee.DataSource = Nothing
            Else
                Me.btn_Save.Enabled = True
                Me.btnLoadData.Enabled = False
            End If

            If Me.rdRestore.Checked Or Me.rdSetEmployeeName.Checked Then
                Call EnableFalse()
                Call FillGrid_ToDevice("-1")
            End If

            If Me.rdRestore.Checked = True Then
                Me.Dt_Emp_Failed.Clear()
                Me.dgv_Employee.DataSource = Nothing
                Call FillGrid_Device()
                Call ShowHideDate(True)
                Me.dgv_backup_failed.DataSource = Nothing
                Me.grp_ToDevice.Text = "Restore Device"
                Me.chk_All_ToDevice.Visible = True
            ElseIf Me.rdDeleteDeviceAdmin.Checked = True Then
                Call ShowHideDate(False)
                ' The delete option lists its devices earlier, in rdDeleteDeviceAdmin_Click, and
                ' Get_DeviceAdmin reads the admins of the one ticked device. When it returns
                ' False, the options are locked again and the remaining steps are skipped.
                If Not Get_DeviceAdmin() Then
                    Me.pnOption.Enabled = False
                    Exit Sub
                End If
                Me.grp_ToDevice.Text = "Select Device"

                ' After the admins are read, the target grid becomes read-only and check-all is
                ' disabled, so Process runs against the device the admins came from.
                Me.dgv_ToDevice.ReadOnly = True
                Me.chk_All_ToDevice.Enabled = False
            ElseIf Me.rdSetEmployeeName.Checked = True Then
                Me.Dt_Emp_Failed.Clear()
                Me.Dt_Emp.Clear()

                Me.chk_All_ToDevice.Visible = True
                Call ShowHideDate(False)
                Me.dgv_Device.DataSource = Nothing
                Call Fill_UploadGrid()
                Me.grp_ToDevice.Text = "Select Device"
            ElseIf Me.rdAdmin.Checked = True Then
                Me.Dt_Emp_Failed.Clear()
                Me.chk_All_ToDevice.Visible = True
                Call ShowHideDate(False)
                Me.dgv_Device.DataSource = Nothing
                ' The order matters. Grid_Permission creates Ds_Permission, and
                ' Fill_PermissionGrid binds its table and loads dsEnrolls. GetAdminEmployee then
                ' reads admins from the target devices ticked since rdAdmin_CheckedChanged listed
                ' them.
                Call Grid_Permission()
                Call Fill_PermissionGrid()
                Call GetAdminEmployee()
                Me.dgv_Employee.Refresh()
                Me.grp_ToDevice.Text = "Select Device"
            End If


        Catch ex As Exception
            Call ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "GetAdminEmployee"
    ''' <summary>
    ''' Reads the administrators of every ticked, online target device into Ds_Permission for the
    ''' grant option. It uses the same device loop as Process but calls each brand's GetAdmin helper
    ''' instead of a writer. With no ticked device it warns and returns before the progress window
    ''' opens.
    ''' </summary>
    Private Sub GetAdminEmployee()
        Dim SelecetdDevice As Integer
        Dim blnStaus As Boolean = True
        Dim intDevCode As String
        Dim vConStatus As Boolean
        Dim vDeviceStatus As Boolean
        Dim bytManageIp As Integer
        Dim l As Integer
        Dim l2 As Integer
        Dim m_Name As String

        ' Dt_ToDevice must already be loaded. This method has no Try, so a missing table throws
        ' here and the exception reaches btnLoadData_Click's Catch.
        Me.Dt_ToDevice.AcceptChanges()
        Me.dgv_ToDevice.Refresh()
        Dim dtToDeviceCopy As DataTable = New DataTable
        dtToDeviceCopy = Me.Dt_ToDevice.Copy
        If dtToDeviceCopy.Select("chk = 1", "").Length = 0 Then
            Call MessageBox.Show("Please select at least one device", "Device Not Selected", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim DtDevice As DataTable = Me.Dt_ToDevice
        Dim m_Dt_Ref_Emp As New DataTable

        Call ShowWorking()

        'added on 31jan2018
        Dt_Emp_Failed = Dt_Emp.Clone()
        Dt_Emp_Failed.Clear()
        'addedd end

        Me.MyProgress.Maximum = DtDevice.Rows.Count
        Me.MyProgress.Minimum = 0
        Me.MyProgress.Value = 0
        If DtDevice.Rows.Count = 0 Then GoTo 10
        For l = 0 To DtDevice.Rows.Count - 1
            SelecetdDevice = IIf(IsDBNull(DtDevice.Rows(l).Item("chk")) = True, 0, DtDevice.Rows.Item(l).Item("chk"))
            If SelecetdDevice <> 1 Then GoTo Nextone1

            strBrand = Trim(DtDevice.Rows(l).Item("Brand").ToString)
            strDevCategory = Trim(DtDevice.Rows(l).Item("Dev_Type").ToString)
            strProduct = Trim(DtDevice.Rows(l).Item("Product").ToString)
            intBindex = DtDevice.Rows(l).Item("BIndex")
            intIsCloud = DtDevice.Rows(l).Item("IsCloud")
            strDevCode = DtDevice.Rows(l).Item("Dev_Code").ToString
            strDevLocation = DtDevice.Rows(l).Item("Dev_Location").ToString

            strProduct = DtDevice.Rows(l).Item("Product").ToString
            strCommunication = DtDevice.Rows(l).Item("Dev_ConType").ToString
            strIpAddress = DtDevice.Rows(l).Item("Dev_Ip").ToString
            intPortNum = DtDevice.Rows(l).Item("Dev_PortNum")
            intPassword = DtDevice.Rows(l).Item("Dev_Pwd")
            intCommPort = DtDevice.Rows(l).Item("Dev_ComPort")
            intbaudRate = DtDevice.Rows(l).Item("Dev_BaudRate")
            strDevStatus = DtDevice.Rows(l).Item("Dev_WorkingStat").ToString
            strUniqueId = DtDevice.Rows(l).Item("UniqueId").ToString
            strDevSrGot = DtDevice.Rows(l).Item("Dev_sno").ToString

            Me.lblStatus.Text = "Working For Device ID : " & strDevCode & ", Location : " & strDevLocation & " , with IP Address : " & strIpAddress
            Me.lblStatus.Refresh()

            If strDevStatus.ToUpper = "ONLINE" Then
                If intBindex = 1 Then ''sagem

                    If intIsCloud = 1 Then
                        intDevCode = strUniqueId
                    Else
                        intDevCode = strDevCode
                    End If

                    SBXPCDLL.DotNET()
                    SBXPCDLL._DisableTranseiveCallback()

                    vConStatus = ModDev.Connect_SecurEye(intDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)

                    If vConStatus = False Then
                        Me.lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                        Me.lblStatus.Refresh()
                        Call MarkToDeviceRow(DtDevice.Rows(l), Color.Red)
                        Me.dgv_ToDevice.Refresh()
                        GoTo Nextone1
                    ElseIf vConStatus = blnStaus Then
                        If intIsCloud = 1 Then
                            bytManageIp = bytManageIp
                        Else
                            bytManageIp = Integer.Parse(strDevCode)
                        End If
                        ' Each GetAdmin helper receives Ds_Permission along with dsEnrolls, and
                        ' its return value replaces Ds_Permission.
                        Me.Ds_Permission = GetAdmin_Secureye(dsEnrolls, Me.Ds_Permission)
                        SBXPCDLL.Disconnect(bytManageIp)
                    Else
                        GoTo Nextone1
                    End If
                ElseIf intBindex = 5 Then   'hseries/axxon
                    If intPassword = 0 Then intPassword = UInt32.MaxValue
                    vConStatus = mHseries.Connect_HSeries(Convert.ToDouble(strDevCode), strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)

                    If vConStatus = False Then
                        Me.lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                        Me.lblStatus.Refresh()
                        Call MarkToDeviceRow(DtDevice.Rows(l), Color.Red)
                        Me.dgv_ToDevice.Refresh()
                        GoTo Nextone1
                    ElseIf vConStatus = blnStaus Then
                        Me.Ds_Permission = GetAdmin_Hseries(dsEnrolls, Me.Ds_Permission)
                        H_Bio.CloseComMain()
                        H_Bio.CloseCom()
                    Else
                        GoTo Nextone1
                    End If

                ElseIf intBindex = 2 Then     'zkteco

                    vConStatus = Connect_Zkeeper(Convert.ToDouble(strDevCode), strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)

                    If vConStatus = False Then
                        Me.lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                        Me.lblStatus.Refresh()
                        Call MarkToDeviceRow(DtDevice.Rows(l), Color.Red)
                        Me.dgv_ToDevice.Refresh()
                        GoTo Nextone1
                    ElseIf vConStatus = blnStaus Then
                        Me.Ds_Permission = GetAdmin_ZKteco(dsEnrolls, Me.Ds_Permission)
                        axCZKEM1.Disconnect()
                    Else
                        GoTo Nextone1
                    End If

                ElseIf intBindex = 6 Then   'hanvon
                    ' A hanvon connection is opened, but no admin read follows for it. Failure
                    ' uses the Nextone label, which reaches the same progress step as Nextone1.
                    vConStatus = Connect_hanvon(strIpAddress, intPortNum, intPassword)

                    If vConStatus = False Then
                        GoTo Nextone
                    ElseIf vConStatus = blnStaus Then
                    Else
                        GoTo Nextone
                    End If
                ElseIf intBindex = 4 Then       'Eswipe, witeasy
                    vConStatus = Connect_Witeasy(strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand, lngLicNo, False)

                    If vConStatus = False Then
                        Me.lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                        Me.lblStatus.Refresh()
                        Call MarkToDeviceRow(DtDevice.Rows(l), Color.Red)
                        Me.dgv_ToDevice.Refresh()
                        GoTo Nextone1
                    ElseIf vConStatus = blnStaus Then
                        Me.Ds_Permission = GetAdmin_WitEasy(dsEnrolls, Me.Ds_Permission, 1)
                        FK_DisConnect(1)
                    Else
                        GoTo Nextone1
                    End If

                ElseIf intBindex = 7 Then      'realtime
                    ' On success the GoTo skips the red marking. On failure the port is closed,
                    ' the host disposed, and execution falls through to the not-connected message
                    ' and the red row.
                    RealTimeFPclock = New RealTimeOcx()
                    vConStatus = Connect_RealTime(RealTimeFPclock.AxFPCLOCK, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)

                    If vConStatus = False Then
                        RealTimeFPclock.AxFPCLOCK.CloseCommPort()
                        RealTimeFPclock.Dispose()
                    ElseIf vConStatus = True Then
                        Me.Ds_Permission = GetAdmin_Secureye_Dataset(dsEnrolls, Me.Ds_Permission)
                        RealTimeFPclock.AxFPCLOCK.CloseCommPort()
                        RealTimeFPclock.Dispose()
                        GoTo Nextone
                    Else
                        GoTo Nextone
                    End If
                    Me.lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                    Me.lblStatus.Refresh()
                    Call MarkToDeviceRow(DtDevice.Rows(l), Color.Red)
                    Me.dgv_ToDevice.Refresh()
                End If
            End If

' The two labels mark the same spot, so GoTo Nextone and GoTo Nextone1 behave identically.
Nextone:
Nextone1:
            Me.MyProgress.Value += 1
        Next

        If Not Dt_Emp_Failed Is Nothing Then
            If Dt_Emp_Failed.Rows.Count > 0 Then
                Call Fill_grid_Failed_Backup()
            End If
        Else
            Dt_Emp_Failed = New DataTable
        End If
        Me.MyProgress.Visible = False

10:
        Me.lblStatus.Text = "Finish Working"
        Call HideWorking()
    End Sub
#End Region

#Region " Data Grid Cell Enter for Grid "
    ''' <summary>
    ''' Records the column whose name the search filter uses and shows its header in lbl_Search; the
    ''' two device grids' handlers write the same field.
    ''' </summary>
    Private Sub dgv_Employee_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Employee.CellEnter
        strFieldNm = Me.dgv_Employee.Columns(e.ColumnIndex).Name
        Me.lbl_Search.Text = "Search On " & Me.dgv_Employee.Columns(e.ColumnIndex).HeaderText
    End Sub
#End Region

#Region " Data Grid Employee Key Press "
    ''' <summary>
    ''' Keys typed in the grid are forwarded to the search box. Tab, Escape and Enter are ignored,
    ''' Backspace removes the last character ("AB" becomes "A"), and any other key is appended. Each
    ''' change fires the box's TextChanged handler, which refilters the grid.
    ''' </summary>
    Private Sub dgv_Employee_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Employee.KeyPress
        Try
            Dim strLength As Integer
            strLength = Me.txt_Search.Text.Length
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Tab) Or e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then Exit Sub
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then Exit Sub
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then
                If strLength > 0 Then
                    Me.txt_Search.Text = Me.txt_Search.Text.Substring(0, strLength - 1)
                    Exit Sub
                End If
            Else
                Me.txt_Search.Text = Me.txt_Search.Text & e.KeyChar
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region " Search New "
    ''' <summary>
    ''' Filters the employee grid as the user types. The last entered column's value is converted to
    ''' text and matched as a prefix. Single quotes become spaces before EscapeLikeText, so AB'C
    ''' searches for AB C%, and the brackets allow column names with spaces such as Employee Name.
    ''' </summary>
    Private Sub txt_Search_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_Search.TextChanged
        Try

            If Me.dgv_Employee.DataSource Is Nothing Then Exit Sub
            ' The current column is saved before the filter changes; with no rows the old value is
            ' kept.
            If Me.dgv_Employee.RowCount - 1 < 0 Then
                vCurCelId = vCurCelId
            ElseIf Me.dgv_Employee.RowCount - 1 = 0 Then
                vCurCelId = Me.dgv_Employee.CurrentCell.ColumnIndex
            Else
                vCurCelId = Me.dgv_Employee.CurrentCell.ColumnIndex
            End If

            If Me.txt_Search.Text.Trim.Length > 0 Then
                If rdDeleteDeviceAdmin.Checked Or rdAdmin.Checked Then
                    Ds_Permission.Tables(0).DefaultView.RowFilter = " Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(Me.txt_Search.Text.Trim, "'", " ")) & "%'  "
                Else
                    Me.Dt_Emp.DefaultView.RowFilter = " Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(Me.txt_Search.Text.Trim, "'", " ")) & "%'  "
                End If
            Else
                ' In the admin modes the grid is bound to Ds_Permission, so that table is
                ' filtered instead of Dt_Emp.
                If rdDeleteDeviceAdmin.Checked Or rdAdmin.Checked Then
                    Me.Ds_Permission.Tables(0).DefaultView.RowFilter = ""
                Else
                    Me.Dt_Emp.DefaultView.RowFilter = ""
                End If
            End If
            ' After filtering, the first remaining row becomes current in the saved column, so the
            ' grid keeps taking the next typed key.
            If Me.dgv_Employee.RowCount - 1 < 0 Then
                Exit Sub
            Else
                Me.dgv_Employee.CurrentCell = Me.dgv_Employee.Item(vCurCelId, 0)
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region " Grid Set Permission tab "
    ''' <summary>
    ''' Creates a new Ds_Permission holding one empty table of six columns. chk is Int32, so the chk
    ''' = 1 filter and sum(chk) in Process work on numbers. The names match the columns
    ''' Fill_PermissionGrid creates on the grid.
    ''' </summary>
    Private Sub Grid_Permission()
        Ds_Permission = New DataSet
        Dim dt As New DataTable
        dt.Columns.Add("chk", Type.GetType("System.Int32"))
        dt.Columns.Add("Employee_Code", Type.GetType("System.String"))
        dt.Columns.Add("Card_No", Type.GetType("System.String"))
        dt.Columns.Add("name", Type.GetType("System.String"))
        dt.Columns.Add("Location", Type.GetType("System.String"))
        dt.Columns.Add("dev_admin", Type.GetType("System.String"))
        Ds_Permission.Tables.Add(dt)
    End Sub
#End Region

#Region " Get Admin "
    ''' <summary>
    ''' Loads dsEnrolls from GetDeviceEmployee and binds the employee grid to Ds_Permission's table.
    ''' It has no Try, so calling it before Grid_Permission throws on Ds_Permission.Tables, and the
    ''' exception goes to the caller's Catch.
    ''' </summary>
    Private Sub Fill_PermissionGrid()
        Using obj As New BCLWorkforce.BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)
            dsEnrolls = obj.GetDeviceEmployee(strDatabaseType)
        End Using
        Me.dgv_Employee.DataSource = Nothing
        Me.dgv_Employee.DataSource = Me.Ds_Permission.Tables(0)
        Me.dgv_Employee.GridDateFormat = "dd/MM/yyyy"

        Me.chk_AllEmp.Visible = True
        Me.dgv_Employee.CreateCheckBox("chk", "", 50, False, True, False, False)
        Me.dgv_Employee.CreateTextBox("Employee_Code", "Emp. Code", 100, True, True)
        Me.dgv_Employee.CreateTextBox("Card_No", "Card No", 100, True, True)
        Me.dgv_Employee.CreateTextBox("name", "Employee Name", 200, True, True)
        Me.dgv_Employee.CreateTextBox("Location", "Location", 100, True, True)
        Me.dgv_Employee.CreateTextBox("dev_admin", "User Type", 100, True, True)

        Me.dgv_Employee.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        ' Focus goes to the grid so typed keys reach the KeyPress forwarding into the search box.
        Me.dgv_Employee.Focus()
    End Sub
#End Region

#Region " Delete Administartor "
    ''' <summary>
    ''' Lists every target device and leaves Load Data on and Process off. The user ticks one device
    ''' and presses Load Data to read its admins. Check-all stays hidden because Get_DeviceAdmin
    ''' rejects more than one ticked device.
    ''' </summary>
    Private Sub rdDeleteDeviceAdmin_Click(sender As Object, e As System.EventArgs) Handles rdDeleteDeviceAdmin.Click
        If Me.rdDeleteDeviceAdmin.Checked Then
            Call EnableFalse()
            Call FillGrid_ToDevice("-1")
            Me.btnLoadData.Enabled = True
            Me.btn_Save.Enabled = False
            Me.chk_All_ToDevice.Visible = False
        End If

    End Sub
#End Region

#Region " Get Device Admin "
    ''' <summary>
    ''' Reads the device administrators from the single ticked device into Ds_Permission. It returns
    ''' False for the three selection checks below and after a caught exception; otherwise it
    ''' returns True.
    ''' </summary>
    Private Function Get_DeviceAdmin() As Boolean
        Dim blnStaus As Boolean = True
        Dim blnBackStatus As Boolean
        Dim intDevCode As String
        Dim vConStatus As Boolean
        Dim bytManageIp As Integer

        Try
            Dim blnSetDevAdmin As Boolean = False

            ' Emptied at the start of each read.
            DtBackupFailedDevice.Rows.Clear()

            Me.Dt_ToDevice.AcceptChanges()
            Dim dtToDeviceCopy As DataTable = New DataTable
            dtToDeviceCopy = Me.Dt_ToDevice.Copy
            ' The tick count comes from a copy. No ticked device stops with one prompt and more
            ' than one with another. Each stop restores the idle state through EnableTrue but
            ' keeps the target grid enabled so a device can be ticked.
            Dim DtDevice() As DataRow = dtToDeviceCopy.Select("chk = 1", "")

            If DtDevice.Length = 0 Then
                MsgBox("Please select device", MsgBoxStyle.OkOnly, Nothing)
                Me.btnLoadData.Enabled = True
                Call EnableTrue()
                Me.dgv_ToDevice.Enabled = True
                Return False

            End If

            If DtDevice.Length > 1 Then
                MsgBox("Please select only one device", MsgBoxStyle.OkOnly, Nothing)
                Me.btnLoadData.Enabled = True
                Call EnableTrue()
                Me.dgv_ToDevice.Enabled = True
                Me.chk_All_ToDevice.Enabled = True
                Return False

            End If
            If Me.dgv_ToDevice.DataSource Is Nothing Then
                MsgBox("Please select device", MsgBoxStyle.OkOnly, Nothing)
                Me.btnLoadData.Enabled = True
                Call EnableTrue()
                Me.dgv_ToDevice.Enabled = True
                Return False
            End If
            Call ShowWorking()

            ' The loop works on the grid's bound table, which is Dt_ToDevice, assigned to a
            ' DataTable by implicit conversion.
            Dim DtDevice2 As DataTable = Me.dgv_ToDevice.DataSource
            Dim l As Integer
            Dim l2 As Integer
            Dim SelecetdDevice As Integer
            Dim m_Name As String

            If DtDevice2.Rows.Count = 0 Then
                GoTo 20
            End If
            Me.MyProgress.Visible = True
            ' Maximum is one above the row count and the value starts at 1, so one step per row
            ' ends exactly at the maximum. Three rows give a maximum of 4, reached after three
            ' steps.
            Me.MyProgress.Maximum = DtDevice2.Rows.Count + 1
            Me.MyProgress.Value = 1
            lblStatus.Text = ""
            For l = 0 To DtDevice2.Rows.Count - 1
                SelecetdDevice = IIf(IsDBNull(DtDevice2.Rows(l).Item("chk")) = True, 0, DtDevice2.Rows.Item(l).Item("chk"))
                blnSetDevAdmin = False
                If SelecetdDevice = 1 Then
                    blnBackStatus = False
                    blnSetDevAdmin = False
                    strBrand = Trim(DtDevice2.Rows(l).Item("Brand").ToString)
                    strDevCategory = Trim(DtDevice2.Rows(l).Item("Dev_Type").ToString)
                    strProduct = Trim(DtDevice2.Rows(l).Item("Product").ToString)
                    intBindex = DtDevice2.Rows(l).Item("BIndex")
                    intIsCloud = DtDevice2.Rows(l).Item("IsCloud")
                    strDevCode = DtDevice2.Rows(l).Item("Dev_Code").ToString
                    strDevLocation = DtDevice2.Rows(l).Item("Dev_Location").ToString

                    strProduct = DtDevice2.Rows(l).Item("Product").ToString
                    strCommunication = DtDevice2.Rows(l).Item("Dev_ConType").ToString
                    strIpAddress = DtDevice2.Rows(l).Item("Dev_Ip").ToString
                    intPortNum = DtDevice2.Rows(l).Item("Dev_PortNum")
                    intPassword = DtDevice2.Rows(l).Item("Dev_Pwd")
                    intCommPort = DtDevice2.Rows(l).Item("Dev_ComPort")
                    intbaudRate = DtDevice2.Rows(l).Item("Dev_BaudRate")
                    strDevStatus = DtDevice2.Rows(l).Item("Dev_WorkingStat").ToString
                    strUniqueId = DtDevice2.Rows(l).Item("UniqueId").ToString
                    strDevSrGot = DtDevice2.Rows(l).Item("Dev_sno").ToString

                    Me.lblStatus.Text = "Working For Device ID : " & strDevCode & ", Location : " & strDevLocation & " , with IP Address : " & strIpAddress
                    Me.lblStatus.Refresh()

                    If strDevStatus.ToUpper = "ONLINE" Then
                        ' Ds_Permission is rebuilt and rebound before the device is read, dropping
                        ' the rows of any earlier read.
                        Call Grid_Permission()
                        Call Fill_PermissionGrid()
                        If intBindex = 1 Then ''sagem
                            If intIsCloud = 1 Then
                                intDevCode = strUniqueId
                            Else
                                intDevCode = strDevCode
                            End If
                            SBXPCDLL.DotNET()
                            SBXPCDLL._DisableTranseiveCallback()
                            vConStatus = ModDev.Connect_SecurEye(intDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)

                            If vConStatus = False Then
                                ' Connection failures jump to label 10, where blnBackStatus, still
                                ' False, paints the row red.
                                GoTo 10
                            ElseIf vConStatus = blnStaus Then
                                If intIsCloud = 1 Then
                                    bytManageIp = bytManageIp
                                Else
                                    bytManageIp = Integer.Parse(strDevCode)
                                End If
                                Me.Ds_Permission = GetAdmin_Secureye(dsEnrolls, Me.Ds_Permission)
                                blnBackStatus = True

                                SBXPCDLL.Disconnect(bytManageIp)
                            Else
                                GoTo 10
                            End If
                        ElseIf intBindex = 5 Then   'hseries/axxon
                            If intPassword = 0 Then intPassword = UInt32.MaxValue
                            vConStatus = mHseries.Connect_HSeries(Convert.ToDouble(strDevCode), strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)

                            If vConStatus = False Then
                                GoTo 10
                            ElseIf vConStatus = blnStaus Then
                                Me.Ds_Permission = GetAdmin_Hseries(dsEnrolls, Me.Ds_Permission)
                                blnBackStatus = True
                                H_Bio.CloseComMain()
                                H_Bio.CloseCom()
                            Else
                                GoTo 10
                            End If

                        ElseIf intBindex = 2 Then   'zkteco
                            vConStatus = Connect_Zkeeper(Convert.ToDouble(strDevCode), strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)

                            If vConStatus = False Then
                                GoTo 10
                            ElseIf vConStatus = blnStaus Then
                                Me.Ds_Permission = GetAdmin_ZKteco(dsEnrolls, Me.Ds_Permission)
                                blnBackStatus = True
                            Else
                                GoTo 10
                            End If

                        ElseIf intBindex = 6 Then   'hanvon
                            vConStatus = Connect_hanvon(strIpAddress, intPortNum, intPassword)

                            ' A successful hanvon connect reads nothing and leaves blnBackStatus
                            ' False, so the row is painted red as not connected.
                            If vConStatus = False Then
                                GoTo 10
                            ElseIf vConStatus = blnStaus Then
                            Else
                                GoTo 10
                            End If


                        ElseIf intBindex = 4 Then ' Eswipe 
                            vConStatus = Connect_Witeasy(strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand, lngLicNo, False)

                            If vConStatus = False Then
                                GoTo 10
                            ElseIf vConStatus = blnStaus Then
                                Me.Ds_Permission = GetAdmin_WitEasy(dsEnrolls, Me.Ds_Permission, 1)
                                blnBackStatus = True
                                FK_DisConnect(1)
                            Else
                                GoTo 10
                            End If

                        ElseIf intBindex = 7 Then      'realtime
                            RealTimeFPclock = New RealTimeOcx()
                            vConStatus = Connect_RealTime(RealTimeFPclock.AxFPCLOCK, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, intIsCloud)

                            If vConStatus = False Then
                                RealTimeFPclock.AxFPCLOCK.CloseCommPort()
                                RealTimeFPclock.Dispose()
                                GoTo 10

                            ElseIf vConStatus = blnStaus Then

                            Else
                                GoTo 10
                            End If
                            ' Only the connected realtime case reaches this read; failures and any
                            ' other value have already jumped to label 10.
                            Me.Ds_Permission = GetAdmin_Secureye_Dataset(dsEnrolls, Me.Ds_Permission)
                            blnBackStatus = True
                            RealTimeFPclock.AxFPCLOCK.CloseCommPort()
                            RealTimeFPclock.Dispose()
                        End If
10:

                        ' Green marks a device whose admins were read and red one that was not. An
                        ' offline device is neither marked nor treated as an error, and the
                        ' function still returns True.
                        If blnBackStatus = True Then
                            Call MarkToDeviceRow(DtDevice2.Rows(l), Color.Green)
                            Me.dgv_ToDevice.Refresh()

                        Else
                            Me.lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                            Me.lblStatus.Refresh()
                            Call MarkToDeviceRow(DtDevice2.Rows(l), Color.Red)
                            Me.dgv_ToDevice.Refresh()
                        End If
                    End If
                End If
                Me.MyProgress.Value += 1
            Next

            Call HideWorking()
20:
            ' Success leaves Load Data off and Process on, ready for the delete run.
            Me.btnLoadData.Enabled = False
            Me.btn_Save.Enabled = True

        Catch ex As Exception
            ' The window is closed only if one was ever created; the caller then gets False.
            If objShow IsNot Nothing Then Call HideWorking()
            ModGeneral.ShowErrorMessage(ex)
            Return False
        End Try
        Return True
    End Function

#End Region

#Region " Column Header Click En With Employee Permission Grid "
    ''' <summary>
    ''' Acts only on a header reading Employee Code in any case, which only Fill_grid sets; the
    ''' admin and set-name fills label that column Emp. Code. The sort uses row_num instead of the
    ''' code itself, alternating direction through blnSort.
    ''' </summary>
    Private Sub dgv_Employee_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_Employee.ColumnHeaderMouseClick
        Try
            If Me.dgv_Employee.Columns(e.ColumnIndex).HeaderText.ToUpper = "EMPLOYEE CODE" Then
                If blnSort = True Then
                    Me.dgv_Employee.Sort(Me.dgv_Employee.Columns("row_num"), System.ComponentModel.ListSortDirection.Ascending)
                    blnSort = False
                Else
                    Me.dgv_Employee.Sort(Me.dgv_Employee.Columns("row_num"), System.ComponentModel.ListSortDirection.Descending)
                    blnSort = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region " Device Grid Cell Enter CurrentCellDirtyStateChanged Event "
    ''' <summary>
    ''' Records the column for the source-device search and names it in lbl_backup.
    ''' </summary>
    Private Sub dgv_Device_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Device.CellEnter
        strFieldNm = Me.dgv_Device.Columns(e.ColumnIndex).Name
        Me.lbl_backup.Text = "Search On " & Me.dgv_Device.Columns(e.ColumnIndex).HeaderText
    End Sub
#End Region

#Region " Branch Clear "
    ''' <summary>
    ''' Clearing the box fires its TextChanged handler, which removes the source-device filter.
    ''' </summary>
    Private Sub btn_ClearBranch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearBakDev.Click
        Me.txt_backupdev.Text = String.Empty
    End Sub
#End Region

#Region " Device Grid Key Press Event "

    ''' <summary>
    ''' Forwards keys typed in the source-device grid to its search box by the same rules as the
    ''' employee grid: Tab, Escape and Enter are ignored, Backspace trims one character, and
    ''' anything else is appended.
    ''' </summary>
    Private Sub dgv_Device_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Device.KeyPress
        Try
            Dim strLength As Integer
            strLength = Me.txt_backupdev.Text.Length
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Tab) Or e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then Exit Sub
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then Exit Sub
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then
                If strLength > 0 Then
                    Me.txt_backupdev.Text = Me.txt_backupdev.Text.Substring(0, strLength - 1)
                    Exit Sub
                End If
            Else
                Me.txt_backupdev.Text = Me.txt_backupdev.Text & e.KeyChar
            End If
        Catch ex As Exception
            Call ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region " Device Grid Search Text Change Event "
    ''' <summary>
    ''' Applies the same prefix filter as the employee search to Dt_Device's view, using the column
    ''' recorded by whichever grid was entered last.
    ''' </summary>
    Private Sub txt_SearchBakDev_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_backupdev.TextChanged
        Try

            If Me.dgv_Device.DataSource Is Nothing Then Exit Sub
            If Me.dgv_Device.RowCount - 1 < 0 Then
                vCurCelId = vCurCelId
            ElseIf Me.dgv_Device.RowCount - 1 = 0 Then
                vCurCelId = Me.dgv_Device.CurrentCell.ColumnIndex
            Else
                vCurCelId = Me.dgv_Device.CurrentCell.ColumnIndex
            End If

            If Me.txt_backupdev.Text.Trim.Length > 0 Then
                Me.Dt_Device.DefaultView.RowFilter = " Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(Me.txt_backupdev.Text.Trim, "'", " ")) & "%'  "
            Else
                Me.Dt_Device.DefaultView.RowFilter = ""
            End If
            If Me.dgv_Device.RowCount - 1 < 0 Then
                Exit Sub
            Else
                Me.dgv_Device.CurrentCell = dgv_Device.Item(vCurCelId, 0)
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region " Grid Enter Event "
    ''' <summary>
    ''' Records the column for the target-device search and names it in lbl_restore.
    ''' </summary>
    Private Sub dgv_ToDevice_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ToDevice.CellEnter
        strFieldNm = Me.dgv_ToDevice.Columns(e.ColumnIndex).Name
        Me.lbl_restore.Text = "Search On " & Me.dgv_ToDevice.Columns(e.ColumnIndex).HeaderText
    End Sub
#End Region

#Region " Restore Device Clear "
    ''' <summary>
    ''' Clearing the box fires its TextChanged handler, which removes the target-device filter.
    ''' </summary>
    Private Sub btn_ClearResDev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearResDev.Click
        Me.txt_restoredev.Text = String.Empty
    End Sub
#End Region

#Region " Device ToDevice Grid Key Press "

    ''' <summary>
    ''' Forwards keys typed in the target-device grid to its search box by the same rules as the
    ''' other two grids.
    ''' </summary>
    Private Sub dgv_ToDevice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_ToDevice.KeyPress
        Try
            Dim strLength As Integer
            strLength = Me.txt_restoredev.Text.Length
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Tab) Or e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then Exit Sub
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then Exit Sub
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then
                If strLength > 0 Then
                    Me.txt_restoredev.Text = Me.txt_restoredev.Text.Substring(0, strLength - 1)
                    Exit Sub
                End If
            Else
                Me.txt_restoredev.Text = Me.txt_restoredev.Text & e.KeyChar
            End If
        Catch ex As Exception
            Call ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region " Device ToDevice Grid TextChange Event "
    ''' <summary>
    ''' Prefix filter on Dt_ToDevice's view. Process still walks the table's rows, so filtering
    ''' changes what is shown, not which ticked devices are used.
    ''' </summary>
    Private Sub txt_SearchResDev_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_restoredev.TextChanged

        Try
            If Me.dgv_ToDevice.DataSource Is Nothing Then Exit Sub
            If Me.dgv_ToDevice.RowCount - 1 < 0 Then
                vCurCelId = vCurCelId
            ElseIf Me.dgv_ToDevice.RowCount - 1 = 0 Then
                vCurCelId = Me.dgv_ToDevice.CurrentCell.ColumnIndex
            Else
                vCurCelId = Me.dgv_ToDevice.CurrentCell.ColumnIndex
            End If

            If Me.txt_restoredev.Text.Trim.Length > 0 Then
                Me.Dt_ToDevice.DefaultView.RowFilter = " Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(Me.txt_restoredev.Text.Trim, "'", " ")) & "%'  "
            Else
                Me.Dt_ToDevice.DefaultView.RowFilter = ""
            End If
            If Me.dgv_ToDevice.RowCount - 1 < 0 Then
                Exit Sub
            Else
                Me.dgv_ToDevice.CurrentCell = dgv_ToDevice.Item(vCurCelId, 0)
            End If
        Catch ex As Exception
            Call ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub


#End Region

#Region "  Grid_Clear "
    ''' <summary>
    ''' Emptying the employee search box fires its TextChanged handler, which clears the filter on
    ''' Dt_Emp or, in the admin modes, on Ds_Permission.
    ''' </summary>
    Private Sub txt_clearEmp_Click(sender As System.Object, e As System.EventArgs) Handles txt_clearEmp.Click
        Me.txt_Search.Text = String.Empty
    End Sub
#End Region

End Class
