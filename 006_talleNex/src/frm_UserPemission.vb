' Manages which companies, branches, departments, designations and employee groups each chosen
' user may access, with one checkbox grid per list. The constructor stores the mode, a user id and
' the database type. Load turns the mode into the blnNew and blnEdit flags and calls Fill_AllGrid,
' which loads the full lists for a new entry or the user's stored rows for modify and view. Save
' checks new entries with Validation, then AddUserPermission turns every checked user and every
' checked list row into a tagged row and bulk-inserts them, after removing the old rows when
' editing. The search boxes, select-all boxes and cell-enter handlers share strFieldNm and the
' Dt_Search copies to filter the grids.
Imports BCLWorkforce
Imports System.Text

Public Class frm_UserPemission
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load sets blnNew and blnEdit together, and they decide which query Fill_AllGrid runs and
    ''' which branch btn_Save_Click takes. View mode sets blnEdit as well, so it loads the same
    ''' stored rows as modify.
    ''' </summary>
    Private blnNew, blnEdit As Boolean
    Private strMode As String
    Private _strType As String
    Private strUserName As String
    ''' <summary>
    ''' strFieldNm holds the column name of the last cell entered in any of the six grids, and every
    ''' search box filters on it. strDbType is passed to each data call and chooses the Oracle
    ''' numbering and the table name used for the insert.
    ''' </summary>
    Private strFieldNm, strDbType As String
    ''' <summary>
    ''' Validation rebuilds this on each run, appending each checked user id followed by a comma.
    ''' Only its length is tested, to detect that no user was checked.
    ''' </summary>
    Private strBuildEmp As New StringBuilder
    ''' <summary>
    ''' While blnLoad is True, the select-all and cell-enter handlers return at once without
    ''' touching the grids or strFieldNm.
    ''' </summary>
    Private blnLoad, blnAllChecked As Boolean
    Private _frmHeadder As String
    Dim df As New MyProgress
    ''' <summary>
    ''' These loop counters and scratch values are shared by several methods. intRec holds a
    ''' checkbox value inside the loops and the inserted-row count after the bulk insert.
    ''' </summary>
    Private intRowCheck, intRow, intRec As Integer
    ''' <summary>
    ''' intUserId is the id of the checked user being expanded in AddUserPermission, and it is
    ''' written into every row built for that user.
    ''' </summary>
    Dim int_UserRow, intUserId As Integer
    ''' <summary>
    ''' int_UserId starts as the id passed to the constructor and drives the modify and view queries
    ''' and the delete done when editing. Validation overwrites it with each checked user's id in
    ''' turn.
    ''' </summary>
    Dim int_masterid, int_UserId As Integer
    ''' <summary>
    ''' Fill_AllGrid binds each Dt_ table to its grid. Validation later reads the checked state back
    ''' through each table's chk column instead of through the grid.
    ''' </summary>
    Dim Dt_Company As New DataTable
    Dim Dt_Branch As New DataTable
    Dim Dt_Department As New DataTable
    Dim Dt_Designation As New DataTable
    Dim Dt_SelectedMaster As New DataTable
    Dim Dt_Grade As New DataTable
    Dim Dt_EmpList As New DataTable
    Dim Dt_ShiftGroup As New DataTable
    Dim Dt_ShiftMst As New DataTable
    Dim Dt_CompImage As New DataTable
    Dim Dt_Device As New DataTable
    Dim Dt_PrintOption As New DataTable
    Dim Dt_EmpGroup As New DataTable
    Dim Dt_User As New DataTable
    ''' <summary>
    ''' Each Dt_Search table is a copy taken right after loading. It is passed with the live table
    ''' to the search routine on every keystroke in the matching search box.
    ''' </summary>
    Dim Dt_SearchCompany As New DataTable
    Dim Dt_SearchBranch As New DataTable
    Dim Dt_SearchDepartment As New DataTable
    Dim Dt_SearchDesignation As New DataTable
    Dim Dt_SearchGrade As New DataTable
    Dim Dt_SearchEmpgroup As New DataTable
    Dim Dt_SearchUser As New DataTable
    Dim Dt_SearchEmpList As New DataTable
    Dim Dt_SearchShiftGroup As New DataTable
    Dim Dt_SearchShiftMst As New DataTable

    ''' <summary>
    ''' Load needs _strType, which only the parameterised constructor sets, and ToUpper makes the
    ''' comparison ignore case. An unrecognised type leaves both flags False, so no list is fetched
    ''' and Save takes neither branch.
    ''' </summary>
    Private Sub frm_UserPemission_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Text = _frmHeadder
            ModTheme.Apply_theme(Me, ModTheme.gHeadColor, ModTheme.gBodyColor, ModTheme.gGridColor, ModTheme.GridFontColor, ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)

            If _strType.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False
                ' Clear_Control runs after the grids are filled, so a new entry starts from
                ' whatever state that routine leaves the controls in.
                Fill_AllGrid()
                ModGeneral.Clear_Control(Me)
            ElseIf _strType.ToUpper = "MODIFY" Then
                blnNew = False
                blnEdit = True
                Fill_AllGrid()
            ElseIf _strType.ToUpper = "VIEW" Then
                blnEdit = True
                blnNew = False
                Fill_AllGrid()
                ' View mode loads the same stored rows as modify and then locks the grids and the
                ' select-all boxes. Disabling Save as well keeps btn_Save_Click from ever running
                ' in this mode.
                Enable_False(Me)
                btn_Save.Enabled = False
            End If

            ' These handlers are attached only after loading finishes. The Resize handler
            ' invalidates the form so the border is redrawn at the new size instead of leaving old
            ' edges behind.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Draws a one-pixel blue border round the form. Subtracting one from the width and height
    ''' keeps the right and bottom edges inside the form; a 400 by 300 form gets a rectangle whose
    ''' last pixels are at x 399 and y 299.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim objControl As Control
        objControl = DirectCast(sender, Control)
        ' Checking the sender's name limits the border to paints raised for this form itself.
        If objControl.Name = Me.Name Then
            Dim aGraphics As Graphics = e.Graphics
            Dim aPen As Pen = Pens.Blue
            Dim aRectangle As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            aGraphics.DrawRectangle(aPen, aRectangle)

        End If
        GC.Collect()
    End Sub

    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Stores the call settings before InitializeComponent runs. Load later reads _strType and
    ''' _frmHeadder, and Fill_AllGrid reads int_UserId and strDbType. strDatabaseType defaults to
    ''' "SQL", and only "SQL" and "ORACLE" get special handling in AddUserPermission, compared after
    ''' Trim and ToUpper.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal strType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strDatabaseType As String = "SQL")

        strMode = CallType
        _strType = strType
        _frmHeadder = frmHeaderName
        int_UserId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strDbType = strDatabaseType

        Me.InitializeComponent()
    End Sub
    ''' <summary>
    ''' These Win32 imports and the two constants let pnl_Header_MouseDown drag the form by its
    ''' header panel.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' Closes the form, as the save paths do.
    ''' </summary>
    Private Sub btn_Exit_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            Me.Close()
            Me.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Loads and binds six grids in order: company, branch, department, designation, category and
    ''' user. Each section has its own Try, so a failure shows a message and the next section still
    ''' loads. New mode reads full lists through GetMaster, one list name per section. Edit and view
    ''' call the USERPERMISSION stored procedure with the section name and int_UserId, pass today's
    ''' date as both dates, and read the table "Attendance_info".
    ''' </summary>
    Private Sub Fill_AllGrid()
        Try
            If blnNew = True Then

                Using Obj As New BCLCommonMaster(G_ConString, "SELECT_COMPANY", strDbType, 1)
                    Dt_Company = Obj.GetMaster(0, strDbType).Tables("Master_info")
                End Using
            ElseIf blnEdit Then
                Using Obj As New BCLCommonMaster(G_ConString, "USERPERMISSION", strDbType, 1)
                    Dt_Company = Obj.Execute_StoredProcedure("COMPANY", DateTime.Now.Date, DateTime.Now.Date, int_UserId, strDbType, 0, "").Tables("Attendance_info")

                End Using
            End If
            ' Clearing DataSource before assigning the new table makes the grid drop the old
            ' binding and rebuild its columns from the table.
            dgv_Company.DataSource = Nothing
            dgv_Company.DataSource = Dt_Company
            ' The chk checkbox column is the one the select-all handlers write and that Validation
            ' and AddUserPermission read. Its values are handled as 1 for checked and 0 for
            ' unchecked.
            dgv_Company.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Company.CreateTextBox("company_nm", "Company Name", 100, True, True)
            dgv_Company.CreateTextBox("id", "id", 0, True, False)
            dgv_Company.Columns("company_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Company.MultiSelect = False
            dgv_Company.AllowUserToResizeRows = False
            dgv_Company.ColumnHeadersHeight = 24

            ' The copy is taken after loading, so the search snapshot holds the same rows the grid
            ' was first bound to.
            Dt_SearchCompany = Dt_Company.Copy

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
        Try
            If blnNew = True Then


                Using Obj As New BCLCommonMaster(G_ConString, "SELECT_BRANCH", strDbType, 1)

                    Dt_Branch = Obj.GetMaster(0, strDbType).Tables("Master_info")
                End Using
            ElseIf blnEdit Then

                Using Obj As New BCLCommonMaster(G_ConString, "USERPERMISSION", strDbType, 1)

                    Dt_Branch = Obj.Execute_StoredProcedure("BRANCH", DateTime.Now.Date, DateTime.Now.Date, int_UserId, strDbType, 0, "").Tables("Attendance_info")
                End Using
            End If
            dgv_Branch.DataSource = Nothing
            dgv_Branch.DataSource = Dt_Branch
            dgv_Branch.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Branch.CreateTextBox("name", "Branch Name", 100, True, True)
            dgv_Branch.CreateTextBox("id", "id", 0, True, False)
            dgv_Branch.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Branch.MultiSelect = False
            dgv_Branch.AllowUserToResizeRows = False
            dgv_Branch.ColumnHeadersHeight = 24
            Dt_SearchBranch = Dt_Branch.Copy

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
        Try
            If blnNew = True Then


                Using Obj As New BCLCommonMaster(G_ConString, "SELECT_DEPARTMENT", strDbType, 1)

                    Dt_Department = Obj.GetMaster(0, strDbType).Tables("Master_info")
                End Using
            ElseIf blnEdit Then

                Using Obj As New BCLCommonMaster(G_ConString, "USERPERMISSION", strDbType, 1)

                    Dt_Department = Obj.Execute_StoredProcedure("DEPARTMENT", DateTime.Now.Date, DateTime.Now.Date, int_UserId, strDbType, 0, "").Tables("Attendance_info")
                End Using
            End If

            dgv_Department.DataSource = Nothing
            dgv_Department.DataSource = Dt_Department
            dgv_Department.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Department.CreateTextBox("name", "Department Name", 100, True, True)
            dgv_Department.CreateTextBox("id", "id", 0, True, False)
            dgv_Department.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Department.AllowUserToAddRows = False
            dgv_Department.MultiSelect = False
            dgv_Department.AllowUserToResizeRows = False
            dgv_Department.ColumnHeadersHeight = 24
            Dt_SearchDepartment = Dt_Department.Copy

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Try
            If blnNew = True Then


                Using Obj As New BCLCommonMaster(G_ConString, "SELECT_DESIGNATION", strDbType, 1)
                    Dt_Designation = Obj.GetMaster(0, strDbType).Tables("Master_info")

                End Using
            ElseIf blnEdit Then

                Using Obj As New BCLCommonMaster(G_ConString, "USERPERMISSION", strDbType, 1)
                    Dt_Designation = Obj.Execute_StoredProcedure("DESIGNATION", DateTime.Now.Date, DateTime.Now.Date, int_UserId, strDbType, 0, "").Tables("Attendance_info")

                End Using
            End If
            dgv_Designation.DataSource = Nothing
            dgv_Designation.DataSource = Dt_Designation
            dgv_Designation.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Designation.CreateTextBox("name", "Designation Name", 100, True, True)
            dgv_Designation.CreateTextBox("id", "id", 0, True, False)
            dgv_Designation.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Designation.AllowUserToAddRows = False
            dgv_Designation.MultiSelect = False
            dgv_Designation.AllowUserToResizeRows = False
            dgv_Designation.ColumnHeadersHeight = 24
            Dt_SearchDesignation = Dt_Designation.Copy

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Try
            If blnNew = True Then


                ' The category grid gets its rows from the SELECT_CATEGORY list and keeps them in
                ' Dt_EmpGroup. AddUserPermission saves them under the tag "CATEGORY", and
                ' Validation reports a missing choice as "EmpGroup".
                Using Obj As New BCLCommonMaster(G_ConString, "SELECT_CATEGORY", strDbType, 1)

                    Dt_EmpGroup = Obj.GetMaster(0, strDbType).Tables("Master_info")
                End Using
            ElseIf blnEdit Then

                Using Obj As New BCLCommonMaster(G_ConString, "USERPERMISSION", strDbType, 1)

                    Dt_EmpGroup = Obj.Execute_StoredProcedure("CATEGORY", DateTime.Now.Date, DateTime.Now.Date, int_UserId, strDbType, 0, "").Tables("Attendance_info")
                End Using
            End If
            dgv_Category.DataSource = Nothing
            dgv_Category.DataSource = Dt_EmpGroup
            dgv_Category.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Category.CreateTextBox("name", "EmpGroup Name", 100, True, True)
            dgv_Category.CreateTextBox("id", "id", 0, True, False)
            dgv_Category.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Category.AllowUserToAddRows = False
            dgv_Category.MultiSelect = False
            dgv_Category.AllowUserToResizeRows = False
            dgv_Category.ColumnHeadersHeight = 24
            Dt_SearchEmpgroup = Dt_EmpGroup.Copy


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Try
            If blnNew = True Then


                ' The user grid lists the users who receive the permissions. Every checked user
                ' later gets the full set of checked rows from the other five grids.
                Using Obj As New BCLCommonMaster(G_ConString, "SELECT_USER", strDbType, 1)
                    Dt_User = Obj.GetMaster(0, strDbType).Tables("Master_info")

                End Using
            ElseIf blnEdit Then

                Using Obj As New BCLCommonMaster(G_ConString, "USERPERMISSION", strDbType, 1)
                    Dt_User = Obj.Execute_StoredProcedure("USER", DateTime.Now.Date, DateTime.Now.Date, int_UserId, strDbType, 0, "").Tables("Attendance_info")

                End Using
            End If
            dgv_user.DataSource = Nothing
            dgv_user.DataSource = Dt_User
            dgv_user.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_user.CreateTextBox("name", "User Name", 100, True, True)
            dgv_user.CreateTextBox("id", "id", 0, True, False)
            dgv_user.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_user.AllowUserToAddRows = False
            dgv_user.MultiSelect = False
            dgv_user.AllowUserToResizeRows = False
            dgv_user.ColumnHeadersHeight = 24
            Dt_SearchUser = Dt_User.Copy

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub



    ''' <summary>
    ''' Sets chk to 1 or 0 on every department row to match the select-all box. The loop walks the
    ''' grid's Rows rather than Dt_Department, so it changes the rows the grid holds at that moment.
    ''' </summary>
    Private Sub chk_AllDept_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllDept.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If chk_AllDept.Checked = True Then
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1

                    dgv_Department.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1

                    dgv_Department.Item("chk", intRowCheck).Value = 0
                Next

            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub



    ''' <summary>
    ''' Same as the department handler, applied to the company grid's chk column.
    ''' </summary>
    Private Sub chk_AllComp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllComp.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If chk_AllComp.Checked = True Then
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1

                    dgv_Company.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1

                    dgv_Company.Item("chk", intRowCheck).Value = 0
                Next

            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Same select-all pattern, applied to the branch grid.
    ''' </summary>
    Private Sub chk_AllBranch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllBranch.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If chk_AllBranch.Checked = True Then
                For intRowCheck = 0 To dgv_Branch.Rows.Count - 1
                    dgv_Branch.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Branch.Rows.Count - 1
                    dgv_Branch.Item("chk", intRowCheck).Value = 0
                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same select-all pattern, applied to the user grid. Checking all users means every user
    ''' receives the chosen permissions on save.
    ''' </summary>
    Private Sub chk_allUser_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_allUser.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If

            If chk_allUser.Checked = True Then
                For intRowCheck = 0 To dgv_user.Rows.Count - 1
                    dgv_user.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_user.Rows.Count - 1
                    dgv_user.Item("chk", intRowCheck).Value = 0
                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Same select-all pattern, applied to the designation grid.
    ''' </summary>
    Private Sub chk_AllDesig_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllDesig.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If chk_AllDesig.Checked = True Then
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation.Item("chk", intRowCheck).Value = 0
                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same select-all pattern, applied to the category grid, which is bound to Dt_EmpGroup.
    ''' </summary>
    Private Sub chk_AllCategory_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllCategory.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If chk_AllCategory.Checked = True Then
                For intRowCheck = 0 To dgv_Category.Rows.Count - 1

                    dgv_Category.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Category.Rows.Count - 1

                    dgv_Category.Item("chk", intRowCheck).Value = 0
                Next

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the save path from the mode flags set in Load. The form closes only when
    ''' AddUserPermission returns True. A declined prompt or a failed insert returns with the grids
    ''' and their checkboxes unchanged.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If blnNew = True Then
                If Validation() = False Then
                    Exit Sub
                End If

                If MessageBox.Show("Do You Wish To Save, User Permission Master", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If AddUserPermission() Then
                        MessageBox.Show("User Permission Master Successfully Saved", "Confirmation ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        ' The form closes only after a successful save. On failure
                        ' it stays open with the selections intact.
                        Me.Close()
                        Me.Dispose()
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            ElseIf blnEdit Then
                If MessageBox.Show("Do You Wish To Update, User Permission Master ", "Please Comfirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' Validation is not run on this path.
                    If AddUserPermission() Then
                        MessageBox.Show("User Permission Updated Successfully", "Confirmation ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                        Me.Close()
                        Me.Dispose()
                    Else
                        ' The "Insert Data Failed" box that AddUserPermission shows when the
                        ' insert count is zero comes first. This box then follows it on the edit
                        ' path.
                        MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Builds one row for each pair of a checked user and a checked row in any of the five list
    ''' grids. For example, 2 users with 3 companies, 1 branch, 2 departments, 1 designation and 1
    ''' category checked give 8 rows per user, 16 in all. Returns True only when the bulk insert
    ''' reports a positive count.
    ''' </summary>
    Function AddUserPermission() As Boolean


        ' The four columns match what the bulk insert writes to user_app_permission. sno stays
        ' DBNull unless the database type is ORACLE.
        Dim dt As New DataTable
        With dt
            .Columns.Add("sno", GetType(Integer))
            .Columns.Add("userid", GetType(Integer))
            .Columns.Add("master_id", GetType(Integer))
            .Columns.Add("tag", GetType(String))

        End With
        For int_UserRow = 0 To dgv_user.Rows.Count - 1
            ' IIf maps a DBNull checkbox, one never set, to 0, so that row is skipped along with
            ' unchecked ones. IIf evaluates both of its branches before choosing.
            intRec = IIf(IsDBNull(dgv_user.Item("chk", int_UserRow).Value), 0, dgv_user.Item("chk", int_UserRow).Value)
            If intRec = 0 Then
                Continue For
            End If
            If dgv_user.Item("chk", int_UserRow).Value = 1 Then
                ' intUserId keeps this value for every company, branch, department, designation
                ' and category row built in this pass of the user loop.
                intUserId = dgv_user.Item("id", int_UserRow).Value
            End If
            ' Adds one COMPANY row for each checked company. The branch, department, designation
            ' and category loops below follow the same pattern with their own tags.
            For intRow = 0 To dgv_Company.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value), 0, dgv_Company.Item("chk", intRow).Value)
                If intRec = 0 Then
                    Continue For
                End If
                If dgv_Company.Item("chk", intRow).Value = 1 Then
                    int_masterid = dgv_Company.Item("id", intRow).Value
                    Dim dr As DataRow = dt.NewRow
                    dr("userid") = intUserId
                    dr("master_id") = int_masterid
                    dr("tag") = "COMPANY"
                    dt.Rows.Add(dr)
                End If

            Next
            For intRow = 0 To dgv_Branch.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Branch.Item("chk", intRow).Value), 0, dgv_Branch.Item("chk", intRow).Value)
                If intRec = 0 Then
                    Continue For
                End If
                If dgv_Branch.Item("chk", intRow).Value = 1 Then
                    int_masterid = dgv_Branch.Item("id", intRow).Value
                    Dim dr As DataRow = dt.NewRow
                    dr("userid") = intUserId
                    dr("master_id") = int_masterid
                    dr("tag") = "BRANCH"
                    dt.Rows.Add(dr)
                End If

            Next
            For intRow = 0 To dgv_Department.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value), 0, dgv_Department.Item("chk", intRow).Value)
                If intRec = 0 Then
                    Continue For
                End If
                If dgv_Department.Item("chk", intRow).Value = 1 Then
                    int_masterid = dgv_Department.Item("id", intRow).Value
                    Dim dr As DataRow = dt.NewRow
                    dr("userid") = intUserId
                    dr("master_id") = int_masterid
                    dr("tag") = "DEPARTMENT"
                    dt.Rows.Add(dr)
                End If

            Next
            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value), 0, dgv_Designation.Item("chk", intRow).Value)
                If intRec = 0 Then
                    Continue For
                End If
                If dgv_Designation.Item("chk", intRow).Value = 1 Then
                    int_masterid = dgv_Designation.Item("id", intRow).Value
                    Dim dr As DataRow = dt.NewRow
                    dr("userid") = intUserId
                    dr("master_id") = int_masterid
                    dr("tag") = "DESIGNATION"
                    dt.Rows.Add(dr)
                End If
            Next

            For intRow = 0 To dgv_Category.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Category.Item("chk", intRow).Value), 0, dgv_Category.Item("chk", intRow).Value)
                If intRec = 0 Then
                    Continue For
                End If
                If dgv_Category.Item("chk", intRow).Value = 1 Then
                    int_masterid = dgv_Category.Item("id", intRow).Value
                    Dim dr As DataRow = dt.NewRow
                    dr("userid") = intUserId
                    dr("master_id") = int_masterid
                    dr("tag") = "CATEGORY"
                    dt.Rows.Add(dr)
                End If

            Next

        Next


        ' Exit Function leaves the Boolean result at its default of False, so btn_Save_Click keeps
        ' the form open after this message.
        If dt.Rows.Count = 0 Then
            MessageBox.Show("No Record selected", "Please select appropriate data", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Function
        End If
        If blnEdit Then
            Using Obj As New BCLCommonMaster(G_ConString, "USERPERMISSION", strDbType, 1)
                ' Edit mode removes every stored permission row for int_UserId once there are
                ' rows to insert, so the saved set replaces the old one instead of adding to it.
                Obj.DeleteMaster(int_UserId.ToString, DateTime.MinValue, 0, strDbType)
            End Using
        End If

        ' Oracle gets explicit sno values counting up from the value GETMAXSNO returns. If it
        ' returns 41 and there are 3 rows, they get 41, 42 and 43.
        If strDbType.Trim.ToUpper = "ORACLE" Then

            Dim maxsno As Integer = GETMAXSNO()
            For intRow = 0 To dt.Rows.Count - 1
                dt.Rows(intRow).Item("sno") = maxsno
                maxsno = maxsno + 1
            Next
        End If
        ' The SQL path writes to the dbo-qualified table name, and any other database type uses
        ' the bare name.
        Using objData As New BCLDevice(G_ConString, 0, strDbType)
            If strDbType.Trim.ToUpper = "SQL" Then
                intRec = objData.BulkRecordInsert(dt, "dbo.user_app_permission", strDbType)
            Else
                intRec = objData.BulkRecordInsert(dt, "user_app_permission", strDbType)
            End If
            ' Any positive count returned by the insert is treated as success.
            If intRec > 0 Then
                Return True
            Else
                MessageBox.Show("Insert Data Failed", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        End Using

    End Function

    ''' <summary>
    ''' Asks the USERPERMISSION master for the value GetMaxMasterID returns. If that call throws,
    ''' the message is shown and the function ends without a Return, which in Visual Basic yields 0.
    ''' </summary>
    Function GETMAXSNO() As Integer
        Using Obj As New BCLCommonMaster(G_ConString, "USERPERMISSION", strDbType, 1)
            Try
                Return Obj.GetMaxMasterID(strDbType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Walks the checked users and stops at the first one for whom IsAlreadyExistName is True. It
    ''' then requires at least one checked row in each of the five list tables. An exception shows
    ''' its message and ends the function without a Return, giving False.
    ''' </summary>
    Public Function Validation() As Boolean
        Try
            strBuildEmp = New StringBuilder
            For intRow = 0 To dgv_user.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_user.Item("chk", intRow).Value), 0, dgv_user.Item("chk", intRow).Value)
                If intRec = 0 Then
                    Continue For
                End If
                If dgv_user.Item("chk", intRow).Value = 1 Then
                    ' int_UserId must be set before IsAlreadyExistName runs, because that check
                    ' reads the field and not a parameter.
                    int_UserId = dgv_user.Item("id", intRow).Value
                    strUserName = dgv_user.Item("name", intRow).Value
                    If IsAlreadyExistName() Then

                        MessageBox.Show("permission for " & strUserName.ToUpper & " already Exist", "", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        Me.dgv_user.Focus()
                        Return False
                    End If
                    strBuildEmp.Append(int_UserId & ",")
                End If

            Next
            ' The builder is still empty only when no user row had chk equal to 1.
            If strBuildEmp.Length = 0 Then
                MessageBox.Show("Sorry... No User Selected...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            Dim tempRec As Integer
            ' Compute sums chk over the rows whose chk is 1, which equals the number of checked
            ' rows; 3 checked companies give 3. With none checked the sum is DBNull, which IIf
            ' maps to 0.
            tempRec = IIf(IsDBNull(Dt_Company.Compute("sum(chk)", "chk=1")), 0, Dt_Company.Compute("sum(chk)", "chk=1"))
            If tempRec = 0 Then
                MessageBox.Show("Sorry... No Company Selected...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            tempRec = 0
            tempRec = IIf(IsDBNull(Dt_Branch.Compute("sum(chk)", "chk=1")), 0, Dt_Branch.Compute("sum(chk)", "chk=1"))
            If tempRec = 0 Then
                MessageBox.Show("Sorry... No Branch Selected...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            tempRec = 0
            tempRec = IIf(IsDBNull(Dt_Department.Compute("sum(chk)", "chk=1")), 0, Dt_Department.Compute("sum(chk)", "chk=1"))
            If tempRec = 0 Then
                MessageBox.Show("Sorry... No Department Selected...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            tempRec = 0
            tempRec = IIf(IsDBNull(Dt_Designation.Compute("sum(chk)", "chk=1")), 0, Dt_Designation.Compute("sum(chk)", "chk=1"))
            If tempRec = 0 Then
                MessageBox.Show("Sorry... No Designation Selected...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            tempRec = 0
            tempRec = IIf(IsDBNull(Dt_EmpGroup.Compute("sum(chk)", "chk=1")), 0, Dt_EmpGroup.Compute("sum(chk)", "chk=1"))
            If tempRec = 0 Then
                MessageBox.Show("Sorry... No EmpGroup Selected...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            Return True

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Function

    ''' <summary>
    ''' Asks the USERPERMISSION master whether int_UserId already has entries. It passes the id as a
    ''' string with an empty name, zero and DateTime.MinValue, so callers must set int_UserId first.
    ''' </summary>
    Public Function IsAlreadyExistName() As Boolean

        Using Obj As New BCLCommonMaster(G_ConString, "USERPERMISSION", strDbType, 1)
            Return Obj.IsAlreadyMasterName("", int_UserId.ToString, 0, strDbType, DateTime.MinValue)

        End Using
    End Function


    ''' <summary>
    ''' Disables the six grids and six select-all boxes so that view mode cannot change any
    ''' checkbox. The search boxes and clear buttons stay enabled.
    ''' </summary>
    Sub Enable_False(ByVal frm As Form)
        dgv_Branch.Enabled = False
        dgv_Category.Enabled = False
        dgv_Company.Enabled = False
        dgv_Department.Enabled = False
        dgv_Designation.Enabled = False
        dgv_user.Enabled = False
        chk_AllBranch.Enabled = False
        chk_AllCategory.Enabled = False
        chk_AllComp.Enabled = False
        chk_AllDept.Enabled = False
        chk_AllDesig.Enabled = False
        chk_allUser.Enabled = False
    End Sub

    ''' <summary>
    ''' Emptying the box raises its TextChanged event, which runs the user search again with empty
    ''' text.
    ''' </summary>
    Private Sub btn_clearUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_clearUser.Click
        txt_searchUser.Text = String.Empty
    End Sub

    Private Sub btn_ClearComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearComp.Click
        txt_SearchComp.Text = String.Empty
    End Sub

    Private Sub btn_ClearBranch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearBranch.Click
        txt_SearchBranch.Text = String.Empty
    End Sub

    Private Sub btn_ClarDept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClarDept.Click
        txt_SearchDept.Text = String.Empty
    End Sub

    Private Sub btn_ClearDesig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearDesig.Click
        txt_SearchDesig.Text = String.Empty
    End Sub

    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        txt_CategorySearch.Text = String.Empty
    End Sub

    ''' <summary>
    ''' A search here filters on the company grid's current column.
    ''' </summary>
    Private Sub txt_SearchComp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchComp.TextChanged
        Try
            ' The search uses strFieldNm, so it filters on whichever column was last entered in
            ' any grid, not only in the company grid.
            ModGeneral.Search_Master_TextChanged(Dt_Company, dgv_Company, strFieldNm, txt_SearchComp, Dt_SearchCompany)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub txt_searchUser_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_searchUser.TextChanged
        Try
            ModGeneral.Search_Master_TextChanged(Dt_User, dgv_user, strFieldNm, txt_searchUser, Dt_SearchUser)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txt_SearchBranch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchBranch.TextChanged
        Try
            ModGeneral.Search_Master_TextChanged(Dt_Branch, dgv_Branch, strFieldNm, txt_SearchBranch, Dt_SearchBranch)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txt_SearchDept_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchDept.TextChanged
        Try
            ModGeneral.Search_Master_TextChanged(Dt_Department, dgv_Department, strFieldNm, txt_SearchDept, Dt_SearchDepartment)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txt_SearchDesig_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchDesig.TextChanged
        Try
            ModGeneral.Search_Master_TextChanged(Dt_Designation, dgv_Designation, strFieldNm, txt_SearchDesig, Dt_SearchDesignation)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txt_CategorySearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_CategorySearch.TextChanged
        Try
            ModGeneral.Search_Master_TextChanged(Dt_EmpGroup, dgv_Category, strFieldNm, txt_CategorySearch, Dt_SearchEmpgroup)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub



    ''' <summary>
    ''' Releasing the mouse capture and sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat
    ''' the press as a press on a title bar. Dragging the header panel therefore moves the form.
    ''' </summary>
    Private Sub pnl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub dgv_user_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_user.CellEnter
        Try
            If blnLoad Then Exit Sub
            ' Records the entered column and names it in this tab's label.
            strFieldNm = dgv_user.Columns(e.ColumnIndex).Name
            Lbl_SearchUser.Text = "Search " & dgv_user.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' strFieldNm is shared by all six grids. Entering a company cell and then typing in the user
    ''' search box filters the user grid by the company column's name.
    ''' </summary>
    Private Sub dgv_Company_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Company.Columns(e.ColumnIndex).Name
            Lbl_SearchComp.Text = "Search " & dgv_Company.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the shared search column from the entered branch cell and names that column in the
    ''' branch tab's label.
    ''' </summary>
    Private Sub dgv_Branch_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Branch.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Branch.Columns(e.ColumnIndex).Name
            Lbl_SearchBranch.Text = "Search " & dgv_Branch.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the shared search column from the entered department cell and names it in the
    ''' department tab's label.
    ''' </summary>
    Private Sub dgv_Department_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Department.Columns(e.ColumnIndex).Name
            Lbl_SearchDept.Text = "Search " & dgv_Department.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the shared search column from the entered designation cell and names it in the
    ''' designation tab's label.
    ''' </summary>
    Private Sub dgv_Designation_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellEnter

        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Designation.Columns(e.ColumnIndex).Name
            Lbl_SearchDesig.Text = "Search " & dgv_Designation.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the shared search column from the entered category cell and names it in lbl_Search, the
    ''' category tab's label.
    ''' </summary>
    Private Sub dgv_Category_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Category.CellEnter


        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Category.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search " & dgv_Category.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Passes the typed character and this tab's search box to Data_Grid_KeyPress, so typing while
    ''' the user grid has focus goes to the user search.
    ''' </summary>
    Private Sub dgv_user_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_user.KeyPress
        Try
            ModGeneral.Data_Grid_KeyPress(txt_searchUser, e.KeyChar)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the typed character to the company search box in the same way.
    ''' </summary>
    Private Sub dgv_Company_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Company.KeyPress

        Try
            ModGeneral.Data_Grid_KeyPress(txt_SearchComp, e.KeyChar)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_Branch_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Branch.KeyPress
        Try
            ModGeneral.Data_Grid_KeyPress(txt_SearchBranch, e.KeyChar)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_Department_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Department.KeyPress
        Try
            ModGeneral.Data_Grid_KeyPress(txt_SearchDept, e.KeyChar)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_Designation_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Designation.KeyPress
        Try
            ModGeneral.Data_Grid_KeyPress(txt_SearchDesig, e.KeyChar)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_Category_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Category.KeyPress
        Try
            ModGeneral.Data_Grid_KeyPress(txt_CategorySearch, e.KeyChar)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


End Class
