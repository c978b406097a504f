' Drives a report-group editing form whose employee grid has a select-all checkbox overlaid on the
' header cell of the grid's first column. Load fills the grids and sets the form up for the "NEW",
' "MODIFY" or "VIEW" call type, then creates the header checkbox and wires its handlers. Header
' clicks set every row's "chk" cell, while row edits adjust a running checked count that decides
' the header's state. The blnLoad and IsHeaderCheckBoxClicked flags keep these two paths from
' updating the count during loading or bulk changes.
Imports System.Drawing.Drawing2D
Partial Public Class frmReportGroupApplied
    Inherits System.Windows.Forms.Form

#Region "Custom Function"

    Private Sub AddHeaderCheckBox()
        ' Checked starts True, so the grid is expected to load with every row checked and
        ' TotalCheckedCheckBoxes equal to TotalCheckBoxes.
        Me.HeaderCheckBox = New System.Windows.Forms.CheckBox()
        Me.HeaderCheckBox.Size = New Size(15, 15)
        Me.dgv_EmpList.Controls.Add(Me.HeaderCheckBox)
        Me.HeaderCheckBox.Checked = True
    End Sub

    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        ' While HeaderCheckBoxClick is setting every row, this flag skips per-row counting; that
        ' method sets the count itself once the loop ends.
        If IsHeaderCheckBoxClicked = False Then
            RowCheckBoxClick(DirectCast(Me.dgv_EmpList(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell))
        End If
    End Sub

    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        If TypeOf Me.dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
            ' A checkbox cell only raises CellValueChanged once its edit is committed, so
            ' committing on the dirty event makes the count update on each click instead of when
            ' the cell loses focus.
            Me.dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Exit Sub
        End If
    End Sub

    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        HeaderCheckBoxClick(DirectCast(sender, CheckBox))
    End Sub

    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Space Then
            HeaderCheckBoxClick(DirectCast(sender, CheckBox))
        End If
    End Sub

    Private Sub dgvSelectAll_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgv_EmpList.CellPainting
        ' Only the header cell of column 0 repositions the checkbox, so it follows that cell when
        ' the grid scrolls or resizes; the Nothing test covers painting that happens before
        ' AddHeaderCheckBox runs.
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 AndAlso HeaderCheckBox IsNot Nothing Then
            ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
        End If
    End Sub

    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        Dim oRectangle As Rectangle = Me.dgv_EmpList.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)
        Dim oPoint As Point = New Point()
        ' Integer division centres the box with a 1-pixel shift, e.g. a 50x23 cell at (0,0) with a
        ' 15x15 box gives X = 35\2+1 = 18 and Y = 8\2+1 = 5.
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - Me.HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - Me.HeaderCheckBox.Height) \ 2 + 1
        Me.HeaderCheckBox.Location = oPoint
    End Sub

    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        IsHeaderCheckBoxClicked = True
        For Each oDataGridViewRow As DataGridViewRow In Me.dgv_EmpList.Rows
            DirectCast(oDataGridViewRow.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next
        ' Sets the cell being edited back to its new value; without this, that cell could keep
        ' showing its old check state.
        Me.dgv_EmpList.RefreshEdit()
        ' The count jumps straight to all or none, since each row was set to the same value.
        TotalCheckedCheckBoxes = IIf(HCheckBox.Checked = True, TotalCheckBoxes, 0)
        IsHeaderCheckBoxClicked = False
    End Sub

    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)
        ' Cells filled during Load would otherwise change the count before the header checkbox
        ' exists.
        If blnLoad = True Then Exit Sub

        If RCheckBox IsNot Nothing Then

            ' A checked Boolean becomes -1 when converted to Integer, which is why the tests below
            ' use <> 0; DBNull counts as unchecked.
            Dim isChecked As Integer = IIf(IsDBNull(RCheckBox.Value), 0, RCheckBox.Value)

            ' The bounds keep the count within 0..TotalCheckBoxes, even if a value change repeats.
            If isChecked <> 0 AndAlso TotalCheckedCheckBoxes < TotalCheckBoxes Then
                TotalCheckedCheckBoxes += 1
            ElseIf isChecked = 0 AndAlso (TotalCheckedCheckBoxes > 0) Then
                TotalCheckedCheckBoxes -= 1
            End If

            ' With TotalCheckBoxes = 10, unchecking one row gives 9 and clears the header;
            ' checking it again gives 10 and sets the header.
            If (TotalCheckedCheckBoxes < TotalCheckBoxes) Then
                Me.HeaderCheckBox.Checked = False
            ElseIf (TotalCheckedCheckBoxes = TotalCheckBoxes) Then
                Me.HeaderCheckBox.Checked = True
            End If

        End If
    End Sub

    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        If CType(sender, Control).Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                ' Width-1 and Height-1 keep the right and bottom edges inside the form.
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub

    Private Overloads Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        ' Bound to Resize so the border is redrawn at the new size.
        MyBase.Invalidate()
    End Sub

#End Region

    Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ReleaseCapture()
        ' wParam 2 is the Win32 caption hit-test code, so the form is dragged as if by its title
        ' bar.
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, 2, 0)
    End Sub


    Private Sub frm_ReportCaller_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Stays True until setup ends, so row value changes during filling do not touch the
            ' checked count.
            blnLoad = True
            Call ModTheme.Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)

            ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ' Clearing and re-adding fixes which tabs appear and in what order.
            TC_Filteration.TabPages.Clear()
            TC_Filteration.TabPages.Add(tp_Company)
            TC_Filteration.TabPages.Add(tp_Department)
            TC_Filteration.TabPages.Add(tp_Designation)
            TC_Filteration.TabPages.Add(tp_Grade)
            TC_Filteration.TabPages.Add(tp_Shift)
            TC_Filteration.TabPages.Add(tp_Employee)

            ' A call type other than the three listed fills nothing but still gets the header
            ' checkbox and handlers.
            If strCallType.ToUpper = "NEW" Then
                Call Fill_AllGrid()
                Call Fill_AllCombo()
                Call Fill_GridEmployee()
                intReportGroupID = LoadMaxID()

            ElseIf strCallType.ToUpper = "MODIFY" Then
                Call Fill_AllGrid()
                Fill_GridEmployee()
                FillData()
                SetGrid()

            ElseIf strCallType.ToUpper = "VIEW" Then
                Call Fill_AllGrid()
                Call Fill_AllCombo()
                Fill_GridEmployee()
                FillData()
                SetGrid()
                ModGeneral.Enable_False(Me)
                dgv_Company.ReadOnly = True
                chk_AllComp.Enabled = False
                dgv_Branch.ReadOnly = True
                chk_AllBranch.Enabled = False
                dgv_Department.ReadOnly = True
                chk_AllDept.Enabled = False
                dgv_Designation.ReadOnly = True
                chk_AllDesig.Enabled = False
                dgv_Grade.ReadOnly = True
                chk_AllGrade.Enabled = False
                dgv_ShiftGroup.ReadOnly = True
                chk_AllShiftGroup.Enabled = False
                dgv_Shift.ReadOnly = True
                chk_AllShift.Enabled = False
                dgv_EmpList.ReadOnly = True
                btn_Save.Enabled = False
            End If

            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
            Me.AddHeaderCheckBox()
            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick

            If strCallType.ToUpper = "VIEW" Then
                ' Added after the VIEW block disables controls, because the header checkbox only
                ' exists once AddHeaderCheckBox has run.
                Me.HeaderCheckBox.Enabled = False
            End If

            blnLoad = False

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub FillData()
        Try
            ' Only the first row is read; an empty table leaves both text boxes unchanged.
            If DtSelectedRecord.Rows.Count > 0 Then
                txtName.Text = Trim(DtSelectedRecord.Rows(0)("name").ToString)
                txtShortName.Text = Trim(DtSelectedRecord.Rows(0)("shortname").ToString)
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Function GetReportGroupEmployee() As DataTable
        Try


            Dim DtSet As DataSet
            Dim strSelectQuery As String
            Dim strSort As String
            strSelectQuery = "select emp_id from ReportGroupEmpRelation where id =" & intReportGroupID.ToString & " "

            strSort = String.Empty

            DtSet = New DataSet

            Using objCommonMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "", strDatabaseType, 1)
                objCommonMaster.ExecuteQuery(strSelectQuery, strSort, DtSet, strDatabaseType)
            End Using

            ' On an exception the error is shown and the function returns Nothing.
            GetReportGroupEmployee = DtSet.Tables(0)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Function

End Class
