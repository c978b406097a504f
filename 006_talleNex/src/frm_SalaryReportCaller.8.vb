' Event handlers for a salary report selection form whose filter tabs each pair a search text box,
' a grid and a label: company, department, designation, grade, shift group, shift, employee group,
' pay group, allowance and the employee list. Typing in a grid is forwarded to its search box
' through Data_Grid_KeyPress, and the box's TextChanged calls Search_Master_TextChanged with the
' master table, the grid, strFieldNm, the box and a search table. Every grid shares the single
' strFieldNm field, which its CellEnter handler overwrites, so the column name passed is whichever
' grid cell was entered last. Many handlers return at once while the shared blnLoad flag is True.
' The report radio buttons set Caller and the locked ddl_FilterBy index before calling
' Filter_forSearch, and the employee list search gets its table from Filter_forSearch on each
' keystroke.
Imports System.Data.OleDb

Partial Public Class frm_SalaryReportCaller
    Inherits System.Windows.Forms.Form

#Region "Control Event -------------------------------------------------------------"


    ''' <summary>
    ''' A check box click only marks the cell dirty; committing here makes the new value take effect
    ''' at once, before Filter_EmployeeList runs, instead of when the cell loses focus.
    ''' </summary>
    Private Sub dgv_PayGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_PayGrp.CurrentCellDirtyStateChanged
        Try
            ' Skips the commit and refilter while blnLoad is True.
            If blnLoad = True Then Exit Sub

            If TypeOf dgv_PayGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                ' Refilters the employee list on every pay group tick or untick, because pay group
                ' selections feed Filter_EmployeeList.
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Only commits the edit; unlike the pay group grid, a change to the allowance selection does
    ''' not refilter the employee list.
    ''' </summary>
    Private Sub dgv_Alw_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Alw.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub

            ' Other cell types keep the grid's normal edit and commit behaviour.
            If TypeOf dgv_Alw.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Alw.CommitEdit(DataGridViewDataErrorContexts.Commit)

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Commits allowance check box clicks at once so their value is current; no filtering follows.
    ''' </summary>
    Private Sub dgv_Alw_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Alw.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub

            If TypeOf dgv_Alw.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Alw.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Emptying txt_Search raises txt_Search_TextChanged, which reruns the employee search with
    ''' empty text.
    ''' </summary>
    Private Sub btn_Clear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub
    Private Sub txt_SearchComp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchComp.TextChanged
        Try
            ' strFieldNm is whatever column name the most recent CellEnter on any grid stored, not
            ' necessarily a dgv_Company column.
            Search_Master_TextChanged(Dt_Company, dgv_Company, strFieldNm, txt_SearchComp, Dt_SearchCompany)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Company_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellEnter
        Try
            If blnLoad = True Then Exit Sub

            ' Remembers the entered column; each search box filters on its own grid's current column,
            ' and on strFieldNm only when that grid has none.
            strFieldNm = dgv_Company.Columns(e.ColumnIndex).Name
            ' Shows the header text of the entered column so the user sees which field the company
            ' search uses.
            Lbl_SearchComp.Text = "Search " & dgv_Company.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Company_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Company.KeyPress
        Try
            ' Passes the key to Data_Grid_KeyPress with the company search box as the target.
            Data_Grid_KeyPress(txt_SearchComp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub txt_SearchDept_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchDept.TextChanged
        Try
            ' Same call pattern as the company search, using the department tables and grid.
            Search_Master_TextChanged(Dt_Department, dgv_Department, strFieldNm, txt_SearchDept, Dt_SearchDepartment)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Department_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellEnter
        Try
            If blnLoad = True Then Exit Sub

            ' Overwrites the shared strFieldNm with a department grid column name.
            strFieldNm = dgv_Department.Columns(e.ColumnIndex).Name
            Lbl_SearchDept.Text = "Search " & dgv_Department.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Department_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Department.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchDept, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Handles both the button and a click on the department tab page itself, so clicking that page
    ''' also empties its search box.
    ''' </summary>
    Private Sub btn_ClarDept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tp_Department.Click, btn_ClarDept.Click
        txt_SearchDept.Text = String.Empty
    End Sub
    Private Sub txt_SearchDesig_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchDesig.TextChanged
        Try
            ' Same call pattern, using the designation tables and grid.
            Search_Master_TextChanged(Dt_Designation, dgv_Designation, strFieldNm, txt_SearchDesig, Dt_SearchDesignation)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Designation_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellEnter
        Try
            If blnLoad = True Then Exit Sub

            strFieldNm = dgv_Designation.Columns(e.ColumnIndex).Name
            Lbl_SearchDesig.Text = "Search " & dgv_Designation.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Designation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Designation.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchDesig, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub btn_ClearDesig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearDesig.Click
        txt_SearchDesig.Text = String.Empty
    End Sub


    ''' <summary>
    ''' Also handles btn_ClearGrade.TextChanged, so a change to that button's caption reruns the
    ''' grade search too.
    ''' </summary>
    Private Sub txt_SearchGrade_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchGrade.TextChanged, btn_ClearGrade.TextChanged
        Try
            Search_Master_TextChanged(Dt_Grade, dgv_Grade, strFieldNm, txt_SearchGrade, Dt_SearchGrade)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Grade_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellEnter
        Try
            If blnLoad = True Then Exit Sub

            ' Overwrites the shared strFieldNm with a grade grid column name.
            strFieldNm = dgv_Grade.Columns(e.ColumnIndex).Name
            Lbl_SearchGrade.Text = "Search " & dgv_Grade.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Grade_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Grade.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchGrade, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub btn_ClearGrade_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearGrade.Click
        txt_SearchGrade.Text = String.Empty
    End Sub


    Private Sub txt_SearchShiftGroup_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchShiftGroup.TextChanged
        Try
            ' Same call pattern, using the shift group tables and grid.
            Search_Master_TextChanged(Dt_ShiftGroup, dgv_ShiftGroup, strFieldNm, txt_SearchShiftGroup, Dt_SearchShiftGroup)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_ShiftGroup_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellEnter
        Try
            If blnLoad = True Then Exit Sub

            ' Stores the column name only; no search label is updated for the shift group grid.
            strFieldNm = dgv_ShiftGroup.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_ShiftGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_ShiftGroup.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchShiftGroup, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub btn_ClearShiftGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearShiftGroup.Click
        txt_SearchShiftGroup.Text = String.Empty
    End Sub


    Private Sub txt_SearchShift_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchShift.TextChanged
        Try
            ' Same call pattern, using Dt_ShiftMst and Dt_SearchShiftMst with dgv_Shift.
            Search_Master_TextChanged(Dt_ShiftMst, dgv_Shift, strFieldNm, txt_SearchShift, Dt_SearchShiftMst)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Shift_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellEnter
        Try
            If blnLoad = True Then Exit Sub

            ' Like the shift group grid, this sets strFieldNm without updating a label.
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
    Private Sub btn_ClearShift_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearShift.Click
        txt_SearchShift.Text = String.Empty
    End Sub


    Private Sub txt_SearchEmpGrp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchEmpGrp.TextChanged
        Try
            ' Same call pattern, using the employee group tables and grid.
            Search_Master_TextChanged(Dt_EmpGrp, dgv_EmpGrp, strFieldNm, txt_SearchEmpGrp, Dt_SearchEmpGrp)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_EmpGrp_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellEnter
        Try
            If blnLoad = True Then Exit Sub

            strFieldNm = dgv_EmpGrp.Columns(e.ColumnIndex).Name
            lbl_SearchEmpGrp.Text = "Search " & dgv_EmpGrp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_EmpGrp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpGrp.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchEmpGrp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub btn_ClearEmpGrp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearEmpGrp.Click
        txt_SearchEmpGrp.Text = String.Empty
    End Sub


    Private Sub txt_SearchPayGrp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchPayGrp.TextChanged
        Try
            ' Searches the pay group grid; any rows it shows are the ones whose check boxes drive
            ' Filter_EmployeeList.
            Search_Master_TextChanged(Dt_PayGrp, dgv_PayGrp, strFieldNm, txt_SearchPayGrp, Dt_SearchPayGrp)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_PayGrp_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellEnter
        Try
            If blnLoad = True Then Exit Sub

            strFieldNm = dgv_PayGrp.Columns(e.ColumnIndex).Name
            lbl_SearchPayGrp.Text = "Search " & dgv_PayGrp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_PayGrp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_PayGrp.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchPayGrp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub btn_ClearPayGrp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearPayGrp.Click
        txt_SearchPayGrp.Text = String.Empty
    End Sub


    Private Sub txt_SearchAlw_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchAlw.TextChanged
        Try
            ' Passes Dt_SeacrhAlwMst as the search table for the allowance grid.
            Search_Master_TextChanged(Dt_AlwMst, dgv_Alw, strFieldNm, txt_SearchAlw, Dt_SeacrhAlwMst)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Alw_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Alw.CellEnter
        Try
            If blnLoad = True Then Exit Sub

            ' Overwrites the shared strFieldNm with an allowance grid column name.
            strFieldNm = dgv_Alw.Columns(e.ColumnIndex).Name
            lbl_SearchAlw.Text = "Search " & dgv_Alw.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Alw_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Alw.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchAlw, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub btn_ClearAlw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ClearAlw.Click
        txt_SearchAlw.Text = String.Empty
    End Sub


    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            ' When rows exist and the current cell sits in column index -1, the search is skipped;
            ' with no rows the search always runs.
            If dgv_EmpList.RowCount > 0 Then
                If dgv_EmpList.CurrentCell IsNot Nothing AndAlso dgv_EmpList.CurrentCell.ColumnIndex = -1 Then Exit Sub
            End If
            ' Filter_forSearch is called on every text change, so the employee search always runs
            ' on a freshly built table.
            Dim Dt_Search As DataTable
            Dt_Search = Filter_forSearch()
            ' The same table is passed as both the master and the search table, unlike the other
            ' grids, which keep two separate tables.
            Search_Master_TextChanged(Dt_Search, dgv_EmpList, strFieldNm, txt_Search, Dt_Search)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_EmpList_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEnter
        Try
            If blnLoad = True Then Exit Sub

            ' Sets strFieldNm, which txt_Search_TextChanged passes on for the employee search.
            strFieldNm = dgv_EmpList.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search " & dgv_EmpList.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_EmpList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpList.KeyPress
        Try
            ' Keys typed while column 0 holds the current cell are not forwarded to the search
            ' box.
            If dgv_EmpList.RowCount > 0 Then
                If dgv_EmpList.CurrentCell.ColumnIndex = 0 Then Exit Sub
            End If
            ' A space typed while the box is empty is dropped, so the search text never starts
            ' with a space.
            If txt_Search.Text.Length = 0 And e.KeyChar = " "c Then Exit Sub
            Data_Grid_KeyPress(txt_Search, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both for the button being cleared and for the one being set. Each run
    ''' reads the Checked states directly rather than sender, so the last run decides the result. If
    ''' none of the tested buttons is checked, only Filter_forSearch runs.
    ''' </summary>
    Private Sub RadioButtonAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn_Banksal.CheckedChanged, rbtn_BranchSumry.CheckedChanged, rbtn_DeptSumry.CheckedChanged, _
              rbtn_CompanySumry.CheckedChanged, rbtn_Gratuity.CheckedChanged, rbtn_ArrearDetail.CheckedChanged _
          , rbtn_empmonthly.CheckedChanged, rbtn_EmpSalary.CheckedChanged, rbtn_ExGratiaPaid.CheckedChanged, rbtn_LeaveEncash.CheckedChanged _
          , rbtn_PaidDtl.CheckedChanged, rbtn_PaidMatrix.CheckedChanged, rbtn_RateMatrix.CheckedChanged, rbtn_SalSumry.CheckedChanged _
          , rbtn_PaySlip.CheckedChanged, rbtnSalaryRegister.CheckedChanged, rbtn_SalVariance.CheckedChanged, rbtn_ClaimReimbursement.CheckedChanged _
          , rbtn_PaidReimbursement.CheckedChanged
        ' The payslip report uses Caller 4, locks ddl_FilterBy at index 2 and shows the payslip
        ' template, default template and page options.
        If rbtn_PaySlip.Checked = True Then
            Caller = 4
            ddl_FilterBy.SelectedIndex = 2
            ddl_FilterBy.Enabled = False
            ddl_tempPayslip.Visible = True
            chk_defaultTemp.Visible = True
            chk_PayslipOnNewPage.Visible = True
            chk_ShowPayslip.Visible = True

        ElseIf rbtn_SalSumry.Checked = True Or rbtn_PaidMatrix.Checked = True Or rbtn_RateMatrix.Checked = True Or rbtn_PaidDtl.Checked = True Or rbtn_BranchSumry.Checked = True Or _
            rbtn_DeptSumry.Checked = True Or rbtn_CompanySumry.Checked = True Or rbtn_EmpSalary.Checked = True Or rbtn_Banksal.Checked = True Or _
            rbtnSalaryRegister.Checked = True _
            Or rbtn_SalVariance.Checked = True _
            Or rbtn_ClaimReimbursement.Checked = True _
            Or rbtn_PaidReimbursement.Checked = True Then
            ' These summary, matrix, register, variance and reimbursement reports use Caller 5
            ' with ddl_FilterBy locked at index 2 and the payslip options hidden.
            Caller = 5
            ddl_tempPayslip.Visible = False
            chk_defaultTemp.Visible = False
            ddl_FilterBy.SelectedIndex = 2
            ddl_FilterBy.Enabled = False
            chk_PayslipOnNewPage.Visible = False
            chk_ShowPayslip.Visible = False
        ElseIf rbtn_empmonthly.Checked = True Or rbtn_ExGratiaPaid.Checked = True Or rbtn_Gratuity.Checked = True Or rbtn_ArrearDetail.Checked = True Or rbtn_LeaveEncash.Checked = True Then
            Caller = 5
            ddl_tempPayslip.Visible = False
            chk_defaultTemp.Visible = False
            ddl_FilterBy.SelectedIndex = 1
            ddl_FilterBy.Enabled = False
            chk_PayslipOnNewPage.Visible = False
            chk_ShowPayslip.Visible = False
        End If
        ' Runs after Caller and ddl_FilterBy are set, so it sees the values chosen above.
        Filter_forSearch()

    End Sub
    ''' <summary>
    ''' Builds a BCLDevice from G_ConString and the given caller, reads the minimum and maximum
    ''' dates and applies them as the bounds of both date pickers. The Using block disposes the
    ''' device afterwards.
    ''' </summary>
    Private Sub FillDate(ByVal caller As Integer)
        Using DateObj As New BCLWorkforce.BCLDevice(G_ConString, caller, "SQL")
            ' Min_Date and Max_Date are form fields, so the fetched range stays available after
            ' this method returns.
            Min_Date = DateObj.GetMax_MinDate(caller, "MIN", "SQL")
            Max_Date = DateObj.GetMax_MinDate(caller, "MAX", "SQL")
            ' Dropping the time part with .Date makes each bound a whole day rather than a point
            ' in time.
            dtp_From.MinDate = Min_Date.Date
            dtp_From.MaxDate = Max_Date.Date
            dtp_Till.MinDate = Min_Date.Date
            dtp_Till.MaxDate = Max_Date.Date
        End Using
    End Sub
    ''' <summary>
    ''' Has no Handles clause in this class; when it runs, clearing the box raises
    ''' txt_SearchComp_TextChanged and reruns the company search.
    ''' </summary>
    Private Sub btn_ClearComp_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        txt_SearchComp.Text = String.Empty
    End Sub

    Private Sub ddl_Branch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Branch.SelectedIndexChanged
        Try
            If blnLoad = True Then Exit Sub
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_EmpList_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' blnCheckAll also suppresses the commit, so a bulk check or uncheck of the employee
            ' list does not commit cell by cell.
            If blnLoad = True Or blnCheckAll = True Then Exit Sub
            If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same guards as the dirty state handler; it commits the check box edit when a value changes
    ''' outside load and bulk checking.
    ''' </summary>
    Private Sub dgv_EmpList_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try
            If blnLoad = True Or blnCheckAll = True Then Exit Sub
            If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Only a click on column index 1's header acts; it sorts by the row_num column rather than by
    ''' the clicked column.
    ''' </summary>
    Private Sub dgv_EmpList_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_EmpList.ColumnHeaderMouseClick
        Try
            If e.ColumnIndex = 1 Then
                ' blnSort True means the last sort was descending. From False, the first click
                ' sorts descending and sets True; the next click sorts ascending and sets False.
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

    Private Sub chk_AllTabs_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllTabs.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllTabs.Checked = True Then
                ' The tab control is cleared and refilled in a fixed order, so the page order
                ' never depends on earlier toggles.
                TC_Filteration.TabPages.Clear()
                ' Checked shows ten pages from tp_Main through tp_Employee.
                TC_Filteration.TabPages.Add(tp_Main)
                TC_Filteration.TabPages.Add(tp_Company)
                TC_Filteration.TabPages.Add(tp_Department)
                TC_Filteration.TabPages.Add(tp_Designation)
                TC_Filteration.TabPages.Add(tp_Grade)
                TC_Filteration.TabPages.Add(tp_Shift)
                TC_Filteration.TabPages.Add(tp_EmpGrp)
                TC_Filteration.TabPages.Add(tp_PayGrp)
                TC_Filteration.TabPages.Add(tp_AlwMst)
                TC_Filteration.TabPages.Add(tp_Employee)
            Else
                ' Unchecked keeps only the main and employee pages.
                TC_Filteration.TabPages.Clear()
                TC_Filteration.TabPages.Add(tp_Main)
                TC_Filteration.TabPages.Add(tp_Employee)
            End If
        Catch ex As Exception
            ' This handler reports errors with MsgBox showing only the message, not through
            ' ShowErrorMessage.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Click is used rather than CheckedChanged, so this runs for user clicks only and not when
    ''' code sets Checked.
    ''' </summary>
    Private Sub chk_PayslipOnNewPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_PayslipOnNewPage.Click
        Try
            ' Each payslip on a new page forces Show Payslip on and locks it; clearing the option
            ' unticks Show Payslip and unlocks it.
            If chk_PayslipOnNewPage.Checked = True Then
                chk_ShowPayslip.Checked = True
                chk_ShowPayslip.Enabled = False
            Else
                chk_ShowPayslip.Checked = False
                chk_ShowPayslip.Enabled = True
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

#End Region

End Class
