' Wires the filter controls of the Esic report form: grids of master data (company, department,
' designation, grade, shift group, shift, employee group, pay group), each with its own search
' box, plus an employee list and three groups of report radio buttons. Every grid's CellEnter
' stores the entered column name in the shared strFieldNm and retitles that grid's search label.
' Its KeyPress hands the typed character to Data_Grid_KeyPress with the matching search box, and
' that box's TextChanged passes the grid's tables and strFieldNm to Search_Master_TextChanged.
' Ticking pay-group boxes or changing the branch reruns Filter_EmployeeList, and most of these
' handlers return at once while blnLoad is True. Choosing a report radio button clears the other
' two groups through SetRadio and then shows or hides the challan panel, the template path
' controls and the filter list.
Imports BtnPressed = syEnums.CommonEnum.ButtonPressed
Imports System.ComponentModel
Imports System.Data.OleDb

Partial Public Class frm_EsicReportCaller
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after a pay-group cell value is stored, but not while blnLoad is True. When the current
    ''' cell is a check box, the edit is committed and Filter_EmployeeList is run again, so the tick
    ''' affects the employee list at once.
    ''' </summary>
    Private Sub dgv_PayGrp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf CType(dgv_PayGrp, DataGridView).CurrentCell Is DataGridViewCheckBoxCell Then
                CType(dgv_PayGrp, DataGridView).CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' A check-box cell normally raises CellValueChanged only after its edit is committed, which
    ''' waits until the cell loses focus. Committing as soon as the cell turns dirty makes the tick
    ''' count immediately. That commit also raises CellValueChanged, whose handler calls
    ''' Filter_EmployeeList too, so one click can run the filter twice.
    ''' </summary>
    Private Sub dgv_PayGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_PayGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf CType(dgv_PayGrp, DataGridView).CurrentCell Is DataGridViewCheckBoxCell Then
                CType(dgv_PayGrp, DataGridView).CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#Region "Company Group Box"
    ''' <summary>
    ''' Empties the employee-list search box txt_Search, not the company box. The cleared text
    ''' raises txt_Search_TextChanged, which runs the employee search again with no text.
    ''' </summary>
    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click

        txt_Search.Text = String.Empty

    End Sub

    ''' <summary>
    ''' Runs on every change to the company search text. It passes the company table, the grid, the
    ''' shared strFieldNm, this box and the company search table to Search_Master_TextChanged.
    ''' </summary>
    Private Sub txt_SearchComp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchComp.TextChanged
        Try
            Search_Master_TextChanged(Dt_Company, dgv_Company, strFieldNm, txt_SearchComp, Dt_SearchCompany)

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Skipped while blnLoad is True. Otherwise the column is looked up by the event's column
    ''' index, and its header text is used in the label. For example, entering a column headed Code
    ''' shows "Search Code".
    ''' </summary>
    Private Sub dgv_Company_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellEnter
        Try
            If blnLoad Then Exit Sub
            ' Remembers the entered column; each search box filters on its own grid's current column,
            ' and on strFieldNm only when that grid has none.
            strFieldNm = dgv_Company.Columns(e.ColumnIndex).Name
            Lbl_SearchComp.Text = "Search " & dgv_Company.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each key typed while the company grid has focus goes to Data_Grid_KeyPress together with
    ''' txt_SearchComp, so keystrokes in the grid are handled for the company search box.
    ''' </summary>
    Private Sub dgv_Company_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Company.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchComp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Department Group Box"

    ''' <summary>
    ''' Department search: the department tables and grid go to Search_Master_TextChanged together
    ''' with the shared strFieldNm.
    ''' </summary>
    Private Sub txt_SearchDept_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchDept.TextChanged
        Try
            Search_Master_TextChanged(Dt_Department, dgv_Department, strFieldNm, txt_SearchDept, Dt_SearchDepartment)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' strFieldNm is one field for all grids. Entering a department cell replaces whatever column
    ''' name another grid's CellEnter stored last.
    ''' </summary>
    Private Sub dgv_Department_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Department.Columns(e.ColumnIndex).Name
            Lbl_SearchDept.Text = "Search " & dgv_Department.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keys typed in the department grid go to Data_Grid_KeyPress with the department search box.
    ''' </summary>
    Private Sub dgv_Department_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Department.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchDept, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Designation Group Box"

    ''' <summary>
    ''' Designation search, following the same pattern as the other master grids.
    ''' </summary>
    Private Sub txt_SearchDesig_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchDesig.TextChanged
        Try
            Search_Master_TextChanged(Dt_Designation, dgv_Designation, strFieldNm, txt_SearchDesig, Dt_SearchDesignation)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Records the designation column for the shared strFieldNm and names it in the designation
    ''' label.
    ''' </summary>
    Private Sub dgv_Designation_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Designation.Columns(e.ColumnIndex).Name
            Lbl_SearchDesig.Text = "Search " & dgv_Designation.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keys typed in the designation grid are handed on with the designation search box.
    ''' </summary>
    Private Sub dgv_Designation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Designation.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchDesig, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    
#End Region

#Region "Grade Group Box"

    ''' <summary>
    ''' Also bound to btn_ClearGrade.TextChanged, so a change to that button's caption runs the
    ''' grade search as well.
    ''' </summary>
    Private Sub txt_SearchGrade_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchGrade.TextChanged, btn_ClearGrade.TextChanged
        Try
            Search_Master_TextChanged(Dt_Grade, dgv_Grade, strFieldNm, txt_SearchGrade, Dt_SearchGrade)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Records the grade column in strFieldNm and shows its header in the grade label.
    ''' </summary>
    Private Sub dgv_Grade_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Grade.Columns(e.ColumnIndex).Name
            Lbl_SearchGrade.Text = "Search " & dgv_Grade.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keys typed in the grade grid are handed on with the grade search box.
    ''' </summary>
    Private Sub dgv_Grade_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Grade.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchGrade, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Shift Group Box"

    ''' <summary>
    ''' Shift-group search over the shift-group tables and grid.
    ''' </summary>
    Private Sub txt_SearchShiftGroup_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchShiftGroup.TextChanged
        Try
            Search_Master_TextChanged(Dt_ShiftGroup, dgv_ShiftGroup, strFieldNm, txt_SearchShiftGroup, Dt_SearchShiftGroup)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Records the shift-group column in strFieldNm and shows its header in the shift-group label.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_ShiftGroup.Columns(e.ColumnIndex).Name
            Lbl_SearchShiftGrp.Text = "Search " & dgv_ShiftGroup.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keys typed in the shift-group grid are handed on with the shift-group search box.
    ''' </summary>
    Private Sub dgv_ShiftGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_ShiftGroup.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchShiftGroup, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Shift Type Group Box"

    ''' <summary>
    ''' Shift search over the shift master tables and the dgv_Shift grid.
    ''' </summary>
    Private Sub txt_SearchShift_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchShift.TextChanged
        Try
            Search_Master_TextChanged(Dt_ShiftMst, dgv_Shift, strFieldNm, txt_SearchShift, Dt_SearchShiftMst)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' strFieldNm is set for every column entered, but the label changes only for column indexes 1
    ''' and 4. For example, entering column 4 and then column 2 leaves the label showing column 4's
    ''' header while strFieldNm holds column 2's name.
    ''' </summary>
    Private Sub dgv_Shift_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Shift.Columns(e.ColumnIndex).Name
            If e.ColumnIndex = 1 Or e.ColumnIndex = 4 Then
                lbl_SearchShift.Text = "Search " & dgv_Shift.Columns(e.ColumnIndex).HeaderText
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keys typed in the shift grid are handed on with the shift search box.
    ''' </summary>
    Private Sub dgv_Shift_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Shift.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchShift, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Employee Group Box"

    ''' <summary>
    ''' Employee-group search over the employee-group tables and grid.
    ''' </summary>
    Private Sub txt_SearchEmpGrp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchEmpGrp.TextChanged
        Try
            Search_Master_TextChanged(Dt_EmpGrp, dgv_EmpGrp, strFieldNm, txt_SearchEmpGrp, Dt_SearchEmpGrp)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Records the employee-group column in strFieldNm and shows its header in that label.
    ''' </summary>
    Private Sub dgv_EmpGrp_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_EmpGrp.Columns(e.ColumnIndex).Name
            lbl_SearchEmpGrp.Text = "Search " & dgv_EmpGrp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keys typed in the employee-group grid are handed on with its search box.
    ''' </summary>
    Private Sub dgv_EmpGrp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpGrp.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchEmpGrp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Paygroup Group Box"

    ''' <summary>
    ''' Pay-group search. It only narrows the grid by the typed text; pay-group ticks themselves are
    ''' handled by the value-change handlers above.
    ''' </summary>
    Private Sub txt_SearchPayGrp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchPayGrp.TextChanged
        Try
            Search_Master_TextChanged(Dt_PayGrp, dgv_PayGrp, strFieldNm, txt_SearchPayGrp, Dt_SearchPayGrp)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Records the pay-group column in strFieldNm and shows its header in the pay-group label.
    ''' </summary>
    Private Sub dgv_PayGrp_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_PayGrp.Columns(e.ColumnIndex).Name
            lbl_SearchPayGrp.Text = "Search " & dgv_PayGrp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keys typed in the pay-group grid are handed on with the pay-group search box.
    ''' </summary>
    Private Sub dgv_PayGrp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_PayGrp.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchPayGrp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Employee Group Box"

    ''' <summary>
    ''' Employee search. There is no stored table here: Filter_forSearch builds one, and that same
    ''' table is passed to Search_Master_TextChanged as both the source and the search table.
    ''' </summary>
    Private Sub txt_Search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            If dgv_EmpList.RowCount > 0 Then
                ' Returns early only when the list has rows and the current cell's column index is
                ' -1. If CurrentCell is Nothing, AndAlso skips the index test and the search still
                ' runs.
                If dgv_EmpList.CurrentCell IsNot Nothing AndAlso dgv_EmpList.CurrentCell.ColumnIndex = -1 Then Exit Sub
            End If
            Dim dtList As DataTable
            dtList = Filter_forSearch()
            Search_Master_TextChanged(dtList, dgv_EmpList, strFieldNm, txt_Search, dtList)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Records the employee-list column in strFieldNm, which the employee search then uses, and
    ''' shows its header in lbl_Search.
    ''' </summary>
    Private Sub dgv_EmpList_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_EmpList.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search " & dgv_EmpList.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Typed characters go to Data_Grid_KeyPress with txt_Search, with two exceptions. When the
    ''' list has rows, keys typed while column 0 is current are ignored. A space typed while the
    ''' search box is still empty is also dropped, so a search never begins with a space.
    ''' </summary>
    Private Sub dgv_EmpList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpList.KeyPress
        Try
            If dgv_EmpList.RowCount > 0 Then
                If dgv_EmpList.CurrentCell.ColumnIndex = 0 Then Exit Sub
            End If
            If txt_Search.Text.Length = 0 And e.KeyChar = " "c Then
                Exit Sub
            End If
            Data_Grid_KeyPress(txt_Search, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "TabControl Filteration Tab"
    ''' <summary>
    ''' Handles the six first-group report buttons. Afterwards the challan panel is visible only
    ''' while rbtn_Challan is checked. The path box and browse button are visible only while
    ''' rbtn_eReturn is checked.
    ''' </summary>
    Private Sub rbtTab1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn_DeptWise.CheckedChanged, rbtn_ComWise.CheckedChanged, rbtn_BranchWise.CheckedChanged, rbtn_EmpWise.CheckedChanged, rbtn_Challan.CheckedChanged, rbtn_eReturn.CheckedChanged
        Try
            Dim rbt_Checked As RadioButton = TryCast(sender, RadioButton)
            ' CheckedChanged fires both for the button turning on and for the one turning off.
            ' Only the button turning on clears groups 2 and 3, so the calls SetRadio triggers,
            ' which see an unchecked sender, do not start a loop.
            If rbt_Checked.Checked Then
                SetRadio(False, 2)
                SetRadio(False, 3)
            End If
            If rbtn_Challan.Checked Then
                pnl_EsicChallan.Visible = True
            Else
                pnl_EsicChallan.Visible = False
            End If
            If rbtn_eReturn.Checked Then
                ' The path is emptied each time this handler runs with eReturn checked, so a
                ' folder picked earlier must be chosen again through btn_Browse.
                txt_BrowsePath.Text = ""
                txt_BrowsePath.Visible = True
                btn_Browse.Visible = True
            Else
                txt_BrowsePath.Visible = False
                btn_Browse.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Form 5 and Form 7. Checking either clears groups 1 and 3. While either is checked, the
    ''' filter list is set to index 1; otherwise it is set to index 0. It is disabled in both cases,
    ''' so the user cannot change it here.
    ''' </summary>
    Private Sub rbtTab2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn_form5.CheckedChanged, rbtn_Form7.CheckedChanged
        Try
            Dim rbt_Checked As RadioButton = TryCast(sender, RadioButton)
            If rbt_Checked.Checked Then
                SetRadio(False, 1)
                SetRadio(False, 3)
            End If
            ' When SetRadio(False, 2) is called from another group and unchecks one of these
            ' buttons, this branch runs for that button and puts the filter list back to index 0.
            If rbtn_Form7.Checked = True Or rbtn_form5.Checked = True Then
                ddl_FilterBy.SelectedIndex = 1
                ddl_FilterBy.Enabled = False
            Else
                ddl_FilterBy.SelectedIndex = 0
                ddl_FilterBy.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Third-group forms. Checking one clears groups 1 and 2, and no other control depends on this
    ''' group here.
    ''' </summary>
    Private Sub rbtTab3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn_Form1.CheckedChanged, rbtn_Form2.CheckedChanged, rbtn_Form3.CheckedChanged, rbtn_Form53.CheckedChanged, rbtn_Esic_TIC.CheckedChanged
        Try

            Dim rbt_Checked As RadioButton = TryCast(sender, RadioButton)
            If rbt_Checked.Checked Then
                SetRadio(False, 1)
                SetRadio(False, 2)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sets every button of one group to bool: 1 is the six first-group buttons, 2 is Form 7 and
    ''' Form 5, and 3 is the five third-group forms. Any other number changes nothing. The handlers
    ''' in this class pass only False, to clear a group. Each change raises that group's
    ''' CheckedChanged handler; for example, clearing group 1 can hide the challan panel and the
    ''' browse controls.
    ''' </summary>
    Public Sub SetRadio(ByVal bool As Boolean, ByVal inttabNo As Integer)
        Try
            Select Case inttabNo
                Case 2
                    rbtn_Form7.Checked = bool
                    rbtn_form5.Checked = bool
                Case 3
                    rbtn_Form1.Checked = bool
                    rbtn_Form2.Checked = bool
                    rbtn_Form3.Checked = bool
                    rbtn_Form53.Checked = bool
                    rbtn_Esic_TIC.Checked = bool
                Case 1
                    rbtn_EmpWise.Checked = bool
                    rbtn_DeptWise.Checked = bool
                    rbtn_BranchWise.Checked = bool
                    rbtn_ComWise.Checked = bool
                    rbtn_eReturn.Checked = bool
                    rbtn_Challan.Checked = bool
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Limits both date pickers to the date span that GetMax_MinDate reports for caller, MIN for
    ''' the lower bound and MAX for the upper. Only the date part of each bound is used. The bounds
    ''' stay in Min_Date and Max_Date, and the device object is disposed when Using ends. There is
    ''' no Try here, so a failure reaches the caller.
    ''' </summary>
    Private Sub FillDate(ByVal caller As Integer)
        Using Bcl As New BCLWorkforce.BCLDevice(G_ConString, caller, "SQL")
            Min_Date = Bcl.GetMax_MinDate(caller, "MIN", "SQL")
            Max_Date = Bcl.GetMax_MinDate(caller, "MAX", "SQL")
            dtp_From.MinDate = Min_Date.Date
            dtp_From.MaxDate = Max_Date.Date
            dtp_Till.MinDate = Min_Date.Date
            dtp_Till.MaxDate = Max_Date.Date
        End Using
    End Sub

    ''' <summary>
    ''' Empties the company search box; the change raises txt_SearchComp_TextChanged, which searches
    ''' with no text.
    ''' </summary>
    Private Sub btn_ClearComp_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        txt_SearchComp.Text = String.Empty
    End Sub
    ''' <summary>
    ''' Bound to the clear button and also to clicks on the department tab page itself, so clicking
    ''' the page surface resets the department search as well.
    ''' </summary>
    Private Sub btn_ClarDept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClarDept.Click, tp_Department.Click
        txt_SearchDept.Text = String.Empty
    End Sub
    ''' <summary>
    ''' Each of these clear buttons empties one search box, and the box's TextChanged handler then
    ''' searches again with no text.
    ''' </summary>
    Private Sub btn_ClearDesig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearDesig.Click
        txt_SearchDesig.Text = String.Empty
    End Sub
    Private Sub btn_ClearGrade_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearGrade.Click
        txt_SearchGrade.Text = String.Empty
    End Sub
    Private Sub btn_ClearShiftGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearShiftGroup.Click
        txt_SearchShiftGroup.Text = String.Empty
    End Sub
    Private Sub btn_ClearShift_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearShift.Click
        txt_SearchShift.Text = String.Empty
    End Sub

    Private Sub btn_ClearEmpGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearEmpGrp.Click
        txt_SearchEmpGrp.Text = String.Empty
    End Sub

    Private Sub btn_ClearPayGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearPayGrp.Click
        txt_SearchPayGrp.Text = String.Empty
    End Sub

    ''' <summary>
    ''' A new branch selection reruns Filter_EmployeeList, except while blnLoad is True.
    ''' </summary>
    Private Sub ddl_Branch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Branch.SelectedIndexChanged
        Try
            If blnLoad Then Exit Sub
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Commits an employee-list check-box edit as soon as the cell turns dirty, so the value is
    ''' stored without leaving the cell. Skipped while either blnLoad or blnCheckAll is True.
    ''' </summary>
    Private Sub dgv_EmpList_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If blnLoad Or blnCheckAll Then Exit Sub
            If TypeOf CType(dgv_EmpList, DataGridView).CurrentCell Is DataGridViewCheckBoxCell Then
                CType(dgv_EmpList, DataGridView).CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same commit on value change. Unlike pay-group ticks, an employee tick does not
    ''' rerun any filter.
    ''' </summary>
    Private Sub dgv_EmpList_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try
            If blnLoad Or blnCheckAll Then Exit Sub
            If TypeOf CType(dgv_EmpList, DataGridView).CurrentCell Is DataGridViewCheckBoxCell Then
                CType(dgv_EmpList, DataGridView).CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A click on the header of column 1 sorts the list by the row_num column, switching direction
    ''' on each click; blnSort holds the direction to use next. For example, with blnSort False the
    ''' click sorts descending and sets it True, and the next click sorts ascending and sets it back
    ''' to False.
    ''' </summary>
    Private Sub dgv_EmpList_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_EmpList.ColumnHeaderMouseClick
        Try
            If e.ColumnIndex = 1 Then
                If blnSort = True Then
                    dgv_EmpList.Sort(CType(dgv_EmpList.Columns("row_num"), DataGridViewColumn), System.ComponentModel.ListSortDirection.Ascending)
                    blnSort = False
                Else
                    dgv_EmpList.Sort(CType(dgv_EmpList.Columns("row_num"), DataGridViewColumn), System.ComponentModel.ListSortDirection.Descending)
                    blnSort = True
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the tab pages. When checked, all nine pages appear in a fixed order; when
    ''' unchecked, only the main and employee pages remain. Clearing first prevents duplicate pages
    ''' and fixes the order. Pages are added back from their fields.
    ''' </summary>
    Private Sub chk_AllTabs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllTabs.CheckedChanged
        Try
            If blnLoad Then Exit Sub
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
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Asks for a folder and builds the template path Esic_Template.xlsx inside it. Nothing changes
    ''' if the dialog is cancelled.
    ''' </summary>
    Private Sub btn_Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Browse.Click
        Try
            If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
                Dim TPath As String = ""
                TPath = FolderBrowserDialog1.SelectedPath.Trim()
                ' A backslash is added only when the trimmed path lacks one. For example, C:\
                ' gives C:\Esic_Template.xlsx, and D:\Reports gives D:\Reports\Esic_Template.xlsx.
                If TPath.Substring(TPath.Length - 1) = "\" Then
                    txt_BrowsePath.Text = TPath & "Esic_Template.xlsx"
                Else
                    txt_BrowsePath.Text = TPath & "\Esic_Template.xlsx"
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
