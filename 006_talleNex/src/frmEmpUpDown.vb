' Gives an operator a screen for working on the employee records of one attendance device: backup,
' restore, delete, name upload or admin permission, chosen by the operation text passed to the
' constructor. Load builds the grid's table and columns for that operation and, for some
' operations, reads the device through the module that intBindex selects. btnOperation_Click takes
' the checked rows from that same table, hands them to the matching module or to BCLDevice, and
' shows any rows reported as failed in dgvFailedRec. The search box filters the bound table's
' DefaultView on the column last entered. strOpTag and intBindex steer both Load and the click,
' and dsEnrolls or Ds_Permission holds the bound table between them, so all of these must stay in
' step.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client
Imports System.Runtime.InteropServices
Imports CustomGridView.CustomGridView
Imports BCLWorkforce

Public Class frmEmpUpDown
    Inherits System.Windows.Forms.Form

    'Purpose    : This Form is used to Upload/Delete/Admin permision in Device

    Dim Dt_Emp As New DataTable  'Employee tbale for data

    ''' <summary>
    ''' Receives the checked rows handed to a device module in btnOperation_Click; each run assigns
    ''' it a new table built from the filtered copy.
    ''' </summary>
    Dim Dt_Temp As New DataTable 'Temp Employee table data

    Dim objDevice As BCLDevice 'Device related
    ''' <summary>
    ''' Column name that txt_Search_TextChanged filters on; it is set only by dgvDisp_CellEnter
    ''' after Load ends, so it stays Nothing until a cell is entered.
    ''' </summary>
    Dim strFieldNm As String 'field name
    Const NAMESIZE As Short = 54
    Const DATASIZE As Short = 354
    Const DATASIZE_FACE As Double = 6917


    Dim gGetState As Boolean
    Dim glngEnrollPData As Integer
    Dim gTemplngEnrollData(DATASIZE_FACE) As Integer
    Dim gbytEnrollData(34585) As Byte

    Dim mMachineNumber As Integer
    Dim mDeviceKind As Integer
    Dim mDeviceVer As Integer

    Dim mConvKind As Integer

    Dim intEmp_Id As Integer
    ''' <summary>
    ''' Column index kept across a filter change so the current cell can be put back on the first
    ''' row of the same column.
    ''' </summary>
    Dim vCurCelId As Integer

    ''' <summary>
    ''' Bound to dgvDisp in every mode but ADMIN, and its shape depends on strOpTag: the enroll
    ''' layout from Grid_Dataset for BACKUP and DELETE, the restore query result for RESTORE, and
    ''' the device employee list plus a status column for UPLOAD.
    ''' </summary>
    Dim dsEnrolls As DataSet 'Result Dataset
    ''' <summary>
    ''' Bound to dgvDisp in ADMIN mode; Grid_Permission creates it empty and the GetAdmin_ routines
    ''' called in Load return the filled set.
    ''' </summary>
    Dim Ds_Permission As DataSet 'Permission Dataset

    'Fill from constructor

    Dim strOpTag As String

    Dim intDeviceId As Integer

    ''' <summary>
    ''' Restore candidates read in Load; its chk column is renamed to sel before a copy becomes
    ''' dsEnrolls.
    ''' </summary>
    Dim dtEmpBack As New DataTable

    Dim dtBackDt As New DataTable

    Dim Dt_Search As New DataTable

    Dim objMasterDataSet As DataSet
    Dim strDatabaseType As String
    Dim strEmpCode As String
    Dim strEmpCard As String
    Dim strEmpName As String
    Dim strEmpDevType As String
    Dim strCloudId As String
    ''' <summary>
    ''' blnLoad stays True while Load builds the grids, so dgvDisp_CellEnter ignores the cell moves
    ''' that binding causes.
    ''' </summary>
    Dim blnLoad, blnCloud As Boolean
    Dim strDevCode As String
    Dim strDevNm As String
    Dim strDevSortNm As String
    Dim strDevLocation As String
    Dim strDevDirection As String
    Dim strDevCate As String
    Dim strConnType As String
    Dim strIpAddress As String
    Dim strDevStatus As String
    Dim strCommunication As String
    Dim strBrand As String
    Dim strProduct As String
    Dim strUniqueId As String
    Dim strDevCategory As String
    Dim intPortNum As Integer
    Dim intCommPort As Integer
    Dim intbaudRate As Integer
    ''' <summary>
    ''' Selects the device module in Load and btnOperation_Click: 1 ModDev, 2 mZKteco, 4 mWitEasy, 5
    ''' mHseries, 6 mHanFace, 7 mRealTime; any other value reaches no device call in any branch.
    ''' </summary>
    Dim intBindex As Integer
    Dim intIsCloud As Integer
    Dim intPassword As Long
    ''' <summary>
    ''' Load points this at dsEnrolls.Tables(0) before passing it to a Backup_ routine, and then
    ''' stores whatever table that routine returns.
    ''' </summary>
    Dim dbEnrollTble As DataTable
    ''' <summary>
    ''' Created by CreatefaceTable and filled by Backup_HanvonFace; it is never bound to a grid.
    ''' </summary>
    Dim dbFaceEnrollTble As DataTable
    ''' <summary>
    ''' Rows a device module reports as not done; Failed_Record binds it to dgvFailedRec.
    ''' </summary>
    Dim Dt_Emp_Failed As DataTable
    ''' <summary>
    ''' Progress window shown between ShowWorking and HideWorking.
    ''' </summary>
    Dim objShow As MyProgress
    ''' <summary>
    ''' lbl_Header_MouseDown sends these two together: a non-client left-button press on the caption
    ''' area makes Windows begin moving the form with the mouse.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    ''' <summary>
    ''' Win32 SendMessage, used only to post the caption press above to this form's handle.
    ''' </summary>
    <DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As System.IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    ''' <summary>
    ''' Releases the mouse capture the header panel took on MouseDown, so the window manager can
    ''' take over the drag.
    ''' </summary>
    <DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' Leaves every device field at its default and strOpTag Nothing, so no operation branch in
    ''' Load or btnOperation_Click matches.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Copies the device settings and the operation into fields; strOperation is compared with =
    ''' against BACKUP, RESTORE, DELETE, UPLOAD and ADMIN, and strDbtype (SQL by default) picks the
    ''' SQL, ACCESS or other query path. strConnType1 is stored in strCommunication.
    ''' </summary>
    Sub New(ByVal strDevNm1 As String, ByVal strDevCode1 As String, ByVal strConnType1 As String, ByVal strIpAddress1 As String, ByVal intPortNum1 As Integer, _
            ByVal intPassword1 As Long, ByVal intCommPort1 As Integer, ByVal intbaudRate1 As Integer, ByVal strDevStatus1 As String, _
            ByVal strBrand1 As String, ByVal strProduct1 As String, ByVal strOperation As String, ByVal strUniqueId1 As String, ByVal strDevCategory1 As String, _
        ByVal intBindex1 As Integer, ByVal intIsCloud1 As Integer, Optional ByVal strDbtype As String = "SQL")
        InitializeComponent()

        strDevCategory = strDevCategory1
        strBrand = strBrand1
        strProduct = strProduct1
        intBindex = intBindex1
        intIsCloud = intIsCloud1

        strDevCode = strDevCode1
        strDevNm = strDevNm1
        strCommunication = strConnType1
        strIpAddress = strIpAddress1
        strDevStatus = strDevStatus1
        intPortNum = intPortNum1
        intPassword = intPassword1
        intCommPort = intCommPort1
        intbaudRate = intbaudRate1
        strOpTag = strOperation
        strUniqueId = strUniqueId1
        strDatabaseType = strDbtype
    End Sub

    ''' <summary>
    ''' Builds the empty six-column ADMIN table whose chk column is the selection that
    ''' btnOperation_Click filters on; it must run before Fill_PermissionGrid, which binds
    ''' Ds_Permission.Tables(0).
    ''' </summary>
    Private Sub Grid_Permission()
        Ds_Permission = New DataSet()
        Dim dt_Permisson As DataTable = New DataTable()
        dt_Permisson.Columns.Add("chk", Type.GetType("System.Boolean"))
        dt_Permisson.Columns.Add("Employee_Code", Type.GetType("System.String"))
        dt_Permisson.Columns.Add("Card_No", Type.GetType("System.String"))
        dt_Permisson.Columns.Add("name", Type.GetType("System.String"))
        dt_Permisson.Columns.Add("Location", Type.GetType("System.String"))
        dt_Permisson.Columns.Add("dev_admin", Type.GetType("System.String"))
        Ds_Permission.Tables.Add(dt_Permisson)
    End Sub
    ''' <summary>
    ''' Builds an empty dsEnrolls with the enroll layout used by BACKUP and DELETE; the Backup_
    ''' routines receive this table, and in BACKUP the checked rows minus Sel are bulk-inserted into
    ''' Temp_Mst_DevBackup, so changing a column here changes what is sent there.
    ''' </summary>
    Private Sub Grid_Dataset()
        dsEnrolls = New DataSet()
        Dim dt_Enroll As DataTable = New DataTable()
        Try
            With dt_Enroll
                .Columns.Add("Sel", Type.GetType("System.Boolean"))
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

        ' Added after the Try block, so dsEnrolls gets the table even when a column add has failed
        ' and been reported.
        dsEnrolls.Tables.Add(dt_Enroll)
    End Sub



    ''' <summary>
    ''' Reloads dsEnrolls with the device employee list from BCLDevice and binds the ADMIN table;
    ''' Load passes that employee list to the GetAdmin_ routines to fill Ds_Permission.
    ''' </summary>
    Private Sub Fill_PermissionGrid()

        Using Deviceob As New BCLDevice(G_ConString, 0, strDatabaseType)
            dsEnrolls = (Deviceob.GetDeviceEmployee(strDatabaseType))

        End Using

        ' Clearing DataSource first detaches the grid from the previous table before the new one
        ' is bound.
        dgvDisp.DataSource = Nothing
        dgvDisp.DataSource = Ds_Permission.Tables(0)
        dgvDisp.GridDateFormat = "dd/MM/yyyy"
        ' The checkbox column carries the table's selection column name, so checks made in the
        ' grid land in chk.
        dgvDisp.CreateCheckBox("chk", "", 50, False, True, False, False)
        dgvDisp.CreateTextBox("Employee_Code", "Emp. Code", 100, True, True)
        dgvDisp.CreateTextBox("Card_No", "Card No", 100, True, True)
        dgvDisp.CreateTextBox("name", "Employee Name", 200, True, True)
        dgvDisp.CreateTextBox("Location", "Location", 100, True, True)
        dgvDisp.CreateTextBox("dev_admin", "User Type", 100, True, True)

        dgvDisp.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        dgvDisp.Focus()

    End Sub

    ''' <summary>
    ''' Binds the BACKUP enroll table with one grid column for each column Grid_Dataset creates.
    ''' </summary>
    Private Sub Fill_grid()
        Try
            dgvDisp.DataSource = Nothing
            dgvDisp.DataSource = dsEnrolls.Tables(0)

            dgvDisp.GridDateFormat = "dd/MM/yyyy"
            dgvDisp.CreateCheckBox("Sel", "", 50, False, True, False, False)
            dgvDisp.CreateTextBox("Device_Id", "Device Code", 100, True, False)
            dgvDisp.CreateTextBox("Enroll_No", "Card No", 100, True, True)
            dgvDisp.CreateTextBox("EnrollName", "Employee Name", 200, True, True)
            dgvDisp.CreateTextBox("Finger_No", "Finger No", 100, True, True)
            dgvDisp.CreateTextBox("Privilige", "Privilige", 100, True, True)
            dgvDisp.CreateTextBox("Password", "Password", 100, True, True)
            dgvDisp.CreateTextBox("CardData", "CardData", 100, True, True)
            dgvDisp.CreateTextBox("FP_Data_Binary", "Finger data", 250, True, False)
            dgvDisp.CreateTextBox("FP_Data_String", "Finger data string", 250, True, False)
            dgvDisp.CreateTextBox("Backup_Date", "Date", 50, True, False)
            dgvDisp.CreateTextBox("comp_id", "comp_id", 100, True, False)
            dgvDisp.CreateTextBox("Face_Data", "Face_Data", 100, True, False)
            dgvDisp.CreateTextBox("User_EnbStat", "User_EnbStat", 50, True, False)

            dgvDisp.CreateTextBox("User_Flag", "User_Flag", 50, True, False)
            dgvDisp.CreateTextBox("FaceLength", "FaceLength", 50, True, False)
            dgvDisp.Columns("EnrollName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill


        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)

        End Try

    End Sub


    ''' <summary>
    ''' Uses the same column set as Fill_grid for the DELETE table, so a change to the enroll layout
    ''' must be made in Grid_Dataset, Fill_grid and here alike.
    ''' </summary>
    Private Sub Fill_DeleteGrid()
        Try
            dgvDisp.DataSource = Nothing
            dgvDisp.DataSource = dsEnrolls.Tables(0)
            dgvDisp.GridDateFormat = "dd/MM/yyyy"
            dgvDisp.CreateCheckBox("Sel", "", 50, False, True, False, False)
            dgvDisp.CreateTextBox("Device_Id", "Device Code", 100, True, False)
            dgvDisp.CreateTextBox("Enroll_No", "Card No", 100, True, True)
            dgvDisp.CreateTextBox("EnrollName", "Employee Name", 200, True, True)
            dgvDisp.CreateTextBox("Finger_No", "Finger No", 100, True, True)
            dgvDisp.CreateTextBox("Privilige", "Privilige", 100, True, True)
            dgvDisp.CreateTextBox("Password", "Password", 100, True, True)
            dgvDisp.CreateTextBox("CardData", "CardData", 100, True, True)
            dgvDisp.CreateTextBox("FP_Data_Binary", "Finger data", 250, True, False)
            dgvDisp.CreateTextBox("FP_Data_String", "Finger data string", 250, True, False)
            dgvDisp.CreateTextBox("Backup_Date", "Date", 50, True, False)
            dgvDisp.CreateTextBox("comp_id", "comp_id", 100, True, False)
            dgvDisp.CreateTextBox("Face_Data", "Face_Data", 100, True, False)
            dgvDisp.CreateTextBox("User_EnbStat", "User_EnbStat", 50, True, False)
            dgvDisp.CreateTextBox("User_Flag", "User_Flag", 50, True, False)
            dgvDisp.CreateTextBox("FaceLength", "FaceLength", 50, True, False)
            dgvDisp.Columns("EnrollName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill


        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Replaces dsEnrolls with the device employee list and binds it for UPLOAD; the grid column
    ''' names here match that list's field names, spaces included, and btnOperation_Click counts a
    ''' Sel column in it.
    ''' </summary>
    Private Sub Fill_UploadGrid()

        Try

            Using Deviceob As New BCLDevice(G_ConString, 0, strDatabaseType)
                dsEnrolls = (Deviceob.GetDeviceEmployee(strDatabaseType))
            End Using
            ' Added to the returned table before binding, with no value in any row.
            dsEnrolls.Tables(0).Columns.Add("status", Type.GetType("System.Boolean"))
            dgvDisp.DataSource = Nothing
            dgvDisp.DataSource = dsEnrolls.Tables(0)
            dgvDisp.GridDateFormat = "dd/MM/yyyy"
            dgvDisp.CreateCheckBox("Sel", "", 50, False, True, False, False)
            dgvDisp.CreateTextBox("Company Name", "Company Name", 0, True, False)
            dgvDisp.CreateTextBox("CardNo", "Card No", 100, True, True)
            dgvDisp.CreateTextBox("Employee Code", "Emp. Code", 100, True, False)
            dgvDisp.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            dgvDisp.CreateTextBox("Father Name", "Father Name", 150, True, False)
            dgvDisp.CreateTextBox("Designation", "Designation", 100, True, True)
            dgvDisp.CreateTextBox("Department", "Department", 100, True, True)
            dgvDisp.CreateTextBox("Branch", "Branch", 100, True, True)
            dgvDisp.CreateTextBox("employee_id", "employee_id", 0, True, False)
            dgvDisp.CreateTextBox("Shift_id", "Shift_id", 0, True, False)
            dgvDisp.CreateTextBox("comp_id", "comp_id", 0, True, False)
            dgvDisp.CreateTextBox("Dev_Admin", "Dev_Admin", 100, True, False)
            dgvDisp.CreateTextBox("status", "status", 0, True, False)
            dgvDisp.CreateTextBox("start_day", "start_day", 0, True, False)
            dgvDisp.CreateTextBox("row_num", "row_num", 0, True, False)
            dgvDisp.Columns("Employee Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill


        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Binds the restore table Load built; its selection column is lower-case sel, renamed from chk
    ''' in Load, which is the name btnOperation_Click counts for RESTORE.
    ''' </summary>
    Private Sub Fill_RestoreGrid()

        Try
            dgvDisp.DataSource = Nothing
            dgvDisp.DataSource = dsEnrolls.Tables(0)
            dgvDisp.GridDateFormat = "dd/MM/yyyy"
            dgvDisp.CreateCheckBox("sel", "", 50, False, True, False, False)
            dgvDisp.CreateTextBox("Employee_Code", "Employee Code", 130, True, True)
            dgvDisp.CreateTextBox("Card_No", "Card No", 100, True, True)
            dgvDisp.CreateTextBox("name", "Employee Name", 200, True, True)
            dgvDisp.CreateTextBox("Location", "Location", 100, True, True)
            dgvDisp.CreateTextBox("Dev_admin", "Dev_admin", 100, True, False)
            dgvDisp.CreateTextBox("Device_Id", "Device Code", 100, True, False)
            dgvDisp.CreateTextBox("Enroll_No", "Enroll_No", 100, True, False)
            dgvDisp.CreateTextBox("Finger_No", "Finger No", 100, True, True)
            dgvDisp.CreateTextBox("Privilige", "Privilige", 100, True, True)
            dgvDisp.CreateTextBox("Password", "Password", 100, True, True)
            dgvDisp.CreateTextBox("FP_Data_Binary", "Finger data", 250, True, False)
            dgvDisp.CreateTextBox("Face_Data", "Face_Data", 100, True, False)
            dgvDisp.CreateTextBox("User_EnbStat", "User_EnbStat", 50, True, False)
            dgvDisp.CreateTextBox("User_Flag", "User_Flag", 50, True, False)
            dgvDisp.CreateTextBox("EnrollName", "EnrollName", 200, True, False)
            dgvDisp.CreateTextBox("CardData", "CardData", 100, True, False)
            dgvDisp.CreateTextBox("FP_Data_String", "Finger data string", 250, True, False)
            dgvDisp.CreateTextBox("FaceLength", "FaceLength", 50, True, False)
            dgvDisp.CreateTextBox("row_num", "row_num", 250, True, False)
            dgvDisp.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Catch ex As Exception

            MessageBox.Show(ex.Message.ToString)

        End Try

    End Sub


    ''' <summary>
    ''' Four-column table for face backups: device, card number, face data and backup date.
    ''' </summary>
    Private Sub CreatefaceTable()

        Try
            dbFaceEnrollTble = New DataTable()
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
    ''' Creates a new progress window on each call; only the last one created is kept in objShow, so
    ''' each ShowWorking needs its own HideWorking before the next.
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
    ''' Disposes the window from the last ShowWorking; if none exists, objShow is Nothing and the
    ''' resulting error goes to ShowErrorMessage.
    ''' </summary>
    Private Sub HideWorking()
        Try
            objShow.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Sets the button text, image and grid for strOpTag and, where the mode asks for it, reads the
    ''' device through the module for intBindex. Any exception skips the rest of the setup, closes
    ''' the progress window and shows the message, so the grid can be left half built.
    ''' </summary>
    Private Sub frmEmpUpDown_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


        Try
            ShowWorking()
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            blnLoad = True
            cbAdmin.Visible = False
            ' Dt_Emp keeps this list for Failed_Record.
            Using Deviceob As New BCLDevice(G_ConString, 0, strDatabaseType)
                Dt_Emp = (Deviceob.GetDeviceEmployee(strDatabaseType).Tables(0))
            End Using
            ' The face table that Backup_HanvonFace fills for a face terminal (BIndex 6) below.
            CreatefaceTable()
            If strOpTag = "BACKUP" Then
                btnOperation.Text = "&Save"
                btnOperation.Image = My.Resources.Save_icon
                ' Only an ONLINE device (any letter case) is read; otherwise the BACKUP grid stays
                ' empty.
                If strDevStatus.ToUpper = "ONLINE" Then
                    Grid_Dataset()
                    Fill_grid()
                    dbEnrollTble = New DataTable
                    ' The New DataTable from the line above is replaced at once; dbEnrollTble and
                    ' the grid now share dsEnrolls.Tables(0).
                    dbEnrollTble = dsEnrolls.Tables(0)

                    If intBindex = 1 Then
                        ' strDevCode must parse as an Integer: a code of 007 becomes 7 and is
                        ' passed on as the text 7; a non-numeric code throws and Load stops in the
                        ' Catch.
                        dbEnrollTble = ModDev.Backup_SmackBio(dbEnrollTble, CStr(Integer.Parse(strDevCode)), "SQL")
                    ElseIf intBindex = 5 Then
                        dbEnrollTble = mHseries.Backup_Hseries(dbEnrollTble, CLng(Convert.ToDouble(strDevCode)))
                    ElseIf intBindex = 2 Then
                        dbEnrollTble = mZKteco.Backup_ZKteco(dbEnrollTble)
                    ElseIf intBindex = 6 Then
                        If mHanFace.Backup_HanvonFace(strDevCode, strIpAddress, intPortNum, CStr(intPassword), dbFaceEnrollTble) Then
                        End If
                    ElseIf intBindex = 4 Then
                        ' The WitEasy backup gets the Integer code and the text 1, where
                        ' btnOperation_Click passes the number 1 to the other mWitEasy calls.
                        dbEnrollTble = mWitEasy.Backup_WitEasy(dbEnrollTble, Integer.Parse(strDevCode), CStr(1))
                    ElseIf intBindex = 7 Then
                        dbEnrollTble = mRealTime.Backup_RealTime(dbEnrollTble, CStr(Integer.Parse(strDevCode)), "SQL")
                    End If
                End If
            ElseIf strOpTag = "RESTORE" Then
                btnOperation.Text = "&Restore"
                btnOperation.Image = My.Resources.Save_icon
                Using Deviceob As New BCLDevice(G_ConString, 0, strDatabaseType)
                    ' Query path by database type: SQL runs an exec text with each quote in the
                    ' device code doubled so the code stays inside its literal, ACCESS calls
                    ' GetEmployee4Restore, and any other type calls the procedure by name with
                    ' parameters.
                    If strDatabaseType.ToUpper = "SQL" Then
                        Dim strProcedure As String
                        strProcedure = "exec sp_GetEmployeeForRestoreByDevIDandDate '" & Replace(strDevCode, "'", "''") & "','restore'"
                        dtEmpBack = Deviceob.ExecuteProcedure(strProcedure, strDatabaseType)
                    ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                        dtEmpBack = Deviceob.GetEmployee4Restore(strDevCode, "restore", strDatabaseType)
                    Else
                        dtEmpBack = Deviceob.ExecuteProcedure("sp_GetEmpForRestoreByDevID", "RESTORE", strDatabaseType, strDevCode, "", "").Tables(0)
                    End If
                End Using
                ' The restore query supplies its selection column as chk; renaming it to sel fits
                ' Fill_RestoreGrid and the sel count in btnOperation_Click. If no chk column comes
                ' back, this line throws and Load stops.
                dtEmpBack.Columns("chk").ColumnName = "sel"
                dsEnrolls = New DataSet
                ' A copy is bound, so edits in the grid reach dsEnrolls and leave dtEmpBack as
                ' read.
                dsEnrolls.Tables.Add(dtEmpBack.Copy)
                Fill_RestoreGrid()
            ElseIf strOpTag = "DELETE" Then
                btnOperation.Text = "&Delete"
                btnOperation.Image = My.Resources.delete
                ' The table and grid are built whatever the device status; only the device read
                ' below depends on ONLINE.
                Grid_Dataset()
                Fill_DeleteGrid()
                dbEnrollTble = New DataTable
                dbEnrollTble = dsEnrolls.Tables(0)
                If strDevStatus.ToUpper = "ONLINE" Then
                    If intBindex = 1 Then
                        dbEnrollTble = ModDev.Backup_SmackBio(dbEnrollTble, CStr(Integer.Parse(strDevCode)), "SQL")
                    ElseIf intBindex = 5 Then
                        dbEnrollTble = mHseries.Backup_Hseries(dbEnrollTble, CLng(Convert.ToDouble(strDevCode)))
                    ElseIf intBindex = 2 Then
                        dbEnrollTble = mZKteco.Backup_ZKteco(dbEnrollTble)
                    ElseIf intBindex = 6 Then
                        If mHanFace.Backup_HanvonFace(strDevCode, strIpAddress, intPortNum, CStr(intPassword), dbFaceEnrollTble) Then
                        End If
                    ElseIf intBindex = 4 Then
                        dbEnrollTble = mWitEasy.Backup_WitEasy(dbEnrollTble, Integer.Parse(strDevCode), CStr(1))
                    ElseIf intBindex = 7 Then
                        dbEnrollTble = mRealTime.Backup_RealTime(dbEnrollTble, CStr(Integer.Parse(strDevCode)), "SQL")
                    End If
                End If

            ElseIf strOpTag = "UPLOAD" Then

                btnOperation.Text = "&Upload"
                btnOperation.Image = My.Resources.button_upload_01
                Fill_UploadGrid()
                Fill_Existing_Employee()

            ElseIf strOpTag = "ADMIN" Then

                btnOperation.Text = "&Apply"
                cbAdmin.Visible = True
                btnOperation.Image = My.Resources.button_upload_01
                ' Grid_Permission comes first because Fill_PermissionGrid binds its table and
                ' reloads dsEnrolls, and the GetAdmin_ calls below need both; unlike BACKUP and
                ' DELETE, this mode does not check the device status.
                Grid_Permission()
                Fill_PermissionGrid()
                If intBindex = 1 Then
                    Ds_Permission = GetAdmin_Secureye(dsEnrolls, Ds_Permission)
                ElseIf intBindex = 5 Then
                    Ds_Permission = mHseries.GetAdmin_Hseries(dsEnrolls, Ds_Permission)
                ElseIf intBindex = 2 Then
                    Ds_Permission = mZKteco.GetAdmin_ZKteco(dsEnrolls, Ds_Permission)
                ElseIf intBindex = 6 Then
                    ' For intBindex 6 only a message is shown and the permission table stays
                    ' empty.
                    MessageBox.Show("This feature not supported by device : " & strDevNm & " with IP Address : " & strIpAddress, "Feature not supported", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ElseIf intBindex = 4 Then
                    Ds_Permission = mWitEasy.GetAdmin_WitEasy(dsEnrolls, Ds_Permission, 1)
                ElseIf intBindex = 7 Then
                    Ds_Permission = mRealTime.GetAdmin_RealTime(dsEnrolls, Ds_Permission)
                End If

            End If

            ' Cleared once the grids are built, so later cell entries set the search column.
            blnLoad = False

            ' Reached only when setup completes, so after a failed Load the border painting and
            ' repaint on resize are not hooked.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

            ' Each column of the final grid, including those the mode's Fill_ routine created,
            ' sorts on a header click.
            For Each objColumn As DataGridViewColumn In Me.dgvDisp.Columns
                objColumn.SortMode = DataGridViewColumnSortMode.Automatic
            Next
            HideWorking()
        Catch ex As Exception
            HideWorking()
            ShowErrorMessage(ex)
        End Try


    End Sub

    Private Sub Fill_Backupdate(ByVal DtRecord As DataTable)
        cboDt.SelectedIndex = -1
        cboDt.Items.Clear()
        cboDt.LoadingType = CustomComboBox.CaricamentoCombo.Automatico
        cboDt.SourceDataString = New String(0) {"backup_date"}
        cboDt.SourceDataTable = DtRecord
        If cboDt.Items.Count > 0 Then cboDt.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Runs the operation named by strOpTag on the rows checked in the grid. Except in ADMIN it
    ''' works on a copy of dsEnrolls.Tables(0) filtered to Sel=true, so the modules never get the
    ''' bound table itself. Each mode asks for confirmation (except ADMIN), shows the progress
    ''' window, calls the module for intBindex, and lists Dt_Emp_Failed through Failed_Record when
    ''' it has rows.
    ''' </summary>
    Private Sub btnOperation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOperation.Click


        Try

            Dt_Temp.Clear()
            Dim dt_Sel As New DataTable
            ' AcceptChanges marks every row Unchanged, so the copy below carries no pending row
            ' states.
            dsEnrolls.Tables(0).AcceptChanges()
            dt_Sel.Clear()
            dt_Sel = dsEnrolls.Tables(0).Copy
            ' Counts checked rows, for example 3 when three of ten rows are ticked; 0 stops
            ' BACKUP, DELETE and UPLOAD before any confirmation.
            Dim intSel As Integer = dt_Sel.Compute("count(Sel)", "Sel=True")
            ' The filter applies only to the DefaultView.ToTable calls below; dt_Sel itself keeps
            ' every row.
            dt_Sel.DefaultView.RowFilter = "Sel=true"
            ' A fresh empty table on each click, so failures from an earlier run are not shown
            ' again.
            Dt_Emp_Failed = New DataTable
            If strOpTag = "BACKUP" Then
                If intSel = 0 Then
                    MessageBox.Show("Please Select Employee...", GetCaption(Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    ShowWorking()
                    ' Sel is dropped so the rows staged in Temp_Mst_DevBackup carry only the
                    ' enroll columns.
                    dt_Sel.Columns.Remove("Sel")
                    Dt_Temp.Clear()
                    Dt_Temp = dt_Sel.DefaultView.ToTable()

                    Using BCLDevice As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                        Dim lReturn As Integer
                        lReturn = BCLDevice.BulkRecordInsert(Dt_Temp, "Temp_Mst_DevBackup", strDatabaseType)
                        ' A positive return is taken as rows staged; zero shows the no-data
                        ' message and skips the step that follows staging.
                        If lReturn > 0 Then
                            Using BCLDeviceBackup As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                                ' The step after staging depends on the database type: SQL runs
                                ' sp_InsertDeviceBackUP as exec text, ACCESS calls
                                ' InsertDeviceBackUP, and any other type calls the procedure by
                                ' name.
                                If strDatabaseType.ToUpper = "SQL" Then
                                    BCLDeviceBackup.DeleteBackup("exec sp_InsertDeviceBackUP", "SQL")
                                ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                                    BCLDeviceBackup.InsertDeviceBackUP("InsertDeviceBackUP", strDatabaseType, "")
                                Else
                                    BCLDeviceBackup.DeleteBackup("sp_InsertDeviceBackUP", strDatabaseType)
                                End If
                            End Using
                            HideWorking()
                            MessageBox.Show("BackUp Successfully taken", "Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            HideWorking()
                            MessageBox.Show("Sorry, Fingures data is not available", "No Records Found", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End Using

                    ' After a Yes answer the form closes whatever lReturn was; a No answer keeps
                    ' it open.
                    Me.Close()
                End If
            ElseIf strOpTag = "RESTORE" Then
                ' RESTORE counts lower-case sel on dsEnrolls directly, replacing the count taken
                ' from the copy.
                intSel = dsEnrolls.Tables(0).Compute("count(sel)", "sel=True")
                If intSel = 0 Then
                    MessageBox.Show("Please Select Employee...", GetCaption(Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                If MessageBox.Show("Are you sure you want to restore Fingerprint ?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then


                    ShowWorking()
                    Dt_Temp = dt_Sel.DefaultView.ToTable
                    ' Clone gives the failed table the same columns with no rows, so failed
                    ' restore rows keep the shape of the selection.
                    Dt_Emp_Failed = Dt_Temp.Clone
                    Dt_Emp_Failed.Clear()
                    If intBindex = 1 Then
                        ' The device code comes from ModDev.intDeviceCode rather than this form's
                        ' strDevCode; mRealTime below is called the same way.
                        Dt_Emp_Failed = ModDev.Restore_SmackBio(ModDev.intDeviceCode, strDevCategory, Dt_Temp.DefaultView.Table, Dt_Emp_Failed, False)
                    ElseIf intBindex = 5 Then
                        Dt_Emp_Failed = mHseries.Restore_Hseries(Dt_Temp.DefaultView.Table, Dt_Emp_Failed)
                    ElseIf intBindex = 2 Then
                        Dt_Emp_Failed = mZKteco.Restore_ZKteco(strDevCategory, Dt_Temp.DefaultView.Table, Dt_Emp_Failed)
                    ElseIf intBindex = 6 Then
                        Dt_Emp_Failed = mHanFace.Restore_HanvonFace(Dt_Temp.DefaultView.Table, Dt_Emp_Failed)
                    ElseIf intBindex = 4 Then
                        Dt_Emp_Failed = mWitEasy.Restore_WitEasy(1, Dt_Temp.DefaultView.Table, Dt_Emp_Failed)
                    ElseIf intBindex = 7 Then
                        Dt_Emp_Failed = mRealTime.Restore_RealTime(ModDev.intDeviceCode, strDevCategory, Dt_Temp.DefaultView.Table, Dt_Emp_Failed, False)
                    End If
                    ' A module may hand back Nothing, which is replaced by an empty table; the
                    ' success message follows even when failed rows have been listed.
                    If Dt_Emp_Failed IsNot Nothing Then
                        If Dt_Emp_Failed.Rows.Count > 0 Then
                            Failed_Record()
                        End If
                    Else
                        Dt_Emp_Failed = New DataTable
                    End If
                    HideWorking()
                    MessageBox.Show("Selected Fingerprint Restore Successfully...!", "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ElseIf strOpTag = "DELETE" Then
                If intSel = 0 Then
                    MessageBox.Show("Please Select Employee...", GetCaption(Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                If intSel = 0 Then
                    MessageBox.Show("Please Select Employee...", GetCaption(Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Delete), GetCaption(Caption.Delete), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    ' Each module below receives the checked rows together with the failed table
                    ' and hands back the failed rows.
                    ShowWorking()
                    Dt_Temp = dt_Sel.DefaultView.ToTable
                    If intBindex = 1 Then
                        Dt_Emp_Failed = ModDev.DeleteEmployee_SmackBio(Dt_Temp, Dt_Emp_Failed)
                    ElseIf intBindex = 5 Then
                        Dt_Emp_Failed = mHseries.DeleteEmployee_Hseries(Dt_Temp, Dt_Emp_Failed)
                    ElseIf intBindex = 2 Then
                        Dt_Emp_Failed = mZKteco.DeleteEmployee_ZKteco(Dt_Temp, Dt_Emp_Failed)
                    ElseIf intBindex = 6 Then
                        ' mHanFace has no delete, so nothing is deleted and no success is shown.
                        HideWorking()
                        MessageBox.Show("This feature not supported by device : " & strDevNm & " with IP Address : " & strIpAddress, "Feature not supported", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    ElseIf intBindex = 4 Then
                        ' DeleteFinger_WitEasy tells only whether every row was deleted, so when
                        ' one was not, all the selected rows are listed as failed.
                        If Not mWitEasy.DeleteFinger_WitEasy(1, Dt_Temp) Then Dt_Emp_Failed = Dt_Temp
                    ElseIf intBindex = 7 Then
                        Dt_Emp_Failed = mRealTime.DeleteEmployee_RealTime(Dt_Temp, Dt_Emp_Failed)
                    End If

                    If Dt_Emp_Failed IsNot Nothing Then
                        If Dt_Emp_Failed.Rows.Count > 0 Then
                            Failed_Record()
                        End If
                    Else
                        Dt_Emp_Failed = New DataTable
                    End If
                    HideWorking()
                    MessageBox.Show("Selected Employee Delete Successfully...!", "Record Delete", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ElseIf strOpTag = "UPLOAD" Then
                If intSel = 0 Then
                    MessageBox.Show("Please Select Employee...", GetCaption(Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                If MessageBox.Show("Are you sure you want to Upload Name?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ShowWorking()
                    ' Same pattern as DELETE: the checked rows and the failed table go in, the
                    ' failed rows come back.
                    Dt_Temp = dt_Sel.DefaultView.ToTable
                    If intBindex = 1 Then
                        Dt_Emp_Failed = ModDev.SetName_SmackBio(Dt_Temp, Dt_Emp_Failed)
                    ElseIf intBindex = 5 Then
                        Dt_Emp_Failed = mHseries.SetEmpName_Hseries(Dt_Temp, Dt_Emp_Failed)
                    ElseIf intBindex = 2 Then
                        ' Only mZKteco is also given the device code, converted as in Load, and
                        ' the device category.
                        Dt_Emp_Failed = mZKteco.SetName_ZKteco(CLng(Convert.ToDouble(strDevCode)), strDevCategory, Dt_Temp, Dt_Emp_Failed)
                    ElseIf intBindex = 6 Then
                        Dt_Emp_Failed = mHanFace.SetName_HanvonFace(Dt_Temp, Dt_Emp_Failed)
                    ElseIf intBindex = 4 Then
                        mWitEasy.SetName_WitEasy(1, Dt_Temp, Dt_Emp_Failed)
                    ElseIf intBindex = 7 Then
                        Dt_Emp_Failed = mRealTime.SetName_RealTime(Dt_Temp, Dt_Emp_Failed)
                    End If
                    If Dt_Emp_Failed IsNot Nothing Then
                        If Dt_Emp_Failed.Rows.Count > 0 Then
                            Failed_Record()
                        End If
                    Else
                        Dt_Emp_Failed = New DataTable
                    End If
                    HideWorking()
                    MessageBox.Show("Selected Employee Name Upload Successfully...!", "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            ElseIf strOpTag = "ADMIN" Then
                ' ADMIN has no selection count or confirmation; whatever rows are checked,
                ' including none, go straight to the module.
                ShowWorking()
                Ds_Permission.Tables(0).AcceptChanges()
                dt_Sel.Clear()
                dt_Sel = Ds_Permission.Tables(0).Copy
                ' Filters the copy of the permission table to the rows ticked in chk.
                dt_Sel.DefaultView.RowFilter = "chk=1"
                Dt_Temp.Clear()
                Dt_Temp = dt_Sel.DefaultView.ToTable
                If intBindex = 1 Then
                    ' cbAdmin decides the level passed: 1 or 0 for ModDev, mHseries, mWitEasy and
                    ' mRealTime, 3 or 0 for mZKteco.
                    If cbAdmin.Checked Then
                        Dt_Emp_Failed = ModDev.SetPermission_SmackBio(1, Dt_Temp, Dt_Emp_Failed, "SQL")
                    Else
                        Dt_Emp_Failed = ModDev.SetPermission_SmackBio(0, Dt_Temp, Dt_Emp_Failed, "SQL")
                    End If
                ElseIf intBindex = 5 Then

                    If cbAdmin.Checked Then
                        Dt_Emp_Failed = mHseries.SetAdmin_Hseries(Dt_Temp, Dt_Emp_Failed, 1, strDatabaseType)
                    Else
                        Dt_Emp_Failed = mHseries.SetAdmin_Hseries(Dt_Temp, Dt_Emp_Failed, 0, strDatabaseType)
                    End If
                ElseIf intBindex = 2 Then
                    If cbAdmin.Checked Then
                        Dt_Emp_Failed = mZKteco.SetAdmin_ZKteco(Dt_Temp, Dt_Emp_Failed, 3, strDatabaseType)
                    Else
                        Dt_Emp_Failed = mZKteco.SetAdmin_ZKteco(Dt_Temp, Dt_Emp_Failed, 0, strDatabaseType)
                    End If
                ElseIf intBindex = 6 Then

                ElseIf intBindex = 4 Then

                    If cbAdmin.Checked Then
                        Dt_Emp_Failed = mWitEasy.SetAdmin_WitEasy(1, 1, strDatabaseType, Dt_Temp, Dt_Emp_Failed)
                    Else
                        Dt_Emp_Failed = mWitEasy.SetAdmin_WitEasy(1, 0, strDatabaseType, Dt_Temp, Dt_Emp_Failed)
                    End If


                ElseIf intBindex = 7 Then
                    If cbAdmin.Checked Then
                        Dt_Emp_Failed = mRealTime.SetAdmin_RealTime(1, Dt_Temp, Dt_Emp_Failed, "SQL")
                    Else
                        Dt_Emp_Failed = mRealTime.SetAdmin_RealTime(0, Dt_Temp, Dt_Emp_Failed, "SQL")
                    End If
                End If
                ' After the module runs, the grid is rebound to a newly built permission table and
                ' dsEnrolls is reloaded from the database.
                Grid_Permission()
                Fill_PermissionGrid()

                If Dt_Emp_Failed IsNot Nothing Then
                    If Dt_Emp_Failed.Rows.Count > 0 Then
                        Failed_Record()
                    End If
                Else
                    Dt_Emp_Failed = New DataTable
                End If

                dt_Sel = GetAdmin_SmackBio(Dt_Temp, Ds_Permission.Tables(0))
                HideWorking()
                MessageBox.Show("Operation Performed Successfully...!", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            HideWorking()
            ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub cboDt_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDt.SelectedIndexChanged
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Exit closes the form.
        Me.Close()
    End Sub

    Private Sub ResetRow_Status()
        Try
            Dim intCnt As Int32
            Dim strStatus As String
            For intCnt = 0 To dgvDisp.Rows.Count - 1
                strStatus = IIf(IsDBNull(dgvDisp("status", intCnt).Value), "0", dgvDisp("status", intCnt).Value)
                If strStatus = "0" Then
                    dgvDisp.Rows(intCnt).ReadOnly = False
                Else
                    dgvDisp.Rows(intCnt).ReadOnly = True
                End If

                If dgvDisp.Rows(intCnt).ReadOnly = True Then
                    dgvDisp.Rows(intCnt).DefaultCellStyle.BackColor = Color.Silver
                End If
            Next
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub


    Private Sub Fill_Existing_Employee()
    End Sub


    ''' <summary>
    ''' Writes 1 or 0 into column 0 of each row that is not read-only, which relies on each Fill_
    ''' routine's first created column being the checkbox; rows hidden by the search filter are not
    ''' in Rows and keep their value.
    ''' </summary>
    Private Sub chk_All_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_All.CheckedChanged
        Try
            Dim intChek As Integer
            If chk_All.Checked Then
                intChek = 1
            Else
                intChek = 0
            End If
            For intCnt As Integer = 0 To dgvDisp.Rows.Count - 1
                If dgvDisp.Rows(intCnt).ReadOnly = False Then
                    dgvDisp.Item(0, intCnt).Value = intChek
                End If
            Next
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Remembers the entered column as the search column and shows its header text in lbl_Search.
    ''' </summary>
    Private Sub dgvDisp_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDisp.CellEnter
        If blnLoad Then Exit Sub
        strFieldNm = dgvDisp.Columns(e.ColumnIndex).Name
        lbl_Search.Text = "Search On " & dgvDisp.Columns(e.ColumnIndex).HeaderText
    End Sub

    ''' <summary>
    ''' Typing in the grid goes to txt_Search, whose TextChanged refilters: Backspace drops the last
    ''' character (and does nothing when empty), Tab, Escape and Enter are ignored, anything else is
    ''' appended. Typing AB then Backspace leaves A.
    ''' </summary>
    Private Sub dgvDisp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvDisp.KeyPress
        Dim intPosition As Integer
        Try
            intPosition = CType(txt_Search.Text, String).Length
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Tab) Or e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then Exit Sub
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then Exit Sub
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then
                If intPosition > 0 Then txt_Search.Text = txt_Search.Text.Substring(0, intPosition - 1)
            Else
                txt_Search.Text = txt_Search.Text & e.KeyChar
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws a one-pixel blue frame on the form's own edge; for a 300 by 200 form the rectangle
    ''' runs from 0 to 299 and 0 to 199, so the right and bottom lines fall inside the client area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim ctrl As Control = CType(sender, Control)
        If ctrl.Name = Me.Name Then
            Using penBorder As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(penBorder, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        Call GC.Collect()
    End Sub
    ''' <summary>
    ''' Resize handler that repaints the whole form so BorderPaint draws the frame at the new size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Dragging the header panel moves the form, by posting a caption press after releasing the
    ''' capture the panel took.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' Clearing the text raises TextChanged, which removes the row filter.
    ''' </summary>
    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Only arrow keys reach GridCol_TextSerch; every other key is left to the text box.
    ''' </summary>
    Private Sub txt_Search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Search.KeyDown
        Try
            If Not e.KeyCode = Keys.Right And Not e.KeyCode = Keys.Left And Not e.KeyCode = Keys.Up And Not e.KeyCode = Keys.Down Then Exit Sub
            GridCol_TextSerch(sender, dgvDisp, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Filters the bound table's DefaultView: Ds_Permission in ADMIN, dsEnrolls otherwise. Quotes
    ''' in the typed text become spaces, the rest goes through EscapeLikeText, and Like 'text%'
    ''' keeps values that begin with it; Convert to String lets number and date columns match too.
    ''' Typing 12 on Card No keeps 123 and 12A but not 312; empty text clears the filter.
    ''' </summary>
    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            ' Nothing until Load has built a table, so early text changes do nothing.
            If dsEnrolls Is Nothing Then Exit Sub

            ' The column index is read before the filter changes; with no rows the earlier value
            ' is kept.
            If dgvDisp.RowCount - 1 < 0 Then
                vCurCelId = vCurCelId
            ElseIf dgvDisp.RowCount - 1 = 0 Then
                vCurCelId = dgvDisp.CurrentCell.ColumnIndex
            Else
                vCurCelId = dgvDisp.CurrentCell.ColumnIndex
            End If
            If Me.txt_Search.Text.Trim.Length > 0 Then
                If strOpTag = "ADMIN" Then
                    If Ds_Permission.Tables(0).Rows.Count <= 0 Then
                        Exit Sub
                    Else
                        Ds_Permission.Tables(0).DefaultView.RowFilter = " Convert([" & strFieldNm & "],'System.String') Like '" & _
                       EscapeLikeText(Replace(Me.txt_Search.Text.Trim, "'", " ")) & "%'  "
                    End If
                Else
                    If dsEnrolls.Tables(0).Rows.Count <= 0 Then
                        Exit Sub
                    Else

                        dsEnrolls.Tables(0).DefaultView.RowFilter = " Convert([" & strFieldNm & "],'System.String') Like '" & _
                       EscapeLikeText(Replace(Me.txt_Search.Text.Trim, "'", " ")) & "%'  "

                    End If
                End If
            Else
                If strOpTag = "ADMIN" Then
                    Ds_Permission.Tables(0).DefaultView.RowFilter = ""
                Else
                    dsEnrolls.Tables(0).DefaultView.RowFilter = ""
                End If
            End If
            If dgvDisp.RowCount - 1 < 0 Then Exit Sub
            ' Puts the current cell on the first visible row in the saved column, so later typing
            ' keeps searching that column.
            dgvDisp.CurrentCell = dgvDisp(vCurCelId, 0)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Binds Dt_Emp_Failed to dgvFailedRec with only the listed columns, because
    ''' AutoGenerateColumns is off: a checkbox, employee_code, card_no, name and location. Nothing
    ''' is bound when Dt_Emp, the employee list from Load, has no rows.
    ''' </summary>
    Private Sub Failed_Record()
        Try
            dgvFailedRec.AutoGenerateColumns = False
            dgvFailedRec.DataSource = Nothing
            If Dt_Emp.Rows.Count = 0 Then
                MsgBox("There is no backup for selected device and date")
                Exit Sub
            End If
            dgvFailedRec.DataSource = Dt_Emp_Failed
            dgvFailedRec.CreateCheckBox("chk", "", 30, False, False, False, False)
            dgvFailedRec.CreateTextBox("employee_code", "Employee Code", 120, True, True)
            dgvFailedRec.CreateTextBox("card_no", "Card No", 100, True, True)
            dgvFailedRec.CreateTextBox("name", "Employee Name", 200, True, True)
            dgvFailedRec.CreateTextBox("location", "Location", 200, True, True)
            dgvFailedRec.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)

        End Try

    End Sub


End Class
