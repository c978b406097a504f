' Handles user input on a form that filters eight master-data grids and an employee list, and
' picks one report option from two groups of radio buttons. Each master grid is paired with a
' search box. Entering a cell stores that column's name in the shared strFieldNm, and a key typed
' on the grid is forwarded to the paired box. Each change to the box text calls
' Search_Master_TextChanged with that grid's source and search tables. The radio handlers set the
' form-level Caller number and show or hide the punch-type, machine, punch-from and continue-days
' controls. Each group unchecks the other through SetRadio, so one option stays selected across
' both groups.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class frm_ReportCaller_Daily
    Inherits System.Windows.Forms.Form

#Region "Mesr:Search"

    ''' <summary>
    ''' Runs on every keystroke and on every clear. It filters dgv_Company using Dt_Company as the
    ''' source table and Dt_SearchCompany as the search table, keyed by strFieldNm. The same
    ''' five-argument call, with source table first and search table last, repeats for each master
    ''' grid below.
    ''' </summary>
    Private Sub txt_SearchComp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchComp.TextChanged
        Try
            Search_Master_TextChanged(Dt_Company, dgv_Company, strFieldNm, txt_SearchComp, Dt_SearchCompany)
        Catch ex As Exception
            ' Any error from the search helper is shown in a message and then swallowed, so the
            ' form stays usable and typing can continue.
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Company_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellEnter
        Try
            ' While blnLoad is set, cell entries leave strFieldNm and the search label untouched.
            ' Without this guard, cells entered while the form is loading would change the search
            ' column.
            If blnLoad Then Exit Sub
            ' Remembers the entered column; each search box filters on its own grid's current column,
            ' and on strFieldNm only when that grid has none.
            strFieldNm = dgv_Company.Columns(e.ColumnIndex).Name
            ' The label becomes "Search " plus the column header, so a header of Name gives
            ' "Search Name".
            Lbl_SearchComp.Text = "Search " + dgv_Company.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Hands every character typed while the grid has focus to Data_Grid_KeyPress, together with
    ''' this grid's own search box.
    ''' </summary>
    Private Sub dgv_Company_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Company.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchComp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for departments, with Dt_Department as source and Dt_SearchDepartment as search
    ''' table.
    ''' </summary>
    Private Sub txt_SearchDept_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchDept.TextChanged
        Try
            Search_Master_TextChanged(Dt_Department, dgv_Department, strFieldNm, txt_SearchDept, Dt_SearchDepartment)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Department_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellEnter
        Try
            If blnLoad Then Exit Sub
            ' Writes the same strFieldNm that every other grid writes, so the field always holds
            ' the column last entered on any grid of the form.
            strFieldNm = dgv_Department.Columns(e.ColumnIndex).Name
            Lbl_SearchDept.Text = "Search " + dgv_Department.Columns(e.ColumnIndex).HeaderText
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
    ''' Same pattern for designations, with Dt_Designation and Dt_SearchDesignation.
    ''' </summary>
    Private Sub txt_SearchDesig_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchDesig.TextChanged
        Try
            Search_Master_TextChanged(Dt_Designation, dgv_Designation, strFieldNm, txt_SearchDesig, Dt_SearchDesignation)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Designation_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Designation.Columns(e.ColumnIndex).Name
            Lbl_SearchDesig.Text = "Search " + dgv_Designation.Columns(e.ColumnIndex).HeaderText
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

    ''' <summary>
    ''' Same pattern for grades, with Dt_Grade and Dt_SearchGrade.
    ''' </summary>
    Private Sub txt_SearchGrade_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchGrade.TextChanged
        Try
            Search_Master_TextChanged(Dt_Grade, dgv_Grade, strFieldNm, txt_SearchGrade, Dt_SearchGrade)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Grade.Columns(e.ColumnIndex).Name
            Lbl_SearchGrade.Text = "Search " + dgv_Grade.Columns(e.ColumnIndex).HeaderText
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

    ''' <summary>
    ''' Same pattern for shift groups, with Dt_ShiftGroup and Dt_SearchShiftGroup.
    ''' </summary>
    Private Sub txt_SearchShiftGroup_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchShiftGroup.TextChanged
        Try
            Search_Master_TextChanged(Dt_ShiftGroup, dgv_ShiftGroup, strFieldNm, txt_SearchShiftGroup, Dt_SearchShiftGroup)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_ShiftGroup_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellEnter
        Try
            If blnLoad Then Exit Sub
            ' Unlike the company, department, designation, grade and group grids, this handler
            ' updates no search label, so the shift-group label keeps its existing text.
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

    ''' <summary>
    ''' The shift grid's tables are Dt_ShiftMst and Dt_SearchShiftMst, passed in the same
    ''' source-then-search order.
    ''' </summary>
    Private Sub txt_SearchShift_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchShift.TextChanged
        Try
            Search_Master_TextChanged(Dt_ShiftMst, dgv_Shift, strFieldNm, txt_SearchShift, Dt_SearchShiftMst)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Shift_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellEnter
        Try
            If blnLoad Then Exit Sub
            ' As with shift groups, only strFieldNm changes here and no label is updated.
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

    ''' <summary>
    ''' Same pattern for employee groups, with Dt_EmpGrp and Dt_SearchEmpGrp.
    ''' </summary>
    Private Sub txt_SearchEmpGrp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchEmpGrp.TextChanged
        Try
            Search_Master_TextChanged(Dt_EmpGrp, dgv_EmpGrp, strFieldNm, txt_SearchEmpGrp, Dt_SearchEmpGrp)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGrp_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_EmpGrp.Columns(e.ColumnIndex).Name
            lbl_SearchEmpGrp.Text = "Search " + dgv_EmpGrp.Columns(e.ColumnIndex).HeaderText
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

    ''' <summary>
    ''' Same pattern for pay groups, with Dt_PayGrp and Dt_SearchPayGrp.
    ''' </summary>
    Private Sub txt_SearchPayGrp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchPayGrp.TextChanged
        Try
            Search_Master_TextChanged(Dt_PayGrp, dgv_PayGrp, strFieldNm, txt_SearchPayGrp, Dt_SearchPayGrp)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_PayGrp.Columns(e.ColumnIndex).Name
            lbl_SearchPayGrp.Text = "Search " + dgv_PayGrp.Columns(e.ColumnIndex).HeaderText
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


    Private Sub txt_Search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            ' When the employee list has rows and its current cell has column index -1, the text
            ' change is ignored and no filtering runs. With no rows, or no current cell, filtering
            ' goes ahead.
            If dgv_EmpList.RowCount > 0 Then
                If dgv_EmpList.CurrentCell IsNot Nothing AndAlso dgv_EmpList.CurrentCell.ColumnIndex = -1 Then Exit Sub
            End If
            ' Each change builds a new table from Filter_forSearch. That one table is passed as
            ' both the source and the search table, whereas the master grids keep two separate
            ' tables.
            Dim dt_filter As DataTable = Filter_forSearch()
            Search_Master_TextChanged(dt_filter, dgv_EmpList, strFieldNm, txt_Search, dt_filter)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEnter
        Try
            If blnLoad Then Exit Sub

            ' The employee list writes the same shared strFieldNm as the master grids, so
            ' txt_Search filters on whichever column was entered last anywhere on the form.
            strFieldNm = dgv_EmpList.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search " + dgv_EmpList.Columns(e.ColumnIndex).HeaderText

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpList.KeyPress
        Try
            ' With rows present, keys typed while column 0 is current are not forwarded to the
            ' search box, so they stay with that cell.
            If dgv_EmpList.RowCount > 0 Then
                If dgv_EmpList.CurrentCell.ColumnIndex = 0 Then Exit Sub
            End If
            ' A space is dropped while the search box is empty, so a search never starts with a
            ' leading blank. Once the box holds text, spaces are forwarded like any other key.
            If txt_Search.Text.Length = 0 And e.KeyChar = System.Char.Parse(" ") Then Exit Sub
            Data_Grid_KeyPress(txt_Search, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Method : Button Clear"

    ''' <summary>
    ''' Emptying the box raises its TextChanged event, which reruns Search_Master_TextChanged with
    ''' no text. Every clear button below works the same way for its own box.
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

    Private Sub btn_ClearEmpGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearEmpGrp.Click
        txt_SearchEmpGrp.Text = String.Empty
    End Sub

    Private Sub btn_ClearPayGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearPayGrp.Click
        txt_SearchPayGrp.Text = String.Empty
    End Sub

    ''' <summary>
    ''' A branch change after loading re-filters the employee list through Filter_EmployeeList.
    ''' Changes made while blnLoad is set are ignored.
    ''' </summary>
    Private Sub ddl_Branch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Branch.SelectedIndexChanged
        Try
            If blnLoad Then Exit Sub
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Datagrid Event"
    ''' <summary>
    ''' Commits a checkbox edit as soon as the cell turns dirty, so CellValueChanged fires on the
    ''' click itself rather than only when the user leaves the cell. Nothing is committed while the
    ''' form is loading or while blnCheckAll is True.
    ''' </summary>
    Private Sub dgv_EmpList_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        Try
            If blnLoad Or blnCheckAll = True Then Exit Sub
            If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same guards and the same checkbox commit as the dirty-state handler, applied when a
    ''' cell value changes.
    ''' </summary>
    Private Sub dgv_EmpList_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        Try
            If blnLoad Or blnCheckAll = True Then Exit Sub
            If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Radio Event"
    ''' <summary>
    ''' CheckedChanged fires both when a button gains its check and when it loses it, so this
    ''' handler runs in both cases. Each time, it hides the punch-type, machine and punch-from
    ''' controls, sets Caller to 18 and shows the continue-days box.
    ''' </summary>
    Private Sub rbtn_RptConAbsenti_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn_RptConAbsenti.CheckedChanged, rbtn_RptConLate.CheckedChanged, rbtn_RptEarlyDepartu.CheckedChanged
        Lbl_PunchType.Visible = False
        ddl_PunchType.Visible = False
        Lbl_MachineNo.Visible = False
        ddl_MachineNo.Visible = False
        Lbl_PunchFrom.Visible = False
        ddl_PunchFrom.Visible = False
        Caller = 18
        ShowContinueday(True)
    End Sub
    ''' <summary>
    ''' rbtn_Time_Loss is also handled in rbtTab2_CheckedChanged, so selecting it sets Caller 21
    ''' and unchecks the first set.
    ''' </summary>
    Private Sub RadioButton16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn_OTDate.CheckedChanged, rbtn_Time_Loss.CheckedChanged, rbtn_OTDepartment.CheckedChanged
        ' Mirrors the handler above but sets Caller to 21, and empties and hides the continue-days
        ' box. Like that handler, it also runs when one of its buttons is unchecked.
        Lbl_PunchType.Visible = False
        ddl_PunchType.Visible = False
        Lbl_MachineNo.Visible = False
        ddl_MachineNo.Visible = False
        Lbl_PunchFrom.Visible = False
        ddl_PunchFrom.Visible = False
        Caller = 21
        ShowContinueday(False)
    End Sub

    ''' <summary>
    ''' blnShow is typed Object and compared to False through late binding, so any value that
    ''' converts to False hides the box. Hiding also clears the text so no old day count remains.
    ''' Both branches place Lbl_FromDate at (350, 10). Showing puts the continue-days label at (350,
    ''' 35) and the box at (427, 31), below the from-date label.
    ''' </summary>
    Private Sub ShowContinueday(Optional ByVal blnShow As Object = False)
        Try
            If blnShow = False Then
                txt_ContinueDays.Text = ""
                txt_ContinueDays.Visible = False
                lbl_ContinueDays.Visible = False
                Lbl_FromDate.Location = New Point(350, 10)
            Else
                txt_ContinueDays.Visible = True
                lbl_ContinueDays.Visible = True
                Lbl_FromDate.Location = New Point(350, 10)
                lbl_ContinueDays.Location = New Point(350, 35)
                txt_ContinueDays.Location = New Point(427, 31)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs for all six second-group buttons. Only the button that has just become checked clears
    ''' the first group through SetRadio(False, 1), because the button losing its check raises the
    ''' same event.
    ''' </summary>
    Private Sub rbtTab2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtn_OTDate.CheckedChanged, rbtn_OTDepartment.CheckedChanged, rbtn_RptEarlyDepartu.CheckedChanged, rbtn_RptConLate.CheckedChanged, rbtn_RptConAbsenti.CheckedChanged, rbtn_Time_Loss.CheckedChanged
        Try
            Dim rbtSender As RadioButton = TryCast(sender, RadioButton)
            If rbtSender.Checked Then SetRadio(False, 1)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Covers all 24 first-group buttons. A newly checked button first clears the second group
    ''' through SetRadio(False, 2). That unchecking re-enters the Caller 18 or 21 handlers, so the
    ''' If chain must come afterwards to override their Caller value.
    ''' </summary>
    Private Sub rbtTab1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn_DlyAtt_Summary.CheckedChanged, rbtn_DlyAtt_Details.CheckedChanged, rbtn_EmpWiseSummary.CheckedChanged, rbtn_EmpWiseDtl.CheckedChanged, rbtn_ErlyArrival.CheckedChanged, rbtn_LateArrival.CheckedChanged, rbtn_ErlyDeparture.CheckedChanged, rbtn_LteDeparture.CheckedChanged, rbtn_Wo_Holiday.CheckedChanged, rbtn_HalfStatus.CheckedChanged, rbtn_present.CheckedChanged, rbtn_abs.CheckedChanged, rbtn_Onduty.CheckedChanged, _
        rbtn_PunchSummary.CheckedChanged, rbtn_PunchDetails.CheckedChanged, rbtn_PunchMatrixDateWise.CheckedChanged, rbtn_PunchByDate.CheckedChanged, rbtn_PunchWithDetails.CheckedChanged, rbtn_RawPunch.CheckedChanged, rbtn_DevicePunch.CheckedChanged, rbtn_PunchInOut.CheckedChanged, rbtnAllPunchWithImageTemp.CheckedChanged, rbtnInOutImageTemp.CheckedChanged, rbtnInOutTemp.CheckedChanged
        Try
            Dim rbtSender As RadioButton = TryCast(sender, RadioButton)
            If rbtSender.Checked Then SetRadio(False, 2)
            ' The ten attendance options give Caller 3, present, absent and on-duty give 1, the
            ' nine punch options from PunchSummary to AllPunchWithImageTemp give 2, and the two
            ' InOut temp options give 34. If no first-group button is checked, for example when
            ' this handler runs for a button being unchecked, Caller keeps its previous value.
            If rbtn_DlyAtt_Summary.Checked = True Then
                Caller = 3
            ElseIf rbtn_DlyAtt_Details.Checked = True Then
                Caller = 3
            ElseIf rbtn_EmpWiseSummary.Checked = True Then
                Caller = 3
            ElseIf rbtn_EmpWiseDtl.Checked = True Then
                Caller = 3
            ElseIf rbtn_ErlyArrival.Checked = True Then
                Caller = 3
            ElseIf rbtn_LateArrival.Checked = True Then
                Caller = 3
            ElseIf rbtn_ErlyDeparture.Checked = True Then
                Caller = 3
            ElseIf rbtn_LteDeparture.Checked = True Then
                Caller = 3
            ElseIf rbtn_Wo_Holiday.Checked = True Then
                Caller = 3
            ElseIf rbtn_HalfStatus.Checked = True Then
                Caller = 3
            ElseIf rbtn_present.Checked = True Then
                Caller = 1
            ElseIf rbtn_abs.Checked = True Then
                Caller = 1
            ElseIf rbtn_Onduty.Checked = True Then
                Caller = 1
            ElseIf rbtn_PunchSummary.Checked = True Then
                Caller = 2
                Lbl_PunchType.Visible = True
                ddl_PunchType.Visible = True
            ElseIf rbtn_PunchDetails.Checked = True Then
                Caller = 2
                Lbl_PunchType.Visible = True
                ddl_PunchType.Visible = True
            ElseIf rbtn_PunchMatrixDateWise.Checked = True Then
                Caller = 2
                Lbl_PunchType.Visible = True
                ddl_PunchType.Visible = True
            ElseIf rbtn_PunchByDate.Checked = True Then
                Caller = 2
                Lbl_PunchType.Visible = True
                ddl_PunchType.Visible = True
            ElseIf rbtn_PunchWithDetails.Checked = True Then
                Caller = 2
                Lbl_PunchType.Visible = True
                ddl_PunchType.Visible = True
            ElseIf rbtn_RawPunch.Checked = True Then
                Caller = 2
                Lbl_PunchType.Visible = True
                ddl_PunchType.Visible = True
            ElseIf rbtn_DevicePunch.Checked = True Then
                Caller = 2
                Lbl_PunchType.Visible = True
                ddl_PunchType.Visible = True
            ElseIf rbtn_PunchInOut.Checked = True Then
                Caller = 2
                Lbl_PunchType.Visible = False
                ddl_PunchType.Visible = False
            ElseIf rbtnAllPunchWithImageTemp.Checked = True Then
                Caller = 2
            ElseIf rbtnInOutImageTemp.Checked = True Then
                Caller = 34
            ElseIf rbtnInOutTemp.Checked = True Then
                Caller = 34
            End If

            ' Hides every punch filter for Caller 1, for AllPunchWithImageTemp and for the two
            ' Caller 34 options. It also hides them for 18 or 21, which Caller can still hold when
            ' no first-group button is checked. For example, PunchInOut gives Caller 2 with punch
            ' type hidden, so only machine and punch-from show, while RawPunch shows all three.
            If rbtn_abs.Checked Or rbtn_present.Checked Or rbtn_Onduty.Checked Or rbtnAllPunchWithImageTemp.Checked Or Caller = 18 Or Caller = 21 Or Caller = 34 Then
                ddl_PunchFrom.Visible = False
                ddl_MachineNo.Visible = False
                Lbl_MachineNo.Visible = False
                Lbl_PunchFrom.Visible = False
                Lbl_PunchType.Visible = False
                ddl_PunchType.Visible = False
            Else
                ddl_PunchFrom.Visible = True
                ddl_MachineNo.Visible = True
                Lbl_MachineNo.Visible = True
                Lbl_PunchFrom.Visible = True
            End If
            ' Caller 3 options go through the Else branch above and so keep machine and
            ' punch-from. Punch type is hidden here because an earlier selection may have left it
            ' visible. For example, LateArrival ends up showing only machine number and
            ' punch-from.
            If Caller = 3 Then
                Lbl_PunchType.Visible = False
                ddl_PunchType.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets every button of one group to the given state. Group 1 is the 24 first-group buttons,
    ''' and group 2 is the six second-group buttons plus the continue-days label and box. Any other
    ''' number changes nothing. Each actual change raises that button's CheckedChanged, which
    ''' re-enters the handlers above.
    ''' </summary>
    Public Sub SetRadio(ByVal bool As Boolean, ByVal inttabNo As Integer)
        Try
            Select Case inttabNo
                Case 1
                    rbtn_DlyAtt_Summary.Checked = bool
                    rbtn_DlyAtt_Details.Checked = bool
                    rbtn_EmpWiseSummary.Checked = bool
                    rbtn_EmpWiseDtl.Checked = bool
                    rbtn_ErlyArrival.Checked = bool
                    rbtn_LateArrival.Checked = bool
                    rbtn_ErlyDeparture.Checked = bool
                    rbtn_LteDeparture.Checked = bool
                    rbtn_present.Checked = bool
                    rbtn_abs.Checked = bool
                    rbtn_PunchSummary.Checked = bool
                    rbtn_PunchDetails.Checked = bool
                    rbtn_PunchMatrixDateWise.Checked = bool
                    rbtn_PunchByDate.Checked = bool
                    rbtn_PunchWithDetails.Checked = bool
                    rbtn_Wo_Holiday.Checked = bool
                    rbtn_HalfStatus.Checked = bool
                    rbtn_Onduty.Checked = bool
                    rbtn_RawPunch.Checked = bool
                    rbtn_DevicePunch.Checked = bool
                    rbtn_PunchInOut.Checked = bool
                    rbtnAllPunchWithImageTemp.Checked = bool
                    rbtnInOutImageTemp.Checked = bool
                    rbtnInOutTemp.Checked = bool
                Case 2
                    rbtn_RptConAbsenti.Checked = bool
                    rbtn_RptConLate.Checked = bool
                    rbtn_RptEarlyDepartu.Checked = bool
                    rbtn_OTDate.Checked = bool
                    rbtn_OTDepartment.Checked = bool
                    rbtn_Time_Loss.Checked = bool
                    ' These two lines run after the six buttons are unchecked. As a result they
                    ' override the ShowContinueday(True) that the Caller 18 handler runs when one
                    ' of its buttons loses its check.
                    txt_ContinueDays.Visible = bool
                    lbl_ContinueDays.Visible = bool
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

#Region "Method :Membership Show"
    Private Sub dgv_EmpList_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_EmpList.ColumnHeaderMouseClick
        Try
            ' Only a click on the header of column index 1 sorts, and it sorts by the row_num
            ' column, not by the clicked column.
            If e.ColumnIndex = 1 Then
                ' blnSort flips on each click. When it is True the grid sorts ascending and the
                ' flag becomes False, so the next click sorts descending and sets it back to True.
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
#End Region


End Class
