' Records compensatory-off leave for one employee, counted either against earned attendance days
' or against overtime, and lists, edits or deletes the entries already on file. The caller passes
' a call type (NEW, MODIFY or VIEW), the employee id, a selected-record table and a database type.
' Load fills the combos and grids through BCLCommonMaster lookups keyed by strings and enables
' controls for that mode. Save runs CheckControl, then AddCompoffLeaveEntry or UpdateCompoffEntry;
' both first run Update_CompoffDays, which stamps earned days with int_maxTran, and then write the
' master row under the same Tran_id. Selecting a grid row loads intMaxId and int_maxTran, which
' update and delete then use, while blnDataLoad keeps combo and grid handlers quiet during
' reloads.
Imports BCLWorkforce
Public Class FrmCompOffEntry

#Region "Dll Import"
    ''' <summary>
    ''' Declared with Int32 parameters and called only from lbl_Header_MouseDown, where it posts a
    ''' non-client mouse-down so the header can drag the form.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Int32, ByVal lParam As Int32) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    ''' <summary>
    ''' WM_NCLBUTTONDOWN is the Win32 non-client left-button-down message, and HT_CAPTION is the
    ''' hit-test code for the caption area. Together they make Windows treat the click as a press on
    ''' a title bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
#End Region

#Region "Defined Variables"

    'strCallType : Used to get information about form call type.
    '               --> like is form call for New record or for Modify/Update record
    'strFormHeader : Used to get information about form name 
    '                --> (Here, Form name replace heading of input forms)
    'objDataSet : Declare as Public visible to all sub procedure. Declared as Dataset.
    'dataRow : Declare as New Row type variable
    'blnNew,blnEdit,blnView : Boolean type variable used to check condition for type of form call
    'strFormEntry : Used to check whether user donot enter
    '               blank value in textfield for master table (NULL not allowed)
    'Autoprocess : used to get value from Config file that particular we need to Auto 
    '              increment or manual
    'strNewText : used to get value from dashboard form to fill in Date box
    'EmpID_AutoCode : used to get value if "Autoprocess" variable contain "Auto" value.

    Dim objDataSet As DataSet
    ''' <summary>
    ''' Set only in Load from the call type. NEW sets blnNew and MODIFY sets blnEdit, while VIEW or
    ''' any other value clears both, so btn_Save_Click then does nothing.
    ''' </summary>
    Dim blnNew As Boolean
    Dim blnEdit As Boolean
    ''' <summary>
    ''' While True, the year and month SelectedIndexChanged handlers and the grid CellEnter handler
    ''' return at once, so rebinding lists does not start reloads or overwrite the editing controls.
    ''' </summary>
    Dim blnDataLoad As Boolean
    Dim strCallType As String
    Dim strFormHeader As String
    Dim strEmpName As String
    Dim strFormEntry As String
    Dim _strDbType As String

    Dim strAutoProcess, strNewText, strFormName, strEmpNm As String
    Dim strTagType As String
    Dim strNm As String
    Dim strFile As String

    ''' <summary>
    ''' Holds the caller's selected-record table. Its first row supplies leave_group and the
    ''' employee name, and the table is passed on unchanged to the consumed-days form.
    ''' </summary>
    Dim Dt_SelectedMaster As New DataTable
    Dim blnLoad, blnSizeChange As Boolean
    Dim blnadd, blndelete As Boolean
    Dim strDatabaseType As String

    'Rule Three Datatable
    Dim Dt_LeaveCombo As New DataTable
    Dim Dt_ApprovalCombo As New DataTable
    Dim Dt_EmpLeave_Taken As New DataTable
    Dim Dt_YearCombo, Dt_MonthCombo As New DataTable
    Dim Dt_PrvLeavetaken As New DataTable
    ''' <summary>
    ''' One row per earned comp-off day from LEAVE_COMPOF_DATE. CheckControl compares its row count
    ''' with the requested day count, and Update_CompoffDays indexes it by day offset, so row order
    ''' decides which earned day is used for each leave day.
    ''' </summary>
    Dim Dt_CompoffBalance As New DataTable
    ''' <summary>
    ''' Entries already on file for the employee under the option currently checked. Fill_LeaveTaken
    ''' filters its DefaultView by year and month and copies the result into Dt_EmpLeave_Taken,
    ''' which is what the grid shows.
    ''' </summary>
    Dim Dt_CompoffTaken As New DataTable
    Dim dt_updatecompoff As New DataTable
    ''' <summary>
    ''' Backup-employee choices plus one added blank row with Eid 0. Get_Master_Id maps the combo
    ''' text back to Eid through this table.
    ''' </summary>
    Dim Dt_Backupemp As New DataTable
    'Declaration of Integer Variable
    Dim intEmpID, intLeavGroup, intMaxId, intCount, i, i1, int_maxTran As Integer
    ''' <summary>
    ''' inttakenval is the inclusive day count of the entry last entered in the grid, set in
    ''' CellEnter. It stays 0 in NEW mode because CellEnter returns early there. intApproval_Id
    ''' comes from Get_Master_Id. The shown code passes intLeave_Id to the limit lookups but never
    ''' assigns it.
    ''' </summary>
    Dim intIndex, inttakenval, intApproval_Id, intLeave_Id, intTran_id As Integer
    ''' <summary>
    ''' Eid of the chosen backup employee, refreshed by Get_Master_Id. If the combo text matches no
    ''' row, it keeps its previous value.
    ''' </summary>
    Dim intBackupemp_Id As Integer
    Dim Min_date, Max_date As DateTime
    Dim intYear, intMonth As Integer
    Dim strShowMessage, Backupempreq As String
    Dim IsTlallocate As String
#End Region

#Region "Default Constructor"

    ''' <summary>
    ''' blnDataLoad is raised before InitializeComponent so that events fired while the designer
    ''' sets up controls hit the early-return guards.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        blnDataLoad = True
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

#Region "Form Call Constructor"
    ''' <summary>
    ''' Stores the arguments for Load. leave_group and Employee Name are read only when the table
    ''' has at least one row; otherwise intLeavGroup stays 0 and strEmpName stays Nothing. Any
    ''' strDbtype other than "ACCESS" takes the non-Access SQL paths below.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal intLeaveGrp_Id As Integer = 0, Optional strDbtype As String = "SQL")
        ' This call is required by the Windows Form Designer.
        strCallType = CallType
        strNewText = strAddText
        intEmpID = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strFormName = frmHeaderName
        If Not Dt_SelectedMaster Is Nothing Then
            If Dt_SelectedMaster.Rows.Count > 0 Then
                intLeavGroup = Dt_Selected_Record.Rows(0).Item("leave_group")
                strEmpName = Dt_Selected_Record.Rows(0).Item("Employee Name")
            End If
        End If
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub
#End Region

#Region "Form Load"
    ''' <summary>
    ''' Sets up the form for the requested mode. Every mode fills the combos, the balance grid and
    ''' the taken grid, then applies the year and month filter once blnDataLoad is cleared. Any
    ''' exception is reported through ShowErrorMessage, and the form stays open.
    ''' </summary>
    Private Sub FrmCompOffEntry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim Prv_Color As System.Drawing.Color
            blnDataLoad = True
            ModTheme.Apply_theme(Me, ModTheme.gHeadColor, ModTheme.gBodyColor, ModTheme.gGridColor, Prv_Color, ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)
            Lbl_EmpName.Text = strEmpName
            dtpfromCon.Enabled = False
            dtpToDateCon.Enabled = False
            ' Runs before the mode branches, so the backup-employee combo is shown or hidden in
            ' every mode, VIEW included.
            checkbackustatus()
            ' The call type is compared after ToUpper, so the case the caller uses does not
            ' matter. A value matching none of the three branches fills no lists.
            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False
                fill_combo()
                Fill_CompoffBal()
                Fill_CompoffTaken()
                ' Reserves the next transaction and entry ids up front so CheckControl's lookups
                ' have an id to send before saving. AddCompoffLeaveEntry reads both again at
                ' insert time.
                int_maxTran = GetMaxTranID()
                intMaxId = LoadMaxCompoffID()
                ddl_Year.Enabled = False
                dgv_CompoffTaken.Enabled = True
                CMS_taken_leave.Enabled = False
                ' The date pickers and the attendance option are set after clearing, so a new
                ' entry starts as a one-day range on today's date against attendance.
                ModGeneral.Clear_Control(Me)
                dtpFrom.Value = Date.Now
                dtpTo.Value = Date.Now
                ' If this changes the option, it raises CheckedChanged, which reloads the taken
                ' grid for attendance.
                rbtn_CompoffAtt.Checked = True
            ElseIf strCallType.ToUpper = "MODIFY" Then
                blnNew = False
                blnEdit = True
                fill_combo()
                Fill_CompoffBal()
                Fill_CompoffTaken()
                ' In MODIFY mode an empty list of entries for the checked option means there is
                ' nothing to edit, so the form closes before any further setup.
                If rbtn_CompoffAtt.Checked Then
                    If Dt_CompoffTaken.Rows.Count = 0 Then
                        MessageBox.Show("No Record Found for Selected Employee ", "Confirmation ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Me.Close()
                        Exit Sub
                    End If
                ElseIf rbtn_CompoffOT.Checked Then
                    If Dt_CompoffTaken.Rows.Count = 0 Then
                        MessageBox.Show("No Record Found for Selected Employee ", "Confirmation ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Me.Close()
                        Exit Sub
                    End If
                End If
                ddl_Year.Enabled = True
                dgv_CompoffTaken.Focus()
                CMS_taken_leave.Enabled = True
                dgv_CompoffTaken.Focus()
                dtpfromCon.Enabled = False
                dtpToDateCon.Enabled = False
            ElseIf strCallType.ToUpper = "VIEW" Then
                blnNew = False
                blnEdit = False
                dgv_CompoffTaken.Focus()
                fill_combo()
                Fill_CompoffBal()
                Fill_CompoffTaken()
                If rbtn_CompoffAtt.Checked Then
                    If Dt_CompoffTaken.Rows.Count = 0 Then
                        MessageBox.Show("No Record Found for Selected Employee ", "Confirmation ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Me.Close()
                        Exit Sub
                    End If
                ElseIf rbtn_CompoffOT.Checked Then
                    If Dt_CompoffTaken.Rows.Count = 0 Then
                        MessageBox.Show("No Record Found for Selected Employee ", "Confirmation ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                End If
                ddl_Year.Enabled = False
                dtpFrom.Enabled = False
                dtpTo.Enabled = False
                ddl_ApprovedBy.Enabled = False
                ddl_month.Enabled = True
                CMS_taken_leave.Enabled = False
                dtpfromCon.Enabled = False
                dtpToDateCon.Enabled = False
                btn_Save.Enabled = False
                ddl_month.Enabled = False
                txt_reason.Enabled = False
                txtRemark.Enabled = False
                ddl_BackupEmp.Enabled = False
            End If
            ' Cleared before Fill_LeaveTaken so later combo changes refilter the grid.
            ' Fill_CompoffTaken has already left the flag False by this point.
            blnDataLoad = False
            Fill_LeaveTaken()
            blndelete = False
            ' With the ACCESS database type only attendance-based comp-off is offered, because the
            ' overtime option is hidden.
            If strDatabaseType = "ACCESS" Then
                rbtn_CompoffOT.Visible = False
            End If
            ' Paint draws the border, and Resize invalidates the whole form so the border is
            ' redrawn at the new size rather than only in newly exposed areas.
            AddHandler Me.Paint, AddressOf Me.BorderPaint
            AddHandler Me.Resize, AddressOf Me.Invalidate
            ' DropDownList style makes these combos select-only, so their text always matches a
            ' bound row, which the text-based lookups in Get_Master_Id and Fill_LeaveTaken depend
            ' on.
            ddl_ApprovedBy.DropDownStyle = CustomComboBox.CustomDropDownStyle.MTGCComboBoxStyle_DropDownList
            ddl_month.DropDownStyle = CustomComboBox.CustomDropDownStyle.MTGCComboBoxStyle_DropDownList
            ddl_Year.DropDownStyle = CustomComboBox.CustomDropDownStyle.MTGCComboBoxStyle_DropDownList
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Form Header"
    Private Sub btn_Exit_Click(sender As System.Object, e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Draws a one-pixel blue frame just inside the form's edges. The name check limits drawing to
    ''' paints raised for the form itself.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim ctl As Control = CType(sender, Control)
        If ctl.Name = Me.Name Then
            Dim g As Graphics = e.Graphics
            Using borderPen As New Pen(Color.Blue)
                ' Width-1 and Height-1 are used because DrawRectangle draws the right and bottom
                ' edges at x+width and y+height. With the full size those edges would fall one
                ' pixel outside the visible area.
                Dim borderRect As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
                g.DrawRectangle(borderPen, borderRect)
            End Using
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' An adapter with an event-handler signature so Resize can be wired to it. It calls MyBase to
    ''' reach Control.Invalidate rather than this overload.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' ReleaseCapture drops the mouse capture the panel or label took on mouse-down. The posted
    ''' caption hit then lets Windows run its normal window-move loop, so dragging the header moves
    ''' the form.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown, lbl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
#End Region

#Region "CheckControl"
    ''' <summary>
    ''' Returns True only by reaching the final assignment. Every early Exit Function and every
    ''' caught exception leaves the default False. Checks run cheapest first: approver, date order,
    ''' balance and record presence, overlap lookups, the balance count, the leave rules from
    ''' GETLEAVE, and the backup-employee conflicts.
    ''' </summary>
    Function CheckControl() As Boolean
        Try
            ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            If ddl_ApprovedBy.Text = "" Then
                ' IsInvalidField is treated as passing when it returns True; a False result ends
                ' validation here and at the backup-employee check below.
                If Not ModGeneral.IsInvalidField(ddl_ApprovedBy, ep, "Approved by is Required!", "Require!") Then
                    Exit Function
                End If
            End If
            ' Only the date parts are compared, so the time of day that Date.Now leaves in the
            ' pickers does not matter.
            If dtpFrom.Value.Date > dtpTo.Value.Date Then
                MessageBox.Show("Sorry... Invalid date selection", "Verify date", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If

            ' A new attendance-based entry needs at least one earned day row before anything else
            ' is checked.
            If rbtn_CompoffAtt.Checked Then
                If blnNew = True Then
                    If Dt_CompoffBalance.Rows.Count = 0 Then
                        MessageBox.Show("Not Eligible for CompOff ,Please Check Attendance Status", "Confirmation ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Function
                    End If
                End If
            End If
            If blnEdit Then
                If rbtn_CompoffAtt.Checked Then
                    If Dt_CompoffTaken.Rows.Count = 0 Then
                        MessageBox.Show("No Record Found for Selected Employee ", "Confirmation ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Function
                    End If
                ElseIf rbtn_CompoffOT.Checked Then
                    If Dt_CompoffTaken.Rows.Count = 0 Then
                        MessageBox.Show("No Record Found for Selected Employee ", "Confirmation ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Function
                    End If
                End If
            End If
            'Checking Existing leave taken
            Dim Dt_CheckExistleave As New DataTable
            Dim Dt_Checkabsent As New DataTable
            Dim Dt_Alreadyavailed As New DataTable
            Dim Ds_CheckExist As DataSet
            ' EXISTCOFFDATE returns three tables for the employee and range, and the current
            ' intMaxId is sent with them. A row in any of the three blocks saving, each with its
            ' own message.
            Using Obj_leavemst = New BCLCommonMaster(G_ConString, "EXISTCOFFDATE", strDatabaseType, 1)
                Ds_CheckExist = Obj_leavemst.Execute_StoredProcedure(intEmpID, dtpFrom.Value.Date, dtpTo.Value.Date, intMaxId, strDatabaseType, 0, "")
            End Using
            Dt_CheckExistleave = Ds_CheckExist.Tables("Attendance_info")
            Dt_Checkabsent = Ds_CheckExist.Tables("Attendance_info1")
            Dt_Alreadyavailed = Ds_CheckExist.Tables("Attendance_info2")
            If Dt_CheckExistleave.Rows.Count > 0 Then
                MessageBox.Show("Compoff Already avail in Selected Period", "Validation ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            If Dt_Checkabsent.Rows.Count > 0 Then
                MessageBox.Show("No Absent found for Selected Period to avail Compoff ", "Validation ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            If Dt_Alreadyavailed.Rows.Count > 0 Then
                MessageBox.Show("Compoff Already taken in Selected Period", "Validation ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            'If CompOFf Against Att 
            Dim leaveDays As Integer = DateAndTime.DateDiff(DateInterval.Day, dtpFrom.Value.Date, DateAdd(DateInterval.Day, 1, dtpTo.Value.Date))
            If rbtn_CompoffAtt.Checked Then
                ' The earned-day rows must cover the requested days less inttakenval. A new 3-day
                ' entry needs 3 rows. Editing a 2-day entry into a 3-day one needs 3 - 2 = 1 row.
                If Dt_CompoffBalance.Rows.Count < CInt(leaveDays - inttakenval) Then
                    MessageBox.Show("Sorry... Invalid date selection ", "Validation ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If
            End If
            'Check Leave Validation
            Dim Dt_Leave As DataTable
            ' MaxAlwdMonthly and MaxContinue are declared String and filled from
            ' Convert.ToDecimal, so the comparisons with 0 and with Decimal totals below convert
            ' them back implicitly.
            Dim gender, agnst_Gender, is_encash, MaxAlwdMonthly, MaxContinue As String
            Using O_FillOBJ = New BCLCommonMaster(G_ConString, "GETLEAVE", strDatabaseType, 1)
                Dt_Leave = O_FillOBJ.GetMaster(intEmpID, strDatabaseType).Tables("Master_info")
            End Using

            ' With no GETLEAVE row, the gender, approver, encashment, monthly and continuous-limit
            ' checks are all skipped. The backup-employee checks after this block still run.
            If Dt_Leave.Rows.Count > 0 Then
                gender = Dt_Leave.Rows(0).Item("empgender")
                agnst_Gender = Dt_Leave.Rows(0).Item("Gender")
                is_encash = Dt_Leave.Rows(0).Item("is_encash")
                MaxAlwdMonthly = Convert.ToDecimal(Dt_Leave.Rows(0).Item("MaxAlwdMonthly"))
                MaxContinue = Convert.ToDecimal(Dt_Leave.Rows(0).Item("MaxContinue"))
                ' This overwrites the Backupempreq value that checkbackustatus set at load, so
                ' validation follows the GETLEAVE result.
                Backupempreq = Dt_Leave.Rows(0).Item("BackupEmp_Req")
                IsTlallocate = Dt_Leave.Rows(0).Item("IsTlAllocate")
                If Backupempreq.ToUpper = "YES" Then
                    If ModGeneral.IsInvalidField(ddl_BackupEmp, ep, "Backup Emp is Required!", "Require!") Then
                    Else
                        Exit Function
                    End If
                End If
                ' The employee's gender must equal the gender the leave rule is set for, compared
                ' as plain values.
                If gender <> agnst_Gender Then
                    MessageBox.Show("This Compoff  not allowed, Gender mismatched", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If
                ' ISTLALLOCATE is sent the logged-in user id (intGlobalUserID) and must return a
                ' row. A CheckTLstatus of 0 stops the save with the approver message.
                If IsTlallocate.ToUpper = "YES" Then
                    Dim Dt_Tlallocate As New DataTable
                    Using O_Obj As BCLCommonMaster = New BCLCommonMaster(G_ConString, "ISTLALLOCATE", strDatabaseType, 1)
                        objDataSet = O_Obj.Execute_StoredProcedure(intEmpID.ToString(), dtpFrom.Value.Date, dtpTo.Value.Date, intGlobalUserID, strDatabaseType, 0, "")
                        Dt_Tlallocate = objDataSet.Tables(0)
                    End Using
                    If Dt_Tlallocate.Rows(0).Item("CheckTLstatus") = 0 Then
                        MessageBox.Show("This Compoff can be assigned by the employee’s leave approver.", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Function
                    End If
                End If
                ' An encashable rule does not block the entry. It asks the user to confirm, and
                ' any answer but Yes stops validation.
                If is_encash.ToUpper = "YES" Then
                    Dim objResult As DialogResult
                    objResult = MessageBox.Show("This Compoff is encashable, Do you still want to mark as Compoff entry?", "Information", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If objResult <> Windows.Forms.DialogResult.Yes Then
                        Exit Function
                    End If
                End If
                Dim Dt_Maxact As New DataTable
                Dim Dt_Maxact1 As New DataTable
                ' Refreshes intApproval_Id and intBackupemp_Id from the combo text. The limit
                ' lookups below are sent intLeave_Id.
                Get_Master_Id()
                Using O_FillOBJ = New BCLCommonMaster(G_ConString, "MAX_LEAVEALLOWED", strDatabaseType, 1)
                    objDataSet = O_FillOBJ.Execute_StoredProcedure(intEmpID.ToString(), dtpFrom.Value.Date, dtpTo.Value.Date, intLeave_Id, strDatabaseType, 0, "")
                    Dt_Maxact = objDataSet.Tables(0)
                End Using
                ' Adds the requested days to each of the two totals returned by MAX_LEAVEALLOWED.
                ' A limit of 1 with a total of 1 and a 2-day request gives 3 > 1 and blocks. A
                ' MaxAlwdMonthly of 0 turns the check off.
                If Dt_Maxact.Rows.Count > 0 Then
                    Dim FirstTaken, lasttaken As Decimal
                    Dim setFirstTaken1, setlasttaken As Decimal
                    FirstTaken = Convert.ToDecimal(Dt_Maxact.Rows(0).Item("sumfirsttaken").ToString())
                    lasttaken = Convert.ToDecimal(Dt_Maxact.Rows(0).Item("sumlasttaken").ToString())
                    setFirstTaken1 = FirstTaken + leaveDays
                    setlasttaken = lasttaken + leaveDays
                    If MaxAlwdMonthly > 0 And setFirstTaken1 > MaxAlwdMonthly Then
                        MessageBox.Show("Monthly allowed leaved exceeded, Compoff", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Function
                    ElseIf MaxAlwdMonthly > 0 And setlasttaken > MaxAlwdMonthly Then
                        MessageBox.Show("Monthly allowed leaved exceeded, Compoff", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Function
                    End If
                End If
                Using O_FillOBJ = New BCLCommonMaster(G_ConString, "MAX_CONTALWD", strDatabaseType, 1)
                    objDataSet = O_FillOBJ.Execute_StoredProcedure(intEmpID.ToString(), dtpFrom.Value.Date, dtpTo.Value.Date, intLeave_Id, strDatabaseType, 0, "")
                    Dt_Maxact1 = objDataSet.Tables(0)
                End Using
                ' MAX_CONTALWD's maxcontinuedata is compared with MaxContinue as returned, without
                ' adding leaveDays. A MaxContinue of 0 turns the check off.
                If Dt_Maxact1.Rows.Count > 0 Then
                    Dim taken As Decimal
                    taken = Convert.ToDecimal(Dt_Maxact1.Rows(0).Item("maxcontinuedata").ToString())
                    If MaxContinue > 0 And taken > MaxContinue Then
                        MessageBox.Show("Maximum continue leaved not allowed greater than!, " & MaxContinue & "", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Function
                    End If
                End If
            End If
            'if apps for CompOff yes than If select same emp as backup employee, then alert msg showed or not allowed to use as backup employee
            Dim Dt_BackupCheck As New DataTable
            ' Called again because the block above runs only when GETLEAVE returned a row, and
            ' intBackupemp_Id must match the current backup combo text before the conflict lookup.
            Get_Master_Id()
            Using O_FillOBJ = New BCLCommonMaster(G_ConString, "BACKUPEMP_VALIDATION", strDatabaseType, 1)
                ' BACKUPEMP_VALIDATION takes the entry id, the range, the employee and the backup
                ' employee id, and must return a row with twelve count columns. Any count above
                ' zero blocks saving.
                objDataSet = O_FillOBJ.Execute_StoredProcedure(intMaxId.ToString(), dtpFrom.Value.Date, dtpTo.Value.Date, intEmpID, strDatabaseType, intBackupemp_Id, "")
                Dt_BackupCheck = objDataSet.Tables("Attendance_info")
            End Using
            ' Columns one to four and nine to twelve refer to the chosen backup employee being
            ' busy or on leave. Five to eight refer to the employee being a backup for someone
            ' else in the range.
            If Dt_BackupCheck.Rows(0).Item("firstresult") > 0 Then
                MessageBox.Show("" & ddl_BackupEmp.Text.Trim & " already use as backup employee for same selected period", "Please select another employee", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            If Dt_BackupCheck.Rows(0).Item("secondresult") > 0 Then
                MessageBox.Show("" & ddl_BackupEmp.Text.Trim & " already use as backup employee for same selected period", "Please select another employee", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            If Dt_BackupCheck.Rows(0).Item("thirdresult") > 0 Then
                MessageBox.Show("" & ddl_BackupEmp.Text.Trim & " already use as backup employee for same selected period", "Please select another employee", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            If Dt_BackupCheck.Rows(0).Item("fourresult") > 0 Then
                MessageBox.Show("" & ddl_BackupEmp.Text.Trim & " already use as backup employee for same selected period", "Please select another employee", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            If Dt_BackupCheck.Rows(0).Item("fiveresult") > 0 Then
                MessageBox.Show("Leave not allowed.If employee as a backup employee for same selected period", "Please select another date to assign Compoff", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            If Dt_BackupCheck.Rows(0).Item("sixresult") > 0 Then
                MessageBox.Show("Leave not allowed.If employee as a backup employee for same selected period", "Please select another date to assign Compoff", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            If Dt_BackupCheck.Rows(0).Item("sevenresult") > 0 Then
                MessageBox.Show("Leave not allowed.If employee as a backup employee for same selected period", "Please select another date to assign Compoff", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            If Dt_BackupCheck.Rows(0).Item("eightresult") > 0 Then
                MessageBox.Show("Leave not allowed.If employee as a backup employee for same selected period", "Please select another date to assign Compoff", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            If Dt_BackupCheck.Rows(0).Item("nineresult") > 0 Then
                MessageBox.Show("" & ddl_BackupEmp.Text.Trim & " already have on leave for selected period, Don't use as backup employee", "Please select another employee", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            If Dt_BackupCheck.Rows(0).Item("tenresult") > 0 Then
                MessageBox.Show("" & ddl_BackupEmp.Text.Trim & " already have on leave for selected period, Don't use as backup employee", "Please select another employee", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            If Dt_BackupCheck.Rows(0).Item("elevenresult") > 0 Then
                MessageBox.Show("" & ddl_BackupEmp.Text.Trim & " already have on leave for selected period, Don't use as backup employee", "Please select another employee", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            If Dt_BackupCheck.Rows(0).Item("twelveresult") > 0 Then
                MessageBox.Show("" & ddl_BackupEmp.Text.Trim & " already have on leave for selected period, Don't use as backup employee", "Please select another employee", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            CheckControl = True
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
#End Region

#Region "Fill Combo"
    ''' <summary>
    ''' Rebinds the approver, year, month and backup-employee combos from lookups, then selects the
    ''' current year and filters the months for it. Load calls it before the flags are cleared, so
    ''' the month and year change handlers stay silent.
    ''' </summary>
    Private Sub fill_combo()
        Try
            Dt_ApprovalCombo = New DataTable
            Using O_FillOBJ = New BCLCommonMaster(G_ConString, "LEAVE_APPROVAL", strDatabaseType, 1)
                Dt_ApprovalCombo = O_FillOBJ.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            ' Clearing the index and items before each rebind keeps entries from an earlier load
            ' out of the new list. Approver index 0 is then selected as the default.
            ddl_ApprovedBy.SelectedIndex = -1
            ddl_ApprovedBy.Items.Clear()
            ddl_ApprovedBy.LoadingType = CustomComboBox.CaricamentoCombo.DatiDataTable
            ddl_ApprovedBy.SourceDataString = New String() {"name", "id"}
            ddl_ApprovedBy.SourceDataTable = Dt_ApprovalCombo
            ddl_ApprovedBy.SelectedIndex = 0

            Dim dr As DataRow
            Dim drMonth As DataRow
            Dt_YearCombo = New DataTable
            Using O_FillOBJ = New BCLCommonMaster(G_ConString, "LEAVE_TAKEN_YEAR", strDatabaseType, 1)
                ' Both the year and month lookups use the employee and today's date, with LYear
                ' used for display and filtering.
                Dt_YearCombo = O_FillOBJ.GetMasterById(intEmpID, Date.Now.Date, strDatabaseType, 0).Tables("Master_info")
            End Using
            ddl_Year.SelectedIndex = -1
            ddl_Year.Items.Clear()
            ddl_Year.LoadingType = CustomComboBox.CaricamentoCombo.DatiDataTable
            ddl_Year.SourceDataString = New String() {"LYear"}
            ddl_Year.SourceDataTable = Dt_YearCombo
            Dt_MonthCombo = New DataTable
            Using O_FillOBJ = New BCLCommonMaster(G_ConString, "LEAVE_TAKEN_MONTH", strDatabaseType, 1)
                Dt_MonthCombo = O_FillOBJ.GetMasterById(intEmpID, Date.Now.Date, strDatabaseType, 0).Tables("Master_info")
            End Using
            ' The added "All" row has LYear 0 and LMonth 0. Fill_LeaveMonth's "or LYear=0" filter
            ' keeps it for every year, and Fill_LeaveTaken reads month 0 as no month filter.
            drMonth = Dt_MonthCombo.NewRow
            drMonth.Item("LYear") = 0
            drMonth.Item("LMonth") = 0
            drMonth.Item("MName") = "All"
            Dt_MonthCombo.Rows.Add(drMonth)
            Call SortTable(Dt_MonthCombo, "LMonth")
            ddl_month.SelectedIndex = -1
            ddl_month.Items.Clear()
            ddl_month.LoadingType = CustomComboBox.CaricamentoCombo.DatiDataTable
            ddl_month.SourceDataString = New String() {"MName", "LMonth"}
            ddl_month.SourceDataTable = Dt_MonthCombo
            If ddl_month.Items.Count > 0 Then
                ddl_month.SelectedIndex = 0
            End If
            Using O_FillOBJ = New BCLCommonMaster(G_ConString, "BACKUP_EMP", strDatabaseType, 1)
                Dt_Backupemp = O_FillOBJ.GetMaster(intEmpID, strDatabaseType).Tables("Master_info")
            End Using
            ' Adds an empty backup choice with Eid 0, so a new entry can start with no backup
            ' chosen. In NEW mode index 0 is selected after sorting by Eid.
            dr = Dt_Backupemp.NewRow
            dr.Item("Eid") = 0
            dr.Item("Ename") = ""
            Dt_Backupemp.Rows.Add(dr)
            Call SortTable(Dt_Backupemp, "Eid")
            ddl_BackupEmp.SelectedIndex = -1
            ddl_BackupEmp.Items.Clear()
            ddl_BackupEmp.LoadingType = CustomComboBox.CaricamentoCombo.DatiDataTable
            ' The combo shows Ename, and Get_Master_Id finds the Eid from that text, so two
            ' employees with the same name resolve to the first match.
            ddl_BackupEmp.SourceDataString = New String() {"Ename", "Ecode"}
            ddl_BackupEmp.SourceDataTable = Dt_Backupemp
            If blnNew And ddl_BackupEmp.Items.Count > 0 Then
                ddl_BackupEmp.SelectedIndex = 0
            End If
            ' SelectedValue is set to the current year, and the month list is then narrowed to
            ' that year plus the "All" row.
            If ddl_Year.Items.Count > 0 Then
                ddl_Year.SelectedValue = Today.Date.Year
                Fill_LeaveMonth()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Maps the selected approver and backup-employee names back to their ids through
    ''' DataTable.Select. Single quotes are doubled so a name containing an apostrophe does not
    ''' break the filter expression. When a name matches nothing, the matching field keeps its old
    ''' value.
    ''' </summary>
    Private Sub Get_Master_Id()
        Try
            Dim Dr_Selected_Employee() As DataRow
            Dr_Selected_Employee = Dt_ApprovalCombo.Select("name='" & ddl_ApprovedBy.Text.Trim.Replace("'", "''") & "'")
            If Dr_Selected_Employee.Length > 0 Then
                intApproval_Id = Integer.Parse(Dr_Selected_Employee(0).Item("id"))
            End If
            Dr_Selected_Employee = Dt_Backupemp.Select("Ename='" & ddl_BackupEmp.Text.Trim.Replace("'", "''") & "'")
            If Dr_Selected_Employee.Length > 0 Then
                intBackupemp_Id = Integer.Parse(Dr_Selected_Employee(0).Item("Eid"))
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the earned days still on record for the employee. The date column is "Date_" with
    ''' ACCESS and "Date" otherwise, and that name is used both for the grid column and for the Min
    ''' and Max aggregates.
    ''' </summary>
    Private Sub Fill_CompoffBal()
        Try

            Using O_FillOBJ = New BCLCommonMaster(G_ConString, "LEAVE_COMPOF_DATE", strDatabaseType, 1)
                Dt_CompoffBalance = O_FillOBJ.GetMaster(intEmpID, strDatabaseType).Tables("Master_info")
            End Using
            Dim DCName As String = ""
            If strDatabaseType = "ACCESS" Then
                DCName = "Date_"
            Else
                DCName = "Date"
            End If

            ' The source is cleared before reassigning so the grid drops its old binding before
            ' the columns below are created against the new table.
            dgv_CompoffBalance.DataSource = Nothing
            dgv_CompoffBalance.DataSource = Dt_CompoffBalance
            dgv_CompoffBalance.CreateTextBox(DCName, "Date", 250, True, False)
            dgv_CompoffBalance.CreateTextBox("Att_month", "Date", 250, True, True)
            dgv_CompoffBalance.CreateTextBox("name", "Against", 150, True, True)
            dgv_CompoffBalance.CreateTextBox("is_approved", "Status", 135, True, True)
            dgv_CompoffBalance.CreateTextBox("is_used", "Status", 0, True, False)
            dgv_CompoffBalance.AllowUserToAddRows = False
            dgv_CompoffBalance.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_CompoffBalance.MultiSelect = False
            dgv_CompoffBalance.AllowUserToResizeRows = False


            Dim MinValue As DateTime
            Dim MaxValue As DateTime
            ' The earliest and latest earned dates go into the two disabled pickers to show the
            ' span of available days. With no rows, the pickers keep their earlier values.
            If Dt_CompoffBalance.Rows.Count > 0 Then
                MinValue = CType(Dt_CompoffBalance.Compute(" Min(" & DCName & ")", ""), Date)
                dtpfromCon.Value = MinValue
                MaxValue = CType(Dt_CompoffBalance.Compute(" Max(" & DCName & ")", ""), Date)
                dtpToDateCon.Value = MaxValue
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the existing entries from EMP_COMPOFFLEAVE_TAKEN or EMP_COMPOFFLEAVE_OT, depending
    ''' on the checked option, with a fixed placeholder date. With neither option checked,
    ''' Dt_CompoffTaken keeps its previous table. blnDataLoad is held True during rebinding so
    ''' CellEnter ignores row changes, and it is left False on return, including when Load calls
    ''' this.
    ''' </summary>
    Private Sub Fill_CompoffTaken()
        Try
            blnDataLoad = True
            If rbtn_CompoffAtt.Checked Then
                Using O_FillOBJ = New BCLCommonMaster(G_ConString, "EMP_COMPOFFLEAVE_TAKEN", strDatabaseType, 1)
                    Dt_CompoffTaken = O_FillOBJ.GetMasterById(intEmpID, "01/01/1900", strDatabaseType, 0).Tables("Master_info")
                End Using
            ElseIf rbtn_CompoffOT.Checked Then
                Using O_FillOBJ = New BCLCommonMaster(G_ConString, "EMP_COMPOFFLEAVE_OT", strDatabaseType, 1)
                    Dt_CompoffTaken = O_FillOBJ.GetMasterById(intEmpID, "01/01/1900", strDatabaseType, 0).Tables("Master_info")
                End Using
            End If

            dgv_CompoffTaken.DataSource = Nothing
            dgv_CompoffTaken.DataSource = Dt_CompoffTaken

            dgv_CompoffTaken.CreateTextBox("id", "id", 0, True, False)
            dgv_CompoffTaken.CreateTextBox("leave_type", "Type Name", 150, True, True)
            dgv_CompoffTaken.CreateTextBox("leave_id", "id", 100, True, False)
            dgv_CompoffTaken.CreateTextBox("leave_from", "From Date", 130, True, True)
            dgv_CompoffTaken.CreateTextBox("leave_till", "Till Date", 130, True, True)
            dgv_CompoffTaken.CreateTextBox("leave_status", "Duration", 130, True, True)
            dgv_CompoffTaken.CreateTextBox("reason", "id", 0, True, False)
            dgv_CompoffTaken.CreateTextBox("remarks", "id", 0, True, False)
            dgv_CompoffTaken.CreateTextBox("approval", "Approval", 130, True, True)
            dgv_CompoffTaken.CreateTextBox("Backup_emp", "Backup_emp", 0, True, False)
            dgv_CompoffTaken.CreateTextBox("LMonth", "id", 0, True, False)
            dgv_CompoffTaken.CreateTextBox("LYear", "id", 0, True, False)
            dgv_CompoffTaken.CreateTextBox("taken", "No.of days", 100, True, True)
            dgv_CompoffTaken.CreateTextBox("approval_id", "id", 0, True, False)
            dgv_CompoffTaken.CreateTextBox("start_time", "id", 0, True, False)
            dgv_CompoffTaken.CreateTextBox("end_time", "id", 0, True, False)
            dgv_CompoffTaken.CreateTextBox("Tran_id", "id", 0, True, False)
            dgv_CompoffTaken.CreateTextBox("Att_month", "CompOff Days", 310, True, True)
            dgv_CompoffTaken.AllowUserToAddRows = False
            dgv_CompoffTaken.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_CompoffTaken.MultiSelect = False
            dgv_CompoffTaken.AllowUserToResizeRows = False

            blnDataLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Narrows the month combo to the selected year plus the "All" row. Empty year text becomes 0,
    ''' which leaves only "All". It then tries to select the current month by its full name in the
    ''' current culture's format.
    ''' </summary>
    Private Sub Fill_LeaveMonth()
        Try
            If Dt_MonthCombo.Rows.Count > 0 Then
                ddl_month.Items.Clear()
                intYear = Convert.ToInt32(IIf(ddl_Year.Text = "", 0, ddl_Year.Text))
                Dt_MonthCombo.DefaultView.RowFilter = "LYear=" & intYear & " or LYear=0"
                ddl_month.SourceDataTable = Dt_MonthCombo.DefaultView.ToTable
                If ddl_month.Items.Count > 0 Then
                    ddl_month.SelectedValue = DateTime.Today.ToString("MMMM")
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Turns the month text into a number through Dt_MonthCombo, and "All" gives 0. Year Y with
    ''' month 3 filters on "LYear=Y and LMonth=3", and "All" filters on the year alone. The filtered
    ''' rows are copied into Dt_EmpLeave_Taken, which the grid and CellEnter then read.
    ''' </summary>
    Private Sub Fill_LeaveTaken()
        Try
            Dim Dr_Selected_Record() As DataRow
            intMonth = 0
            If Dt_MonthCombo.Rows.Count > 0 Then
                Dr_Selected_Record = Dt_MonthCombo.Select("MName='" & ddl_month.Text.Trim & "'")
                If Dr_Selected_Record.Length > 0 Then
                    intMonth = Integer.Parse(Dr_Selected_Record(0).Item("LMonth"))
                End If
                intYear = Integer.Parse(IIf(ddl_Year.Text.Trim = "", "0", ddl_Year.Text.Trim))
                If intMonth = 0 Then
                    Dt_CompoffTaken.DefaultView.RowFilter = "LYear=" & intYear.ToString & ""
                Else
                    Dt_CompoffTaken.DefaultView.RowFilter = "LYear=" & intYear.ToString & " and LMonth=" & intMonth.ToString & " "
                End If
                Dt_EmpLeave_Taken = Dt_CompoffTaken.DefaultView.ToTable
                dgv_CompoffTaken.DataSource = Dt_EmpLeave_Taken.DefaultView
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "ComboBox Selected index"
    ''' <summary>
    ''' A year change first rebuilds the month list for that year and then refilters the entries.
    ''' Both are skipped while blnDataLoad is set.
    ''' </summary>
    Private Sub ddl_Year_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ddl_Year.SelectedIndexChanged
        Try
            If blnDataLoad = True Then Exit Sub
            Fill_LeaveMonth()
            Fill_LeaveTaken()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' A month change only refilters the entries already loaded and does not query again.
    ''' </summary>
    Private Sub ddl_month_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ddl_month.SelectedIndexChanged
        Try
            If blnDataLoad = True Then Exit Sub
            Fill_LeaveTaken()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region
#Region "Button Save"
    ''' <summary>
    ''' Next entry id from the LEAVE_ENTRY key. If the call fails, the message is shown and the
    ''' function returns Integer's default 0.
    ''' </summary>
    Function LoadMaxCompoffID() As Integer
        Using OBJ_comm As New BCLCommonMaster(G_ConString, "LEAVE_ENTRY", strDatabaseType, 1)
            Try
                Return OBJ_comm.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Next transaction id from the MAXLOADTRANID key, with the same message-and-return-0 behaviour
    ''' on failure.
    ''' </summary>
    Function GetMaxTranID() As Integer
        Using OBJ_comm As New BCLCommonMaster(G_ConString, "MAXLOADTRANID", strDatabaseType, 1)
            Try
                Return OBJ_comm.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Marks the earned days this entry uses. For attendance in edit mode, it first releases every
    ''' day holding int_maxTran and reloads the balance so those days become available again. Day i
    ''' of the range is then stamped against balance row i if that row is "Available". From the 10th
    ''' for 3 days, rows 0, 1 and 2 get taken dates of the 10th, 11th and 12th. For overtime, the
    ''' COFFAGNSTOT procedure does the work.
    ''' </summary>
    Function Update_CompoffDays() As Boolean
        Try
            Dim sqlstr As String
            Dim i, selectionType As Integer
            Dim Dt As Date
            Dim blnUpdate As Boolean
            Dim leaveDays As Integer = DateAndTime.DateDiff(DateInterval.Day, dtpFrom.Value.Date, DateAdd(DateInterval.Day, 1, dtpTo.Value.Date))
            sqlstr = ""
            If rbtn_CompoffAtt.Checked Then
                If blnEdit Then
                    selectionType = 1
                    sqlstr = ""
                    ' ACCESS needs False and null for the flag and date, while the other path
                    ' writes 0 and ''.
                    If strDatabaseType = "ACCESS" Then
                        sqlstr = "update emp_compoffdays set Is_used=False,Taken_date=null,Tran_id=0,Taken_As='' where Tran_id=" & int_maxTran & ""
                    Else
                        sqlstr = "update emp_compoffdays set Is_used=0,Taken_date='',Tran_id=0 , Taken_As ='' where Tran_id=" & int_maxTran & ""
                    End If
                    Using Obj_Dev As New BCLDevice(G_ConString, 0, strDatabaseType)
                        Obj_Dev.DeleteBackup(sqlstr, strDatabaseType)
                    End Using
                    ' Reloaded after the release so the loop below indexes the freed days as well.
                    Call Fill_CompoffBal()
                Else
                    selectionType = 0
                End If
                ' The days are stamped with int_maxTran as it stands now. AddCompoffLeaveEntry
                ' reads GetMaxTranID just before calling this function and writes the master row
                ' with that same value, so the days and the entry share a Tran_id.
                Dt = dtpFrom.Value
                If Dt_CompoffBalance.Rows.Count > 0 Then
                    For i = 0 To leaveDays - 1
                        sqlstr = ""
                        If Dt_CompoffBalance.Rows(i).Item("is_approved") = "Available" Then
                            If strDatabaseType = "ACCESS" Then
                                ' ACCESS takes the dates through cdate on a yyyy-MM-dd string and
                                ' matches the earned row by its Att_month, employee and the ATT
                                ' tag. The other path passes the same values to sp_update_Compoff.
                                sqlstr = "update emp_compoffdays set Is_used=1,Taken_date=cdate('" & Dt.AddDays(i).ToString("yyyy-MM-dd") & "'),Tran_id=" & int_maxTran & ",Taken_As ='COFF' where Att_month=cdate('" & Convert.ToDateTime(Dt_CompoffBalance.Rows(i).Item("Date_")).ToString("yyyy-MM-dd") & "') and Emp_id=" & intEmpID & " and agnst_tag ='ATT' "
                            Else
                                sqlstr = "exec sp_update_Compoff  @Taken_date='" & Dt.AddDays(i).ToString("yyyy-MM-dd") & "',@Tran_id=" & int_maxTran & ",@Att_month='" & Convert.ToDateTime(Dt_CompoffBalance.Rows(i).Item("Date")).ToString("yyyy-MM-dd") & "',@Emp_Id=" & intEmpID & " "
                            End If
                            Using Obj_Dev As New BCLDevice(G_ConString, 0, strDatabaseType)
                                blnUpdate = Obj_Dev.DeleteBackup(sqlstr, strDatabaseType)
                            End Using
                        End If
                    Next
                    ' blnUpdate holds only the result of the last statement run. If no row in the
                    ' range was "Available", it stays False and the function returns False, so no
                    ' master row is written.
                    If Not blnUpdate Then
                        Return False
                    End If
                End If
            ElseIf rbtn_CompoffOT.Checked Then
                Dim Dt_Availed As New DataTable
                Dim Ds_Availed As DataSet
                Using OBJ As New BCLCommonMaster(G_ConString, "COFFAGNSTOT", strDatabaseType, 1)
                    Ds_Availed = OBJ.Execute_StoredProcedure(intEmpID, dtpFrom.Value.Date, dtpTo.Value.Date, int_maxTran, strDatabaseType, 0, "")
                End Using
                Dt_Availed = Ds_Availed.Tables("Attendance_info")
                ' The procedure reports problems in a Caption column of its first row. Any
                ' non-empty text is shown and treated as failure.
                strShowMessage = Dt_Availed.Rows(0).Item("Caption")
                If strShowMessage.Length > 0 Then
                    MessageBox.Show(strShowMessage, "process not completed  ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End If
            Return True
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Reads a fresh transaction id, stamps the days through Update_CompoffDays, and only if that
    ''' succeeds inserts the master row with the same Tran_id. The entry id is read at insert time
    ''' rather than taken from Load. A failed AddMaster throws into the handler, so the function
    ''' returns False.
    ''' </summary>
    Function AddCompoffLeaveEntry() As Boolean
        Try
            Dim dr As DataRow
            Dim compoffDays As Integer
            Using OBJ_comm As New BCLCommonMaster(G_ConString, "MAXLOADTRANID", strDatabaseType, 1)
                int_maxTran = OBJ_comm.GetMaxMasterID(strDatabaseType)
            End Using
            If Update_CompoffDays() Then
                Get_Master_Id()
                Using OBJ_Master = New BCLCommonMaster(G_ConString, "COMPOFF_ENTRY", strDatabaseType, 1)
                    objDataSet = OBJ_Master.GetNewMasterDS()
                    dr = objDataSet.Tables("Master_info").NewRow
                    Using OBJ_comm As New BCLCommonMaster(G_ConString, "LEAVE_ENTRY", strDatabaseType, 1)
                        intMaxId = OBJ_comm.GetMaxMasterID(strDatabaseType)
                    End Using
                    dr("id") = intMaxId
                    dr("employee_id") = intEmpID
                    dr("leave_group") = intLeavGroup
                    ' Each comp-off entry is stored with the fixed leave_id "1010", as a full day,
                    ' approved ("A"), and with placeholder start and end times.
                    dr("leave_id") = "1010"
                    dr("leave_from") = dtpFrom.Value.Date
                    dr("leave_till") = dtpTo.Value.Date
                    dr("leave_status") = "Full Day"
                    ' The same inclusive count as CheckControl, so the 10th to the 12th records
                    ' taken = 3.
                    compoffDays = DateAndTime.DateDiff(DateInterval.Day, dtpFrom.Value.Date, DateAdd(DateInterval.Day, 1, dtpTo.Value.Date))
                    dr("taken") = compoffDays
                    dr("is_approved") = "A"
                    dr("approval_id") = intApproval_Id
                    dr("reason") = txt_reason.Text
                    dr("remarks") = txtRemark.Text
                    dr("backupemp_Id") = intBackupemp_Id
                    dr("start_time") = "1900-01-01 00:00:00.000"
                    dr("end_time") = "1900-01-01 00:00:00.000"
                    dr("Tran_id") = int_maxTran
                    objDataSet.Tables("Master_info").Rows.Add(dr)
                    If Not OBJ_Master.AddMaster(objDataSet, strDatabaseType) Then
                        Throw New Exception("Insert CompOff Master Failed")
                    End If
                    Return True
                End Using
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
#End Region
#Region "Button Update"
    ''' <summary>
    ''' Rewrites the entry chosen in the grid, using the intMaxId and int_maxTran that CellEnter
    ''' loaded, after Update_CompoffDays has released and re-stamped its days. Unlike the insert it
    ''' also sets pre_taken to 0. It returns True only when UpdateMaster succeeds.
    ''' </summary>
    Function UpdateCompoffEntry() As Boolean
        Try
            Dim dr As DataRow
            Dim compoffDays As Integer
            If Update_CompoffDays() Then
                Get_Master_Id()
                Using OBJ_Master = New BCLCommonMaster(G_ConString, "COMPOFF_ENTRY", strDatabaseType, 1)
                    objDataSet = OBJ_Master.GetNewMasterDS()
                    dr = objDataSet.Tables("Master_info").NewRow
                    dr("id") = intMaxId
                    dr("employee_id") = intEmpID
                    dr("leave_group") = intLeavGroup
                    dr("leave_id") = "1010"
                    dr("leave_from") = dtpFrom.Value.Date
                    dr("leave_till") = dtpTo.Value.Date
                    dr("leave_status") = "Full Day"
                    compoffDays = DateAndTime.DateDiff(DateInterval.Day, dtpFrom.Value.Date, DateAdd(DateInterval.Day, 1, dtpTo.Value.Date))
                    dr("taken") = compoffDays
                    dr("pre_taken") = 0
                    dr("is_approved") = "A"
                    dr("approval_id") = intApproval_Id
                    dr("reason") = txt_reason.Text
                    dr("remarks") = txtRemark.Text
                    dr("Tran_id") = int_maxTran
                    dr("backupemp_Id") = intBackupemp_Id
                    dr("start_time") = "1900-01-01 00:00:00.000"
                    dr("end_time") = "1900-01-01 00:00:00.000"
                    objDataSet.Tables("Master_info").Rows.Add(dr)
                    If Not OBJ_Master.UpdateMaster(objDataSet, strDatabaseType) Then
                        Throw New Exception("Update CompOff Master Failed")
                    Else
                        UpdateCompoffEntry = True
                    End If
                End Using
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Validates, asks for confirmation, then inserts in NEW mode or updates in MODIFY mode. The
    ''' form closes only on success; a failed insert or update shows a message and leaves it open
    ''' for retry.
    ''' </summary>
    Private Sub btn_Save_Click(sender As System.Object, e As System.EventArgs) Handles btn_Save.Click
        Try
            If CheckControl() Then
                If blnNew Then
                    If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        If AddCompoffLeaveEntry() Then
                            MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Me.Close()
                        Else
                            MessageBox.Show("Error during Save Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    End If
                ElseIf blnEdit Then
                    If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        If UpdateCompoffEntry() Then
                            MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Me.Close()
                        Else
                            MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region
#Region "TakenGrid Cell enter"
    ''' <summary>
    ''' Copies the entered row into the editing controls and loads the entry id, transaction id and
    ''' day count that validation, update and delete rely on. It is skipped while loading and in NEW
    ''' mode. DBNull values become 0, empty text or the placeholder date.
    ''' </summary>
    Private Sub dgv_CompoffTaken_CellEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_CompoffTaken.CellEnter
        Try
            If blnDataLoad = True Or blnNew = True Then Exit Sub
            intMaxId = IIf(IsDBNull(dgv_CompoffTaken.Item("id", e.RowIndex).Value), 0, dgv_CompoffTaken.Item("id", e.RowIndex).Value)
            dtpFrom.Value = CDate(IIf(IsDBNull(dgv_CompoffTaken.Item("leave_from", e.RowIndex).Value), "01/01/1900", dgv_CompoffTaken.Item("leave_from", e.RowIndex).Value))
            dtpTo.Value = CDate(IIf(IsDBNull(dgv_CompoffTaken.Item("leave_till", e.RowIndex).Value), "01/01/1900", dgv_CompoffTaken.Item("leave_till", e.RowIndex).Value))
            ' The approver and backup names are set as text, and Get_Master_Id later maps that
            ' text back to ids.
            ddl_ApprovedBy.Text = IIf(IsDBNull(dgv_CompoffTaken.Item("approval", e.RowIndex).Value) = True, "", dgv_CompoffTaken.Item("approval", e.RowIndex).Value)
            txt_reason.Text = IIf(IsDBNull(dgv_CompoffTaken.Item("reason", e.RowIndex).Value) = True, "", dgv_CompoffTaken.Item("reason", e.RowIndex).Value)
            txtRemark.Text = IIf(IsDBNull(dgv_CompoffTaken.Item("remarks", e.RowIndex).Value) = True, "", dgv_CompoffTaken.Item("remarks", e.RowIndex).Value)
            int_maxTran = CInt(IIf(IsDBNull(dgv_CompoffTaken.Item("Tran_id", e.RowIndex).Value) = True, 0, dgv_CompoffTaken.Item("Tran_id", e.RowIndex).Value))
            ddl_BackupEmp.Text = IIf(IsDBNull(dgv_CompoffTaken.Item("Backup_emp", e.RowIndex).Value) = True, "", dgv_CompoffTaken.Item("Backup_emp", e.RowIndex).Value)
            ' The entry's own inclusive day count, which CheckControl subtracts when checking the
            ' earned-day balance.
            inttakenval = DateAndTime.DateDiff(DateInterval.Day, dtpFrom.Value.Date, DateAdd(DateInterval.Day, 1, dtpTo.Value.Date))
            blnDataLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Delete Grid"
    ''' <summary>
    ''' Deletes the entry with the intMaxId and int_maxTran last loaded by CellEnter. Only after
    ''' that succeeds are its days undone. Attendance days tagged ATT are reset to unused, and
    ''' overtime rows tagged OT are removed. Both grids are then reloaded, and the taken grid is
    ''' rebound to the unfiltered table.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        Try
            If MessageBox.Show("Are you sure to delete selected record", "Delete Selected Record", MessageBoxButtons.YesNo, _
                          MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Using OBJ_Master = New BCLCommonMaster(G_ConString, "LEAVE_ENTRY", strDatabaseType, 1)
                    blndelete = OBJ_Master.DeleteMaster(intMaxId.ToString, Date.Now.Date, int_maxTran.ToString, strDatabaseType)
                End Using

                Dim strQuery As String = ""
                If blndelete = True Then
                    If rbtn_CompoffAtt.Checked Then
                        If strDatabaseType = "ACCESS" Then
                            strQuery = "update emp_compoffdays set Is_used=False,Taken_date=null,Tran_id=0 where Emp_id = " & intEmpID & " and Tran_id= " & int_maxTran & " and agnst_tag = 'ATT'"
                        Else
                            strQuery = "update emp_compoffdays set Is_used=0,Taken_date='',Tran_id=0 where Emp_id = " & intEmpID & " and Tran_id= " & int_maxTran & " and agnst_tag = 'ATT'"
                        End If
                    ElseIf rbtn_CompoffOT.Checked Then
                        strQuery = "delete from emp_compoffdays  where Emp_id = " & intEmpID & " and  Tran_id= " & int_maxTran & " and agnst_tag = 'OT'"
                    End If
                    Using Obj_Dev As New BCLDevice(G_ConString, 0, strDatabaseType)
                        Obj_Dev.DeleteBackup(strQuery, strDatabaseType)
                    End Using
                End If
                blndelete = False
                Fill_CompoffTaken()
                Fill_CompoffBal()
                Dt_CompoffTaken.AcceptChanges()
                dgv_CompoffTaken.Refresh()
                dgv_CompoffTaken.Focus()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Taken Grid Mouse Click"
    ''' <summary>
    ''' A right click on a data row selects it and makes one of its cells current, which raises
    ''' CellEnter and loads that row's ids before the context menu opens. The menu is only enabled
    ''' in MODIFY mode.
    ''' </summary>
    Private Sub dgv_CompoffTaken_CellMouseUp(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_CompoffTaken.CellMouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If dgv_CompoffTaken.Rows.Count = 0 Or e.RowIndex < 0 Then Exit Sub
            dgv_CompoffTaken.Rows(e.RowIndex).Selected = True
            intIndex = e.RowIndex
            dgv_CompoffTaken.CurrentCell = dgv_CompoffTaken.Rows(e.RowIndex).Cells(e.ColumnIndex)
            CMS_taken_leave.Show(dgv_CompoffTaken, e.Location)
            CMS_taken_leave.Show(System.Windows.Forms.Cursor.Position)
        End If
    End Sub
#End Region

#Region "Button Consumed"
    ''' <summary>
    ''' Opens the consumed-days form modally for the same employee and database type, passing the
    ''' selected-record table through.
    ''' </summary>
    Private Sub btn_Consumed_Click(sender As System.Object, e As System.EventArgs) Handles btn_Consumed.Click
        Try
            Dim frmConsumed As New frmConsumedCompoff("CONSUMED", "Consumed detail", intEmpID, Dt_SelectedMaster, "", 0, strDatabaseType)
            frmConsumed.ShowInTaskbar = False
            frmConsumed.ShowDialog()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Rules Change"
    ''' <summary>
    ''' Handles both options, so one switch raises it twice, once for the option turning off and
    ''' once for the one turning on, and the taken grid may reload twice. Attendance shows the
    ''' balance grid and its date range, and overtime hides them.
    ''' </summary>
    Private Sub rbtn_CompoffAtt_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbtn_CompoffAtt.CheckedChanged, rbtn_CompoffOT.CheckedChanged
        Try
            If rbtn_CompoffAtt.Checked = True Then
                dtpfromCon.Visible = True
                dtpToDateCon.Visible = True
                dgv_CompoffBalance.Visible = True
                Label1.Visible = True
                Label4.Visible = True
                btn_Consumed.Visible = True
                Call Fill_CompoffTaken()
            ElseIf rbtn_CompoffOT.Checked Then
                dgv_CompoffBalance.Visible = False
                dtpfromCon.Visible = False
                dtpToDateCon.Visible = False
                Label1.Visible = False
                Label4.Visible = False
                btn_Consumed.Visible = False
                Fill_CompoffTaken()
                dgv_CompoffTaken.Focus()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Shows the backup-employee combo and label unless BACKUPEMPSTATUS returns "NO" in any case.
    ''' With no row, the visibility is left as it was. The Backupempreq it sets is replaced later by
    ''' CheckControl's GETLEAVE value.
    ''' </summary>
    Private Sub checkbackustatus()
        Try
            Dim Dt_BackupStatus As DataTable
            Using O_FillOBJ = New BCLCommonMaster(G_ConString, "BACKUPEMPSTATUS", strDatabaseType, 1)
                Dt_BackupStatus = O_FillOBJ.GetMaster(intEmpID, strDatabaseType).Tables("Master_info")
            End Using
            If Dt_BackupStatus.Rows.Count > 0 Then
                Backupempreq = Dt_BackupStatus.Rows(0).Item("BackupEmp_Req")

                If Backupempreq.ToUpper = "NO" Then
                    ddl_BackupEmp.Visible = False
                    lbl_BackupEmp.Visible = False
                Else
                    ddl_BackupEmp.Visible = True
                    lbl_BackupEmp.Visible = True
                End If
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region
End Class
