' Handles the filter controls of a report form. These are grids with tick boxes for companies,
' departments, designations, shift groups, shifts, employee groups, payroll groups and grades,
' each with a search box, plus payment-type and date controls. Ticking a box in any grid commits
' the edit and calls Filter_EmployeeList. Ticking a shift group also narrows the shift grid to the
' group ids that call leaves in strShiftGrpID. Every grid handler returns early while blnLoad is
' True, and all search boxes share one field name, strFieldNm, which each grid's CellEnter sets.
' Each handler catches its own errors and passes them to ModGeneral.ShowErrorMessage.
Imports System.text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Imports Microsoft.Office.Interop
Partial Public Class frm_ReportCallerPf
    Inherits System.Windows.Forms.Form

#Region " Form Control "

    ''' Description : (ddl_PaymentType_SelectedIndexChanged) To Enable Disable 

    Private Sub ddl_PaymentType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_PaymentType.SelectedIndexChanged
        ' Only the exact trimmed values Cash and Cheque change anything; any other selection
        ' leaves the bank, cheque number and cheque date controls as they were.
        Try
            If ddl_PaymentType.SelectedValue.Trim = "Cash" Then

                ' For cash, the bank and cheque number are blanked before being disabled, so no
                ' cheque details stay on screen; the cheque date below is disabled but keeps its
                ' value.
                ddl_bankdrawn.Text = ""
                ddl_bankdrawn.Enabled = False

                txt_ChequeNo.Text = ""
                txt_ChequeNo.Enabled = False

                dtp_ChequeDt.Enabled = False

            ElseIf ddl_PaymentType.SelectedValue.Trim = "Cheque" Then

                ' Switching to cheque only re-enables the fields; nothing blanked by a previous
                ' cash selection is restored.
                ddl_bankdrawn.Enabled = True

                txt_ChequeNo.Enabled = True
                ' The cheque number box is set to black text on white whenever cheque is chosen.
                txt_ChequeNo.BackColor = Color.White
                txt_ChequeNo.ForeColor = Color.Black

                dtp_ChequeDt.Enabled = True

            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Company_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellValueChanged
        Try
            ' While blnLoad is True the handler does nothing, so code that sets it can change
            ' cells without committing edits or refiltering.
            If blnLoad Then
                Exit Sub
            End If
            ' Only tick-box cells trigger refiltering; edits in other columns of the grid are
            ' ignored here.
            If TypeOf dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then
                ' Committing first writes the tick into the cell's value, so Filter_EmployeeList
                ' reads the new state rather than the value from before the click.
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' CurrentCellDirtyStateChanged fires as soon as a tick box is clicked, before focus leaves the
    ''' cell; committing here makes the grid raise CellValueChanged as well, whose handler also
    ''' refilters.
    ''' </summary>
    Private Sub dgv_Company_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Company.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If TypeOf dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the company grid: a department tick is committed at once and the employee
    ''' list is rebuilt.
    ''' </summary>
    Private Sub dgv_Department_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Department.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If TypeOf dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reached after a commit from the dirty-state handler above as well as after ordinary cell
    ''' edits.
    ''' </summary>
    Private Sub dgv_Department_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellValueChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If TypeOf dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A designation tick refilters employees the same way as the company and department grids.
    ''' </summary>
    Private Sub dgv_Designation_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellValueChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If TypeOf dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Committing on the dirty state is what makes a single click take effect without the user
    ''' leaving the cell.
    ''' </summary>
    Private Sub dgv_Designation_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Designation.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If TypeOf dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Ticking a shift group does two things in order: it refilters employees, then restricts the
    ''' shift grid to the group ids recorded in strShiftGrpID.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellValueChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                ' Mid keeps all but the last character of strShiftGrpID, so a value ending in a
                ' comma becomes a valid IN list: "3,7," gives "grp_id in (3,7)". It is read only
                ' after Filter_EmployeeList has run for this tick. It is empty when
                ' Filter_EmployeeList left early (no employees), and then stands for id 0.
                If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")"
                ' Binding the filtered DefaultView shows only shifts whose grp_id is in the list;
                ' with the padded value the filter is "grp_id in (0)", so only rows with grp_id 0
                ' remain.
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as CellValueChanged above, and the commit here raises that handler too.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_ShiftGroup.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                ' Appending changes strShiftGrpID itself, so until Filter_EmployeeList rebuilds it
                ' the builder holds "0," for any later reader.
                If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")"
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shift ticks refilter employees only; the shift grid's own row filter is left unchanged.
    ''' </summary>
    Private Sub dgv_Shift_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellValueChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Commits a shift tick as soon as it is clicked.
    ''' </summary>
    Private Sub dgv_Shift_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Shift.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Employee group ticks reach here after the dirty-state commit below, as well as after
    ''' ordinary edits.
    ''' </summary>
    Private Sub dgv_EmpGrp_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellValueChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If TypeOf dgv_EmpGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A tick is committed at once and the list refiltered.
    ''' </summary>
    Private Sub dgv_EmpGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If TypeOf dgv_EmpGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Payroll group ticks refilter the employee list; nothing else on the form changes.
    ''' </summary>
    Private Sub dgv_PayGrp_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellValueChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If TypeOf dgv_PayGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Like the employee group grid, a tick is committed at once and the list refiltered.
    ''' </summary>
    Private Sub dgv_PayGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_PayGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If TypeOf dgv_PayGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Grade ticks follow the same commit-and-refilter steps as the other grids.
    ''' </summary>
    Private Sub dgv_Grade_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellValueChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A tick is committed at once and the list refiltered here too.
    ''' </summary>
    Private Sub dgv_Grade_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Grade.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a one-pixel blue frame only when the control being painted is the form itself. Width -
    ''' 1 and Height - 1 keep the right and bottom edges inside the drawable area: a 400 by 300 form
    ''' is framed from (0,0) to (399,299).
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctl As Control = CType(sender, Control)
        If ctl.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Asks the form to repaint, and so redraw the border from BorderPaint, unless blnSizeChange is
    ''' True.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        If blnSizeChange Then Exit Sub
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Lets the header panel drag the form: releasing mouse capture and sending WM_NCLBUTTONDOWN
    ''' with HT_CAPTION makes Windows treat the press as one on a title bar. Dragging is off while
    ''' m_Variable.blnWizardOn is True.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If m_Variable.blnWizardOn Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    'To Refresh DataGrid
    Private Sub dtp_From_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_From.ValueChanged, dtp_Till.ValueChanged
        ' Handles both dtp_From and dtp_Till. Nothing happens while blnDtp_To is True or when no
        ' filter is chosen in ddl_FilterBy.
        Try
            If blnDtp_To Or ddl_FilterBy.Text.Trim = "" Then Exit Sub

            ' Reruns the filter handler with the date picker as sender, so the chosen filter is
            ' applied again with the new date.
            Call ddl_FilterBy_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

#Region " Company Selection "

    ''' <summary>
    ''' strFieldNm is one field set by every grid's CellEnter, so the column searched is the one
    ''' last entered in whichever grid, not necessarily in dgv_Company.
    ''' </summary>
    Private Sub txt_SearchComp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchComp.TextChanged
        ' The search filters on the company grid's current column.
        Try
            'To filter the grid view
            Call ModGeneral.Search_Master_TextChanged(Dt_company, dgv_Company, strFieldNm, txt_SearchComp, Dt_SearchCompany)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Entering a cell picks the column that the searches use and names it in the label: entering a
    ''' column headed Name makes the label read "Search Name".
    ''' </summary>
    Private Sub dgv_Company_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            'Assign fieldname of selected column to variable
            strFieldNm = Me.dgv_Company.Columns(e.ColumnIndex).Name
            Me.Lbl_SearchComp.Text = "Search " & dgv_Company.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each typed key goes to ModGeneral.Data_Grid_KeyPress along with the company search box.
    ''' </summary>
    Private Sub dgv_Company_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Company.KeyPress
        Try
            Call ModGeneral.Data_Grid_KeyPress(Me.txt_SearchComp, e.KeyChar)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region " Department Selection "

    ''' <summary>
    ''' Searches the department table on the column held in strFieldNm, with Dt_SearchDepartment
    ''' passed as the last argument.
    ''' </summary>
    Private Sub txt_SearchDept_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchDept.TextChanged
        Try
            'To filter the grid view
            Call ModGeneral.Search_Master_TextChanged(dt_department, dgv_Department, strFieldNm, txt_SearchDept, Dt_SearchDepartment)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets both the searched column and the department search label, like the company grid.
    ''' </summary>
    Private Sub dgv_Department_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            'Assign fieldname of selected column to variable
            strFieldNm = Me.dgv_Department.Columns(e.ColumnIndex).Name
            Me.Lbl_SearchDept.Text = "Search " & dgv_Department.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes typed keys to ModGeneral.Data_Grid_KeyPress with the department search box.
    ''' </summary>
    Private Sub dgv_Department_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Department.KeyPress
        Try
            Call ModGeneral.Data_Grid_KeyPress(Me.txt_SearchDept, e.KeyChar)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region " Designation Selection "

    ''' <summary>
    ''' Searches designations on the column held in strFieldNm.
    ''' </summary>
    Private Sub txt_SearchDesig_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchDesig.TextChanged
        Try
            Call ModGeneral.Search_Master_TextChanged(Dt_Designation, dgv_Designation, strFieldNm, txt_SearchDesig, Dt_SearchDesignation)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Updates the shared search column and the designation search label.
    ''' </summary>
    Private Sub dgv_Designation_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            strFieldNm = Me.dgv_Designation.Columns(e.ColumnIndex).Name
            Me.Lbl_SearchDesig.Text = "Search " & dgv_Designation.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes typed keys to ModGeneral.Data_Grid_KeyPress with the designation search box.
    ''' </summary>
    Private Sub dgv_Designation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Designation.KeyPress
        Try
            Call ModGeneral.Data_Grid_KeyPress(Me.txt_SearchDesig, e.KeyChar)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region " Shift Group Selection "

    ''' <summary>
    ''' Searches shift groups on the column held in strFieldNm.
    ''' </summary>
    Private Sub txt_SearchShiftGroup_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchShiftGroup.TextChanged
        Try
            Call ModGeneral.Search_Master_TextChanged(Dt_ShiftGroup, dgv_ShiftGroup, strFieldNm, txt_SearchShiftGroup, Dt_SearchShiftGroup)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only strFieldNm is updated here; no search label text is changed for the shift group grid.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            strFieldNm = Me.dgv_ShiftGroup.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes typed keys to ModGeneral.Data_Grid_KeyPress with the shift group search box.
    ''' </summary>
    Private Sub dgv_ShiftGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_ShiftGroup.KeyPress
        Try
            Call ModGeneral.Data_Grid_KeyPress(Me.txt_SearchShiftGroup, e.KeyChar)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region " Shift Selection "

    ''' <summary>
    ''' Searches Dt_ShiftMst, the same table whose DefaultView row filter the shift group handlers
    ''' set.
    ''' </summary>
    Private Sub txt_SearchShift_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchShift.TextChanged
        Try
            Call ModGeneral.Search_Master_TextChanged(Dt_ShiftMst, dgv_Shift, strFieldNm, txt_SearchShift, Dt_SearchShiftMst)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' As with shift groups, only strFieldNm changes; no search label is updated.
    ''' </summary>
    Private Sub dgv_Shift_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            strFieldNm = Me.dgv_Shift.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes typed keys to ModGeneral.Data_Grid_KeyPress with the shift search box.
    ''' </summary>
    Private Sub dgv_Shift_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Shift.KeyPress
        Try
            Call ModGeneral.Data_Grid_KeyPress(Me.txt_SearchShift, e.KeyChar)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region " Employee Group Selection "

    ''' <summary>
    ''' For searching in gridview
    ''' </summary>

    Private Sub txt_SearchEmpGrp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchEmpGrp.TextChanged
        ' The column used is whatever strFieldNm holds, which may have been set by a different
        ' grid's CellEnter.
        Try
            ' The employee group search uses its own grid's current column.
            Call ModGeneral.Search_Master_TextChanged(Dt_EmpGrp, dgv_EmpGrp, strFieldNm, txt_SearchEmpGrp, Dt_SearchEmpGrp)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the shared search column and the employee group search label.
    ''' </summary>
    Private Sub dgv_EmpGrp_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            'Assign fieldname of selected column to variable
            strFieldNm = Me.dgv_EmpGrp.Columns(e.ColumnIndex).Name
            Me.lbl_SearchEmpGrp.Text = "Search " & dgv_EmpGrp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes typed keys to ModGeneral.Data_Grid_KeyPress with the employee group search box.
    ''' </summary>
    Private Sub dgv_EmpGrp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpGrp.KeyPress
        Try
            Call ModGeneral.Data_Grid_KeyPress(Me.txt_SearchEmpGrp, e.KeyChar)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region " Payroll Group Selection "

    ''' <summary>
    ''' For searching in gridview
    ''' </summary>

    Private Sub txt_SearchPayGrp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchPayGrp.TextChanged
        ' The column used is whatever strFieldNm last received from any grid's CellEnter.
        Try
            ' The payroll group search filters by its own grid's current column.
            Call ModGeneral.Search_Master_TextChanged(Dt_PayGrp, dgv_PayGrp, strFieldNm, txt_SearchPayGrp, Dt_SearchPayGrp)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the shared search column and the payroll group search label.
    ''' </summary>
    Private Sub dgv_PayGrp_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            'Assign fieldname of selected column to variable
            strFieldNm = Me.dgv_PayGrp.Columns(e.ColumnIndex).Name
            Me.lbl_SearchPayGrp.Text = "Search " & dgv_PayGrp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes typed keys to ModGeneral.Data_Grid_KeyPress with the payroll group search box.
    ''' </summary>
    Private Sub dgv_PayGrp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_PayGrp.KeyPress
        Try
            Call ModGeneral.Data_Grid_KeyPress(Me.txt_SearchPayGrp, e.KeyChar)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region " Grade Selection "

    ''' <summary>
    ''' For searching in gridview
    ''' </summary>
    Private Sub txt_SearchGrade_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchGrade.TextChanged, btn_ClearGrade.TextChanged
        ' Also handles btn_ClearGrade.TextChanged, so changing that button's text reruns the grade
        ' search with the current search box contents.
        Try
            Call ModGeneral.Search_Master_TextChanged(Dt_Grade, dgv_Grade, strFieldNm, txt_SearchGrade, Dt_SearchGrade)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub


#End Region

#End Region

End Class
