' Shows one month's processed salary for a set of employees. It loads each selected employee's
' earnings and deductions on demand, and lets the user recalculate or adjust the employees listed
' in the second result table. The constructor stores the call mode and month. Load fills
' dgv_Salary from the first table of the shared ds_salary data set, running EMP_SALARY_PROCESS
' first in VIEW mode, and then either fills the negative-salary tab from the second table or
' removes that tab. Entering a cell records the employee and the column; these drive
' emp_earning_ded, the adjustment form and the prefix search filters. Recalculation passes the
' ticked employee ids through CraeteStaticBulk_EmpTable and strstaticTable to the calculation
' procedures, removes those employees from the second table and rebuilds both grids, with blnLoad
' set so the handlers ignore the events that binding raises.
Imports BCLWorkforce
Imports CustomGridView.CustomGridView
Imports System.IO
Imports System.Runtime.InteropServices

Public Class frm_EmpSalary
    ''' <summary>
    ''' "VIEW" makes Fill_SalaryProcess_Grid run the salary procedure itself. Any other value reuses
    ''' whatever ds_salary already holds.
    ''' </summary>
    Dim strCallType As String
    Dim strEmp_Id As String
    Dim strFormType As String
    Dim strSql As String
    ''' <summary>
    ''' Name of the column of the cell last entered in either grid. Every search box filters on this
    ''' column, so entering a cell in one grid changes the column the other grid's search uses.
    ''' </summary>
    Dim strFieldNm As String
    ''' <summary>
    ''' Used only for the salary slip heading and the report's end date. Every stored procedure call
    ''' here passes dt_Startval as both the start and the end of the period.
    ''' </summary>
    Dim dt_Endval As Date
    Dim dt_Startval As Date
    Dim intReportType As Integer
    ''' <summary>
    ''' Column index saved before a filter is applied, so the current cell can return to the same
    ''' column on the first remaining row.
    ''' </summary>
    Dim vCurCelId As Integer
    ''' <summary>
    ''' Employee whose earnings and deductions are shown. It is set by the cell-enter handlers of
    ''' both grids and by TabsalayDetail_Enter, and it is also handed to the adjustment form.
    ''' </summary>
    Dim intEmployee_Id As Integer
    ''' <summary>
    ''' True while grids are being bound or rebuilt. The cell-enter, select-all, tab-enter and
    ''' value-changed handlers exit early while it is set, so they never read a half-built grid.
    ''' </summary>
    Dim blnLoad As Boolean
    Dim blnNew As Boolean
    Dim blnEdit As Boolean
    Dim blnView As Boolean
    Dim intRow As Integer
    Dim intColumn As Integer
    ''' <summary>
    ''' Copy of ds_salary.Tables(0). Row filters from the search box act on its DefaultView, not on
    ''' ds_salary.
    ''' </summary>
    Dim Dt_Salary As New DataTable
    Dim Dt_Earning As New DataTable
    Dim Dt_Deduction As New DataTable
    ''' <summary>
    ''' fill_emp_neg assigns ds_salary.Tables(1) itself, not a copy. The chk column added there
    ''' therefore also exists in ds_salary, which is why recalculation removes it before the grid is
    ''' rebuilt.
    ''' </summary>
    Dim Dt_NegSalary As New DataTable
    ''' <summary>
    ''' Result of SALARY_PROCESS_ALL. It is set to Nothing when that call fails, and
    ''' btn_Calculatesalary_Click stops on Nothing.
    ''' </summary>
    Dim ds_reCalSalary As New DataSet
    Dim TotalCheckBoxes As Integer = 0
    Dim TotalCheckedCheckBoxes As Integer = 0
    Dim HeaderCheckBox As CheckBox = Nothing
    ''' <summary>
    ''' Set while the header checkbox pushes its value into every row. Each of those assignments
    ''' raises CellValueChanged, and the flag keeps RowCheckBoxClick from counting them one by one.
    ''' </summary>
    Dim IsHeaderCheckBoxClicked As Boolean = False
    Dim df As New MyProgress
    Dim strDatabaseType As String


    ''' <summary>
    ''' A non-client left-button-down on the caption, sent after ReleaseCapture, makes Windows drag
    ''' the form as if its title bar had been pressed. lbl_Header_MouseDown uses this so the header
    ''' panel can move the form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    <DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    <DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    Private Sub frm_EmpSalary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The theme is applied before any grid is bound, so the grids are built with the
            ' theme's row colours.
            Call ModTheme.Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, System.Drawing.Color.Empty, gGridRowColor, gGridRowAltColor)

            ' The header checkbox is created and wired here. Its location is set on each repaint
            ' of the negative grid's first header cell.
            AddHeaderCheckBox()
            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick


            ' Set before binding, because binding and selecting cells raises CellEnter, which
            ' would otherwise query earnings for rows that are still being added.
            blnLoad = True


            ' Must run before Tables(1) is read, because in VIEW mode this call is what fills
            ' ds_salary.
            Call Fill_SalaryProcess_Grid()
            Dim Dt_empNeg As DataTable
            Dt_empNeg = ds_salary.Tables(1)
            ' With no rows in the second table, the whole tab is removed rather than left empty.
            If Dt_empNeg.Rows.Count = 0 Then
                EmpSalaryDetail.TabPages.Remove(EmpSalaryDetail.TabPages("TabNegsalary"))

            Else
                ' blnLoad is cleared before chk_All is touched so that its handler does not exit
                ' early. The explicit call covers the case where chk_All was already checked,
                ' since setting True again raises no CheckedChanged; the handler then ticks every
                ' row.
                Call fill_emp_neg()
                blnLoad = False
                chk_All.Checked = True
                Call chk_All_CheckedChanged(sender, e)

            End If

            ' From here on, user moves through dgv_Salary load the earning and deduction grids.
            blnLoad = False
            If dgv_Salary.RowCount > 0 Then
                dgv_Salary.Focus()
                dgv_Salary.Rows(0).Cells(2).Selected = True
            End If
            ' Resize only invalidates, so the one-pixel border is redrawn at the new size instead
            ' of leaving old border lines inside the form.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
        Catch ex As Exception
            MsgBox(ex.Message())
        End Try
    End Sub

    Private Sub AddHeaderCheckBox()
        HeaderCheckBox = New CheckBox()
        HeaderCheckBox.Size = New Size(16, 16)
    End Sub

    ''' <summary>
    ''' Called from CellPainting for the header cell of column 0, so it runs on every repaint of
    ''' that header.
    ''' </summary>
    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        'Get the column header cell bounds
        Dim oRectangle As Rectangle = dgv_employee_salary_neg.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)

        'Change the location of the CheckBox to make it stay on the header
        Dim oPoint As New Point()
        oPoint.X = 12
        oPoint.Y = 45
        HeaderCheckBox.Location = oPoint
    End Sub

    ''' <summary>
    ''' Copies the header state into every row's chk cell. RefreshEdit makes a cell that is in edit
    ''' mode show the new value. The checked counter then jumps straight to TotalCheckBoxes or to 0.
    ''' </summary>
    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        'Make the Checked Property of all CheckBoxes equal to the Header CheckBox
        IsHeaderCheckBoxClicked = True
        For Each Row As DataGridViewRow In dgv_employee_salary_neg.Rows
            CType(Row.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next
        dgv_employee_salary_neg.RefreshEdit()
        TotalCheckedCheckBoxes = CType(IIf(HCheckBox.Checked, TotalCheckBoxes, 0), Integer)
        IsHeaderCheckBoxClicked = False
    End Sub

    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs)
        HeaderCheckBoxClick(CType(sender, CheckBox))
    End Sub

    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Space toggles a focused checkbox, so it is handled here the same way as a mouse click.
        If e.KeyCode = Keys.Space Then
            HeaderCheckBoxClick(CType(sender, CheckBox))
        End If
    End Sub

    ''' <summary>
    ''' Keeps TotalCheckedCheckBoxes between 0 and TotalCheckBoxes and sets the header from it. For
    ''' example, with 3 boxes and 2 ticked, ticking another gives 3 and checks the header; unticking
    ''' one then gives 2 and clears it.
    ''' </summary>
    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)
        If RCheckBox IsNot Nothing Then

            ' chk allows nulls and every row starts as DBNull, so a null is counted as unticked.
            Dim intChk As Integer = CInt(IIf(IsDBNull(RCheckBox.Value), 0, RCheckBox.Value))
            If intChk <> 0 AndAlso TotalCheckedCheckBoxes < TotalCheckBoxes Then
                TotalCheckedCheckBoxes = TotalCheckedCheckBoxes + 1
            ElseIf intChk = 0 AndAlso TotalCheckedCheckBoxes > 0 Then
                TotalCheckedCheckBoxes = TotalCheckedCheckBoxes - 1
            End If

            If TotalCheckedCheckBoxes < TotalCheckBoxes Then
                HeaderCheckBox.Checked = False
            ElseIf TotalCheckedCheckBoxes = TotalCheckBoxes Then
                HeaderCheckBox.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Binds the second result table directly and appends a nullable Int32 chk column. Rows
    ''' therefore start with chk = DBNull until select-all or a click writes 1 or 0.
    ''' </summary>
    Private Sub fill_emp_neg()
        Try

            Using ObjMaster As New BCLCommonMaster(g_ConString, "", strDatabaseType, 1)

                Dt_NegSalary = ds_salary.Tables(1)
            End Using

            dgv_employee_salary_neg.DataSource = Dt_NegSalary
            Dim NewCol As New DataColumn("chk", GetType(System.Int32))
            NewCol.AllowDBNull = True
            ' Columns.Add throws if chk already exists, so any caller that runs this again must
            ' remove chk from ds_salary.Tables(1) first, as the recalculation does.
            Dt_NegSalary.Columns.Add(NewCol)

            dgv_employee_salary_neg.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_employee_salary_neg.CreateTextBox("employee_id", "Employee Code", 0, True, False)
            dgv_employee_salary_neg.CreateTextBox("employee_code", "Employee Code", 120, True, True)
            dgv_employee_salary_neg.CreateTextBox("card_no", "Card No", 80, True, True)
            dgv_employee_salary_neg.CreateTextBox("employee_name", "Employee Name", 120, True, True)
            dgv_employee_salary_neg.CreateTextBox("gender", "Gender", 80, True, True)

            dgv_employee_salary_neg.CreateTextBox("Department", "Department", 110, True, True)
            dgv_employee_salary_neg.CreateTextBox("Designation", "Designation", 100, True, True)
            dgv_employee_salary_neg.CreateTextBox("Branch", "Branch/Location", 120, True, True)
            dgv_employee_salary_neg.CreateTextBox("Join_Date", "Joining Date", 100, True, True)
            dgv_employee_salary_neg.CreateTextBox("earning", "earning", 0, True, False)
            dgv_employee_salary_neg.CreateTextBox("deduction", "deduction", 0, True, False)
            dgv_employee_salary_neg.CreateTextBox("net_salary", "Net Salary", 70, True, True)

            ' net_salary takes whatever width is left over.
            dgv_employee_salary_neg.Columns("net_salary").AutoSizeMode = Windows.Forms.DataGridViewAutoSizeColumnMode.Fill

            dgv_employee_salary_neg.AllowUserToAddRows = False
            dgv_employee_salary_neg.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_employee_salary_neg.MultiSelect = False
            dgv_employee_salary_neg.AllowUserToResizeRows = False


        Catch ex As Exception
            ShowErrorMessage(ex)

        End Try
    End Sub
    ''' <summary>
    ''' In VIEW mode, runs EMP_SALARY_PROCESS for strEmp_Id and the month, and stores the whole data
    ''' set in ds_salary so callers can read its second table. Otherwise it reuses ds_salary. In
    ''' both cases Dt_Salary is a copy of table 0, so search filters never touch ds_salary.
    ''' </summary>
    Private Sub Fill_SalaryProcess_Grid()
        Try
            If strCallType = "VIEW" Then
                Using ObjMaster As New BCLCommonMaster(g_ConString, "EMP_SALARY_PROCESS", "SQL", 1)
                    ds_salary = ObjMaster.Execute_StoredProcedure(strEmp_Id, dt_Startval, dt_Startval, 0, "SQL", 0, "")
                    Dt_Salary = ds_salary.Tables(0).Copy
                End Using
            Else

                Dt_Salary = ds_salary.Tables(0).Copy
            End If

            ' Clearing DataSource first makes the grid drop the old binding completely before the
            ' new table is attached.
            dgv_Salary.DataSource = Nothing
            dgv_Salary.DataSource = Dt_Salary
            ' Date columns are shown as day/month/year.
            dgv_Salary.GridDateFormat = "dd/MM/yyyy"

            dgv_Salary.CreateTextBox("month_date", "Employee Id", 0, True, False)
            dgv_Salary.CreateTextBox("employee_id", "Employee Id", 0, True, False)
            dgv_Salary.CreateTextBox("employee_code", "Employee Code", 100, True, True)
            dgv_Salary.CreateTextBox("card_no", "Card No", 100, True, True)
            dgv_Salary.CreateTextBox("employee_name", "Employee Name", 160, True, True)
            dgv_Salary.CreateTextBox("Branch", "Branch/Location", 100, True, True)
            dgv_Salary.CreateTextBox("Department", "Department", 120, True, True)
            dgv_Salary.CreateTextBox("Designation", "Designation", 120, True, True)
            dgv_Salary.CreateTextBox("paid_days", "Paid Days", 70, True, True)
            dgv_Salary.CreateTextBox("Earning", "Earning", 70, True, True)
            dgv_Salary.CreateTextBox("Deduction", "Deduction", 70, True, True)
            dgv_Salary.CreateTextBox("earning", "Earning", 70, True, True)
            dgv_Salary.CreateTextBox("deduction", "Deduction", 70, True, True)
            dgv_Salary.CreateTextBox("net_salary", "Net Salary", 75, True, True)
            dgv_Salary.CreateTextBox("row_num", "row_num", 0, True, False)


            dgv_Salary.MultiSelect = False
            dgv_Salary.Columns("employee_name").AutoSizeMode = Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
            dgv_Salary.AllowUserToResizeRows = False
            dgv_Salary.AllowUserToResizeColumns = False

            ' Sorting is disabled so the row order always matches Dt_Salary and row 0 is the first
            ' row the filter keeps.
            For Each col As DataGridViewColumn In dgv_Salary.Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable

            Next

        Catch ex As Exception
            ShowErrorMessage(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Runs EMP_EARNING and EMP_DEDUCTION for intEmployee_Id and the month, and binds the first
    ''' table of each result to its grid. It queries the database every time it is called, which
    ''' happens on each cell entered in dgv_Salary. Dt_Earning and Dt_Deduction are kept for the
    ''' export and for the salary slip.
    ''' </summary>
    Public Sub emp_earning_ded()
        Try


            Using ObjMaster As New BCLCommonMaster(g_ConString, "EMP_EARNING", strDatabaseType, 1)
                ' The first argument is the label "EARNING"; dt_Startval is passed as both dates,
                ' so the period is the selected month.
                Dt_Earning = ObjMaster.Execute_StoredProcedure("EARNING", dt_Startval, dt_Startval, intEmployee_Id, strDatabaseType, 0, "").Tables(0)

                dgv_earning.DataSource = Nothing
                dgv_earning.DataSource = Dt_Earning
                dgv_earning.GridDateFormat = "dd/MM/yyyy"
                dgv_earning.CreateTextBox("alw_id", "alw_id", 0, False, False)
                dgv_earning.CreateTextBox("alw_name", "Allowance Name", 120, True, True)
                dgv_earning.CreateTextBox("alw_nature", "alw_nature", 0, True, False)
                dgv_earning.CreateTextBox("alw_amount", "Rate", 100, True, True)
                dgv_earning.CreateTextBox("alw_value", "Paid Amount", 100, True, True)
                dgv_earning.CreateTextBox("disp_pos", "", 0, True, False)


                dgv_earning.MultiSelect = False
                dgv_earning.Columns("alw_name").AutoSizeMode = Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
                dgv_earning.Font = New Font("Tahoma", 9, FontStyle.Regular)
                For Each col As DataGridViewColumn In dgv_earning.Columns
                    col.SortMode = DataGridViewColumnSortMode.NotSortable

                Next
            End Using

            ' Uses the same column layout as the earning grid, because both procedures return the
            ' alw_* columns that the slip code later removes by name.
            Using ObjMaster As New BCLCommonMaster(g_ConString, "EMP_DEDUCTION", strDatabaseType, 1)
                Dt_Deduction = ObjMaster.Execute_StoredProcedure("DEDUCTION", dt_Startval, dt_Startval, intEmployee_Id, strDatabaseType, 0, "").Tables(0)

                dgv_deduction.DataSource = Nothing
                dgv_deduction.DataSource = Dt_Deduction
                dgv_deduction.GridDateFormat = "dd/MM/yyyy"
                dgv_deduction.CreateTextBox("alw_id", "alw_id", 0, False, False)
                dgv_deduction.CreateTextBox("alw_name", "Deduction Name", 120, True, True)
                dgv_deduction.CreateTextBox("alw_nature", "alw_nature", 0, True, False)
                dgv_deduction.CreateTextBox("alw_amount", "Rate", 100, True, True)
                dgv_deduction.CreateTextBox("alw_value", "Paid Amount", 100, True, True)
                dgv_deduction.CreateTextBox("disp_pos", "", 0, True, False)


                dgv_deduction.MultiSelect = False
                dgv_deduction.Columns("alw_name").AutoSizeMode = Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
                dgv_deduction.Font = New Font("Tahoma", 9, FontStyle.Regular)
                For Each col As DataGridViewColumn In dgv_deduction.Columns
                    col.SortMode = DataGridViewColumnSortMode.NotSortable

                Next
            End Using

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fields are stored before InitializeComponent, and the label is written after it, because the
    ''' label exists only once the designer code has run.
    ''' </summary>
    Public Sub New(ByVal strCallMode As String, _
                 ByVal dt_FromDate As Date, _
                 ByVal dt_SelecteDate As Date, _
                 ByVal strBuild_Emp_id As String, _
                 Optional ByVal intRep_Type As Integer = 0, Optional ByVal strFrmType As String = "PUNCH_CORRECTION", Optional ByVal strDbType As String = "SQL")
        strCallType = strCallMode
        dt_Startval = dt_FromDate
        dt_Endval = dt_SelecteDate
        ' strEmp_Id is taken from the shared strstaticTable value, which is what VIEW mode passes
        ' to EMP_SALARY_PROCESS.
        strEmp_Id = strstaticTable
        intReportType = intRep_Type
        strFormType = strFrmType
        strDatabaseType = strDbType

        InitializeComponent()
        ' Shows the full month name and the four-digit year of the from-date, joined by "/".
        lbl_SelectedMonth.Text = "Selected Month : " & dt_Startval.Date.ToString(("MMMM")) & "/" & dt_Startval.Date.ToString("yyyy")
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message())
        End Try
    End Sub

    ''' <summary>
    ''' The rectangle is one pixel smaller than Width and Height, so its right and bottom edges fall
    ''' on the last visible pixel.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        'Paint Blue Border Around Form'
        Dim c As Control = CType(sender, Control)
        If c.Name = Me.Name Then 'Border only Parent Form'
            Dim r As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            e.Graphics.DrawRectangle(Pens.Blue, r)
        End If
        GC.Collect()
    End Sub

    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        ' MyBase reaches the inherited Control.Invalidate, which this same-named private handler
        ' hides.
        MyBase.Invalidate()
    End Sub

    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown, lbl_Header.MouseDown
        ' Releasing the mouse capture first lets the caption message start a native move of the
        ' form.
        ReleaseCapture()
        SendMessage(Me.Handle(), WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txt_Search.Text = String.Empty
    End Sub
     
    Private Sub txt_Search_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If e.KeyCode <> Keys.Right And _
                 e.KeyCode <> Keys.Left And _
                 e.KeyCode <> Keys.Up And _
                 e.KeyCode <> Keys.Down Then
                Exit Sub
            End If
            GridCol_TextSerch(sender, dgv_Salary, e)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_Salary_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try
            Dim strSearch As Integer = txt_Search.Text.Length
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Tab) Or e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
                Exit Sub
            End If
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
                Exit Sub
            End If
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then
                If strSearch > 0 Then
                    txt_Search.Text = txt_Search.Text.Substring(0, strSearch - 1)
                End If
            Else
                txt_Search.Text = txt_Search.Text & e.KeyChar
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_Search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If dgv_Salary.RowCount - 1 < 0 Then               
                vCurCelId = vCurCelId
            Else
                If (dgv_Salary.RowCount - 1) = 0 Then                
                    vCurCelId = dgv_Salary.CurrentCell.ColumnIndex
                Else                    
                    vCurCelId = dgv_Salary.CurrentCell.ColumnIndex
                End If
            End If
            If txt_Search.Text.Trim.Length > 0 Then
                Dt_Salary.DefaultView.RowFilter = " Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  "
            Else
                Dt_Salary.DefaultView.RowFilter = ""
            End If
            If (dgv_Salary.RowCount - 1) < 0 Then                
                Exit Sub
            End If
            dgv_Salary.CurrentCell = dgv_Salary(vCurCelId, 0)           
            Exit Sub
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Records the entered column for the search filter and the row's employee, then reloads the
    ''' earning and deduction grids. A RowIndex of -1 is the header row and has no employee.
    ''' </summary>
    Private Sub dgv_Salary_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Salary.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            If e.RowIndex < 0 Then
                Exit Sub
            End If
            strFieldNm = dgv_Salary.Columns(e.ColumnIndex).Name
            ' Value is an Object converted implicitly to Integer; a non-numeric or null id throws
            ' and is reported by the Catch below.
            intEmployee_Id = dgv_Salary.Item("employee_id", e.RowIndex).Value


            Call emp_earning_ded()
            lblSearchby.Text = "Search On " & dgv_Salary.Columns(e.ColumnIndex).HeaderText

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub btn_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Export.Click
        Try
            ExportData_FromGrid(dgv_Salary, "Employee Monthly Salary", lbl_proPer, pro_Export, pnlExport, "")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Combines a copy of the earnings with the deductions and binds the result to dgv_dummy, so
    ''' one export contains both lists. The columns are created before DataSource is set.
    ''' </summary>
    Private Sub btn_ExportEarn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ExportEarn.Click
        Dim Dt_Export As New DataTable
        Dt_Export = Dt_Earning.Copy
        Dt_Export.Merge(Dt_Deduction)
        dgv_dummy.CreateTextBox("alw_name", "Deduction Name", 120, True, True)
        dgv_dummy.CreateTextBox("alw_nature", "Allowance Nature", 0, True, True)
        dgv_dummy.CreateTextBox("alw_amount", "Rate", 100, True, True)
        dgv_dummy.CreateTextBox("alw_value", "Paid Amount", 100, True, True)
        dgv_dummy.DataSource = Nothing
        dgv_dummy.DataSource = Dt_Export
        Call ExportData_FromGrid(dgv_dummy, "Employee Monthly Earning and Deduction", lbl_proPer, pro_Export, pnlExport, "")
    End Sub

    Private Sub btn_ExportDed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ExportData_FromGrid(dgv_deduction, "Employee Monthly Deduction", lbl_proPer, pro_Export, pnlExport, "")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a salary slip for the employee in the current row. It writes that id through
    ''' CraeteStaticBulk_EmpTable, serialises the allowance ids as XML and opens frmReportsViewer in
    ''' mode 4 with the chosen template.
    ''' </summary>
    Private Sub btn_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Print.Click
        Try

            If dgv_Salary.RowCount = 0 Then
                Exit Sub
            End If
            If MessageBox.Show("Do You Wish To View Salary Slip For Selected Employee....?", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                Dim empId As Integer
                empId = dgv_Salary.Item("employee_id", dgv_Salary.CurrentRow.Index).Value

                Dim dt_Emp As New DataTable
                Dim dt As New DataTable
                Dim strEmp() As String

                dt = Dt_Salary.Copy
                ' Splitting a single name gives a one-element array, so only employee_id is kept
                ' in dt_Emp.
                strEmp = "employee_id".Split(",")
                dt.DefaultView.RowFilter = "employee_id=" & empId.ToString & ""
                ' Projects the filtered rows onto employee_id alone. This list is all that
                ' CraeteStaticBulk_EmpTable receives.
                dt_Emp = dt.DefaultView.ToTable(String.Empty, False, New String() {strEmp(0)})

                If dt_Emp.Rows.Count = 0 Then
                    MessageBox.Show("Please select employees", "Employee not selected", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                ' ACCESS stores the employee list as a table; every other type passes it as XML.
                If strDbType = "ACCESS" Then
                    ModGeneral.CraeteStaticBulk_EmpTable(dt_Emp, strDbType, "TABLE", "Emp")
                Else
                    ModGeneral.CraeteStaticBulk_EmpTable(dt_Emp, strDbType, "XML", "Emp")
                End If

                ' strstaticTable is read only after CraeteStaticBulk_EmpTable has run for this
                ' employee, and it is what the report receives as the employee table.
                Dim strEmpTable As String = strstaticTable

                Dim strXml_Alw As String
                Dim dt_Alw As New DataTable
                dt_Alw = Dt_Earning.Copy
                ' Changes are accepted so that Merge and WriteXml see plain unchanged rows.
                ' Removing the descriptive columns leaves only the remaining ones, such as alw_id,
                ' in the XML.
                dt_Alw.AcceptChanges()
                dt_Alw.Merge(Dt_Deduction)
                dt_Alw.AcceptChanges()
                dt_Alw.Columns.Remove("alw_name")
                dt_Alw.Columns.Remove("alw_nature")
                dt_Alw.Columns.Remove("alw_amount")
                dt_Alw.Columns.Remove("alw_value")
                dt_Alw.Columns.Remove("disp_pos")
                dt_Alw.AcceptChanges()
                ' WriteXml names each row element after the table, so every allowance row is
                ' written as an Alw element.
                dt_Alw.TableName = "Alw"
                strXml_Alw = ""

                Using sw As New StringWriter()
                    dt_Alw.WriteXml(sw)
                    strXml_Alw = sw.ToString()
                End Using

                Dim strHdrText As String = String.Empty
                Dim strGrpHeader As String = "A"   'Alternate Group Header 
                Dim strPageHeader As String = "A"  'Alternate Page Header
                Dim strGrpFooter As String = "A"   'Alternate Page Footer

                Dim strReportView As String
                Dim TemplateName As String
                Dim strvalue() As String

                strHdrText = "Salary Slip "
                ' Chr(13) puts the month line under "Salary Slip", and MMM/yyyy gives the
                ' abbreviated month and the year of dt_Endval.
                strReportView = strHdrText & Chr(13) & "For the Month of : " & dt_Endval.Date.ToString(("MMM/yyyy"))

                ' The first pipe-separated field of readfile names the template. Split of an empty
                ' string returns one empty element, so the Trim check, not the length check, is
                ' what falls back to Template1.
                strvalue = Split(ModGeneral.readfile, "|")
                If strvalue.Length > 0 AndAlso strvalue(0).Trim() <> "" Then
                    TemplateName = strvalue(0).ToString
                Else
                    TemplateName = "Template1"
                End If
                ' The 0 is converted implicitly, so both break values are passed as the text "0".
                Dim strEmployeeBrk As String = 0
                Dim strHeaderBrk As String = 0

                Dim rpt_NewRecordPage As New frmReportsViewer(4, strEmpTable.ToString, dt_Startval.Date, dt_Endval.Date, strGrpHeader, strPageHeader, strGrpFooter, strReportView, strXml_Alw, strHeaderBrk, TemplateName, Nothing, strEmployeeBrk, strDatabaseType)
                rpt_NewRecordPage.ShowDialog()
                ' A form shown with ShowDialog is only hidden when it closes, so it is disposed
                ' here explicitly.
                rpt_NewRecordPage.Dispose()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same as dgv_Salary_CellEnter for the negative grid, except that it does not load earnings.
    ''' The employee id it records is the one passed to the adjustment form.
    ''' </summary>
    Private Sub dgv_Salaryadjustment_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_employee_salary_neg.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If
            If e.RowIndex < 0 Then
                Exit Sub
            End If
            strFieldNm = dgv_employee_salary_neg.Columns(e.ColumnIndex).Name
            intEmployee_Id = dgv_employee_salary_neg.Item("employee_id", e.RowIndex).Value

            lbl_Search.Text = "Search On " & dgv_employee_salary_neg.Columns(e.ColumnIndex).HeaderText


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens frm_Adjustment only when exactly one row is ticked. For example, ticks of 1, 1 and 0
    ''' give sum(chk) = 2 and the "only one" message, while a single 1 opens the form with a copy of
    ''' the whole table, including chk.
    ''' </summary>
    Private Sub btnadjustment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnadjustment.Click
        Try
            Dim dt_Checked As DataTable
            ' Committing the table first means the copy and Compute see the latest checkbox
            ' values.
            Dt_NegSalary.AcceptChanges()
            dt_Checked = Dt_NegSalary.Copy()
            If dt_Checked.Rows.Count > 0 Then
                ' chk starts as DBNull, so an untouched first row counts as "nothing selected".
                ' Once that row is non-null, Compute has at least one value and never returns
                ' DBNull to CInt.
                If dt_Checked.Rows(0).IsNull("chk") = False Then
                    Dim Total As Integer = CInt(dt_Checked.Compute("sum(chk)", ""))
                    'Total Negative Earning Selection validation
                    If Total > 0 Then
                        If Total > 1 Then
                            MessageBox.Show("Select only one Employee at a time !", "Multiple record selected", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Else
                            Dim frm As New frm_Adjustment("ADJUST", "Adjustment", intEmployee_Id, dt_Startval, dt_Checked, "", strDatabaseType)
                            frm.ShowDialog()
                        End If
                    Else
                        MessageBox.Show("Please select record !", "No record selected", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                Else
                    MessageBox.Show("Please select record !", "No record selected", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Any value change in the negative grid updates the header counter unless the header itself is
    ''' setting the values. Outside loading, a checkbox that ends null or 0 is written back as an
    ''' explicit 0, so sum(chk) and the first-row null check stay meaningful.
    ''' </summary>
    Private Sub dgv_employee_salary_neg_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_employee_salary_neg.CellValueChanged
        Try
            If Not IsHeaderCheckBoxClicked Then
                RowCheckBoxClick(CType(dgv_employee_salary_neg.Item(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell))
            End If
            If blnLoad Then
                Exit Sub
            End If

            If TypeOf dgv_employee_salary_neg.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_employee_salary_neg.CommitEdit(DataGridViewDataErrorContexts.Commit)
                ' Reads the current row rather than e.RowIndex, which relies on the change coming
                ' from the cell the user is on.
                Dim chk As Integer = CInt(IIf(IsDBNull(dgv_employee_salary_neg.Item("chk", dgv_employee_salary_neg.CurrentRow.Index).Value), 0, dgv_employee_salary_neg.Item("chk", dgv_employee_salary_neg.CurrentRow.Index).Value))
                If chk = 0 Then
                    dgv_employee_salary_neg.CurrentCell.Value = 0
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A DataGridView keeps a clicked checkbox in edit mode until the cell loses focus. Committing
    ''' on the dirty-state change raises CellValueChanged at once, so the counter and the header
    ''' follow each click.
    ''' </summary>
    Private Sub dgv_employee_salary_neg_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_employee_salary_neg.CurrentCellDirtyStateChanged
        If TypeOf dgv_employee_salary_neg.CurrentCell Is DataGridViewCheckBoxCell Then
            dgv_employee_salary_neg.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
        Try
            If blnLoad Then
                Exit Sub
            End If
            If TypeOf dgv_employee_salary_neg.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_employee_salary_neg.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Dim chk As Integer = CInt(IIf(IsDBNull(dgv_employee_salary_neg.Item("chk", dgv_employee_salary_neg.CurrentRow.Index).Value), 0, dgv_employee_salary_neg.Item("chk", dgv_employee_salary_neg.CurrentRow.Index).Value))
                If chk = 0 Then
                    dgv_employee_salary_neg.CurrentCell.Value = 0
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btnExportNeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportNeg.Click
        Try
            ExportData_FromGrid(dgv_employee_salary_neg, "Employee Monthly Deduction", lbl_proPer, pro_Export, pnlExport, "")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Export and print act on dgv_Salary, so they are disabled while this tab is active.
    ''' TabsalayDetail_Enter enables them again.
    ''' </summary>
    Private Sub TabNegsalary_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabNegsalary.Enter
        btn_Export.Enabled = False
        btn_Print.Enabled = False
    End Sub

    ''' <summary>
    ''' Recalculates the salary of the ticked employees in the negative grid. It runs the salary and
    ''' month-change processes for them, removes them from the second table and rebuilds both grids,
    ''' keeping the tab only while rows remain.
    ''' </summary>
    Private Sub btn_Calculatesalary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Calculatesalary.Click
        Try
            df = New MyProgress
            Dim dt_chk As DataTable
            Dim dt_Check As DataTable
            Dim dt_Uchk As DataTable
            Dim dt_empNeg As DataTable
            Dim ArrString() As String

            ' dt_chk is Dt_NegSalary itself, and DefaultView.ToTable follows any active search
            ' filter, so rows hidden by txt_Search are not recalculated even when they are ticked.
            dt_chk = Dt_NegSalary
            dt_chk.AcceptChanges()
            dt_Uchk = New DataTable
            dt_Check = New DataTable

            dt_Check = dt_chk.DefaultView.ToTable()
            If dt_Check.Columns.Contains("chk") Then
                ArrString = "chk,employee_id".Split(",")
                ' Keeps the rows with chk = 1 and projects them onto employee_id alone. Without a
                ' chk column, dt_Uchk stays the empty table created above, so the count check
                ' below ends the method.
                dt_Check.DefaultView.RowFilter = "chk=" & 1
                dt_Uchk = dt_Check.DefaultView.ToTable(String.Empty, False, New String() {ArrString(1)})
            Else
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            If dt_Uchk.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            df.show_data("Please Wait ...Loading")

            ' The ticked ids are always written in TABLE mode here, whatever the database type,
            ' and strstaticTable is read right after.
            Call ModGeneral.CraeteStaticBulk_EmpTable(dt_Uchk, strDatabaseType, "TABLE", "Emp")

            Dim strEmply As String = strstaticTable
            ' Errors inside these two calls are shown and swallowed, so this method carries on to
            ' the grid refresh after a failed step, unless the salary calculation left no result.
            Call Calaculate_Salary(strEmply)
            Call InsertMonthlyMasterProcess(strEmply)
            df.Dispose()
            ' Only the SQL path assigns ds_reCalSalary, and it is Nothing only after that call
            ' failed.
            If ds_reCalSalary Is Nothing Then Exit Sub

            Dim dt_ReCalNeg As DataTable
            dt_ReCalNeg = ds_reCalSalary.Tables(1)
            ' An empty second result table means no selected employee is still left in that list;
            ' only then is success reported and the result merged into ds_salary.
            If dt_ReCalNeg.Rows.Count = 0 Then
                MessageBox.Show("Salary Calculation Done !!!", "Confirmation...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ds_salary.Merge(ds_reCalSalary)
            End If
            Dim dt_emp As DataTable
            Dim dtDistinct As DataTable
            dt_emp = ds_reCalSalary.Tables(0)

            '* add on 9 dec 2014 start
            dtDistinct = dt_emp.DefaultView.ToTable(String.Empty, False, New String() {"employee_id"})
            Dim empID As Integer
            Dt_Salary.Merge(dt_emp)
            Dt_Salary.AcceptChanges()

            For i As Integer = 0 To dtDistinct.Rows.Count - 1
                empID = CInt(dtDistinct.Rows(i).Item("employee_id"))
                For j As Integer = 0 To ds_salary.Tables(1).Rows.Count - 1
                    Dim TmpID As Integer = CInt(ds_salary.Tables(1).Rows(j).Item("employee_id"))
                    If empID = TmpID Then
                        ' AcceptChanges right after Delete removes the row physically, which
                        ' shifts the later indexes; Exit For stops the inner loop before it reads
                        ' a shifted row.
                        ds_salary.Tables(1).Rows(j).Delete()
                        ds_salary.AcceptChanges()
                        Exit For
                    End If
                Next
            Next
            ' fill_emp_neg adds chk again, and Columns.Add would throw on the existing column, so
            ' it is removed here first.
            ds_salary.Tables(1).Columns.Remove("chk")
            ds_salary.AcceptChanges()
            '* add on 9 dec 2014 end
            blnLoad = True
            ' blnLoad stays True through the rebuild for the same reason as in Load.
            Call Fill_SalaryProcess_Grid()


            dt_empNeg = ds_salary.Tables(1)

            If dt_empNeg.Rows.Count <= 0 Then
                EmpSalaryDetail.TabPages.Remove(EmpSalaryDetail.TabPages("TabNegsalary"))

            Else
                ' As in Load, blnLoad is cleared before select-all is forced so that the handler
                ' ticks every remaining row.
                Call fill_emp_neg()
                blnLoad = False
                chk_All.Checked = True

                Call chk_All_CheckedChanged(sender, e)
                
            End If


        Catch ex As Exception
            MsgBox(ex.Message())
        End Try

    End Sub

    ''' <summary>
    ''' Chooses the calculation by database type. SQL runs SALARY_PROCESS_ALL and keeps its data set
    ''' in ds_reCalSalary; ACCESS runs Execute_Multiple_Tran; any other type runs CALCULATE_SALARY
    ''' through DML_Punch. Each failure is shown in a message and swallowed, and only the SQL path
    ''' also clears ds_reCalSalary.
    ''' </summary>
    Private Sub Calaculate_Salary(ByVal strEmployee_Id)
        Try
            If strDatabaseType.ToUpper = "SQL" Then

                Using ObjMaster As New BCLCommonMaster(g_ConString, "SALARY_PROCESS_ALL", strDatabaseType, 1)
                    Try
                        ds_reCalSalary = ObjMaster.Execute_StoredProcedure(strEmployee_Id, dt_Startval, dt_Startval, 0, strDatabaseType, 0, "")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message.ToString)
                        ds_reCalSalary = Nothing
                    End Try

                End Using
            ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                Dim ArrPro(2) As String
                Using ObjMaster As New BCLCommonMaster(g_ConString, "", strDatabaseType, 1)
                    Try
                        ObjMaster.Execute_Multiple_Tran(ArrPro, strDatabaseType)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message.ToString)
                    End Try
                End Using
            Else
                Using ObjMaster As New BCLCommonMaster(g_ConString, "CALCULATE_SALARY", strDatabaseType, 1)
                    Try
                        ObjMaster.DML_Punch(strEmployee_Id, dt_Startval, dt_Startval, strDatabaseType, 0)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message.ToString)
                    End Try

                End Using
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs MONTH_CHANGE_PROCESS for the same employee table and month. Its result is not read, and
    ''' errors are shown and then swallowed.
    ''' </summary>
    Private Sub InsertMonthlyMasterProcess(ByVal strEmployeeId As String)
        Try
            Using ObjMaster As New BCLCommonMaster(g_ConString, "MONTH_CHANGE_PROCESS", strDatabaseType, 1)
                Try
                    ObjMaster.Execute_StoredProcedure(strEmployeeId, dt_Startval, dt_Startval, 0, strDatabaseType, 0, "")
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)
                End Try
            End Using

        Catch ex As Exception
            MsgBox(ex.Message())
        End Try
    End Sub
    Private Sub btn_Clear_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Only arrow keys are passed to GridCol_TextSerch, so the box can steer dgv_Salary while every
    ''' other key edits the text normally.
    ''' </summary>
    Private Sub textsearchSalarydetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles textsearchSalarydetail.KeyDown
        Try
            If e.KeyCode <> Keys.Right And _
                 e.KeyCode <> Keys.Left And _
                 e.KeyCode <> Keys.Up And _
                 e.KeyCode <> Keys.Down Then
                Exit Sub
            End If
            GridCol_TextSerch(sender, dgv_Salary, e)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    '09/4/2015 TAbNegativeSalary tab added
    Private Sub textsearchSalarydetail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles textsearchSalarydetail.TextChanged
        ' Applies a prefix filter to Dt_Salary on column strFieldNm. Single quotes become spaces
        ' before EscapeLikeText, so they cannot end the literal. For example, typing "AB" while on
        ' employee_code gives Convert([employee_code],'System.String') Like 'AB%', which keeps the
        ' codes that begin with AB.
        Try
            ' The column index is captured before filtering, because the filter can remove the
            ' current row; with an empty grid the previous value is kept.
            If dgv_Salary.RowCount - 1 < 0 Then                
                vCurCelId = vCurCelId
            Else
                If (dgv_Salary.RowCount - 1) = 0 Then                
                    vCurCelId = dgv_Salary.CurrentCell.ColumnIndex
                Else                    
                    vCurCelId = dgv_Salary.CurrentCell.ColumnIndex
                End If
            End If
            If textsearchSalarydetail.Text.Trim.Length > 0 Then
                Dt_Salary.DefaultView.RowFilter = " Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(textsearchSalarydetail.Text.Trim, "'", " ")) & "%'  "
            Else
                Dt_Salary.DefaultView.RowFilter = ""
            End If
            ' When no row matches there is no cell to select. Otherwise the current cell moves to
            ' the first match in the saved column.
            If (dgv_Salary.RowCount - 1) < 0 Then                
                Exit Sub
            End If
            dgv_Salary.CurrentCell = dgv_Salary(vCurCelId, 0)           
            Exit Sub
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same prefix filter for the negative grid, applied to Dt_NegSalary's DefaultView. The
    ''' filtered view also decides which ticked rows btn_Calculatesalary_Click sends for
    ''' recalculation.
    ''' </summary>
    Private Sub txt_Search_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            If dgv_employee_salary_neg.RowCount - 1 < 0 Then
                vCurCelId = vCurCelId
            Else
                If (dgv_Salary.RowCount - 1) = 0 Then
                    vCurCelId = dgv_employee_salary_neg.CurrentCell.ColumnIndex
                Else
                    vCurCelId = dgv_employee_salary_neg.CurrentCell.ColumnIndex
                End If
            End If
            If txt_Search.Text.Trim.Length > 0 Then
                Dt_NegSalary.DefaultView.RowFilter = " Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  "
            Else
                Dt_NegSalary.DefaultView.RowFilter = ""
            End If
            If (dgv_employee_salary_neg.RowCount - 1) < 0 Then
                Exit Sub
            End If
            dgv_employee_salary_neg.CurrentCell = dgv_employee_salary_neg(vCurCelId, 0)
            Exit Sub
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Typing in dgv_Salary edits textsearchSalarydetail instead: Tab, Escape and Enter are
    ''' ignored, Backspace removes the last character, and any other key is appended. For example,
    ''' "AB" plus Backspace becomes "A", and each change triggers the filter through TextChanged.
    ''' </summary>
    Private Sub dgv_Salary_KeyPress_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Salary.KeyPress
        Try
            Dim strSearch As Integer = textsearchSalarydetail.Text.Length
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Tab) Or e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
                Exit Sub
            End If
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
                Exit Sub
            End If
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then
                If strSearch > 0 Then
                    textsearchSalarydetail.Text = textsearchSalarydetail.Text.Substring(0, strSearch - 1)
                End If
            Else
                textsearchSalarydetail.Text = textsearchSalarydetail.Text & e.KeyChar
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Clearing the text raises TextChanged, which removes the filter.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_textClear.Click
        textsearchSalarydetail.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Writes 1 or 0 into every row's chk cell. Each write raises CellValueChanged. In the
    ''' unchecked branch EndEdit runs first, so a cell still in edit mode is committed before the
    ''' loop and cannot later overwrite the 0.
    ''' </summary>
    Private Sub chk_All_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_All.CheckedChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If chk_All.Checked = True Then

                For i As Integer = 0 To dgv_employee_salary_neg.Rows.Count - 1
                    dgv_employee_salary_neg.Item("chk", i).Value = 1

                Next
            Else
                Dt_Salary.AcceptChanges()
                dgv_employee_salary_neg.EndEdit()
                dgv_employee_salary_neg.Refresh()
                For i As Integer = 0 To dgv_employee_salary_neg.Rows.Count - 1
                    dgv_employee_salary_neg.Item("chk", i).Value = 0

                Next
            End If
            dgv_employee_salary_neg.Refresh()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_employee_salary_neg_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgv_employee_salary_neg.CellPainting
        ' Row index -1 is the header row, so this repositions the header checkbox only when the
        ' first header cell is painted.
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 Then
            ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Same typing-to-search behaviour as dgv_Salary, feeding txt_Search, which filters the
    ''' negative grid.
    ''' </summary>
    Private Sub dgv_employee_salary_neg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_employee_salary_neg.KeyPress
        Try
            Dim strSearch As Integer = txt_Search.Text.Length
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Tab) Or e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
                Exit Sub
            End If
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
                Exit Sub
            End If
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then
                If strSearch > 0 Then
                    txt_Search.Text = txt_Search.Text.Substring(0, strSearch - 1)
                End If
            Else
                txt_Search.Text = txt_Search.Text & e.KeyChar

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Re-enables export and print, then loads the earnings of the first salary row and sets the
    ''' search column to employee_id, so the search box filters by id until another cell is entered.
    ''' </summary>
    Private Sub TabsalayDetail_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabsalayDetail.Enter
        btn_Print.Enabled = True
        btn_Export.Enabled = True
        Try
            If blnLoad Then
                Exit Sub
            End If
            If dgv_Salary.Rows.Count <= 0 Then
                Exit Sub
            End If

            strFieldNm = dgv_Salary.Columns("employee_id").Name
            intEmployee_Id = dgv_Salary.Item("employee_id", 0).Value


            Call emp_earning_ded()
            lblSearchby.Text = "Search On " & dgv_Salary.Columns("employee_id").HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
