' Lets the user view and change which employees are assigned to a roster. Shift groups and their
' rosters for m_Variable.dt_CurrentMonth fill two combos, and Fill_Grid loads the chosen roster's
' employees into dt_Employees and dgv_EmployeeDetails. In view mode (DefaultView) the grid lists
' employees already in the roster; in assign mode (NewClick) it lists those not in it. Ticks in
' dgv_Type and the search box narrow the list through the DefaultView row filter of dt_Employees.
' Save and Delete gather the ticked employee ids and pass them, with the roster id, to
' BCLCommonMaster, then return the form to view mode.
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Data.Common
Imports BCLWorkforce

Public Class frm_RosterAssign
    Dim dt_FillterBy As DataTable
    Dim dt_Type As DataTable
    Dim dt_ShiftGroup As DataTable
    Dim dt_Shift As DataTable
    ''' <summary>
    ''' Backs dgv_EmployeeDetails; its DefaultView carries both the type filter and the search
    ''' filter, and Save and Delete read the ticks from its chk column.
    ''' </summary>
    Dim dt_Employees As DataTable
    ''' <summary>
    ''' Set from the selected shift group and passed to the roster lookup whenever the group
    ''' changes.
    ''' </summary>
    Dim iShiftGroupID As Integer = -1
    Dim iShiftID As Integer = -1
    Dim IntRec As Integer
    Dim intMaster_Id As Integer
    ''' <summary>
    ''' Holds the ticked dgv_Type ids as "id," pieces; the trailing comma is cut off before use.
    ''' </summary>
    Dim strFillter As StringBuilder
    ''' <summary>
    ''' Name of the last entered grid column, used as the data column in the search filter, so grid
    ''' column names must match dt_Employees column names.
    ''' </summary>
    Dim strFieldNm As String
    ''' <summary>
    ''' Column the search cursor returns to after filtering; 0 is the checkbox column and stops the
    ''' search.
    ''' </summary>
    Dim vCurCelId As Integer = 1
    ''' <summary>
    ''' True while grids are rebuilt so CellEnter ignores the cell moves caused by rebinding.
    ''' </summary>
    Dim blnLoad As Boolean
    ''' <summary>
    ''' False lists employees already in the roster (view mode); True lists employees not in it
    ''' (assign mode).
    ''' </summary>
    Dim IsShowAllEmployee As Boolean = False
    ''' <summary>
    ''' True in view mode, where every listed employee starts ticked and the type ticks are
    ''' read-only.
    ''' </summary>
    Dim IsCheckEmployees As Boolean = False
    ''' <summary>
    ''' Set once in the constructor and passed to every BCLCommonMaster call and constructor.
    ''' </summary>
    Dim strDatabaseType As String
    ''' <summary>
    ''' Toggles the row_num sort direction on each Emp Code header click.
    ''' </summary>
    Dim blnSort As Boolean = False

    ''' <summary>
    ''' ReleaseCapture plus WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat a press on the
    ''' header panel as a press on the title bar, so the user can drag the form.
    ''' </summary>
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' Runs the setup in order: theme, view-mode layout, combos, then the employee grid, which
    ''' needs a selected roster to parse its id.
    ''' </summary>
    Private Sub frmRoster_Master_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            blnLoad = True
            Call Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            Call DefaultView()
            Call Fill_Combo()
            ' An empty roster combo means no shift group or no roster was found; returning here
            ' skips the rest, so blnLoad stays True and the border and resize handlers are not
            ' attached.
            If ddl_Shift.Items.Count = 0 Then
                MessageBox.Show("Sorry..Roster Not Found", GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If
            Call Fill_Grid()
            blnLoad = False
            ' The form draws its own blue border, and each resize repaints the whole form so the
            ' border follows the new size.
            AddHandler Me.Paint, AddressOf Me.BorderPaint
            AddHandler Me.Resize, AddressOf Me.Invalidate
            ddl_FillterBy.DropDownStyle = CustomComboBox.CustomDropDownStyle.CustomDropDownListStyle
            ddl_ShiftGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.CustomDropDownListStyle
            ddl_Shift.DropDownStyle = CustomComboBox.CustomDropDownStyle.CustomDropDownListStyle
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ' Set Default View For Form
    Private Sub DefaultView()
        ' Puts the form in view mode: both combos are enabled, filter controls are hidden, and
        ' Save and Cancel are swapped out for New and Delete. Fill_Grid must follow to load the
        ' roster's current employees.
        Try
            btnNew.Enabled = True
            btnNew.Visible = True
            btn_Save.Visible = False
            btnCancel.Visible = False
            btnDelete.Enabled = True
            btnDelete.Visible = True
            btn_Exit.Enabled = True
            lblFilterBy.Visible = False
            lblShiftGroup.Visible = True
            ddl_FillterBy.Visible = False
            ddl_ShiftGroup.Visible = True
            dgv_Type.Visible = False
            chkAll.Visible = False
            lblShiftGroup.Location = New Point(5, 11)
            ddl_ShiftGroup.Location = New Point(80, 10)
            ddl_ShiftGroup.Size = New Point(230, 23)
            lblRoster.Location = New Point(320, 12)
            ddl_Shift.Location = New Point(365, 10)
            ddl_Shift.Size = New Size(400, 21)
            btnNew.Location = New Point(585, 1)
            GroupBox1.Size = New Size(767, 38)
            dgv_EmployeeDetails.Size = New Size(766, 420)
            dgv_EmployeeDetails.Location = New Point(1, 73)
            chkEmployees.Location = New Point(12, 76)
            btnDelete.Location = New Point(493, 1)
            ' Makes the next Fill_Grid load the employees already in the roster.
            IsShowAllEmployee = False
            ddl_Shift.Enabled = True
            ddl_ShiftGroup.Enabled = True

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Switches to assign mode: the filter combo and dgv_Type appear, the group box grows to hold
    ''' them, and the grid moves down and shrinks to fit.
    ''' </summary>
    Private Sub NewClick()
        Try


            btnNew.Visible = False
            btn_Save.Enabled = True
            btn_Save.Visible = True
            btnCancel.Visible = True
            btnCancel.Enabled = True
            btnDelete.Visible = False
            btn_Exit.Enabled = True
            lblFilterBy.Visible = True
            lblShiftGroup.Visible = True
            ddl_FillterBy.Visible = True
            ddl_ShiftGroup.Visible = True
            dgv_Type.Visible = True
            lblShiftGroup.Location = New Point(14, 45)
            ddl_ShiftGroup.Location = New Point(88, 41)
            ddl_ShiftGroup.Size = New Point(264, 23)
            ddl_Shift.Location = New Point(88, 69)
            lblRoster.Location = New Point(14, 73)
            GroupBox1.Location = New Point(2, 31)
            GroupBox1.Size = New Size(768, 148)
            dgv_EmployeeDetails.Size = New Size(766, 310)
            dgv_EmployeeDetails.Location = New Point(1, 183)
            chkEmployees.Location = New Point(12, 186)
            ' Beside Cancel, whose designer place scales with the form's font (wider under Mono): 585 on .NET.
            btn_Save.Location = New Point(btnCancel.Right + 2, 1)
            ddl_Shift.Size = New Size(264, 23)
            ' Both combos are locked so the roster cannot change while employees are being picked;
            ' DefaultView unlocks them on Cancel or after Save.
            ddl_Shift.Enabled = False
            ddl_ShiftGroup.Enabled = False
            ' Fill_Grid now loads the employees not yet in the roster.
            IsShowAllEmployee = True
            Call Fill_Grid()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the three combos in dependency order: fixed filter kinds, shift groups, then the
    ''' rosters of the first shift group.
    ''' </summary>
    Private Sub Fill_Combo()
        Try
            ' Built in memory; these five names are the ones matched, in upper case, by the Select
            ' Case blocks in the filter handlers.
            dt_FillterBy = New DataTable
            dt_FillterBy.Columns.Add("name")

            dt_FillterBy.Rows.Add("Company")
            dt_FillterBy.Rows.Add("Location")
            dt_FillterBy.Rows.Add("Department")
            dt_FillterBy.Rows.Add("Designation")
            dt_FillterBy.Rows.Add("Grade")
            ddl_FillterBy.Items.Clear()
            With ddl_FillterBy
                .LoadingType = CustomComboBox.CaricamentoCombo.DatiDaDB
                .SourceDataString = New String(0) {"name"}
                .SourceDataTable = dt_FillterBy
                .ValueMember = "name"
                If ddl_FillterBy.Items.Count > 0 Then
                    ddl_FillterBy.SelectedIndex = 0
                End If

            End With


            ' Shift groups come from the "Master_info" table of the returned data set, with "id"
            ' as the value.
            Using objBCLComm As New BCLCommonMaster(m_Variable.G_ConString, "SHIFTGROUPBYDATE", strDatabaseType, 1)
                dt_ShiftGroup = objBCLComm.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ddl_ShiftGroup.Items.Clear()
            With ddl_ShiftGroup
                .LoadingType = CustomComboBox.CaricamentoCombo.DatiDaDB
                .SourceDataString = New String(1) {"name", "id"}
                .SourceDataTable = dt_ShiftGroup
                .ValueMember = "id"
                If ddl_ShiftGroup.Items.Count > 0 Then
                    ddl_ShiftGroup.SelectedIndex = 0
                Else
                    ' With no shift group, ddl_Shift stays empty, and Load reports "Roster Not
                    ' Found" from its empty item count.
                    Exit Sub
                End If
            End With

            ' Rosters are looked up by the integer parsed from the first group's Col2 and by
            ' m_Variable.dt_CurrentMonth.
            Using objBCLComm As New BCLCommonMaster(m_Variable.G_ConString, "ROSTERMASTERBYDATE", strDatabaseType, 1)
                dt_Shift = objBCLComm.GetMasterById(Integer.Parse(ddl_ShiftGroup.SelectedItem.Col2.ToString), m_Variable.dt_CurrentMonth, strDatabaseType, 0).Tables("Master_info")
            End Using
            ddl_Shift.Items.Clear()
            With ddl_Shift
                .LoadingType = CustomComboBox.CaricamentoCombo.DatiDaDB
                .SourceDataString = New String(3) {"name", "pattern_type", "fromtodate", "id"}
                .SourceDataTable = dt_Shift
                .ValueMember = "id"
                If ddl_Shift.Items.Count > 0 Then
                    ddl_Shift.SelectedIndex = 0
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads dt_Employees for the roster in ddl_Shift and rebuilds the employee grid. Needs a
    ''' selected roster item, since its Col4 is parsed as the roster id.
    ''' </summary>
    Private Sub Fill_Grid()
        Try
            ' Held True until the rebuild ends so CellEnter skips the cell changes caused by
            ' rebinding.
            blnLoad = True
            If IsShowAllEmployee = False Then
                Using objBCLComm As New BCLCommonMaster(m_Variable.G_ConString, "EMPINROSTER", strDatabaseType, 1)
                    dt_Employees = objBCLComm.GetMaster(Integer.Parse(ddl_Shift.SelectedItem.Col4), strDatabaseType).Tables("Master_info")
                    IsCheckEmployees = True
                    ' Changing Checked here runs chkEmployees_CheckedChanged against the rows
                    ' still bound from before, and not at all if the value is unchanged; the loop
                    ' after binding is what ticks the new rows.
                    chkEmployees.Checked = True
                    chkAll.Visible = False
                    chkEmployees.Enabled = True
                End Using
            Else
                Using objBCLComm As New BCLCommonMaster(m_Variable.G_ConString, "NOTEMPINROSTER", strDatabaseType, 1)
                    dt_Employees = objBCLComm.GetMaster(Integer.Parse(ddl_Shift.SelectedItem.Col4), strDatabaseType).Tables("Master_info")
                    IsCheckEmployees = False
                    chkEmployees.Checked = False
                    chkEmployees.Enabled = True
                    ' chkAll is only shown in assign mode, where it ticks every row of dgv_Type.
                    chkAll.Visible = True
                End Using
            End If
            ' Clearing the source first forces a full rebind; with AutoGenerateColumns off only
            ' the columns created below appear.
            dgv_EmployeeDetails.DataSource = Nothing
            dgv_EmployeeDetails.AutoGenerateColumns = False
            dgv_EmployeeDetails.DataSource = dt_Employees
            ' The chk column has to stay bound to the chk data column, because Save and Delete
            ' filter a copy of dt_Employees on "chk=1 or chk=true".
            dgv_EmployeeDetails.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_EmployeeDetails.CreateTextBox("employee_id", "employee_id", 100, True, False)
            dgv_EmployeeDetails.CreateTextBox("employee_code", "Emp Code", 100, True, True)
            dgv_EmployeeDetails.CreateTextBox("card_no", "Card No", 100, True, True)
            dgv_EmployeeDetails.CreateTextBox("Employee Name", "Employee Name", 100, True, True)
            dgv_EmployeeDetails.CreateTextBox("gender", "Gender", 100, True, True)
            dgv_EmployeeDetails.CreateTextBox("Joining Date", "Joining Date", 100, True, True)
            dgv_EmployeeDetails.CreateTextBox("Left Date", "Left Date", 100, True, False)
            dgv_EmployeeDetails.CreateTextBox("row_num", "row_num", 100, True, False)
            dgv_EmployeeDetails.Columns("Employee Name").AutoSizeMode = (DataGridViewAutoSizeColumnMode.Fill)
            ' In view mode every employee in the roster starts ticked, so Delete without unticking
            ' passes all listed employees.
            If IsCheckEmployees = True Then
                For i As Integer = 0 To Me.dgv_EmployeeDetails.Rows.Count - 1
                    Me.dgv_EmployeeDetails.Item(0, i).Value = True
                Next
                dgv_Type.Columns("chk").ReadOnly = False
                dgv_EmployeeDetails.Columns("chk").ReadOnly = False
            Else
                dgv_Type.Columns("chk").ReadOnly = False
                dgv_EmployeeDetails.Columns("chk").ReadOnly = False
            End If
            blnLoad = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btn_Exit_Click(sender As Object, e As EventArgs) Handles btn_Exit.Click
        ' Close then Dispose releases the form before the home screen is shown.
        If MessageBox.Show("Are You Sure To Close....", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Me.Close()
            Me.Dispose()
            myStartupForm.MYHome()
        End If
    End Sub
    ''' <summary>
    ''' Loads the master list for the chosen filter kind into dgv_Type: a tick column, a visible
    ''' name column and a hidden id column. Filter_EmployeeList reads those ids back by column name.
    ''' </summary>
    Private Sub ddl_FillterBy_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_FillterBy.SelectedIndexChanged
        Try
            Select Case ddl_FillterBy.SelectedValue.ToUpper
                Case "ALL"
                    dgv_Type.DataSource = Nothing
                Case "DEPARTMENT"
                    Using objBCLComm As New BCLCommonMaster(m_Variable.G_ConString, "SELECT_DEPARTMENT", strDatabaseType, 1)
                        dt_Type = objBCLComm.GetMaster(0, strDatabaseType).Tables("Master_info")
                    End Using

                    dgv_Type.DataSource = Nothing
                    dgv_Type.DataSource = dt_Type
                    dgv_Type.CreateCheckBox("chk", "", 30, False, True, False, False)
                    dgv_Type.CreateTextBox("name", "Department", 100, True, True)
                    ' These id values are what Filter_EmployeeList puts into the "in (...)" list.
                    dgv_Type.CreateTextBox("id", "id", 100, True, False)
                    dgv_Type.CreateTextBox("disp_name", "", 100, True, False)
                    dgv_Type.CreateTextBox("remarks", "", 100, True, False)
                    dgv_Type.Columns("name").AutoSizeMode = (DataGridViewAutoSizeColumnMode.Fill)
                    dgv_Type.DefaultCellStyle.BackColor = Color.White
                    dgv_Type.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
                Case "DESIGNATION"
                    Using objBCLComm As New BCLCommonMaster(m_Variable.G_ConString, "SELECT_DESIGNATION", strDatabaseType, 1)
                        dt_Type = objBCLComm.GetMaster(0, strDatabaseType).Tables("Master_info")
                    End Using

                    dgv_Type.DataSource = Nothing
                    dgv_Type.DataSource = dt_Type
                    dgv_Type.CreateCheckBox("chk", "", 30, False, True, False, False)
                    dgv_Type.CreateTextBox("name", "Designation", 100, True, True)
                    dgv_Type.CreateTextBox("id", "id", 100, True, False)
                    dgv_Type.CreateTextBox("disp_name", "", 100, True, False)
                    dgv_Type.CreateTextBox("remarks", "", 100, True, False)
                    dgv_Type.Columns("name").AutoSizeMode = (DataGridViewAutoSizeColumnMode.Fill)
                    dgv_Type.DefaultCellStyle.BackColor = Color.White
                    dgv_Type.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
                Case "GRADE"

                    Using objBCLComm As New BCLCommonMaster(m_Variable.G_ConString, "SELECT_GRADE", strDatabaseType, 1)
                        dt_Type = objBCLComm.GetMaster(0, strDatabaseType).Tables("Master_info")
                    End Using

                    dgv_Type.DataSource = Nothing
                    dgv_Type.DataSource = dt_Type
                    dgv_Type.CreateCheckBox("chk", "", 30, False, True, False, False)
                    dgv_Type.CreateTextBox("name", "Grade", 100, True, True)
                    dgv_Type.CreateTextBox("id", "id", 100, True, False)
                    dgv_Type.CreateTextBox("disp_name", "", 100, True, False)
                    dgv_Type.CreateTextBox("remarks", "", 100, True, False)
                    dgv_Type.Columns("name").AutoSizeMode = (DataGridViewAutoSizeColumnMode.Fill)
                    dgv_Type.DefaultCellStyle.BackColor = Color.White
                    dgv_Type.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
                Case "LOCATION"
                    Using objBCLComm As New BCLCommonMaster(m_Variable.G_ConString, "SELECT_BRANCH", strDatabaseType, 1)
                        dt_Type = objBCLComm.GetMaster(0, strDatabaseType).Tables("Master_info")
                    End Using

                    dgv_Type.DataSource = Nothing
                    dgv_Type.DataSource = dt_Type
                    dgv_Type.CreateCheckBox("chk", "", 30, False, True, False, False)
                    dgv_Type.CreateTextBox("name", "Branch", 100, True, True)
                    dgv_Type.CreateTextBox("id", "id", 100, True, False)
                    dgv_Type.Columns("name").AutoSizeMode = (DataGridViewAutoSizeColumnMode.Fill)
                    dgv_Type.DefaultCellStyle.BackColor = Color.White
                    dgv_Type.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
                Case "COMPANY"
                    Using objBCLComm As New BCLCommonMaster(m_Variable.G_ConString, "SELECT_COMPANY", strDatabaseType, 1)
                        dt_Type = objBCLComm.GetMaster(0, strDatabaseType).Tables("Master_info")
                    End Using

                    dgv_Type.DataSource = Nothing
                    dgv_Type.DataSource = dt_Type
                    dgv_Type.CreateCheckBox("chk", "", 30, False, True, False, False)
                    ' Company rows show company_nm instead of name, but still carry id for the
                    ' filter.
                    dgv_Type.CreateTextBox("company_nm", "Company", 100, True, True)
                    dgv_Type.CreateTextBox("id", "id", 100, True, False)
                    dgv_Type.Columns("company_nm").AutoSizeMode = (DataGridViewAutoSizeColumnMode.Fill)
                    dgv_Type.DefaultCellStyle.BackColor = Color.White
                    dgv_Type.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            End Select
            ' In view mode the type ticks are read-only; in assign mode they can be changed to
            ' narrow the list.
            If IsCheckEmployees = True Then
                dgv_Type.Columns("chk").ReadOnly = True
            Else
                dgv_Type.Columns("chk").ReadOnly = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Ticks or unticks every dgv_Type row, then selects the first Emp Code cell of the employee
    ''' grid when it has rows.
    ''' </summary>
    Private Sub chkAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkAll.CheckedChanged
        Try
            If chkAll.Checked = True Then
                For i As Integer = 0 To Me.dgv_Type.Rows.Count - 1
                    Me.dgv_Type.Item(0, i).Value = True
                Next
            Else
                For i As Integer = 0 To Me.dgv_Type.Rows.Count - 1
                    Me.dgv_Type.Item(0, i).Value = False
                Next
            End If
            If dgv_EmployeeDetails.RowCount > 0 Then

                Me.dgv_EmployeeDetails.Item("employee_code", 0).Selected = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' When the group changes, the roster combo is cleared and refilled with that group's rosters
    ''' for the current month.
    ''' </summary>
    Private Sub ddl_ShiftGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_ShiftGroup.SelectedIndexChanged
        Try
            If ddl_ShiftGroup.SelectedIndex > -1 Then
                ' The integer parsed from Col2 is the group id kept for the lookup below.
                iShiftGroupID = Integer.Parse(ddl_ShiftGroup.SelectedItem.Col2)
                Using objBCLBav As New BCLCommonMaster(m_Variable.G_ConString, "ROSTERMASTERBYDATE", strDatabaseType, 1)
                    dt_Shift = objBCLBav.GetMasterById(iShiftGroupID, m_Variable.dt_CurrentMonth, strDatabaseType, 0).Tables("Master_info")
                End Using
                ddl_Shift.Items.Clear()
                ' With no roster the combo stays empty and the grid keeps its last rows.
                If dt_Shift.Rows.Count = 0 Then
                    MessageBox.Show("There is no roster for selected shift group")
                    Return
                End If
                With ddl_Shift
                    .LoadingType = CustomComboBox.CaricamentoCombo.DatiDaDB
                    .SourceDataString = New String(3) {"name", "pattern_type", "fromtodate", "id"}
                    .SourceDataTable = dt_Shift
                    .ValueMember = "id"
                    If dt_Shift.Rows.Count > 0 Then
                        ddl_Shift.SelectedIndex = 0
                    End If
                End With
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sets every employee row's tick to match the header checkbox, then selects the first Emp Code
    ''' cell.
    ''' </summary>
    Private Sub chkEmployees_CheckedChanged(sender As Object, e As EventArgs) Handles chkEmployees.CheckedChanged
        Try
            If chkEmployees.Checked = True Then
                For i As Integer = 0 To Me.dgv_EmployeeDetails.Rows.Count - 1
                    Me.dgv_EmployeeDetails.Item(0, i).Value = True
                Next
            Else
                For i As Integer = 0 To Me.dgv_EmployeeDetails.Rows.Count - 1
                    Me.dgv_EmployeeDetails.Item(0, i).Value = False
                Next
            End If
            If dgv_EmployeeDetails.RowCount > 0 Then
                Me.dgv_EmployeeDetails.Item("employee_code", 0).Selected = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Filters again whenever a value changes while the current cell is a checkbox, committing any
    ''' pending edit first.
    ''' </summary>
    Private Sub dgv_Type_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Type.CellValueChanged
        Try
            If TypeOf Me.dgv_Type.CurrentCell Is DataGridViewCheckBoxCell Then
                Me.dgv_Type.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Committing on the dirty state makes a checkbox click take effect at once, without leaving
    ''' the cell; the commit also raises CellValueChanged, so one click reaches Filter_EmployeeList
    ''' through both handlers.
    ''' </summary>
    Private Sub dgv_Type_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgv_Type.CurrentCellDirtyStateChanged
        Try
            If TypeOf Me.dgv_Type.CurrentCell Is DataGridViewCheckBoxCell Then
                Me.dgv_Type.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a row filter from the ticked dgv_Type ids for the chosen filter kind and applies it
    ''' to dt_Employees. It replaces any search filter that was in the view.
    ''' </summary>
    Private Sub Filter_EmployeeList()
        Try
            If dt_Employees.Rows.Count = 0 Then Exit Sub
            strFillter = New StringBuilder
            ' DBNull ticks count as unticked; each ticked row adds its id and a comma, e.g. ids 3
            ' and 7 give "3,7,".
            For i As Integer = 0 To Me.dgv_Type.Rows.Count - 1
                IntRec = IIf(IsDBNull(Me.dgv_Type.Item("chk", i).Value), 0, Me.dgv_Type.Item("chk", i).Value)
                If IntRec Then
                    If Me.dgv_Type.Item("chk", i).Value = 1 Then
                        strFillter.Append(Me.dgv_Type.Item("id", i).Value & ",")
                    End If
                End If
            Next
            ' With nothing ticked the type filter is cleared and the full list is shown.
            If strFillter.Length = 0 Then
                dt_Employees.DefaultView.RowFilter = String.Empty
                Exit Sub
            End If
            Dim strFillterDT As String = String.Empty
            Select Case ddl_FillterBy.SelectedValue.ToUpper
                Case "DEPARTMENT"
                    ' Mid drops the trailing comma: "3,7," becomes "3,7", giving "department_id in
                    ' (3,7) ".
                    strFillterDT = "department_id in (" & Mid(strFillter.ToString, 1, strFillter.Length - 1) & ") "
                Case "DESIGNATION"
                    strFillterDT = "designation_id in (" & Mid(strFillter.ToString, 1, strFillter.Length - 1) & ") "
                Case "GRADE"
                    strFillterDT = "grade_id in (" & Mid(strFillter.ToString, 1, strFillter.Length - 1) & ") "
                Case "LOCATION"
                    strFillterDT = "branch_id in (" & Mid(strFillter.ToString, 1, strFillter.Length - 1) & ") "
                Case "COMPANY"
                    strFillterDT = "comp_id in (" & Mid(strFillter.ToString, 1, strFillter.Length - 1) & ") "
            End Select

            ' The grid is rebound to the same view, so only rows matching the ids stay visible.
            dt_Employees.DefaultView.RowFilter = strFillterDT
            dgv_EmployeeDetails.DataSource = dt_Employees.DefaultView

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Records the entered cell's employee and column so later typing searches that column, and
    ''' shows the column's header in lblSearch.
    ''' </summary>
    Private Sub dgv_EmployeeDetails_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_EmployeeDetails.CellEnter
        Try
            ' Cell moves caused by rebinding are ignored.
            If blnLoad = True Then Exit Sub
            ' Entering the checkbox column leaves the search column as it was.
            If e.ColumnIndex = 0 Then Exit Sub
            intMaster_Id = Me.dgv_EmployeeDetails.Item("employee_id", e.RowIndex).Value
            strFieldNm = Me.dgv_EmployeeDetails.Columns(e.ColumnIndex).Name
            lblSearch.Text = "Search On " + Me.dgv_EmployeeDetails.Columns(e.ColumnIndex).HeaderText()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only arrow keys are handed to GridCol_TextSerch; other keys go to the text box as normal.
    ''' </summary>
    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        Try
            If e.KeyCode <> Keys.Right And e.KeyCode <> Keys.Left And e.KeyCode <> Keys.Up And e.KeyCode <> Keys.Down Then Exit Sub
            Call GridCol_TextSerch(sender, Me.dgv_EmployeeDetails, e)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Filters dt_Employees to rows whose value in the last entered column begins with the search
    ''' text, then puts the cursor back in that column on the first row.
    ''' </summary>
    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        Try
            ' With no rows the previous column is kept, since there is no current cell to read.
            If Me.dgv_EmployeeDetails.RowCount - 1 < 0 Then
                vCurCelId = vCurCelId
            ElseIf Me.dgv_EmployeeDetails.RowCount - 1 = 0 Then
                vCurCelId = Me.dgv_EmployeeDetails.CurrentCell.ColumnIndex
            Else
                vCurCelId = Me.dgv_EmployeeDetails.CurrentCell.ColumnIndex
            End If
            ' Column 0 is the checkbox column, which has no text to search.
            If vCurCelId = 0 Then Exit Sub

            If txtSearch.Text.Trim.Length > 0 Then
                ' The value is converted to text so number and date columns can be prefix-matched;
                ' quotes become spaces first. Typing "AB" in Emp Code gives
                ' Convert([employee_code],'System.String') Like 'AB%'. The brackets allow names
                ' with spaces such as "Employee Name".
                dt_Employees.DefaultView.RowFilter = " Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txtSearch.Text.Trim(), "'", " ")) & "%'  "
            Else
                ' An empty search box puts the type filter back, or no filter when nothing is
                ' ticked.
                Call Filter_EmployeeList()
            End If
            ' In view mode the visible rows are ticked again and the type ticks stay read-only.
            If IsCheckEmployees = True Then
                For i As Integer = 0 To Me.dgv_EmployeeDetails.Rows.Count - 1
                    Me.dgv_EmployeeDetails.Item(0, i).Value = True
                Next
                dgv_Type.Columns("chk").ReadOnly = True
            Else
                dgv_Type.Columns("chk").ReadOnly = False
            End If
            If Me.dgv_EmployeeDetails.RowCount - 1 < 0 Then Exit Sub

            ' Lets typing continue in the same column on the first matching row.
            Me.dgv_EmployeeDetails.CurrentCell = Me.dgv_EmployeeDetails.Item(vCurCelId, 0)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Typing while the grid has focus edits txtSearch instead, which runs the search filter
    ''' through its TextChanged handler.
    ''' </summary>
    Private Sub dgv_EmployeeDetails_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgv_EmployeeDetails.KeyPress
        Try
            Dim iLen As Integer = Me.txtSearch.Text.Length
            ' Tab, Escape and Enter leave the search text unchanged.
            If e.KeyChar = ControlChars.Tab Or e.KeyChar = ChrW(27) Then
            ElseIf e.KeyChar = ControlChars.Cr Then
            ElseIf e.KeyChar = ControlChars.Back Then
                ' Backspace drops the last character, and only when there is one.
                If iLen > 0 Then
                    Me.txtSearch.Text = Me.txtSearch.Text.Substring(0, iLen - 1)
                End If
            Else
                Me.txtSearch.Text = Me.txtSearch.Text & e.KeyChar
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Collects the ticked employee ids, asks CheckRosterAssignment whether any of them clash with
    ''' the roster, and calls RosterAssignment only when the check returns no rows. On success the
    ''' form returns to view mode and reloads.
    ''' </summary>
    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        Try
            ' The roster id comes from Col4 of the selected roster item, the same id Fill_Grid
            ' uses.
            Dim iShiftID As Integer = Integer.Parse(ddl_Shift.SelectedItem.Col4)
            If dt_Employees.Rows.Count = 0 Then Exit Sub
            If MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Dim strXMLTableString As String = String.Empty
                Using objBCLAlw As New BCLCommonMaster(m_Variable.G_ConString, "", strDatabaseType, 1)
                    Dim dtSELEMP As New DataTable
                    Dim dtFINALEmp As New DataTable
                    ' AcceptChanges ends any pending row edit, so the latest ticks are in the rows
                    ' before they are copied.
                    dt_Employees.AcceptChanges()
                    ' The copy has its own view, so filtering it leaves the grid alone; it also
                    ' holds every row, including ticked rows hidden by the current search or type
                    ' filter.
                    dtFINALEmp = dt_Employees.Copy

                    Dim fieldNames As String() = "chk,employee_id".Split(","c)
                    ' Both forms match whether chk holds a number or a Boolean.
                    dtFINALEmp.DefaultView.RowFilter = "chk=1 or chk=true"
                    ' Keeps only the employee_id column of the ticked rows.
                    dtSELEMP = dtFINALEmp.DefaultView.ToTable(String.Empty, False, fieldNames(1))
                    If dtSELEMP.Rows.Count = 0 Then
                        MessageBox.Show("Please select employees", "Employee not selected", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return
                    End If
                    ' The id list sent to the database is read from m_Variable.strstaticTable
                    ' right after this call.
                    CraeteStaticBulk_EmpTable(dtSELEMP, strDatabaseType, "TABLE", "Emp")
                    strXMLTableString = CStr(m_Variable.strstaticTable)

                    Dim dtCheck As New DataTable
                    Try
                        ' A failed check shows its message and stops before anything is assigned.
                        dtCheck = objBCLAlw.CheckRosterAssignment(iShiftID, strXMLTableString, strDatabaseType)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Return
                    End Try
                    ' Any returned row means at least one employee already has this roster's
                    ' dates, and nothing is saved.
                    If dtCheck.Rows.Count = 0 Then
                        CraeteStaticBulk_EmpTable(dtSELEMP, strDatabaseType, "TABLE", "Emp")
                        strXMLTableString = CStr(m_Variable.strstaticTable)
                        objBCLAlw.RosterAssignment(iShiftID, strXMLTableString, strDatabaseType)
                    Else
                        MsgBox("Shift Already Assigned for this dates", MsgBoxStyle.Exclamation)
                        Return
                    End If
                End Using
                ' Back to view mode, so the grid now lists the roster's employees, including those
                ' just added.
                Call DefaultView()
                Call Fill_Grid()
                MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        Call NewClick()
    End Sub
    Private Sub ddl_Shift_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_Shift.SelectedIndexChanged
        Call Fill_Grid()
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Call DefaultView()
        Call Fill_Grid()
    End Sub
    ''' <summary>
    ''' Sends the ticked employee ids with the roster id to DeleteRosterAssignment, then returns to
    ''' view mode and reloads.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' Stops when no roster is chosen or the grid has no employees.
        If ddl_Shift.SelectedItem Is Nothing OrElse dt_Employees.Rows.Count = 0 Then Exit Sub
        ' Moving the current cell and focusing the grid ends any checkbox edit in progress, so
        ' that tick reaches dt_Employees before it is read.
        If Me.dgv_EmployeeDetails.RowCount > 0 Then
            Me.dgv_EmployeeDetails.CurrentCell = Me.dgv_EmployeeDetails.Item(2, 0)
        End If
        Me.dgv_EmployeeDetails.Focus()
        Dim Answer As MsgBoxResult
        Answer = MessageBox.Show("Do you want to delete?", "Please Confirm...", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If Answer = MsgBoxResult.Yes Then
            Dim iShiftID As Integer = Integer.Parse(ddl_Shift.SelectedItem.Col4)
            If Me.dgv_EmployeeDetails.RowCount > 0 Then
                Me.dgv_EmployeeDetails.Item("employee_code", 0).Selected = True
            End If
            Dim strXMLTableString As String = String.Empty
            Dim dtFINALEmp As New DataTable
            Dim dtSELEMP As New DataTable
            ' Same selection steps as Save: accept edits, copy, keep ticked rows, keep only
            ' employee_id.
            dt_Employees.AcceptChanges()
            dtFINALEmp = dt_Employees.Copy

            Dim fieldNames As String() = "chk,employee_id".Split(","c)
            dtFINALEmp.DefaultView.RowFilter = "chk=1 or chk=true"
            dtSELEMP = dtFINALEmp.DefaultView.ToTable(String.Empty, False, fieldNames(1))
            If dtSELEMP.Rows.Count = 0 Then
                MsgBox("Please select employees", MsgBoxStyle.Information, "Employee not selected")
                Return
            End If
            CraeteStaticBulk_EmpTable(dtSELEMP, strDatabaseType, "TABLE", "Emp")
            strXMLTableString = CStr(m_Variable.strstaticTable)
            ' Deletion is not checked against the database first, unlike Save.
            Using objBCLMas As New BCLCommonMaster(m_Variable.G_ConString, "", strDatabaseType, 1)
                objBCLMas.DeleteRosterAssignment(iShiftID, strXMLTableString, strDatabaseType)
                MsgBox("Successfully Deleted", MsgBoxStyle.Information)
            End Using
            Call DefaultView()
            Call Fill_Grid()
        End If
    End Sub
    ''' <summary>
    ''' Draws a one-pixel blue border around the form's own edge; paint events from other senders
    ''' draw nothing.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctl As Control = sender
        If ctl.Name = Me.Name Then
            ' DrawRectangle covers one pixel more than its width and height, so subtracting 1
            ' keeps the right and bottom edges inside the form.
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Hooked to Resize in Load; invalidating the whole form makes the border repaint at the new
    ''' size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.Invalidate()
    End Sub
    Private Sub lbl_Header_MouseDown(sender As Object, e As MouseEventArgs) Handles pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' The database type defaults to "SQL" and is stored before the designer builds the controls.
    ''' </summary>
    Public Sub New(Optional ByVal strDbtype As String = "SQL")

        strDatabaseType = strDbtype
        ' This call is required by the designer.
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' A click on the Emp Code header sorts by row_num instead, switching direction each time.
    ''' blnSort starts False, so the first click sorts descending and the second ascending.
    ''' </summary>
    Private Sub dgv_EmployeeDetails_ColumnHeaderMouseClick(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) _
    Handles dgv_EmployeeDetails.ColumnHeaderMouseClick

        Try
            If dgv_EmployeeDetails.Columns(e.ColumnIndex).HeaderText.ToUpper = "EMP CODE" Then
                If blnSort = True Then

                    dgv_EmployeeDetails.Sort(dgv_EmployeeDetails.Columns("row_num"), System.ComponentModel.ListSortDirection.Ascending)
                    blnSort = False
                Else

                    dgv_EmployeeDetails.Sort(dgv_EmployeeDetails.Columns("row_num"), System.ComponentModel.ListSortDirection.Descending)
                    blnSort = True
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Emptying the box runs txtSearch_TextChanged, which puts the type filter back in place.
    ''' </summary>
    Private Sub btn_ClearSearch_Click(sender As Object, e As EventArgs) Handles btn_ClearSearch.Click
        Try
            txtSearch.Text = String.Empty
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
