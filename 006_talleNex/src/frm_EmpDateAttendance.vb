' Shows employees against each day of a date range in a grid, lets the user change day statuses,
' and saves them back. Load calls Fill_Punch_Grid, which runs EMP_DATE_WISE_PA, builds a combo
' column per day and keeps the loaded rows in Dt_Temp1. CellEnter and CellEndEdit compare each
' edit with that copy and reject changes to or from leave and on-duty codes, which the right-click
' menu sends to frmLevEntry instead. Save recreates the staging table tmpEmpDatePunch with one int
' column per day, bulk-inserts the grid into it, then runs EMP_DATE_ATT_PA_ADD. blnLoad keeps the
' grid handlers idle while the grid is being built.
Imports CustomGridView
Imports BCLWorkforce
Imports System.Text


Public Class frm_EmpDateAttendance
    Dim strSql As String
    Dim strCallType As String
    Dim strFormType As String
    Dim strEmp_Id As String
    Private strDatabaseType As String
    ''' <summary>
    ''' blnLoad is True from construction until Load has filled the grid, so cell events raised by
    ''' data binding are ignored.
    ''' </summary>
    Private blnLoad, blnNew, blnEdit, blnView As Boolean
    ''' <summary>
    ''' dt_Selected is the date of the day cell last entered; the leave and on-duty menu handlers
    ''' pass it to frmLevEntry.
    ''' </summary>
    Private dt_Startval, dt_Endval, dt_Selected As Date
    Private intRow, intCol As Integer
    Private intIndex As Integer
    Private Arr As New ArrayList
    Private ArrDay_Status As New ArrayList
    ''' <summary>
    ''' Dt_Attendance is bound to the grid and holds the edits; Dt_Temp1 is a copy taken right after
    ''' loading and is not changed by edits.
    ''' </summary>
    Private Dt_Attendance, Dt_Temp1 As New DataTable
    Private df As New MyProgress
    Private strTableName, strSqlCreate As String
    ''' <summary>
    ''' Status code the current cell had when loaded, set in CellEnter and used by CellEndEdit to
    ''' decide whether to revert.
    ''' </summary>
    Private work_id_Last As Integer

    ''' <summary>
    ''' strEmp_Id, the first argument of EMP_DATE_WISE_PA, is taken from strstaticTable; the first
    ''' letter of strDbType is later passed to CreateCombo.
    ''' </summary>
    Public Sub New(ByVal strCallMode As String, ByVal dt_start As Date, ByVal dt_end As Date, ByVal strBuild_Emp_id As System.Text.StringBuilder, Optional ByVal intPunch_Status As Integer = 0, Optional ByVal StrFrmType As String = "PUNCH_CORRECTION", Optional ByVal strDbType As String = "SQL")
        blnLoad = True
        strCallType = strCallMode
        dt_Startval = dt_start
        dt_Endval = dt_end
        strEmp_Id = strstaticTable
        strFormType = StrFrmType
        strDatabaseType = strDbType
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat a mouse press as a press on the
    ''' title bar, which starts moving the window.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    <System.Runtime.InteropServices.DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    <System.Runtime.InteropServices.DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function




    ''' <summary>
    ''' Only the form itself gets the border; the size is reduced by one because DrawRectangle
    ''' includes the right and bottom edges.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim c As Control = CType(sender, System.Windows.Forms.Control)
        If c.Name = Name Then
            '~~> Draw a border 1 pixel smaller than the full size to avoid clipping.
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Width - 1, Height - 1))
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Attached to Resize in Load, so each size change repaints the whole form.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '~~> Invalidate this region. Else you get ghost borders
        MyBase.Invalidate()
    End Sub

    Private Sub frm_EmpDateAttendance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            blnLoad = True

            Apply_theme(Me)

            ' The mode check ignores case; any mode other than VIEW opens the grid for editing.
            If strCallType.ToUpper = "VIEW" Then
                blnView = True
                Fill_Punch_Grid()
                dgv_Attendance.ReadOnly = True
                ContextMenuStripLeave.Enabled = False
                btn_Save.Enabled = False
            Else
                blnEdit = True
                Fill_Punch_Grid()
                btn_Save.Enabled = True
            End If


            ' Cleared only after Fill_Punch_Grid, so the CellEnter raised while binding does not
            ' read Dt_Temp1 before it exists.
            blnLoad = False
            ' The handlers are attached at the end of Load, so the border is painted only once the
            ' form has loaded.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click


        Try
            Dim strHead As String = ""
            Dim Dt_GridTemp1 As New DataTable
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                ' Works on a copy so the bound table keeps its display columns. Removing the three
                ' columns leaves Emp_id, Card_Number and the day columns, in the same order as the
                ' staging table.
                Dt_GridTemp1 = Dt_Attendance.DefaultView.ToTable()

                Dt_GridTemp1.Columns.Remove("employee_code")
                Dt_GridTemp1.Columns.Remove("emp_name")
                Dt_GridTemp1.Columns.Remove("leave_group_id")
                Dt_GridTemp1.AcceptChanges()

                Using dev_ As New BCLDevice(G_ConString, 0, strDatabaseType)

                    Dim intday As Integer

                    ' Columns from index 5 on are days, because Fill_Punch_Grid expects five fixed
                    ' columns first. Example: a range from the 30th to the 2nd gives "[30]
                    ' int,[31] int,[1] int,[2] int,".
                    For i As Integer = 5 To Dt_Attendance.Columns.Count - 1
                        intday = CType(Dt_Attendance.Columns(i).ColumnName.ToString, Integer)
                        strHead = strHead & "[" & intday & "]" & " int" & ","
                    Next

                    ' Drops the trailing comma. With no day columns strHead is empty and Substring
                    ' throws, which the catch reports.
                    Dim strHeads As String = strHead.Substring(0, strHead.Length - 1)

                    ' The table is dropped and recreated on each save because its day columns
                    ' change with the range.
                    Dim strSqlCreate As String = "if exists (select * from INFORMATION_SCHEMA.TABLES where TABLE_NAME = 'tmpEmpDatePunch') drop table tmpEmpDatePunch;" &
                        "CREATE TABLE [dbo].[tmpEmpDatePunch](" &
                                     " [Emp_id] [int] NOT NULL," &
                                     "[Card_Number] [nvarchar](50)," & strHeads & " ) "

                    ' The create script must run before the bulk insert, since the insert needs
                    ' the new day columns.
                    dev_.DeleteBackup(strSqlCreate, strDatabaseType)
                    dev_.BulkRecordInsert(Dt_GridTemp1, "tmpEmpDatePunch", strDatabaseType)
                End Using

                Using Dal As New BCLCommonMaster(G_ConString, "EMP_DATE_ATT_PA_ADD", strDatabaseType, 1)
                    ' The procedure receives the staging table name as its first argument and the
                    ' same date range that was loaded.
                    Dt_Attendance = Dal.Execute_StoredProcedure("tmpEmpDatePunch", dt_Startval, dt_Endval, 0, strDatabaseType, 0, "").Tables("Attendance_info")
                End Using
                MessageBox.Show("Punch Updated For Selected Employee...!", "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            End If
            ' Also runs when the user answers No.
            btn_Exit.Text = "E&xit"
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub Fill_Punch_Grid()
        Try

            Dim Dt_GridTemp As New DataTable

            Using Dal As New BCLCommonMaster(G_ConString, "EMP_DATE_WISE_PA", strDatabaseType, 1)
                Dt_GridTemp = Dal.Execute_StoredProcedure(strEmp_Id, dt_Startval, dt_Endval, 0, strDatabaseType, 0, "").Tables("Attendance_info")
            End Using

            ' ToTable copies the procedure's rows into a separate table that the grid and the save
            ' work on.
            Dt_Attendance = Dt_GridTemp.DefaultView.ToTable()
            ' Clearing DataSource first makes the grid drop the columns of any earlier binding
            ' before the new table is bound.
            dgv_Attendance.DataSource = Nothing
            dgv_Attendance.DataSource = Dt_Attendance

            Dim intDay As Integer

            ' Emp_id and leave_group_id get no header text; the menu handlers read them from the
            ' current row.
            dgv_Attendance.CreateTextBox("Emp_id", "", 0, True, False)
            dgv_Attendance.CreateTextBox("employee_code", "Emp Code", 70, True, True)
            dgv_Attendance.CreateTextBox("Card_Number", "Card No", 70, True, True)
            dgv_Attendance.CreateTextBox("emp_name", "Name", 110, True, True)
            dgv_Attendance.CreateTextBox("leave_group_id", "", 90, True, False)


            ' Each day column name must parse as an integer; if it does not, CType throws and the
            ' catch shows the message.
            For i As Integer = 5 To Dt_Attendance.Columns.Count - 1
                intDay = CType(Dt_Attendance.Columns(i).ColumnName.ToString, Integer)
                ' Each day becomes a combo listing emp_common_master rows tagged DAYSTATUS or
                ' LEAVETYPE, showing disp_name and storing id.
                dgv_Attendance.CreateCombo(intDay, intDay, "emp_common_master", "disp_name", "id", G_ConString, "  where (tag_type='DAYSTATUS' or tag_type='LEAVETYPE') ", 62, False, True, strDatabaseType.Substring(0, 1))
            Next


            dgv_Attendance.MultiSelect = False
            dgv_Attendance.AllowUserToResizeRows = False
            dgv_Attendance.AllowUserToResizeColumns = True

            ' Sorting stays off because CellEnter finds a row's loaded value in Dt_Temp1 by grid
            ' row index; a sorted grid would point at the wrong row.
            For Each col As DataGridViewColumn In dgv_Attendance.Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            ' Frozen columns keep the employee identity visible while scrolling across the days.
            dgv_Attendance.Columns("Emp_id").Frozen = True
            dgv_Attendance.Columns("employee_code").Frozen = True
            dgv_Attendance.Columns("Card_Number").Frozen = True
            dgv_Attendance.Columns("emp_name").Frozen = True

            If blnView = True Then
                For Each col As DataGridViewColumn In dgv_Attendance.Columns
                    col.ReadOnly = True
                Next
            Else
                dgv_Attendance.Columns("Emp_id").ReadOnly = True
                dgv_Attendance.Columns("employee_code").ReadOnly = True
                dgv_Attendance.Columns("Card_Number").ReadOnly = True
                dgv_Attendance.Columns("emp_name").ReadOnly = True

            End If


            ' AcceptChanges runs before the copy so Dt_Temp1 holds the loaded values as its
            ' baseline.
            Dt_Attendance.AcceptChanges()

            Dt_Temp1 = Dt_Attendance.Copy()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' On a day column, keeps the status as loaded (Dt_Temp1), which CellEndEdit compares an edit
    ''' with, and the date of the column, which the leave and on-duty menus assign. Each day column
    ''' is named by the day of the month of a date from dt_Startval to dt_Endval.
    ''' </summary>
    Private Sub dgv_Attendance_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Attendance.CellEnter
        Try
            ' Skips the five fixed columns and the header row.
            If blnLoad = True Or e.ColumnIndex < 5 Or e.RowIndex < 0 Then Exit Sub
            dt_Selected = dt_Startval
            ' Steps from the start date until its day of month matches the column name, stopping
            ' at dt_Endval. Example: range 28 Jan to 3 Feb, column "2" walks 28, 29, 30, 31, 1, 2
            ' and gives 2 Feb. A name that never matches leaves dt_Endval.
            Do While dt_Selected.Day <> CInt(dgv_Attendance.Columns(e.ColumnIndex).Name) And dt_Selected < dt_Endval
                dt_Selected = dt_Selected.AddDays(1)
            Loop
            ' Val turns an empty cell into 0, so a blank loaded status counts as code 0.
            work_id_Last = CInt(Val(Dt_Temp1.Rows(e.RowIndex)(dgv_Attendance.Columns(e.ColumnIndex).Name).ToString))
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Attendance_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Attendance.CellEndEdit

        Try
            If blnLoad = True Then Exit Sub

            Dim value As Integer

            value = CType(dgv_Attendance.Item(e.ColumnIndex, e.RowIndex).Value, Integer)


            If e.ColumnIndex > 4 Then
                ' Codes below 1000, and 1006, count as leave or on-duty. Example: a cell loaded as
                ' 1006 and changed to 1001 hits this branch and is put back to 1006.
                If (work_id_Last <> value) And (work_id_Last < 1000 Or work_id_Last = 1006) Then
                    MessageBox.Show("Leave/OD can't be change here..." & vbCr & "Please go through their respective menu...", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    dgv_Attendance.Item(e.ColumnIndex, e.RowIndex).Value = work_id_Last
                    Exit Sub
                ElseIf (work_id_Last <> value) And (value < 1000 Or value = 1006) Then
                    MessageBox.Show("Leave/OD can only be assign through their respective menu...", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    dgv_Attendance.Item(e.ColumnIndex, e.RowIndex).Value = work_id_Last
                End If
            End If


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub dgv_Attendance_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_Attendance.CellMouseUp

        Try
            ' Reacts only to a right click on a day cell.
            If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex > -1 And e.ColumnIndex > 4 Then
                dgv_Attendance.SelectionMode = DataGridViewSelectionMode.CellSelect
                intIndex = e.RowIndex
                ' Setting CurrentCell raises CellEnter, which sets dt_Selected; the menu handlers
                ' read CurrentRow.
                dgv_Attendance.CurrentCell = dgv_Attendance.Rows(e.RowIndex).Cells(e.ColumnIndex)
                ContextMenuStripLeave.Show(dgv_Attendance, e.Location)
                ContextMenuStripLeave.Show(Cursor.Position)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub AssignLeaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssignLeaveToolStripMenuItem.Click
        Dim entry As frmLevEntry
        Dim leave_group_id, emp_id As Integer
        Try
            Dim emp_name As String = ""
            emp_id = CType(dgv_Attendance("Emp_id", dgv_Attendance.CurrentRow.Index).Value, Integer)
            leave_group_id = CType(dgv_Attendance("leave_group_id", dgv_Attendance.CurrentRow.Index).Value, Integer)
            emp_name = dgv_Attendance("emp_name", dgv_Attendance.CurrentRow.Index).Value.ToString

            ' The selected date becomes both the from and the to date, so the entry covers that
            ' one day. Formatting as dd/MM/yyyy and converting back drops the time part. Any
            ' exception here, a failed date parse included, shows the same Invalid Date Selection
            ' message.
            entry = New frmLevEntry("NEW", "Employee Leave Entry", CType(emp_id.ToString, Integer), Nothing, _
                                    "LEAVEFROM_EMP", _
                                    CType(dt_Selected.ToString("dd/MM/yyyy"), Date), _
                                    CType(dt_Selected.ToString("dd/MM/yyyy"), Date), emp_name, leave_group_id, strDatabaseType)

            entry.ShowInTaskbar = False
            entry.ShowDialog()
            entry.Dispose()
        Catch ex As Exception
            MsgBox("Invalid Date Selection", MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub AssignOnDutyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssignOnDutyToolStripMenuItem.Click
        Dim entry As frmLevEntry
        Dim leave_group_id, emp_id As Integer
        Try
            Dim emp_name As String = ""
            emp_id = CType(dgv_Attendance("Emp_id", dgv_Attendance.CurrentRow.Index).Value, Integer)
            leave_group_id = CType(dgv_Attendance("leave_group_id", dgv_Attendance.CurrentRow.Index).Value, Integer)
            emp_name = dgv_Attendance("emp_name", dgv_Attendance.CurrentRow.Index).Value.ToString

            ' Same as the leave entry, but frmLevEntry is opened with ONDUTYFROM_EMP.
            entry = New frmLevEntry("NEW", "Employee On Duty Entry", CType(emp_id.ToString, Integer), Nothing, _
                                    "ONDUTYFROM_EMP", _
                                    CType(dt_Selected.ToString("dd/MM/yyyy"), Date), _
                                    CType(dt_Selected.ToString("dd/MM/yyyy"), Date), emp_name, leave_group_id, strDatabaseType)

            entry.ShowInTaskbar = False
            entry.ShowDialog()
            entry.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub DeleteLeaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteLeaveToolStripMenuItem.Click
        Dim entry As frmLevEntry
        Dim leave_group_id, emp_id As Integer
        Try
            Dim emp_name As String = ""
            emp_id = CType(dgv_Attendance("Emp_id", dgv_Attendance.CurrentRow.Index).Value, Integer)
            leave_group_id = CType(dgv_Attendance("leave_group_id", dgv_Attendance.CurrentRow.Index).Value, Integer)
            emp_name = dgv_Attendance("emp_name", dgv_Attendance.CurrentRow.Index).Value.ToString

            ' MODIFY mode with LEAVE_DELETE and no dates; the dialog gets the employee and leave
            ' group only.
            entry = New frmLevEntry("MODIFY", "Employee On Duty Entry", CType(emp_id.ToString, Integer), Nothing, _
                                    "LEAVE_DELETE", _
                                    Nothing, _
                                    Nothing, emp_name, leave_group_id, strDatabaseType)

            entry.ShowInTaskbar = False
            entry.ShowDialog()
            entry.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    Private Sub DeleteODToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteODToolStripMenuItem.Click
        Dim entry As frmLevEntry
        Dim leave_group_id, emp_id As Integer
        Try
            Dim emp_name As String = ""
            emp_id = CType(dgv_Attendance("Emp_id", dgv_Attendance.CurrentRow.Index).Value, Integer)
            leave_group_id = CType(dgv_Attendance("leave_group_id", dgv_Attendance.CurrentRow.Index).Value, Integer)
            emp_name = dgv_Attendance("emp_name", dgv_Attendance.CurrentRow.Index).Value.ToString

            ' Same as the leave deletion but with OD_DELETE.
            entry = New frmLevEntry("MODIFY", "Employee On Duty Entry", CType(emp_id.ToString, Integer), Nothing, _
                                    "OD_DELETE", _
                                    Nothing, _
                                    Nothing, emp_name, leave_group_id, strDatabaseType)

            entry.ShowInTaskbar = False
            entry.ShowDialog()
            entry.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            ' With the Cancel caption, confirming only switches the button back to Exit and leaves
            ' the form open; a second click then closes it.
            If btn_Exit.Text = "&Cancel" Then
                If MessageBox.Show("Are you sure to Cancel ?", "Please Confirm to Cancel.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    btn_Exit.Text = "E&xit"
                    Exit Sub
                Else
                    Exit Sub
                End If
            ElseIf btn_Exit.Text = "E&xit" Then
                Me.Close()
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' Releasing the mouse capture first lets the caption message start a window drag from the
        ' header panel.
        ReleaseCapture()
        SendMessage(Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub btn_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Export.Click
        Try
            ' Exports the grid's rows, with the label, progress bar and panel passed in for the
            ' export's progress display.
            ExportData_FromGrid(dgv_Attendance, "Employee Monthly Salary", lbl_proPer, pro_Export, pnlExport, "FORMATTEDVALUE")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub



End Class
