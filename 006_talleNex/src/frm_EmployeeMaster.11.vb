' Handles the employee form's leave balance editing and its monthly leave and shift calendar
' grids, all keyed on the employee in intMaxEmpId. The Modify button switches the leave grid
' between view and edit mode by changing its own caption, and the blnEditLeaveBalance flag records
' which mode is active. Save validates the year, then calls UpdateEmpLeave, which writes the leave
' group and replaces that year's emp_leave rows with the contents of Dt_EmpLeave. The calendar
' fills reload a whole month from the database into a grid and restyle it; they share the
' Date_Start and Date_End fields.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Check if Employee ID is used in Entry Form or Not
    ''' </summary>
    ''' <param name="CompanyNm"></param>
    ''' <param name="strcompcode"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Is_UsedInLeaveEntry(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean
        ' A new master object is created for EMP_LEAVE on each call, and the Using block disposes
        ' it before the function returns.
        Using CommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMP_LEAVE", strDatabaseType, 1)
            ' Always checks the form's intMaxEmpId with an empty name, and returns whatever
            ' IsAlreadyMasterName reports for it.
            Is_UsedInLeaveEntry = CommonMaster.IsAlreadyMasterName("", intMaxEmpId.ToString, 0, strDatabaseType, Nothing)
        End Using

    End Function

    Private Sub btn_ModifyLeave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ModifyLeave.Click
        Try
            ' The button caption holds the mode: "&Cancel" means edit mode is active, so this
            ' click leaves it and reloads the grid from the data, dropping unsaved cell edits.
            If btn_ModifyLeave.Text.Trim = "&Cancel" Then
                btn_ModifyLeave.Text = "&Modify"
                btn_SaveLeave.Enabled = False
                ddl_LeaveGroup.Enabled = False
                dtp_ForYear.Enabled = False
                blnEditLeaveBalance = False
                Fill_LeaveGrid()
                dgv_LeaveDetail.Columns("opening").ReadOnly = True
                dgv_LeaveDetail.Columns("Previous_Balance").ReadOnly = True
                dgv_LeaveDetail.Columns("Already_Availed").ReadOnly = True
                Exit Sub
            End If

            ' For an employee who passes the usage check, the three balance columns become
            ' editable, but the year and leave group stay locked.
            If Is_UsedInLeaveEntry("", intMaxEmpId.ToString) Then
                blnEditLeaveBalance = True
                dgv_LeaveDetail.Columns("opening").ReadOnly = False
                dgv_LeaveDetail.Columns("Previous_Balance").ReadOnly = False
                dgv_LeaveDetail.Columns("Already_Availed").ReadOnly = False
                btn_ModifyLeave.Text = "&Cancel"
                dtp_ForYear.Enabled = False
                ddl_LeaveGroup.Enabled = False
                btn_SaveLeave.Enabled = True
            Else
                ' If the grid already has rows, only the columns are unlocked; with an empty grid
                ' the flag is set first and the grid is then reloaded.
                If dgv_LeaveDetail.RowCount > 0 Then
                    blnEditLeaveBalance = True
                    dgv_LeaveDetail.Columns("opening").ReadOnly = False
                    dgv_LeaveDetail.Columns("Previous_Balance").ReadOnly = False
                    dgv_LeaveDetail.Columns("Already_Availed").ReadOnly = False
                Else
                    blnEditLeaveBalance = True
                    Fill_LeaveGrid()
                End If
                btn_ModifyLeave.Text = "&Cancel"
                ' In this branch the year picker and group list are unlocked as well, so the year
                ' and the leave group can be changed before saving.
                dtp_ForYear.Enabled = True
                ddl_LeaveGroup.Enabled = True
                btn_SaveLeave.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
    End Sub

    Private Sub ddl_LeaveGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_LeaveGroup.SelectedIndexChanged
        ' Each change of group rebuilds the leave grid, so any edits not yet saved are replaced by
        ' the reloaded rows.
        Fill_LeaveGrid()
    End Sub

    Private Sub btn_SaveLeave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SaveLeave.Click
        Try
            ' Only the date part is compared. A year picked before date_MinStart stops the save
            ' before the confirmation prompt appears.
            If dtp_ForYear.Value.Date < date_MinStart Then
                MessageBox.Show("Applicable from must be greater than Leave Period as specified in leave group", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' If the update fails, the method returns here and the form stays in edit mode, so
                ' the user can correct the values and save again.
                If Not UpdateEmpLeave() Then Exit Sub
                ' After a successful save, the form returns to the same view state that the Cancel
                ' branch of the Modify button sets.
                blnEditLeaveBalance = False
                Fill_LeaveGrid()
                btn_ModifyLeave.Text = "&Modify"
                btn_SaveLeave.Enabled = False
                ddl_LeaveGroup.Enabled = False
                dtp_ForYear.Enabled = False
                dgv_LeaveDetail.Columns("opening").ReadOnly = True
                dgv_LeaveDetail.Columns("Previous_Balance").ReadOnly = True
                dgv_LeaveDetail.Columns("Already_Availed").ReadOnly = True

                MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)


                dgv_LeaveCalender.Enabled = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one emp_leave row for each grid row, and balance starts equal to opening. The result
    ''' stays False when the grid has no rows, and it is set to True after each row that is added.
    ''' </summary>
    Private Function AddEmpLeave() As Boolean
        Dim objNewRow As DataRow
        Try
            For i = 0 To dgv_LeaveDetail.Rows.Count - 1
                ' A new master object and a new one-row dataset are used for each grid row, so
                ' every row goes through its own AddMaster call.
                Using CommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMP_LEAVE", strDatabaseType, 1)
                    objDataSet = CommonMaster.GetNewMasterDS
                    objNewRow = objDataSet.Tables("Master_info").NewRow
                    objNewRow("employee_id") = intMaxEmpId
                    ' A DBNull cell is stored as 0; any other value is stored as its trimmed text.
                    objNewRow("leave_id") = IIf(IsDBNull(dgv_LeaveDetail("leave_id", i).Value), 0, dgv_LeaveDetail("leave_id", i).Value.ToString.Trim)
                    objNewRow("opening") = IIf(IsDBNull(dgv_LeaveDetail("opening", i).Value), 0, dgv_LeaveDetail("opening", i).Value.ToString.Trim)
                    objNewRow("balance") = IIf(IsDBNull(dgv_LeaveDetail("opening", i).Value), 0, dgv_LeaveDetail("opening", i).Value.ToString.Trim)
                    objNewRow("carry_forward") = IIf(IsDBNull(dgv_LeaveDetail("carry_forward", i).Value), 0, dgv_LeaveDetail("carry_forward", i).Value.ToString.Trim)
                    ' for_year is always the first of January. For example, a picker year of 2024
                    ' gives "01/01/2024".
                    objNewRow("for_year") = "01/01/" + dtp_ForYear.Value.Year.ToString + ""

                    objDataSet.Tables("Master_info").Rows.Add(objNewRow)
                    If Not (CommonMaster.AddMaster(objDataSet, strDatabaseType)) Then
                        Throw New Exception("Insert Leave Assignment Failed")
                    End If
                    AddEmpLeave = True
                End Using
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when the bulk write succeeds. A failed leave-group update returns False at
    ''' once, and any other exception is shown and leaves the default False.
    ''' </summary>
    Private Function UpdateEmpLeave() As Boolean
        Try
            Dim i_Year As Integer = dtp_ForYear.Value.Year

            Dim dt_Leave As DataTable = New DataTable
            Dim dt_Gridview As DataTable = New DataTable
            Dim str_DeleteCondition As String
            ' The leave group update on employees runs on its own, before the leave rows. A
            ' failure here is shown, and the leave rows are left as they are.
            Dim strqry As String = "update employees set leave_group=" + intLeaveGroup.ToString + " where  employee_id=" + intMaxEmpId.ToString + ""
            Using CommonMaster As New BCLWorkforce.BCLCreateDatabase(G_ConString, strDatabaseType)
                Try
                    CommonMaster.ExecuteQry(strqry, strDatabaseType)
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)
                    Return False
                End Try
            End Using
            ' Changes are accepted before the copy is taken, so the copy carries no pending row
            ' states.
            Dt_EmpLeave.AcceptChanges()

            dt_Leave = Dt_EmpLeave.Copy
            ' The display-only columns are removed, so that only the remaining columns are passed
            ' to BulkInsert_tran for emp_leave. EncashDay is removed only when the table has it.
            dt_Leave.Columns.Remove("name")
            dt_Leave.Columns.Remove("max_alwd")
            dt_Leave.Columns.Remove("taken")
            dt_Leave.Columns.Remove("current_balance")

            If dt_Leave.Columns.Contains("EncashDay") Then
                dt_Leave.Columns.Remove("EncashDay")
            End If

            ' The copy has as many rows as Dt_EmpLeave, so the same index serves both tables.
            For i = 0 To Dt_EmpLeave.Rows.Count - 1
                ' Unlike AddEmpLeave, this uses the first of the picker's month, and the month is
                ' not zero-padded. For example, 15 March 2024 gives "2024/3/01".
                dt_Leave.Rows(i)("for_year") = dtp_ForYear.Value.Year.ToString + "/" + dtp_ForYear.Value.Month.ToString + "/01"
            Next
            dt_Leave.AcceptChanges()

            dt_Gridview = dt_Leave.DefaultView.ToTable
            ' The delete matches on year only. Rows for any month of that year are therefore
            ' removed before the new rows are inserted, so saving again for the same year replaces
            ' rows instead of adding to them.
            str_DeleteCondition = "delete from emp_leave where employee_id=" + intMaxEmpId.ToString + " and YEAR(for_year)=" + i_Year.ToString + ""
            Using CommonMaster As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                If Not (CommonMaster.BulkInsert_tran(dt_Gridview, "emp_leave", str_DeleteCondition, strDatabaseType)) Then
                    Throw New Exception("Update emp_leave Failed")
                End If
                Return True
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Deletes the year's rows first and then updates the leave group; an error in the update is
    ''' shown but does not stop the inserts. Insert failures are not caught here and propagate to
    ''' the caller.
    ''' </summary>
    Private Function UpdateEmpLeave_test() As Boolean
        Dim intYear As Integer = dtp_ForYear.Value.Year
        Using CommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMP_LEAVE", strDatabaseType, 1)
            CommonMaster.DeleteMaster(intMaxEmpId.ToString, Nothing, intYear, strDatabaseType)
        End Using
        Dim strqry As String = "update employees set leave_group=" + intLeaveGroup.ToString + " where  employee_id=" + intMaxEmpId.ToString + ""
        Using CommonMaster As New BCLWorkforce.BCLCreateDatabase(G_ConString, strDatabaseType)
            Try
                CommonMaster.ExecuteQry(strqry, strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
        For i = 0 To dgv_LeaveDetail.Rows.Count - 1
            Using CommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMP_LEAVE", strDatabaseType, 1)
                objDataSet = CommonMaster.GetNewMasterDS
                Dim objNewRow As DataRow = objDataSet.Tables("Master_info").NewRow
                objNewRow("employee_id") = intMaxEmpId
                ' Unlike AddEmpLeave, each row here also carries leave_group, taken from
                ' intLeaveGroup.
                objNewRow("leave_group") = intLeaveGroup

                objNewRow("leave_id") = IIf(IsDBNull(dgv_LeaveDetail("leave_id", i).Value), 0, dgv_LeaveDetail("leave_id", i).Value.ToString.Trim)
                objNewRow("opening") = IIf(IsDBNull(dgv_LeaveDetail("opening", i).Value), 0, dgv_LeaveDetail("opening", i).Value.ToString.Trim)
                objNewRow("balance") = IIf(IsDBNull(dgv_LeaveDetail("opening", i).Value), 0, dgv_LeaveDetail("opening", i).Value.ToString.Trim)
                objNewRow("carry_forward") = IIf(IsDBNull(dgv_LeaveDetail("carry_forward", i).Value), 0, dgv_LeaveDetail("carry_forward", i).Value.ToString.Trim)

                objNewRow("for_year") = dtp_ForYear.Value.Year.ToString + "/" + dtp_ForYear.Value.Month.ToString + "/01"
                objDataSet.Tables("Master_info").Rows.Add(objNewRow)


                If Not (CommonMaster.AddMaster(objDataSet, strDatabaseType)) Then
                    Throw New Exception("Insert Leave Assignment Failed")
                End If
                UpdateEmpLeave_test = True
            End Using
        Next

    End Function


#Region "Leave & Shift Calender"


    Private Sub Fill_LeaveCalender()
        Try
            ' Builds the first day of the picker's month. For example, March 2024 gives
            ' "3/01/2024", which CDate parses and which is then formatted as "03/01/2024".
            Date_Start = CDate((CStr(dtp_CalenderMonth.Value.Month) & "/01/" & CStr(dtp_CalenderMonth.Value.Year) & "")).ToString("MM/dd/yyyy")
            Date_End = Custom_Date(Date_Start, "M", "F")
            Using CommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVE_CALENDER", strDatabaseType, 1)
                ' The grid binds to the GridCalender table returned for this employee and date
                ' range, so each month change replaces the table as a whole.
                Dt_Calender_Leave = CommonMaster.GetGridCalender(Date_Start, Date_End, intMaxEmpId, strDatabaseType).Tables("GridCalender")
            End Using
            dgv_LeaveCalender.DataSource = Dt_Calender_Leave
            dgv_LeaveCalender.MultiSelect = True
            dgv_LeaveCalender.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_LeaveCalender.AllowUserToResizeRows = True
            dgv_LeaveCalender.EnableHeadersVisualStyles = False


            With dgv_LeaveCalender.ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.Black
                .ForeColor = Color.White
                ' FontStyle.Underline And 0 is 0, so the header font keeps its current style and
                ' adds only bold, at 8 points.
                .Font = New Font(.Font.FontFamily, 8, .Font.Style Or FontStyle.Bold Or (FontStyle.Underline And 0), GraphicsUnit.Point)

            End With

            dgv_LeaveCalender.DefaultCellStyle.BackColor = Color.Black
            dgv_LeaveCalender.DefaultCellStyle.ForeColor = Color.Green
            dgv_LeaveCalender.DefaultCellStyle.Font = New Font("Tahoma", 12, FontStyle.Regular)
            dgv_LeaveCalender.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


            For Each col As DataGridViewColumn In dgv_LeaveCalender.Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
                col.Width = 111
                ' A column is marked as the first weekly off when its header equals the first
                ' three letters of the selection; for example, "Sunday" matches "SUN". Unlike the
                ' second check, this one has no length guard, so text under three characters
                ' throws and the Catch shows the message.
                If col.HeaderText.ToUpper = ddl_WeeklyOff_I.Text.Trim.Substring(0, 3).ToUpper Then
                    col.DefaultCellStyle.BackColor = Color.Bisque
                    col.DefaultCellStyle.ForeColor = Color.Red
                End If
                ' The length test runs first through AndAlso, so an empty or short second weekly
                ' off is skipped and Substring never throws.
                If ddl_WeeklyOff_II.Text.Trim.Length >= 3 AndAlso col.HeaderText.ToUpper = ddl_WeeklyOff_II.Text.Trim.Substring(0, 3).ToUpper Then
                    col.DefaultCellStyle.BackColor = Color.Blue
                    col.DefaultCellStyle.ForeColor = Color.White
                End If


                For index As Integer = 0 To dgv_LeaveCalender.RowCount - 1
                    ' A cell whose text contains "-" gets its own silver and red style, which
                    ' takes precedence over the weekly-off column colors.
                    If dgv_LeaveCalender.Item(col.Index, index).Value.ToString.Trim.Contains("-") Then

                        dgv_LeaveCalender.Item(col.Index, index).Style.BackColor = Color.Silver
                        dgv_LeaveCalender.Item(col.Index, index).Style.ForeColor = Color.Red

                    End If
                Next
            Next
            ' ColumnHeadersHeight is set while resizing is enabled, and resizing is then disabled
            ' so the 25-pixel height stays fixed.
            dgv_LeaveCalender.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            dgv_LeaveCalender.ColumnHeadersHeight = 25
            dgv_LeaveCalender.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing


            dgv_LeaveCalender.ReadOnly = True


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Does the same as Fill_LeaveCalender, but for SHIFT_CALENDER and its own picker, and the
    ''' columns are 109 pixels wide.
    ''' </summary>
    Private Sub Fill_ShiftCalender()
        Try

            Date_Start = CDate((CStr(dtp_ShiftMonth.Value.Month) & "/01/" & CStr(dtp_ShiftMonth.Value.Year) & "")).ToString("MM/dd/yyyy")
            Date_End = Custom_Date(Date_Start, "M", "F")

            Using CommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "SHIFT_CALENDER", strDatabaseType, 1)
                ' This overwrites the shared Date_Start and Date_End fields that the leave
                ' calendar also uses.
                Dt_Calender_Shift = CommonMaster.GetGridCalender(Date_Start, Date_End, intMaxEmpId, strDatabaseType).Tables("GridCalender")
            End Using
            dgv_ShiftCalender.DataSource = Dt_Calender_Shift
            dgv_ShiftCalender.MultiSelect = True
            dgv_ShiftCalender.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_ShiftCalender.AllowUserToResizeRows = True
            dgv_ShiftCalender.EnableHeadersVisualStyles = False


            With dgv_ShiftCalender.ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.Black
                .ForeColor = Color.White
                .Font = New Font(.Font.FontFamily, 8, .Font.Style Or FontStyle.Bold Or (FontStyle.Underline And 0), GraphicsUnit.Point)

            End With

            dgv_ShiftCalender.DefaultCellStyle.BackColor = Color.Black
            dgv_ShiftCalender.DefaultCellStyle.ForeColor = Color.Green
            dgv_ShiftCalender.DefaultCellStyle.Font = New Font("Tahoma", 12, FontStyle.Regular)
            dgv_ShiftCalender.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


            For Each col As DataGridViewColumn In dgv_ShiftCalender.Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
                col.Width = 109
                If col.HeaderText.ToUpper = ddl_WeeklyOff_I.Text.Trim.Substring(0, 3).ToUpper Then
                    col.DefaultCellStyle.BackColor = Color.Bisque
                    col.DefaultCellStyle.ForeColor = Color.Red
                End If
                If ddl_WeeklyOff_II.Text.Trim.Length >= 3 AndAlso col.HeaderText.ToUpper = ddl_WeeklyOff_II.Text.Trim.Substring(0, 3).ToUpper Then
                    col.DefaultCellStyle.BackColor = Color.Blue
                    col.DefaultCellStyle.ForeColor = Color.White
                End If

                For index As Integer = 0 To dgv_ShiftCalender.RowCount - 1
                    If dgv_ShiftCalender.Item(col.Index, index).Value.ToString.Trim.Contains("-") Then
                        ' Black on green matches the grid's default cell style, so a "-" cell
                        ' looks the same as a plain cell, even inside a colored weekly-off column.
                        dgv_ShiftCalender.Item(col.Index, index).Style.BackColor = Color.Black
                        dgv_ShiftCalender.Item(col.Index, index).Style.ForeColor = Color.Green
                    End If
                Next
            Next
            dgv_ShiftCalender.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            dgv_ShiftCalender.ColumnHeadersHeight = 25
            dgv_ShiftCalender.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing


            dgv_ShiftCalender.ReadOnly = True


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub dtp_CalenderMonth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_CalenderMonth.ValueChanged
        ' Every change of the month picker reloads the leave calendar, whether the user picks a
        ' date or the Next button changes it.
        Fill_LeaveCalender()
    End Sub


    Private Sub btn_NextMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_NextMonth.Click
        Try
            ' Setting the value raises ValueChanged, and that handler reloads the calendar. If the
            ' new date falls outside the picker's allowed range, the Catch shows the error.
            dtp_CalenderMonth.Value = dtp_CalenderMonth.Value.AddMonths(1)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

#End Region

End Class
