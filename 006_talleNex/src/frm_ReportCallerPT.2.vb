' Sets up a report-caller form and manages a select-all checkbox over the employee grid. On load,
' the form applies its colours and limits both date pickers to whole months between the earliest
' and latest dates returned by BCLDevice. It then fills the grids and combo box and adds a header
' checkbox to the first grid column. Row checkbox edits are committed immediately so that
' CellValueChanged routes each click to RowCheckBoxClick. Header clicks or a Space key press go to
' HeaderCheckBoxClick instead.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports BCLWorkforce

Partial Public Class frm_ReportCallerPT
    Inherits System.Windows.Forms.Form

    Private Sub frm_ReportCallerPT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnLoad = True
            Lbl_Header.Text = strHeaderName
            RectangleShape1.BackColor = gBodyColorRepCaller
            RectangleShape2.BackColor = gBodyColorRepCaller
            RectangleShape3.BackColor = gBodyColorRepCaller
            RectangleShape4.BackColor = gBodyColorRepCaller
            Apply_theme(Me, gHeadColorRepCaller, gBodyColorRepCaller, gGridColor, gTimeMainText, gGridRowColor, gGridRowAltColor)
            chk_AllTabs.ForeColor = Color.Black
            ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            Using oDevice As New BCLDevice(G_ConString, Caller, strDbType)

                Min_date = oDevice.GetMax_MinDate(0, "MIN", strDbType)
                Max_date = oDevice.GetMax_MinDate(0, "MAX", strDbType)

                ' Moves both bounds back to the first day of their month, so 2021-03-17 becomes
                ' 2021-03-01.
                Min_date = New Date(Min_date.Year, Min_date.Month, 1)
                Max_date = New Date(Max_date.Year, Max_date.Month, 1)
                Max_date = ModGeneral.Custom_Date(Max_date, "M", "F")
                ' The pickers keep their default range unless the minimum is later than 1 January
                ' 1900; the string is converted to a date for this comparison.
                If Min_date.Date > "01/01/1900" Then


                    dtp_From.MinDate = Min_date.Date
                    dtp_From.MaxDate = Max_date.Date
                    dtp_Till.MinDate = Min_date.Date
                    dtp_Till.MaxDate = Max_date.Date
                End If
            End Using

            Fill_Allgrid()
            Fill_GridEmployee()

            Fill_comboBox()

            Dim obj() As MTGCComboBoxItem = New MTGCComboBoxItem(1) {}

            obj(0) = New MTGCComboBoxItem("Cash", "", "", "")
            obj(1) = New MTGCComboBoxItem("Cheque", "", "", "")

            AddHandler Me.Paint, AddressOf BorderPaint
            ' Invalidating on every resize makes BorderPaint redraw the border at the new size.
            AddHandler Me.Resize, AddressOf Invalidate
            AddHeaderCheckBox()
            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick

            ' blnLoad is cleared and chk_AllEmp goes False then True, so a real change is raised
            ' even if it was already checked; the counters are reset in between.
            blnLoad = False
            chk_AllEmp.Checked = False
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0
            chk_AllEmp.Checked = True


            chk_AllEmp.Visible = False
            chk_AllTabs.Checked = False

        Catch ex As Exception
            ' Any failure ends the load at that point, so the remaining setup steps are skipped.
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub AddHeaderCheckBox()
        HeaderCheckBox = New CheckBox()
        ' Size and appearance.
        HeaderCheckBox.Size = New Size(15, 15)
        ' Add the CheckBox into the DataGridView.
        dgv_EmpList.Controls.Add(HeaderCheckBox)
        ' This offset places the checkbox over the header of column 0, the same cell that the
        ' painting handler repositions it for.
        HeaderCheckBox.Location = New Point(9, 6)
        HeaderCheckBox.Checked = True

    End Sub

    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged

        ' Skips the per-row handling while a header click is changing many rows at once.
        If Not IsHeaderCheckBoxClicked Then
            RowCheckBoxClick(DirectCast(dgv_EmpList(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell))
        End If
    End Sub

    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
            ' Without this commit, a checkbox change would stay pending until the cell lost focus,
            ' and CellValueChanged would fire late.
            dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        HeaderCheckBoxClick(DirectCast(sender, CheckBox))
    End Sub

    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Check for the Space Bar being pressed and then invert the header CheckBox.
        If e.KeyCode = Keys.Space Then
            HeaderCheckBoxClick(DirectCast(sender, CheckBox))
        End If
    End Sub

    Private Sub dgvSelectAll_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgv_EmpList.CellPainting
        ' Row index -1 is the header row; the Nothing check covers any paint that happens before
        ' AddHeaderCheckBox creates the checkbox.
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 AndAlso HeaderCheckBox IsNot Nothing Then
            ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
        End If
    End Sub

End Class
