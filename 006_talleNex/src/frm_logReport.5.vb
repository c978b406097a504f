' Drives a log report screen with three tabs (master, transaction and user-wise), and the active
' tab, found by its name, decides which set of controls each routine reads. When a master is
' chosen, Fill_Fields and then Fill_FieldsValue rebuild a one-column table of display names, and
' Bind_DDlFields binds that table to the active tab's transaction combo. The filter-by handlers
' switch the date pickers between day and month formats. The Process button runs FetchReport,
' which validates the input, turns a month choice into a start and end date, collects master,
' transaction and user strings into shared fields and passes them to FillMasterGrid.
Partial Public Class frm_logReport
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Adds display-name rows to the "fields" table for the master chosen on the transaction-log or
    ''' user-wise tab, and adds nothing for any other tab. Fill_Fields must run first, because the
    ''' rows go into the table it creates.
    ''' </summary>
    Private Sub Fill_FieldsValue()
        Try
            Dim tableName As String = ""
            If TC_Filteration.SelectedTab.Name.ToUpper.Trim = "TP_TRANSACTIONLOG" Then
                tableName = ddl_Master_TL.SelectedValue.ToUpper.Trim
            ElseIf TC_Filteration.SelectedTab.Name.ToUpper.Trim = "TP_USERWISELOG" Then
                ' In VB a string compared with Nothing is also equal when it is "", so an empty
                ' selection falls back to the employee master as well.
                If ddl_Master_UWL.SelectedValue Is Nothing OrElse ddl_Master_UWL.SelectedValue.ToUpper = Nothing Then
                    ddl_Master_UWL.SelectedValue = "EMPLOYEE MASTER"
                End If
                tableName = ddl_Master_UWL.SelectedValue.ToUpper.Trim
            Else
                Exit Sub
            End If

            ' tableName is already upper-cased. The employee master adds eight rows in a fixed
            ' order, which becomes the combo order, so "Leave Entry" is the entry Bind_DDlFields
            ' selects by default. A master that matches no branch leaves the table empty.
            If tableName.ToUpper = "EMPLOYEE MASTER" Then

                Dim drdept As DataRow
                drdept = Ds_FieldsInfo.Tables("fields").NewRow
                drdept("Disp_Name") = "Leave Entry"
                Ds_FieldsInfo.Tables("fields").Rows.Add(drdept)

                Dim drOnDuty As DataRow
                drOnDuty = Ds_FieldsInfo.Tables("fields").NewRow
                drOnDuty("Disp_Name") = "OnDuty"
                Ds_FieldsInfo.Tables("fields").Rows.Add(drOnDuty)

                Dim drAllow As DataRow
                drAllow = Ds_FieldsInfo.Tables("fields").NewRow
                drAllow("Disp_Name") = "Allowance"
                Ds_FieldsInfo.Tables("fields").Rows.Add(drAllow)

                Dim drQualify As DataRow
                drQualify = Ds_FieldsInfo.Tables("fields").NewRow
                drQualify("Disp_Name") = "Qualification"
                Ds_FieldsInfo.Tables("fields").Rows.Add(drQualify)

                Dim drExper As DataRow
                drExper = Ds_FieldsInfo.Tables("fields").NewRow
                drExper("Disp_Name") = "Experience"
                Ds_FieldsInfo.Tables("fields").Rows.Add(drExper)

                Dim drShiftRst As DataRow
                drShiftRst = Ds_FieldsInfo.Tables("fields").NewRow
                drShiftRst("Disp_Name") = "Shift Roster"
                Ds_FieldsInfo.Tables("fields").Rows.Add(drShiftRst)


                Dim drDelete As DataRow
                drDelete = Ds_FieldsInfo.Tables("fields").NewRow
                drDelete("Disp_Name") = "Employee(Deleted)"
                Ds_FieldsInfo.Tables("fields").Rows.Add(drDelete)

                Dim drPunch As DataRow
                drPunch = Ds_FieldsInfo.Tables("fields").NewRow
                drPunch("Disp_Name") = "Punch"
                Ds_FieldsInfo.Tables("fields").Rows.Add(drPunch)


            ElseIf tableName.ToUpper = "LEAVE GROUP" Then

                ' Each group master gets a single row whose display name is the master's own name,
                ' so its combo offers only that one choice.
                Dim drLvGroup As DataRow
                drLvGroup = Ds_FieldsInfo.Tables("fields").NewRow
                drLvGroup("Disp_Name") = "Leave Group"
                Ds_FieldsInfo.Tables("fields").Rows.Add(drLvGroup)

            ElseIf tableName.ToUpper = "EMP. GROUP" Then

                Dim drEmpGroup As DataRow
                drEmpGroup = Ds_FieldsInfo.Tables("fields").NewRow
                drEmpGroup("Disp_Name") = "Emp. Group"
                Ds_FieldsInfo.Tables("fields").Rows.Add(drEmpGroup)

            ElseIf tableName.ToUpper = "HOLIDAY GROUP" Then

                Dim drHolGroup As DataRow
                drHolGroup = Ds_FieldsInfo.Tables("fields").NewRow
                drHolGroup("Disp_Name") = "Holiday Group"
                Ds_FieldsInfo.Tables("fields").Rows.Add(drHolGroup)

            ElseIf tableName.ToUpper = "SHIFT GROUP" Then

                Dim drShiftGroup As DataRow
                drShiftGroup = Ds_FieldsInfo.Tables("fields").NewRow
                drShiftGroup("Disp_Name") = "Shift Group"
                Ds_FieldsInfo.Tables("fields").Rows.Add(drShiftGroup)
            End If

        Catch ex As Exception
            ' The error is shown and swallowed, and any rows added before the failure stay in the
            ' table.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A new DataSet is created on every call, so rows from the previous master are thrown away and
    ''' never add up. The table name "fields" and the column "Disp_Name" are the keys that
    ''' Fill_FieldsValue and Bind_DDlFields look up.
    ''' </summary>
    Private Sub Fill_Fields()
        Try
            Ds_FieldsInfo = New DataSet
            Dim dt As DataTable = New DataTable("fields")
            dt.Columns.Add("Disp_Name", Type.GetType("System.String"))

            Ds_FieldsInfo.Tables.Add(dt)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the table and then binds it to the transaction combo of the active tab. The two
    ''' fill calls must run in this order, and both must finish before the combo is pointed at the
    ''' table.
    ''' </summary>
    Private Sub Bind_DDlFields()
        Call Fill_Fields()
        Call Fill_FieldsValue()

        If TC_Filteration.SelectedTab.Name.ToUpper.Trim = "TP_TRANSACTIONLOG" Then
            ddl_Transaction_TL.Items.Clear()
            ' The items are cleared first so that entries from the previous master do not stay
            ' next to the new table's rows.
            ddl_Transaction_TL.LoadingType = CustomComboBox.CaricamentoCombo.DaTabella
            ddl_Transaction_TL.SourceDataString = New String() {"Disp_Name"}
            ddl_Transaction_TL.SourceDataTable = Ds_FieldsInfo.Tables("fields")
            ' The first row is selected only when rows exist, so a master with no entries leaves
            ' the combo without a selection.
            If Ds_FieldsInfo.Tables("fields").Rows.Count > 0 Then
                ddl_Transaction_TL.SelectedIndex = 0
            End If
        ElseIf TC_Filteration.SelectedTab.Name.ToUpper.Trim = "TP_USERWISELOG" Then
            ddl_Transaction_UWL.Items.Clear()
            ddl_Transaction_UWL.LoadingType = CustomComboBox.CaricamentoCombo.DaTabella
            ddl_Transaction_UWL.SourceDataString = New String() {"Disp_Name"}
            ddl_Transaction_UWL.SourceDataTable = Ds_FieldsInfo.Tables("fields")
            If Ds_FieldsInfo.Tables("fields").Rows.Count > 0 Then
                ddl_Transaction_UWL.SelectedIndex = 0
            End If
        Else
            ' Other tabs, such as the master log, have no transaction combo to bind, although the
            ' table has still been rebuilt.
            Exit Sub
        End If
    End Sub


    Private Sub ddl_Master_UWL_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Master_UWL.SelectedIndexChanged
        Try
            Dim blnMaster As Boolean = rdMasterLog_UWL.Checked
            ' Bind_DDlFields works from whichever tab is selected, not from this combo. If this
            ' event fires while the transaction-log tab is active, the list is rebuilt for that
            ' tab's master.
            Bind_DDlFields()
            ' FetchReport overwrites strMaster from the combo again, so this value lasts only
            ' until the next report run.
            strMaster = ddl_Master_UWL.SelectedValue
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ddl_User_UWL_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_User_UWL.SelectedIndexChanged
        Try
            ' Col2 of the selected item is the user value that FetchReport also sends for a single
            ' user. With no item selected, the resulting exception is shown in a message box.
            strUserId = ddl_User_UWL.SelectedItem.Col2
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Date wise locks the till date to the from date for a single day. Period wise unlocks both
    ''' pickers in day format. Month wise shows month and year and locks the till date, and the real
    ''' range is worked out later by Month_date. Any other text leaves the pickers as they are.
    ''' </summary>
    Private Sub ddl_FilterBy_ML_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_FilterBy_ML.SelectedIndexChanged
        Try
            If ddl_FilterBy_ML.Text.ToUpper.Trim = "DATE WISE" Then
                dtp_DateFrom_ML.CustomFormat = "dd/MM/yyyy"
                dtp_TillDate_ML.CustomFormat = "dd/MM/yyyy"
                dtp_TillDate_ML.Enabled = False
                lbl_TillDate_ML.Enabled = False
                ' Copying the whole Value makes the two dates equal, so DatesValidation passes
                ' this case.
                dtp_TillDate_ML.Value = dtp_DateFrom_ML.Value
            ElseIf ddl_FilterBy_ML.Text.ToUpper.Trim = "PERIOD WISE" Then
                dtp_TillDate_ML.Enabled = True
                lbl_TillDate_ML.Enabled = True
                dtp_DateFrom_ML.CustomFormat = "dd/MM/yyyy"
                dtp_TillDate_ML.CustomFormat = "dd/MM/yyyy"
            ElseIf ddl_FilterBy_ML.Text.ToUpper.Trim = "MONTH WISE" Then
                dtp_DateFrom_ML.CustomFormat = "MMM/yyyy"
                dtp_TillDate_ML.CustomFormat = "MMM/yyyy"
                dtp_TillDate_ML.Enabled = False
                lbl_TillDate_ML.Enabled = False
                ' Month_date later reads the year from the from date and the month from the till
                ' date, and this copy keeps the two in the same month.
                dtp_TillDate_ML.Value = dtp_DateFrom_ML.Value
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same rules as the master-log handler, applied to the transaction-log tab's pickers and
    ''' label.
    ''' </summary>
    Private Sub ddl_FilterBy_TL_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_FilterBy_TL.SelectedIndexChanged
        Try
            If ddl_FilterBy_TL.Text.ToUpper.Trim = "DATE WISE" Then
                dtp_DateFrom_TL.CustomFormat = "dd/MM/yyyy"
                dtp_TillDate_TL.CustomFormat = "dd/MM/yyyy"
                dtp_TillDate_TL.Enabled = False
                lbl_TillDate_TL.Enabled = False
                dtp_TillDate_TL.Value = dtp_DateFrom_TL.Value
            ElseIf ddl_FilterBy_TL.Text.ToUpper.Trim = "PERIOD WISE" Then
                dtp_TillDate_TL.Enabled = True
                lbl_TillDate_TL.Enabled = True
                dtp_DateFrom_TL.CustomFormat = "dd/MM/yyyy"
                dtp_TillDate_TL.CustomFormat = "dd/MM/yyyy"
            ElseIf ddl_FilterBy_TL.Text.ToUpper.Trim = "MONTH WISE" Then
                dtp_DateFrom_TL.CustomFormat = "MMM/yyyy"
                dtp_TillDate_TL.CustomFormat = "MMM/yyyy"
                dtp_TillDate_TL.Enabled = False
                lbl_TillDate_TL.Enabled = False
                dtp_TillDate_TL.Value = dtp_DateFrom_TL.Value
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same rules as the master-log handler, applied to the user-wise tab's pickers and label.
    ''' </summary>
    Private Sub ddl_FilterBy_UWL_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_FilterBy_UWL.SelectedIndexChanged
        Try
            If ddl_FilterBy_UWL.Text.ToUpper.Trim = "DATE WISE" Then
                dtp_DateFrom_UWL.CustomFormat = "dd/MM/yyyy"
                dtp_TillDate_UWL.CustomFormat = "dd/MM/yyyy"
                dtp_TillDate_UWL.Enabled = False
                lbl_TillDate_UWL.Enabled = False
                dtp_TillDate_UWL.Value = dtp_DateFrom_UWL.Value
            ElseIf ddl_FilterBy_UWL.Text.ToUpper.Trim = "PERIOD WISE" Then
                dtp_TillDate_UWL.Enabled = True
                lbl_TillDate_UWL.Enabled = True
                dtp_DateFrom_UWL.CustomFormat = "dd/MM/yyyy"
                dtp_TillDate_UWL.CustomFormat = "dd/MM/yyyy"
            ElseIf ddl_FilterBy_UWL.Text.ToUpper.Trim = "MONTH WISE" Then
                dtp_DateFrom_UWL.CustomFormat = "MMM/yyyy"
                dtp_TillDate_UWL.CustomFormat = "MMM/yyyy"
                dtp_TillDate_UWL.Enabled = False
                lbl_TillDate_UWL.Enabled = False
                dtp_TillDate_UWL.Value = dtp_DateFrom_UWL.Value
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds day 1 from the from date's year and the till date's month. For example, year Y and
    ''' month 3 give day 1 of month 3 of year Y. That becomes dt_Startval, and dt_Endval comes from
    ''' Custom_Date with "M" and "F".
    ''' </summary>
    Private Sub Month_date()
        Try
            Dim yr As Integer
            Dim mn As Integer
            Dim mydate As Date

            If TC_Filteration.SelectedTab.Name.ToUpper = "TP_MASTERLOG" Then
                yr = dtp_DateFrom_ML.Value.Year
                mn = dtp_TillDate_ML.Value.Month
            ElseIf TC_Filteration.SelectedTab.Name.ToUpper = "TP_TRANSACTIONLOG" Then
                yr = dtp_DateFrom_TL.Value.Year
                mn = dtp_TillDate_TL.Value.Month
            ElseIf TC_Filteration.SelectedTab.Name.ToUpper = "TP_USERWISELOG" Then
                yr = dtp_DateFrom_UWL.Value.Year
                mn = dtp_TillDate_UWL.Value.Month
            End If
            ' If no tab matched, yr and mn stay 0, New Date throws, the message is shown, and
            ' dt_Startval and dt_Endval keep their earlier values. FetchReport calls this only
            ' from the three matching tabs.
            mydate = New Date(yr, mn, 1)
            ' The results go into shared fields, and FetchReport copies them back into the active
            ' tab's pickers.
            dt_Startval = mydate
            dt_Endval = Custom_Date(mydate, "M", "F")

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns every user id joined by commas with no trailing comma, e.g. ids 3, 7, 9 give
    ''' "3,7,9". An empty table returns "". A failure is passed on to the caller, which shows it,
    ''' so no partial list is returned.
    ''' </summary>
    Private Function GetUserId() As String
        Dim strIds As String = ""
        Dim i As Integer
        Try
            Dt_User = New DataTable
            Dt_User.Clear()
            ' The Using block disposes the master object once GetMaster returns. The id rows stay
            ' available through the shared Dt_User table.
            Using objMaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "SELECT_ALL_USERID", strDatabaseType, 1)
                Dt_User = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            For i = 0 To Dt_User.Rows.Count - 1
                strIds += Dt_User.Rows(i)("id").ToString
                If i <> Dt_User.Rows.Count - 1 Then
                    strIds = strIds + IIf(i < Dt_User.Rows.Count, ",", String.Empty)
                End If
            Next
        Catch ex As Exception
            Throw
        End Try
        Return strIds
    End Function

    ''' <summary>
    ''' For the active tab, at least one of the new, modify and delete boxes must be checked.
    ''' Otherwise that tab's grid is cleared, a warning is shown and False is returned. Other tabs
    ''' pass. An exception also returns False, because blnValid is still False at that point.
    ''' </summary>
    Private Function ChkBoxValidation() As Boolean
        Dim blnValid As Boolean = False
        Try
            If TC_Filteration.SelectedTab.Name.ToUpper = "TP_MASTERLOG" Then
                If Not chk_Rpt_New_ML.Checked And Not chk_Rpt_Modify_ML.Checked And Not chk_Rpt_Delete_ML.Checked Then
                    dgv_MasterLog.DataSource = Nothing
                    MessageBox.Show("Please Select Report Type  !...", "Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            ElseIf TC_Filteration.SelectedTab.Name.ToUpper = "TP_TRANSACTIONLOG" Then
                If Not chk_Rpt_New_TL.Checked And Not chk_Rpt_Modify_TL.Checked And Not chk_Rpt_Delete_TL.Checked Then
                    dgv_TransactionLog.DataSource = Nothing
                    MessageBox.Show("Please Select Report Type  !...", "Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            ElseIf TC_Filteration.SelectedTab.Name.ToUpper = "TP_USERWISELOG" Then
                If Not chk_New_UWL.Checked And Not chk_Modify_UWL.Checked And Not chk_Delete_UWL.Checked Then
                    dgv_UserWiseLog.DataSource = Nothing
                    MessageBox.Show("Please Select Report Type  !...", "Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            End If
            blnValid = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return blnValid
    End Function

    ''' <summary>
    ''' The from date must not be later than the till date, and equal values pass. The comparison
    ''' uses the full Value, time of day included. This check runs before Month_date changes the
    ''' pickers.
    ''' </summary>
    Private Function DatesValidation() As Boolean
        Dim blnValid As Boolean = False
        Try
            If TC_Filteration.SelectedTab.Name.ToUpper = "TP_MASTERLOG" Then
                If dtp_DateFrom_ML.Value > dtp_TillDate_ML.Value Then
                    dgv_MasterLog.DataSource = Nothing
                    MessageBox.Show("Please select the correct dates!!", "Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            ElseIf TC_Filteration.SelectedTab.Name.ToUpper = "TP_TRANSACTIONLOG" Then
                If dtp_DateFrom_TL.Value > dtp_TillDate_TL.Value Then
                    dgv_TransactionLog.DataSource = Nothing
                    MessageBox.Show("Please select the correct dates!!", "Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            ElseIf TC_Filteration.SelectedTab.Name.ToUpper = "TP_USERWISELOG" Then
                If dtp_DateFrom_UWL.Value > dtp_TillDate_UWL.Value Then
                    dgv_UserWiseLog.DataSource = Nothing
                    MessageBox.Show("Please select the correct dates!!", "Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            End If
            blnValid = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return blnValid
    End Function

    ''' <summary>
    ''' Validation runs first and either failure stops the run. The shared strings are then cleared,
    ''' the active tab's filters are collected, a month choice is widened to its range, and
    ''' FillMasterGrid is called with that tab's values.
    ''' </summary>
    Private Sub FetchReport()
        Try
            If TC_Filteration.SelectedTab.Name.ToUpper = "TP_MASTERLOG" Or TC_Filteration.SelectedTab.Name.ToUpper = "TP_TRANSACTIONLOG" Or TC_Filteration.SelectedTab.Name.ToUpper = "TP_USERWISELOG" Then
                If Not ChkBoxValidation() Then
                    Exit Sub
                End If
                If Not DatesValidation() Then
                    Exit Sub
                End If
                ' The reset keeps values left over from an earlier run or tab out of this call.
                ' For example, strTransaction stays "" for a user-wise run.
                strMaster = ""
                strTransaction = ""
                strUserTransaction = ""
                strUser = ""
                If TC_Filteration.SelectedTab.Name.ToUpper = "TP_MASTERLOG" Then
                    strMaster = ddl_Master_ML.SelectedValue.ToUpper.Trim
                    ML_CheckedUnchecked()
                    ' The pickers are overwritten with the computed range, so the dates shown
                    ' match the dates sent to FillMasterGrid.
                    If ddl_FilterBy_ML.Text.ToUpper.Trim = "MONTH WISE" Then
                        Month_date()
                        dtp_DateFrom_ML.Value = dt_Startval
                        dtp_TillDate_ML.Value = dt_Endval
                    End If
                    ' The master log passes empty transaction and user strings.
                    FillMasterGrid(strMaster, dtp_DateFrom_ML.Value.Date, dtp_TillDate_ML.Value.Date, Parameter5, "", "")
                ElseIf TC_Filteration.SelectedTab.Name.ToUpper = "TP_TRANSACTIONLOG" Then
                    strMaster = ddl_Master_TL.SelectedValue.ToUpper.Trim
                    strTransaction = ddl_Transaction_TL.SelectedValue.ToUpper.Trim
                    TL_CheckedUnchecked()
                    If ddl_FilterBy_TL.Text.ToUpper.Trim = "MONTH WISE" Then
                        Month_date()
                        dtp_DateFrom_TL.Value = dt_Startval
                        dtp_TillDate_TL.Value = dt_Endval
                    End If
                    ' The transaction log always passes every user id as one comma-joined string
                    ' built by GetUserId.
                    FillMasterGrid(strMaster, dtp_DateFrom_TL.Value.Date, dtp_TillDate_TL.Value.Date, Parameter5, strTransaction, GetUserId())
                ElseIf TC_Filteration.SelectedTab.Name.ToUpper = "TP_USERWISELOG" Then
                    strMaster = ddl_Master_UWL.SelectedValue.ToUpper.Trim
                    ' "ALL" sends every user id, and any other choice sends the selected item's
                    ' Col2.
                    If ddl_User_UWL.SelectedValue.ToUpper.Trim = "ALL" Then
                        strUser = GetUserId()
                    Else
                        strUser = ddl_User_UWL.SelectedItem.Col2
                    End If
                    ' When the transaction combo is hidden, no transaction value is sent.
                    If ddl_Transaction_UWL.Visible = True Then
                        strUserTransaction = ddl_Transaction_UWL.SelectedValue.ToUpper
                    Else
                        strUserTransaction = ""
                    End If
                    UWL_CheckedUnchecked()
                    If ddl_FilterBy_UWL.Text.ToUpper.Trim = "MONTH WISE" Then
                        Month_date()
                        dtp_DateFrom_UWL.Value = dt_Startval
                        dtp_TillDate_UWL.Value = dt_Endval
                    End If
                    FillMasterGrid(strMaster, dtp_DateFrom_UWL.Value.Date, dtp_TillDate_UWL.Value.Date, Parameter5, strUserTransaction, strUser)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btn_Process_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Process.Click
        Try

            ' All validation and loading happens in FetchReport, which shows its own errors.
            Call FetchReport()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ddl_Transaction_TL_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Transaction_TL.SelectedIndexChanged
        Try
            ' FetchReport reads this combo again on each run, so this value matters only between
            ' runs.
            strTransaction = ddl_Transaction_TL.SelectedValue.ToUpper
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ddl_Transaction_UWL_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Transaction_UWL.SelectedIndexChanged
        Try
            If ddl_Transaction_UWL.Visible = True Then
                ' This handler reads SelectedText, while FetchReport reads SelectedValue from the
                ' same combo. The value that reaches FillMasterGrid is the one FetchReport sets.
                strUserTransaction = ddl_Transaction_UWL.SelectedText.ToUpper
            Else
                strUserTransaction = ""
            End If

            strTransaction = ddl_Transaction_UWL.SelectedText.ToUpper
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
