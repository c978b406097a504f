' Records comp-off encashments for one employee. It loads the employee's past encashments, the
' unused comp-off days, and the approver, year and month lists, then checks a requested number of
' days against the balance and the leave-group rules before writing a master row and marking that
' many comp-off days as used. The constructor captures the call mode ("NEW", "MODIFY" or "VIEW"),
' the employee id and the selected record, and Load fills grids and combos according to that mode.
' In modify mode, entering a grid row copies its values into the edit controls and into intMaxId,
' intTran_id and dec_pre_TakenLeav, which CheckControl, the save routines and the delete menu then
' read. blnDataLoad makes the grid and combo handlers return early while data is being bound.
Imports BCLWorkforce

Public Class frm_CoffEncash

    Private objDataSet As DataSet
    ''' <summary>
    ''' SendMessage and ReleaseCapture are used only by the header mouse-down handler, so that
    ''' dragging the header moves the form.
    ''' </summary>
    Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean


    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION reports a left-button press on the caption area,
    ''' and Windows then starts moving the window.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    ''' <summary>
    ''' blnDataLoad is True while controls are being bound, so CellEnter and the combo-change
    ''' handlers do nothing during that time.
    ''' </summary>
    Dim blnNew, blnEdit, blnDataLoad As Boolean
    Dim strCallType, strFormHeader, strEmpName, strFormEntry, strDatabaseType, strAutoProcess, strNewText As String
    Dim strFormName, strEmpNm, strTagType, strNm, strFile As String
    Dim Dt_SelectedMaster As New DataTable
    Dim blnLoad As Boolean
    Dim blnSizeChange As Boolean
    Dim blnadd As Boolean
    Dim blndelete As Boolean
    Dim Dt_LeaveCombo As New DataTable
    Dim Dt_ApprovalCombo As New DataTable
    ''' <summary>
    ''' Dt_EmpLeave_Taken holds every encashment row for the employee; Fill_LeaveTaken filters it
    ''' into Dt_EmpLeave_Takn for display.
    ''' </summary>
    Dim Dt_EmpLeave_Taken As New DataTable
    Dim Dt_YearCombo As New DataTable
    Dim Dt_EmpLeave_Dtl As New DataTable
    Dim Dt_MonthCombo As New DataTable
    Dim Dt_EmpLeave_Takn As New DataTable
    Dim Dt_PrvLeavetaken As New DataTable
    ''' <summary>
    ''' Each row is one unused comp-off day, so the row count is the balance; UpdateCompoff marks
    ''' its first rows in table order.
    ''' </summary>
    Dim Dt_CompoffBalance As New DataTable
    Dim Dt_CompoffTaken As New DataTable
    Dim dt_updatecompoff As New DataTable
    Dim Dt_Backupemp As New DataTable
    ''' <summary>
    ''' intMaxId is the sno_id of the row being saved or deleted; intTran_id ties a master row to
    ''' the comp-off days it marked.
    ''' </summary>
    Dim intEmpID, intLeavGroup, intMaxId, intCount, i, i1, int_maxTran, intIndex, inttakenval As Integer
    Dim intApproval_Id, intLeave_Id, intTran_id, intBackupemp_Id As Integer
    ''' <summary>
    ''' Days already encashed by the row being edited; the balance checks add them back, and new
    ''' entries reset it to zero.
    ''' </summary>
    Dim dec_pre_TakenLeav As Decimal
    Dim Min_date As Date
    Dim Max_date As Date
    Dim intYear, intMonth As Integer

    Private Sub frm_CoffEncash_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Filling the combos raises their change events, and this flag stops those handlers
            ' from filtering the grid before the data exists.
            blnDataLoad = True
            Dim Last_Date As Date
            Dim First_Date As Date
            Call Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            Lbl_EmpName.Text = strEmpName

            Last_Date = Date.Today.Date
            First_Date = New Date(dtpFrom.Value.Year, dtpFrom.Value.Month, 1)

            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False
                fill_combo()
                Call Fill_CompoffBal()
                Call Fill_CompoffTaken()
                ' In new mode both ids come from max-id lookups; in modify mode CellEnter
                ' overwrites them with the selected row's values.
                intMaxId = LoadMaxID()
                intTran_id = TranLoadMaxID()

                ' The context menu holds Delete, so it is enabled only in modify mode.
                CMS_CoffEncash.Enabled = False

            ElseIf strCallType.ToUpper = "MODIFY" Then
                blnNew = False
                blnEdit = True
                fill_combo()
                Call Fill_CompoffBal()
                Call Fill_CompoffTaken()
                dgv_CoffEncash.Focus()
                ' In modify and view modes, an employee with no encashment rows gets a message and
                ' the form closes.
                If Dt_EmpLeave_Taken.Rows.Count = 0 Then
                    MessageBox.Show("No Record Found for Selected Employee ", "Confirmation ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.Close()
                    Exit Sub
                End If

                CMS_CoffEncash.Enabled = True

            ElseIf strCallType.ToUpper = "VIEW" Then
                blnNew = False
                blnEdit = False
                fill_combo()
                Call Fill_CompoffBal()
                Call Fill_CompoffTaken()
                ddl_Year.Enabled = False
                dtpFrom.Enabled = False
                If Dt_EmpLeave_Taken.Rows.Count = 0 Then
                    MessageBox.Show("No Record Found for Selected Employee ", "Confirmation ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.Close()
                    Exit Sub
                End If
                ddl_ApprovedBy.Enabled = False
                txt_CoffEncash.Enabled = False
                CMS_CoffEncash.Enabled = False

                btn_Save.Enabled = False
                ddl_month.Enabled = False
                dgv_CoffEncash.Enabled = False
                dgv_CompoffBal.Enabled = False
                txtRemark.Enabled = False

            End If
            blnDataLoad = False

            ' Runs after the flag is cleared, so the grid starts filtered to the first year and
            ' the "All" month.
            Call Fill_LeaveTaken()

            blndelete = False

            ' The Paint handler draws the border rectangle, and Resize invalidates the form so the
            ' border is redrawn at the new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Me.Invalidate
            ddl_ApprovedBy.DropDownStyle = CustomComboBox.CustomDropDownStyle.CustomDropDownList
            ddl_month.DropDownStyle = CustomComboBox.CustomDropDownStyle.CustomDropDownList
            ddl_Year.DropDownStyle = CustomComboBox.CustomDropDownStyle.CustomDropDownList
        Catch ex As Exception
            Call ShowErrorMessage(ex)

        End Try
    End Sub
    Private Sub Fill_CompoffTaken()
        Try
            blnDataLoad = True
            ' The "COMPOFF_ENCASH" lookup by employee id returns all of that employee's encashment
            ' rows in the "Master_info" table.
            Using objCommon As BCLCommonMaster = New BCLCommonMaster(G_ConString, "COMPOFF_ENCASH", strDatabaseType, 1)
                Dt_EmpLeave_Taken = objCommon.GetMasterById(intEmpID, Date.Now.Date, strDatabaseType, 0).Tables("Master_info")
            End Using

            ' Setting the DataSource to Nothing first makes the grid rebind from scratch when this
            ' method is called again after a delete.
            dgv_CoffEncash.DataSource = Nothing
            dgv_CoffEncash.DataSource = Dt_EmpLeave_Taken
            ' sno_id, remarks, lmonth, lyear and tran_id get width 0; CellEnter reads sno_id,
            ' remarks and tran_id back from the grid row.
            dgv_CoffEncash.CreateTextBox("sno_id", "sno_id", 0, True, False)
            dgv_CoffEncash.CreateTextBox("leave_type", "Leave Type", 450, True, True)
            ' Encashments are stored per month (the first of the month), so the date is shown only
            ' as month and year.
            dgv_CoffEncash.CreateDatePicker("encashment_date", "Encashment Date", 200, True, True, "MMM/yyyy")
            dgv_CoffEncash.CreateTextBox("encash_days", "No. of days", 200, True, True)
            dgv_CoffEncash.CreateTextBox("remarks", "remarks", 0, True, False)
            dgv_CoffEncash.CreateTextBox("approval", "Approved By", 185, True, True)
            dgv_CoffEncash.CreateTextBox("lmonth", "lmonth", 0, True, False)
            dgv_CoffEncash.CreateTextBox("lyear", "lyear", 0, True, False)
            dgv_CoffEncash.CreateTextBox("tran_id", "tran_id", 0, True, False)
            dgv_CoffEncash.Columns("leave_type").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            blnDataLoad = False
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

    End Sub
    Private Sub fill_combo()
        Dim drTot As DataRow
        Try
            ' The approver list is kept in Dt_ApprovalCombo because Get_Master_Id later maps the
            ' selected name back to its id.
            Dt_ApprovalCombo = New DataTable
            Using objCommon As BCLCommonMaster = New BCLCommonMaster(G_ConString, "LEAVE_APPROVAL", strDatabaseType, 1)
                Dt_ApprovalCombo = objCommon.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            ddl_ApprovedBy.SelectedIndex = -1
            ddl_ApprovedBy.Items.Clear()
            ddl_ApprovedBy.LoadingType = CustomComboBox.CaricamentoCombo.Appoggio
            ddl_ApprovedBy.SourceDataString = New String() {"name", "id"}
            ddl_ApprovedBy.SourceDataTable = Dt_ApprovalCombo
            ddl_ApprovedBy.SelectedIndex = 0

            ' Only the years in which this employee has encashments appear in the year combo.
            Dt_YearCombo = New DataTable
            Using objCommon As BCLCommonMaster = New BCLCommonMaster(G_ConString, "ENCASHMENT_TAKEN_YEAR", strDatabaseType, 1)
                Dt_YearCombo = objCommon.GetMasterById(intEmpID, Date.Now.Date, strDatabaseType, 0).Tables("Master_info")
            End Using

            ddl_Year.SelectedIndex = -1
            ddl_Year.Items.Clear()
            ddl_Year.LoadingType = CustomComboBox.CaricamentoCombo.Appoggio
            ddl_Year.SourceDataString = New String() {"LYear"}
            ddl_Year.SourceDataTable = Dt_YearCombo
            If ddl_Year.Items.Count > 0 Then
                ddl_Year.SelectedIndex = 0
            End If

            Dt_MonthCombo = New DataTable
            Using objCommon As BCLCommonMaster = New BCLCommonMaster(G_ConString, "ENCASHMENT_TAKEN_MONTH", strDatabaseType, 1)
                Dt_MonthCombo = objCommon.GetMasterById(intEmpID, Date.Now.Date, strDatabaseType, 0).Tables("Master_info")
            End Using
            ' An "All" row with LYear 0 and LMonth 0 is added. Sorting by LMonth puts it first, so
            ' index 0 selects it. Fill_LeaveTaken treats month 0 as no month filter, and
            ' Fill_LeaveMonth keeps LYear 0 rows so "All" survives year filtering.
            drTot = Dt_MonthCombo.NewRow
            drTot("LYear") = 0
            drTot("LMonth") = 0
            drTot("MName") = "All"
            Dt_MonthCombo.Rows.Add(drTot)
            Call SortTable(Dt_MonthCombo, "LMonth")

            ddl_month.SelectedIndex = -1
            ddl_month.Items.Clear()
            ddl_month.LoadingType = CustomComboBox.CaricamentoCombo.Appoggio
            ddl_month.SourceDataString = New String() {"MName", "LMonth"}
            ddl_month.SourceDataTable = Dt_MonthCombo

            If ddl_month.Items.Count > 0 Then
                ddl_month.SelectedIndex = 0
            End If

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub Fill_LeaveTaken()
        Try
            Dim drRow() As DataRow
            ' Reset first, so a month name missing from the table falls back to showing all months
            ' of the year.
            intMonth = 0
            If Dt_MonthCombo.Rows.Count > 0 Then
                ' The month is found by its display name, because the combo text is the MName
                ' column.
                drRow = Dt_MonthCombo.Select("MName='" & ddl_month.Text.Trim & "'")
                If drRow.Length > 0 Then
                    intMonth = Integer.Parse(drRow(0).Item("LMonth"))
                End If

                ' An empty year text becomes 0, and that filter then matches only rows whose LYear
                ' is 0.
                intYear = Integer.Parse(IIf(ddl_Year.Text.Trim = "", "0", ddl_Year.Text.Trim))

                ' For example, year 2024 with month 3 builds "LYear=2024 and LMonth=3", while
                ' "All" builds only "LYear=2024".
                If intMonth = 0 Then
                    Dt_EmpLeave_Taken.DefaultView.RowFilter = "LYear=" & intYear.ToString & ""
                Else
                    Dt_EmpLeave_Taken.DefaultView.RowFilter = "LYear=" & intYear.ToString & " and LMonth=" & intMonth.ToString & " "
                End If
                ' ToTable copies the filtered rows, so the grid shows a separate table and
                ' Dt_EmpLeave_Taken keeps every row for later filters.
                Dt_EmpLeave_Takn = Dt_EmpLeave_Taken.DefaultView.ToTable
                dgv_CoffEncash.DataSource = Dt_EmpLeave_Takn.DefaultView
            End If

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub Fill_CompoffBal()

        Try
            ' The "LEAVE_COMPOF_DATE" lookup by employee id returns the comp-off days still open
            ' for encashment.
            Using objcommon As BCLCommonMaster = New BCLCommonMaster(G_ConString, "LEAVE_COMPOF_DATE", strDatabaseType, 1)
                Dt_CompoffBalance = objcommon.GetMaster(intEmpID, strDatabaseType).Tables("Master_info")
            End Using
            dgv_CompoffBal.DataSource = Nothing
            dgv_CompoffBal.DataSource = Dt_CompoffBalance

            ' The "Date" column gets width 0, but UpdateCompoff reads the "date" value from the
            ' table rows, not from the grid.
            dgv_CompoffBal.CreateTextBox("Date", "Date", 150, True, False)
            dgv_CompoffBal.CreateTextBox("Att_month", "Date", 190, True, True)
            dgv_CompoffBal.CreateTextBox("name", "Against", 140, True, True)
            dgv_CompoffBal.CreateTextBox("is_approved", "Status", 135, True, True)
            dgv_CompoffBal.CreateTextBox("is_used", "Status", 0, True, False)
            ' With no new-row placeholder, the grid row count equals the balance row count that
            ' CheckControl tests.
            dgv_CompoffBal.AllowUserToAddRows = False
            dgv_CompoffBal.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_CompoffBal.MultiSelect = False
            dgv_CompoffBal.AllowUserToResizeRows = False
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This constructor leaves strCallType, the employee id and the database type unset; only the
    ''' parameterised constructor supplies them.
    ''' </summary>
    Public Sub New()
        Me.blnDataLoad = True
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' intMst_Id is the employee id, which every lookup and update on this form is keyed by.
    ''' </summary>
    Public Sub New(CallType As String, frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, _
                     Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal intLeaveGrp_Id As Integer = 0, _
                     Optional ByVal strDbtype As String = "SQL")

        strCallType = CallType
        strNewText = strAddText
        intEmpID = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strFormName = frmHeaderName

        ' leave_group and "Employee Name" come from the first selected row; with no rows,
        ' intLeavGroup stays 0 and CheckControl's leave-group lookup uses 0.
        If Not Dt_SelectedMaster Is Nothing Then
            If Dt_SelectedMaster.Rows.Count > 0 Then
                intLeavGroup = Dt_Selected_Record.Rows(0)("leave_group")
                strEmpName = Dt_Selected_Record.Rows(0)("Employee Name")
            End If
        End If
        strDatabaseType = strDbtype

        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Returns the value of GetMaxMasterID for "COFFLOADMAXID"; on an exception it shows the
    ''' message and returns the default 0.
    ''' </summary>
    Function LoadMaxID() As Integer
        Using objCommon As BCLCommonMaster = New BCLCommonMaster(G_ConString, "COFFLOADMAXID", strDatabaseType, 1)
            Try
                LoadMaxID = objCommon.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Same as LoadMaxID but for "COFFLOADTRANMAXID"; the value becomes the tran_id that tags the
    ''' comp-off days this entry marks.
    ''' </summary>
    Function TranLoadMaxID() As Integer
        Using objCommon As BCLCommonMaster = New BCLCommonMaster(G_ConString, "COFFLOADTRANMAXID", strDatabaseType, 1)
            Try
                TranLoadMaxID = objCommon.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using

    End Function

    ''' <summary>
    ''' Returns True only after every check passes; each early Exit Function shows a message and
    ''' returns the default False.
    ''' </summary>
    Function CheckControl() As Boolean
        Try
            Dim CompoffEncash, Encash_TakenLeav As Decimal
            Dim Last_Date As Date

            ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ' Fails when the comp-off grid has no rows, which means there are no days to encash.
            If dgv_CompoffBal.Rows.Count <= 0 Then
                MessageBox.Show("No valid leave found for selected year, Either leave group not configured", "Required", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If

            ' Empty text, or text that converts to zero, is refused.
            If txt_CoffEncash.Text.Trim = "" OrElse txt_CoffEncash.Text = 0 Then
                MessageBox.Show(" Number of Compoff encashment day's is required!", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If

            If IsInvalidField(ddl_ApprovedBy, ep, "Approved by is Required!", "Require!") = False Then
                Exit Function
            End If

            If blnEdit = True Then
                If Dt_EmpLeave_Taken.Rows.Count = 0 Then
                    MessageBox.Show("No Record Found for Selected Employee ", "Confirmation ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.Close()
                    Exit Function
                End If
            End If
            Dim Dt_Enchform As DataTable
            ' The "COFFLEAVE" lookup by leave group returns that group's encashment rules:
            ' is_encash, MaxEncash, MaxEncash_InYear and bal_aftr_encash.
            Using objCommon As BCLCommonMaster = New BCLCommonMaster(G_ConString, "COFFLEAVE", strDatabaseType, 1)
                Dt_Enchform = objCommon.GetMasterById(intLeavGroup, Date.Now.Date, strDatabaseType, 0).Tables("Master_info")
            End Using

            If blnNew Then
                dec_pre_TakenLeav = 0
            End If
            ' Resolves intApproval_Id from the selected approver name before the save routines
            ' write it.
            Call Get_Master_Id()
            ' UpdateCompoff marks one balance row a day, so a request above the balance rows is
            ' refused here also where the leave-group rules below do not apply.
            If CInt(txt_CoffEncash.Text) - CInt(dec_pre_TakenLeav) > Dt_CompoffBalance.Rows.Count Then
                MessageBox.Show("Encash days exceeded, With current balance", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            ' The leave-group rules apply only when the group has a rule row and is_encash is
            ' "YES".
            If Dt_Enchform.Rows.Count > 0 Then

                Dim strEncashYear, strMaxEncash, strIsEncash As String

                strMaxEncash = Dt_Enchform.Rows(0)("MaxEncash")
                strEncashYear = Dt_Enchform.Rows(0)("MaxEncash_InYear")

                strIsEncash = Dt_Enchform.Rows(0)("is_encash")
                ' Counts the non-null Att_month values in the balance table, which equals the
                ' number of open comp-off days.
                CompoffEncash = Dt_CompoffBalance.Compute("count(Att_month)", "")

                Encash_TakenLeav = Dt_Enchform.Rows(0)("bal_aftr_encash")
                If strIsEncash.ToUpper = "YES" Then
                    ' Only the extra days are checked. Editing a 2-day row with a balance of 3, a
                    ' request of 5 passes (5-2=3) and 6 is refused.
                    If txt_CoffEncash.Text - dec_pre_TakenLeav > CompoffEncash Then

                        MessageBox.Show("Encash days exceeded, With current balance", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txt_CoffEncash.Focus()
                        Exit Function
                    End If
                    ' A MaxEncash of 0 means no cap; otherwise the whole requested count, not only
                    ' the extra days, must not exceed it.
                    If strMaxEncash > 0 And CDec(txt_CoffEncash.Text) > CDec(strMaxEncash) Then

                        MessageBox.Show("Monthly encashment leave exceeded", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Function
                    End If
                    Dim Dt_chkencash As New DataTable
                    Using objCommon As BCLCommonMaster = New BCLCommonMaster(G_ConString, "MAXENCASH_INMONTH", strDatabaseType, 1)
                        ' The "MAXENCASH_INMONTH" procedure gets the employee id and the picker
                        ' date, and its first row's TotalEncashtime is the number of encashments
                        ' counted for the year.
                        objDataSet = objCommon.Execute_StoredProcedure(intEmpID.ToString(), CDate(dtpFrom.Value), CDate("1900-01-01"), 2, strDatabaseType, 1010, "")
                        Dt_chkencash = objDataSet.Tables(0)
                    End Using
                    Dim intEncash As Integer
                    If Dt_chkencash.Rows.Count > 0 Then
                        intEncash = CInt(Dt_chkencash.Rows(0)("TotalEncashtime"))
                        ' A MaxEncash_InYear of 0 means no limit; the request is refused only when
                        ' the count is strictly greater than the limit.
                        If strEncashYear > 0 And intEncash > strEncashYear Then

                            MessageBox.Show("Encashment leave frequency exceeded for current year", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Function
                        End If
                    End If
                    ' bal_aftr_encash is the balance that must remain. With 5 open days, no
                    ' previous days and a request of 3, 2 remain; a value of 3 refuses the
                    ' request.
                    If Encash_TakenLeav > 0 And Encash_TakenLeav > ((CompoffEncash + dec_pre_TakenLeav) - txt_CoffEncash.Text) Then

                        MessageBox.Show("Yearly encashment leave balance is not sufficient", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Function
                    End If
                End If
            End If

            ' Uses the first of the picker's month, the same date that the save routines write as
            ' att_month.
            Last_Date = New Date(dtpFrom.Value.Year, dtpFrom.Value.Month, 1)
            Using objCommon As BCLCommonMaster = New BCLCommonMaster(G_ConString, "LEAVE_ENCASHMENT", strDatabaseType, 1)
                ' The duplicate test for the month passes intMaxId together with the employee id
                ' and the first-of-month date.
                If objCommon.IsAlreadyDate(intMaxId, intEmpID, "validate_encash", Last_Date.Date, "1900-01-01", strDatabaseType, 1010) = True Then
                    MessageBox.Show("Employee already encash the leave's  in this date", "Duplicate Assignment", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If
            End Using

            CheckControl = True
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Loads the "EMP_LEAVE_DTL" rows for the employee into Dt_EmpLeave_Dtl.
    ''' </summary>
    Private Sub GetLeaveDtl()
        Try
            Using objCommon As BCLCommonMaster = New BCLCommonMaster(G_ConString, "EMP_LEAVE_DTL", strDatabaseType, 1)
                Dt_EmpLeave_Dtl = objCommon.GetMasterById(intEmpID, Date.Now.Date, strDatabaseType, 0).Tables("Master_info")
            End Using
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The form closes after a successful save. On failure the form stays open.
    ''' </summary>
    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        Try
            ' Validation runs before the confirmation prompt, so a rejected request never asks the
            ' user to confirm.
            If CheckControl() = False Then Exit Sub
            If blnNew = True Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), _
                GetCaption(Caption.Save), MessageBoxButtons.YesNo, _
                MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If AddCoffEncashEntry() = True Then
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    Else
                        MessageBox.Show("Error during Save Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                End If
            ElseIf blnEdit = True Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), _
                 GetCaption(Caption.Update), MessageBoxButtons.YesNo, _
                 MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If UpdateCoffEncashEntry() = True Then
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    Else
                        MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Inserts one master row: att_month is the first of the picker's month and for_year the first
    ''' of January of its year, with leave_id 1010 and tag "COFF". Comp-off days are marked only
    ''' after the insert succeeds. Returns False when an exception is caught or the days are not marked.
    ''' </summary>
    Function AddCoffEncashEntry() As Boolean
        Try
            Dim dtScreenDate As Date
            ' Refreshes the approver id from the combo so the row carries the current selection.
            Call Get_Master_Id()
            Using objMaster As New BCLCommonMaster(G_ConString, "COMPOFF_ENCASH", strDatabaseType, 1)
                ' GetNewMasterDS supplies an empty "Master_info" table whose columns the new row
                ' is built from.
                objDataSet = objMaster.GetNewMasterDS
                Dim objDataRow As DataRow = objDataSet.Tables("Master_info").NewRow
                objDataRow("sno_id") = intMaxId
                Dim Last_Date As Date = New Date(dtpFrom.Value.Year, dtpFrom.Value.Month, 1)
                objDataRow("att_month") = Last_Date.Date
                objDataRow("emp_id") = intEmpID
                objDataRow("leave_group") = intLeavGroup
                objDataRow("leave_id") = "1010"
                dtScreenDate = New Date(dtpFrom.Value.Year, 1, 1)
                objDataRow("for_year") = dtScreenDate.Date
                ' The textbox string is stored as-is, so the column's type decides how it is
                ' converted.
                objDataRow("encash_days") = txt_CoffEncash.Text
                objDataRow("remarks") = Trim(txtRemark.Text.Trim)
                objDataRow("cdate") = Date.Now
                objDataRow("cuser") = intGlobalUserID
                objDataRow("approval_id") = intApproval_Id
                objDataRow("Leave_Tag") = "COFF"
                objDataRow("tran_id") = intTran_id
                objDataSet.Tables("Master_info").Rows.Add(objDataRow)
                If objMaster.AddMaster(objDataSet, strDatabaseType) = False Then
                    Throw New Exception("Insert CompOff Master Failed")
                Else
                    ' The function's result is UpdateCompoff's result, so the entry counts as
                    ' saved only when the comp-off days are also marked.
                    AddCoffEncashEntry = UpdateCompoff()
                End If
            End Using

        Catch ex As Exception
            Call ShowErrorMessage(ex)
            Call Transaction_log(intEmpID, strCallType, strBtnName, Me.Name.ToString, "Failed", ex.Message.ToString, If(objDataSet Is Nothing, Nothing, objDataSet.Tables("Master_info")), Nothing, Nothing, strDatabaseType)
        End Try
    End Function
    ''' <summary>
    ''' Marks as encashed as many comp-off days as the textbox requests, tagging each with
    ''' intTran_id. Returns True only when every update ran; on an exception it returns the default
    ''' False.
    ''' </summary>
    Function UpdateCompoff() As Boolean
        Try
            Dim intTmp As Integer
            Dim SqlStr As String = ""
            intTmp = CInt(txt_CoffEncash.Text)
            ' When editing, all days tagged with this tran_id are released first and the balance
            ' is reloaded, so the days are chosen again from the full balance.
            If blnEdit Then
                SqlStr = "update emp_compoffdays set Is_used=0,Taken_date= '',Tran_id= 0 ,Taken_As= ''  where emp_id=" & intEmpID & " and  tran_id = " & intTran_id & ""

                Using objCommon As BCLDevice = New BCLDevice(G_ConString, 0, strDatabaseType)
                    objCommon.ExecuteProcedure(SqlStr, strDatabaseType)
                End Using

                Call Fill_CompoffBal()
            End If

            ' Marks the first N balance rows in table order. For example, 3 days marks rows 0, 1
            ' and 2 with the picker date, tran_id and "ENCASH". Each row is matched by employee
            ' and its date.
            For l As Integer = 0 To intTmp - 1
                SqlStr = "update emp_compoffdays set Is_used=1,Taken_date= '" & dtpFrom.Value.Date.ToString("yyyy-MM-dd") & "',Tran_id= '" & intTran_id & "' ,Taken_As= 'ENCASH'  where emp_id=" & intEmpID & " and Att_month ='" & Convert.ToDateTime(Dt_CompoffBalance.Rows(l)("date")).ToString("yyyy-MM-dd") & "'"

                Using objCommon As BCLDevice = New BCLDevice(G_ConString, 0, strDatabaseType)
                    objCommon.ExecuteProcedure(SqlStr, strDatabaseType)
                End Using

            Next
            UpdateCompoff = True

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Builds the same row as AddCoffEncashEntry but fills mdate and muser and calls UpdateMaster;
    ''' the sno_id from the selected grid row identifies the record.
    ''' </summary>
    Function UpdateCoffEncashEntry() As Boolean
        Try
            Dim dtScreenDate As Date
            Call Get_Master_Id()

            Using objMaster As New BCLCommonMaster(G_ConString, "COMPOFF_ENCASH", strDatabaseType, 1)
                objDataSet = objMaster.GetNewMasterDS

                Dim objDataRow As DataRow = objDataSet.Tables("Master_info").NewRow

                objDataRow("sno_id") = intMaxId
                Dim Last_Date As Date = New Date(dtpFrom.Value.Year, dtpFrom.Value.Month, 1)
                objDataRow("att_month") = Last_Date.Date
                objDataRow("emp_id") = intEmpID
                objDataRow("leave_group") = intLeavGroup
                objDataRow("leave_id") = "1010"
                dtScreenDate = New Date(dtpFrom.Value.Year, 1, 1)
                objDataRow("for_year") = dtScreenDate.Date
                objDataRow("encash_days") = txt_CoffEncash.Text
                objDataRow("remarks") = Trim(txtRemark.Text.Trim)
                objDataRow("mdate") = Date.Now
                objDataRow("muser") = intGlobalUserID
                objDataRow("approval_id") = intApproval_Id
                objDataRow("Leave_Tag") = "COFF"
                objDataRow("tran_id") = intTran_id
                objDataSet.Tables("Master_info").Rows.Add(objDataRow)
                If objMaster.UpdateMaster(objDataSet, strDatabaseType) = False Then
                    Throw New Exception("Update CompOff Master Failed")
                Else
                    UpdateCoffEncashEntry = UpdateCompoff()
                End If
            End Using

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Function

    Private Sub Get_Master_Id()
        Try
            Dim drRow() As DataRow
            ' Single quotes are doubled so approver names containing an apostrophe still match in
            ' the filter expression.
            drRow = Dt_ApprovalCombo.Select("name='" & ddl_ApprovedBy.Text.Trim.Replace("'", "''") & "'")
            ' When no name matches, intApproval_Id keeps its previous value.
            If drRow.Length > 0 Then
                intApproval_Id = Integer.Parse(drRow(0).Item("id"))
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub


    Private Sub BorderPaint(sender As Object, e As System.Windows.Forms.PaintEventArgs)
        Dim obj As Control = CType(sender, Control)
        ' Draws the border only when the form itself is painting, not a child control.
        If obj.Name = Me.Name Then
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub
    Private Sub Invalidate(sender As Object, e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    Private Sub lbl_Header_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown, lbl_Header.MouseDown
        ' Releasing the mouse capture first lets the caption message start a normal window drag.
        ReleaseCapture()
        SendMessage(Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    Private Sub btn_Exit_Click(sender As Object, e As EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    Private Sub dgv_CoffEncash_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_CoffEncash.CellEnter
        Try
            ' Ignored during loading and in new mode, so entering the grid there does not
            ' overwrite the values being typed.
            If blnDataLoad = True Or blnNew Then Exit Sub
            intMaxId = IIf(IsDBNull(dgv_CoffEncash("sno_id", e.RowIndex).Value), 0, dgv_CoffEncash("sno_id", e.RowIndex).Value)
            txt_CoffEncash.Text = IIf(IsDBNull(dgv_CoffEncash("encash_days", e.RowIndex).Value), 0, dgv_CoffEncash("encash_days", e.RowIndex).Value)
            ' Stores the row's current days so that re-saving the same count passes the balance
            ' checks.
            dec_pre_TakenLeav = IIf(IsDBNull(dgv_CoffEncash("encash_days", e.RowIndex).Value), 0, dgv_CoffEncash("encash_days", e.RowIndex).Value)
            ' A missing date becomes 1900-01-01.
            dtpFrom.Value = IIf(IsDBNull(dgv_CoffEncash("encashment_date", e.RowIndex).Value), "01/01/1900", dgv_CoffEncash("encashment_date", e.RowIndex).Value)
            ddl_ApprovedBy.Text = IIf(IsDBNull(dgv_CoffEncash("approval", e.RowIndex).Value), "", dgv_CoffEncash("approval", e.RowIndex).Value)
            txtRemark.Text = IIf(IsDBNull(dgv_CoffEncash("remarks", e.RowIndex).Value), "", dgv_CoffEncash("remarks", e.RowIndex).Value)
            ' The row's tran_id is kept so that an update or delete releases exactly the days this
            ' entry marked.
            intTran_id = IIf(IsDBNull(dgv_CoffEncash("tran_id", e.RowIndex).Value), 0, dgv_CoffEncash("tran_id", e.RowIndex).Value)
            blnDataLoad = False

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteToolStripMenuItem.Click
        Dim SqlStr As String
        Try

            If MessageBox.Show("Are you sure to delete selected record", "Delete Selected Record", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Using objcommon As BCLCommonMaster = New BCLCommonMaster(G_ConString, "COMPOFF_ENCASH", strDatabaseType, 1)
                    ' Deletes the master record whose sno_id was loaded by the last CellEnter.
                    blndelete = objcommon.DeleteMaster(intMaxId.ToString(), Date.Now.Date, intMaxId.ToString(), strDatabaseType)
                End Using
            Else
                Exit Sub
            End If
            If blndelete = False Then
                Throw New Exception("Delete CompOff Master Failed")
            End If

            SqlStr = ""

            ' Releases the comp-off days tagged with this entry's tran_id so they return to the
            ' balance.
            SqlStr = "update emp_compoffdays set Is_used=0,Taken_date= '',Tran_id= 0 ,Taken_As= ''  where emp_id=" & intEmpID & " and  tran_id = " & intTran_id & ""

            Using objDevice As BCLDevice = New BCLDevice(G_ConString, 0, strDatabaseType)
                objDevice.ExecuteProcedure(SqlStr, strDatabaseType)
            End Using
            ' Both grids are reloaded so the removed row disappears and the released days show
            ' again.
            Call Fill_CompoffTaken()
            Call Fill_CompoffBal()
            dgv_CoffEncash.Focus()
            dgv_CoffEncash.Refresh()
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_CoffEncash_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgv_CoffEncash.CellMouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Right-clicks on the header row (index -1) or on an empty grid are ignored.
            If dgv_CoffEncash.Rows.Count = 0 Or e.RowIndex < 0 Then Return

            dgv_CoffEncash.Rows(e.RowIndex).Selected = True
            intIndex = e.RowIndex

            ' Moving CurrentCell raises CellEnter, which loads that row's sno_id and tran_id
            ' before Delete can be chosen.
            dgv_CoffEncash.CurrentCell = dgv_CoffEncash.Rows(e.RowIndex).Cells(e.ColumnIndex)
            CMS_CoffEncash.Show(dgv_CoffEncash, e.Location)
            CMS_CoffEncash.Show(Cursor.Position)

        End If
    End Sub

    Private Sub Fill_LeaveMonth()
        Try
            If Dt_MonthCombo.Rows.Count > 0 Then
                ddl_month.Items.Clear()
                intYear = Convert.ToInt32(IIf(ddl_Year.Text = "", 0, ddl_Year.Text))
                ' Keeps the months of the chosen year plus the "All" row, whose LYear is 0.
                Dt_MonthCombo.DefaultView.RowFilter = "LYear=" & intYear & " or LYear=0"
                ddl_month.SourceDataTable = Dt_MonthCombo.DefaultView.ToTable
                If ddl_month.Items.Count > 0 Then
                    ' Tries to preselect the current month by its full name.
                    ddl_month.SelectedValue = Date.Today.ToString("MMMM")
                End If
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub ddl_Year_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_Year.SelectedIndexChanged
        Try
            ' A year change refilters the month list first, then the grid, so the grid filter uses
            ' the refreshed month combo.
            If blnDataLoad Then Exit Sub
            Call Fill_LeaveMonth()
            Call Fill_LeaveTaken()
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub ddl_month_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_month.SelectedIndexChanged
        Try
            If blnDataLoad Then Exit Sub
            ' Only the grid filter changes here; the month list itself stays as it is.
            Call Fill_LeaveTaken()
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
End Class
