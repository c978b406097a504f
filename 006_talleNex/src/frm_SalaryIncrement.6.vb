' Drives a salary-increment screen. The user ticks pay groups and grades to narrow the employee
' list, ticks employees, types an increment per allowance head in the Value column, then presses
' Process and Save. Process, the pre-save check and the save all pick employees the same way: they
' read the rows ticked with chk=1 from Dt_EmpList's view, and the check and the save send their
' employee_id column as XML. CheckControl must pass before SaveIncrement runs, and it needs
' Process pressed since the last head edit, which CellEndEdit enforces by re-enabling btn_Process.
' Both the check and the save call the SAL_INCR stored procedure through
' BCLWorkforce.BCLCommonMaster.
Imports System.Data.SqlClient
Imports System.IO
Imports BCLWorkforce
Imports System.Data.OleDb
Imports System.Runtime.InteropServices

Partial Public Class frm_SalaryIncrement
    Inherits System.Windows.Forms.Form

#Region "Global Variables"

#End Region

#Region "Module Variables"

    Private strBuildEmp As New System.Text.StringBuilder
    Private strBranchID As New System.Text.StringBuilder
    Private strDeptID As New System.Text.StringBuilder
    Private strDesigId As New System.Text.StringBuilder
    Private strGradId As New System.Text.StringBuilder
    Private strCompID As New System.Text.StringBuilder
    Private strShiftGrpID As New System.Text.StringBuilder
    Private strShiftID As New System.Text.StringBuilder
    Private strEmpGroupID As New System.Text.StringBuilder
    Private strEmpGrpID As New System.Text.StringBuilder
    Private strPayGrpID As New System.Text.StringBuilder

    Private Dt_TemplateData As New DataTable
    Private Dt_SearchCompany As New DataTable
    Private Dt_EmpGrp As New DataTable
    Private Dt_SearchEmpGrp As New DataTable
    Private Dt_SearchShiftGroup As New DataTable
    Private Dt_SearchDepartment As New DataTable
    Private Dt_SearchDesignation As New DataTable
    Private Dt_SearchShiftMst As New DataTable
    Private Dt_PayGrp As New DataTable
    Private Dt_SearchGrade As New DataTable
    Private Dt_SearchPayGrp As New DataTable
    Private Dt_SearchEmpList As New DataTable
    Private Dt_SearchBranch As New DataTable
    Private Dt_SearchPayAlwHead As New DataTable

#End Region

#Region "DataGrid Events"

    ''' <summary>
    ''' Committing the edit in the dirty-state event moves a check-box click into the cell value at
    ''' once, rather than when the cell loses focus, so Filter_EmployeeList sees the new tick state.
    ''' While blnLoad is set the grids are being filled and nothing is filtered.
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
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reacts to committed value changes in the grade grid, including ones committed by the
    ''' dirty-state handler below, so both handlers call Filter_EmployeeList for a grade tick.
    ''' </summary>
    Private Sub dgv_Grade_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellValueChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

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
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Form Events"

    ''' <summary>
    ''' Tag and database type are stored before InitializeComponent; strDbType is later passed to
    ''' every SAL_INCR stored-procedure call in this form.
    ''' </summary>
    Public Sub New(ByVal strTag As String, ByVal strDatabaseType As String)
        strFrmTag = strTag
        strDbType = strDatabaseType
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Closes this form first, then returns to the home screen through myStartupForm.
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
        myStartupForm.MYHome()
    End Sub

    ''' <summary>
    ''' Sets or clears the chk cell of every employee row; 1 and 0 are the values the chk=1 row
    ''' filter in btn_Process_Click, CheckControl and SaveIncrement tests for.
    ''' </summary>
    Private Sub chk_AllEmp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllEmp.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If
            If chk_AllEmp.Checked Then
                For i As Int32 = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList("chk", i).Value = 1
                Next
            Else
                For i As Int32 = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList("chk", i).Value = 0
                Next
            End If
            dgv_EmpList.Refresh()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


#End Region

#Region "Form Paint"

    ''' <summary>
    ''' Draws a one-pixel blue frame only when the sender is the form itself; Width - 1 and Height -
    ''' 1 keep the right and bottom edges inside the form, since DrawRectangle covers width plus one
    ''' pixel.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim FrmSender As Control = DirectCast(sender, Control)
        If FrmSender.Name = Me.Name Then
            Dim paintBorder As Graphics = e.Graphics
            Dim Pen As System.Drawing.Pen = New System.Drawing.Pen(System.Drawing.Color.Blue)
            Dim Rectangle As Rectangle = New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            paintBorder.DrawRectangle(Pen, Rectangle)
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Repaints the whole form unless blnSizeChange is set, so redraws are held off while a resize
    ''' is in progress.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        If blnSizeChange Then Exit Sub
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Releasing mouse capture and sending WM_NCLBUTTONDOWN with hit-test value 2 (the caption)
    ''' makes Windows drag the form as if its title bar were pressed; this is skipped while
    ''' blnWizardOn is set.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If blnWizardOn Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, 2, 0)
    End Sub


#End Region

#Region "Text Box Events"

    ''' <summary>
    ''' Filters keys only while the current column's header is Value: digits, the decimal point and
    ''' backspace pass, and any other key is swallowed, since both inner branches set Handled to
    ''' True.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal Sender As Object, ByVal e As KeyPressEventArgs)
        Dim TxtBox As New TextBox
        Try
            If Me.dgv_Alw_Ded_Heads.Columns(Me.dgv_Alw_Ded_Heads.CurrentCell.ColumnIndex).HeaderText = "Value" Then
                If Char.IsNumber(e.KeyChar) = True Or e.KeyChar = "." Or e.KeyChar = "" Or e.KeyChar = vbBack Then
                    e.Handled = False
                Else
                    If Char.IsNumber(e.KeyChar) = False And Char.IsControl(e.KeyChar) = False Then
                        e.Handled = True
                    Else
                        e.Handled = True           'otherwise set handle to true
                    End If
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "DataGridView Events"

    ''' <summary>
    ''' Any finished head edit re-enables Process, and CheckControl refuses to save while it is
    ''' enabled, so the increment has to be processed again after every change.
    ''' </summary>
    Private Sub dgv_Alw_Ded_Heads_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Alw_Ded_Heads.CellEndEdit
        Try
            btn_Process.Enabled = True
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The grid reuses one editing TextBox for its cells, so removing the handler before adding it
    ''' keeps TextBox_KeyPress attached once rather than once per edit; MaxLength 6 allows entries
    ''' such as 150.25.
    ''' </summary>
    Private Sub dgv_Alw_Ded_Heads_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv_Alw_Ded_Heads.EditingControlShowing
        Try
            If Me.dgv_Alw_Ded_Heads.Columns(Me.dgv_Alw_Ded_Heads.CurrentCell.ColumnIndex).HeaderText = "Value" Then
                TxtBox = CType(e.Control, TextBox)
                RemoveHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                AddHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                TxtBox.MaxLength = 6
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


#End Region

#Region "Button Events"


    Private Sub btn_Process_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Process.Click
        Try
            If ddl_IncrementType.SelectedValue = "" Then
                MessageBox.Show("Please select Increment Type", "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim Dt_Emp As New DataTable
            Dim Dt_Emp_raw As New DataTable

            ' Dt_EmpList's current view is copied, filtered to ticked rows and cut down to the
            ' employee_id column, which is feilds(1).
            Dt_Emp_raw = Dt_EmpList.DefaultView.ToTable

            Dim rec As Integer = 0
            Dim feilds As String() = Split("chk,employee_id", ",")
            Dt_Emp_raw.DefaultView.RowFilter = "chk=1"
            Dt_Emp = Dt_Emp_raw.DefaultView.ToTable(String.Empty, False, feilds(1))
            If Dt_Emp.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Counts heads whose Value is above zero; DBNull counts as 0, and Val turns "12.5"
            ' into 12.5 and non-numeric text into 0.
            For i = 0 To dgv_Alw_Ded_Heads.RowCount - 1
                If Val(IIf(IsDBNull(dgv_Alw_Ded_Heads.Rows(i).Cells("Value").Value) = True, 0, dgv_Alw_Ded_Heads.Rows(i).Cells("Value").Value)) > 0 Then rec = rec + 1
            Next

            If rec = 0 Then
                blnIncrement = False
                MessageBox.Show("Please enter some value for increment", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                ' With at least one head set, the flag is raised, Process stays disabled until the
                ' next head edit, and the allowance view is filled for the first selected employee
                ' only.
                blnIncrement = True
                btn_Process.Enabled = False
                Fill_Emp_Wise_Allowance(Dt_Emp.Rows(0)("employee_id").ToString)
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes head increments into the Incr_Amount column of Dt_Alw_Detail_Emp rows whose alw_id
    ''' matches the head id; with Process False it only binds that table to dgv_EmpWiseAlw without
    ''' changing it.
    ''' </summary>
    Private Function ProcessIncrementValue(ByVal Process As Boolean)
        Dim rec As Integer = 0
        If blnLoad Then Exit Function
        Try
            If Process = False Then
                dgv_EmpWiseAlw.DataSource = Dt_Alw_Detail_Emp
                Exit Function
            Else
                For i = 0 To dgv_Alw_Ded_Heads.RowCount - 1
                    If Val(IIf(IsDBNull(dgv_Alw_Ded_Heads.Rows(i).Cells("Value").Value) = True, 0, dgv_Alw_Ded_Heads.Rows(i).Cells("Value").Value)) > 0 Then
                        Dim row As DataRow
                        Dim row1 As DataRow
                        rec = rec + 1
                        Dim id As Integer = dgv_Alw_Ded_Heads.Rows(i).Cells("id").Value
                        Dim inc_val As Double = Val(dgv_Alw_Ded_Heads.Rows(i).Cells("value").Value)
                        Dim calc_type As String = CStr(dgv_Alw_Ded_Heads.Rows(i).Cells("Calculation_style").Value)
                        ' Percentage Base adds a share of the current amount: alw_amount 2000 with
                        ' value 10 gives 2000 + (2000 / 100) * 10 = 2200.
                        If ddl_IncrementType.SelectedValue = "Percentage Base" Then

                            ' The over-100 message only informs, with a single OK button, and the
                            ' increment is applied anyway, so 150 on 2000 gives 5000.
                            If inc_val > 100 Then
                                MessageBox.Show("Do you really want to make the percentage of " & dgv_Alw_Ded_Heads.Rows(i).Cells("name").Value & " greater than 100", "Warining", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If
                            For Each row In Dt_Alw_Detail_Emp.Rows
                                If row("alw_id") = id Then
                                    row("Incr_Amount") = row("alw_amount") + ((row("alw_amount") / 100) * inc_val)
                                End If
                            Next
                        ElseIf ddl_IncrementType.SelectedValue = "Fixed Amount" Then
                            For Each row1 In Dt_Alw_Detail_Emp.Rows
                                If row1("alw_id") = id Then
                                    row1("Incr_Amount") = inc_val + row1("alw_amount")
                                End If
                            Next
                        End If
                    End If
                Next
            End If
            ' rec counts heads with Value above zero, so the error appears only when none were
            ' set; otherwise Process is disabled and Fill_Emp_Wise_Allowance is called with 0.
            If rec = 0 Then
                blnIncrement = False
                MessageBox.Show("Please enter some value", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                blnIncrement = True
                btn_Process.Enabled = False
                Fill_Emp_Wise_Allowance(0)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Each change is snapped to the first day of its month, so 17 March becomes 1 March, and kept
    ''' in dt_Startval; the custom format shows only month and year.
    ''' </summary>
    Private Sub dtp_Appl_Month_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_Appl_Month.TextChanged
        Try
            dtp_Appl_Month.CustomFormat = "MMM/yyyy"
            Dim Start_Val As New DateTime(dtp_Appl_Month.Value.Year, dtp_Appl_Month.Value.Month, 1)
            Me.dt_Startval = Start_Val
            dtp_Appl_Month.Value = dt_Startval.Date
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The paid month is snapped to its first day the same way and kept in dt_Endval.
    ''' </summary>
    Private Sub dtp_Paid_Month_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_Paid_Month.TextChanged
        Try
            dtp_Paid_Month.CustomFormat = "MMM/yyyy"
            Dim End_Val As New DateTime(dtp_Paid_Month.Value.Year, dtp_Paid_Month.Value.Month, 1)
            dt_Endval = End_Val
            dtp_Paid_Month.Value = dt_Endval.Date
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when every check passes; each failure shows a message and returns False,
    ''' and an exception is shown and leaves the Boolean default, False.
    ''' </summary>
    Public Function CheckControl() As Boolean
        Try
            Dim Dt_Increment As DataTable
            If ddl_IncrementType.SelectedValue = "" Then
                MessageBox.Show("Please select Increment Type", "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' Equal months pass; only an applicable month later than the paid month is refused.
            If dtp_Appl_Month.Value.Date > dtp_Paid_Month.Value.Date Then
                MessageBox.Show("Paid Month should be greater than Applicable Month", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' An enabled Process button means heads were edited after the last processing run, so
            ' the stored increments would not match the grid.
            If btn_Process.Enabled = True Then
                MessageBox.Show("Please click the process button for increment to be processed", "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            Dim Dt_Emp As New DataTable
            Dim Dt_Emp_raw As New DataTable

            Dt_Emp_raw = Dt_EmpList.DefaultView.ToTable
            Dim selected_emp As String
            Dim feilds As String() = Split("chk,employee_id", ",")
            Dt_Emp_raw.DefaultView.RowFilter = "chk=1"
            Dt_Emp = Dt_Emp_raw.DefaultView.ToTable(String.Empty, False, feilds(1))
            If Dt_Emp.Rows.Count = 0 Then
                CheckControl = False
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Function
            End If
            ' The employee list goes to the procedure as XML of an emp_list table holding
            ' employee_id rows.
            Using selectedemp_Sw As New System.IO.StringWriter
                Dt_Emp.TableName = "emp_list"
                Dt_Emp.WriteXml(selectedemp_Sw)
                selected_emp = selectedemp_Sw.ToString()
            End Using

            Dim Paidmonth, appmonth As Date
            Paidmonth = New DateTime(dtp_Paid_Month.Value.Year, dtp_Paid_Month.Value.Month, 1)
            appmonth = New DateTime(dtp_Appl_Month.Value.Year, dtp_Appl_Month.Value.Month, 1)

            ' Asks SAL_INCR for existing increments of these employees between the applicable and
            ' paid months, both passed as first-of-month dates.
            Using Bcl As New BCLWorkforce.BCLCommonMaster(G_ConString, "SAL_INCR", strDbType, intGlobalUserID)
                Dt_Increment = Bcl.Execute_StoredProcedure(selected_emp, appmonth.Date, Paidmonth.Date, 0, strDbType, 0, "").Tables(0)
            End Using

            ' Result rows are split on Is_Paid. A paid row means salary was already computed on an
            ' increment, and an unpaid row means an increment already exists. Either one blocks
            ' saving, and the paid case is reported first.
            If Dt_Increment.Rows.Count > 0 Then
                Dim isPaid_blnIncrement_increment_case As DataTable = Dt_Increment.Copy()
                Dim SalaryProcessed_Inc_case As DataTable = Dt_Increment.Copy()
                isPaid_blnIncrement_increment_case.DefaultView.RowFilter = "Is_Paid = True"
                SalaryProcessed_Inc_case.DefaultView.RowFilter = "Is_Paid = False"
                Dim Processed_Case As DataTable = isPaid_blnIncrement_increment_case.DefaultView.ToTable()
                Dim Not_processed_Case As DataTable = SalaryProcessed_Inc_case.DefaultView.ToTable()
                If Processed_Case.Rows.Count > 0 Then
                    CheckControl = False
                    MessageBox.Show("Salary has been calculated on this increment", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Function

                End If

                If Not_processed_Case.Rows.Count > 0 Then
                    CheckControl = False
                    MessageBox.Show("Increment is already processed between this applicable and paid month for selected employees", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Function
                End If
            End If
            Return True

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Function


    ''' <summary>
    ''' Saving runs only after CheckControl passes and the user confirms, and the form closes only
    ''' when SaveIncrement returns True.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If Not CheckControl() Then Exit Sub
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                If SaveIncrement() = True Then
                    MessageBox.Show("Data Saved Successfully!!!!", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Close()
                Else
                    MessageBox.Show("Error occured while saving the data", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds two XML payloads, one for the ticked employees and one for the non-zero heads, joins
    ''' them with a semicolon and hands the string to SAL_INCR. The call's result, taken as a
    ''' Boolean, is returned, and an exception returns False.
    ''' </summary>
    Public Function SaveIncrement() As Boolean
        Try
            Dim Increment As Boolean
            Dim selected_emp As String
            Dim Incremented_Value, newdata As String
            Dim feilds As String()

            Dim Dt_Emp As DataTable
            Dim Dt_Emp_raw As New DataTable

            Dt_Emp_raw = Dt_EmpList.DefaultView.ToTable
            Dt_Emp = New DataTable
            feilds = Split("chk,employee_id", ",")
            Dt_Emp_raw.DefaultView.RowFilter = "chk=1"
            Dt_Emp = Dt_Emp_raw.DefaultView.ToTable(String.Empty, False, feilds(1))
            Dt_Emp.TableName = "emp_list"
            Using selectedemp_Sw As New System.IO.StringWriter
                Dt_Emp.WriteXml(selectedemp_Sw)
                selected_emp = selectedemp_Sw.ToString()
            End Using


            '******************* Incremented Value Function *************************
            Dim Dt_Increment As New DataTable
            Dt_Increment.Columns.Add("alw_id", GetType(Int32))
            Dt_Increment.Columns.Add("IncrmntAmount", GetType(Decimal))
            Dt_Increment.Columns.Add("calc_type", GetType(String))
            Dt_Increment.Columns.Add("Paid_mnth", GetType(DateTime))
            Dt_Increment.Columns.Add("Applicable_mnth", GetType(DateTime))
            Dt_Increment.Columns.Add("userid", GetType(Int32))
            Dim Dr_Increment As DataRow
            ' A fresh row is created for every head but added only when its Value is above zero,
            ' so incr_list holds only the heads being raised.
            For i = 0 To dgv_Alw_Ded_Heads.RowCount - 1
                Dr_Increment = Dt_Increment.NewRow
                If Val(IIf(IsDBNull(dgv_Alw_Ded_Heads.Rows(i).Cells("Value").Value) = True, 0, dgv_Alw_Ded_Heads.Rows(i).Cells("Value").Value)) > 0 Then
                    Dr_Increment("alw_id") = dgv_Alw_Ded_Heads.Rows(i).Cells("id").Value
                    Dr_Increment("IncrmntAmount") = Val(dgv_Alw_Ded_Heads.Rows(i).Cells("value").Value)
                    ' calc_type is written as Amount for Fixed Amount and as Percent for any other
                    ' type, including Percentage Base.
                    Dr_Increment("calc_type") = IIf(ddl_IncrementType.SelectedValue = "Fixed Amount", "Amount", "Percent")
                    ' Both months are stored as first-of-month dates, matching the dates
                    ' CheckControl queries with.
                    Dr_Increment("Paid_mnth") = New DateTime(dtp_Paid_Month.Value.Year, dtp_Paid_Month.Value.Month, 1)
                    Dr_Increment("Applicable_mnth") = New DateTime(dtp_Appl_Month.Value.Year, dtp_Appl_Month.Value.Month, 1)
                    Dr_Increment("userid") = intGlobalUserID
                    Dt_Increment.Rows.Add(Dr_Increment)
                End If
            Next
            Dt_Increment.TableName = "incr_list"
            Using selectedIncr_Sw As New StringWriter
                Dt_Increment.WriteXml(selectedIncr_Sw)
                Incremented_Value = selectedIncr_Sw.ToString()
            End Using

            newdata = ""
            ' The payload is the emp_list XML, then a semicolon, then the incr_list XML, so the
            ' procedure can split the two parts on that separator.
            newdata = selected_emp & ";" & Incremented_Value

            Using Bcl As New BCLWorkforce.BCLCommonMaster(G_ConString, "SAL_INCR", strDbType, intGlobalUserID)
                ' The paid-month date is passed in both date positions here; the applicable month
                ' travels per row inside incr_list.
                Increment = Bcl.Execute_StoredProcedure(dtp_Paid_Month.Value.Date, dtp_Paid_Month.Value.Date, newdata, strDbType)
            End Using
            If Increment Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

#End Region

End Class
