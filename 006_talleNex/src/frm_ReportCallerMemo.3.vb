' Lets the user pick employees from a grid, a date filter mode (single date, period or month), a
' grouping and a memo template, then opens a report viewer with those choices. The constructor
' sets shared fields such as Caller, strHeaderName and strDbType before InitializeComponent. Load
' then bounds the date pickers, fills the grids and combos, and wires up the grid's header
' checkbox. Changes to the filter mode and the date pickers all go through one handler, which
' normalises dt_Startval and dt_Endval and refilters the employee list. btn_Generate stages the
' checked employee IDs, turns the Caller value and the radio buttons into the Parameter fields,
' and shows the report modally.
Imports System.Text

Partial Public Class frm_ReportCallerMemo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Of these lookup tables, Dt_Demo holds the memo list: Fill_AllCombo fills it and btn_Generate
    ''' searches it by name.
    ''' </summary>
    Dim Dt_Company As DataTable = New DataTable()
    Dim Dt_Branch As DataTable = New DataTable()
    Dim Dt_Department As DataTable = New DataTable()
    Dim Dt_Designation As DataTable = New DataTable()
    Dim Dt_EmpGrp As DataTable = New DataTable()
    Dim Dt_PayGrp As DataTable = New DataTable()
    Dim Dt_Grade As DataTable = New DataTable()
    Dim Dt_EmpList As DataTable = New DataTable()
    Dim Dt_ShiftGroup As DataTable = New DataTable()
    Dim Dt_ShiftMst As DataTable = New DataTable()
    Dim Dt_CompImage As DataTable = New DataTable()
    Dim Dt_Device As DataTable = New DataTable()
    Dim Dt_PrintOption As DataTable = New DataTable()
    Dim Dt_Demo As DataTable = New DataTable()
    Dim Dt_EmpGroup As DataTable = New DataTable()

    Dim Dt_SearchCompany As DataTable = New DataTable()
    Dim Dt_SearchBranch As DataTable = New DataTable()
    Dim Dt_SearchDepartment As DataTable = New DataTable()
    Dim Dt_SearchDesignation As DataTable = New DataTable()
    Dim Dt_SearchEmpGrp As DataTable = New DataTable()
    Dim Dt_SearchPayGrp As DataTable = New DataTable()
    Dim Dt_SearchGrade As DataTable = New DataTable()
    Dim Dt_SearchEmpList As DataTable = New DataTable()
    Dim Dt_SearchShiftGroup As DataTable = New DataTable()
    Dim Dt_SearchShiftMst As DataTable = New DataTable()
    Dim Dt_EmpGroupA As DataTable = New DataTable()

    Dim strBuildEmp As StringBuilder = New StringBuilder()
    Dim strBranchID As StringBuilder = New StringBuilder()
    Dim strDeptID As StringBuilder = New StringBuilder()
    Dim strDesigId As StringBuilder = New StringBuilder()
    Dim strPayGrpID As StringBuilder = New StringBuilder()
    Dim strEmpGrpID As StringBuilder = New StringBuilder()
    Dim strGradId As StringBuilder = New StringBuilder()
    Dim strCompID As StringBuilder = New StringBuilder()
    Dim strShiftGrpID As StringBuilder = New StringBuilder()
    Dim strShiftID As StringBuilder = New StringBuilder()
    Dim strEmpGroupID As StringBuilder = New StringBuilder()

    ''' <summary>
    ''' TotalCheckBoxes is the grid row count taken at load. TotalCheckedCheckBoxes is kept between
    ''' 0 and that total by RowCheckBoxClick, and the two are compared to decide the header checkbox
    ''' state.
    ''' </summary>
    Dim TotalCheckBoxes As Integer = 0
    Dim TotalCheckedCheckBoxes As Integer = 0
    Dim IsHeaderCheckBoxClicked As Boolean = False

    ''' <summary>
    ''' Updates the checked count after a row checkbox toggles, then syncs the header checkbox. With
    ''' 5 rows and 4 checked, checking the fifth makes 5 = 5, so the header becomes checked;
    ''' unchecking any row drops the count below the total and clears it.
    ''' </summary>
    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)
        If RCheckBox IsNot Nothing Then
            ' A DBNull cell counts as unchecked. Converting to Integer turns True into -1, so any
            ' nonzero value is treated as checked when compared with False (0).
            Dim blnIsChecked As Integer = IIf(IsDBNull(RCheckBox.Value) = True, 0, RCheckBox.Value)
            If blnIsChecked <> False Then
                ' The bounds checks stop the counter from drifting past the total or below zero
                ' when a click does not really change the state.
                If TotalCheckedCheckBoxes < TotalCheckBoxes Then TotalCheckedCheckBoxes += 1
            ElseIf TotalCheckedCheckBoxes > 0 Then
                TotalCheckedCheckBoxes -= 1
            End If
            If TotalCheckedCheckBoxes < TotalCheckBoxes Then
                HeaderCheckBox.Checked = False
            ElseIf TotalCheckedCheckBoxes = TotalCheckBoxes Then
                HeaderCheckBox.Checked = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Draws a one-pixel blue frame only when the form itself is painting. Width - 1 and Height - 1
    ''' place the right and bottom edges on the last visible pixel.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        '************************* Form Border Show as Blue Color *************************
        Dim objScreen As Control = CType(sender, Control)  'Screen Control
        If objScreen.Name = Me.Name Then
            Dim objGraphic As Graphics = e.Graphics 'Graphic Class
            Dim objBorder As Pen = Pens.Blue 'Border Pen
            Dim objRectangle As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1) 'Screen Size(Full Screen)
            objGraphic.DrawRectangle(objBorder, objRectangle) 'Draw Border
        End If
        GC.Collect()
    End Sub


    ''' <summary>
    ''' Wired to Resize so the whole form repaints and the border is drawn at the new size. MyBase
    ''' is needed so the call reaches the control's parameterless Invalidate and not this handler.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        '************************* While Screen Resize Border Color also dispose *************************
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Releasing capture and sending WM_NCLBUTTONDOWN with hit-test 2 (the caption area) makes
    ''' Windows treat a press on the header panel as a title-bar drag, so the form moves.
    ''' </summary>
    Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        '************************* Panel to screen dragging *************************
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, 2, 0)
    End Sub

    Private Sub frm_ReportCallerMemo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' blnLoad stays True until the grids, combos and header checkbox are set up, and is
            ' cleared just before the employee checkbox counters are reset.
            blnLoad = True
            Rectangle_1.BackColor = gBodyColorRepCaller '--> Custom Color
            Apply_theme(Me, gHeadColorRepCaller, gBodyColorRepCaller, gGridColor, gTimeMainText, gGridRowColor, gGridRowAltColor) 'apply theme color into all Screen Comps.
            chk_AllTabs.ForeColor = Color.Black
            Lbl_Header.Text = strHeaderName
            ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            '................Get Minimum Date ...................
            Using objClsCommon As New BCLWorkforce.BCLDevice(G_ConString, Caller, strDbType)
                'Get first record from AttendanceProcessmaster.
                Min_Date = objClsCommon.GetMax_MinDate(Caller, "MIN", strDbType)

                'Get Last record from AttendanceProcessmaster.
                Max_Date = objClsCommon.GetMax_MinDate(Caller, "MAX", strDbType)

                ' Both bounds are moved to day 1 of their month, and the upper bound is then
                ' passed through Custom_Date with the same "M", "F" arguments the month-wise range
                ' uses for its end date.
                Dim dtMinDate As Date = New Date(Min_Date.Year, Min_Date.Month, 1)
                Min_Date = dtMinDate

                Dim dtMaxDate As Date = New Date(Max_Date.Year, Max_Date.Month, 1)
                Max_Date = dtMaxDate

                Max_Date = Custom_Date(Max_Date, "M", "F")

                ' The pickers are restricted only when a minimum later than 1 Jan 1900 came back;
                ' otherwise they keep their default ranges.
                If Min_Date.Date > "01/01/1900" Then
                    dtp_From.MinDate = Min_Date.Date
                    dtp_From.MaxDate = Max_Date.Date

                    dtp_Till.MinDate = Min_Date.Date
                    dtp_Till.MaxDate = Max_Date.Date
                End If
            End Using

            'Fill all grids
            Fill_AllGrid()
            'Fill all combos
            Fill_AllCombo()
            'Employee group grid
            Fill_GridEmployee()


            'Fill Day wise, Period wise & Month wise items
            ddl_FilterBy.Items.Clear()
            ' This repeats the list Fill_AllCombo builds. Setting SelectedIndex raises
            ' SelectedIndexChanged, which runs the filter handler and refilters the employees in
            ' Date Wise mode.
            ddl_FilterBy.Items.Add("Date Wise")
            ddl_FilterBy.Items.Add("Period Wise")
            ddl_FilterBy.Items.Add("Month Wise")
            ddl_FilterBy.SelectedIndex = 0
            ddl_FilterBy.Enabled = True

            '/*  Start For Attendance Rectangle enabled visible True   */
            Rectangle_1.Visible = True
            Lbl_Rect1.Visible = True
            Lbl_Rect1.Text = "Daily Attendance"
            Line_Rect1.Visible = True
            '/*  End For Attendance Rectangle enabled visible True   */

            '/*  Start For General Rectangle enabled visible True   */
            Rectangle_1.Visible = True
            ' These are the same controls as the block above, so the label ends up reading
            ' "General Report".
            Lbl_Rect1.Visible = True
            Lbl_Rect1.Text = "General Report"
            Line_Rect1.Visible = True
            '/*  End For General Rectangle enabled visible True   */


            'Paint Rectangle Border 
            AddHandler Paint, AddressOf BorderPaint
            'Invalidate when screen resize
            AddHandler Resize, AddressOf Invalidate

            ' The header checkbox is added after the grids are filled, and its key and mouse
            ' handlers are attached to the instance just created.
            AddHeaderCheckBox()
            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick
            blnLoad = False

            ' Setting False, resetting the counters, then setting True makes the last assignment a
            ' real change. That raises CheckedChanged after TotalCheckBoxes reflects the filled
            ' grid.
            chk_AllEmp.Checked = False
            'Total Checkboxes that are in gridview
            TotalCheckBoxes = dgv_EmpList.RowCount
            'No any checkboxes is checked
            TotalCheckedCheckBoxes = 0
            chk_AllEmp.Checked = True
            chk_AllEmp.Visible = False
            chk_AllTabs.Checked = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    'Show Print Option
    Private Sub Chk_PrintOptionComp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_PrintOptionComp.CheckedChanged
        ' Events raised during initialisation, before the form is created, are ignored.
        If Not Me.Created Then Exit Sub
        Dim ctr_Panel As Control = CType(sender, Control).Parent
        Dim ChkBox As CheckBox = CType(sender, CheckBox)
        ' When checked, the parent panel auto-sizes to show its print options. When unchecked, it
        ' shrinks to just the checkbox plus a 1-pixel and 4-pixel margin.
        If ChkBox.Checked = True Then
            ctr_Panel.AutoSize = True
            ChkBox.Text = "Print Option (<<)"
        Else
            ctr_Panel.AutoSize = False
            ctr_Panel.Height = Chk_PrintOptionComp.Height + 1
            ctr_Panel.Width = Chk_PrintOptionComp.Width + 4
            ChkBox.Text = "Print Option (>>)"
        End If
    End Sub


    ''' <summary>
    ''' Builds a one-column table of the checked employee IDs and stages it through
    ''' CraeteStaticBulk_EmpTable, whose result in strstaticTable becomes strEmpID. It then fills
    ''' the Parameter fields for the current Caller and shows frmReportsViewer modally.
    ''' </summary>
    Private Sub btn_Generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Generate.Click
        Try
            ''---------------------------------------------DATATABLE CREATION FOR BULK INSERT PERMIT-----------------------------------------------------------------
            Dim dt_Emp As New DataTable()
            Dim intEMP As Integer = 0

            dt_Emp.Columns.Add("employee_id", Type.GetType("System.String"))

            dgv_EmpList.Refresh()
            For iCount As Integer = 0 To dgv_EmpList.Rows.Count - 1
                ' A cell value of 1 or -1 (True converted to Integer) marks a selected row; DBNull
                ' becomes 0 and is skipped.
                intEMP = IIf(IsDBNull(dgv_EmpList("chk", iCount).Value) = True, 0, dgv_EmpList("chk", iCount).Value)
                If intEMP = 1 Or intEMP = -1 Then
                    Dim dr As DataRow = dt_Emp.NewRow
                    ' A DBNull employee ID is stored as the text "0".
                    dr("employee_id") = IIf(IsDBNull(dgv_EmpList("employee_id", iCount).Value) = True, 0, dgv_EmpList("employee_id", iCount).Value).ToString
                    dt_Emp.Rows.Add(dr)
                End If
            Next
            ' Generation stops before staging anything when no employee is checked.
            If dt_Emp.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            Call CraeteStaticBulk_EmpTable(dt_Emp, strDbType, "TABLE", "Emp")
            strEmpID = strstaticTable
            ''---------------------------------------------DATATABLE CREATION FOR BULK INSERT---------------------------------------------------------------------------------------
            'Grouping
            If ddl_GroupBy.Text.Trim = "Without Grouping" Then
                Parameter1 = "A"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Location" Then
                Parameter1 = "B"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Department" Then
                Parameter1 = "C"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Designation" Then
                Parameter1 = "D"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Machine Code" Then
                Parameter1 = "E"
            End If

            Select Case Caller
                Case 10
                    'Employee Shift Scheduler
                    'Monthly
                    'Daily
                    Dim strTitle As String = String.Empty
                    ' If neither radio button is checked, Parameter2 keeps its previous value and
                    ' the title stays empty.
                    If rbtn_LateArrivalMemo.Checked = True Then
                        Parameter2 = "MONTHLY"
                        strTitle = "Employee Shift Scheduler"
                    ElseIf rb_AbsenteeismMemo.Checked = True Then
                        Parameter2 = "SHIFTWISE"
                        strTitle = "Employee Shift Scheduler"
                    End If
                    If ddl_FilterBy.Text.Trim.ToUpper = "DATE WISE" Then
                        dt_Startval = dtp_From.Value.Date
                        dt_Endval = dtp_From.Value.Date
                        ' Two vbCr characters put the date line two lines below the title inside
                        ' Parameter3.
                        Parameter3 = strTitle & vbCr + vbCr + "On Dated  : " & dtp_From.Text.Trim


                    ElseIf ddl_FilterBy.Text.Trim.ToUpper = "PERIOD WISE" Then
                        dt_Startval = dtp_From.Value.Date
                        dt_Endval = dtp_Till.Value.Date
                        Parameter3 = strTitle & vbCr + vbCr + "For Period   : " & dtp_From.Text.Trim & " To " & dtp_Till.Text.Trim & " "
                    Else
                        ' In month mode, a From value in mid-month gives a start on day 1 of that
                        ' month, and Custom_Date derives the end from it.
                        Dim dtMonth As Date = New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                        dt_Startval = dtMonth
                        dt_Endval = Custom_Date(dt_Startval, "M", "F")
                        Parameter3 = strTitle & vbCr + vbCr + "For the Month of  : " & dtp_From.Value.ToString("MMMM/yyyy")
                    End If
                    Using frm As New frmReportsViewer(Caller, strEmpID.ToString, dt_Startval, dt_Endval, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, "", "", Nothing, "", strDbType)
                        frm.ShowDialog()
                    End Using

                Case 12, 13, 14
                    'Absenteeism, Late Arrival & Early Departure Memo
                    Dim strSubject As String = String.Empty
                    ' Single quotes are doubled so a memo name containing an apostrophe does not
                    ' break the DataTable.Select filter. If no row matches, Parameter2 is left
                    ' unchanged.
                    Dim demoRow() As DataRow = Dt_Demo.Select("name='" & ddl_Demo.Text.Trim.Replace("'", "''") & "'")
                    If demoRow.Length > 0 Then
                        Parameter2 = demoRow(0)("id")
                    End If
                    strSubject = txt_Subject.Text
                    ' Caller is overwritten with the chosen memo type. All three values fall in
                    ' this same Case, so later clicks still reach this branch; with no radio
                    ' checked, Caller stays as it was.
                    If rb_AbsenteeismMemo.Checked = True Then '/*  Start For Absenteeism Memo CheckBox selected  */
                        Caller = 14
                        Parameter1 = "ABSENTEEISM MEMO"
                    ElseIf rbtn_LateArrivalMemo.Checked = True Then '/*  Start For Late ArriVal selected  */
                        Caller = 12
                        Parameter1 = "LATE ARRIVAL MEMO"
                    ElseIf rb_EarlyDepartureMemo.Checked = True Then '/*  Start For Early Departure selected  */
                        Caller = 13
                        Parameter1 = "EARLY DEPARTURE MEMO"
                    End If
                    ' Parameter4 passes the single-page choice to the viewer as "Y" or "N".
                    If chk_SinglePage.Checked = True Then
                        Parameter4 = "Y"
                    Else
                        Parameter4 = "N"
                    End If

                    ' Both pickers are read whatever the filter mode. In Date Wise mode Till
                    ' mirrors From, so the range is one day.
                    dt_Startval = dtp_From.Value.Date
                    dt_Endval = dtp_Till.Value.Date
                    Using frm As New frmReportsViewer(Caller, strEmpID.ToString, dt_Startval, dt_Endval, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, strSubject, Parameter4, "", Nothing, "", strDbType)
                        frm.ShowDialog()
                    End Using


                Case 15, 16, 17
                    'Continuous Absenteeism Memo
                    'Continuous Late Arrival Memo
                    'Continuous Early Departure Memo
                    Dim strSubject As String = String.Empty

                    ' Same memo lookup as the 12 to 14 branch. These continuous variants also need
                    ' a day count in Parameter5.
                    Dim demoRow() As DataRow = Dt_Demo.Select("name='" & ddl_Demo.Text.Trim.Replace("'", "''") & "'")
                    If demoRow.Length > 0 Then
                        Parameter2 = demoRow(0)("id")
                    End If
                    strSubject = txt_Subject.Text
                    If rb_ContinousAbsenteeism.Checked = True Then '/*  Start For Absenteeism Memo CheckBox selected  */
                        Caller = 15
                        Parameter1 = "CONTINUOUS ABSENTEEISM MEMO"
                    ElseIf rb_ContinousLateArrival.Checked = True Then '/*  Start For Late ArriVal selected  */
                        Caller = 16
                        Parameter1 = "CONTINUOUS LATE ARRIVAL MEMO"
                    ElseIf rb_ContinousEarlyDeparture.Checked = True Then '/*  Start For Early Departure selected  */
                        Caller = 17
                        Parameter1 = "CONTINUOUS EARLY DEPARTURE MEMO"
                    End If

                    If chk_SinglePage.Checked = True Then
                        Parameter4 = "Y"
                    Else
                        Parameter4 = "N"
                    End If
                    ' An empty day count blocks generation. Any non-empty text is passed on as
                    ' typed, with no numeric check here.
                    If txt_ContinueDays.Text.Trim = String.Empty Then
                        MessageBox.Show("Please enter Continue Days", GetCaption(Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        txt_ContinueDays.Focus()
                        Exit Sub
                    Else
                        Parameter5 = txt_ContinueDays.Text
                    End If
                    dt_Startval = dtp_From.Value.Date
                    dt_Endval = dtp_Till.Value.Date
                    Using frm As New frmReportsViewer(Caller, strEmpID.ToString, dt_Startval, dt_Endval, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, strSubject, Parameter4, Parameter5, Nothing, "", strDbType)
                        frm.ShowDialog()
                    End Using
                ' Any other Caller value does nothing further, although the employee table has
                ' already been staged.
                Case Else
                    Exit Sub
            End Select
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            ' The form closes before the home screen is brought back.
            Close()
            myStartupForm.MYHome()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the filter mode: it sets the picker formats, enables Till only in Period Wise,
    ''' computes dt_Startval and dt_Endval, writes them back to the pickers and refilters the
    ''' employees. blnDtp_To blocks re-entry while the pickers are written, and Finally clears it
    ''' even after an error.
    ''' </summary>
    Private Sub ddl_DayEmpWise_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_FilterBy.SelectedIndexChanged
        Try
            blnDtp_To = True
            ' Empty text is treated as Date Wise.
            If ddl_FilterBy.Text.ToUpper.Trim = "DATE WISE" Or ddl_FilterBy.Text = "" Then
                dtp_From.CustomFormat = "dd/MM/yyyy"
                dtp_Till.CustomFormat = "dd/MM/yyyy"
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                ' Till is copied from From so the single-date range has equal ends.
                dtp_Till.Value = dtp_From.Value
                dt_Startval = dtp_From.Value.Date
                dt_Endval = dtp_From.Value.Date
                ' The three basic memo radio buttons are shown only in Date Wise mode.
                rb_AbsenteeismMemo.Visible = True
                rbtn_LateArrivalMemo.Visible = True
                rb_EarlyDepartureMemo.Visible = True
            ElseIf ddl_FilterBy.Text.ToUpper.Trim = "PERIOD WISE" Then
                dtp_Till.Enabled = True
                Lbl_DateTill.Enabled = True
                dtp_From.CustomFormat = "dd/MM/yyyy"
                dtp_Till.CustomFormat = "dd/MM/yyyy"
                dt_Startval = dtp_From.Value.Date
                dt_Endval = dtp_Till.Value.Date
                rb_AbsenteeismMemo.Visible = False
                rbtn_LateArrivalMemo.Visible = False
                rb_EarlyDepartureMemo.Visible = False
            ElseIf ddl_FilterBy.Text.ToUpper.Trim = "MONTH WISE" Then
                dtp_From.CustomFormat = "MMM/yyyy"
                dtp_Till.CustomFormat = "MMM/yyyy"
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                dtp_Till.Value = dtp_From.Value
                Dim dtMonth As Date = New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                dt_Startval = dtMonth
                dt_Endval = Custom_Date(dt_Startval, "M", "F")
                rb_AbsenteeismMemo.Visible = False
                rbtn_LateArrivalMemo.Visible = False
                rb_EarlyDepartureMemo.Visible = False
            End If

            ' Writing the range back is what snaps From to day 1 in month mode. Without blnDtp_To,
            ' these writes would call this handler again through ValueChanged.
            dtp_From.Value = dt_Startval.Date
            dtp_Till.Value = dt_Endval.Date
            Call Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        Finally
            blnDtp_To = False
        End Try
    End Sub

    ''' <summary>
    ''' Both pickers share this handler, so any date change re-runs the mode logic and the employee
    ''' filter. Changes made by that logic are skipped while blnDtp_To is set.
    ''' </summary>
    Private Sub dtp_From_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_From.ValueChanged, dtp_Till.ValueChanged
        Try
            If blnDtp_To Then Exit Sub
            Call ddl_DayEmpWise_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


#Region "Fill Combo and Grid"

    ''' <summary>
    ''' The two Try blocks are separate, so a failure loading the memo list does not stop the filter
    ''' and grouping combos from being filled, and the reverse.
    ''' </summary>
    Private Sub Fill_AllCombo()
        Try

            'Fill Day wise, Period wise & Month wise items
            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Date Wise")
            ddl_FilterBy.Items.Add("Period Wise")
            ddl_FilterBy.Items.Add("Month Wise")
            ddl_FilterBy.SelectedIndex = 0
            ' Absenteeism memo is the default memo type.
            rb_AbsenteeismMemo.Checked = True

            'Fill Grouping Items
            ddl_GroupBy.Items.Clear()
            ddl_GroupBy.Items.Add("Group by Location")
            ddl_GroupBy.Items.Add("Group by Department")
            ddl_GroupBy.Items.Add("Group by Designation")
            ddl_GroupBy.Items.Add("Without Grouping")
            ' Index 0 defaults grouping to "Group by Location", which btn_Generate maps to "B".
            ddl_GroupBy.SelectedIndex = 0
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Try
            'Memo
            Lbl_Demo.Text = "Memo"
            Lbl_Demo.Visible = True
            ddl_Demo.Visible = True
            ' Memo rows come from the "Master_info" table returned for the "SELECT_MEMO" request.
            Using objClsCommon As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_MEMO", strDbType, intGlobalUserID)
                Dt_Demo = objClsCommon.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' The selection and items are cleared before rebinding. The name/id pair matches the
            ' columns btn_Generate reads from Dt_Demo.
            ddl_Demo.SelectedIndex = -1
            ddl_Demo.Items.Clear()
            ddl_Demo.LoadingType = CustomComboBox.CaricamentoCombo.DataSource
            ddl_Demo.SourceDataString = New String(1) {"name", "id"}
            ddl_Demo.SourceDataTable = Dt_Demo
            ' The first memo is selected only when the list is not empty; otherwise the combo
            ' stays unselected.
            If Dt_Demo.Rows.Count > 0 Then
                ddl_Demo.SelectedIndex = 0
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


#End Region

    ''' <summary>
    ''' Only initialises the controls; shared fields such as Caller and strHeaderName keep whatever
    ''' values they already hold.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, Optional ByVal _strDbType As String = "SQL")
        ' The shared fields are set before InitializeComponent. strDbType defaults to "SQL" and is
        ' passed to every data call and to the report viewer.
        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        strDbType = _strDbType
        InitializeComponent()
    End Sub

    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, ByVal iCaller As Integer, Optional ByVal _strDbType As String = "SQL")
        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        ' Caller chooses which branch of btn_Generate runs. Values other than 10 and 12 to 17
        ' produce no report.
        Caller = iCaller
        strDbType = _strDbType
        InitializeComponent()
    End Sub

#Region "Validation Part"

    ''' <summary>
    ''' Returns True when the range is invalid and False when it passes; after an exception it also
    ''' returns False. The one-month check runs before the order check.
    ''' </summary>
    Public Function Validation() As Boolean
        Try
            dt_Startval = dtp_From.Value.Date
            dt_Endval = dtp_Till.Value.Date
            ' The limit is one month after the start, minus a day. A start on day 10 allows an end
            ' up to day 9 of the next month. A start on day 31, when the next month has 30 days,
            ' lands on day 30, so the limit is day 29.
            Dim dt_MaxMonth As Date = DateAdd(DateInterval.Month, 1, dt_Startval).AddDays(-1)
            If dt_Endval > dt_MaxMonth Then
                MessageBox.Show("The Date Period can't be greater than One Month", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Validation = True
                dtp_Till.Focus()
                Exit Function
            ElseIf dt_Startval > dt_Endval Then
                MessageBox.Show("Till Date can't be greater than From Date", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Validation = True
                dtp_Till.Focus()
                Exit Function
            Else
                Validation = False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

#End Region

End Class
