' Drives the leave group screen: the Load handler themes the form, fills the Yes/No and leave-type
' combos, then branches on strCallType ("NEW", "MODIFY" or "VIEW") to choose which tabs and
' buttons appear and whether a saved group is read back. Data comes from BCLCommonMaster objects
' built with a query name such as "LEAVEGROUP_RULE" or "COMPOFF_COMBO", and each call's
' "Master_info" table is kept in a form-level DataTable (Dt_Rule, Dt_Fill_comp, Dt_CountYears and
' others) that later methods read. Order matters: Fill_Data sets date_Applicable before Fill_Rule
' and FillCombo_CompOff query with it, and Dt_LeaveList must hold the group's leave rows before
' comp_off and Fill_LeaveCombo read it, which is why those run after Fill_DataGrid. The comp-off
' tab and its year list and rule grid are only set up when the group contains the leave id 1010.
Imports BCLWorkforce

Partial Public Class frm_LeaveGroup
    Inherits System.Windows.Forms.Form

#Region " Form Level Variable "
    ' Notes : Add Variable used in Procedure in this Form Level / Global Level,
    ' Then you can use them in Entire Form Easily 
    'Common Table Name and other things Are Defined in the .Vb File (General Form)
    ' So, no need to define that in each form. 
    'Only New Things Which are not Already defined in the General Form

#End Region

#Region "Form Load"
    ''' <summary>
    ''' blnFormLoad stays True for the whole setup and is set back to False only when every step
    ''' succeeds; if an exception reaches the Catch it is left True.
    ''' </summary>
    Private Sub frm_LeaveGroup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnFormLoad = True
            'To apply theme .apply theme should be loaded in first  position
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Color.Empty, gGridRowColor, gGridRowAltColor)
            'You can define Form Heading in Variable and use that variable for each form heading 
            Me.Text = strFormHeader
            'You can give New Color theme for all 
            btn_DataSaveInGrid.BackColor = gHeadColor
            btnCencel.BackColor = gHeadColor
            'Fill Form Default values in Combo in Seperate Procedure 
            'and call those Procedures in the Load Event
            Fill_ArrList()
            Fill_AllCombo()
            SetComboDropdownList()
            ' After this only tpLeave is on the tab control; TpRule is added back in MODIFY and
            ' VIEW, and tpcomp only by comp_off when the group has the comp-off leave.
            tcMain.TabPages.Clear()
            tcMain.TabPages.Add(tpLeave)
            tcMain.TabPages.Remove(TpRule)
            tcMain.TabPages.Remove(tpcomp)
            blnSelectMonth = False
            ' strCallType is compared in upper case, so "new" or "New" also match; any other value
            ' skips all three branches but still runs the combo and rule filling below.
            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False


                btnCencel.Enabled = False
                Fill_DataGrid()

                ' The id LoadMaxID returns becomes intLeave_GrpID, which Fill_Rule later queries
                ' with; if LoadMaxID fails it shows the message and the id is 0.
                intLeave_GrpID = LoadMaxID()
                txt_LeaveGroup.Text = strNewText
                txt_LeaveGroup.Focus()
                blnview = False
                ' A new group starts as applicable from 1 January of the current year, whatever
                ' month the form is opened in.
                date_Applicable = New Date(Now.Year, 1, 1)
                dtp_Applicable.Text = date_Applicable
                dtp_AppMonth = New Date(Now.Year, 1, 1)
                btn_Apply.Visible = False
                btn_OverrideLeave.Visible = False
                btn_ApplyNewLeave.Visible = False
                btn_RemoveLeave.Visible = False
                txt_LeaveGroup.Focus()
            ElseIf strCallType.ToUpper = "MODIFY" Then
                blnNew = False
                blnEdit = True
                tcMain.TabPages.Add(TpRule)
                Fill_Data()
                Fill_DataGrid()
                ' CountGroupYear puts its result in Dt_CountYears, which the check below reads; if
                ' that query failed and left the table empty, Rows(0) throws and the rest of the
                ' load is skipped into the Catch.
                CountGroupYear()
                ' The name and year as loaded are kept in strLoadName and strLoadYear.
                strLoadName = txt_LeaveGroup.Text.Trim
                strLoadYear = dtp_Applicable.Text.Trim
                blnview = False
                txt_LeaveGroup.Focus()
                btn_Apply.Enabled = False
                ' When the first cell of Dt_CountYears is above 1 the group name can no longer be
                ' edited, e.g. a value of 2 disables txt_LeaveGroup while 1 leaves it editable.
                If CDbl(Dt_CountYears.Rows(0)(0).ToString) > 1 Then
                    txt_LeaveGroup.Enabled = False
                End If
                ' The comp-off month picker is set to the first day of the applicable month:
                ' compdate's first value is replaced by applicableDate, so an applicable date of
                ' the 15th of a month gives the 1st of that month.
                Dim applicableDate = New Date(dtp_Applicable.Value.Year, dtp_Applicable.Value.Month, 1)
                Dim compdate As Date = New DateTime(dtp_CoffAppMnth.Value.Year, dtp_CoffAppMnth.Value.Month, 1)
                compdate = applicableDate
                dtp_CoffAppMnth.Value = compdate
                ' In MODIFY comp_off runs after the picker is set, so when comp-off rows exist
                ' FillCombo_CompOff moves the picker again to the first listed applicable date; in
                ' VIEW the order is reversed and the picker ends on the applicable month.
                comp_off()
                SetLeave_Color()
                btn_Apply.Visible = False
                btn_OverrideLeave.Visible = False
                btn_ApplyNewLeave.Visible = False
                btn_RemoveLeave.Visible = False
                btn_DataSaveInGrid.Enabled = False
                btnCencel.Enabled = False
                dgv_LeaveList.Focus()
            ElseIf strCallType.ToUpper = "VIEW" Then
                blnview = True
                tcMain.TabPages.Add(TpRule)
                Fill_Data()
                Fill_DataGrid()
                comp_off()
                Dim applicableDate = New Date(dtp_Applicable.Value.Year, dtp_Applicable.Value.Month, 1)
                Dim compdate As Date = New DateTime(dtp_CoffAppMnth.Value.Year, dtp_CoffAppMnth.Value.Month, 1)
                compdate = applicableDate
                dtp_CoffAppMnth.Value = compdate
                ' Enable_False(Me) comes first so the explicit settings below are the ones that
                ' stay in effect for view mode.
                Enable_False(Me)
                btn_Save.Enabled = False
                btn_DataSaveInGrid.Visible = False
                btnCencel.Visible = False
                btn_Apply.Enabled = True
                chk_LeaveContinu.Enabled = False
                chk_LeaveMonthly.Enabled = False
                dgv_CompOff.ReadOnly = True
                SetLeave_Color()
                btn_Apply.Visible = True
                btn_OverrideLeave.Visible = True
                btn_ApplyNewLeave.Visible = True
                btn_RemoveLeave.Visible = True
                LinkLabel1.Enabled = False
                LinkLabel2.Enabled = False
            End If
            ' Both run in every mode after the branch: Fill_LeaveCombo needs Dt_LeaveList, and
            ' Fill_Rule needs intLeave_GrpID and date_Applicable, plus the half and full leave
            ' combos filled so their Text can be set.
            Fill_LeaveCombo()
            Fill_Rule()
            ddl_HalfLeave.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_FullLeave.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_SelectYear.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ' With an ACCESS database these three options are fixed to "No" and locked.
            If strDatabaseType = "ACCESS" Then
                ddl_EmpLeaveRequest.Text = "No"
                ddl_AdminAsgnLeave.Text = "No"
                ddl_visibletoemp.Text = "No"
                ddl_EmpLeaveRequest.Enabled = False
                ddl_AdminAsgnLeave.Enabled = False
                ddl_visibletoemp.Enabled = False
            End If
            blnFormLoad = False
            'To call borderpaint define border paint and resize 
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Dt_LeaveList.Compute counts rows whose leave_id is 1010; only a count of exactly 1 adds the
    ''' comp-off tab, sets blnCompOff and fills its combo and grid, while 0 or duplicates set
    ''' blnCompOff to False.
    ''' </summary>
    Private Sub comp_off()
        Try
            m_Variable.intval = Dt_LeaveList.Compute("count(leave_id)", "leave_id=1010")
            If m_Variable.intval = 1 Then
                tcMain.TabPages.Add(tpcomp)
                blnCompOff = True
                FillCombo_CompOff()
                FillGridCompOff()
            Else
                blnCompOff = False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Function used in Form "
    ''' <summary>
    ''' Returns GetMaxMasterID for the "LEAVEGROUP" master; on an exception the message box is shown
    ''' and the function returns its default 0; the Using block disposes objGroup either way.
    ''' </summary>
    Public Function LoadMaxID() As Integer
        Using objGroup As New BCLCommonMaster(m_Variable.G_ConString, "LEAVEGROUP", strDatabaseType, 1)
            Try
                LoadMaxID = objGroup.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function

    ''' <summary>
    ''' The count is handed back through Dt_CountYears rather than the return value; the query is
    ''' made for the current intLeave_GrpID with the fixed date string "1900-01-01".
    ''' </summary>
    Public Function CountGroupYear() As Integer
        Try
            Using objyear As New BCLCommonMaster(G_ConString, "COUNTGROUPYEAR", strDatabaseType, 1)
                Dt_CountYears = objyear.GetMasterById(intLeave_GrpID, "1900-01-01", strDatabaseType, 0).Tables("Master_info")
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Copies the first row of Dt_SelectedMaster into the header controls; with no rows nothing
    ''' changes and date_Applicable keeps its earlier value.
    ''' </summary>
    Private Sub Fill_Data()
        Try
            If Dt_SelectedMaster.Rows.Count > 0 Then
                txt_LeaveGroup.Text = Trim(Dt_SelectedMaster.Rows(0)("group_name"))
                txt_remarks.Text = Trim(Dt_SelectedMaster.Rows(0)("remarks"))
                dtp_Applicable.Text = Dt_SelectedMaster.Rows(0)("start_month")
                dtp_YearFrom.Text = Dt_SelectedMaster.Rows(0)("year_start_month")
                ' The till date is one year on, less one month, e.g. a year start in April gives a
                ' till date in March of the next year.
                dtp_YearTill.Text = dtp_YearFrom.Value.Date.AddYears(1).AddMonths(-1)
                date_Applicable = Dt_SelectedMaster.Rows(0)("start_month").ToString
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the leave-type combo from the FILL_LEAVE_COMBO query, then every Yes/No combo from the
    ''' same arr_Yes_No items and the gender combo from arr_gender; each combo is deselected,
    ''' cleared, set to ArrayList loading and given its first item, so "Yes" (or "Male") is the
    ''' default.
    ''' </summary>
    Private Sub Fill_AllCombo()
        Try
            Using objLeaveCombo As New BCLCommonMaster(G_ConString, "FILL_LEAVE_COMBO", strDatabaseType, 1)
                Dt_FillLeave = objLeaveCombo.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            'Need to call With Where condirion So, Did in Separate Sub Fill_LeaveCombo()
            ddl_SelectLeaveType.SelectedIndex = -1
            ddl_SelectLeaveType.Items.Clear()
            ddl_SelectLeaveType.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            'This is for Filling all combo of 
            ddl_SelectLeaveType.SourceDataString = New String() {"leave_type", "disp_name", "id"}
            ddl_SelectLeaveType.SourceDataTable = Dt_FillLeave
            If ddl_SelectLeaveType.Items.Count > 0 Then
                ddl_SelectLeaveType.SelectedIndex = 0
            End If
            'Fill GridCombo for yes no
            Dim arr_Yes_No(1) As MTGCComboBoxItem
            Dim arr_gender(2) As MTGCComboBoxItem
            arr_Yes_No(0) = New MTGCComboBoxItem("Yes", "", "", "")
            arr_Yes_No(1) = New MTGCComboBoxItem("No", "", "", "")
            arr_gender(0) = New MTGCComboBoxItem("Male", "", "", "")
            arr_gender(1) = New MTGCComboBoxItem("Female", "", "", "")
            arr_gender(2) = New MTGCComboBoxItem("Both", "", "", "")
            ddl_EnCash.SelectedIndex = -1
            ddl_EnCash.Items.Clear()
            ddl_EnCash.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_EnCash.Items.AddRange(arr_Yes_No)

            If ddl_EnCash.Items.Count > 0 Then
                ddl_EnCash.SelectedIndex = 0
            End If
            ddl_visibletoemp.SelectedIndex = -1
            ddl_visibletoemp.Items.Clear()
            ddl_visibletoemp.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_visibletoemp.Items.AddRange(arr_Yes_No)

            If ddl_EnCash.Items.Count > 0 Then
                ddl_visibletoemp.SelectedIndex = 0
            End If
            ddl_gender.SelectedIndex = -1
            ddl_gender.Items.Clear()
            ddl_gender.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_gender.Items.AddRange(arr_gender)
            If ddl_gender.Items.Count > 0 Then
                ddl_gender.SelectedIndex = 0
            End If
            ddl_CreditMonthly.SelectedIndex = -1
            ddl_CreditMonthly.Items.Clear()
            ddl_CreditMonthly.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_CreditMonthly.Items.AddRange(arr_Yes_No)
            If ddl_CreditMonthly.Items.Count > 0 Then
                ddl_CreditMonthly.SelectedIndex = 0
            End If
            ddl_EmpLeaveRequest.SelectedIndex = -1
            ddl_EmpLeaveRequest.Items.Clear()
            ddl_EmpLeaveRequest.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_EmpLeaveRequest.Items.AddRange(arr_Yes_No)
            If ddl_EmpLeaveRequest.Items.Count > 0 Then
                ddl_EmpLeaveRequest.SelectedIndex = 0
            End If
            ddl_leavcmplmntryemp.SelectedIndex = -1
            ddl_leavcmplmntryemp.Items.Clear()
            ddl_leavcmplmntryemp.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_leavcmplmntryemp.Items.AddRange(arr_Yes_No)
            If ddl_leavcmplmntryemp.Items.Count > 0 Then
                ddl_leavcmplmntryemp.SelectedIndex = 0
            End If
            ddl_AdminAsgnLeave.SelectedIndex = -1
            ddl_AdminAsgnLeave.Items.Clear()
            ddl_AdminAsgnLeave.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_AdminAsgnLeave.Items.AddRange(arr_Yes_No)
            If ddl_AdminAsgnLeave.Items.Count > 0 Then
                ddl_AdminAsgnLeave.SelectedIndex = 0
            End If
            ddl_AfterProb.SelectedIndex = -1
            ddl_AfterProb.Items.Clear()
            ddl_AfterProb.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_AfterProb.Items.AddRange(arr_Yes_No)
            If ddl_AfterProb.Items.Count > 0 Then
                ddl_AfterProb.SelectedIndex = 0
            End If
            ddl_adjustnextyear.SelectedIndex = -1
            ddl_adjustnextyear.Items.Clear()
            ddl_adjustnextyear.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_adjustnextyear.Items.AddRange(arr_Yes_No)
            If ddl_adjustnextyear.Items.Count > 0 Then
                ddl_adjustnextyear.SelectedIndex = 0
            End If
            ddl_BackEmpReq.SelectedIndex = -1
            ddl_BackEmpReq.Items.Clear()
            ddl_BackEmpReq.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_BackEmpReq.Items.AddRange(arr_Yes_No)
            If ddl_BackEmpReq.Items.Count > 0 Then
                ddl_BackEmpReq.SelectedIndex = 0
            End If
            ddl_CarryForwardAlwd.SelectedIndex = -1
            ddl_CarryForwardAlwd.Items.Clear()
            ddl_CarryForwardAlwd.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_CarryForwardAlwd.Items.AddRange(arr_Yes_No)
            If ddl_CarryForwardAlwd.Items.Count > 0 Then
                ddl_CarryForwardAlwd.SelectedIndex = 0
            End If
            ddl_NegAlwd.SelectedIndex = -1
            ddl_NegAlwd.Items.Clear()
            ddl_NegAlwd.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_NegAlwd.Items.AddRange(arr_Yes_No)
            If ddl_NegAlwd.Items.Count > 0 Then
                ddl_NegAlwd.SelectedIndex = 0
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Dt_Rule rows are read by position: row 0 sets chk_LeaveContinu and ddl_HalfLeave, row 1
    ''' chk_LeaveMonthly and ddl_FullLeave, row 2 chk_working and txt_workng, row 3 chk_leaveAlw and
    ''' txt_mnth, row 4 chk_noticeprdmaxleave and txt_noticeprdmaxleave; the checks are nested, so
    ''' with 3 rows the last two pairs keep whatever values they had.
    ''' </summary>
    Private Sub Fill_Rule()
        Try
            Using Rule As New BCLCommonMaster(G_ConString, "LEAVEGROUP_RULE", strDatabaseType, 1)
                Dt_Rule = Rule.GetMasterById(intLeave_GrpID, date_Applicable, strDatabaseType, 0).Tables("Master_info")
                If Dt_Rule.Rows.Count > 0 Then
                    ' The "applied" text is converted to the field's type and then tested as a
                    ' condition, so a value of 1 checks the box and 0 clears it.
                    intChk_HalfLeave = Dt_Rule.Rows(0)("applied").ToString
                    If intChk_HalfLeave Then
                        chk_LeaveContinu.Checked = True
                    Else
                        chk_LeaveContinu.Checked = False
                    End If
                    ddl_HalfLeave.Text = Dt_Rule.Rows(0)("leave_type").ToString
                    If Dt_Rule.Rows.Count > 1 Then
                        intChk_FullLeave = Dt_Rule.Rows(1)("applied").ToString
                        If intChk_FullLeave Then
                            chk_LeaveMonthly.Checked = True
                        Else
                            chk_LeaveMonthly.Checked = False
                        End If
                        ddl_FullLeave.Text = Dt_Rule.Rows(1)("leave_type").ToString
                        If Dt_Rule.Rows.Count > 2 Then
                            intchk_workng = Dt_Rule.Rows(2)("applied").ToString
                            If intchk_workng Then
                                chk_working.Checked = True
                            Else
                                chk_working.Checked = False
                            End If
                            txt_workng.Text = Dt_Rule.Rows(2)("leave_value").ToString
                            If Dt_Rule.Rows.Count > 3 Then
                                intchk_mnth = Dt_Rule.Rows(3)("applied").ToString
                                If intchk_mnth Then
                                    chk_leaveAlw.Checked = True
                                Else
                                    chk_leaveAlw.Checked = False
                                End If
                                txt_mnth.Text = Dt_Rule.Rows(3)("leave_value").ToString
                                If Dt_Rule.Rows.Count > 4 Then
                                    intEmpWork = Dt_Rule.Rows(4)("applied").ToString
                                    If intEmpWork Then
                                        chk_noticeprdmaxleave.Checked = True
                                    Else
                                        chk_noticeprdmaxleave.Checked = False
                                    End If
                                    txt_noticeprdmaxleave.Text = Dt_Rule.Rows(4)("leave_value").ToString

                                End If
                            End If
                        End If
                    End If

                End If
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Clearing first keeps repeated loads from adding Yes and No twice.
    ''' </summary>
    Private Sub Fill_ArrList()
        Try
            Arr.Clear()
            Arr.Add("Yes")
            Arr.Add("No")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Works on a copy so Dt_LeaveList keeps all its columns; after the listed columns are dropped
    ''' the remaining table feeds both the half and full leave combos with leave_type and id, and a
    ''' missing column makes Remove throw, leaving both combos unfilled.
    ''' </summary>
    Private Sub Fill_LeaveCombo()
        Try
            Dt_LeaveCombo = New DataTable
            Dim DtCopy As New DataTable()
            DtCopy = Dt_LeaveList.Copy
            DtCopy.Columns.Remove("sno")
            DtCopy.Columns.Remove("total_alwd")
            DtCopy.Columns.Remove("negative_alwd")
            DtCopy.Columns.Remove("carry_forward_alwd")
            DtCopy.Columns.Remove("max_carry_forward")
            DtCopy.Columns.Remove("leave_back_color")
            DtCopy.Columns.Remove("leave_fore_color")
            DtCopy.Columns.Remove("is_encash")
            DtCopy.Columns.Remove("after_probation")
            DtCopy.Columns.Remove("Auto_Credited")
            DtCopy.Columns.Remove("Monthly_Credit")
            DtCopy.Columns.Remove("Ded_Priority")
            DtCopy.Columns.Remove("max_negative_leave")
            DtCopy.Columns.Remove("Gender")
            DtCopy.Columns.Remove("DocReqDay")
            DtCopy.Columns.Remove("LapseInMonth")
            DtCopy.Columns.Remove("MaxContinue")
            DtCopy.Columns.Remove("MaxAlwdMonthly")
            DtCopy.Columns.Remove("JoinDate")
            DtCopy.Columns.Remove("LeftDate")
            DtCopy.Columns.Remove("ReqAlwd")
            DtCopy.Columns.Remove("IsTlAllocate")
            DtCopy.Columns.Remove("MaxEnCash")
            DtCopy.Columns.Remove("IsVisible")
            DtCopy.Columns.Remove("AdjustNegative")
            DtCopy.Columns.Remove("ReqPriorLeave")
            DtCopy.Columns.Remove("CompEmp_Alwd")
            DtCopy.Columns.Remove("MaxEnCash_InYear")
            DtCopy.Columns.Remove("BackupEmp_Req")
            Dt_LeaveCombo = DtCopy.Copy
            Dim dr As DataRow = Dt_LeaveCombo.NewRow
            ddl_HalfLeave.SelectedIndex = -1
            ddl_HalfLeave.Items.Clear()
            ddl_HalfLeave.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            'This is for Filling all combo of 
            ddl_HalfLeave.SourceDataString = New String() {"leave_type", "id"}
            ddl_HalfLeave.SourceDataTable = Dt_LeaveCombo
            If ddl_HalfLeave.Items.Count > 0 Then
                ddl_HalfLeave.SelectedIndex = 0
            End If
            ddl_FullLeave.SelectedIndex = -1
            ddl_FullLeave.Items.Clear()
            ddl_FullLeave.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            'This is for Filling all combo of 
            ddl_FullLeave.SourceDataString = New String() {"leave_type", "id"}
            ddl_FullLeave.SourceDataTable = Dt_LeaveCombo
            If ddl_FullLeave.Items.Count > 0 Then
                ddl_FullLeave.SelectedIndex = 0
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the comp-off applicable dates for the group from the COMPOFF_COMBO query; with no rows
    ''' it exits and ddl_SelectYear and the picker keep their previous contents.
    ''' </summary>
    Private Sub FillCombo_CompOff()
        Try
            Using objyear As New BCLCommonMaster(G_ConString, "COMPOFF_COMBO", strDatabaseType, 1)
                Dt_Fill_comp = objyear.GetMasterById(intLeave_GrpID, date_Applicable, strDatabaseType, 0).Tables("Master_info")
            End Using
            If Dt_Fill_comp.Rows.Count = 0 Then
                Exit Sub
            End If
            ddl_SelectYear.Items.Clear()
            ddl_SelectYear.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_SelectYear.SourceDataString = New String() {"applicable_date"}
            ddl_SelectYear.SourceDataTable = Dt_Fill_comp
            ddl_SelectYear.SelectedIndex = 0
            Dim applicableDate As Date = Nothing
            ' A DBNull first applicable date falls back to the current date for the picker.
            applicableDate = IIf(IsDBNull(Dt_Fill_comp.Rows(0).Item("applicable_date")), Date.Now, Dt_Fill_comp.Rows(0).Item("applicable_date"))
            dtp_CoffAppMnth.Value = applicableDate
            Exit Sub
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Filters Dt_Fill_comp by the displayed text of the chosen year, takes the applicable_date1
    ''' value of the first match and loads that date's comp-off rules into dgv_CompOff.
    ''' </summary>
    Private Sub ddl_SelectYear_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_SelectYear.SelectedIndexChanged
        Try
            Dim DtFillSelectedyear As New System.Data.DataTable
            Dim StrYr As String = ddl_SelectYear.Text
            Dim Dt_WorkGroup As New DataTable
            ' The filter is matched as text against applicable_date and stays on DefaultView
            ' afterwards; if no row matches, Rows(0) below throws and the error is shown instead
            ' of refreshing the grid.
            Dt_Fill_comp.DefaultView.RowFilter = "applicable_date='" + StrYr + "'"
            Dt_WorkGroup = Dt_Fill_comp.DefaultView.ToTable
            Dim dtpdate As DateTime = Dt_WorkGroup.Rows(0)("applicable_date1")
            Using objYear As New BCLCommonMaster(G_ConString, "FILL_SELECTED_COMPOFF_RULES", strDatabaseType, 1)
                DtFillSelectedyear = objYear.GetMasterById(intLeave_GrpID, dtpdate, strDatabaseType, 0).Tables("Master_info")
            End Using
            dgv_CompOff.DataSource = DtFillSelectedyear
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

End Class
