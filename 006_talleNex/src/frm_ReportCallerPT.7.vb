' Event handlers for a report-selection form that picks employees through several master-data
' grids: company, department, designation, grade, shift group, shift, employee group and pay
' group, each with a "chk" tick column, a search box and a select-all checkbox. Ticking rows, by
' hand or through a select-all box, ends in Filter_EmployeeList, which rebuilds the employee list
' from the current ticks. Each grid forwards typed keys to its search box through
' Data_Grid_KeyPress, and that box's TextChanged calls Search_Master_TextChanged with the grid's
' full table and its search table. All grids share one strFieldNm, set by whichever grid's cell
' was entered last. The blnLoad flag silences almost every handler while the form fills its grids,
' so loading does not trigger filtering or searching.
#Region "Imports"

Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Windows.Forms.Form
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms
Imports Oracle.DataAccess.Client
Imports Microsoft.Office.Interop
Imports System.Data.DataTable
Imports System.Data.DataColumn
Imports System.Data.DataRow
Imports talleNex.ModGeneral

#End Region

Partial Public Class frm_ReportCallerPT
    Inherits System.Windows.Forms.Form

#Region "Events"

    ''' <summary>
    ''' Committing here makes the new tick visible to Filter_EmployeeList at once, so the list does
    ''' not wait for focus to leave the cell. Only checkbox cells take this path, so edits to text
    ''' cells in the grade grid never refilter the employee list.
    ''' </summary>
    Private Sub dgv_Grade_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Grade.CurrentCell Is System.Windows.Forms.DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A checkbox click makes the cell dirty before its value is stored, and DataGridView raises
    ''' CellValueChanged only after a commit. Committing here pushes the value through, and that
    ''' commit in turn raises CellValueChanged, so one click can reach Filter_EmployeeList from both
    ''' handlers.
    ''' </summary>
    Private Sub dgv_Grade_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Grade.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Grade.CurrentCell Is System.Windows.Forms.DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Paint handler that outlines the form itself in blue; paints raised by any other control
    ''' reach this method and draw nothing.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctl As Control = DirectCast(sender, Control)
        ' The name comparison limits drawing to the form, so child controls sharing this handler
        ' get no border.
        If ctl.Name = Me.Name Then
            Dim gr As Graphics = e.Graphics
            ' Pens.Blue is a shared stock pen owned by the framework, so it is used here without
            ' being disposed.
            Dim bluePen As Pen = Pens.Blue
            ' One is taken off both width and height so the right and bottom edges fall on the
            ' last visible pixel: on a 400 by 300 form the rectangle runs from 0 to 399 across and
            ' 0 to 299 down.
            Dim area As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            gr.DrawRectangle(bluePen, area)
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Event-shaped handler that repaints the whole form so BorderPaint redraws the outline. It
    ''' does nothing while blnSizeChange is set, which holds back repaints during a resize.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        If blnSizeChange = True Then Exit Sub
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Lets the user drag the borderless form by its header panel, except while the wizard flag is
    ''' on.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If m_Variable.blnWizardOn = True Then Exit Sub
        ' Mouse capture has to be released first, or the grid or panel holding it would keep the
        ' mouse messages and Windows would not begin a move.
        ReleaseCapture()
        ' Hit-test value 2 is the Win32 title-bar code, so Windows treats the press as a click on
        ' a caption and moves the window with the mouse.
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, 2, 0)
    End Sub


    ''' <summary>
    ''' Shared by both date pickers, so changing either end of the range replays the current
    ''' filter-by choice. It is skipped while blnDtp_To is set and when no filter-by option is
    ''' chosen, because there is then nothing to refresh.
    ''' </summary>
    Private Sub dtp_From_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_From.ValueChanged, dtp_Till.ValueChanged
        Try
            ' The Or operator evaluates both sides, so ddl_FilterBy.Text is read even when
            ' blnDtp_To is already True.
            If blnDtp_To = True Or ddl_FilterBy.Text.Trim = "" Then Exit Sub
            ddl_FilterBy_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


#Region "Master_Tab Events"

#Region "Company Events"

    Private Sub txt_SearchComp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchComp.TextChanged
        Try
            ' The full company table is the source. Dt_SearchCompany receives the rows that match
            ' the text in the company grid's current column.
            Search_Master_TextChanged(Dt_company, dgv_Company, strFieldNm, txt_SearchComp, Dt_SearchCompany)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Besides setting the shared field name, this relabels the company search box with the
    ''' column's header text so the user can see which column a search will match.
    ''' </summary>
    Private Sub dgv_Company_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' Remembers the entered column; each search box filters on its own grid's current column,
            ' and on strFieldNm only when that grid has none.
            strFieldNm = dgv_Company.Columns(e.ColumnIndex).Name
            Lbl_SearchComp.Text = "Search " & dgv_Company.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keys typed on the company grid are passed on to its search box, which lets the user search
    ''' without moving focus out of the grid.
    ''' </summary>
    Private Sub dgv_Company_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Company.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchComp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Department Events"

    Private Sub txt_SearchDept_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchDept.TextChanged
        Try
            ' Same pattern as the company search: dt_department is the full source, and
            ' Dt_SearchDepartment is the table handed over for the matches.
            Search_Master_TextChanged(dt_department, dgv_Department, strFieldNm, txt_SearchDept, Dt_SearchDepartment)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Department_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' Writes the same strFieldNm that every other grid uses, so entering a department cell
            ' also changes the column a fallback search on another grid would use.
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

#End Region

#Region "Designation Events"

    Private Sub txt_SearchDesig_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchDesig.TextChanged
        Try
            ' Dt_Designation is the full source; Dt_SearchDesignation is the table handed over for
            ' matches.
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

#End Region

#Region "ShiftGroup Events"

    Private Sub txt_SearchShiftGroup_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchShiftGroup.TextChanged
        Try
            ' Dt_ShiftGroup is the full source; Dt_SearchShiftGroup is the table handed over for
            ' matches.
            Search_Master_TextChanged(Dt_ShiftGroup, dgv_ShiftGroup, strFieldNm, txt_SearchShiftGroup, Dt_SearchShiftGroup)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_ShiftGroup_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' Unlike the company, department, designation and group grids, this one leaves its
            ' search label as it is; only the shared field name changes.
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


#End Region

#Region "ShiftMst Events"

    Private Sub txt_SearchShift_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchShift.TextChanged
        Try
            ' Dt_ShiftMst is the full source; Dt_SearchShiftMst is the table handed over for
            ' matches.
            Search_Master_TextChanged(Dt_ShiftMst, dgv_Shift, strFieldNm, txt_SearchShift, Dt_SearchShiftMst)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Shift_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' Like the shift-group grid, this sets only the shared field name and leaves its
            ' search label unchanged.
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

#Region "EmpGrp Events"

    Private Sub txt_SearchEmpGrp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchEmpGrp.TextChanged
        Try
            ' Dt_EmpGrp is the full source; Dt_SearchEmpGrp is the table handed over for matches.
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

#End Region

#Region "PayGrp Events"

    Private Sub txt_SearchPayGrp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchPayGrp.TextChanged
        Try
            ' Dt_PayGrp is the full source; Dt_SearchPayGrp is the table handed over for matches.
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

#End Region

#Region "GRADE"

    ''' <summary>
    ''' Also handles btn_ClearGrade.TextChanged, so changing that button's caption reruns the grade
    ''' search with whatever text txt_SearchGrade holds at that moment.
    ''' </summary>
    Private Sub txt_SearchGrade_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_SearchGrade.TextChanged, btn_ClearGrade.TextChanged
        Try
            Search_Master_TextChanged(Dt_Grade, dgv_Grade, strFieldNm, txt_SearchGrade, Dt_SearchGrade)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellEnter
        Try
            If blnLoad = True Then Exit Sub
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

#End Region

#End Region

#Region "EmpList"

    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            ' A row count above zero is checked first so the current-cell test only runs when the
            ' grid has rows. The method returns when the current cell reports column index -1.
            If dgv_EmpList.RowCount > 0 Then
                If dgv_EmpList.CurrentCell IsNot Nothing AndAlso dgv_EmpList.CurrentCell.ColumnIndex = -1 Then Exit Sub
            End If
            Dim dtSearch As DataTable
            ' The source for the employee search comes from Filter_forSearch on each keystroke
            ' instead of a stored table.
            dtSearch = Filter_forSearch()
            ' The same table is passed as both the source and the search table, so nothing is kept
            ' for the employee grid between keystrokes.
            Search_Master_TextChanged(dtSearch, dgv_EmpList, strFieldNm, txt_Search, dtSearch)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_EmpList.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search " & dgv_EmpList.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpList.KeyPress
        Try
            ' Keys pressed while the first column is current are not forwarded, so typing there
            ' leaves txt_Search unchanged.
            If dgv_EmpList.RowCount > 0 Then
                If dgv_EmpList.CurrentCell.ColumnIndex = 0 Then Exit Sub
            End If
            ' A space typed into an empty search box is dropped, so no search starts with a blank.
            ' Once text exists, spaces pass through, so a search such as "John Smith" works.
            If txt_Search.Text.Length = 0 And e.KeyChar = " "c Then Exit Sub
            Data_Grid_KeyPress(txt_Search, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Select All CheckBox Events"

    Private Sub chk_AllComp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllComp.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllComp.Checked = True Then
                ' Every row in dgv_Company.Rows gets 1 or 0 in its "chk" cell, and the rows are
                ' refiltered once after the loop instead of once for each row.
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company("chk", intRowCheck).Value = 0
                Next
            End If
            Dt_SearchCompany = New DataTable
            ' Points the company search table back at the full company table, so afterwards both
            ' names refer to one DataTable object and any later change through one shows through
            ' the other. None of the other select-all handlers below resets its search table this
            ' way.
            Dt_SearchCompany = Dt_company
            ' The employee list is rebuilt once after every tick is set, so it reflects the whole
            ' company selection at once.
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllDept_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllDept.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllDept.Checked = True Then
                ' Setting the value in code raises CellValueChanged for each row, but only the
                ' grade grid handles that event, so here only the final Filter_EmployeeList call
                ' refreshes the list.
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllDesig_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllDesig.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllDesig.Checked = True Then
                ' Same all-or-nothing tick pass as for departments, followed by one refilter.
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllGrade_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllGrade.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllGrade.Checked = True Then
                ' Setting the grade values in code raises dgv_Grade.CellValueChanged for each row.
                ' That handler refilters whenever the current cell is a checkbox cell, so with
                ' blnLoad off this loop may rebuild the employee list once per row before the
                ' final call below.
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllShiftGroup_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllShiftGroup.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllShiftGroup.Checked = True Then
                ' Same tick pass over the shift-group grid, followed by one refilter.
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1
                    dgv_ShiftGroup("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1
                    dgv_ShiftGroup("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllShift_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllShift.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllShift.Checked = True Then
                ' Same tick pass over the shift grid, followed by one refilter.
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllEmpGrp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllEmpGrp.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllEmpGrp.Checked = True Then
                ' Same tick pass over the employee-group grid, followed by one refilter.
                For intRowCheck = 0 To dgv_EmpGrp.Rows.Count - 1
                    dgv_EmpGrp("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_EmpGrp.Rows.Count - 1
                    dgv_EmpGrp("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#End Region

End Class
