' Lets a user edit a leave group's rules and save them, and helps with the forms and processing
' around them. AddLeaveRule turns checkboxes and text boxes into five rule rows for
' leavegroup_master_rules. AddCompRule and UpdateCompRule turn the dgv_CompOff rows into rows for
' compoff_rules_tra. Each saver passes its rows and a delete query, keyed on intLeave_GrpID and
' the applicable date, to BCLDevice.BulkInsert_tran. The grid editing handlers limit some columns
' to digits, btn_Apply checks dates through CheckPreviousRecord before opening frmLeaveProcess,
' and Attendance_Process_All runs attendance once for each distinct cycle start day of the group.
Imports Microsoft.Office.Interop
Imports BCLWorkforce
Imports System.Drawing

Partial Public Class frm_LeaveGroup
    Inherits System.Windows.Forms.Form

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Stores every argument in form fields before InitializeComponent, so the later save and
    ''' processing code can read them. Defaults are group id 0, no selected record, empty add text
    ''' and database type "SQL".
    ''' </summary>
    Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbtype As String = "SQL")
        ' This call is required by the Windows Form Designer.
        strCallType = CallType
        strNewText = strAddText
        intLeave_GrpID = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strFormHeader = frmHeaderName
        strDatabaseType = strDbtype
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub


#Region "Form Variable"
    ''' <summary>
    ''' Working tables for the form: Dt_Rule holds the late and limit rules, and Dt_Compoff holds
    ''' the comp-off rules shown in dgv_CompOff.
    ''' </summary>
    Dim Dt_SelectedMaster As New DataTable
    Dim Dt_FillLeave As New DataTable
    Dim Dt_LeaveList As New DataTable
    Dim Dt_LeaveCombo As New DataTable
    Dim Dt_Rule As New DataTable
    Dim tempDt As New DataTable
    Dim Dt_CountYears As New DataTable
    Dim Dt_Compoff As New DataTable
    Dim Dt_CompOffRule As New DataTable

    Dim dt As New DataTable
    Dim Dt_Fill_comp As New DataTable
    Dim Dt_Fill_comp2 As New DataTable

    Dim Arr As New ArrayList
    Dim DeleteRowIndex As Integer = -1

#End Region
#Region "Functions"

    ''' <summary>
    ''' Builds exactly five rule rows, with rule_id 1 to 5, for the current group and
    ''' date_Applicable and saves them in one bulk call. Returns True only when that call succeeds;
    ''' on any exception it shows the error and returns False.
    ''' </summary>
    Public Function AddLeaveRule() As Boolean
        Try
            Dt_Rule.Clear()
            'Delete Column not usable

            Dt_Rule.Columns.Remove("leave_type")
            Dt_Rule.Columns.Add("sno")
            Dt_Rule.Columns("sno").SetOrdinal(0)


            ' When a deduction rule is unchecked, its leave id is reset to 0 as well, so the saved
            ' row names no leave type.
            If chk_LeaveContinu.Checked = True Then

                intChk_HalfLeave = 1
            Else

                intChk_HalfLeave = 0
                intHalf_LeaveId = 0

            End If

            Dim drw2 As DataRow

            drw2 = Dt_Rule.NewRow()

            drw2("rule_id") = 1
            drw2("applied") = intChk_HalfLeave
            drw2("leave_group") = intLeave_GrpID
            drw2("applicable_date") = date_Applicable
            drw2("leave_id") = intHalf_LeaveId
            drw2("time_value") = 0
            drw2("rule_name") = "If Person is continous late, Deduct Leave"
            drw2("leave_value") = 0

            Dt_Rule.Rows.Add(drw2)


            If chk_LeaveMonthly.Checked = True Then

                intChk_FullLeave = 1
            Else

                intChk_FullLeave = 0
                intFull_LeaveId = 0

            End If

            drw2 = Dt_Rule.NewRow()

            drw2("rule_id") = 2
            drw2("applied") = intChk_FullLeave
            drw2("leave_group") = intLeave_GrpID
            drw2("applicable_date") = date_Applicable
            drw2("leave_id") = intFull_LeaveId
            drw2("time_value") = 0
            drw2("rule_name") = "If Person is late in a month, Deduct Leave"
            drw2("leave_value") = 0

            Dt_Rule.Rows.Add(drw2)


            'min working days
            If chk_working.Checked Then
                intchk_workng = 1
            Else
                intchk_workng = 0
            End If
            ' An empty box gives 0. Other text is trimmed and converted implicitly to Integer, so
            ' non-numeric input throws and the whole save reports the error.
            Dim intMinWrkdays As Integer = IIf(txt_workng.Text = "", 0, txt_workng.Text.Trim)


            drw2 = Dt_Rule.NewRow()

            drw2("rule_id") = 3
            drw2("applied") = intchk_workng
            drw2("leave_group") = intLeave_GrpID
            drw2("applicable_date") = date_Applicable
            drw2("leave_id") = 0
            drw2("time_value") = 0
            drw2("rule_name") = "Minimum working days to be eligible for leave"
            drw2("leave_value") = intMinWrkdays

            Dt_Rule.Rows.Add(drw2)

            ' Rules 3 to 5 keep their number in leave_value and not in leave_id, which stays 0.
            Dim intMaxLeave As Integer
            If chk_leaveAlw.Checked = True Then
                intchk_mnth = 1

            Else
                intchk_mnth = 0


            End If

            intMaxLeave = IIf(txt_mnth.Text = "", 0, txt_mnth.Text.Trim)
            drw2 = Dt_Rule.NewRow()

            drw2("rule_id") = 4
            drw2("applied") = intchk_mnth
            drw2("leave_group") = intLeave_GrpID
            drw2("applicable_date") = date_Applicable
            drw2("leave_id") = 0
            drw2("time_value") = 0
            drw2("rule_name") = "Maximum leave allowed in a month"
            drw2("leave_value") = intMaxLeave

            Dt_Rule.Rows.Add(drw2)

            Dim intEmployee_Working As Integer
            If chk_noticeprdmaxleave.Checked = True Then
                intEmpWork = 1
            Else
                intEmpWork = 0
            End If
            intEmployee_Working = IIf(txt_noticeprdmaxleave.Text = "", 0, txt_noticeprdmaxleave.Text.Trim)

            drw2 = Dt_Rule.NewRow()

            drw2("rule_id") = 5
            drw2("applied") = intEmpWork
            drw2("leave_group") = intLeave_GrpID
            drw2("applicable_date") = date_Applicable
            drw2("leave_id") = 0
            drw2("time_value") = 0
            drw2("rule_name") = "If Emp working on notice period, max leave alwd"
            drw2("leave_value") = intEmployee_Working

            Dt_Rule.Rows.Add(drw2)

            ' Only Oracle gets sno filled here, from the current maximum id. Because i is added to
            ' a running total, sno for a maximum of M becomes M, M+1, M+3, M+6 and M+10 for the
            ' five rows.
            If strDatabaseType = "ORACLE" Then
                Using objmax As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVERULE_SNO", strDatabaseType, 1)
                    Dim staticid As Long = objmax.GetMaxMasterID(strDatabaseType)
                    For i As Integer = 0 To Dt_Rule.Rows.Count - 1 Step 1
                        staticid = staticid + i
                        Dt_Rule.Rows(i)("sno") = staticid
                    Next
                    Dt_Rule.AcceptChanges()
                End Using

            End If
            ' Access compares the dates with cdate on the default date text. Other databases
            ' compare applicable_date with a yyyy-MM-dd string.
            Using Obj1 As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)
                Dim strLeaverule_Query As String
                If strDatabaseType.ToUpper = "ACCESS" Then
                    strLeaverule_Query = "delete from leavegroup_master_rules where leave_group=" & intLeave_GrpID & " and cdate(applicable_date)=cdate('" & date_Applicable & "')"
                Else
                    strLeaverule_Query = "delete from leavegroup_master_rules where leave_group=" & intLeave_GrpID & " and applicable_date='" & date_Applicable.ToString("yyyy-MM-dd") & "'"
                End If
                ' The delete query goes in with the rows, so the old rules for this group and date
                ' are cleared in the same call that inserts the new ones.
                If Obj1.BulkInsert_tran(Dt_Rule, "leavegroup_master_rules", strLeaverule_Query, strDatabaseType) = True Then
                    AddLeaveRule = True
                Else
                    Throw New Exception("Insert Leave Group Rules Failed")
                End If
            End Using

        Catch ex As Exception
            df.Dispose()
            ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Saves the comp-off rules that are in the grid now, with each row's chk mapped to applied,
    ''' and returns True when the bulk call succeeds.
    ''' </summary>
    Public Function UpdateCompRule() As Boolean
        Dim Dt_Group As DataTable
        Dim Dt_CompOffRule As DataTable
        Dim _Query As String
        Dim _chk As Integer
        Try
            ' Refreshing the grid and calling AcceptChanges makes the edits typed into dgv_CompOff
            ' part of Dt_Compoff before it is copied.
            Me.dgv_CompOff.Refresh()
            Me.dgv_CompOff.RefreshEdit()
            Dt_Compoff.AcceptChanges()
            Dt_Group = New DataTable
            Dt_Group = Dt_Compoff.Copy
            Dt_CompOffRule = New DataTable
            If Dt_Compoff.Rows.Count = 0 Then
                FillGridCompOff()
            End If
            ' Only in edit mode does the copy come from Dt_Compoff. The edit copy also carries
            ' MaxDate, which is dropped below.
            If blnEdit = True Then
                Dt_CompOffRule = Dt_Compoff.Copy
            End If
            Dt_CompOffRule.Columns.Add("Sno")

            Dt_CompOffRule.Columns.Add("leavegroup_id")
            Dt_CompOffRule.Columns.Add("applicable_date")
            Dt_CompOffRule.Columns.Add("Modify_Date")
            Dt_CompOffRule.Columns.Add("Modify_Id")
            Dt_CompOffRule.Columns.Add("Group_ApplicableMonth")
            If blnEdit = True Then
                Dt_CompOffRule.Columns.Remove("MaxDate")
            End If
            ' Puts the columns in the order the target table expects. disp_pos is placed at
            ' position 11 after the added columns.
            Dt_CompOffRule.Columns("Sno").SetOrdinal(0)
            Dt_CompOffRule.Columns("rule_id").SetOrdinal(1)
            Dt_CompOffRule.Columns("rule_Name").SetOrdinal(2)
            Dt_CompOffRule.Columns("rule_Value").SetOrdinal(3)
            Dt_CompOffRule.Columns("leavegroup_id").SetOrdinal(4)
            Dt_CompOffRule.Columns("disp_pos").SetOrdinal(11)

            For i As Integer = 0 To Dt_CompOffRule.Rows.Count - 1
                Dt_CompOffRule.Rows(i).Item("leavegroup_id") = intLeave_GrpID
                Dt_CompOffRule.Rows(i).Item("applicable_date") = dtp_AppMonth

                ' A null chk gives True, which becomes -1 as an Integer. That is not 1, so such a
                ' row is saved with applied 0.
                _chk = IIf(IsDBNull(Dt_CompOffRule.Rows(i).Item("chk")) = True, True, Dt_CompOffRule.Rows(i).Item("chk"))
                If _chk = 1 Then
                    Dt_CompOffRule.Rows(i).Item("applied") = 1
                Else
                    Dt_CompOffRule.Rows(i).Item("applied") = 0
                End If
                Dt_CompOffRule.Rows(i).Item("Modify_Date") = Date.Now
                Dt_CompOffRule.Rows(i).Item("Modify_Id") = intGlobalUserID
                Dt_CompOffRule.Rows(i).Item("Group_ApplicableMonth") = date_Applicable
            Next

            ' chk exists only for the grid and is removed before the rows are written.
            Dt_CompOffRule.Columns.Remove("chk")
            Dt_CompOffRule.AcceptChanges()

            Using obj1 As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)

                If strDatabaseType.ToUpper = "ACCESS" Then
                    _Query = "delete from compoff_rules_tra where leavegroup_id=" & intLeave_GrpID & " and cdate(applicable_date)=cdate('" & date_Applicable & "')"
                Else
                    _Query = "delete from compoff_rules_tra where leavegroup_id=" & intLeave_GrpID & " and applicable_date='" & dtp_AppMonth.ToString("yyyy-MM-dd") & "'"
                End If
                If obj1.BulkInsert_tran(Dt_CompOffRule, "compoff_rules_tra", _Query, strDatabaseType) = True Then
                    UpdateCompRule = True
                Else
                    Throw New Exception("Insert Comp-Off Rules Failed")
                End If
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Reloads the comp-off grid data, keeps only the checked rules and saves each of them with
    ''' applied 1. Returns True on success.
    ''' </summary>
    Public Function AddCompRule() As Boolean
        Dim Dt_Group As DataTable
        Dim Dt_CompOffRule As DataTable
        Dim _Query As String
        Try
            FillGridCompOff()

            Dt_Group = New DataTable
            Dt_Group = Dt_Compoff.Copy
            Dt_CompOffRule = New DataTable
            ' The chk=1 filter stays on Dt_Compoff's default view after this call. ToTable copies
            ' only the rows that pass the filter.
            Dt_Compoff.DefaultView.RowFilter = "chk=1"
            Dt_CompOffRule = Dt_Compoff.DefaultView.ToTable
            Dt_CompOffRule.Columns.Add("Sno")

            Dt_CompOffRule.Columns.Add("leavegroup_id")
            Dt_CompOffRule.Columns.Add("applicable_date")
            Dt_CompOffRule.Columns.Add("Modify_Date")
            Dt_CompOffRule.Columns.Add("Modify_Id")
            Dt_CompOffRule.Columns.Add("Group_ApplicableMonth")
            Dt_CompOffRule.Columns.Remove("chk")
            Dt_CompOffRule.Columns("Sno").SetOrdinal(0)
            Dt_CompOffRule.Columns("rule_id").SetOrdinal(1)
            Dt_CompOffRule.Columns("rule_Name").SetOrdinal(2)
            Dt_CompOffRule.Columns("rule_Value").SetOrdinal(3)
            Dt_CompOffRule.Columns("leavegroup_id").SetOrdinal(4)

            For i As Integer = 0 To Dt_CompOffRule.Rows.Count - 1
                Dt_CompOffRule.Rows(i).Item("leavegroup_id") = intLeave_GrpID
                Dt_CompOffRule.Rows(i).Item("applicable_date") = dtp_AppMonth
                Dt_CompOffRule.Rows(i).Item("applied") = 1
                Dt_CompOffRule.Rows(i).Item("Modify_Date") = Date.Now
                Dt_CompOffRule.Rows(i).Item("Modify_Id") = intGlobalUserID
                Dt_CompOffRule.Rows(i).Item("Group_ApplicableMonth") = date_Applicable
            Next


            Dt_CompOffRule.AcceptChanges()


            Using obj1 As New BCLWorkforce.BCLDevice(G_ConString, 0, strDatabaseType)

                ' The same delete query is used for every database type. The date goes in as the
                ' default text of date_Applicable.
                _Query = "delete from compoff_rules_tra where leavegroup_id=" & intLeave_GrpID & " and applicable_date='" & date_Applicable & "'"
                If obj1.BulkInsert_tran(Dt_CompOffRule, "compoff_rules_tra", _Query, strDatabaseType) = True Then
                    AddCompRule = True
                Else
                    Throw New Exception("Insert Leave Group Rules Failed")
                End If
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Function

#End Region
#Region "Events"
    ''' <summary>
    ''' When blnChanged is set, the user can choose to save through the Save button handler first.
    ''' The form closes in every branch.
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        If blnChanged = True Then
            If MessageBox.Show("Configuration have changed, Do you want to save ", "Select No to Discard", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                btn_Save_Click(sender, e)
                Me.Close()

            Else
                Me.Close()
            End If
        Else
            Me.Close()
        End If

    End Sub
    Private Sub dgv_LeaveList_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_LeaveList.CellClick
    End Sub

    ''' <summary>
    ''' While blnDataLoad is set, no editing controls are hooked up. Otherwise columns 4, 7, 9, 15
    ''' and 16 take at most five digit characters.
    ''' </summary>
    Private Sub dgv_LeaveList_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv_LeaveList.EditingControlShowing
        Try
            If blnDataLoad = True Then Exit Sub

            If dgv_LeaveList.CurrentCell.ColumnIndex = 7 Or dgv_LeaveList.CurrentCell.ColumnIndex = 4 Or dgv_LeaveList.CurrentCell.ColumnIndex = 9 Or dgv_LeaveList.CurrentCell.ColumnIndex = 15 Or dgv_LeaveList.CurrentCell.ColumnIndex = 16 Or dgv_LeaveList.CurrentCell.ColumnIndex = 15 Then
                TxtBox = CType(e.Control, TextBox)
                ' DataGridView reuses its editing TextBox. Removing the handler before adding it
                ' stops the handler from being attached again on each edit.
                RemoveHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                AddHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                TxtBox.MaxLength = 5
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Rows with chk 0 have their value, name and position cells made read-only. In checked rows,
    ''' column 4 takes at most five digits.
    ''' </summary>
    Private Sub dgv_CompOff_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv_CompOff.EditingControlShowing
        Try
            If blnFormLoad = True Then Exit Sub

            Dim Strchk As Integer = 0

            ' chk is read as text and converted to Integer, so a null cell value throws and is
            ' reported through ShowErrorMessage.
            Strchk = dgv_CompOff.Item("chk", dgv_CompOff.CurrentRow.Index).Value.ToString
            If Strchk = 0 Then
                dgv_CompOff.Item("rule_Value", dgv_CompOff.CurrentRow.Index).ReadOnly = True
                dgv_CompOff.Item("rule_Name", dgv_CompOff.CurrentRow.Index).ReadOnly = True
                dgv_CompOff.Item("disp_pos", dgv_CompOff.CurrentRow.Index).ReadOnly = True
            Else
                If dgv_CompOff.CurrentCell.ColumnIndex = 4 Then
                    TxtBox = CType(e.Control, TextBox)
                    RemoveHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                    AddHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                    TxtBox.MaxLength = 5
                End If
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Shared KeyPress handler for both grids. Digits and control keys such as Backspace pass
    ''' through; any other key is swallowed in the checked columns.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try
            ' This tests the current column of the grid that owns the textbox being typed in.
            Dim grid As DataGridView = CType(sender, IDataGridViewEditingControl).EditingControlDataGridView
            Dim intCol As Integer = grid.CurrentCell.ColumnIndex
            If (grid Is dgv_CompOff AndAlso intCol = 4) OrElse (grid Is dgv_LeaveList AndAlso (intCol = 4 OrElse intCol = 7 OrElse intCol = 9 OrElse intCol = 15 OrElse intCol = 16)) Then
                If Char.IsNumber(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
                    e.Handled = False
                Else
                    e.Handled = True
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds "#RRGGBB" from the colour's red, green and blue parts and ignores alpha. For example,
    ''' R=255, G=8, B=160 gives "#FF08A0", because Hex(8) is "8" and is padded to "08".
    ''' </summary>
    Public Function GetHexColor(ByVal colorObj As Color) As String
        GetHexColor = "#" & Hex(colorObj.R).PadLeft(2, "0"c) & Hex(colorObj.G).PadLeft(2, "0"c) & Hex(colorObj.B).PadLeft(2, "0"c)
        Return "#" & Hex(colorObj.R).PadLeft(2, "0"c) & Hex(colorObj.G).PadLeft(2, "0"c) & Hex(colorObj.B).PadLeft(2, "0"c)
    End Function

    ''' <summary>
    ''' Draws a one-pixel blue frame only when the form itself is painting. Width-1 and Height-1
    ''' keep the right and bottom edges inside the client area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctl As Control
        ctl = CType(sender, Control)
        If ctl.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Skips repainting while blnSizeChange is set, so a resize in progress does not force
    ''' repaints.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        If blnSizeChange = True Then Exit Sub
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Releasing the mouse capture and sending WM_NCLBUTTONDOWN with HTCAPTION (2) makes Windows
    ''' treat the press as a title-bar drag. This lets the header panel and label move the form.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown, lbl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, 2, 0)
    End Sub
    ''' <summary>
    ''' Returns True only when the chosen applicable date is not earlier than the group's latest
    ''' MaxGroupYear or MaxAppliedYear. Exit Try after the warning leaves the result at False.
    ''' </summary>
    Public Function CheckPreviousRecord() As Boolean
        Dim max_Groupyear, max_AppliedYear As DateTime
        Dim Dt_Previous As DataTable
        Try
            Dt_Previous = New DataTable
            Using objmast As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVEGROUP_PREVIOUS", strDatabaseType, 1)
                Dt_Previous = objmast.GetMasterById(intLeave_GrpID, dtp_Applicable.Value, strDatabaseType, 0).Tables("Master_info")
            End Using
            If Dt_Previous.Rows.Count > 0 Then
                ' A missing maximum date becomes 1900-01-01, so it never blocks a later date. When
                ' no row comes back, the check passes.
                max_Groupyear = CDate(IIf(IsDBNull(Dt_Previous.Rows(0).Item("MaxGroupYear")) = True, "01/01/1900", Dt_Previous.Rows(0).Item("MaxGroupYear")))
                max_AppliedYear = CDate(IIf(IsDBNull(Dt_Previous.Rows(0).Item("MaxAppliedYear")) = True, "01/01/1900", Dt_Previous.Rows(0).Item("MaxAppliedYear")))
                If Date.Compare(dtp_Applicable.Value.Date, max_Groupyear) < 0 Or Date.Compare(dtp_Applicable.Value.Date, max_AppliedYear) < 0 Then
                    MessageBox.Show("This process is not valid for Previous year.... Use current Year", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Try
                End If
            End If
            CheckPreviousRecord = True
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Validation must pass before frmLeaveProcess opens. It runs modally with the trimmed group
    ''' name, date_Applicable and dt_apply_from, and all other filters set to "All".
    ''' </summary>
    Private Sub btn_Apply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Apply.Click
        Try

            Dim strNewLeaveGrp As String = txt_LeaveGroup.Text.Trim

            If CheckPreviousRecord() = False Then Exit Sub
            Dim Update As New frmLeaveProcess("LEAVEGROUP", "All", "All", "All", "All", strNewLeaveGrp, date_Applicable, dt_apply_from, strDatabaseType)
            Update.ShowInTaskbar = False
            Update.ShowDialog()
            Update.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


    End Sub
    ''' <summary>
    ''' Groups the leave group's employees by their cycle start_day and runs the attendance
    ''' procedure once per group, over the cycle that contains today.
    ''' </summary>
    Private Sub Attendance_Process_All()
        '    '... Attendance Process -- Start

        Dim Dt_Attendance As DataTable
        Dim StartDate, EndDate As Date
        Dim monthStartDate As Date
        Dim Dt_Employee As DataTable
        Dim Dt_Single As DataTable
        Dim Dt_Distinct As DataTable
        Dim day, intStartDay As Integer
        Dim nextfrmDate As Date

        Try
            Dt_Employee = New DataTable
            Dt_Attendance = New DataTable
            Dt_Distinct = New DataTable
            Dt_Single = New DataTable
            df = New MyProgress
            df.show_data("Please Wait ...Processing")
            Using objAttndce As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVEGROUP_PROCESS", strDatabaseType, 1)
                Dt_Single = objAttndce.GetMaster(intLeave_GrpID, strDatabaseType).Tables(0)
            End Using

            ' When the group has no employees, the progress window is closed and nothing runs.
            If Dt_Single.Rows.Count = 0 Then
                df.Dispose()
                Exit Sub
            End If

            Dt_Distinct = Dt_Single.DefaultView.ToTable(True, "start_day")

            day = Date.Now.Day
            monthStartDate = Date.Now.Date
            For s As Integer = 0 To Dt_Distinct.Rows.Count - 1
                intStartDay = CInt(Dt_Distinct.Rows(s).Item(0))
                ' A start_day past the last day of the current month, for example 31 in April,
                ' falls on that month's last day.
                nextfrmDate = New Date(monthStartDate.Year, monthStartDate.Month, Math.Min(intStartDay, Date.DaysInMonth(monthStartDate.Year, monthStartDate.Month)))

                ' A start day after today means the current cycle began last month. For example,
                ' on the 10th with start_day 21, the range runs from the 21st of last month to the
                ' 20th of this month.
                If day < nextfrmDate.Day Then
                    StartDate = nextfrmDate.AddMonths(-1)
                Else
                    StartDate = nextfrmDate
                End If
                ' The end date is one day before the same start day in the next month.
                EndDate = StartDate.AddMonths(1).AddDays(-1)

                Dt_Single.DefaultView.RowFilter = "start_day=" & intStartDay & ""
                ' Collects the distinct employee ids for this start day. CraeteStaticBulk_EmpTable
                ' then loads them into the table named by strstaticTable, which the stored
                ' procedure reads.
                Dt_Employee = Dt_Single.DefaultView.ToTable("", True, "employee_id")

                CraeteStaticBulk_EmpTable(Dt_Employee, strDatabaseType, "TABLE", "Emp")

                Using objAttndce As New BCLWorkforce.BCLCommonMaster(G_ConString, "ATTENDANCE_PROCESS_ALL", strDatabaseType, 1)
                    Dt_Attendance = objAttndce.Execute_StoredProcedure(strstaticTable, StartDate, EndDate, 0, strDatabaseType, 0, "").Tables("Attendance_info")
                End Using

            Next
            df.Dispose()

        Catch ex As Exception
            ' The progress window is closed on failure as well, so it does not stay open after the
            ' error message.
            df.Dispose()
            ShowErrorMessage(ex)
        End Try






    End Sub
#End Region

End Class
