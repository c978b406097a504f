' Handles typing-based search on the employee grid, company filter changes, tracking of the
' current grid row, and the View button that opens the dialog chosen by strFrmTag. Keys typed on
' dgvMain are copied into txt_Search, and arrow keys in txt_Search go to GridCol_TextSerch.
' CellEnter stores the current row's employee fields in shared fields, which the single-employee
' View branches pass on. The multi-employee branches instead read checked rows from
' Dt_FilterEmployee and pass them to CraeteStaticBulk_EmpTable before opening a dialog. blnLoad,
' while True, stops CellEnter from changing the stored employee.
Imports BCLWorkforce
Imports System.Resources

Partial Public Class UserControl_Attendance
    Inherits System.Windows.Forms.UserControl

#Region "Main_Grid_Text_Filter"
    ''' <summary>
    ''' Lets the user type a search while focus is on the grid, editing txt_Search one key at a
    ''' time. Tab, Escape and Enter are ignored, Backspace drops the last character, and any other
    ''' key is appended. For example, "Ram" plus Backspace gives "Ra", and "Ra" plus "j" gives
    ''' "Raj".
    ''' </summary>
    Private Sub DgvMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvMain.KeyPress
        Try
            Dim intLength As Integer
            intLength = txt_Search.Text.Length
            If e.KeyChar = Chr(Keys.Tab) Or e.KeyChar = Chr(Keys.Escape) Then
                Exit Sub
            Else
                If e.KeyChar = Chr(Keys.Enter) Then
                    Exit Sub
                End If
                If e.KeyChar = Chr(Keys.Back) Then
                    ' Without this check an empty box would call Substring(0, -1), which throws
                    ' ArgumentOutOfRangeException. With it, Backspace on an empty box does
                    ' nothing.
                    If intLength > 0 Then
                        txt_Search.Text = txt_Search.Text.Substring(0, intLength - 1)
                    End If
                Else
                    txt_Search.Text = txt_Search.Text + e.KeyChar
                End If
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Only the four arrow keys reach GridCol_TextSerch, with the search box, the grid and the key
    ''' arguments; every other key is left to the text box.
    ''' </summary>
    Private Sub txt_Search_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Search.KeyDown
        Try
            If e.KeyCode = Keys.Right Or e.KeyCode = Keys.Left Or _
                e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
                GridCol_TextSerch(sender, dgvMain, e)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' A company change runs the master grid filter and then the record filter, in that order.
    ''' </summary>
    Private Sub ddl_Company_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Company.SelectedIndexChanged
        Call Filter_MasterGrid()
        Call Filter_Record()
    End Sub

    ''' <summary>
    ''' Chooses a dialog by strFrmTag, compared in upper case, so "punch" and "PUNCH" behave the
    ''' same. PUNCH and EMP_WISE_PA use the single employee stored by dgvMain_CellEnter. The other
    ''' branches need at least one checked row. A tag that matches no branch opens nothing but still
    ''' clears blnLoad.
    ''' </summary>
    Private Sub btn_View_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_View.Click
        Try

            If strFrmTag.ToUpper = "PUNCH" Then
                Dim frm_Punch As New frmPunch_Correction(intEmployee_Id, strSelectedEmployee, "VIEW", dtp_From.Value.Date, dtp_To.Value.Date, strCardNo, intEmp_Company_Id, intReportType, "PUNCH_CORRECTION", strDbtype)
                frm_Punch.ShowInTaskbar = False
                frm_Punch.ShowDialog()
            ElseIf strFrmTag.ToUpper = "PUNCH_DAILY" Then
                Dim intflag As Integer
                intflag = 3
                Dim dt_tmpEmployeeGrid As New DataTable
                Dim arrOutputTabel() As String

                Dim dt_Col As New DataTable
                ' Copies the current view of Dt_FilterEmployee, so any view filter carries into
                ' the copy. It then keeps rows with chk=1 and outputs only the employee_id column
                ' (arrOutputTabel(1)); distinct=False keeps repeated ids. Example: three rows
                ' checked 1, 0, 1 give a two-row table of ids. Each multi-employee branch below
                ' repeats this step.
                dt_Col = Dt_FilterEmployee.DefaultView.ToTable()
                arrOutputTabel = ("chk,employee_id").Split(",")
                dt_Col.DefaultView.RowFilter = "chk=1"
                dt_tmpEmployeeGrid = dt_Col.DefaultView.ToTable(String.Empty, False, arrOutputTabel(1))

                ' With nothing checked, the user is warned and the sub returns before any bulk
                ' table is built or dialog opened.
                If dt_tmpEmployeeGrid.Rows.Count = 0 Then
                    MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                ' The fourth argument of CraeteStaticBulk_EmpTable picks the format: "TABLE" here,
                ' in CALCULATE_DAYS and in EMP_GRAITA_DETAILS, and "XML" in the date, month and
                ' salary branches. The dialog below receives strEmpId, not the table built here.
                CraeteStaticBulk_EmpTable(dt_tmpEmployeeGrid, strDbtype, "TABLE", "Emp")

                Dim frm_Punch_Daily As New frmAddManual_Punch("VIEW", dtp_To.Value.Date, strEmpId, intflag, "PUNCH_CORRECTION", strDbtype)
                frm_Punch_Daily.ShowInTaskbar = False
                frm_Punch_Daily.ShowDialog()
            ElseIf strFrmTag.ToUpper = "EMP_WISE_PA" Then
                Dim frm_EmpPresAbs As New frm_EmpAttendance(intEmployee_Id, strSelectedEmployee, "VIEW", dtp_From.Value.Date, dtp_To.Value.Date, strCardNo, intEmp_Company_Id, intReportType, "", strDbtype)
                frm_EmpPresAbs.ShowInTaskbar = False
                frm_EmpPresAbs.ShowDialog()
            ElseIf strFrmTag.ToUpper = "DATE_WISE_PA" Then
                Dim dt_tmpEmployeeGrid As New DataTable
                Dim arrOutputTabel() As String

                Dim dt_Col As New DataTable
                dt_Col = Dt_FilterEmployee.DefaultView.ToTable()
                arrOutputTabel = ("chk,employee_id").Split(",")
                dt_Col.DefaultView.RowFilter = "chk=1"
                dt_tmpEmployeeGrid = dt_Col.DefaultView.ToTable(String.Empty, False, arrOutputTabel(1))

                If dt_tmpEmployeeGrid.Rows.Count = 0 Then
                    MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                ' Both dt_From and dt_To take the To date, so this view covers a single day;
                ' EMP_DATE_WISE_PA below uses the full From-To range instead.
                dt_From = dtp_To.Value.Date
                dt_To = dtp_To.Value.Date
                CraeteStaticBulk_EmpTable(dt_tmpEmployeeGrid, strDbtype, "XML", "Emp")
                Dim frm_EmpPresAbs As New frm_EmpAttendanceDaily("VIEW", dtp_To.Value.Date, strEmpId, 0, "", strDbtype)
                frm_EmpPresAbs.ShowInTaskbar = False
                frm_EmpPresAbs.ShowDialog()
            ElseIf strFrmTag.ToUpper = "EMP_DATE_WISE_PA" Then
                Dim dt_tmpEmployeeGrid As New DataTable
                Dim arrOutputTabel() As String

                Dim dt_Col As New DataTable
                dt_Col = Dt_FilterEmployee.DefaultView.ToTable()
                arrOutputTabel = ("chk,employee_id").Split(",")
                dt_Col.DefaultView.RowFilter = "chk=1"
                dt_tmpEmployeeGrid = dt_Col.DefaultView.ToTable(String.Empty, False, arrOutputTabel(1))

                If dt_tmpEmployeeGrid.Rows.Count = 0 Then
                    MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                dt_From = dtp_From.Value.Date
                dt_To = dtp_To.Value.Date
                CraeteStaticBulk_EmpTable(dt_tmpEmployeeGrid, strDbtype, "XML", "Emp")
                Dim frm_EmpPresAbs As New frm_EmpDateAttendance("VIEW", dtp_From.Value.Date, dtp_To.Value.Date, strEmpId, 0, "", strDbtype)
                frm_EmpPresAbs.ShowInTaskbar = False
                frm_EmpPresAbs.ShowDialog()
            ElseIf strFrmTag.ToUpper = "MONTH_WISE_EMP_ATT" Then
                Dim dt_tmpEmployeeGrid As New DataTable
                Dim arrOutputTabel() As String

                Dim dt_Col As New DataTable
                dt_Col = Dt_FilterEmployee.DefaultView.ToTable()
                arrOutputTabel = ("chk,employee_id").Split(",")
                dt_Col.DefaultView.RowFilter = "chk=1"
                dt_tmpEmployeeGrid = dt_Col.DefaultView.ToTable(String.Empty, False, arrOutputTabel(1))

                If dt_tmpEmployeeGrid.Rows.Count = 0 Then
                    MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                ' As in DATE_WISE_PA, both fields take the To date; only the To date goes to the
                ' monthly dialog.
                dt_From = dtp_To.Value.Date
                dt_To = dtp_To.Value.Date

                CraeteStaticBulk_EmpTable(dt_tmpEmployeeGrid, strDbtype, "XML", "Emp")
                Dim frm_EmpPresAbs As New frm_EmpMonthlyAttendance("VIEW", dtp_To.Value.Date, strEmpId, 0, "", strDbtype)
                frm_EmpPresAbs.ShowInTaskbar = False
                frm_EmpPresAbs.ShowDialog()
            ElseIf strFrmTag.ToUpper = "CALCULATE_DAYS" Then
                dt_To = dtp_To.Value
                Dim dt_tmpEmployeeGrid As New DataTable
                Dim arrOutputTabel() As String

                Dim dt_Col As New DataTable
                dt_Col = Dt_FilterEmployee.DefaultView.ToTable()
                arrOutputTabel = ("chk,employee_id").Split(",")
                dt_Col.DefaultView.RowFilter = "chk=1"
                dt_tmpEmployeeGrid = dt_Col.DefaultView.ToTable(String.Empty, False, arrOutputTabel(1))

                If dt_tmpEmployeeGrid.Rows.Count = 0 Then
                    MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                CraeteStaticBulk_EmpTable(dt_tmpEmployeeGrid, strDbtype, "TABLE", "Emp")
                ' Both dates are stored with time removed after the bulk table is built, and the
                ' dialog receives them with .Date.
                dt_From = dtp_From.Value.Date
                dt_To = dtp_To.Value.Date
                Dim frm_PresAbs As New frmEmpMonthly_Working("VIEW", dt_From.Date, dt_To.Date, strEmpId, 0, "ATTENDANCE_PROCESS", strDbtype)
                frm_PresAbs.ShowInTaskbar = False
                frm_PresAbs.ShowDialog()

            ElseIf strFrmTag.ToUpper = "CALCULATE_SALARY" Then

                Dim dt_tmpEmployeeGrid As New DataTable
                Dim arrOutputTabel() As String

                Dim dt_Col As New DataTable
                dt_Col = Dt_FilterEmployee.DefaultView.ToTable()
                arrOutputTabel = ("chk,employee_id").Split(",")
                dt_Col.DefaultView.RowFilter = "chk=1"
                dt_tmpEmployeeGrid = dt_Col.DefaultView.ToTable(String.Empty, False, arrOutputTabel(1))

                If dt_tmpEmployeeGrid.Rows.Count = 0 Then
                    MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                CraeteStaticBulk_EmpTable(dt_tmpEmployeeGrid, strDbtype, "XML", "Emp")
                ' The salary dialog gets dt_Startval for both dates and m_Variable.strstaticTable
                ' in place of strEmpId.
                Dim frm_Salary As New frm_EmpSalary("VIEW", dt_Startval.Date, dt_Startval.Date, m_Variable.strstaticTable, 0, "CALCULATE_SALARY", strDbtype)
                frm_Salary.ShowInTaskbar = False
                frm_Salary.ShowDialog()
            ElseIf strFrmTag.ToUpper = "EMP_GRAITA_DETAILS" Then
                Dim dt_tmpEmployeeGrid As New DataTable
                Dim arrOutputTabel() As String

                Dim dt_Col As New DataTable
                dt_Col = Dt_FilterEmployee.DefaultView.ToTable()
                arrOutputTabel = ("chk,employee_id").Split(",")
                dt_Col.DefaultView.RowFilter = "chk=1"
                dt_tmpEmployeeGrid = dt_Col.DefaultView.ToTable(String.Empty, False, arrOutputTabel(1))

                If dt_tmpEmployeeGrid.Rows.Count = 0 Then
                    MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                CraeteStaticBulk_EmpTable(dt_tmpEmployeeGrid, strDbtype, "TABLE", "Emp")
                Dim frm_ExGratia As New frmExGratiaProcess("VIEW", dtp_To.Value.Date, strEmpId, 0, "GRATIA_PROCESS", strDbtype)
                frm_ExGratia.ShowInTaskbar = False
                frm_ExGratia.ShowDialog()
            ElseIf strFrmTag.ToUpper = "SPECIALHOLIDAY" Then
                ' Runs before the selection and holiday checks, so it still runs when those checks
                ' end the sub.
                Call Get_Master_Id()

                Dim BCLDBSetup As BCLCommonMaster
                Dim strremark As String
                Dim dt_tmpEmployeeGrid As New DataTable
                Dim arrOutputTabel() As String

                Dim dt_Col As New DataTable
                dt_Col = Dt_FilterEmployee.DefaultView.ToTable()
                arrOutputTabel = ("chk,employee_id").Split(",")
                dt_Col.DefaultView.RowFilter = "chk=1"
                dt_tmpEmployeeGrid = dt_Col.DefaultView.ToTable(String.Empty, False, arrOutputTabel(1))

                If dt_tmpEmployeeGrid.Rows.Count = 0 Then
                    MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                ' A holiday must be chosen in ddl_punchType before remarks are asked for.
                If CStr(ddl_punchType.Text) = "" Then
                    MessageBox.Show("Please Select Holiday", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                ' Untyped, these are Object and hold one third of the control's width and height.
                ' They are passed as InputBox's X and Y position arguments.
                Dim _width, _higth
                _width = Me.Width / 3
                _higth = Me.Height / 3
                ' The default reply is a single space, so OK without editing returns " " and goes
                ' on. Cancel returns "" and ends the sub. A reply of only spaces passes this
                ' check, then Trim turns it into an empty remark.
                strremark = InputBox("", "Enter remarks(if any)", " ", _width, _higth)
                If strremark = "" Then Exit Sub
                strremark = Trim(strremark)
                ' The ACCESS database type gets the "TABLE" format; every other strDbtype gets
                ' "XML".
                If strDbtype = "ACCESS" Then
                    CraeteStaticBulk_EmpTable(dt_tmpEmployeeGrid, strDbtype, "TABLE", "Emp")
                Else
                    CraeteStaticBulk_EmpTable(dt_tmpEmployeeGrid, strDbtype, "XML", "Emp")
                End If
                Dim dsholiday As New DataSet

                ' The SPECIALHOLIDAYSAVE procedure receives the static table name, today's date as
                ' both dates, intHolidayId, the current user id and the remark. The Finally block
                ' disposes the object even if the call throws. That exception then reaches the
                ' outer Catch and no dialog opens.
                BCLDBSetup = New BCLCommonMaster(m_Variable.G_ConString, "SPECIALHOLIDAYSAVE", strDbtype, 1)
                Try
                    dsholiday = BCLDBSetup.Execute_StoredProcedure(m_Variable.strstaticTable, Now.Date, Now.Date, intHolidayId, strDbtype, m_Variable.intGlobalUserID, strremark)
                Finally
                    If BCLDBSetup IsNot Nothing Then
                        CType(BCLDBSetup, IDisposable).Dispose()
                    End If
                End Try
                ' The dialog gets the DataSet's tables named "Attendance_info" and
                ' "Attendance_info1"; it opens after the save call returns.
                Dim frm_ExGratia As New frm_SpecialHolidayEntry("View", m_Variable.strstaticTable, "Special Holiday", 0, dsholiday.Tables("Attendance_info"), dsholiday.Tables("Attendance_info1"), strDbtype)
                frm_ExGratia.ShowInTaskbar = False
                frm_ExGratia.ShowDialog()
            End If

            ' Only reached when a branch finishes without leaving early. Each Exit Sub above skips
            ' this reset, and so does any exception.
            blnLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the employee of the row being entered, for later use by the View button and search.
    ''' In multi-select modes, entering column 0 is ignored, so ticking a checkbox does not change
    ''' the stored employee. While blnLoad is True, nothing is recorded.
    ''' </summary>
    Private Sub dgvMain_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMain.CellEnter
        Try
            If strFrmTag.ToUpper = "PUNCH_DAILY" Or strFrmTag.ToUpper = "CALCULATE_DAYS" Or strFrmTag.ToUpper = "MONTH_WISE_EMP_ATT" Or strFrmTag.ToUpper = "DATE_WISE_PA" _
                Or strFrmTag.ToUpper = "EMP_DATE_WISE_PA" Or strFrmTag.ToUpper = "EMP_GRAITA_DETAILS" Or strFrmTag.ToUpper = "SPECIALHOLIDAY" Then
                If e.ColumnIndex = 0 Then Exit Sub
            End If
            If blnLoad = True Then Exit Sub
            ' Cells are read by column name. A missing column, or a DBNull converted to a String
            ' or Integer field, throws; the Catch below shows the error.
            intEmployee_Id = dgvMain.Item("employee_id", e.RowIndex).Value
            strEmpName = dgvMain.Item("Employee Name", e.RowIndex).Value
            strCardNo = dgvMain.Item("Card_no", e.RowIndex).Value
            strEmpCode = dgvMain.Item("Employee Code", e.RowIndex).Value
            intEmp_Company_Id = dgvMain.Item("comp_id", e.RowIndex).Value
            ' This caption is passed to the PUNCH and EMP_WISE_PA dialogs.
            strSelectedEmployee = "Selected Employee Name : " & strEmpName & "       Emp Code : " & strEmpCode & "      Card No. : " & strCardNo
            ' Records the entered column's name in strFieldNm, and the search label shows that
            ' column's header text.
            strFieldNm = dgvMain.Columns(e.ColumnIndex).Name

            Me.lbl_Search.Text = "Search On " & dgvMain.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
End Class
