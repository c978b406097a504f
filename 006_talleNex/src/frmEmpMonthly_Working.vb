' Loads a monthly attendance summary for a batch of employees on a background thread, shows it in
' a grid, and lets the user run salary calculation and month processing, print a salary slip and
' export. The constructor records the call mode, the period and the employee table name held in
' m_Variable.strstaticTable. Load starts BackgroundWorker_Attendance: its DoWork fills
' Dt_Attendance, and its RunWorkerCompleted binds the grid and closes the progress window df. Save
' and Calculate rebuild the employee table from the emp_id values in Dt_Attendance, then run
' Calaculate_Salary followed by InsertMonthlyMasterProcess. Typed search text filters
' Dt_Attendance's default view on the grid column that was last entered.
Imports System.ComponentModel
Public Class frmEmpMonthly_Working
    ''' <summary>
    ''' strEmp_Id holds a table name, not an id: the Access SQL selects from it and joins to it. It
    ''' is reassigned from m_Variable.strstaticTable after each CraeteStaticBulk_EmpTable call.
    ''' </summary>
    Dim strCallType, strEmp_Id As String
    Dim strFormType As String
    Dim strSql As String
    Dim strFieldNm As String
    ''' <summary>
    ''' The period bounds come from the constructor. Calaculate_Salary uses only dt_Startval, while
    ''' the month process and the data load use both bounds.
    ''' </summary>
    Dim dt_Endval, dt_Startval As Date
    Dim intReportType As Integer
    ''' <summary>
    ''' vCurCelId is the column index saved before the search filter changes the rows, so the
    ''' current cell can be put back into the same column.
    ''' </summary>
    Dim vCurCelId As Integer
    ''' <summary>
    ''' blnLoad is true only while the Load handler runs, and CellEnter ignores events while it is
    ''' set.
    ''' </summary>
    Dim blnLoad, blnNew, blnEdit, blnView As Boolean
    Dim intRow, intColumn As Integer
    Dim Dt_Attendance As DataTable
    ''' <summary>
    ''' df is the progress window. It is shown from Load, replaced by a new instance in Calculate,
    ''' and disposed when loading completes or when a step fails.
    ''' </summary>
    Dim df As New MyProgress
    Dim strDatabaseType As String
    ''' <summary>
    ''' SendMessage sends these two values so that Windows treats a press on the header as a press
    ''' on the title bar, which lets the user drag the borderless form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    <Runtime.InteropServices.DllImport("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As System.IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    <Runtime.InteropServices.DllImport("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' RunWorkerAsync returns at once, so the mode flags below are set while data is still loading.
    ''' The grid is filled later, in RunWorkerCompleted. In VIEW mode the grid is read-only, Save is
    ''' disabled and Print is enabled. In other modes Calculate and Print stay disabled until Save
    ''' succeeds.
    ''' </summary>
    Private Sub frmEmpMonthly_Working_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnLoad = True
            ModTheme.Apply_theme(Me)
            df.show_data("Please Wait ...Processing")
            BackgroundWorker_Attendance.RunWorkerAsync()
            If strCallType.ToUpper = "VIEW" Then
                blnView = True
                dgv_Attendance.ReadOnly = True
                btn_Save.Enabled = False
                btn_Print.Enabled = True

            Else
                btn_CalculateSalary.Enabled = False
                blnEdit = True
                btn_Print.Enabled = False
            End If
            blnLoad = False
            ' Resize invalidates the whole form, so the border from BorderPaint is redrawn at the
            ' new size.
            AddHandler Me.Paint, New System.Windows.Forms.PaintEventHandler(AddressOf BorderPaint)
            AddHandler Me.Resize, New System.EventHandler(AddressOf Invalidate)
        Catch ex As Exception
            MsgBox(ex.Message)
            df.Close()
            df.Dispose()
        End Try
    End Sub

    Private Sub Attendance_Process()
    End Sub

    ''' <summary>
    ''' Clearing DataSource before rebinding forces the grid to regenerate its columns from
    ''' Dt_Attendance before CreateTextBox sets their captions and widths. att_month, emp_id and
    ''' row_num are given width 0. emp_id still stays in the grid because btn_Print_Click reads it
    ''' by name.
    ''' </summary>
    Private Sub Fill_AttendanceProcess_Grid()
        Try

            dgv_Attendance.DataSource = Nothing
            dgv_Attendance.DataSource = Dt_Attendance
            dgv_Attendance.GridDateFormat = "dd/MM/yyyy"
            dgv_Attendance.CreateTextBox("att_month", "att_month", 0, False, False)
            dgv_Attendance.CreateTextBox("emp_id", "emp_id", 0, False, False)
            dgv_Attendance.CreateTextBox("card_number", "Card No", 60, True, True)
            dgv_Attendance.CreateTextBox("Employee Code", "Emp Code", 80, True, True)
            dgv_Attendance.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            dgv_Attendance.CreateTextBox("Total_Present", "Present", 50, True, True)
            dgv_Attendance.CreateTextBox("Total_Absent", "Absent", 50, True, True)
            dgv_Attendance.CreateTextBox("Total_Leave", "Leave", 50, True, True)
            dgv_Attendance.CreateTextBox("Total_Holiday", "Holiday", 50, True, True)
            dgv_Attendance.CreateTextBox("Total_WeeklyOff", "Weekly Off", 70, True, True)
            dgv_Attendance.CreateTextBox("Total_od", "Tot OD", 55, True, True)
            dgv_Attendance.CreateTextBox("extra_days", "Extra Days", 70, True, True)
            dgv_Attendance.CreateTextBox("encash_days", "Encash Days", 80, True, True)
            dgv_Attendance.CreateTextBox("Total_Days", "Paid Days", 65, True, True)
            dgv_Attendance.CreateTextBox("Total_Minute", "Work Hrs", 65, True, True)
            dgv_Attendance.CreateTextBox("total_ot", "OT Hrs", 65, True, True)
            dgv_Attendance.CreateTextBox("row_num", "row_num", 0, True, False)
            dgv_Attendance.MultiSelect = False
            ' Employee Name takes whatever width the fixed-width columns leave.
            dgv_Attendance.Columns("Employee Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            ' Every column is made non-sortable, so clicking a header does not reorder rows. Row
            ' order stays that of Dt_Attendance's default view.
            For Each columns As DataGridViewColumn In dgv_Attendance.Columns
                columns.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The employee table name is read from m_Variable.strstaticTable at construction, so that
    ''' value must be set before New is called. The caller's date range is stored as given.
    ''' </summary>
    Sub New(ByVal strCallMode As String, ByVal dt_FromDate As Date, ByVal dt_SelecteDate As Date, ByVal strBuild_Emp_id As Text.StringBuilder, Optional ByVal intRep_Type As Integer = 0, Optional ByVal strFrmType As String = "PUNCH_CORRECTION", Optional ByVal strDbType As String = "SQL")

        MyBase.New()
        strCallType = strCallMode
        dt_Startval = dt_FromDate
        dt_Endval = dt_SelecteDate
        strEmp_Id = m_Variable.strstaticTable
        intReportType = intRep_Type
        strFormType = strFrmType
        strDatabaseType = strDbType
        ' This call is required by the designer.
        InitializeComponent()
        ' This line must follow InitializeComponent because the label is created there.
        lbl_SelectedMonth.Text = "Selected Period :  " & dt_Startval.ToString("dd/MM/yyyy") & " TO " & dt_Endval.ToString("dd/MM/yyyy")
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The work depends on the database type. SQL runs SALARY_PROCESS_ALL. Access runs three inline
    ''' statements. Any other type runs CALCULATE_SALARY. The SQL and other branches pass
    ''' dt_Startval as both date arguments. Errors from the library call are shown and swallowed, so
    ''' callers go on to the month process and their success message.
    ''' </summary>
    Private Sub Calaculate_Salary(ByVal strEmployee_Id As Object)
        Try
            Dim dt_Calaulate As Date
            Dim day As Integer

            ' day is the day part of the date Custom_Date returns for the first of the start
            ' month. The Access earnings statement uses it as the divisor when it prorates.
            dt_Calaulate = New DateTime(dt_Startval.Year, dt_Startval.Month, 1)
            dt_Calaulate = Custom_Date(dt_Calaulate, "M", "F")
            day = dt_Calaulate.Day

            If strDatabaseType.ToUpper = "SQL" Then

                Using objBCLCommonMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "SALARY_PROCESS_ALL", strDatabaseType)
                    Try

                        objBCLCommonMaster.DML_Punch(strEmployee_Id, dt_Startval, dt_Startval, strDatabaseType)
                    Catch ex As Exception
                        System.Windows.Forms.MessageBox.Show(ex.Message.ToString)
                    End Try

                End Using

            ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                Dim strStrad_SQl(2) As String
                ' This statement moves month_date to the first of the start month for employees in
                ' the table. DATEADD subtracts DAY-1 days, so day 17 minus 16 days gives day 1.
                strStrad_SQl(0) = "update emp_allowance_tra set month_date=cdate(format(DATEADD('d',-(DAY('" & dt_Startval.ToString("yyyy-MM-dd") & "')-1),'" & dt_Startval.ToString("yyyy-MM-dd") & "'),'Short Date') )  where employee_id in (select * from  " & strEmployee_Id & ")"
                ' Earnings rows (alw_nature 'E') are prorated by attended days. For example, with
                ' alw_amount 3000, day 30 and tot_att_days 15, alw_value becomes 3000/30*15 =
                ' 1500.
                strStrad_SQl(1) = "update (emp_allowance_tra   inner join emp_working_tra  on (emp_allowance_tra.employee_id=emp_working_tra.employee_id  and alw_nature='E' and month(emp_allowance_tra.month_date)=month(emp_working_tra.month_date) and year(emp_allowance_tra.month_date)=year(emp_working_tra.month_date))) inner join " & strEmployee_Id & " on  emp_allowance_tra.employee_id=  " & strEmployee_Id & ".emp_id     set emp_allowance_tra.alw_value= (emp_allowance_tra.alw_amount/" & day.ToString() & " ) * emp_working_tra.tot_att_days   where month(emp_allowance_tra.month_date)=" & dt_Startval.Month & " and year(emp_allowance_tra.month_date)=" & dt_Startval.Year & " "
                ' Deduction rows (alw_nature 'D') get their full alw_amount, with no proration.
                strStrad_SQl(2) = "update (emp_allowance_tra   inner join emp_working_tra  on (emp_allowance_tra.employee_id=emp_working_tra.employee_id  and alw_nature='D' and month(emp_allowance_tra.month_date)=month(emp_working_tra.month_date) and year(emp_allowance_tra.month_date)=year(emp_working_tra.month_date))) inner join " & strEmployee_Id & " on  emp_allowance_tra.employee_id = " & strEmployee_Id & ".emp_id     set emp_allowance_tra.alw_value= (emp_allowance_tra.alw_amount)  where month(emp_allowance_tra.month_date)=" & dt_Startval.Month & " and year(emp_allowance_tra.month_date)=" & dt_Startval.Year & " "

                Using objBCLCommonMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "", strDatabaseType)
                    Try

                        ' All three statements go to the library in a single call, in array order.
                        ' The first statement must run first because the joins in the other two
                        ' match on month_date.
                        objBCLCommonMaster.Execute_Multiple_Tran(strStrad_SQl, strDatabaseType)
                    Catch ex As Exception
                        System.Windows.Forms.MessageBox.Show(ex.Message.ToString)
                    End Try
                End Using

            Else
                Using objBCLCommonMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "CALCULATE_SALARY", strDatabaseType)
                    Try
                        objBCLCommonMaster.DML_Punch(strEmployee_Id, dt_Startval, dt_Startval, strDatabaseType)
                    Catch ex As Exception
                        System.Windows.Forms.MessageBox.Show(ex.Message.ToString)
                    End Try

                End Using
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs MONTH_CHANGE_PROCESS over the full Start–End period for the given employee table. Like
    ''' Calaculate_Salary, it shows errors and does not rethrow them.
    ''' </summary>
    Private Sub InsertMonthlyMasterProcess(ByVal strEmployeeId As String)

        Try
            Using objBCLCommonMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "MONTH_CHANGE_PROCESS", strDatabaseType)
                Try
                    objBCLCommonMaster.Execute_StoredProcedure(strEmployeeId, dt_Startval, dt_Endval, 0, strDatabaseType)
                Catch ex As Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message.ToString)
                End Try
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Recalculates salary for every employee left in Dt_Attendance's default view. Any active
    ''' search filter therefore limits which employees are processed.
    ''' </summary>
    Private Sub btn_CalculateSalary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_CalculateSalary.Click
        Try
            If dgv_Attendance.RowCount = 0 Then
                MessageBox.Show("Please check selected employee for salary process", "Employee not found", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If MessageBox.Show("Do You Wish Recalculate Salary For Employees....?", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                df = New MyProgress
                df.show_data("Please Wait ...Saving")
                Dim dt_empid As New DataTable
                Dim strid As String = "emp_id"
                ' Splitting a string that has no comma gives a one-element array, so arrypk(0) is
                ' just "emp_id".
                Dim arrypk() As String = strid.Split(",")


                ' Passing distinct=False keeps duplicate emp_id rows. The result honours the
                ' view's current RowFilter.
                dt_empid = Dt_Attendance.DefaultView.ToTable("", False, arrypk(0))
                If dt_empid.Rows.Count = 0 Then
                    df.Dispose()
                    MessageBox.Show("Please select employees", "Employee not selected", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If

                ' The table must be built before strstaticTable is read, because this call sets
                ' that name.
                ModGeneral.CraeteStaticBulk_EmpTable(dt_empid, strDatabaseType)

                strEmp_Id = m_Variable.strstaticTable

                ' Salary is calculated before the month process, and both use the same freshly
                ' built table.
                Calaculate_Salary(strEmp_Id)
                InsertMonthlyMasterProcess(strEmp_Id)
                df.Dispose()
                System.Windows.Forms.MessageBox.Show("Salary Calculation Done !!!", "Confirmation...", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                btn_Print.Enabled = True
            End If

        Catch ex As Exception
            ' The progress window is disposed here too, so a failure does not leave it on screen.
            df.Dispose()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Save is the first step in non-VIEW modes. On success it enables Calculate and Print and
    ''' disables itself. Unlike Calculate, it shows no progress window.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If dgv_Attendance.RowCount = 0 Then
                MessageBox.Show("Please check selected employee for salary process", "Employee not found", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Dim strquery As String
            Dim dt_Retrive As New DataTable
            If MessageBox.Show("Do You Wish To Calculate Salary....?", "Please Confirm", MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim dt_EmpId As New DataTable
                Dim dt_Rel As New DataTable
                ' dt_Rel refers to the same object as Dt_Attendance, so the filter below also
                ' changes what the grid shows. It also replaces any search filter.
                dt_Rel = Dt_Attendance
                Dim strid As String = "emp_id"
                Dim arrypk() As String = strid.Split(",")
                ' Only rows with a positive emp_id go into the employee table.
                dt_Rel.DefaultView.RowFilter = "emp_id>0"
                dt_EmpId = dt_Rel.DefaultView.ToTable("", False, arrypk(0))
                ModGeneral.CraeteStaticBulk_EmpTable(dt_EmpId, strDatabaseType)
                Calaculate_Salary(m_Variable.strstaticTable)
                InsertMonthlyMasterProcess(m_Variable.strstaticTable)
                System.Windows.Forms.MessageBox.Show("Employee Updated For Salary Calculation Process...!", "Record Save", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                btn_CalculateSalary.Enabled = True

                btn_Print.Enabled = True
                btn_Save.Enabled = False
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only the arrow keys are passed to GridCol_TextSerch. Any other key returns before that call.
    ''' </summary>
    Private Sub txt_Search_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Search.KeyDown
        Try
            If Not (e.KeyCode = Keys.Right) And Not (e.KeyCode = Keys.Left) And Not (e.KeyCode = Keys.Up) And Not (e.KeyCode = Keys.Down) Then
                Return
            End If

            ModGeneral.GridCol_TextSerch(sender, dgv_Attendance, e)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Before filtering, the current column is saved whenever the grid has at least one row, since
    ''' both inner branches do the same thing. The filter is then rebuilt as a prefix match on
    ''' strFieldNm. For example, typing 12 while Emp Code is current gives Convert([Employee
    ''' Code],'System.String') Like '12%'. Single quotes are turned into spaces before
    ''' EscapeLikeText runs.
    ''' </summary>
    Private Sub txt_Search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            If dgv_Attendance.RowCount - 1 < 0 Then
                vCurCelId = vCurCelId
            Else
                If dgv_Attendance.RowCount - 1 = 0 Then
                    vCurCelId = dgv_Attendance.CurrentCell.ColumnIndex
                Else
                    vCurCelId = dgv_Attendance.CurrentCell.ColumnIndex
                End If
            End If

            If txt_Search.Text.Trim.Length > 0 Then

                Dt_Attendance.DefaultView.RowFilter = " Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  "

            Else
                Dt_Attendance.DefaultView.RowFilter = ""
            End If

            If dgv_Attendance.RowCount - 1 < 0 Then
            Else
                ' After filtering, focus goes to the first remaining row in the saved column.
                dgv_Attendance.CurrentCell = dgv_Attendance.Item(vCurCelId, 0)

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Entering a cell sets both the column that search filters on and the label that names it.
    ''' </summary>
    Private Sub dgv_Attendance_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Attendance.CellEnter
        Try
            If blnLoad = True Then
                Return
            End If

            strFieldNm = dgv_Attendance.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search On " & dgv_Attendance.Columns(e.ColumnIndex).HeaderText

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Typing while the grid has focus is copied into txt_Search, and its TextChanged applies the
    ''' filter. Backspace removes the last character. Tab, Escape and Enter are ignored.
    ''' </summary>
    Private Sub dgv_Attendance_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Attendance.KeyPress
        Try
            If dgv_Attendance.RowCount = 0 Then Exit Sub
            Dim intLength As Integer = txt_Search.Text.Length
            If e.KeyChar = Chr(Keys.Tab) Or e.KeyChar = Chr(Keys.Escape) Then Exit Sub
            If e.KeyChar = Chr(Keys.Enter) Then Exit Sub

            If e.KeyChar = Chr(Keys.Back) Then
                If intLength > 0 Then
                    txt_Search.Text = txt_Search.Text.Substring(0, intLength - 1)


                End If
                Exit Sub
            End If

            txt_Search.Text = txt_Search.Text & e.KeyChar
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Shows report 4 for the employee on the current row. It builds a one-row employee table for
    ''' that employee and passes the table name to the viewer. The title's month comes from
    ''' dt_Endval.
    ''' </summary>
    Private Sub btn_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Print.Click
        Try
            If dgv_Attendance.RowCount = 0 Then Exit Sub
            Dim strReportNm As String
            Dim strRD_Date1, strRD_Date2, strRD_Date3, strRD_HeaderName As String
            Dim intEmployee_Id As Integer
            If MessageBox.Show("Do You Wish To View Salary Slip For Selected Employee....?", "Please Confirm", MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                intEmployee_Id = CInt(dgv_Attendance.Item("emp_id", dgv_Attendance.CurrentRow.Index).Value)
                Dim dt_empid As New DataTable
                Dim dtSelectedEmployee As New DataTable
                Dim strid As String = "emp_id"
                Dim arrypk() As String = strid.Split(",")


                ' The filter is applied to a copy so that the grid's view of Dt_Attendance is not
                ' changed.
                dtSelectedEmployee = Dt_Attendance.Copy

                dtSelectedEmployee.DefaultView.RowFilter = "emp_id=" & intEmployee_Id.ToString() & ""
                dt_empid = dtSelectedEmployee.DefaultView.ToTable("", False, arrypk(0))

                If dt_empid.Rows.Count = 0 Then
                    MessageBox.Show("Please select employees", "Employee not selected", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                ModGeneral.CraeteStaticBulk_EmpTable(dt_empid, strDatabaseType)
                strEmp_Id = m_Variable.strstaticTable
                Dim strHeadForm As String = String.Empty
                strRD_HeaderName = "A"
                strRD_Date1 = "A"
                strRD_Date2 = "A"
                strRD_Date3 = "A"
                strHeadForm = "Salary Slip "
                ' Chr(13) puts the month line under the slip heading.
                strReportNm = strHeadForm & Chr(13) & "For the Month of : " & Me.dt_Endval.Date.ToString("MMM/yyyy")
                Dim objRptMachinewise As New frmReportsViewer(4, strEmp_Id.ToString(), dt_Startval.Date, dt_Endval.Date, strRD_HeaderName, strRD_Date1, strRD_Date2, strReportNm, "", "", "", Nothing, "", strDatabaseType)
                objRptMachinewise.ShowDialog()
                objRptMachinewise.Dispose()
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a one-pixel blue frame. Using Width-1 and Height-1 keeps the right and bottom edges
    ''' inside the drawable area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctrl As Control = DirectCast(sender, Control)
        If ctrl.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' MyBase makes this call reach Control's parameterless Invalidate instead of this two-argument
    ''' handler with the same name.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' Pressing on either the header panel or the header label starts a window drag. Mouse capture
    ''' is released first so that the caption message can take over.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown, lbl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub btn_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Export.Click
        Try

            ' The progress label, progress bar and panel are passed in so the export routine can
            ' report its progress on this form.
            ExportData_FromGrid(dgv_Attendance, "Employee Monthly Attendance", lbl_proPer, pro_Export, pnlExport)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        ' Clearing the text raises TextChanged, which removes the row filter.
        txt_Search.Text = String.Empty
    End Sub

    ''' <summary>
    ''' This runs on a worker thread and touches only Dt_Attendance, not controls. MODIFY runs
    ''' ATTENDANCE_PROCESS_ALL. Other modes run GET_EMPWORKING and then drop the employee table, so
    ''' later actions rebuild it with CraeteStaticBulk_EmpTable. Rethrowing sends any exception to
    ''' e.Error.
    ''' </summary>
    Private Sub BackgroundWorker_Attendance_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker_Attendance.DoWork
        Try

            If strCallType.ToUpper = "MODIFY" Then
                Using objBCLCommonMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "ATTENDANCE_PROCESS_ALL", strDatabaseType)
                    Dt_Attendance = objBCLCommonMaster.Execute_StoredProcedure(strEmp_Id, dt_Startval, dt_Endval, 0, strDatabaseType).Tables("Attendance_info")
                End Using
            Else
                Using objBCLCommonMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "GET_EMPWORKING", strDatabaseType)
                    Dt_Attendance = objBCLCommonMaster.Execute_StoredProcedure(strEmp_Id, dt_Startval, dt_Endval, 0, strDatabaseType).Tables("Attendance_info")
                    Drop_Table(strEmp_Id, strDatabaseType)
                End Using
            End If


        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork. On error it shows the message and closes the progress
    ''' window without binding the grid, which leaves the grid empty, and the RowCount checks in the
    ''' buttons then stop them.
    ''' </summary>
    Private Sub BackgroundWorker_Attendance_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker_Attendance.RunWorkerCompleted
        Try
            If e.Error IsNot Nothing Then
                MsgBox(e.Error.Message)
                df.Dispose()
                Exit Sub
            End If
            Fill_AttendanceProcess_Grid()
            df.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
