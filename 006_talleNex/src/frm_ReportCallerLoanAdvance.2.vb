' Drives a filter-selection form for a caller report: on load it themes the form, bounds both date
' pickers to a widened range around stored minimum and maximum dates, fills the selection grids
' and overlays a select-all check box on the employee grid header. The header box and the per-row
' check boxes stay in sync through two shared counters, TotalCheckBoxes and
' TotalCheckedCheckBoxes. IsHeaderCheckBoxClicked stops per-row counting while the header sets
' every row at once. blnLoad makes the company and department select-all handlers skip work until
' loading has finished. Those handlers tick or clear every row, then refilter the employee list.
Imports BCLWorkforce
Imports CustomGridView
Imports CustomComboBox
Imports CustomTextBox
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.PowerPacks
Partial Public Class frm_ReportCallerLoanAdvance
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' blnLoad stays True until the grids and combo box are filled, so change handlers that check
    ''' it do nothing during setup.
    ''' </summary>
    Private Sub frm_ReportCallerLoanAdvance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnLoad = True
            RectangleShape2.BackColor = gBodyColorRepCaller
            Apply_theme(Me, gHeadColorRepCaller, gBodyColorRepCaller, gGridColor, gTimeMainText, gGridRowColor, gGridRowAltColor)
            chk_AllTabs.ForeColor = Color.Black
            Lbl_Header.Text = strHeaderName
            ddl_Branch.DropDownStyle = CustomDropDownStyle.DropDownList
            Using objBCLDevice As New BCLDevice(G_ConString, 0, strDbType)
                Min_date = objBCLDevice.GetMax_MinDate(Caller, "MIN", strDbType)
                Max_date = objBCLDevice.GetMax_MinDate(Caller, "MAX", strDbType)
                ' Widens the range to whole months plus a year on each side; a minimum of 20 Jun
                ' 2015 becomes 1 Jun 2014, and a maximum of 10 Mar 2020 becomes 1 Mar 2021 before
                ' Custom_Date adjusts it.
                Min_date = New DateTime(Min_date.Year - 1, Min_date.Month, 1)
                Max_date = New DateTime(Max_date.Year + 1, Max_date.Month, 1)
                Max_date = Custom_Date(Max_date, "M", "F")

                ' Picker bounds are only applied when the minimum is later than 1 Jan 1900;
                ' otherwise the pickers keep their existing limits.
                If Min_date.Date > CDate("01/01/1900") Then
                    dtp_From.MinDate = Min_date.Date
                    dtp_From.MaxDate = Max_date.Date
                    dtp_Till.MinDate = Min_date.Date
                    dtp_Till.MaxDate = Max_date.Date
                End If
            End Using
            Fill_Allgrid()
            Fill_EmployeeGrid()
            Fill_comboBox()

            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

            ' The header box is created after the employee grid is filled and is added to that
            ' grid's Controls, so it draws over the header cell.
            Call AddHeaderCheckBox()
            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick

            blnLoad = False

            ' Clearing and then setting chk_AllEmp runs after blnLoad is cleared, so any handler
            ' that skips while blnLoad is True is not skipped here. The counters are reset in
            ' between to the loaded row count and zero.
            chk_AllEmp.Checked = False
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0

            chk_AllEmp.Checked = True
            chk_AllEmp.Visible = False
            chk_AllTabs.Checked = False

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub AddHeaderCheckBox()
        HeaderCheckBox = New System.Windows.Forms.CheckBox()
        HeaderCheckBox.Size = New Size(15, 15)
        dgv_EmpList.Controls.Add(HeaderCheckBox)
        HeaderCheckBox.Location = New Point(9, 6)
        HeaderCheckBox.Checked = True

    End Sub

    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        If IsHeaderCheckBoxClicked = False Then
            RowCheckBoxClick(dgv_EmpList.Item(e.ColumnIndex, e.RowIndex))

        End If

    End Sub

    ''' <summary>
    ''' Committing at once makes CellValueChanged fire on each click rather than only when the cell
    ''' loses focus, which keeps the counters current.
    ''' </summary>
    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
            dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        HeaderCheckBoxClick(CType(sender, System.Windows.Forms.CheckBox))
    End Sub

    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Space Then
            HeaderCheckBoxClick(CType(sender, System.Windows.Forms.CheckBox))
        End If
    End Sub


    Private Sub dgvSelectAll_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgv_EmpList.CellPainting
        ' Row -1 is the header row; repositioning on every header paint keeps the box over column
        ' 0 after scrolling or resizing.
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 AndAlso HeaderCheckBox IsNot Nothing Then ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
    End Sub

    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)


        Dim oRectangle As Rectangle = dgv_EmpList.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)
        Dim oPoint As New Point()

        ' Centres the box in the cell plus one pixel; a 60-pixel-wide cell and a 15-pixel box give
        ' X = cell left + 22 + 1.
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - HeaderCheckBox.Height) \ 2 + 1

        HeaderCheckBox.Location = oPoint

    End Sub

    ''' <summary>
    ''' The flag keeps CellValueChanged from counting each row while all rows are set; the count is
    ''' then assigned in one step.
    ''' </summary>
    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        IsHeaderCheckBoxClicked = True

        For Each Row As DataGridViewRow In dgv_EmpList.Rows
            CType(Row.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next

        ' RefreshEdit makes a cell that is being edited show the new value.
        dgv_EmpList.RefreshEdit()

        TotalCheckedCheckBoxes = CType(IIf(HCheckBox.Checked = True, TotalCheckBoxes, 0), Integer)

        IsHeaderCheckBoxClicked = False
    End Sub

    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)
        If RCheckBox IsNot Nothing Then

            Dim chk As Integer
            ' DBNull counts as unchecked; a Boolean True converts to -1, so the test below checks
            ' for nonzero rather than for 1.
            chk = CType(IIf(IsDBNull(RCheckBox.Value) = True, 0, RCheckBox.Value), Integer)

            ' Keeps the count between 0 and TotalCheckBoxes. With 5 rows and 4 checked, ticking
            ' one more gives 5, which ticks the header box.
            If chk <> 0 AndAlso TotalCheckedCheckBoxes < TotalCheckBoxes Then
                TotalCheckedCheckBoxes = TotalCheckedCheckBoxes + 1
            ElseIf chk = 0 AndAlso TotalCheckedCheckBoxes > 0 Then
                TotalCheckedCheckBoxes = TotalCheckedCheckBoxes - 1
            End If

            If TotalCheckedCheckBoxes < TotalCheckBoxes Then
                HeaderCheckBox.Checked = False
            ElseIf TotalCheckedCheckBoxes = TotalCheckBoxes Then
                HeaderCheckBox.Checked = True

            End If
        End If

    End Sub

    Private Sub chk_AllComp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllComp.CheckedChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If chk_AllComp.Checked Then
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company.Item("chk", intRowCheck).Value = 0
                Next
            End If

            ' Dt_SearchCompany is pointed at Dt_company before the employee list is filtered
            ' again.
            Dt_SearchCompany = New DataTable
            Dt_SearchCompany = Dt_company
            Filter_EmployeeList()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllDept_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllDept.CheckedChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If chk_AllDept.Checked Then
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

End Class
