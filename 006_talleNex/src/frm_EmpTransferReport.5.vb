' Collects the employees ticked in dgv_EmpList, writes their ids as an XML table, and opens
' frmReportsViewer with the transfer report picked by the radio buttons, the grouping drop-down
' and the date filter. The header check box over the grid's first column and the row check boxes
' share the counter TotalCheckedCheckBoxes, so the header shows ticked only when the count reaches
' TotalCheckBoxes. The filter drop-down writes the shared dt_Startval and dt_Endval, which the
' Generate click later passes to the viewer. Each master grid's search box hands its text to
' Search_Master_TextChanged with that grid's tables and the shared strFieldNm, which the CellEnter
' handlers set. Most handlers return at once while blnLoad is True.
#Region "Import "
Imports System.IO
#End Region

Partial Public Class frm_EmpTransferReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the report request in a fixed order: selected ids, grouping code, employee-table
    ''' preparation, XML, report code and heading, date range, then the modal viewer. An exception
    ''' before the viewer is created stops the report and goes to ShowErrorMessage.
    ''' </summary>
    Private Sub btn_Generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Generate.Click
        Try
            '-----------------
            ' Common Variable
            '-----------------
            Dim arrlist As New ArrayList
            Dim TableEmp As New DataTable
            Dim frmrptv As frmReportsViewer
            Dim intChk As Integer = 0

            Dim strBr As String
            Dim rowTable As DataRow
            Dim i As Integer

            ' The only column; each ticked row adds its employee_id here as a string.
            TableEmp.Columns.Add("employee_id", Type.GetType("System.String"))
            '-----------------
            ' For Selected Employees
            '-----------------
            dgv_EmpList.Refresh()
            For i = 0 To dgv_EmpList.Rows.Count - 1
                ' A DBNull cell counts as unticked. A tick held as Boolean True converts to -1
                ' under VB rules, and a numeric tick may be 1, so both are taken below; for
                ' example, True gives intChk = -1 and the row is added.
                intChk = IIf(IsDBNull(dgv_EmpList.Item("chk", i).Value) = True, 0, dgv_EmpList.Item("chk", i).Value)
                If intChk = 1 Or intChk = -1 Then
                    rowTable = TableEmp.NewRow
                    ' A DBNull id is stored as the text "0".
                    rowTable("employee_id") = IIf(IsDBNull(dgv_EmpList.Item("employee_id", i).Value) = True, 0, dgv_EmpList.Item("employee_id", i).Value).ToString
                    TableEmp.Rows.Add(rowTable)
                End If
            Next

            ' With nothing ticked the user is warned and the method ends before any Parameter
            ' value is assigned, so those shared values keep what the last run left.
            If TableEmp.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : Exit Sub
            End If

            '----------------
            ' For Parameters
            '----------------
            strEmpID = "a"  'Dummy Value
            ParameterCompNm = "a" 'Dummy Value
            ParameterCompAddress = "a" 'Dummy Value
            ' Parameter1 -|
            ' Parameter2  |
            ' Parameter3  |-- Assign In Below Condions
            ' Parameter4 -|
            ' Parameter5 - For Reduced Date Range (Opti.) Not Use in This Report
            Parameter4 = ""
            Parameter5 = ""
            ' The grouping text must match exactly after trimming; any other text leaves
            ' Parameter1 at its earlier value.
            If ddl_GroupBy.Text.Trim = "Group by Location" Then
                Parameter1 = "B"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Department" Then
                Parameter1 = "C"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Designation" Then
                Parameter1 = "D"
            ElseIf ddl_GroupBy.Text.Trim = "Without Grouping" Then
                Parameter1 = "A"
            End If

            ' The branch-detail report on an Access database uses the overload that returns an
            ' ArrayList, kept in arrlist. Every other case calls the overload taking the database
            ' type, "TABLE" and the name "Emp".
            If rbtn_EmpBranchDetail.Checked = True And strDbType = "ACCESS" Then
                arrlist = CraeteStaticBulk_EmpTable(TableEmp, 2, strDbType)
            Else
                CraeteStaticBulk_EmpTable(TableEmp, strDbType, "TABLE", "Emp")
            End If

            ' DataTable.WriteXml needs a table name, and that name also labels each row element in
            ' the XML that strBr carries to the viewer.
            TableEmp.TableName = "Emp"
            ' Using Function 
            strBr = ""
            Using sw As New StringWriter()
                TableEmp.WriteXml(sw)
                strBr = sw.ToString()
            End Using
            ' The first checked radio button sets the report code in Parameter2 and the heading in
            ' strSubHeader. Codes ending in _D are the detail reports, the rest are summaries. If
            ' none is checked, both keep their earlier values.
            If rbtn_EmpBranchDetail.Checked Then
                Parameter2 = "BRANCH_EMPTRAN_D"
                strSubHeader = "Employee's Branch Transfer Detail"

            ElseIf rbtn_EmpCompany.Checked Then
                Parameter2 = "COMP_EMPTRAN_D"
                strSubHeader = "Employee's Company Transfer Detail"

            ElseIf rbtn_EmpDept.Checked Then
                Parameter2 = "DEPT_EMPTRAN_D"
                strSubHeader = "Employee's Department Transfer Detail"

            ElseIf rbtn_EmpDesign.Checked Then
                Parameter2 = "DESGN_EMPTRAN_D"
                strSubHeader = "Employee's Designation Transfer Detail"

            ElseIf rbtn_EmpGrade.Checked Then
                Parameter2 = "GRADE_EMPTRAN_D"
                strSubHeader = "Employee's Grade Transfer Detail"

            ElseIf rbtn_EmpempGrp.Checked Then
                Parameter2 = "EMPGRP_EMPTRAN_D"
                strSubHeader = "Employee's Group Transfer Detail"

            ElseIf rbtn_EmpHolidayGrp.Checked Then
                Parameter2 = "HOLIDAY_EMPTRAN_D"
                strSubHeader = "Employee's Holiday Group Transfer Detail"

            ElseIf rbtn_EmpShiftGrp.Checked Then
                Parameter2 = "SHIFT_EMPTRAN_D"
                strSubHeader = "Employee's  Shift Group Transfer Detail"

            ElseIf rbtn_EmpLeavegrp.Checked Then
                Parameter2 = "LEAVE_EMPTRAN_D"
                strSubHeader = "Employee's Leave Group Transfer Detail"

            ElseIf rbtn_BranchReport.Checked Then
                Parameter2 = "BRANCH_EMPTRAN"
                strSubHeader = "Employee's Branch Transfer Summary"

            ElseIf rbtn_CompanyReport.Checked Then
                Parameter2 = "COMP_EMPTRAN"
                strSubHeader = "Employee's Company Transfer Summary"

            ElseIf rbtn_DepartmentReport.Checked Then
                Parameter2 = "DEPT_EMPTRAN"
                strSubHeader = "Employee's Department Transfer Summary"

            ElseIf rbtn_DesignReport.Checked Then
                Parameter2 = "DESIGN_EMPTRAN"
                strSubHeader = "Employee's Designation Transfer Summary"

            ElseIf rbtn_GradeReport.Checked Then
                Parameter2 = "GRADE_EMPTRAN"
                strSubHeader = "Employee's Grade Transfer Summary"

            ElseIf rbtn_HolidayGrpReport.Checked Then
                Parameter2 = "HOLIDAY_EMPTRAN"
                strSubHeader = "Employee's Holiday Group Transfer Summary"

            ElseIf rbtn_EmpGrpReport.Checked Then
                Parameter2 = "EMPGRP_EMPTRAN"
                strSubHeader = "Employee's Group Transfer Summary"

            ElseIf rbtn_LeaveReport.Checked Then
                Parameter2 = "LEAVEGRP_EMPTRAN"
                strSubHeader = "Employee's Leave Transfer Summary"

            ElseIf rbtn_ShiftGrpReport.Checked Then
                Parameter2 = "SHIFTGRP_EMPTRAN"
                strSubHeader = "Employee's Shift Transfer Summary"

            End If

            ' Only the summary reports get a date range and a dated caption. Detail reports use
            ' the bare heading, yet dt_Startval and dt_Endval are still passed to the viewer with
            ' whatever they hold.
            If rbtn_CompanyReport.Checked Or rbtn_BranchReport.Checked Or _
                rbtn_DepartmentReport.Checked Or rbtn_DesignReport.Checked Or _
                rbtn_GradeReport.Checked Or rbtn_EmpGrpReport.Checked Or _
                rbtn_ShiftGrpReport.Checked Or rbtn_HolidayGrpReport.Checked Or _
                rbtn_LeaveReport.Checked Then
                ' Date Wise uses one day for both ends: a From date of 17/03 gives a start and an
                ' end of 17/03.
                If ddl_FilterBy.Text.Trim.ToUpper = "DATE WISE" Then
                    dt_Startval = dtp_From.Value.Date
                    dt_Endval = dtp_From.Value.Date
                    ' Chr(13) is a carriage return that puts the date caption after the heading.
                    Parameter3 = strSubHeader & Chr(13) & "On Dated  : " & dtp_From.Text.Trim
                ElseIf ddl_FilterBy.Text.Trim.ToUpper = "PERIOD WISE" Then
                    ' Period Wise takes the start from From and the end from Till, each as a date
                    ' without its time part.
                    dt_Startval = dtp_From.Value.Date
                    dt_Endval = dtp_Till.Value.Date
                    Parameter3 = strSubHeader & Chr(13) & "For Period  : " & dtp_From.Text.Trim & " To " & dtp_Till.Text.Trim & " "
                Else
                    '-------------------------- For the Month of () --------------------------------
                    Dim Dates As Date = New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                    ' Any other filter text is treated as a month. A From date of 17/03 gives a
                    ' start of 01/03, and the end is what Custom_Date returns for that start with
                    ' "M" and "F".
                    dt_Startval = Dates
                    dt_Endval = Custom_Date(dt_Startval, "M", "F")
                    Parameter3 = strSubHeader & Chr(13) & "For the Month of  : " & dtp_From.Text.Trim
                End If
            Else
                Parameter3 = strSubHeader
            End If
            ' Passes the XML of ids, the range and the five parameters in this order. The two
            ' slots after Parameter5 get Nothing and "".
            frmrptv = New frmReportsViewer(Caller, strBr, dt_Startval, dt_Endval, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, Parameter4, Parameter5, Nothing, "", strDbType)
            ' ShowDialog blocks until the viewer closes. A form shown modally is not disposed when
            ' it closes, so Dispose releases it here.
            frmrptv.ShowDialog()
            frmrptv.Dispose()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            ' The form is closed before the home screen is shown.
            Me.Close()
            myStartupForm.MYHome()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#Region " dgv_TmpEmpList "

    Private Sub AddHeaderCheckBox()
        ' The box is added to the grid's own Controls, so it sits on top of the grid.
        ' ResetHeaderCheckBoxLocation moves it onto the header cell each time that cell paints.
        HeaderCheckBox = New CheckBox
        HeaderCheckBox.Size = New Size(15, 15)
        dgv_EmpList.Controls.Add(HeaderCheckBox)
        HeaderCheckBox.Checked = True
    End Sub

    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        ' While HeaderCheckBoxClick sets every row, this flag keeps each row change from moving
        ' the counter one at a time; the header method sets the total itself.
        If IsHeaderCheckBoxClicked = False Then _
            RowCheckBoxClick(CType(dgv_EmpList.Item(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell))
    End Sub

    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        ' A check box cell stays dirty until its edit ends. Committing right away makes
        ' CellValueChanged fire on the click, not when the user leaves the cell.
        If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then _
            dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        HeaderCheckBoxClick(CType(sender, CheckBox))
    End Sub

    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Space toggles a focused check box, so the keyboard resets the rows as a mouse click
        ' does.
        If e.KeyCode = Keys.Space Then _
            HeaderCheckBoxClick(CType(sender, CheckBox))
    End Sub

    Private Sub dgvSelectAll_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgv_EmpList.CellPainting
        ' Row -1 is the header row, and column 0 is where the header box goes. Placing it again on
        ' each header paint keeps it over the cell after columns are resized or scrolled.
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 AndAlso HeaderCheckBox IsNot Nothing Then _
            ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
    End Sub

    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        Dim oRectangle As Rectangle = dgv_EmpList.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)
        Dim oPoint As New Point()
        ' Centres the box with integer division plus one pixel. A cell at X 40 that is 50 wide,
        ' with the 15-wide box, gives 40 + 35 \ 2 + 1 = 58.
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - HeaderCheckBox.Height) \ 2 + 1
        HeaderCheckBox.Location = oPoint
    End Sub

    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        IsHeaderCheckBoxClicked = True
        For Each Row As DataGridViewRow In dgv_EmpList.Rows
            CType(Row.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next
        ' Redraws a cell that is being edited so it shows the value just set.
        dgv_EmpList.RefreshEdit()
        ' Sets the counter straight to all or none, because the flag stopped the row events from
        ' counting.
        TotalCheckedCheckBoxes = IIf(HCheckBox.Checked = True, TotalCheckBoxes, 0)
        IsHeaderCheckBoxClicked = False
    End Sub

    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)
        If RCheckBox Is Nothing Then Exit Sub
        ' DBNull counts as unticked; True converts to -1, which is non-zero.
        Dim intChecked As Integer = IIf(IsDBNull(RCheckBox.Value) = True, 0, RCheckBox.Value)
        ' Keeps the counter between 0 and TotalCheckBoxes. With 5 rows and 4 ticked, a new tick
        ' makes 5, and further ticks are not counted past 5.
        If intChecked <> 0 AndAlso TotalCheckedCheckBoxes < TotalCheckBoxes Then
            TotalCheckedCheckBoxes += 1
        ElseIf intChecked = 0 AndAlso (TotalCheckedCheckBoxes > 0) Then
            TotalCheckedCheckBoxes -= 1
        End If
        ' Setting Checked here does not re-set the rows, because that runs only from the header's
        ' MouseClick and Space KeyUp handlers. With 5 rows and 5 ticked the header shows ticked;
        ' unticking one gives 4 and clears it.
        If (TotalCheckedCheckBoxes < TotalCheckBoxes) Then
            HeaderCheckBox.Checked = False
        ElseIf (TotalCheckedCheckBoxes = TotalCheckBoxes) Then
            HeaderCheckBox.Checked = True
        End If
    End Sub


    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctrl As Control = CType(sender, Control)
        ' Draws a one-pixel blue border just inside the form's edges, and only when the control
        ' being painted is the form itself.
        If ctrl.Name = Me.Name Then
            e.Graphics.DrawRectangle(System.Drawing.Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        System.GC.Collect()
    End Sub


    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Has an event-handler signature so it can be attached to events, and repaints the whole
        ' form.
        MyBase.Invalidate()
    End Sub

#End Region

#Region " Filter By Dropdawn - pnl_Header "
    Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' Releases the mouse capture, then sends the form a non-client left-button-down with
        ' hit-test value 2. The system then moves the form while the header panel is dragged.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, 2, 0)
    End Sub
#End Region

#Region " Gp_EmpSel "
    Private Sub chk_AllTabs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllTabs.CheckedChanged
        Try
            ' Skipped during load, so the tab set is not rebuilt while the controls are being set
            ' up.
            If blnLoad = True Then Exit Sub
            If chk_AllTabs.Checked Then

                ' Clearing and then adding the pages fixes their order. The pages stay referenced
                ' by their fields, so they can be added again later.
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
                ' Unchecked leaves only the main tab and the employee tab.
                TC_Filteration.TabPages.Clear()
                TC_Filteration.TabPages.Add(tp_Main)
                TC_Filteration.TabPages.Add(tp_Employee)

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

#Region " Date Wise/ Period Wise / From Date "

    Private Sub dtp_From_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Returns while ddl_FilterBy_SelectedIndexChanged is running, because that handler
            ' sets the flag before it writes dtp_From.Value. Also returns when no filter is
            ' chosen.
            If blnDtp_To = True Or ddl_FilterBy.Text.Trim = "" Then Exit Sub
            ddl_FilterBy_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_FilterBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_FilterBy.SelectedIndexChanged
        Try
            ' Cancel ddl_FilterBy_SelectedIndexChanged, If Comming from the dtp_From_ValueChanged
            blnDtp_To = True

            '-------------------------- Filter With Period Wise --------------------------------
            If ddl_FilterBy.Text.Trim = "Period Wise" Then

                ' Period Wise enables the Till picker and moves both ends to the first day of
                ' their months. For example, From 17/03 and Till 20/05 become 01/03 and 01/05.
                dtp_Till.Enabled = True : Lbl_DateTill.Enabled = True
                '----- Customize the DateTimePicker Format ---------
                dtp_From.CustomFormat = "dd/MM/yyyy"
                dtp_Till.CustomFormat = "dd/MM/yyyy"
                dtp_From.Size = New Size(104, 22)
                dtp_Till.Size = New Size(104, 22)
                ' ----------------- Change the Dates As Per Month Chosen in Date Wise --------------
                Dim dtFrom As Date = New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                dt_Startval = dtFrom
                Dim dtTill As Date = New Date(dtp_Till.Value.Year, dtp_Till.Value.Month, 1)
                dt_Endval = dtTill

            End If

            ' Writes the shared range back to the pickers. For any other filter text the range is
            ' not changed above, so the pickers take whatever dt_Startval and dt_Endval already
            ' hold.
            dtp_From.Value = dt_Startval.Date
            dtp_Till.Value = dt_Endval.Date

            ' Runs with the flag still set, so any picker change it causes does not re-enter this
            ' handler through dtp_From_ValueChanged.
            Filter_EmployeeList()

            ' This line is skipped when an earlier step throws, and then the Catch clears the flag.
            blnDtp_To = False
        Catch ex As Exception
            blnDtp_To = False
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region " Company "

    Private Sub txt_SearchComp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchComp.TextChanged
        Try
            ' Each master grid searches its own table. The grid's own current column picks the field.
            Call Search_Master_TextChanged(Dt_Company, dgv_Company, strFieldNm, txt_SearchComp, Dt_SearchCompany)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Company_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellEnter
        Try
            ' Ignores cell entry while the form loads, so strFieldNm and the label are not set by
            ' the grid's first selection.
            If blnLoad = True Then Exit Sub
            ' strFieldNm is one field shared by every grid's CellEnter; a search takes its own
            ' grid's current column, and this only when that grid has no current cell.
            strFieldNm = dgv_Company.Columns(e.ColumnIndex).Name
            ' The label names the column the search box now applies to.
            Lbl_SearchComp.Text = "Search " & dgv_Company.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Company_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Company.KeyPress
        Try
            ' Keys typed in the grid go to Data_Grid_KeyPress with this grid's own search box.
            Call Data_Grid_KeyPress(txt_SearchComp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region " Department "

    Private Sub txt_SearchDept_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchDept.TextChanged
        Try
            ' Searches the department tables with the shared strFieldNm, as the company search
            ' does.
            Call Search_Master_TextChanged(Dt_Department, dgv_Department, strFieldNm, txt_SearchDept, Dt_SearchDepartment)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Department_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' Sets the shared field name and the label in the same way as the company grid.
            strFieldNm = dgv_Department.Columns(e.ColumnIndex).Name
            Lbl_SearchDept.Text = "Search " & dgv_Department.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Department_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Department.KeyPress
        Try
            ' Typed keys go to the department search box.
            Call Data_Grid_KeyPress(txt_SearchDept, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region " Designation "

    Private Sub txt_SearchDesig_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchDesig.TextChanged
        Try
            ' Searches the designation tables with the shared field name.
            Call Search_Master_TextChanged(Dt_Designation, dgv_Designation, strFieldNm, txt_SearchDesig, Dt_SearchDesignation)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Designation_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' Sets the shared field name and labels the designation search with the column header.
            strFieldNm = dgv_Designation.Columns(e.ColumnIndex).Name
            Lbl_SearchDesig.Text = "Search " & dgv_Designation.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Designation_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Designation.KeyPress
        Try
            ' Typed keys go to the designation search box.
            Call Data_Grid_KeyPress(txt_SearchDesig, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region " Shift Group"

    Private Sub txt_SearchShiftGroup_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchShiftGroup.TextChanged
        Try
            ' Searches the shift group tables with the shared field name.
            Call Search_Master_TextChanged(Dt_ShiftGroup, dgv_ShiftGroup, strFieldNm, txt_SearchShiftGroup, Dt_SearchShiftGroup)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_ShiftGroup_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' Unlike the company, department, designation and employee-group grids, this one
            ' updates only the shared field name and sets no search label.
            strFieldNm = dgv_ShiftGroup.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_ShiftGroup_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_ShiftGroup.KeyPress
        Try
            ' Typed keys go to the shift group search box.
            Call Data_Grid_KeyPress(txt_SearchShiftGroup, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region " Shift Master"

    Private Sub txt_SearchShift_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchShift.TextChanged
        Try
            ' Searches the shift master tables with the shared field name.
            Call Search_Master_TextChanged(Dt_ShiftMst, dgv_Shift, strFieldNm, txt_SearchShift, Dt_SearchShiftMst)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Shift_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' Updates only the shared field name, as the shift group grid does.
            strFieldNm = dgv_Shift.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Shift_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Shift.KeyPress
        Try
            ' Typed keys go to the shift search box.
            Call Data_Grid_KeyPress(txt_SearchShift, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region " Employee Groups "

    Private Sub txt_SearchEmpGrp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchEmpGrp.TextChanged
        Try
            ' Searches the employee-group tables with the shared field name.
            Call Search_Master_TextChanged(Dt_EmpGrp, dgv_EmpGrp, strFieldNm, txt_SearchEmpGrp, Dt_SearchEmpGrp)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGrp_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' Sets the shared field name and labels the employee-group search with the column
            ' header.
            strFieldNm = dgv_EmpGrp.Columns(e.ColumnIndex).Name
            lbl_SearchEmpGrp.Text = "Search " & dgv_EmpGrp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGrp_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpGrp.KeyPress
        Try
            ' Typed keys go to the employee-group search box.
            Call Data_Grid_KeyPress(txt_SearchEmpGrp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region " Pay Groups "

    Private Sub txt_SearchPayGrp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchPayGrp.TextChanged
        Try
            ' Pay groups search their own tables through the same routine and pass the same shared
            ' strFieldNm as every other search box.
            Call Search_Master_TextChanged(Dt_PayGrp, dgv_PayGrp, strFieldNm, txt_SearchPayGrp, Dt_SearchPayGrp)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

End Class
