' Handles the filter panels of the employee transfer report form. Entering a grid cell stores that
' column's name in the shared strFieldNm and retitles the grid's search label, and keys typed in a
' grid go, with the matching search box, to Data_Grid_KeyPress. Search box changes run
' Search_Master_TextChanged against a grid and its tables, and each "all" check box ticks or
' clears the chk column of every row in its grid, then calls Filter_EmployeeList. Two sets of nine
' radio buttons pick the report: checking one refilters, switches ddl_Status and ddl_FilterBy, and
' clears the other set through SetRadio. The cell-entry and "all" check box handlers return at
' once while blnLoad is True.
Partial Public Class frm_EmpTransferReport
    Inherits System.Windows.Forms.Form

    Private Sub dgv_PayGrp_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellEnter
        Try

            ' Skipped while blnLoad is True, so neither strFieldNm nor the label changes during
            ' that phase.
            If blnLoad = True Then Exit Sub
            ' strFieldNm is shared by every grid on the form, so the column entered last in any
            ' grid decides the field searched next. For example, entering a column headed "Pay
            ' Group" sets the label to "Search Pay Group".
            strFieldNm = dgv_PayGrp.Columns(e.ColumnIndex).Name
            lbl_SearchPayGrp.Text = "Search " & dgv_PayGrp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_PayGrp.KeyPress
        Try
            ' Passes the typed character with the pay group search box, so typing while this grid
            ' has focus feeds its own search box rather than txt_Search.
            Data_Grid_KeyPress(txt_SearchPayGrp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Also wired to btn_ClearGrade.TextChanged, so a change to that button's caption reruns the
    ''' grade search as well.
    ''' </summary>
    Private Sub txt_SearchGrade_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearGrade.TextChanged, txt_SearchGrade.TextChanged
        Try
            ' The grade search uses the grade grid's current column; strFieldNm, which is shared by
            ' every grid, is used only when the grade grid has no current cell.
            Search_Master_TextChanged(Dt_Grade, dgv_Grade, strFieldNm, txt_SearchGrade, Dt_SearchGrade)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    Private Sub dgv_Grade_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellEnter
        Try


            If blnLoad = True Then Exit Sub
            ' Same shared field as the other grids: after a grade column is entered, the employee
            ' search at txt_Search also uses this column name.
            strFieldNm = dgv_Grade.Columns(e.ColumnIndex).Name
            Lbl_SearchGrade.Text = "Search " & dgv_Grade.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Grade.KeyPress
        Try
            ' Typing in the grade grid goes to txt_SearchGrade, which in turn raises the grade
            ' search handler above.
            Data_Grid_KeyPress(txt_SearchGrade, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_Search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try

            ' Returns without searching when the grid has rows and its current cell reports column
            ' index -1. The two earlier AndAlso tests stop the ColumnIndex read from running on a
            ' null CurrentCell.
            If dgv_EmpList.RowCount > 0 AndAlso dgv_EmpList.CurrentCell IsNot Nothing AndAlso dgv_EmpList.CurrentCell.ColumnIndex = -1 Then Exit Sub
            ' Filter_forSearch supplies one table, which is passed both as the source and as the
            ' search table. The grade search, by contrast, keeps Dt_Grade and Dt_SearchGrade
            ' apart.
            Dim dtSource As DataTable = Filter_forSearch()
            Search_Master_TextChanged(dtSource, dgv_EmpList, strFieldNm, txt_Search, dtSource)

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    Private Sub dgv_EmpList_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEnter
        Try


            If blnLoad = True Then Exit Sub
            ' Unlike the key handler below, this has no column-0 check, so entering column 0 still
            ' sets strFieldNm and the label.
            strFieldNm = dgv_EmpList.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search " & dgv_EmpList.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpList.KeyPress
        Try
            ' Typing is not forwarded to the search while the current cell is in column 0.
            If dgv_EmpList.RowCount > 0 AndAlso dgv_EmpList.CurrentCell.ColumnIndex = 0 Then Exit Sub
            ' A space typed into an empty search box is dropped, so a search can't begin with a
            ' blank. Spaces after the first character still pass through.
            If txt_Search.Text.Length = 0 And e.KeyChar = " " Then Exit Sub
            Data_Grid_KeyPress(txt_Search, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    Private Sub chk_AllComp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllComp.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllComp.Checked = True Then
                ' Sets the chk cell of every company row to match the box. With no rows the range
                ' 0 To -1 runs zero times, and only the refilter below happens.
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company.Item("chk", intRowCheck).Value = CheckState.Checked
                Next
            Else
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company.Item("chk", intRowCheck).Value = CheckState.Unchecked
                Next
            End If
            ' Dt_SearchCompany ends up referring to the same DataTable object as Dt_Company, not a
            ' copy; the new table created first is replaced at once.
            Dt_SearchCompany = New DataTable
            Dt_SearchCompany = Dt_Company
            ' The refilter runs only after every chk cell has been updated, so it sees the full
            ' new selection.
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    Private Sub chk_AllDept_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllDept.CheckedChanged
        Try

            If blnLoad = True Then Exit Sub
            ' Same pattern as the company box, except that no search table is reset before
            ' refiltering.
            If chk_AllDept.Checked = True Then
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department.Item("chk", intRowCheck).Value = CheckState.Checked
                Next
            Else
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department.Item("chk", intRowCheck).Value = CheckState.Unchecked
                Next

            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllDesig_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllDesig.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            ' Designation rows are ticked or cleared the same way, then the employee list is
            ' refiltered.
            If chk_AllDesig.Checked = True Then
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation.Item("chk", intRowCheck).Value = CheckState.Checked
                Next
            Else
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation.Item("chk", intRowCheck).Value = CheckState.Unchecked
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllGrade_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllGrade.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            ' Grade rows follow the same pattern; unchecking clears every row, including rows
            ' checked one by one earlier.
            If chk_AllGrade.Checked = True Then
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade.Item("chk", intRowCheck).Value = CheckState.Checked
                Next
            Else
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade.Item("chk", intRowCheck).Value = CheckState.Unchecked
                Next

            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    Private Sub chk_AllShiftGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllShiftGroup.CheckedChanged
        Try

            If blnLoad = True Then Exit Sub
            ' Shift group rows follow the same pattern.
            If chk_AllShiftGroup.Checked = True Then
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1
                    dgv_ShiftGroup.Item("chk", intRowCheck).Value = CheckState.Checked
                Next
            Else
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1
                    dgv_ShiftGroup.Item("chk", intRowCheck).Value = CheckState.Unchecked
                Next

            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllShift_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllShift.CheckedChanged
        Try

            If blnLoad = True Then Exit Sub
            ' Shift rows follow the same pattern.
            If chk_AllShift.Checked = True Then
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift.Item("chk", intRowCheck).Value = CheckState.Checked
                Next
            Else
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift.Item("chk", intRowCheck).Value = CheckState.Unchecked
                Next

            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub chk_AllEmpGrp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllEmpGrp.CheckedChanged
        Try

            If blnLoad = True Then Exit Sub
            ' Employee group rows follow the same pattern.
            If chk_AllEmpGrp.Checked = True Then
                For intRowCheck = 0 To dgv_EmpGrp.Rows.Count - 1
                    dgv_EmpGrp.Item("chk", intRowCheck).Value = CheckState.Checked
                Next
            Else
                For intRowCheck = 0 To dgv_EmpGrp.Rows.Count - 1
                    dgv_EmpGrp.Item("chk", intRowCheck).Value = CheckState.Unchecked
                Next

            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllPayGrp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllPayGrp.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            ' Pay group rows follow the same pattern, the last of the seven "all" boxes.
            If chk_AllPayGrp.Checked = True Then
                For intRowCheck = 0 To dgv_PayGrp.Rows.Count - 1
                    dgv_PayGrp.Item("chk", intRowCheck).Value = CheckState.Checked
                Next
            Else
                For intRowCheck = 0 To dgv_PayGrp.Rows.Count - 1
                    dgv_PayGrp.Item("chk", intRowCheck).Value = CheckState.Unchecked
                Next

            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_Status_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Call Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sets Checked on all nine buttons of one set: inttabNo 2 picks the report-type set, 1 picks
    ''' the employee set, and any other number changes nothing. It is called with False to clear the
    ''' set opposite the one just chosen.
    ''' </summary>
    Public Sub SetRadio(ByVal bool As Boolean, ByVal inttabNo As Integer)
        Try
            Select Case inttabNo
                Case 2
                    rbtn_BranchReport.Checked = bool
                    rbtn_CompanyReport.Checked = bool
                    rbtn_DepartmentReport.Checked = bool
                    rbtn_DesignReport.Checked = bool
                    rbtn_GradeReport.Checked = bool
                    rbtn_HolidayGrpReport.Checked = bool
                    rbtn_ShiftGrpReport.Checked = bool
                    rbtn_LeaveReport.Checked = bool
                    rbtn_EmpGrpReport.Checked = bool

                Case 1
                    rbtn_EmpCompany.Checked = bool
                    rbtn_EmpBranchDetail.Checked = bool
                    rbtn_EmpDept.Checked = bool
                    rbtn_EmpDesign.Checked = bool
                    rbtn_EmpempGrp.Checked = bool
                    rbtn_EmpGrade.Checked = bool
                    rbtn_EmpHolidayGrp.Checked = bool
                    rbtn_EmpLeavegrp.Checked = bool
                    rbtn_EmpShiftGrp.Checked = bool

            End Select
        Catch ex As Exception
            ' Errors here are shown with MsgBox and only the message text, not through
            ' ShowErrorMessage.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub rbtn_EmpCompany_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn_EmpBranchDetail.CheckedChanged, rbtn_EmpCompany.CheckedChanged, rbtn_EmpShiftGrp.CheckedChanged, rbtn_EmpHolidayGrp.CheckedChanged, rbtn_EmpempGrp.CheckedChanged, rbtn_EmpGrade.CheckedChanged, rbtn_EmpDesign.CheckedChanged, rbtn_EmpDept.CheckedChanged, rbtn_EmpLeavegrp.CheckedChanged
        Try
            Dim rbtn As RadioButton = TryCast(sender, RadioButton)
            ' Only the button that became checked acts. Unchecked events, including those raised
            ' by SetRadio, fall through, which keeps the two sets from re-triggering each other.
            If rbtn.Checked = True Then

                ' The employee set uses ddl_Status and turns ddl_FilterBy off; the report-type set
                ' below does the reverse.
                ddl_Status.Visible = True ' Visiblity of combo should be true 
                ddl_FilterBy.Enabled = False ' False When User Wants to Filterthem on Resp Controls
                Call Filter_EmployeeList()
                ' Clears the report-type set (tab 2) after refiltering, so no report-type button
                ' stays checked alongside this one.
                Call SetRadio(False, 2)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub rbtn_BranchReport_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtn_BranchReport.CheckedChanged, rbtn_DesignReport.CheckedChanged, rbtn_DepartmentReport.CheckedChanged, rbtn_CompanyReport.CheckedChanged, rbtn_HolidayGrpReport.CheckedChanged, rbtn_GradeReport.CheckedChanged, rbtn_LeaveReport.CheckedChanged, rbtn_ShiftGrpReport.CheckedChanged, rbtn_EmpGrpReport.CheckedChanged
        Try
            Dim rbtn As RadioButton = TryCast(sender, RadioButton)
            If rbtn.Checked = True Then
                ' Here the refilter runs before ddl_Status is hidden and ddl_FilterBy is enabled,
                ' the reverse of the employee set's order.
                Call Filter_EmployeeList()
                ddl_Status.Visible = False  'False Wen Status is not used
                ddl_FilterBy.Enabled = True
                ' Clears the employee set (tab 1); those unchecked buttons raise events that the
                ' handler above ignores.
                Call SetRadio(False, 1)

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This is the handler wired to ddl_Status. A status change refilters the employee list with no
    ''' blnLoad check.
    ''' </summary>
    Private Sub ddl_Status_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Status.SelectedIndexChanged
        Try
            Call Filter_EmployeeList()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
