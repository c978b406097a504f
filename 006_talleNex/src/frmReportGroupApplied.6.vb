' Handles the search, selection and save side of a form that assigns a chosen set of employees to
' a named report group. Each master grid (department, designation, grade, shift group, shift,
' employee) is paired with a search box. Typing in a grid sends the key to its box through
' ModGeneral.Data_Grid_KeyPress. The box's TextChanged passes the table, grid and box to
' ModGeneral.Search_Master_TextChanged, and entering a cell records that column's name in the
' shared field strFieldNm. Checkbox edits in the employee grid are committed at once, guarded by
' blnLoad and blnCheckAll. Saving checks the names, gathers the ticked rows of Dt_EmpList, gets a
' group ID for new entries, rejects duplicates, then gives the rows and a delete of the group's
' old rows to BulkInsert_tran and closes the form on success.
Partial Public Class frmReportGroupApplied
    Inherits System.Windows.Forms.Form

#Region " Variables "

#End Region

#Region " Department "

    ' Fill then Search by department
    Private Sub txt_SearchDept_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchDept.TextChanged
        Try
            ' strFieldNm is shared by all six grids, so the value passed is whichever column was
            ' last entered in any grid, not necessarily one of dgv_Department's. Dt_Department is
            ' the source table and Dt_SearchDepartment the search table.
            ModGeneral.Search_Master_TextChanged(Dt_Department, dgv_Department, strFieldNm, txt_SearchDept, Dt_SearchDepartment)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ' Cellenter event to select column
    Private Sub dgv_Department_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellEnter
        Try
            ' Skipped while blnLoad is set, so cells entered as the grid is being filled change
            ' neither strFieldNm nor the label.
            If blnLoad Then Exit Sub

            ' Remembers the entered column; each search box filters on its own grid's current column,
            ' and on strFieldNm only when that grid has none.
            strFieldNm = dgv_Department.Columns(e.ColumnIndex).Name
            ' The label follows the entered column's header, e.g. a column headed Name shows
            ' "Search Name".
            Lbl_SearchDept.Text = "Search " + dgv_Department.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ' search textbox is focused.
    Private Sub dgv_Department_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Department.KeyPress
        Try
            ' Passes the typed character together with txt_SearchDept to
            ' ModGeneral.Data_Grid_KeyPress; the key gets no other handling here.
            ModGeneral.Data_Grid_KeyPress(txt_SearchDept, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

#End Region

#Region " Designation "

    ' Fill then Search by designation
    Private Sub txt_SearchDesig_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchDesig.TextChanged
        Try
            ' Same pattern as the department search, with Dt_Designation as source and
            ' Dt_SearchDesignation as search table.
            ModGeneral.Search_Master_TextChanged(Dt_Designation, dgv_Designation, strFieldNm, txt_SearchDesig, Dt_SearchDesignation)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ' Cellenter event to select column
    Private Sub dgv_Designation_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellEnter
        Try
            If blnLoad Then Exit Sub

            ' The column name recorded here is also what every other search box receives until a
            ' cell in another grid is entered.
            strFieldNm = dgv_Designation.Columns(e.ColumnIndex).Name
            Lbl_SearchDesig.Text = "Search " + dgv_Designation.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ' search textbox is focused.
    Private Sub dgv_Designation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Designation.KeyPress
        Try
            ModGeneral.Data_Grid_KeyPress(txt_SearchDesig, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

#End Region

#Region " Grade "

    ' Fill then search by grade
    Private Sub txt_SearchGrade_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchGrade.TextChanged
        Try
            ' Grade search uses Dt_Grade as source and Dt_SearchGrade as search table, with the
            ' shared strFieldNm.
            ModGeneral.Search_Master_TextChanged(Dt_Grade, dgv_Grade, strFieldNm, txt_SearchGrade, Dt_SearchGrade)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ' Cellenter event to select column
    Private Sub dgv_Grade_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellEnter
        Try
            If blnLoad Then Exit Sub

            ' Only runs when not loading; updates the shared column name and the grade search
            ' label.
            strFieldNm = dgv_Grade.Columns(e.ColumnIndex).Name
            Lbl_SearchGrade.Text = "Search " + dgv_Grade.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ' search textbox is focused.
    Private Sub dgv_Grade_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Grade.KeyPress
        Try
            ModGeneral.Data_Grid_KeyPress(txt_SearchGrade, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region " ShiftGroup "

    ' Fill then search by shift group
    Private Sub txt_SearchShiftGroup_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchShiftGroup.TextChanged
        Try
            ' Shift group search uses Dt_ShiftGroup and Dt_SearchShiftGroup.
            ModGeneral.Search_Master_TextChanged(Dt_ShiftGroup, dgv_ShiftGroup, strFieldNm, txt_SearchShiftGroup, Dt_SearchShiftGroup)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ' Cellenter event to select column
    Private Sub dgv_ShiftGroup_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellEnter
        Try
            If blnLoad Then Exit Sub

            ' Only strFieldNm is updated here; unlike the department, designation, grade and
            ' employee grids, no search label is changed.
            strFieldNm = dgv_ShiftGroup.Columns(e.ColumnIndex).Name

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ' search textbox is focused.
    Private Sub dgv_ShiftGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_ShiftGroup.KeyPress
        Try
            ModGeneral.Data_Grid_KeyPress(txt_SearchShiftGroup, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region " Shift "
    ' Fill then search by shift code
    Private Sub txt_SearchShift_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchShift.TextChanged
        Try
            ' The shift grid's tables are Dt_ShiftMst as source and Dt_SearchShiftMst as search
            ' table.
            ModGeneral.Search_Master_TextChanged(Dt_ShiftMst, dgv_Shift, strFieldNm, txt_SearchShift, Dt_SearchShiftMst)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ' Cellenter event to select column
    Private Sub dgv_Shift_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellEnter
        Try
            If blnLoad Then Exit Sub

            ' As with shift groups, only the shared column name is recorded and no label is
            ' changed.
            strFieldNm = dgv_Shift.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ' search textbox is focused.
    Private Sub dgv_Shift_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Shift.KeyPress
        Try
            ModGeneral.Data_Grid_KeyPress(txt_SearchShift, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region " Employee "

    ' Fill then Finding Employee Search by Name/Code
    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            ' To avoid the Search Text Change During User Key Pressed on dgv_empList.

            If dgv_EmpList.RowCount > 0 Then
                ' When the grid has rows and the current cell is in column 0, the search is not
                ' rerun. So a text change raised while the user works in that column leaves the
                ' list as it is. With no rows, CurrentCell is not consulted.
                If dgv_EmpList.CurrentCell.ColumnIndex = 0 Then Exit Sub
            End If

            ' Dt_EmpList is passed as both the source and the search table, so this search acts on
            ' the same table the save reads. The save resets that view's RowFilter to strFilter
            ' before reading it.
            ModGeneral.Search_Master_TextChanged(Dt_EmpList, dgv_EmpList, strFieldNm, txt_Search, Dt_EmpList)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ' Cellenter event to select column
    Private Sub dgv_EmpList_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEnter
        Try
            If blnLoad Then Exit Sub

            strFieldNm = dgv_EmpList.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search " + dgv_EmpList.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ' search textbox is focused.
    Private Sub dgv_EmpList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpList.KeyPress
        Try
            ' To avoid the double search text changed.

            If dgv_EmpList.RowCount > 0 Then
                ' Keys typed while the current cell is in column 0 stay with the grid's own
                ' handling and never reach txt_Search.
                If dgv_EmpList.CurrentCell.ColumnIndex = 0 Then Exit Sub
            End If

            ' To avoid first text as blank

            If txt_Search.Text.Length = 0 And e.KeyChar = " " Then Exit Sub

            ' A space is not forwarded while txt_Search is still empty, so a search cannot begin
            ' with a blank; once the box holds text, spaces pass through.
            ModGeneral.Data_Grid_KeyPress(txt_Search, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

#End Region

#Region " Button Events "

    ' Button Clear Click
    Private Sub btn_ClearComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearComp.Click
        ' Setting Text to empty raises TextChanged when the box held text, so the matching search
        ' handler runs again with an empty search. An already empty box raises nothing. The clear
        ' buttons below work the same way.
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
    ''' Re-filters the employee list through Filter_EmployeeList whenever the branch changes, except
    ''' while blnLoad is set.
    ''' </summary>
    Private Sub ddl_Branch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Branch.SelectedIndexChanged
        Try
            If blnLoad Then Exit Sub

            Filter_EmployeeList()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    Private Sub dgv_EmpList_CurrentCellDirtyStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        Try
            ' A DataGridView keeps a checkbox edit pending until it is committed. Committing on
            ' the dirty-state change makes a tick take effect at once and raises CellValueChanged.
            ' blnCheckAll skips this while ticks are set in bulk.
            If blnLoad = True Or blnCheckAll = True Then Exit Sub

            If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    Private Sub dgv_EmpList_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        Try
            If blnLoad = True Or blnCheckAll = True Then Exit Sub

            ' Commits again if the current cell is a checkbox. Any exception here is caught and
            ' not shown, unlike in the other handlers.
            If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If

        Catch ex As Exception
        End Try
    End Sub

    Public Function IsAlreadyExistCommonMaster() As Boolean
        Using ObjMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "REPORTGROUPEMP", strDatabaseType, 1)
            ' Checks the trimmed name against the REPORTGROUPEMP master and passes the current
            ' intReportGroupID. For a new entry it must run after LoadMaxID has set that ID, as
            ' btn_Save_Click does.
            Return ObjMaster.IsAlreadyMasterName(txtName.Text.Trim, intReportGroupID, 0, strDatabaseType, Date.MinValue)
        End Using
    End Function

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            ' Both names must be non-blank after trimming; the check stops at the first empty one
            ' and gives it focus.
            If txtName.Text.Trim = String.Empty Then
                MsgBox("Please fill Name !", MsgBoxStyle.Exclamation)
                txtName.Focus()
                Exit Sub
            End If

            If txtShortName.Text.Trim = String.Empty Then
                MsgBox("Please fill Short Name !", MsgBoxStyle.Exclamation)
                txtShortName.Focus()
                Exit Sub
            End If

            Dim Dt_EmpCheck As DataTable

            ' A search leaves its own RowFilter on Dt_EmpList's view, so the filter of the ticked
            ' company, department and other grids (strFilter) is set again first: ticked employees
            ' hidden only by a search are saved too. The filter on the next line accepts chk held
            ' either as 1 or as a Boolean.
            Dt_EmpList.DefaultView.RowFilter = strFilter
            ' ToTable followed by Copy gives a separate table, so setting its own RowFilter next
            ' does not disturb Dt_EmpList's view.
            Dt_EmpCheck = Dt_EmpList.DefaultView.ToTable.Copy()
            Dt_EmpCheck.DefaultView.RowFilter = "chk=1 or chk=true"

            ' For example, if strFilter leaves 40 employees of which 3 are ticked, 3 rows remain
            ' here and the save goes on; 0 stops it.
            If Dt_EmpCheck.DefaultView.ToTable.Rows.Count = 0 Then
                MsgBox("Please select at least one employee", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            ' Only a NEW call gets a fresh ID; an edit keeps the intReportGroupID it already
            ' holds. LoadMaxID yields 0 when its lookup throws, which ends the save.
            If strCallType.ToUpper = "NEW" Then
                intReportGroupID = LoadMaxID()
                If intReportGroupID = 0 Then Exit Sub
            End If

            ' Runs after the ID is set, so the duplicate check sees the ID this save will use.
            If IsAlreadyExistCommonMaster() Then
                MsgBox("Duplicate Name !", MsgBoxStyle.Critical)
                Exit Sub
            End If

            Dim Dt_Temp As DataTable

            ' Dt_Temp holds only the ticked rows; the employee_id of each becomes emp_id below.
            Dt_Temp = Dt_EmpCheck.DefaultView.ToTable

            Dim Dt_Emp As New DataTable

            ' These columns form the table passed to BulkInsert_tran. sno stays empty unless the
            ' database type is neither SQL nor ACCESS.
            Dt_Emp.Columns.Add("sno", GetType(Integer))
            Dt_Emp.Columns.Add("id", GetType(Integer))
            Dt_Emp.Columns.Add("name", GetType(String))
            Dt_Emp.Columns.Add("shortname", GetType(String))
            Dt_Emp.Columns.Add("emp_id", GetType(Integer))


            ' Each ticked employee becomes one row with the same group id, name and short name,
            ' e.g. 3 ticks give 3 rows that differ only in emp_id.
            For Each drTemp As DataRow In Dt_Temp.Rows
                Dim drEmp As DataRow = Dt_Emp.NewRow

                drEmp("id") = intReportGroupID
                drEmp("name") = txtName.Text.Trim
                drEmp("shortname") = txtShortName.Text.Trim
                drEmp("emp_id") = drTemp("employee_id")

                Dt_Emp.Rows.Add(drEmp)
            Next

            Dt_Emp.AcceptChanges()

            Using ObjDataLayer As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                ' The delete of the group's existing rows is passed along with the new rows, so
                ' saving an existing group replaces its members rather than adding to them.
                Dim strTranDelete As String = "delete from ReportGroupEmpRelation where id=" & intReportGroupID.ToString & ""

                ' SQL uses the dbo-qualified table name; ACCESS and any other type use the bare
                ' name.
                If strDatabaseType.ToUpper = "SQL" Then
                    If ObjDataLayer.BulkInsert_tran(Dt_Emp, "dbo.ReportGroupEmpRelation", strTranDelete, strDatabaseType) = True Then
                        MessageBox.Show("Employee Transaction Successfully Saved", "Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("Employee Transaction Successfully not Saved", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' On failure the form stays open with its selections, so the user can save
                        ' again.
                        Exit Sub
                    End If
                ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                    If ObjDataLayer.BulkInsert_tran(Dt_Emp, "ReportGroupEmpRelation", strTranDelete, strDatabaseType) = True Then
                        MessageBox.Show("Employee Transaction Successfully Saved", "Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("Employee Transaction Successfully not Saved", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                Else
                    Dim lngSno As Int64

                    Using ObjCommon As New BCLWorkforce.BCLCommonMaster(G_ConString, "REPGROUP_SNO", strDatabaseType, 1)
                        ' Starting one below the REPGROUP_SNO max ID and adding one per row
                        ' numbers the rows from that ID upward. For example, a max of 50 with
                        ' three rows gives sno 50, 51 and 52.
                        lngSno = ObjCommon.GetMaxMasterID(strDatabaseType) - 1


                        For i As Integer = 0 To Dt_Emp.Rows.Count - 1
                            lngSno = lngSno + 1

                            Dt_Emp.Rows(i)("sno") = lngSno
                        Next

                        Dt_Emp.AcceptChanges()

                    End Using

                    If ObjDataLayer.BulkInsert_tran(Dt_Emp, "ReportGroupEmpRelation", strTranDelete, strDatabaseType) = True Then
                        MessageBox.Show("Employee Transaction Successfully Saved", "Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("Employee Transaction Successfully not Saved", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                End If
            End Using

            ' Reached only after a successful BulkInsert_tran, since every failing branch exits
            ' first.
            Me.Close()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Returns GetMaxMasterID of the REPORTGROUPEMP master as the group ID. If that call throws,
    ''' the message is shown and the function ends without a Return, so it yields 0, which
    ''' btn_Save_Click treats as a stop.
    ''' </summary>
    Public Function LoadMaxID() As Integer
        Using ObjMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "REPORTGROUPEMP", strDatabaseType, 1)
            Try
                Return ObjMaster.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function


End Class
