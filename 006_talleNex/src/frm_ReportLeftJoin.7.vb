' Wires the grid, search box, radio button, check box and tab events of a report form whose
' employee list is narrowed by branch, employee group and payroll group. Each master grid's
' CellEnter handler stores the entered column name in the shared field strFieldNm. Its KeyPress
' handler passes typed characters to that grid's search box through Data_Grid_KeyPress, and the
' boxes' TextChanged handlers call Search_Master_TextChanged with a source table and a search
' table. Most handlers return at once while blnLoad is set, so filling the form starts no searches
' or filtering. Ticking group rows or changing the branch calls Filter_EmployeeList.
Imports System.Data.OracleClient
Imports System.Data.SqlClient
Imports BasicFrame_TITAN
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Partial Public Class frm_ReportLeftJoin
    Inherits System.Windows.Forms.Form


#Region "Children_Grid Keypress"


    ''' <summary>
    ''' Skipped while blnLoad is set, so cells entered during filling do not overwrite strFieldNm.
    ''' strFieldNm is a single field for the whole form, and every search handler here passes it, so
    ''' entering a cell in any grid changes the column name sent by the next search in any box.
    ''' </summary>
    Private Sub dgv_Department_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            ' Remembers the entered column; each search box filters on its own grid's current column,
            ' and on strFieldNm only when that grid has none.
            strFieldNm = dgv_Department.Columns(e.ColumnIndex).Name
            ' The label shows the entered column's header text; for example, entering a column
            ' whose header is Code makes it read Search Code.
            Lbl_SearchDept.Text = "Search " & dgv_Department.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each key typed while the department grid has focus goes to txt_SearchDept through
    ''' Data_Grid_KeyPress, so the user can type a search without first clicking the box.
    ''' </summary>
    Private Sub dgv_Department_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Department.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchDept, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Searches dgv_Designation by its current column. Dt_Designation is the source table and
    ''' Dt_SearchDesignation is the search table.
    ''' </summary>
    Private Sub txt_SearchDesig_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchDesig.TextChanged
        Try
            ' strFieldNm here is whatever column name the last CellEnter handler of any grid
            ' stored, not necessarily a designation column.
            Search_Master_TextChanged(Dt_Designation, dgv_Designation, strFieldNm, txt_SearchDesig, Dt_SearchDesignation)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Designation_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            ' Same pattern as the department grid: the column name goes into the shared strFieldNm
            ' and the header text into Lbl_SearchDesig.
            strFieldNm = dgv_Designation.Columns(e.ColumnIndex).Name
            Lbl_SearchDesig.Text = "Search " & dgv_Designation.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Designation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Designation.KeyPress
        Try
            ' Keys typed in the designation grid are forwarded to txt_SearchDesig.
            Data_Grid_KeyPress(txt_SearchDesig, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchGrade_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchGrade.TextChanged
        Try
            ' Dt_Grade is the source table and Dt_SearchGrade the search table for the grade grid.
            Search_Master_TextChanged(Dt_Grade, dgv_Grade, strFieldNm, txt_SearchGrade, Dt_SearchGrade)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            ' Stores the grade column name and shows its header in Lbl_SearchGrade.
            strFieldNm = dgv_Grade.Columns(e.ColumnIndex).Name
            Lbl_SearchGrade.Text = "Search " & dgv_Grade.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Grade.KeyPress
        Try
            ' Keys typed in the grade grid are forwarded to txt_SearchGrade.
            Data_Grid_KeyPress(txt_SearchGrade, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchShiftGroup_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchShiftGroup.TextChanged
        Try
            ' Dt_ShiftGroup is the source table and Dt_SearchShiftGroup the search table for the
            ' shift group grid.
            Search_Master_TextChanged(Dt_ShiftGroup, dgv_ShiftGroup, strFieldNm, txt_SearchShiftGroup, Dt_SearchShiftGroup)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_ShiftGroup_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            ' Unlike the department, designation and grade grids, the shift group grid updates no
            ' label; only strFieldNm changes.
            strFieldNm = dgv_ShiftGroup.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_ShiftGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_ShiftGroup.KeyPress
        Try
            ' Keys typed in the shift group grid are forwarded to txt_SearchShiftGroup.
            Data_Grid_KeyPress(txt_SearchShiftGroup, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchShift_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchShift.TextChanged
        Try
            ' Dt_ShiftMst is the source table and Dt_SearchShiftMst the search table for the shift
            ' grid.
            Search_Master_TextChanged(Dt_ShiftMst, dgv_Shift, strFieldNm, txt_SearchShift, Dt_SearchShiftMst)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Shift_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            ' As with the shift group grid, no label is updated here.
            strFieldNm = dgv_Shift.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Shift_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Shift.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchShift, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Employee Grid,Events"

    ''' <summary>
    ''' The employee list keeps no stored source table, so each keystroke takes a fresh table from
    ''' Filter_forSearch and passes that same table as both source and search table.
    ''' </summary>
    Private Sub txt_Search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            If dgv_EmpList.RowCount > 0 Then
                ' When the grid has rows and the current cell reports column index -1, there is no
                ' data column to search on, so the search is skipped; an empty grid skips this
                ' check and searches.
                If dgv_EmpList.CurrentCell IsNot Nothing AndAlso dgv_EmpList.CurrentCell.ColumnIndex = -1 Then
                    Exit Sub
                End If
            End If

            Dim dt_list As DataTable = Filter_forSearch()
            Search_Master_TextChanged(dt_list, dgv_EmpList, strFieldNm, txt_Search, dt_list)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            ' Stores the employee column name and shows its header in lbl_Search.
            strFieldNm = dgv_EmpList.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search " & dgv_EmpList.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpList.KeyPress
        Try
            ' Keys typed while the current cell is in column 0 are not forwarded to the search
            ' box.
            If dgv_EmpList.RowCount > 0 Then
                If dgv_EmpList.CurrentCell.ColumnIndex = 0 Then
                    Exit Sub
                End If
            End If
            ' A space typed while the box is empty is dropped, so a search never starts with a
            ' leading space; pressing Space with an empty box leaves it empty.
            If txt_Search.Text.Length = 0 And e.KeyChar = ChrW(Keys.Space) Then Exit Sub

            Data_Grid_KeyPress(txt_Search, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Radio Button_Event"

    ''' <summary>
    ''' Refills ddl_FilterBy with Date Wise, Period Wise and Month Wise, selects index 0 (Date Wise)
    ''' and enables it. This happens only when strCallType is LEFT_JOIN in any letter case; for
    ''' other call types the list stays as it was.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn_Left.CheckedChanged
        If rbtn_Left.Checked = True Then
            If strCallType.ToUpper = "LEFT_JOIN" Then
                ddl_FilterBy.Items.Clear()
                ddl_FilterBy.Items.Add("Date Wise")
                ddl_FilterBy.Items.Add("Period Wise")
                ddl_FilterBy.Items.Add("Month Wise")
                ddl_FilterBy.SelectedIndex = 0
                ddl_FilterBy.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the same list as rbtn_Left, so switching between the two buttons resets the selection
    ''' to Date Wise.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn_Join.CheckedChanged
        If rbtn_Join.Checked = True Then
            If strCallType.ToUpper = "LEFT_JOIN" Then
                ddl_FilterBy.Items.Clear()
                ddl_FilterBy.Items.Add("Date Wise")
                ddl_FilterBy.Items.Add("Period Wise")
                ddl_FilterBy.Items.Add("Month Wise")
                ddl_FilterBy.SelectedIndex = 0
                ddl_FilterBy.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same refill, but only when strCallType is LEFT_EMP in any letter case.
    ''' </summary>
    Private Sub rb_LeftEmpRpt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_LeftEmpRpt.CheckedChanged
        If rb_LeftEmpRpt.Checked = True Then
            If strCallType.ToUpper = "LEFT_EMP" Then
                ddl_FilterBy.Items.Clear()
                ddl_FilterBy.Items.Add("Date Wise")
                ddl_FilterBy.Items.Add("Period Wise")
                ddl_FilterBy.Items.Add("Month Wise")
                ddl_FilterBy.SelectedIndex = 0
                ddl_FilterBy.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same refill, but only when strCallType is WORKING in any letter case; the method has no
    ''' Handles clause, so it runs only when attached with AddHandler.
    ''' </summary>
    Private Sub rb_WorkingEmpRpt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If rb_WorkingEmpRpt.Checked = True Then
            If strCallType.ToUpper = "WORKING" Then
                ddl_FilterBy.Items.Clear()
                ddl_FilterBy.Items.Add("Date Wise")
                ddl_FilterBy.Items.Add("Period Wise")
                ddl_FilterBy.Items.Add("Month Wise")
                ddl_FilterBy.SelectedIndex = 0
                ddl_FilterBy.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Limits both date pickers to the span returned by GetMax_MinDate for caller, asking once for
    ''' MIN and once for MAX. Min_Date and Max_Date keep the full values, but the pickers get only
    ''' the .Date part, so each end day is selectable as a whole day. Using disposes the device
    ''' object after both queries.
    ''' </summary>
    Private Sub FillDate(ByVal caller As Integer)
        Using ObjDevice As New BCLWorkforce.BCLDevice(G_ConString, caller, "SQL")

            Min_Date = ObjDevice.GetMax_MinDate(caller, "MIN", "SQL")
            Max_Date = ObjDevice.GetMax_MinDate(caller, "MAX", "SQL")
            dtp_From.MinDate = Min_Date.Date
            dtp_From.MaxDate = Max_Date.Date
            dtp_Till.MinDate = Min_Date.Date
            dtp_Till.MaxDate = Max_Date.Date

        End Using
    End Sub
#End Region

#Region "Clear Button Event"

    ''' <summary>
    ''' Setting Text to empty raises the box's TextChanged handler only when the box held text, and
    ''' that handler reruns the search with empty text.
    ''' </summary>
    Private Sub btn_ClearComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearComp.Click
        txt_SearchComp.Text = String.Empty
    End Sub

    Private Sub btn_ClarDept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClarDept.Click
        txt_SearchDept.Text = String.Empty
    End Sub

    Private Sub btn_ClearDesig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearDesig.Click
        txt_SearchDesig.Text = String.Empty
    End Sub

    Private Sub btn_ClearGrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearGrade.Click
        txt_SearchGrade.Text = String.Empty
    End Sub

    Private Sub btn_ClearShiftGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearShiftGroup.Click
        txt_SearchShiftGroup.Text = String.Empty
    End Sub

    Private Sub btn_ClearShift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearShift.Click
        txt_SearchShift.Text = String.Empty
    End Sub

#End Region

    ''' <summary>
    ''' A branch change rebuilds the employee list unless the form is still loading.
    ''' </summary>
    Private Sub ddl_Branch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Branch.SelectedIndexChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Commits a check box edit as soon as the cell turns dirty, so the value reaches the cell and
    ''' CellValueChanged fires on the click rather than when the user leaves the cell. Skipped while
    ''' blnLoad or blnCheckAll is set.
    ''' </summary>
    Private Sub dgv_EmpList_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        Try
            If blnLoad Or blnCheckAll Then
                Exit Sub
            End If

            If TypeOf (dgv_EmpList.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Employee list ticks are committed here but, unlike the group grids, do not call
    ''' Filter_EmployeeList.
    ''' </summary>
    Private Sub dgv_EmpList_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        Try
            If blnLoad Or blnCheckAll Then
                Exit Sub
            End If

            If TypeOf (dgv_EmpList.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_EmpList.ColumnHeaderMouseClick
        Try
            ' Only the header of column 1 is handled, and it sorts by the row_num column. blnSort
            ' alternates the direction: with blnSort False the first click sorts descending and
            ' sets it True, and the next click sorts ascending and sets it False.
            If e.ColumnIndex = 1 Then
                If blnSort = True Then
                    dgv_EmpList.Sort(dgv_EmpList.Columns("row_num"), System.ComponentModel.ListSortDirection.Ascending)
                    blnSort = False
                Else
                    dgv_EmpList.Sort(dgv_EmpList.Columns("row_num"), System.ComponentModel.ListSortDirection.Descending)
                    blnSort = True
                End If

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllEmp_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllEmp.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If

            ' Sets the chk cell of every row to 1 or 0 to match the box; with no rows the loop
            ' does not run. Refresh then repaints the new values.
            If chk_AllEmp.Checked = True Then
                For intRowCheck As Integer = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck As Integer = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList.Item("chk", intRowCheck).Value = 0
                Next
            End If
            dgv_EmpList.Refresh()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllTabs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllTabs.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If


            ' Rebuilds the tab strip from scratch. Checked shows all nine filter pages in a fixed
            ' order from tp_Main to tp_Employee; unchecked leaves only tp_Main and tp_Employee.
            ' Clearing first keeps pages from being added twice, and the page objects stay in
            ' their fields after removal, so they can be added back.
            If chk_AllTabs.Checked = True Then
                TC_Filteration.TabPages.Clear()
                TC_Filteration.TabPages.Add(tp_Main)
                TC_Filteration.TabPages.Add(tp_Company)
                TC_Filteration.TabPages.Add(tp_Department)
                TC_Filteration.TabPages.Add(tp_Designation)
                TC_Filteration.TabPages.Add(tp_Grade)
                TC_Filteration.TabPages.Add(tp_Shift)
                TC_Filteration.TabPages.Add(tp_EmpGrp)
                TC_Filteration.TabPages.Add(tp_PayGrp)
                TC_Filteration.TabPages.Add(tp_Employee)
            Else
                TC_Filteration.TabPages.Clear()
                TC_Filteration.TabPages.Add(tp_Main)
                TC_Filteration.TabPages.Add(tp_Employee)
            End If
        Catch ex As Exception
            ' Errors here are shown with MsgBox, not ShowErrorMessage.
            MsgBox(ex.Message)
        End Try
    End Sub

#Region "Employee Group"
    Private Sub dgv_EmpGrp_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If

            ' Stores the employee group column name and shows its header in lbl_SearchEmpGrp.
            strFieldNm = dgv_EmpGrp.Columns(e.ColumnIndex).Name
            lbl_SearchEmpGrp.Text = "Search " & dgv_EmpGrp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            ' Commits the tick at once and rebuilds the employee list, so ticking or unticking an
            ' employee group filters the employees right away.
            If TypeOf (dgv_EmpGrp.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGrp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpGrp.KeyPress
        Try
            ' Keys typed in the employee group grid are forwarded to txt_SearchEmpGrp.
            Data_Grid_KeyPress(txt_SearchEmpGrp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGrp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellValueChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            ' After a check box value change, the edit is committed and the employee list is
            ' filtered again.
            If TypeOf (dgv_EmpGrp.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Payroll Group"

    Private Sub dgv_PayGrp_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            ' Stores the payroll group column name and shows its header in lbl_SearchPayGrp.
            strFieldNm = dgv_PayGrp.Columns(e.ColumnIndex).Name
            lbl_SearchPayGrp.Text = "Search " & dgv_PayGrp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellValueChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            ' After a check box value change, the edit is committed and the employee list is
            ' filtered by the new payroll group ticks.
            If TypeOf (dgv_PayGrp.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_PayGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            ' Commits the tick as soon as the cell turns dirty and refilters, so a payroll group
            ' click takes effect without leaving the cell.
            If TypeOf (dgv_PayGrp.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_PayGrp.KeyPress
        Try
            ' Keys typed in the payroll group grid are forwarded to txt_SearchPayGrp.
            Data_Grid_KeyPress(txt_SearchPayGrp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Searches dgv_EmpGrp by its current column.
    ''' </summary>
    Private Sub txt_SearchEmpGrp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchEmpGrp.TextChanged
        Try
            ' Dt_EmpGrp is the source table and Dt_SearchEmpGrp the search table, with the shared
            ' strFieldNm as the column.
            Search_Master_TextChanged(Dt_EmpGrp, dgv_EmpGrp, strFieldNm, txt_SearchEmpGrp, Dt_SearchEmpGrp)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Searches dgv_PayGrp by its current column.
    ''' </summary>
    Private Sub txt_SearchPayGrp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchPayGrp.TextChanged
        Try
            ' Dt_PayGrp is the source table and Dt_SearchPayGrp the search table, with the shared
            ' strFieldNm as the column.
            Search_Master_TextChanged(Dt_PayGrp, dgv_PayGrp, strFieldNm, txt_SearchPayGrp, Dt_SearchPayGrp)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_ClearPayGrp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearPayGrp.Click
        ' Emptying the box raises its TextChanged handler, which reruns the payroll group search
        ' with empty text.
        txt_SearchPayGrp.Text = String.Empty
    End Sub

    Private Sub btn_ClearEmpGrp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearEmpGrp.Click
        ' Emptying the box raises its TextChanged handler, which reruns the employee group search
        ' with empty text.
        txt_SearchEmpGrp.Text = String.Empty
    End Sub

    Private Sub chk_AllEmpGrp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllEmpGrp.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If

            ' Sets every employee group row's chk value to 1 or 0, then calls Filter_EmployeeList
            ' once after the loop, so the employee list matches the new selection.
            If chk_AllEmpGrp.Checked = True Then
                For intRowCheck = 0 To dgv_EmpGrp.Rows.Count - 1
                    dgv_EmpGrp.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_EmpGrp.Rows.Count - 1
                    dgv_EmpGrp.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllPayGrp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllPayGrp.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If

            ' Same as the employee group version: every payroll group row is set to 1 or 0, then
            ' the employee list is filtered once.
            If chk_AllPayGrp.Checked = True Then
                For intRowCheck = 0 To dgv_PayGrp.Rows.Count - 1
                    dgv_PayGrp.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_PayGrp.Rows.Count - 1
                    dgv_PayGrp.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
