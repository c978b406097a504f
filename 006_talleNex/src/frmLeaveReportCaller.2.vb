' Sets up the leave report selection form: on load it applies the theme, reads the earliest and
' latest data months, fills the grids and combos, and labels the filter and report options. Paint
' and resize handlers draw a blue border around the borderless form, and dragging the header panel
' moves the window. A checkbox added to the employee grid's header sits beside row checkboxes,
' whose value changes go to RowCheckBoxClick unless IsHeaderCheckBoxClicked is set.
Imports BCLWorkforce
Imports VB = Microsoft.VisualBasic
Partial Public Class frmLeaveReportCaller
    Inherits System.Windows.Forms.Form

    Private Sub frmLeaveReportCaller_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' blnLoad stays True until setup finishes and is reset to False once the handlers and
            ' header checkbox are in place.
            blnLoad = True
            ''Set Theme
            Rectangle_1.BackColor = gBodyColorRepCaller
            Apply_theme(Me, gHeadColorRepCaller, gBodyColorRepCaller, gGridColor, gTimeMainText, gGridRowColor, gGridRowAltColor)
            chk_AllTabs.ForeColor = Color.Black
            Lbl_Header.Text = strHeaderName

            ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_MachineNo.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList

            Using objDev As New BCLDevice(G_ConString, Caller, strDbType)
                Min_Date = objDev.GetMax_MinDate(Caller, "MIN", strDbType)
                Max_Date = objDev.GetMax_MinDate(Caller, "MAX", strDbType)


                ' Both bounds are moved to the first of their month, e.g. 17 May 2023 becomes 1
                ' May 2023, before Max_Date is adjusted again by Custom_Date.
                Min_Date = New Date(Min_Date.Year, Min_Date.Month, 1)
                Max_Date = New Date(Max_Date.Year, Max_Date.Month, 1)
                Max_Date = Custom_Date(Max_Date, "M", "F")


                If Min_Date.Date > CDate("01/01/1900") Then 'when process is done in the schedule
                End If
            End Using

            Fill_AllGrid()
            Fill_AllCombo()


            Fill_GridEmployee()

            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Date Wise")
            ddl_FilterBy.Items.Add("Period Wise")
            ddl_FilterBy.Items.Add("Month Wise")
            ddl_FilterBy.Items.Add("Year Wise")
            ddl_FilterBy.SelectedIndex = 0
            ddl_FilterBy.Enabled = True
            RadioButton1.Checked = True
            RadioButton1.Text = "Leave Summary (Suitable for the period in a leave year)"
            RadioButton2.Text = "Leave Detail"
            RadioButton3.Text = "Leave Taken By Month as Matrix"
            RadioButton4.Text = "Leave Card"
            RadioButton5.Text = "Leave Opening as Matrix"
            RadioButton6.Text = "Yearly Leave Balance as Matrix"
            RadioButton7.Text = "Leave Taken as Matrix"
            RadioButton8.Text = "Leave Register"
            Rectangle_1.Visible = True
            Lbl_Rect1.Visible = True
            Lbl_Rect1.Text = "General Report"
            Line_Rect1.Visible = True


            ' For an ACCESS database the leave encashment option is hidden and two other options
            ' are moved to fixed positions.
            If strDbType = "ACCESS" Then
                rbtn_LeaveEncash.Visible = False
                rbtn_leaveBackupEmp.Location = New Point(84, 230)
                rbtn_Currentbalance_Leave.Location = New Point(84, 272)
            End If

            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate


            AddHeaderCheckBox()
            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick


            blnLoad = False


            ' Clearing and then setting chk_AllEmp makes the True assignment a real change, so a
            ' CheckedChanged event is raised whatever its design-time state was. The counters are
            ' reset first.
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

#Region " Border & Background Paint Event "
    ''' <summary>
    ''' The rectangle is one pixel smaller than the form so its right and bottom edges fall inside
    ''' the drawable area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

        Dim c As Control = CType(sender, Control)

        'Since the event handler is added to all the forms in the application
        'filter in only this form, Check the name while using it
        If c.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If

        GC.Collect()
    End Sub

    ''' <summary>
    ''' Resizing repaints the whole form so the border is redrawn at the new size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.Invalidate()
    End Sub
#End Region

    Private Sub pnl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' Releasing capture and sending a non-client button-down with hit-test 2 (HTCAPTION) makes
        ' Windows drag the form as if its title bar had been grabbed.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, 2, 0)
    End Sub

#Region "HeaderCheckBox for Employee"

    ''' <summary>
    ''' The checkbox is a child of the grid, placed at (9, 6) in the column header area, and starts
    ''' checked.
    ''' </summary>
    Private Sub AddHeaderCheckBox()
        HeaderCheckBox = New CheckBox
        HeaderCheckBox.Size = New Size(15, 15)

        dgv_EmpList.Controls.Add(HeaderCheckBox)
        HeaderCheckBox.Location = New Point(9, 6)

        HeaderCheckBox.Checked = True

    End Sub

    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged

        ' Row changes go to RowCheckBoxClick only when IsHeaderCheckBoxClicked is False, so value
        ' changes made while that flag is set are skipped.
        If IsHeaderCheckBoxClicked = False Then
            RowCheckBoxClick(dgv_EmpList.Item(e.ColumnIndex, e.RowIndex))
        End If
    End Sub
#End Region


End Class
