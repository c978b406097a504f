' Creates, edits or shows a pay group, stored as one paygroup_master row per selected allowance,
' each repeating the group's name, application date, day-count mode, fixed days, remarks, active
' flag and audit fields. The parameterised constructor stores the mode, group id, selected record
' and database type. Load then fills the header controls from that record and binds the allowance
' grid from the PAYGRPMST_FILL_GRID query. While the user edits, grid handlers lock unticked rows,
' reopen the amount cell of ticked non-formula rows and limit keystrokes to digits. Saving runs
' CheckControl and then AddPayGroupMaster, which copies the ticked rows, stamps the header values
' on them and hands them to a bulk insert together with a delete of the group's rows; blnNew,
' blnEdit and blnLoad steer which branches run throughout.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO
Imports System.Data
Imports System.Drawing
Imports System.Drawing.SystemIcons
Imports CustomTextBox
Imports BCLWorkforce

Public Class frm_PayGroupMaster
    ''' <summary>
    ''' Compared upper-cased against "NEW", "MODIFY" and "VIEW" in Load and against "MODIFY" in
    ''' CheckControl; any other value leaves blnNew and blnEdit False, so btn_Save_Click takes
    ''' neither branch.
    ''' </summary>
    Private strCallType As String
    Private strFormName As String
    ''' <summary>
    ''' Text placed in the name box in NEW mode only.
    ''' </summary>
    Private strNewText As String
    Private strDatabaseType As String
    Private strShowMessage As String
    ''' <summary>
    ''' Key for the grid query, the duplicate-name check and the delete statement; in NEW mode it
    ''' holds the constructor default of 0 until AddPayGroupMaster replaces it with the value from
    ''' LoadMaxPayGroupID.
    ''' </summary>
    Private intPayGroupId As Integer
    ''' <summary>
    ''' Class-level loop counter shared by CheckControl and AddPayGroupMaster; each loop resets it,
    ''' so no value carries over between them.
    ''' </summary>
    Private i As Integer
    Private intSno As Integer
    Private int_cuser, int_muser As Integer

    ''' <summary>
    ''' blnLoad is True while the grid is being built so the grid handlers return at once;
    ''' blnSizeChange, when True, stops the Resize handler from repainting.
    ''' </summary>
    Private blnNew, blnEdit, blnLoad, blnSizeChange As Boolean
    Private blnChk As Boolean
    ''' <summary>
    ''' Caller-supplied record; its first row feeds Fill_Data, and in MODIFY mode CheckControl reads
    ''' its app_date, id and grp_name.
    ''' </summary>
    Private Dt_SelectedMaster As New DataTable
    ''' <summary>
    ''' Dt_FillPayGrp holds the raw query result, while Dt_PayGrpList is the grid's data source, so
    ''' tick and amount edits land in it; CheckControl sums its chk column and AddPayGroupMaster
    ''' copies it.
    ''' </summary>
    Private Dt_FillPayGrp As New DataTable
    Private Dt_PayGrpList As New DataTable
    Private objDataSet As DataSet
    Private date_cdate, date_mdate, dt_apply_from As Date

    ''' <summary>
    ''' Editing control of the amount cell, kept so its KeyPress handler can be detached before
    ''' being attached again.
    ''' </summary>
    Private TxtBox As TextBox
    ''' <summary>
    ''' intRow and intCol are row and column indexes shared by Fill_DataGrid and the dirty-state
    ''' handler; intTotalAlwd holds a row's amount during validation.
    ''' </summary>
    Private intRow, intCol, intTotalAlwd As Integer
    ''' <summary>
    ''' Used by the header MouseDown handler to let the user drag the form.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    ''' <summary>
    ''' Sent together, these make Windows treat a press on the header panel as a press on the title
    ''' bar, which starts a normal window move.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    Private Sub frm_PayGroupMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Fill_DataGrid also clears this flag when it finishes, so in NEW and MODIFY modes it
            ' is already False before the end of Load.
            blnLoad = True
            Dim maincolor As Color
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, maincolor, gGridRowColor, gGridRowAltColor)

            ' NEW mode clears the form before binding the grid, puts the caller's text in the name
            ' box, defaults to calendar-day counting and keeps the four employee-action buttons
            ' disabled.
            If strCallType.ToUpper = "NEW" Then

                blnNew = True
                blnEdit = False
                ModGeneral.Clear_Control(Me)
                Fill_DataGrid()
                txt_PayGroupName.Text = strNewText
                txt_PayGroupName.Focus()
                rbtn_IsCalDay.Checked = True
                btn_RemoveALW.Enabled = False
                btn_AssignEmployee.Enabled = False
                btn_ApplyAllowance.Enabled = False
                btn_OverrightAllowance.Enabled = False
            ElseIf strCallType.ToUpper = "MODIFY" Then

                ' Fill_Data runs before blnEdit is set, but Fill_DataGrid has to run after it,
                ' because it reads blnEdit to choose the chk column's settings and to run its
                ' per-row locking.
                Fill_Data()
                blnNew = False
                blnEdit = True
                Fill_DataGrid()
                btn_RemoveALW.Enabled = False
                btn_AssignEmployee.Enabled = False
                btn_ApplyAllowance.Enabled = False
                btn_OverrightAllowance.Enabled = False
                txt_PayGroupName.Focus()
            ElseIf strCallType.ToUpper = "VIEW" Then
                ' VIEW mode sets neither blnNew nor blnEdit, disables the editing controls and
                ' Save, shows only allowances already in the group, and leaves btn_RemoveALW as
                ' the one enabled employee-action button.
                Fill_Data()
                Fill_DataGrid_View()
                grp_CalDays.Enabled = False
                txt_PayGroupName.Enabled = False
                chk_IsActive.Enabled = False
                dtp_AppDate.Enabled = False
                dgv_PayGrp.ReadOnly = True
                txt_remarks.Enabled = False
                btn_Save.Enabled = False
                chk_IsActive.Enabled = False
                btn_RemoveALW.Enabled = True
            End If
            ' Runs after every branch, including after Fill_Data may have enabled the box through
            ' rbtn_IsFixed_CheckedChanged.
            txt_FixedDay.Enabled = False

            blnLoad = False
            ' Outside wizard mode the form draws its own border and repaints on resize; inside it,
            ' Save and Exit are hidden.
            If blnWizardOn = False Then
                AddHandler Me.Paint, AddressOf BorderPaint
                AddHandler Me.Resize, AddressOf Invalidate

            Else
                btn_Save.Visible = False
                btn_Exit.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try

            ' CheckControl returns False on every failed check, because each Exit Function leaves
            ' its Boolean result at the default False.
            If Not CheckControl() Then Exit Sub
            If blnNew Then

                ' If the user answers No, nothing else happens and the form stays open.
                If MessageBox.Show(ModGeneral.ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If AddPayGroupMaster() Then
                        MessageBox.Show(ModGeneral.ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    Else
                        MessageBox.Show("Error during Insert Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                    Exit Sub
                End If
            ElseIf blnEdit Then

                ' In wizard mode the confirmation is skipped and the update goes straight to
                ' AddPayGroupMaster; otherwise any answer but Yes stops here. The form closes
                ' after a successful update in both modes.
                If blnWizardOn Then

                ElseIf MessageBox.Show(ModGeneral.ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If
                If AddPayGroupMaster() Then

                    If Not blnWizardOn Then
                        MessageBox.Show(ModGeneral.ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End If

                    Me.Close()
                Else
                    MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub Fill_DataGrid_View()
        Try


            ' Reads the group's allowance list by group id; the "Master_info" table must carry
            ' every column named below, since each is set up by name.
            Using bm As New BCLCommonMaster(G_ConString, "PAYGRPMST_FILL_GRID", strDatabaseType, 1)

                Dt_FillPayGrp = bm.GetMaster(intPayGroupId, strDatabaseType).Tables("Master_info")

                ' chk=1 keeps only the allowances assigned to the group, and ToTable turns that
                ' subset into its own table so the read-only grid holds nothing else.
                Dt_FillPayGrp.DefaultView.RowFilter = "chk=1"
                Dt_PayGrpList = Dt_FillPayGrp.DefaultView.ToTable
            End Using

            ' Clearing the data source first makes the grid drop its old binding before the new
            ' table is attached.
            dgv_PayGrp.DataSource = Nothing
            dgv_PayGrp.DataSource = Dt_PayGrpList
            dgv_PayGrp.CreateCheckBox("chk", "", 0, True, False, False, False)
            dgv_PayGrp.CreateTextBox("alw_name", "Allowance", 70, True, False)
            dgv_PayGrp.CreateTextBox("disp_name", "Allowance", 110, True, True)
            dgv_PayGrp.CreateTextBox("alw_nature", "Alw.Nature", 110, True, True)
            dgv_PayGrp.CreateTextBox("calculation_base", "Cal. Mode", 100, True, True)
            dgv_PayGrp.CreateTextBox("calculation_style", "Cal. Type", 100, True, True)
            dgv_PayGrp.CreateTextBox("sno", "sno", 0, True, False)
            dgv_PayGrp.CreateTextBox("id", "id", 0, True, False)
            dgv_PayGrp.CreateTextBox("grp_name", "grp_name", 0, True, False)
            dgv_PayGrp.CreateTextBox("app_date", "app_date", 0, True, False)
            dgv_PayGrp.CreateTextBox("alw_id", "alw_id", 0, True, False)
            dgv_PayGrp.CreateTextBox("amount", "Value", 90, True, True)
            dgv_PayGrp.CreateTextBox("is_calday", "", 0, True, False)
            dgv_PayGrp.CreateTextBox("is_fixed", "", 0, True, False)
            dgv_PayGrp.CreateTextBox("fixed_days", "", 0, True, False)
            dgv_PayGrp.CreateTextBox("remarks", "remarks", 0, True, False)
            dgv_PayGrp.CreateTextBox("is_active", "is_active", 0, True, False)
            dgv_PayGrp.CreateTextBox("cdate", "cdate", 0, True, False)
            dgv_PayGrp.CreateTextBox("mdate", "mdate", 0, True, False)
            dgv_PayGrp.CreateTextBox("cuser", "cuser", 0, True, False)
            dgv_PayGrp.CreateTextBox("muser", "muser", 0, True, False)

            ' Sorting is turned off on the shown columns so rows stay in the order the query
            ' returned them.
            dgv_PayGrp.Columns("chk").SortMode = DataGridViewColumnSortMode.NotSortable
            dgv_PayGrp.Columns("alw_name").SortMode = DataGridViewColumnSortMode.NotSortable
            dgv_PayGrp.Columns("disp_name").SortMode = DataGridViewColumnSortMode.NotSortable
            dgv_PayGrp.Columns("calculation_base").SortMode = DataGridViewColumnSortMode.NotSortable
            dgv_PayGrp.Columns("calculation_style").SortMode = DataGridViewColumnSortMode.NotSortable
            dgv_PayGrp.Columns("amount").SortMode = DataGridViewColumnSortMode.NotSortable
            dgv_PayGrp.Columns("disp_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            ' Same grid settings as Fill_DataGrid: no new rows, single-cell selection, fixed row
            ' and column sizes.
            dgv_PayGrp.AllowUserToAddRows = False
            dgv_PayGrp.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_PayGrp.MultiSelect = False
            dgv_PayGrp.AllowUserToResizeRows = False
            dgv_PayGrp.AllowUserToResizeColumns = False

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub Fill_DataGrid()
        Try

            Using bm As New BCLCommonMaster(G_ConString, "PAYGRPMST_FILL_GRID", strDatabaseType, 1)

                ' Same query as the view grid, but every allowance is kept so the user can tick
                ' new ones; the copy keeps Dt_FillPayGrp apart from edits made through the grid.
                Dt_FillPayGrp = bm.GetMaster(intPayGroupId, strDatabaseType).Tables("Master_info")
                Dt_PayGrpList = Dt_FillPayGrp.Copy

            End Using

            dgv_PayGrp.DataSource = Nothing
            dgv_PayGrp.DataSource = Dt_PayGrpList
            ' Load calls this method only in NEW and MODIFY modes, after setting the matching
            ' flag, so the first branch is the one taken there.
            If blnEdit Or blnNew Then
                dgv_PayGrp.CreateCheckBox("chk", "", 30, True, True, False, False)
            Else
                dgv_PayGrp.CreateCheckBox("chk", "", 0, True, False, False, False)
            End If

            dgv_PayGrp.CreateTextBox("alw_name", "Allowance", 70, True, False)
            dgv_PayGrp.CreateTextBox("disp_name", "Allowance", 110, True, True)
            dgv_PayGrp.CreateTextBox("alw_nature", "Alw.Nature", 110, True, True)
            dgv_PayGrp.CreateTextBox("calculation_base", "Cal. Mode", 100, True, True)
            dgv_PayGrp.CreateTextBox("calculation_style", "Cal. Type", 100, True, True)
            dgv_PayGrp.CreateTextBox("sno", "sno", 0, True, False)
            dgv_PayGrp.CreateTextBox("id", "id", 0, True, False)
            dgv_PayGrp.CreateTextBox("grp_name", "grp_name", 0, True, False)
            dgv_PayGrp.CreateTextBox("app_date", "app_date", 0, True, False)
            dgv_PayGrp.CreateTextBox("alw_id", "alw_id", 0, True, False)
            dgv_PayGrp.CreateTextBox("amount", "Value", 90, False, True)
            dgv_PayGrp.CreateTextBox("is_calday", "", 0, True, False)
            dgv_PayGrp.CreateTextBox("is_fixed", "", 0, True, False)
            dgv_PayGrp.CreateTextBox("fixed_days", "", 0, False, False)
            dgv_PayGrp.CreateTextBox("remarks", "remarks", 0, True, False)
            dgv_PayGrp.CreateTextBox("is_active", "is_active", 0, True, False)
            dgv_PayGrp.CreateTextBox("cdate", "cdate", 0, True, False)
            dgv_PayGrp.CreateTextBox("mdate", "mdate", 0, True, False)
            dgv_PayGrp.CreateTextBox("cuser", "cuser", 0, True, False)
            dgv_PayGrp.CreateTextBox("muser", "muser", 0, True, False)
            dgv_PayGrp.Columns("chk").SortMode = DataGridViewColumnSortMode.NotSortable
            dgv_PayGrp.Columns("alw_name").SortMode = DataGridViewColumnSortMode.NotSortable
            dgv_PayGrp.Columns("disp_name").SortMode = DataGridViewColumnSortMode.NotSortable
            dgv_PayGrp.Columns("calculation_base").SortMode = DataGridViewColumnSortMode.NotSortable
            dgv_PayGrp.Columns("calculation_style").SortMode = DataGridViewColumnSortMode.NotSortable
            dgv_PayGrp.Columns("amount").SortMode = DataGridViewColumnSortMode.NotSortable
            dgv_PayGrp.Columns("disp_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            dgv_PayGrp.AllowUserToAddRows = False
            dgv_PayGrp.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_PayGrp.MultiSelect = False
            dgv_PayGrp.AllowUserToResizeRows = False
            dgv_PayGrp.AllowUserToResizeColumns = False
            ' From here every cell after the chk column is locked row by row; the amount column is
            ' set editable at column level and columns are styled white only when a row's chk
            ' value reads as True.
            If blnNew Or blnEdit Then
                dgv_PayGrp.Columns("amount").ReadOnly = True
                dgv_PayGrp.Columns("chk").ReadOnly = False
                dgv_PayGrp.Columns("chk").DefaultCellStyle.BackColor = Color.White


                For intRow = 0 To dgv_PayGrp.Rows.Count - 1
                    ' A DBNull chk gives 0, which is False; otherwise its trimmed text, such as
                    ' "1" or "True", is converted to Boolean.
                    blnChk = IIf(IsDBNull(dgv_PayGrp.Item("chk", intRow).Value), 0, dgv_PayGrp.Item("chk", intRow).Value.ToString.Trim)
                    If blnChk Or blnChk = True = 1 Then
                        For intCol = 1 To dgv_PayGrp.Columns.Count - 1
                            dgv_PayGrp.Item(intCol, intRow).ReadOnly = True
                            dgv_PayGrp.Columns("amount").ReadOnly = False
                            dgv_PayGrp.Columns(intCol).DefaultCellStyle.BackColor = Color.White
                        Next
                    Else
                        For intCol = 1 To dgv_PayGrp.Columns.Count - 1
                            dgv_PayGrp.Item(intCol, intRow).ReadOnly = True

                        Next
                    End If
                Next

            End If
            ' Lets the grid handlers react to user edits from now on.
            blnLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Function AddPayGroupMaster() As Boolean
        Try
            ' A new group takes its id from LoadMaxPayGroupID and records the current user as
            ' creator, with modifier 0 and a fixed placeholder mdate until an edit.
            If blnNew Then
                intPayGroupId = LoadMaxPayGroupID()
                int_cuser = intGlobalUserID
                int_muser = 0

                ' The timestamp is built as text and converted implicitly when assigned to the
                ' Date field.
                date_cdate = Date.Now.ToString("yyyy-MM-dd HH:mm:sss") : date_mdate = "1900-01-01"
            ElseIf blnEdit Then
                ' An edit keeps the creator and creation time from the first grid row, so
                ' Dt_PayGrpList must have at least one row, and records the current user and time
                ' as modifier.
                int_cuser = Dt_PayGrpList.Rows(0)("cuser")
                int_muser = intGlobalUserID
                date_cdate = Dt_PayGrpList.Rows(0)("cdate")
                date_mdate = Date.Now.ToString("yyyy-MM-dd HH:mm:sss")


            End If
            ' Starts one below the value from LoadMaxPayGroup_Sno because the Oracle loop
            ' increments before assigning: a lookup of 50 gives 49 here and serials 50, 51 and 52
            ' for three rows. If that lookup fails it returns 0, so the start is -1 and serials
            ' begin at 0.
            Dim intPayGroup_sno As Long = LoadMaxPayGroup_Sno() - 1
            Dim DtAlw, DtAlw_Update As New DataTable
            ' Working on a copy leaves the bound grid table untouched if the save fails; the
            ' filter keeps only ticked allowances.
            DtAlw = Dt_PayGrpList.Copy
            DtAlw.DefaultView.RowFilter = "chk=1"
            DtAlw_Update = DtAlw.DefaultView.ToTable


            ' Every saved row gets the same header values, so three ticked allowances give three
            ' rows sharing id, grp_name, app_date and the audit fields; an empty fixed-days box is
            ' stored as 0.
            For l As Long = 0 To DtAlw_Update.Rows.Count - 1
                DtAlw_Update.Rows(l)("id") = intPayGroupId
                DtAlw_Update.Rows(l)("grp_name") = Trim(txt_PayGroupName.Text.Trim)
                DtAlw_Update.Rows(l)("app_date") = dtp_AppDate.Text.Trim
                DtAlw_Update.Rows(l)("is_calday") = IIf(rbtn_IsCalDay.Checked, 1, 0)
                DtAlw_Update.Rows(l)("is_fixed") = IIf(rbtn_IsFixed.Checked, 1, 0)
                DtAlw_Update.Rows(l)("fixed_days") = IIf((String.IsNullOrEmpty(txt_FixedDay.Text.Trim)), 0, txt_FixedDay.Text.Trim)
                DtAlw_Update.Rows(l)("remarks") = Trim(txt_remarks.Text.Trim)
                DtAlw_Update.Rows(l)("is_active") = IIf(chk_IsActive.Checked, 1, 0)
                DtAlw_Update.Rows(l)("cdate") = date_cdate
                DtAlw_Update.Rows(l)("mdate") = date_mdate
                DtAlw_Update.Rows(l)("cuser") = int_cuser
                DtAlw_Update.Rows(l)("muser") = int_muser

            Next
            DtAlw_Update.AcceptChanges()
            ' Removing these display columns leaves only the fields that are written out; removing
            ' a column the table lacks throws, which the Catch turns into a False result.
            DtAlw_Update.Columns.Remove("alw_nature")
            DtAlw_Update.Columns.Remove("chk")
            DtAlw_Update.Columns.Remove("alw_name")
            DtAlw_Update.Columns.Remove("disp_name")
            DtAlw_Update.Columns.Remove("calculation_base")
            DtAlw_Update.Columns.Remove("calculation_style")
            DtAlw_Update.AcceptChanges()
            ' Text to delete every row with this group id, handed to BulkInsert_tran together with
            ' the new rows.
            Dim Strings As String = "Delete from paygroup_master where id=" & intPayGroupId & "  "

            ' Only Oracle gets serials assigned here; for other database types sno keeps whatever
            ' value the grid query supplied.
            If strDatabaseType.ToUpper = "ORACLE" Then
                For i = 0 To DtAlw_Update.Rows.Count - 1
                    intPayGroup_sno = intPayGroup_sno + 1
                    DtAlw_Update.Rows(i)("sno") = intPayGroup_sno
                Next
                DtAlw_Update.AcceptChanges()
            End If
            Using bc As New BCLDevice(G_ConString, 0, strDatabaseType)
                ' A False result is turned into an exception so it reaches the same Catch as other
                ' failures.
                If bc.BulkInsert_tran(DtAlw_Update, "paygroup_master", Strings, strDatabaseType) = False Then
                    Throw New Exception("Update Paygroup Master Failed")

                End If
            End Using
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Function CheckControl() As Boolean
        Try

            Dim Var_StringCheck As String


            ' Sets the error provider to blink for the icon raised on a missing name.
            ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            If ModGeneral.IsInvalidField(txt_PayGroupName, ep, "Pay Group Name is Required !", "Require!") = False Then
                Exit Function
            End If
            txt_PayGroupName.Focus()
            ' Passes the current id along with the name; see IsAlreadyExistCommonMaster.
            If IsAlreadyExistCommonMaster(Me.txt_PayGroupName.Text.Trim, intPayGroupId.ToString) = True Then
                MessageBox.Show("Please Check, Pay Group Name Already Exists...", "Duplicate Pay Group Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_PayGroupName.Focus()
                Exit Function
            End If
            ' Fixed-day mode needs a value from 1 to 31: Val gives 0 for empty or non-numeric
            ' text, so "", "abc" and "32" are all rejected, while "15" passes.
            If rbtn_IsFixed.Checked And (Val(Me.txt_FixedDay.Text) = 0 Or Val(Me.txt_FixedDay.Text) > 31) Then
                MessageBox.Show("Please Check, fixed days can't be 0 or greater than 31 ", "Require", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                txt_FixedDay.Focus()
                Exit Function
            End If

            ' Sums the chk column of the bound table, where 0 means nothing is ticked. If every
            ' chk is DBNull the sum is DBNull and the conversion throws into the Catch, which also
            ' ends in False.
            i = Dt_PayGrpList.Compute("sum(chk)", "")
            If i = 0 Then
                MessageBox.Show("Please Select one or more Allowance to Assign in Pay Group", "Require !", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                Exit Function
            End If
            Dim intBasicCheck As Integer = 0
            Dim strAlw_Name_SB, strCal_Nature, strCal_Base, strCal_Style, strAlwing_Alw As String
            Dim intNature As Integer
            Dim strAlw_Name_MC As String
            ' Requires a ticked allowance whose alw_name is "BASIC" in any letter case; the loop
            ' stops at the first one found.
            For i = 0 To dgv_PayGrp.Rows.Count - 1
                intSno = IIf(IsDBNull(dgv_PayGrp.Item("chk", i).Value), 0, dgv_PayGrp.Item("chk", i).Value.ToString.Trim)
                strAlw_Name_SB = dgv_PayGrp.Item("alw_name", i).Value
                If intSno <> 0 Then
                    strCal_Nature = dgv_PayGrp.Item("alw_nature", i).Value.ToString.Trim
                    If strAlw_Name_SB.ToUpper = "BASIC" Then
                        intBasicCheck += 1
                        Exit For
                    End If


                End If
            Next
            If intBasicCheck = 0 Then
                MessageBox.Show("Basic Allowance is not selected for this Paygroup", "Require !", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                Exit Function
            End If

            ' Second pass over ticked rows: checks amounts, then checks that each formula or
            ' percent allowance has the allowances it depends on ticked too.
            For i = 0 To dgv_PayGrp.Rows.Count - 1
                intSno = IIf(IsDBNull(dgv_PayGrp.Item("chk", i).Value), 0, dgv_PayGrp.Item("chk", i).Value.ToString.Trim)
                intTotalAlwd = IIf(IsDBNull(dgv_PayGrp.Item("amount", i).Value), 0, dgv_PayGrp.Item("amount", i).Value.ToString.Trim)
                strCal_Base = dgv_PayGrp.Item("calculation_base", i).Value
                strCal_Style = dgv_PayGrp.Item("calculation_style", i).Value

                If intSno <> 0 Then
                    strCal_Nature = dgv_PayGrp.Item("alw_nature", i).Value.ToString.Trim
                    intNature = dgv_PayGrp.Item("alw_id", i).Value
                    If Not strCal_Base = "Formula Based" Then
                        ' Only Earning rows that are not Formula Based need a non-zero amount; a
                        ' row of another nature with 0, or a Formula Based Earning row, passes.
                        If intSno > 0 And intTotalAlwd = 0 And strCal_Nature = "Earning" Then
                            MessageBox.Show("Please check, value cannot be zero for selected allowance type", "Require !", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit Function
                        End If
                    End If

                    Dim strTypeName As String

                    ' Formula Based rows are looked up as "SLAB" and Percent rows as "E" in the
                    ' FORMULA_ALW query, keyed by the row's alw_id held in intNature; Formula
                    ' Based wins when both apply.
                    If strCal_Base = "Formula Based" Or strCal_Style = "Percent" Then
                        If strCal_Base = "Formula Based" Then
                            strTypeName = "SLAB"
                        ElseIf strCal_Style = "Percent" Then
                            strTypeName = "E"
                        End If
                        strAlw_Name_MC = dgv_PayGrp.Item("alw_name", i).Value
                        Dim DtAlw As DataTable
                        Using bm As New BCLCommonMaster(G_ConString, "FORMULA_ALW", strDatabaseType, 1)
                            DtAlw = bm.GetMasterByName(strTypeName, intNature, 0, strDatabaseType).Tables(0)
                        End Using

                        ' Every allowance the lookup returns must itself be ticked in the grid: if
                        ' a Percent row's lookup returns alw_id 1, some ticked row must have
                        ' alw_id 1, or the message names the missing allowance.
                        For S = 0 To DtAlw.Rows.Count - 1
                            Dim intAlw_ID As Integer = DtAlw.Rows(S)("alw_id")
                            strAlwing_Alw = DtAlw.Rows(S)("alw_name")
                            Dim intCheckAvailablealw As Integer = 0
                            For m = 0 To dgv_PayGrp.Rows.Count - 1
                                Dim intSno_SB As Integer = IIf(IsDBNull(dgv_PayGrp.Item("chk", m).Value), 0, dgv_PayGrp.Item("chk", m).Value.ToString.Trim)
                                If intSno_SB = 1 Then
                                    Dim intAlwId_SB As Integer = dgv_PayGrp.Item("alw_id", m).Value
                                    If intAlw_ID = intAlwId_SB Then
                                        intCheckAvailablealw += 1 : Exit For
                                    End If

                                End If
                            Next
                            If intCheckAvailablealw = 0 Then
                                MessageBox.Show("Please select " & strAlwing_Alw & " as it's used in " & strAlw_Name_MC & " Allwoance", "Require !", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Exit Function
                            End If
                        Next

                    End If


                End If
            Next

            ' MODIFY mode only: the ticked alw_id values, each paired with this group id, are
            ' written as XML under the table name "paygrp" and sent to the PAYGRP_ALW_REMOVE
            ' query; any returned row blocks the save and the first returned alw_name is shown.
            If strCallType.ToUpper() = "MODIFY" Then
                Dim dt_AlwTable As New DataTable
                dt_AlwTable.Columns.Add("alw_id", GetType(Integer))
                dt_AlwTable.Columns.Add("paygrp_id", GetType(Integer))
                For i = 0 To dgv_PayGrp.Rows.Count - 1
                    intSno = IIf(IsDBNull(dgv_PayGrp.Item("chk", i).Value), 0, dgv_PayGrp.Item("chk", i).Value.ToString.Trim)

                    If intSno = 1 Then
                        dt_AlwTable.Rows.Add(dgv_PayGrp.Item("alw_id", i).Value, intPayGroupId)

                    End If
                Next
                dt_AlwTable.TableName = "paygrp"
                Dim dt_AlwRemoveChk As New DataTable
                Using sw As New StringWriter
                    dt_AlwTable.WriteXml(sw)
                    Var_StringCheck = sw.ToString
                End Using
                Using bm As New BCLCommonMaster(G_ConString, "PAYGRP_ALW_REMOVE", strDatabaseType, 1)
                    dt_AlwRemoveChk = bm.GetMasterByName(Var_StringCheck, 0, 0, strDatabaseType).Tables(0)
                End Using

                If dt_AlwRemoveChk.Rows.Count > 0 Then
                    MessageBox.Show("You can't remove " & dt_AlwRemoveChk.Rows(0)("alw_name") & " as salary has been calculated for more than one month", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If

                ' The application date is revalidated only when its month or year changes: moving
                ' it within the same month skips ModGeneral.Validate_AppDate, moving it to another
                ' month runs it, and any non-empty message blocks the save.
                Dim date_OldAppDate As Date = Dt_SelectedMaster.Rows(0)("app_date")

                If date_OldAppDate.Month <> dtp_AppDate.Value.Month Or date_OldAppDate.Year <> dtp_AppDate.Value.Year Then
                    strShowMessage = ModGeneral.Validate_AppDate(Val(Dt_SelectedMaster.Rows(0)("id").ToString), 0, Dt_SelectedMaster.Rows(0)("grp_name").ToString, "PAYGROUP", strDatabaseType)
                    If strShowMessage.Length > 0 Then
                        MessageBox.Show(strShowMessage, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                End If
            End If

            ' Reached only when every check above has passed.
            Return True
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    Function IsAlreadyExistCommonMaster(ByVal slabNm As String, ByVal strcompcode As String) As Boolean
        ' Reads the name from txt_PayGroupName and the id from intPayGroupId, and passes
        ' Date.MinValue as the date argument.
        Using bm As New BCLCommonMaster(G_ConString, "PAYGRPMST", strDatabaseType, 1)
            Return (bm.IsAlreadyMasterName(txt_PayGroupName.Text.Trim, intPayGroupId.ToString, 0, strDatabaseType, Date.MinValue))
        End Using
    End Function


    Private Sub Fill_Data()
        Try
            ' Leaves the controls as they are when the selected record has no rows.
            If Dt_SelectedMaster.Rows.Count > 0 Then

                txt_PayGroupName.Text = Dt_SelectedMaster.Rows(0)("grp_name")
                ' The stored value goes through its string form into the picker's Date value.
                dtp_AppDate.Value = Dt_SelectedMaster.Rows(0)("app_date").ToString
                ' Setting rbtn_IsFixed here raises rbtn_IsFixed_CheckedChanged; fixed_days is
                ' assigned after both radios so a clear done by that handler cannot wipe it.
                rbtn_IsCalDay.Checked = IIf(Dt_SelectedMaster.Rows(0)("is_calday") = True, True, False)
                rbtn_IsFixed.Checked = IIf(Dt_SelectedMaster.Rows(0)("is_fixed") = True, True, False)
                txt_FixedDay.Text = Dt_SelectedMaster.Rows(0)("fixed_days").ToString
                txt_remarks.Text = Dt_SelectedMaster.Rows(0)("remarks").ToString
                chk_IsActive.Checked = IIf(Dt_SelectedMaster.Rows(0)("is_active") = True, True, False)




            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A failed lookup throws to the save, which then stops.
    ''' </summary>
    Function LoadMaxPayGroupID() As Integer
        Using bm As New BCLCommonMaster(G_ConString, "PAYGRPMST", strDatabaseType, 1)
            Try

                ' The returned value is used as the new group's id as it stands.
                Return bm.GetMaxMasterID(strDatabaseType)

            Catch ex As Exception
                Throw
            End Try
        End Using
    End Function
    Function LoadMaxPayGroup_Sno() As Integer
        Using bm As New BCLCommonMaster(G_ConString, "PAYGRPMST_SNO", strDatabaseType, 1)
            Try

                Return bm.GetMaxMasterID(strDatabaseType)

            Catch ex As Exception
                ' Unlike LoadMaxPayGroupID, a failure here only shows the message and the function
                ' returns 0, so AddPayGroupMaster carries on with serials starting from 0.
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Leaves the mode, id, selected record and database type at their defaults.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


    ''' <summary>
    ''' Fields are stored before InitializeComponent; intMst_Id stays 0 for a new group, and
    ''' strDbtype defaults to "SQL", while "ORACLE" is the only value this form compares it against.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional strAddText As String = "", Optional ByVal strDbtype As String = "SQL")

        strCallType = CallType
        strNewText = strAddText
        intPayGroupId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strFormName = frmHeaderName
        strDatabaseType = strDbtype
        InitializeComponent()

    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

        ' Only the form itself gets the one-pixel blue border, drawn at Width-1 and Height-1 so
        ' the right and bottom edges fall inside the drawable area.
        Dim ControlToPaint As Control = CType(sender, Control)
        If ControlToPaint.Name = Me.Name Then
            e.Graphics.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Blue), New System.Drawing.Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If

        System.GC.Collect()

    End Sub
    ''' <summary>
    ''' Repaints the whole form on resize so the border is redrawn at the new edges; MyBase is named
    ''' because this handler shares the Invalidate name.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        If blnSizeChange Then Exit Sub
        MyBase.Invalidate()
    End Sub

    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If blnWizardOn = True Then
            Exit Sub
        End If
        ' ReleaseCapture frees the mouse from the panel first, so the title-bar message can start
        ' the move.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub dgv_PayGrp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellValueChanged
        Try
            ' Ignored while the grid is being built.
            If blnLoad Then Exit Sub
            If TypeOf dgv_PayGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                ' Commits a checkbox value as soon as it changes, so later reads of chk see the
                ' new state.
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)

            End If


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A checkbox click only marks the cell dirty; committing here makes the new chk value readable
    ''' at once, before the cell loses focus.
    ''' </summary>
    Private Sub dgv_PayGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_PayGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            Dim strCal_Base As String
            Dim intChk As Integer
            If TypeOf dgv_PayGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                intChk = IIf(IsDBNull(dgv_PayGrp.Item("chk", dgv_PayGrp.CurrentRow.Index).Value), 0, dgv_PayGrp.Item("chk", dgv_PayGrp.CurrentRow.Index).Value)
                intRow = dgv_PayGrp.CurrentCell.RowIndex
                strCal_Base = dgv_PayGrp.Item("calculation_base", dgv_PayGrp.CurrentRow.Index).Value
                ' Unticking resets a positive amount to 0 (a DBNull amount counts as 1, so it is
                ' reset too) and locks every column after chk in that row.
                If intChk = 0 Then
                    If IIf(IsDBNull(dgv_PayGrp.Item("amount", dgv_PayGrp.CurrentRow.Index).Value), 1, dgv_PayGrp.Item("amount", dgv_PayGrp.CurrentRow.Index).Value) > 0 Then

                        dgv_PayGrp.Item("amount", dgv_PayGrp.CurrentRow.Index).Value = 0

                    End If

                    For intCol = 1 To dgv_PayGrp.Columns.Count - 1
                        dgv_PayGrp.Item(intCol, intRow).ReadOnly = True
                    Next
                Else

                    ' Ticking locks the row the same way, then reopens only the amount cell unless
                    ' the allowance is Formula Based.
                    For intCol = 1 To dgv_PayGrp.Columns.Count - 1
                        dgv_PayGrp.Item(intCol, intRow).ReadOnly = True

                    Next
                    If strCal_Base = "Formula Based" Then
                        dgv_PayGrp.Item("amount", dgv_PayGrp.CurrentRow.Index).ReadOnly = True
                    Else
                        dgv_PayGrp.Item("amount", dgv_PayGrp.CurrentRow.Index).ReadOnly = False
                    End If


                End If

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        ' Digits and control keys such as Backspace are accepted; everything else, including a
        ' decimal point or minus sign, is swallowed, so amounts are typed as whole numbers.
        If Not (Char.IsNumber(e.KeyChar) Or Char.IsControl(e.KeyChar)) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub dgv_PayGrp_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv_PayGrp.EditingControlShowing

        Try
            If blnLoad Then Exit Sub
            Dim strCalStyle As String = Nothing

            strCalStyle = dgv_PayGrp.Item("calculation_style", dgv_PayGrp.CurrentRow.Index).Value.ToString

            ' Only the editing control of column index 11 gets the digit filter and a length
            ' limit.
            If dgv_PayGrp.CurrentCell.ColumnIndex = 11 Then
                TxtBox = DirectCast(e.Control, TextBox)
                ' The grid reuses its editing TextBox, so removing the handler first keeps it from
                ' being attached twice.
                RemoveHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                AddHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                ' Three digits allow up to 999 for a percent, which CellEndEdit then caps at 100;
                ' an amount may have up to eight digits.
                If strCalStyle.ToUpper = "PERCENT" Then
                    TxtBox.MaxLength = 3
                ElseIf strCalStyle.ToUpper = "AMOUNT" Then
                    TxtBox.MaxLength = 8

                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


    End Sub

    Private Sub dgv_PayGrp_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellEndEdit

        Try
            ' A ColumnIndex below 0 means no real cell, so nothing is checked.
            If blnLoad Or dgv_PayGrp.CurrentCell.ColumnIndex < 0 Then Exit Sub
            If dgv_PayGrp.Columns(dgv_PayGrp.CurrentCell.ColumnIndex).Name = "amount" Then
                Dim str_cal_style As String = Nothing
                Dim int_Amt As Integer
                Dim strCal_Nature, strCal_base As String
                str_cal_style = IIf(IsDBNull(dgv_PayGrp.Item("calculation_style", dgv_PayGrp.CurrentRow.Index).Value.ToString), "", dgv_PayGrp.Item("calculation_style", dgv_PayGrp.CurrentRow.Index).Value.ToString)
                int_Amt = IIf(IsDBNull(dgv_PayGrp.Item("amount", dgv_PayGrp.CurrentRow.Index).Value), 0, dgv_PayGrp.Item("amount", dgv_PayGrp.CurrentRow.Index).Value)
                strCal_Nature = dgv_PayGrp.Item("alw_nature", dgv_PayGrp.CurrentCell.RowIndex).Value
                strCal_base = dgv_PayGrp.Item("calculation_base", dgv_PayGrp.CurrentCell.RowIndex).Value
                ' For non-formula rows an Earning left at 0 is reported, and a Percent over 100 is
                ' reset, so 150 becomes 0 with a message; Formula Based rows get column 11 locked
                ' instead.
                If Not strCal_base = "Formula Based" Then
                    If int_Amt = 0 And strCal_Nature = "Earning" Then
                        MessageBox.Show("Values is Require !", "Require", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        dgv_PayGrp.Item("amount", dgv_PayGrp.CurrentRow.Index).Value = 0
                        Exit Sub
                    End If
                    If str_cal_style.ToUpper = "PERCENT" Then
                        If int_Amt > 100 Then
                            dgv_PayGrp.Item("amount", dgv_PayGrp.CurrentRow.Index).Value = 0
                            MessageBox.Show("value must be equal and less than 100", "Require", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        End If
                    End If
                Else
                    dgv_PayGrp.Item(11, dgv_PayGrp.CurrentCell.RowIndex).ReadOnly = True
                End If
            ElseIf dgv_PayGrp.Columns(dgv_PayGrp.CurrentCell.ColumnIndex).HeaderText = "chk" Then
                dgv_PayGrp.Item(11, dgv_PayGrp.CurrentCell.RowIndex).ReadOnly = True
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    Private Sub rbtn_IsFixed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn_IsFixed.CheckedChanged
        Try
            ' Clearing the box when calendar days are chosen means AddPayGroupMaster stores
            ' fixed_days as 0 in that case.
            If rbtn_IsFixed.Checked Then
                txt_FixedDay.Enabled = True
                txt_FixedDay.Focus()
            Else
                txt_FixedDay.Text = ""
                txt_FixedDay.Enabled = False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_AssignEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_AssignEmployee.Click
        Dim frmLeaveProcess As frmLeaveProcess
        Dim strGrpName As String
        Try
            strGrpName = txt_PayGroupName.Text.Trim
            ' Each employee-action button opens frmLeaveProcess modally with its own mode string,
            ' "All" for four filters, the group name, the application date and today, and disposes
            ' it once closed.
            frmLeaveProcess = New frmLeaveProcess("EMPASSIGN", "All", "All", "All", "All", strGrpName, dtp_AppDate.Value.Date, Now.Date, strDatabaseType)
            frmLeaveProcess.ShowDialog()
            frmLeaveProcess.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_ApplyAllowance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ApplyAllowance.Click
        Dim frmLeaveProcess As frmLeaveProcess
        Dim strGrpName As String
        Try
            strGrpName = txt_PayGroupName.Text.Trim
            ' Same pattern as btn_AssignEmployee_Click with the "EMPNEWALW" mode; the group is
            ' passed by name, not by id.
            frmLeaveProcess = New frmLeaveProcess("EMPNEWALW", "All", "All", "All", "All", strGrpName, dtp_AppDate.Value.Date, Now.Date, strDatabaseType)
            frmLeaveProcess.ShowDialog()
            frmLeaveProcess.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_OverrightAllowance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OverrightAllowance.Click
        Dim frmLeaveProcess As frmLeaveProcess
        Dim strGrpName As String
        Try
            strGrpName = txt_PayGroupName.Text.Trim
            ' Same pattern with the "EMP_OVERRIGHT_ALW" mode; Load leaves this button disabled in
            ' every mode.
            frmLeaveProcess = New frmLeaveProcess("EMP_OVERRIGHT_ALW", "All", "All", "All", "All", strGrpName, dtp_AppDate.Value.Date, Now.Date, strDatabaseType)
            frmLeaveProcess.ShowDialog()
            frmLeaveProcess.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_RemoveALW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RemoveALW.Click
        Dim frmLeaveProcess As frmLeaveProcess
        Dim strGrpName As String
        Try
            strGrpName = txt_PayGroupName.Text.Trim
            ' Same pattern with the "EMP_REMOVE_ALW" mode; of the four employee-action buttons,
            ' this is the only one Load enables, and only in VIEW mode.
            frmLeaveProcess = New frmLeaveProcess("EMP_REMOVE_ALW", "All", "All", "All", "All", strGrpName, dtp_AppDate.Value.Date, Now.Date, strDatabaseType)
            frmLeaveProcess.ShowDialog()
            frmLeaveProcess.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
