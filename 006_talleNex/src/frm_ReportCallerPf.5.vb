' Builds the employee list for provident-fund reports from the checkbox grids and date pickers,
' and keeps the report radio buttons and their option controls consistent. Filter_forSearch
' collects the checked ids of each grid into comma-separated lists. It joins them with date
' conditions into a DataView RowFilter over Dt_EmpList and returns the matching rows as a new
' table. The radio buttons are split into four tabs, and each tab's CheckedChanged handler calls
' SetRadio to uncheck the other three tabs. It then resets the filter and group-by dropdowns,
' shows or hides the browse controls, and calls Control_fill to lay out the challan panel.
Imports System.Text
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frm_ReportCallerPf
    Inherits System.Windows.Forms.Form
#Region "Filter Employee"
    ''' <summary>
    ''' Returns Nothing when Dt_EmpList has no rows or when any step throws, because neither path
    ''' reaches a Return. Callers must allow for that result.
    ''' </summary>
    Public Function Filter_forSearch() As DataTable
        Dim Filter_year As String
        Dim FIlter_parameters As String
        Dim Dt As DataTable
        Dim pfname As String
        Dim dtEnd As DateTime
        Try


            ' The id builders are form-level fields, so they are replaced on each call. Otherwise
            ' ids from an earlier search would still be in the filter.
            If Dt_EmpList.Rows.Count <> 0 Then
                strDeptID = New StringBuilder()
                strDesigId = New StringBuilder()
                strGradId = New StringBuilder()
                strCompID = New StringBuilder()
                strShiftGrpID = New StringBuilder()
                strShiftID = New StringBuilder()
                strEmpGroupID = New StringBuilder
                strEmpGrpID = New StringBuilder()
                strPayGrpID = New StringBuilder()
                For intRow = 0 To dgv_Company.Rows.Count - 1
                    ' A null "chk" cell counts as 0, which avoids comparing DBNull. A row is taken
                    ' only when its checkbox value equals 1.
                    intrec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value), 0, dgv_Company.Item("chk", intRow).Value)
                    If intrec <> 0 Then
                        If dgv_Company.Item("chk", intRow).Value = 1 Then
                            strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                        End If
                    End If
                Next
                Dim dr() As DataRow
                ' Single quotes in the branch name are doubled so that DataTable.Select does not
                ' end the string literal early. An unknown branch name gives 0, and the branch
                ' condition is then left out further down.
                dr = dt_Branch.Select("name='" & Trim(ddl_Branch.Text).Replace("'", "''") & "'")

                If dr.Length > 0 Then
                    intBranchID = dr(0)("id")
                Else
                    intBranchID = "0"
                End If

                For intRow = 0 To dgv_Department.Rows.Count - 1
                    intrec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value), 0, dgv_Department.Item("chk", intRow).Value)
                    If intrec <> 0 Then
                        If dgv_Department.Item("chk", intRow).Value = 1 Then
                            strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                        End If

                    End If
                Next
                For intRow = 0 To dgv_Designation.Rows.Count - 1
                    intrec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value), 0, dgv_Designation.Item("chk", intRow).Value)
                    If intrec <> 0 Then
                        If dgv_Designation.Item("chk", intRow).Value = 1 Then
                            strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                        End If
                    End If
                Next
                For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                    intrec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value), 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                    If intrec <> 0 Then
                        If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                            strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                        End If
                    End If
                Next
                For intRow = 0 To dgv_Shift.Rows.Count - 1
                    intrec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value), 0, dgv_Shift.Item("chk", intRow).Value)
                    If intrec <> 0 Then
                        If dgv_Shift.Item("chk", intRow).Value = 1 Then
                            strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                        End If
                    End If
                Next
                For intRow = 0 To dgv_Grade.Rows.Count - 1
                    intrec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value), 0, dgv_Grade.Item("chk", intRow).Value)
                    If intrec <> 0 Then
                        If dgv_Grade.Item("chk", intRow).Value = 1 Then
                            strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                        End If
                    End If
                Next
                ' Every row of Dt_EmpGroup is added here, whether or not it is checked. The
                ' category_id condition below is built from the dgv_EmpGrp selection instead.
                For intRow = 0 To Dt_EmpGroup.Rows.Count - 1
                    strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow)("id").ToString + ",")
                Next
                For intRow = 0 To dgv_EmpGrp.Rows.Count - 1
                    intrec = IIf(IsDBNull(dgv_EmpGrp.Item("chk", intRow).Value), 0, dgv_EmpGrp.Item("chk", intRow).Value)
                    If intrec <> 0 Then
                        If dgv_EmpGrp.Item("chk", intRow).Value = 1 Then
                            strEmpGrpID.Append(dgv_EmpGrp.Item("id", intRow).Value & ",")
                        End If
                    End If
                Next

                For intRow = 0 To dgv_PayGrp.Rows.Count - 1
                    intrec = IIf(IsDBNull(dgv_PayGrp.Item("chk", intRow).Value), 0, dgv_PayGrp.Item("chk", intRow).Value)
                    If intrec <> 0 Then
                        If dgv_PayGrp.Item("chk", intRow).Value = 1 Then
                            strPayGrpID.Append(dgv_PayGrp.Item("id", intRow).Value & ",")
                        End If
                    End If
                Next

                ' An empty selection becomes "0,", so each IN list always has at least one value
                ' and the expression still parses. With nothing checked in a grid, only rows whose
                ' id is 0 match that condition.
                If strDeptID.Length = 0 Then
                    strDeptID.Append(0 & ",")
                End If
                If strCompID.Length = 0 Then
                    strCompID.Append(0 & ",")
                End If
                If strDesigId.Length = 0 Then
                    strDesigId.Append(0 & ",")
                End If
                If strGradId.Length = 0 Then
                    strGradId.Append(0 & ",")
                End If
                If strShiftGrpID.Length = 0 Then
                    strShiftGrpID.Append(0 & ",")
                End If
                If strShiftID.Length = 0 Then
                    strShiftID.Append(0 & ",")
                End If
                If strEmpGroupID.Length = 0 Then
                    strEmpGroupID.Append(0 & ",")
                End If
                If strEmpGrpID.Length = 0 Then
                    strEmpGrpID.Append(0 & ",")
                End If
                If strPayGrpID.Length = 0 Then
                    strPayGrpID.Append(0 & ",")
                End If

                ' The RowFilter syntax differs by database setting. If strDbType is none of the
                ' three values, Filter_year stays Nothing, and the Trim call below throws into the
                ' Catch.
                Select Case strDbType.ToUpper
                    Case "SQL"
                        ' A row passes if left_date holds the 01-01-1900 value or falls on or
                        ' after the From date. InvariantCulture keeps the slashes in MM/dd/yyyy
                        ' literal, so the #date# is parsed month-first whatever the regional
                        ' settings are.
                        Filter_year = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                        FIlter_parameters = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(PfValidity= '01-01-1900 00:00:00' or PfValidity >= #{0:MM/dd/yyyy}#)", dtp_From.Value)

                    Case "ACCESS"
                        Filter_year = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                        ' Access's employee list has no PfValidity column.
                        FIlter_parameters = "1=1"

                    Case "ORACLE"
                        Filter_year = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                        FIlter_parameters = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(PfValidity= '01-01-1900 00:00:00' or PfValidity >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                End Select

                ' Joining dates are compared against Custom_Date applied to the first day of the
                ' Till month. For example, a Till of 17 March starts from 1 March before the call.
                ' The result is also kept in the dt_Endval field.
                dtEnd = New DateTime(dtp_Till.Value.Year, dtp_Till.Value.Month, 1)
                dt_Endval = Custom_Date(dtEnd, "M", "F")
                Dim filterdate As String = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dt_Endval)

                ' A positive branch id adds an exact branch_id condition, and 0 leaves every
                ' branch in.
                If intBranchID > 0 Then
                    ' Mid(..., 1, Length - 1) removes the trailing comma from each list. For
                    ' example, companies 3 and 7 checked give "3,7," and then "comp_id in (3,7)".
                    pfname = ("comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ")  and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ")  and " & Filter_year.Trim & " and " & filterdate.Trim & " and " & FIlter_parameters & " ")
                Else
                    pfname = ("comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ")  and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ")  and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ") and " & Filter_year.Trim & " and " & filterdate.Trim & " and " & FIlter_parameters & " ")
                End If

                Dt = New DataTable()
                ' The filter is set on the shared DefaultView, so it stays on Dt_EmpList after
                ' this call. ToTable copies only the visible rows into the returned table.
                Dt_EmpList.DefaultView.RowFilter = pfname
                Dt = Dt_EmpList.DefaultView.ToTable

                Return Dt

            End If
        Catch ex As Exception
            ' After the error is shown, the function ends without a Return, so the caller gets
            ' Nothing.
            ShowErrorMessage(ex)
        End Try
    End Function
#End Region
#Region "RadioButton Changed"
    ''' <summary>
    ''' Reloads the employee grid with 0 when Form 12A is checked and with 102 when it is unchecked.
    ''' It then reapplies the employee filter to the reloaded data.
    ''' </summary>
    Private Sub rbtnform12A_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnform12A.CheckedChanged
        Try
            If rbtnform12A.Checked = True Then
                Fill_GridEmployee(0)
            Else
                Fill_GridEmployee(102)
            End If
            ' Clears tabs 2, 3 and 4 so that only the Form 12A choice stays selected across all
            ' tabs. rbtTab1_CheckedChanged also handles this event and clears the same tabs.
            If rbtnform12A.Checked = True Then
                SetRadio(False, 4)
                SetRadio(False, 3)
                SetRadio(False, 2)
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Handles all ten tab-1 report buttons. The event also fires for the button that becomes
    ''' unchecked, so this runs twice on each switch within the tab.
    ''' </summary>
    Private Sub rbtTab1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnPFReport.CheckedChanged, rbtnform12A.CheckedChanged, rbtnEdliDeptwise.CheckedChanged, rbtn_pf_form5.CheckedChanged, rbtnR1.CheckedChanged, rbtnEdlibranchwise.CheckedChanged, rbtnDeprtWisePf.CheckedChanged, rbtnBranchWisePF.CheckedChanged, rbtnPfChallan.CheckedChanged, rbtnForm10.CheckedChanged
        Try


            Dim rdSender As RadioButton = TryCast(sender, RadioButton)
            ' Only the newly checked button clears the other tabs. Unchecking those buttons raises
            ' their own handlers, but there Checked is False, so they do not start another round
            ' of SetRadio calls.
            If rdSender.Checked = True Then

                SetRadio(False, 4)
                SetRadio(False, 3)
                SetRadio(False, 2)

            End If
            ddl_FilterBy.Enabled = False
            ' The filter dropdown is reset to its first entry only when blnLoad is False. A
            ' selection made while loading is therefore kept.
            If blnLoad = False Then ddl_FilterBy.SelectedIndex = 0
            If rbtnPFReport.Checked = True Or rbtnDeprtWisePf.Checked = True Or rbtnEdliDeptwise.Checked = True Then
                ddl_GroupBy.Enabled = True
            Else
                ddl_GroupBy.Enabled = False
            End If

            ' The panel is hidden first, and Control_fill shows it again only for Form 12A or the
            ' PF challan. Any other tab-1 report leaves it hidden.
            pnl_PfChallan.Visible = False
            Control_fill()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Moves and shows the controls inside pnl_PfChallan to suit the selected report. When neither
    ''' Form 12A nor the challan is checked, it changes nothing.
    ''' </summary>
    Private Sub Control_fill()
        Try


            ' Form 12A needs only the bank and a deposit date. The bank goes to the top row, the
            ' date picker moves to the second row and Label6 is renamed, and the cheque,
            ' payment-type and depositor controls are hidden.
            If rbtnform12A.Checked = True Then
                pnl_PfChallan.Visible = True
                Label7.Location = New Point(5, 89)
                Label7.Visible = False
                ddl_PaymentType.Location = New Point(99, 85)
                ddl_PaymentType.Visible = False
                Label9.Location = New Point(5, 12)
                ddl_Bank.Location = New Point(99, 9)
                Label8.Visible = False
                Label8.Location = New Point(5, 63)
                Label6.Location = New Point(5, 37)
                dtp_ChequeDt.Location = New Point(99, 34)
                txt_ChequeNo.Location = New Point(99, 60)
                Label6.Visible = True

                dtp_ChequeDt.Enabled = True
                Label6.Text = "Deposit Date"
                Label5.Visible = False
                Label15.Visible = False
                Label10.Visible = False
                txt_ChequeNo.Visible = False
                dtp_ChequeDt.Visible = True
                ddl_bankdrawn.Visible = False
                txt_DepositorName.Visible = False
                dtp_PaymentDt.Visible = False
            ElseIf rbtnPfChallan.Checked = True Then
                pnl_PfChallan.Visible = True
                Label7.Location = New Point(5, 12)
                Label7.Visible = True
                ddl_PaymentType.Location = New Point(99, 9)
                ddl_PaymentType.Visible = True
                Label9.Location = New Point(5, 89)
                ddl_Bank.Location = New Point(99, 85)
                Label8.Visible = True
                Label8.Location = New Point(5, 37)
                Label6.Location = New Point(5, 63)
                dtp_ChequeDt.Location = New Point(99, 60)
                Label6.Text = "Cheque Date"
                txt_ChequeNo.Location = New Point(99, 34)
                Label6.Visible = True
                dtp_ChequeDt.Enabled = True
                Label5.Visible = True
                Label5.Location = New Point(5, 168)
                Label15.Visible = True
                Label15.Location = New Point(5, 141)
                Label10.Visible = True
                Label10.Location = New Point(5, 117)
                txt_ChequeNo.Visible = True
                dtp_ChequeDt.Visible = True
                ddl_bankdrawn.Visible = True
                ddl_bankdrawn.Location = New Point(99, 109)
                txt_DepositorName.Visible = True
                txt_DepositorName.Location = New Point(99, 137)
                dtp_PaymentDt.Visible = True
                dtp_PaymentDt.Location = New Point(99, 163)

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Handles the tab-2 buttons by clearing tabs 1, 3 and 4 when its sender becomes checked. It
    ''' then sets the filter and group-by dropdowns for that report.
    ''' </summary>
    Private Sub rbtTab2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnform6A.CheckedChanged, rbtnBranchWisechallan.CheckedChanged, rbtndeptwisechallan.CheckedChanged, rbtnform3A.CheckedChanged, rbtnDeptWise.CheckedChanged, rbtnBranchWise.CheckedChanged
        Try


            Dim rdSender As RadioButton = TryCast(sender, RadioButton)
            If rdSender.Checked = True Then
                SetRadio(False, 4)
                SetRadio(False, 1)
                SetRadio(False, 3)
            End If
            ' The department-wise and branch-wise reports select index 1 in both dropdowns. The
            ' other tab-2 reports disable grouping and set the filter to index 2. These values are
            ' set after SetRadio, so they override any changes made by handlers fired from
            ' unchecking.
            If rbtnDeptWise.Checked = True Or rbtndeptwisechallan.Checked = True Or rbtnBranchWise.Checked = True Or rbtnBranchWisechallan.Checked = True Then
                ddl_FilterBy.SelectedIndex = 1
                ddl_GroupBy.SelectedIndex = 1
            Else
                ddl_GroupBy.Enabled = False
                ddl_GroupBy.SelectedIndex = 0
                ddl_FilterBy.SelectedIndex = 2
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Handles the tab-3 forms by clearing tabs 1, 2 and 4 when its sender becomes checked. Both
    ''' dropdowns are reset to index 0 on every change, including when a button is unchecked.
    ''' </summary>
    Private Sub rbtTab3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnfrm9.CheckedChanged, rbtnElgilReg.CheckedChanged, rbtnform11.CheckedChanged, rbtnform2.CheckedChanged, rbtnForm19.CheckedChanged, rbtnform10c.CheckedChanged
        Try


            Dim rdSender As RadioButton = TryCast(sender, RadioButton)
            If rdSender.Checked = True Then
                SetRadio(False, 1)
                SetRadio(False, 4)
                SetRadio(False, 2)
            End If
            ddl_FilterBy.SelectedIndex = 0
            ddl_GroupBy.SelectedIndex = 0

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Handles the tab-4 upload options by clearing tabs 1, 2 and 3 when its sender becomes
    ''' checked.
    ''' </summary>
    Private Sub rbtTab4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtn_EmpDataUpload.CheckedChanged, rbtn_EmpKycUpload.CheckedChanged, rbtn_Form10Upload.CheckedChanged, rbtn_Form10LeftUpload.CheckedChanged, rbtn_Annex2Upload.CheckedChanged, rbtn_Form5Upload.CheckedChanged
        Try


            Dim rdSender As RadioButton = TryCast(sender, RadioButton)
            If rdSender.Checked = True Then
                SetRadio(False, 1)
                SetRadio(False, 3)
                SetRadio(False, 2)
            End If
            ' Whenever any upload option is checked, the path box is cleared and the browse
            ' controls are shown. When SetRadio from another tab unchecks all six options, the
            ' browse controls are hidden.
            If rbtn_EmpDataUpload.Checked = True Or rbtn_EmpKycUpload.Checked = True Or rbtn_Form10Upload.Checked = True Or rbtn_Form10LeftUpload.Checked = True Or rbtn_Annex2Upload.Checked = True Or rbtn_Form5Upload.Checked = True Then
                txt_BrowsePath.Text = ""
                txt_BrowsePath.Visible = True
                btn_Browse.Visible = True
            Else
                txt_BrowsePath.Visible = False
                btn_Browse.Visible = False
            End If
            ddl_GroupBy.Enabled = False
            ddl_FilterBy.SelectedIndex = 0

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Sets Checked on every radio button of the given tab, numbered 1 to 4. Any other number does
    ''' nothing. Each change raises that button's CheckedChanged handler, so the handlers run again
    ''' from inside this call.
    ''' </summary>
    Sub SetRadio(ByVal bool As Boolean, ByVal inttabNo As Integer)
        Try
            Select Case inttabNo
                Case 1
                    rbtnBranchWisePF.Checked = bool
                    rbtnDeprtWisePf.Checked = bool
                    rbtnPFReport.Checked = bool
                    rbtnR1.Checked = bool
                    rbtn_pf_form5.Checked = bool
                    rbtnEdlibranchwise.Checked = bool
                    rbtnEdliDeptwise.Checked = bool
                    rbtnform12A.Checked = bool
                    rbtnForm10.Checked = bool
                    rbtnPfChallan.Checked = bool
                Case 2
                    rbtnform6A.Checked = bool
                    rbtnform3A.Checked = bool
                    rbtnBranchWise.Checked = bool
                    rbtnDeptWise.Checked = bool
                    rbtnBranchWisechallan.Checked = bool
                    rbtndeptwisechallan.Checked = bool
                Case 3
                    rbtnform10c.Checked = bool
                    rbtnForm19.Checked = bool
                    rbtnform2.Checked = bool
                    rbtnform11.Checked = bool
                    rbtnElgilReg.Checked = bool
                    rbtnfrm9.Checked = bool
                Case 4
                    rbtn_EmpDataUpload.Checked = bool
                    rbtn_EmpKycUpload.Checked = bool
                    rbtn_Form10Upload.Checked = bool
                    rbtn_Form10LeftUpload.Checked = bool
                    rbtn_Annex2Upload.Checked = bool
                    rbtn_Form5Upload.Checked = bool
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

End Class
