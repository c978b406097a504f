' Manages part of the employee master form: saving an employee's earnings and deductions,
' cascading address combos, Enter-to-Tab navigation, photo selection, and leave, on-duty and shift
' assignment from calendar grids. Both save buttons route into SaveAlw_Ded, which trims a copy of
' the grid data, asks for confirmation, removes the employee's old rows, bulk-inserts the new
' ones, and then locks the edited grid. Each calendar menu handler reads the day number from the
' first and last selected cells and builds dates in the month shown. It then opens frmLevEntry or
' frmManual_Shift modally and refills the grids after the dialog closes. Most handlers share form
' state such as intMaxEmpId, strDatabaseType and the blnDataLoad guard.
Imports System.IO
Imports System.Data
Imports BCLWorkforce
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Runtime.InteropServices
Imports System.Security.AccessControl
Imports CustomCombobox
Imports CustomTextBox
Partial Public Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

#Region "SaveAlwDed"
    ''' <summary>
    ''' Replaces the current employee's (intMaxEmpId) rows in emp_allowance_tra with the rows of
    ''' Ds_Alw_Ded. Nature "E" deletes both earnings and deductions before inserting, so its dataset
    ''' must hold both. Nature "D" deletes only deductions. Ds_Alw_Ded is only read, never
    ''' reassigned.
    ''' </summary>
    Private Sub SaveAlw_Ded(ByVal strAlw_Nature As String, ByRef Ds_Alw_Ded As DataSet)
        Try
            Dim strQuery As String
            Dim Insertstr() As String
            Dim objCommand As BCLCommonMaster
            Dim objBCLDevice As BCLDevice
            Dim blnRes As Boolean
            Dim DsTemp As DataSet = Nothing : strQuery = ""
            ' The SQL and Access inserts use this trimmed copy, so the caller's dataset keeps
            ' every column. DataColumnCollection.Remove throws when a column is absent, so
            ' calculation_style, amount and disp_pos must exist; Paygroup_id is optional.
            DsTemp = Ds_Alw_Ded.Copy
            DsTemp.Tables(0).Columns.Remove("calculation_style")
            DsTemp.Tables(0).Columns.Remove("amount")
            If DsTemp.Tables(0).Columns.Contains("amount") Then
                DsTemp.Tables(0).Columns.Remove("amount")
            End If
            If DsTemp.Tables(0).Columns.Contains("Paygroup_id") Then
                DsTemp.Tables(0).Columns.Remove("Paygroup_id")
            End If
            DsTemp.Tables(0).Columns.Remove("disp_pos")

            ' Nothing is deleted or inserted unless the user answers Yes, but the button reset at
            ' the end of the method still runs on No.
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                If strDatabaseType.Trim.ToUpper = "SQL" Or strDatabaseType.Trim.ToUpper = "ACCESS" Then
                    If strAlw_Nature = "E" Then
                        ' Runs before intPayGrpId is read by the update statements built below.
                        Get_PayGroupId()
                        If m_Variable.strDbtype.ToUpper = "SQL" Then
                            ' On SQL the delete and update are only built here. They are handed to
                            ' BulkInsert_tran below and run with the insert. For employee 42 and
                            ' pay group 3, the text ends "...employee_id=42 and alw_nature in
                            ' ('E','D') update employees set paygroup_id=3 where employee_id=42".
                            strQuery = "delete from emp_allowance_tra where employee_id=" & intMaxEmpId & " and alw_nature in ('E','D') " & _
                                "update employees set paygroup_id=" & intPayGrpId & " where employee_id=" & intMaxEmpId & " "
                        ElseIf m_Variable.strDbtype.ToUpper = "ACCESS" Then
                            ' New String(1) {} gives two slots, indexes 0 and 1, one for each
                            ' statement.
                            Insertstr = New String(1) {}
                            Insertstr(0) = "delete from emp_allowance_tra where employee_id=" & intMaxEmpId & " and alw_nature in ('E','D') "
                            Insertstr(1) = "update employees set paygroup_id=" & intPayGrpId & " where employee_id=" & intMaxEmpId & ""
                            objCommand = New BCLCommonMaster(m_Variable.G_ConString, "", strDatabaseType, 1)
                            ' On Access the delete and update run immediately. A failure is
                            ' shown and the save stops before the insert below.
                            Try
                                objCommand.Execute_Multiple_Tran(Insertstr, strDatabaseType)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message.ToString)
                                Exit Sub
                            Finally
                                objCommand.Dispose()
                            End Try
                        End If
                    Else
                        ' A deduction save deletes only 'D' rows, so stored earnings survive; this
                        ' query also runs inside BulkInsert_tran with the insert. On Access with
                        ' nature E, strQuery stays empty because the statements already ran above.
                        strQuery = "delete from emp_allowance_tra where employee_id=" & intMaxEmpId & " and alw_nature='D' "
                    End If
                Else
                    ' Other database types delete through Delete_Allowance by nature, both natures
                    ' for earnings, and later insert the full, untrimmed dataset.
                    objCommand = New BCLCommonMaster(m_Variable.G_ConString, "ALW", strDatabaseType, 1)
                    Try
                        objCommand.Delete_Allowance(intMaxEmpId, strAlw_Nature, strDatabaseType)
                        If strAlw_Nature = "E" Then objCommand.Delete_Allowance(intMaxEmpId, "D", strDatabaseType)
                    Finally
                        objCommand.Dispose()
                    End Try
                End If

                ' The insert call depends on type and nature. SQL always uses BulkInsert_tran with
                ' strQuery. Access earnings use BulkRecordInsert, since their delete already ran,
                ' while Access deductions use BulkInsert_tran with the 'D' delete. Any other type
                ' inserts the caller's full dataset.
                objBCLDevice = New BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)
                Try
                    If strDatabaseType.Trim.ToUpper = "SQL" Then
                        blnRes = objBCLDevice.BulkInsert_tran(DsTemp.Tables(0), "emp_allowance_tra", strQuery, strDatabaseType)
                    ElseIf strDatabaseType.Trim.ToUpper = "ACCESS" Then
                        If strAlw_Nature = "E" Then
                            blnRes = objBCLDevice.BulkRecordInsert(DsTemp.Tables(0), "emp_allowance_tra", strDatabaseType)
                        Else
                            blnRes = objBCLDevice.BulkInsert_tran(DsTemp.Tables(0), "emp_allowance_tra", strQuery, strDatabaseType)
                        End If
                    Else
                        blnRes = objBCLDevice.BulkRecordInsert(Ds_Alw_Ded.Tables(0), "emp_allowance_tra", strDatabaseType)
                    End If
                    ' Either message is followed by the same grid lock below; a failed insert does
                    ' not leave the grid editable.
                    If blnRes = True Then
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("Insert Earning Record Failed", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Finally
                    objBCLDevice.Dispose()
                End Try
            End If
            ' Locks the grid that was saved and turns its Modify button back on. The two captions
            ' give different access keys: Alt+M for earnings, Alt+O for deductions. The pay group
            ' combo is locked in both cases.
            If strAlw_Nature.ToUpper = "E" Then
                btn_AlwSave.Enabled = False : dgv_Earning.Enabled = False
                btn_AlwModify.Enabled = True : btn_AlwModify.Text = "&Modify"
                ddl_paygroup.Enabled = False
            Else
                btnDedSave.Enabled = False : dgv_Deduction.Enabled = False
                btn_DedModify.Enabled = True : btn_DedModify.Text = "M&odify"
                ddl_paygroup.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub btn_AlwSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_AlwSave.Click
        ' The earnings path deletes both natures, so deductions are merged into a copy of DsAlw.
        ' Without them, saving earnings would leave the employee with no stored deductions. DsAlw
        ' itself is not changed by the merge.
        Dim DsMerge As DataSet
        DsMerge = DsAlw.Copy
        DsMerge.Merge(DsDed)
        SaveAlw_Ded("E", DsMerge)
        ' Runs after the save attempt whether or not the user confirmed.
        GrandTotalAlwnace()
    End Sub

    Private Sub btnDedSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDedSave.Click
        ' Deductions are saved alone because this path deletes only 'D' rows.
        SaveAlw_Ded("D", DsDed)
    End Sub
#End Region
#Region "Combo Actions"

    Private Sub ddl_Country_Res_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ddl_Country_Res.SelectedIndexChanged

        ' While blnDataLoad is set, selections made while filling the form do not start the
        ' cascade, so loaded state and city values are not replaced.
        If blnDataLoad = True Then Exit Sub
        ' Refills residence states, then cities, then refreshes the same-address copy from the new
        ' selection.
        Fill_stateRes_Combo()
        Fill_CityRes_Combo()
        Fill_Same_Address()

    End Sub

    Private Sub ddl_State_Res_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ddl_State_Res.SelectedIndexChanged

        If blnDataLoad = True Then Exit Sub
        Fill_CityRes_Combo()
        Fill_Same_Address()

    End Sub

    Private Sub ddl_Country_Per_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ddl_Country_Per.SelectedIndexChanged

        ' Unlike the residence handlers, a permanent-address change does not call
        ' Fill_Same_Address.
        If blnDataLoad = True Then Exit Sub
        Fill_statePer_Combo()
        Fill_CityPer_Combo()

    End Sub

    Private Sub ddl_EmploymentType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_EmploymentType.SelectedIndexChanged
        ' Probation fixes the confirmation date at 1900-01-01, disables it and opens the probation
        ' period for input.
        If ddl_EmploymentType.Text.Trim = "Probation" Then
            dtp_DOC.Text = "1900-01-01"
            dtp_DOC.Enabled = False
            txt_ProbationPeriod.Enabled = True
            txt_ProbationPeriod.BackColor = Color.White
            txt_ProbationPeriod.ForeColor = Color.Black
        Else
            ' Other types re-enable the date and clear the period only in new or edit mode. When
            ' only viewing, the controls keep their state.
            If blnNew = True Or blnEdit = True Then
                dtp_DOC.Enabled = True
                txt_ProbationPeriod.Enabled = False : txt_ProbationPeriod.Text = ""
            End If
        End If
    End Sub
#End Region
#Region " Focus For Same Address"

    ''' <summary>
    ''' Leaving any residence-address field, or changing the residence city, refreshes the
    ''' same-address copy so it follows the latest residence values.
    ''' </summary>
    Private Sub txt_ResAdd1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_ResAdd1.Leave

        Fill_Same_Address()

    End Sub
    Private Sub txt_ResAdd2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_ResAdd2.Leave

        Fill_Same_Address()

    End Sub

    Private Sub ddl_City_Res_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_City_Res.SelectedIndexChanged

        Fill_Same_Address()

    End Sub
    Private Sub txt_ResPincode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_ResPincode.Leave

        Fill_Same_Address()

    End Sub

#End Region
#Region "Key Press To Move Next Text"

    ''' <summary>
    ''' Chr(13) is the Enter key. Each handler in this region sends Tab, so Enter moves focus to the
    ''' next control in tab order.
    ''' </summary>
    Private Sub ddl_Gender_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ddl_Gender.KeyPress

        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If

    End Sub

    Private Sub dtp_DOB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtp_DOB.KeyPress

        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If

    End Sub

    Private Sub dtp_DOJ_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtp_DOJ.KeyPress

        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If

    End Sub

    Private Sub dtp_DOC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtp_DOC.KeyPress

        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If

    End Sub

    Private Sub ddl_OTApply_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ddl_OTApply.KeyPress

        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If

    End Sub

    Private Sub ddl_AutoShift_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ddl_AutoShift.KeyPress

        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If

    End Sub

    Private Sub dtp_ResignDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtp_ResignDate.KeyPress

        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If

    End Sub

    Private Sub dtp_Left_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtp_Left.KeyPress

        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If

    End Sub
#End Region
#Region "Image Uplaod"

    Private Sub LinkLbl_EMPImage_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLbl_EMPImage.LinkClicked
        Try
            OpenFileDialog1.Filter = "Image Files|*.gif;*.jpg;*.jpeg;*.bmp;*.wmf;*.png"
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                ' The picture is cleared before the size check, so a rejected file leaves the box
                ' empty while strFile keeps the previous path.
                pic_EmpImage.Image = Nothing
                Dim fi As IO.FileInfo = New IO.FileInfo(OpenFileDialog1.FileName)
                ' CLng rounds to the nearest whole number, with halves going to the even number.
                ' 10,752 bytes gives 10.5, which rounds to 10 and is accepted; 11,264 bytes gives
                ' 11 and is rejected. Files up to 10,752 bytes pass.
                Dim kb As Long = CLng(fi.Length / 1024)
                If kb > 10 Then
                    MessageBox.Show("Image size should be less than 10 KB", "Size Is Too Large", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                Else
                    ' The file is read into memory, so it is not kept open while the image is in use.
                    pic_EmpImage.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(OpenFileDialog1.FileName)))
                    strFile = OpenFileDialog1.FileName
                    pic_EmpImage.BorderStyle = BorderStyle.Fixed3D
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region
#Region "Leave,OnDuty,Shift"

    Private Sub AssignShiftToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssignShiftToolStripMenuItem.Click
        Dim DtFrDt, DtToDt As Date
        Dim blnDatesRead As Boolean = False
        Try
            Dim row, rows1, rows2 As Integer
            Dim SelectedCells As DataGridViewSelectedCellCollection
            SelectedCells = dgv_LeaveCalender.SelectedCells
            ' With no selection nothing happens. Each cell's text before the first '-' is read as
            ' the day number, so a cell "12-..." gives 12.
            If SelectedCells.Count > 0 Then
                Dim varr As String = SelectedCells.Item(0).Value.ToString
                Dim VarArr() As String = varr.ToString.Split("-")
                ' The string is converted to Integer implicitly; an empty or non-numeric part
                ' throws and is reported as an invalid selection.
                rows2 = VarArr(0).Trim

                Dim varr1 As String = SelectedCells.Item(SelectedCells.Count - 1).Value.ToString.Trim
                Dim VarArr1() As String = varr1.Split("-")
                rows1 = VarArr1(0).Trim
                ' Cells can be selected in either direction; the smaller day becomes the start.
                ' First cell 12 and last cell 5 give 5 to 12.
                If rows1 > rows2 Then
                    row = rows2
                    rows1 = rows1
                Else
                    row = rows1
                    rows1 = rows2
                End If
                ' A day beyond the month's length, such as 31 in April, makes the DateTime
                ' constructor throw while blnDatesRead is still False.
                DtFrDt = New DateTime(dtp_CalenderMonth.Value.Year, dtp_CalenderMonth.Value.Month, row)
                DtToDt = New DateTime(dtp_CalenderMonth.Value.Year, dtp_CalenderMonth.Value.Month, rows1)
                blnDatesRead = True
                ' The dialog is modal, so the refills below run only after it closes and show what
                ' it saved.
                Dim objLeaveEntry As New frmLevEntry("NEW", "Employee Leave Entry", CInt(intMaxEmpId.ToString), Nothing, "LEAVEFROM_EMP", DtFrDt, DtToDt, strEmployeeName, intLeaveGroup, strDatabaseType)
                objLeaveEntry.ShowInTaskbar = False
                objLeaveEntry.ShowDialog()
                Fill_LeaveGrid()
                Fill_LeaveCalender()
                ' The balance columns are set read-only after each refill of the leave grid.
                dgv_LeaveDetail.Columns("opening").ReadOnly = True
                dgv_LeaveDetail.Columns("Previous_Balance").ReadOnly = True
                dgv_LeaveDetail.Columns("Already_Availed").ReadOnly = True
            End If
        Catch ex As Exception
            ' An exception while reading the selection is shown as an invalid date selection; one
            ' from the dialog or the refills shows its own message.
            If blnDatesRead Then MsgBox(ex.Message) Else MsgBox("Invalid Date Selection", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Day parsing and ordering match the leave handler, but every exception here, including a bad
    ''' selection, is shown with its own message.
    ''' </summary>
    Private Sub AssignOnDutyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssignOnDutyToolStripMenuItem.Click
        Dim DtFrDt, DtToDt, DtFrDt1, DtToDt1 As Date
        Try
            Dim rows, rows1, rows2, rows12 As Integer
            Dim SelectedCells As DataGridViewSelectedCellCollection
            SelectedCells = dgv_LeaveCalender.SelectedCells
            If SelectedCells.Count > 0 Then
                Dim varr As String = SelectedCells.Item(0).Value.ToString.ToString
                Dim VarArr() As String = varr.ToString.Split("-")
                rows2 = VarArr(0).Trim

                Dim varr1 As String = SelectedCells.Item(SelectedCells.Count - 1).Value.ToString.Trim
                Dim VarArr1() As String = varr1.Split("-")
                rows1 = VarArr1(0).Trim
                If rows1 > rows2 Then
                    rows = rows2
                    rows12 = rows1
                Else
                    rows = rows1
                    rows12 = rows2
                End If

                DtFrDt1 = New Date(CInt(dtp_CalenderMonth.Value.Year.ToString), CInt(dtp_CalenderMonth.Value.Month.ToString), CInt(rows.ToString))
                DtFrDt = DtFrDt1
                DtToDt1 = New Date(CInt(dtp_CalenderMonth.Value.Year.ToString), CInt(dtp_CalenderMonth.Value.Month.ToString), CInt(rows12.ToString))
                DtToDt = DtToDt1
                Dim objOnDutyEntry As New frmLevEntry("NEW", "Employee On Duty Entry", CInt(intMaxEmpId.ToString), Nothing, "ONDUTYFROM_EMP", DtFrDt, DtToDt, strEmployeeName, intLeaveGroup, strDatabaseType)
                objOnDutyEntry.ShowInTaskbar = False
                objOnDutyEntry.ShowDialog()
                Fill_LeaveGrid()
                Fill_LeaveCalender()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DeleteShiftToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteShiftToolStripMenuItem.Click
        Try
            ' No dates are passed; MODIFY mode with "LEAVE_DELETE" or, in the next handler,
            ' "OD_DELETE" decides what the dialog removes. Both grids are refilled once it closes.
            Dim objOnDutyEntry As New frmLevEntry("MODIFY", "Employee On Duty Entry", CInt(intMaxEmpId.ToString), Nothing, "LEAVE_DELETE", Nothing, Nothing, strEmployeeName, intLeaveGroup, strDatabaseType)
            objOnDutyEntry.ShowInTaskbar = False
            objOnDutyEntry.ShowDialog()
            Fill_LeaveGrid()
            Fill_LeaveCalender()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DeleteODToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteODToolStripMenuItem.Click
        Try
            Dim objOnDutyEntry As New frmLevEntry("MODIFY", "Employee On Duty Entry", CInt(intMaxEmpId.ToString), Nothing, "OD_DELETE", Nothing, Nothing, strEmployeeName, intLeaveGroup, strDatabaseType)
            objOnDutyEntry.ShowInTaskbar = False
            objOnDutyEntry.ShowDialog()
            Fill_LeaveGrid()
            Fill_LeaveCalender()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btn_ShiftMonthNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ShiftMonthNext.Click
        Try
            ' Setting Value raises ValueChanged, which refills the shift calendar before the combo
            ' is refilled. AddMonths clamps the day, so 31 January becomes the last day of
            ' February.
            dtp_ShiftMonth.Value = dtp_ShiftMonth.Value.AddMonths(1)
            Fill_Combo_ShiftSchedule()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btn_ShiftMonthPrvs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ShiftMonthPre.Click
        ' Unlike the next-month button, this has no Try, so an exception from the refill is not
        ' caught here.
        dtp_ShiftMonth.Value = dtp_ShiftMonth.Value.AddMonths(-1)
        Fill_Combo_ShiftSchedule()
    End Sub

    Private Sub dtp_ShiftMonth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_ShiftMonth.ValueChanged
        Fill_ShiftCalender()
    End Sub

    ''' <summary>
    ''' Opens manual shift entry for the days selected in the shift calendar. Day parsing and
    ''' ordering work as in the leave handler, using dtp_ShiftMonth for the month.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem1.Click

        Dim DtFrDt, DtToDt As Date
        Dim blnDatesRead As Boolean = False
        Try
            Dim row, rows1, rows2 As Integer
            Dim SelectedCells As DataGridViewSelectedCellCollection
            If ddl_ShiftScheduler.Items.Count > 0 Then
                ' The roster id comes from Col2 of the selected scheduler item. An empty list
                ' gives 0, which stops with a message before any dates are read.
                intRosterID = CInt(ddl_ShiftScheduler.SelectedItem.Col2)
            Else
                intRosterID = 0
            End If
            If intRosterID = 0 Then
                MessageBox.Show("Shift Roster Pattern Not Found For Selected Employee", "Please Check Shift Roster", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            SelectedCells = dgv_ShiftCalender.SelectedCells
            If SelectedCells.Count > 0 Then
                Dim varr As String = SelectedCells.Item(0).Value.ToString.ToString
                Dim VarArr() As String = varr.ToString.Split("-")
                rows2 = VarArr(0).Trim

                Dim varr1 As String = SelectedCells.Item(SelectedCells.Count - 1).Value.ToString.Trim
                Dim VarArr1() As String = varr1.Split("-")
                rows1 = VarArr1(0).Trim
                If rows1 > rows2 Then
                    row = rows2
                    rows1 = rows1
                Else
                    row = rows1
                    rows1 = rows2
                End If
                DtFrDt = New DateTime(dtp_ShiftMonth.Value.Year, dtp_ShiftMonth.Value.Month, row)
                DtToDt = New DateTime(dtp_ShiftMonth.Value.Year, dtp_ShiftMonth.Value.Month, rows1)
                blnDatesRead = True
                Dim objShiftEntry As New frmManual_Shift(intRosterID, intShiftGroup, CInt(intMaxEmpId.ToString), DtFrDt, DtToDt, strDatabaseType)
                objShiftEntry.ShowInTaskbar = False
                objShiftEntry.ShowDialog()
                Fill_ShiftCalender()
            End If
        Catch ex As Exception
            ' Before the dates are built, any failure, including no selected scheduler item, shows
            ' the invalid-range warning.
            If blnDatesRead Then MsgBox(ex.Message) Else MessageBox.Show("Invalid Date Selection.....", "Please Select Valid Date Range", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
#End Region
#Region "Drag Window"

    ''' <summary>
    ''' Draws a one-pixel blue frame only when the control being painted is the form itself, matched
    ''' by Name. Width - 1 and Height - 1 keep the right and bottom edges inside the drawable area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim Ctrl As Control
        Ctrl = CType(sender, Control)
        If Ctrl.Name = Me.Name Then
            Dim Pa As Graphics = e.Graphics
            Dim Pp As Pen = Pens.Blue
            Dim Rr As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            Pa.DrawRectangle(Pp, Rr)
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Repaints the whole form through the base class so BorderPaint can redraw the full frame.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnl_Header.MouseDown
        ' Releasing mouse capture and sending WM_NCLBUTTONDOWN with hit-test value 2 (HTCAPTION)
        ' makes Windows treat the press as a title-bar press, so dragging the header panel moves
        ' the form.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, 2, 0)
    End Sub

#End Region

    ''' <summary>
    ''' Saves the shift group text as it stands when the combo is clicked, before the user picks a
    ''' new one; skipped while the form is loading.
    ''' </summary>
    Private Sub ddl_ShiftGroup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ddl_ShiftGroup.Click
        If blnFormLoad Then Exit Sub
        strPrevShiftGrp = ddl_ShiftGroup.Text.Trim
    End Sub
End Class
