' Lets a user view, edit or delete per-employee ex-gratia amounts for one salary month, shown in a
' grid filled from the FINDEMP_GRATIA stored procedure. The constructor stores the mode, month and
' database type, and Load fills the grid and locks it for VIEW or DELETE. Amounts change through
' typed cells or the Apply-to-all box, and a prefix search filters the same table the grid is
' bound to. Save and Delete both remove the existing alw_id 1012 rows for each shown employee and
' month from emp_allowance_master and emp_allowance_tra, and Save then bulk-inserts the grid rows
' into both tables. The intRow field is shared so the Exit handler can tell whether Save's
' validation passed.
Imports System.Runtime.InteropServices
Imports CustomGridView.CustomGridView
Imports BCLWorkforce

Public Class frmExGratiaProcess
#Region " DEFINING CONTROL TO MOVE THE FORM "

    ''' <summary>
    ''' SendMessage and ReleaseCapture let the header panel drag the form: a mouse press there is
    ''' handed to Windows as a press on the title bar.
    ''' </summary>
    <DllImport("user32.dll")> Public Shared Function SendMessage(ByVal hWnd As IntPtr,
        ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    <DllImport("user32.dll")> Public Shared Function ReleaseCapture() As Boolean
    End Function
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION as wParam tells the window that the left button went down
    ''' on its caption area, which starts a move.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

#End Region

    ''' <summary>
    ''' Table bound to the grid, rebuilt from the stored procedure on load and read back from the
    ''' grid's data source on save; its AcceptChanges points mark what Cancel's RejectChanges
    ''' returns to.
    ''' </summary>
    Dim Dt_ExGratia As New DataTable '''' Attendence information passed by Attendance form
    Dim Dt_Device, Dt_DayStatus As New DataTable
    Dim DT_LEAVE_OD As New DataTable
    Dim DTPBox As DateTimePicker
    Dim Arr_DayStatus As New ArrayList
    Dim ArrWorkDay As New ArrayList ''array to store selected work day while processing 13-05-09
    ''' <summary>
    ''' strFieldNm holds the name of the grid column last entered, and it is the column the search
    ''' box filters on.
    ''' </summary>
    Dim strSql, strCallType, strFormType, strFieldNm As String  '''' field name to be searched
    Dim blnLoad, blnNew, blnEdit, blnView, blnDelete, blnChanged As Boolean
    ''' <summary>
    ''' Both ends are set to the selected month before the grid fills; Save and Delete later
    ''' overwrite dt_Startval with each row's month_date.
    ''' </summary>
    Dim dt_Startval, dt_Endval As DateTime '''' fromDate=> selectedDate, todate=>Next date.
    Dim strEmployee_Id As String
    Dim intDev_id, intReportType As Integer
    Dim strEmp_Id As String
    Dim vLastInDt As Date
    Dim vLastOutDt As Date
    ''' <summary>
    ''' Left by Save's validation loop at the first failing row, or at the row count when every row
    ''' passes or the grid has no rows.
    ''' </summary>
    Dim intRow, intColumn As Integer
    Dim strDev_Code, strDatabaseType As String

    ''CREATE TABLE PARAMETERS
    Dim strTableName, strSqlCreate As String
    Dim TxtBox As TextBox
    Dim df As New MyProgress

    Private Sub frmExGratiaProcess_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' blnLoad stays True until setup ends, so CellEnter and EditingControlShowing ignore
            ' the events raised while the grid is being bound.
            blnLoad = True
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            ''''assign dates from calendar control to transaction variables
            dt_Startval = dt_Endval

            '''Added to Display selected month as header 29-06-10 
            lbl_SelectedDate.Text = "Salary Month : " & dt_Endval.ToString("MMM/yyyy")

            ''''''' added code to fetch data from grid
            Fill_EmpGratia_Grid()
            ' The mode test ignores case; any mode other than VIEW or DELETE, such as ADD or EDIT,
            ' leaves the grid editable, while both locked modes disable Save, Apply and the bulk
            ' amount box.
            If strCallType.ToUpper = "VIEW" Then
                blnView = True
                dgv_ExGratia.ReadOnly = True
                btn_Save.Enabled = False
                btn_Apply.Enabled = False
                txt_AddAmount.Enabled = False
            ElseIf strCallType.ToUpper = "DELETE" Then
                blnDelete = True
                dgv_ExGratia.ReadOnly = True
                btn_Save.Enabled = False
                btn_Apply.Enabled = False
                txt_AddAmount.Enabled = False
                btn_Delete.Visible = True
                btn_Delete.Location = New Point(491, 1)
            Else
                blnEdit = True
            End If
            blnLoad = False

            ' Paint draws the blue border and Resize invalidates the form so the border is redrawn
            ' at the new size; both are attached only after the grid is filled.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Calls FINDEMP_GRATIA with the employee selection, the one-date range, report type and
    ''' database type, and binds a copy of its Attendance_info table to the grid.
    ''' </summary>
    Private Sub Fill_EmpGratia_Grid()
        Try
            Dim dtToDateEmp As New DataTable
            ''''Added code to fetch employee emp_gratia_amoun 29-01-11
            Using BCL As New BCLCommonMaster(G_ConString,
                                            "FINDEMP_GRATIA",
                                            strDatabaseType, 1)
                dtToDateEmp = (BCL.Execute_StoredProcedure(
                                            strEmp_Id, dt_Startval,
                                            dt_Endval,
                                            intReportType,
                                            strDatabaseType,
                                            0, "")
                               ).Tables("Attendance_info")
            End Using

            ' ToTable on the default view gives a separate table, so Dt_ExGratia is not the table
            ' object the stored procedure returned.
            Dt_ExGratia = dtToDateEmp.DefaultView.ToTable

            ' Clearing the data source first makes the grid rebind from scratch before the columns
            ' are configured by name through CreateTextBox.
            dgv_ExGratia.DataSource = Nothing
            dgv_ExGratia.DataSource = Dt_ExGratia
            dgv_ExGratia.CreateTextBox("Employee Code", "Employee Code", 150, True, True)
            dgv_ExGratia.CreateTextBox("Card No", "Card No", 140, True, True)
            dgv_ExGratia.CreateTextBox("Employee Name", "Employee Name", 258, True, True)
            dgv_ExGratia.CreateTextBox("alw_amount", "Amount", 100, True, True)
            dgv_ExGratia.CreateTextBox("month_date", "month_date", 0, False, False)
            dgv_ExGratia.CreateTextBox("employee_id", "employee_id", 0, False, False)
            dgv_ExGratia.CreateTextBox("alw_id", "alw_id", 0, True, False)
            dgv_ExGratia.CreateTextBox("alw_name", "Allowance_Name", 200, True, False)
            dgv_ExGratia.CreateTextBox("alw_nature", "Allowance_Nature", 200, True, False)
            dgv_ExGratia.CreateTextBox("calc_type", "Calculation_type", 200, True, False)
            dgv_ExGratia.CreateTextBox("alw_value", "alw_value", 0, True, False)
            dgv_ExGratia.CreateTextBox("calc_date", "calc_date", 0, True, False)
            dgv_ExGratia.CreateTextBox("userid", "userid", 0, True, False)
            dgv_ExGratia.CreateTextBox("row_num", "row_num", 0, True, False)

            dgv_ExGratia.MultiSelect = False
            dgv_ExGratia.AllowUserToResizeRows = False
            dgv_ExGratia.Columns("alw_amount").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' alw_amount is the one column made writable here, and it takes up the remaining
            ' width.
            dgv_ExGratia.Columns("alw_amount").ReadOnly = False
            ''to remove sorting option from column 
            For Each dgvCol As DataGridViewColumn In dgv_ExGratia.Columns
                ' Sorting is turned off on each column, so the row order stays as the stored
                ' procedure returned it.
                dgvCol.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            ' Marks the loaded amounts as original, so a later RejectChanges from Cancel returns
            ' to them.
            Dt_ExGratia.AcceptChanges()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only stores state for Load; the grid is not filled until the form loads. The employee
    ''' selection passed to the stored procedure is read from strstaticTable.
    ''' </summary>
    Public Sub New(ByVal strCallMode As String,
                                 ByVal dt_SelecteDate As DateTime,
                                 ByVal strBuild_Emp_id As System.Text.StringBuilder,
                                 Optional ByVal intRep_Type As Integer = 0, Optional ByVal strFrmType As String = "PUNCH_CORRECTION", Optional ByVal strDbtype As String = "SQL")
        MyBase.New()

        ''''''Create Constructor to set MODE as 'ADD, EDIT,VIEW,DELETE'
        strCallType = strCallMode
        ' The selected date is the salary month; Load copies it into dt_Startval as well.
        dt_Endval = dt_SelecteDate
        strEmp_Id = strstaticTable
        intReportType = intRep_Type
        strFormType = strFrmType
        strDatabaseType = strDbtype

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Three cases: while the button reads Cancel it rolls back grid edits, with unsaved changes it
    ''' offers to save, and otherwise it asks before closing.
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        If btn_Exit.Text.Trim.ToUpper = "&CANCEL" Then
            If MessageBox.Show("Are you sure to Cancel ?", "Please Confirm to Cancel.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' RejectChanges reverts the table to its last AcceptChanges, which Fill and each
                ' non-empty search also set, so only edits made since then are undone.
                Dt_ExGratia.RejectChanges()
                btn_Exit.Text = "E&xit"
            End If
        ElseIf blnChanged = True Then
            If MessageBox.Show("Configuration have changed, Do you want to save ", "Select No to Discard", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                btn_Save_Click(sender, e)
                ' A row whose amount fails the save's check stops its loop short of the row
                ' count, so the form stays open with the edits.
                If intRow = dgv_ExGratia.RowCount Then Me.Close()
            Else
                Me.Close()
            End If
        ElseIf MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Close), GetCaption(Caption.Close), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub
    '' ===================================================
    ''' <summary>
    ''' Saving modificated changes into emp_gratia_amount table 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param> ''=====================================
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        ' Every grid row is validated before anything is written; the first blank or zero amount
        ' stops the save with a message and leaves intRow at that row.
        Try

            For intRow = 0 To dgv_ExGratia.RowCount - 1
                ' The DBNull test comes first so the zero comparison only ever sees a real value.
                If IsDBNull(dgv_ExGratia.Item("alw_amount", intRow).Value) Then
                    MessageBox.Show("Selected employee's amount should not be blank", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                ElseIf dgv_ExGratia.Item("alw_amount", intRow).Value = 0 Then
                    MessageBox.Show("Selected employee's amount should be greater than zero", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            Next

            ' Once confirmed, the save replaces rather than updates: existing rows are deleted,
            ' then the grid's rows are inserted again.
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                ''''''Modified to delete previous records before insertion due to allow ex-gratia recalculation 
                '''''''starts here on 03012012
                ''''''added 01-03-12 to update Dt_ExGratia datasource through grid through userid

                Dim intEmp_id As Integer
                Dim intIndex As Integer
                ' For each shown row, one batch deletes that employee's alw_id 1012 rows for the
                ' row's month_date from both tables, so recalculating a month leaves no
                ' duplicates; the date is written into the SQL text as MM/dd/yyyy HH:mm, and a
                ' failing delete shows its message while the loop goes on.
                For intIndex = 0 To dgv_ExGratia.RowCount - 1
                    intEmp_id = dgv_ExGratia.Item("employee_id", intIndex).Value
                    dt_Startval = dgv_ExGratia.Item("month_date", intIndex).Value
                    strSql = "delete from emp_allowance_master where employee_id =" & intEmp_id.ToString & " and alw_id=1012 and month_date='" & dt_Startval.ToString("MM/dd/yyyy HH:mm") & "'"
                    strSql = strSql & " delete from emp_allowance_tra where employee_id =" & intEmp_id.ToString & " and alw_id=1012 and month_date='" & dt_Startval.ToString("MM/dd/yyyy HH:mm") & "'"
                    Using DbComm As New BCLWorkforce.BCLCreateDatabase(G_ConString, strDatabaseType)
                        Try
                            DbComm.ExecuteQry(strSql, strDatabaseType)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message.ToString)
                        End Try
                    End Using
                Next

                Dim dt_grid As DataTable
                dt_grid = Nothing

                ' Reads the table back from the grid, which after a search is still Dt_ExGratia
                ' under its filter.
                Dt_ExGratia = CType(dgv_ExGratia.DataSource, DataTable)
                ' The copy takes the rows of the search filter, the rows deleted above.
                Dt_ExGratia.AcceptChanges()
                dt_grid = Dt_ExGratia.DefaultView.ToTable
                ' Employee code, card number, name and row_num are dropped, and the remaining
                ' columns are what BulkRecordInsert receives.
                dt_grid.Columns.Remove("Employee Name")
                dt_grid.Columns.Remove("Employee Code")
                dt_grid.Columns.Remove("Card No")
                dt_grid.Columns.Remove("row_num")
                ' alw_value takes the edited amount, so both columns carry the same figure in the
                ' inserted rows.
                For Each dr As DataRow In dt_grid.Rows
                    dr("alw_value") = dr("alw_amount")
                Next
                dt_grid.AcceptChanges()
                ''''''''''''''''''''''''''''ends here 03012012
                Using BCL As New BCLDevice(G_ConString, 0, strDatabaseType)
                    ' The same table goes to emp_allowance_master and to emp_allowance_tra, each
                    ' time with "SQL" as the type argument.
                    Dim intResult As Integer = BCL.BulkRecordInsert(dt_grid, "emp_allowance_master", "SQL")
                    Dim intResultTra As Integer = BCL.BulkRecordInsert(dt_grid, "emp_allowance_tra", "SQL")
                    ' Either insert reporting rows counts as success and closes the form; the
                    ' message shows the master table's count.
                    If intResult > 0 Or intResultTra > 0 Then
                        MessageBox.Show("Total " & Convert.ToUInt64(intResult) & " Employee Ex-Gratia Inserted", "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    Else
                        MessageBox.Show("Insert Employee Attendance Failed", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End Using
            End If
        Catch ex As Exception
            ' The progress object is disposed before the error text is shown.
            df.Dispose()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a one-pixel blue frame just inside the form's edges; width and height minus one keep
    ''' the right and bottom lines within the client area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim ctrl As Control = CType(sender, Control)
        If ctrl.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Overload with an event-handler signature so it can be attached to Resize; it calls the base
    ''' Invalidate on the whole form.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()

    End Sub

    ''' <summary>
    ''' ReleaseCapture frees the mouse from the panel, then the caption hit-test message lets
    ''' Windows move the form while the button is held.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub


    ''' <summary>
    ''' Runs when a cell goes into edit mode; outside load, editing a column at position 3 or 9
    ''' enables Save and marks the form changed.
    ''' </summary>
    Private Sub dgv_ExGratia_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv_ExGratia.EditingControlShowing
        Try
            If blnLoad Then Exit Sub
            Dim sqlStr As String = Nothing
            If dgv_ExGratia.CurrentCell.ColumnIndex = 3 Or dgv_ExGratia.CurrentCell.ColumnIndex = 9 Then
                btn_Save.Enabled = True
                blnChanged = True
                TxtBox = CType(e.Control, TextBox)
                ' The grid can reuse its editing TextBox across cells, so the handler is removed
                ' before it is added to keep a single KeyPress subscription.
                RemoveHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                AddHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                ' MaxLength 8 caps a typed amount at eight digits, so 99999999 is the largest
                ' value that can be keyed in.
                TxtBox.MaxLength = 8
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Lets through only digits and control keys such as Backspace, so no decimal point or minus
    ''' sign can be typed into an amount cell.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Char.IsNumber(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Writes the bulk amount into alw_amount on every row the grid shows; rows hidden by a search
    ''' filter keep their values.
    ''' </summary>
    Private Sub btn_Apply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Apply.Click
        Try
            ''''''''''''''''''''''Check text box is empty or not
            If txt_AddAmount.Text.Length = 0 Then
                MessageBox.Show("Please enter ex-gratia amount", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            If MessageBox.Show("Are You Sure To Apply For All Employee....?", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

                ' A local intRow, so the field the Exit handler checks after a save is not touched
                ' here.
                Dim intRow As Integer
                btn_Save.Enabled = True
                For intRow = 0 To dgv_ExGratia.RowCount - 1
                    dgv_ExGratia.Item("alw_amount", intRow).Value = txt_AddAmount.Text
                Next
                dgv_ExGratia.RefreshEdit()
                dgv_ExGratia.Refresh()
                ' Clearing the box and setting blnChanged makes Exit offer to save before closing.
                txt_AddAmount.Clear()
                blnChanged = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Save is disabled while the bulk amount box has focus; Apply or editing an amount cell turns
    ''' it back on.
    ''' </summary>
    Private Sub txt_AddAmount_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_AddAmount.Enter
        btn_Save.Enabled = False
    End Sub

    Private Sub txt_SearchEmployee_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchEmployee.TextChanged
        Try
            ' No filtering while the grid has rows and the current cell is in column 9.
            ' Dt_ExGratia is passed as both the table and the copy, so either branch of
            ' Search_TextChanged acts on the same table.
            If dgv_ExGratia.RowCount > 0 AndAlso dgv_ExGratia.CurrentCell.ColumnIndex = 9 Then
                Exit Sub
            End If
            Search_TextChanged(Dt_ExGratia, dgv_ExGratia, strFieldNm, txt_SearchEmployee, Dt_ExGratia)

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_ExGratia_CellEnter(ByVal sender As System.Object,
                                     ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ExGratia.CellEnter
        Try
            ' The entered column becomes the search column and its header text labels the search
            ' box; during load or in column 9 the search keeps its previous column.
            If blnLoad = True Or dgv_ExGratia.CurrentCell.ColumnIndex = 9 Then Exit Sub
            strFieldNm = dgv_ExGratia.Columns(e.ColumnIndex).Name
            Lbl_SearchEmployee.Text = "Search " & dgv_ExGratia.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_ClearEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearEmp.Click
        ' Clearing the text raises TextChanged, which removes the filter.
        txt_SearchEmployee.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Filters by prefix on strFieldNm: the field is converted to a string and matched with LIKE
    ''' against the typed text, single quotes turned into spaces and passed through EscapeLikeText,
    ''' followed by %, so only the start of the value has to match.
    ''' </summary>
    Public Sub Search_TextChanged(ByVal Dt_Datatable As DataTable,
                             ByVal dgv_GridName As DataGridView, ByVal strFieldNm As String,
                             ByVal txt_Search As TextBox, Optional ByVal Dt_DatatableCopy As DataTable = Nothing)

        Dim Dt_DataTable_Temp As DataTable
        Dim intCol As Integer
        Try
            Dt_DataTable_Temp = New DataTable()
            intCol = 1
            If dgv_GridName.RowCount - 1 < 0 Then
                intCol = intCol
            ElseIf dgv_GridName.RowCount - 1 = 0 Then
                intCol = dgv_GridName.CurrentCell.ColumnIndex
            Else
                intCol = dgv_GridName.CurrentCell.ColumnIndex
            End If

            If txt_Search.Text.Trim.Length > 0 Then
                Dt_Datatable.DefaultView.RowFilter = " Convert(" & "[" & strFieldNm & "]" & ",'System.String') Like '" & EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  "
                ' The grid shows the table itself through this filter, so amounts edited in the
                ' filtered rows stay in it when the search changes or is cleared.
                Dt_DataTable_Temp = Dt_Datatable
                ' AcceptChanges commits pending edits, which also moves the point that Cancel's
                ' RejectChanges returns to.
                Dt_DataTable_Temp.AcceptChanges()
            Else
                ' An empty search clears the filter, so the full table shows again.
                Dt_DatatableCopy.DefaultView.RowFilter = ""
                Dt_DataTable_Temp = Dt_DatatableCopy
            End If

            ' Rebinding to the table and refreshing makes the grid show the new filter at once.
            dgv_GridName.DataSource = Dt_DataTable_Temp
            dgv_GridName.RefreshEdit()
            dgv_GridName.Refresh()
            If dgv_GridName.RowCount - 1 < 0 Then
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_ExGratia_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles dgv_ExGratia.KeyPress
        Try
            ' A space typed while the search box is empty is ignored; any other key pressed on the
            ' grid goes to Data_Grid_KeyPress along with the search box.
            If txt_SearchEmployee.Text.Length = 0 And e.KeyChar = Chr(32) Then
                Exit Sub
            End If
            Data_Grid_KeyPress(txt_SearchEmployee, e.KeyChar)

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, removes the alw_id 1012 rows for each shown employee and that row's
    ''' month_date from both tables, then reports success and closes; each row uses its own command
    ''' object and shows its own error if its delete fails.
    ''' </summary>
    Private Sub btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Delete.Click
        Try
            Dim intEmp_id As Integer
            Dim intIndex As Integer
            If MessageBox.Show("Are you sure to delete selected employee ex-gratia ", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            For intIndex = 0 To dgv_ExGratia.RowCount - 1
                intEmp_id = dgv_ExGratia.Item("employee_id", intIndex).Value
                dt_Startval = dgv_ExGratia.Item("month_date", intIndex).Value
                strSql = "delete from emp_allowance_master where employee_id =" & intEmp_id.ToString & " and alw_id=1012 and month_date='" & dt_Startval.ToString("MM/dd/yyyy HH:mm") & "'"
                strSql = strSql & " delete from emp_allowance_tra where employee_id =" & intEmp_id.ToString & " and alw_id=1012 and month_date='" & dt_Startval.ToString("MM/dd/yyyy HH:mm") & "'"
                Using DbComm As New BCLWorkforce.BCLCreateDatabase(G_ConString, strDatabaseType)
                    Try
                        DbComm.ExecuteQry(strSql, strDatabaseType)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message.ToString)
                    End Try
                End Using
            Next
            MessageBox.Show("Employee Ex-Gratia Deleted successfully....", "Delete", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

End Class
