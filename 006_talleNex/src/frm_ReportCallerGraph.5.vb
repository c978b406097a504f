' Keeps a report's employee list in step with the user's selections and checks the report's date
' range. Each "all" checkbox handler sets the "chk" cell of every row in its grid to 1 or 0. All
' of them except the employee one then call Filter_EmployeeList. That method collects the checked
' ids into comma-separated lists, builds a DataView RowFilter from them and the two date pickers,
' and rebinds dgv_EmpList to the filtered view. Every handler returns at once while blnLoad is
' True, so filling the grids during loading starts no filtering.
Imports System.Text
Partial Public Class frm_ReportCallerGraph
    Inherits System.Windows.Forms.Form

#Region "Variable Declaration"


    'Search Variable For Emp List

#End Region
#Region "Validation Function"
    ''' <summary>
    ''' Returns True when the period is invalid and False when it is accepted. If an exception is
    ''' caught, the function keeps its default False.
    ''' </summary>
    Public Function Validation() As Boolean
        Try
            ' .Date drops the time part, so both bounds are compared as whole days in the
            ' class-level fields dt_Startval and dt_Endval.
            dt_Startval = dtp_From.Value.Date

            dt_Endval = dtp_Till.Value.Date
            Dim dtm_Till As Date
            ' The last allowed end date is one month after the start, minus a day. From 15 Jan
            ' gives 14 Feb. From 31 Jan gives 28 Feb in a non-leap year, then 27 Feb.
            dtm_Till = DateAdd(DateInterval.Month, 1, dt_Startval).AddDays(-1)
            ' An end of 15 Feb with a start of 15 Jan is one day past the limit and is rejected
            ' here.
            If dt_Endval > dtm_Till Then

                MessageBox.Show("The Date Period can't be greater than One Month", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                Validation = True
                dtp_Till.Focus()

                Exit Function
            End If

            ' An inverted range is always shorter than a month, so it passes the first check and
            ' is caught only here.
            If dt_Startval > dt_Endval Then

                MessageBox.Show("Till Date can't be greater than From Date", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Validation = True
                dtp_Till.Focus()
                Exit Function
            End If
            Validation = False


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
#End Region
#Region "CheckBox All  Check Changed Event"
    Private Sub chk_AllComp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllComp.CheckedChanged
        Try
            ' blnLoad is True while the form fills its grids; skipping here stops a flood of
            ' refilters during loading.
            If blnLoad = True Then
                Exit Sub
            End If

            If chk_AllComp.Checked Then
                ' Writes 1 or 0 into the "chk" cell of each company row. Filter_EmployeeList later
                ' reads these cells to decide which ids go into the filter.
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company("chk", intRowCheck).Value = 0
                Next
            End If


            ' The New table is replaced on the next line, so Dt_SearchCompany ends up referring to
            ' the same DataTable as Dt_Company.
            Dt_SearchCompany = New DataTable
            Dt_SearchCompany = Dt_Company
            ' Re-filters the employees straight away so the list and its count match the new
            ' company selection.
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern for departments: set every row's check, then re-filter the employee list.
    ''' </summary>
    Private Sub chk_AllDept_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllDept.CheckedChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If chk_AllDept.Checked = True Then
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern for designations.
    ''' </summary>
    Private Sub chk_AllDesig_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllDesig.CheckedChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If chk_AllDesig.Checked = True Then
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for grades.
    ''' </summary>
    Private Sub chk_AllGrade_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllGrade.CheckedChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If chk_AllGrade.Checked = True Then
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for shift groups.
    ''' </summary>
    Private Sub chk_AllShiftGroup_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllShiftGroup.CheckedChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If chk_AllShiftGroup.Checked = True Then
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1
                    dgv_ShiftGroup("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1
                    dgv_ShiftGroup("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for shifts.
    ''' </summary>
    Private Sub chk_AllShift_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllShift.CheckedChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If chk_AllShift.Checked = True Then
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    'Declare branch id variable

    'Declare string builder variables for savings the selection

    'Report data time period

#End Region
    ''' <summary>
    ''' Unlike the other "all" handlers, this one only changes the employee checks and does not
    ''' re-filter.
    ''' </summary>
    Private Sub chk_AllEmp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllEmp.CheckedChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            ' blnCheckAll is True only while the rows are being set and is cleared after the loop.
            blnCheckAll = True
            If chk_AllEmp.Checked = True Then
                ' dgv_EmpList is bound to Dt_EmpList.DefaultView, so this loop changes only the
                ' rows that pass the current filter.
                For intRowCheck = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList("chk", intRowCheck).Value = 0
                Next
            End If

            Dt_SearchEmpList = New DataTable
            Dt_SearchEmpList = Dt_EmpList
            blnCheckAll = False

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Has no Handles clause. Apart from the blnLoad guard, it sets blnAllChecked to True and then
    ''' back to False.
    ''' </summary>
    Private Sub chk_AllField_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Try
            If blnLoad = True Then
                Exit Sub
            End If

            blnAllChecked = True

            blnAllChecked = False

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds the employee filter from scratch each time it is called, reading the check state of
    ''' every selection grid.
    ''' </summary>
    Private Sub Filter_EmployeeList()
        Try
            ' With no employees loaded it returns at once, leaving the filter, the count label and
            ' the binding as they were.
            If Dt_EmpList.Rows.Count = 0 Then
                Exit Sub
            End If

            ' New builders on each call stop ids from an earlier selection from piling up in these
            ' class-level fields.
            strDeptID = New StringBuilder()
            strDesigId = New StringBuilder()
            strGradId = New StringBuilder()
            strCompID = New StringBuilder()
            strShiftGrpID = New StringBuilder()
            strShiftID = New StringBuilder()
            strEmpGroupID = New StringBuilder()
            strPayGrpID = New StringBuilder()
            strEmpGrpID = New StringBuilder()

            For intRow = 0 To dgv_Company.Rows.Count - 1
                ' A DBNull cell counts as unchecked. Only rows whose chk value is 1 add their id,
                ' so checked ids 3 and 7 give "3,7,".
                intRec = IIf(IsDBNull(dgv_Company("chk", intRow).Value) = True, 0, dgv_Company("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Company("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company("id", intRow).Value & ",")
                    End If
                End If
            Next

            Dim dr As DataRow()
            ' Looks up the branch by the name shown in ddl_Branch. Apostrophes are doubled so the
            ' name stays a valid string literal in the Select expression. If no branch matches,
            ' intBranchID is 0.
            dr = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If dr.Length > 0 Then
                intBranchID = dr(0)("id")
            Else
                intBranchID = "0"
            End If

            For intRow = 0 To dgv_Department.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Department("chk", intRow).Value) = True, 0, dgv_Department("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Department("chk", intRow).Value = 1 Then
                        strDeptID.Append(dgv_Department("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Designation("chk", intRow).Value) = True, 0, dgv_Designation("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Designation("chk", intRow).Value = 1 Then
                        strDesigId.Append(dgv_Designation("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Grade("chk", intRow).Value) = True, 0, dgv_Grade("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Grade("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_ShiftGroup("chk", intRow).Value) = True, 0, dgv_ShiftGroup("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_ShiftGroup("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGroup("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Shift("chk", intRow).Value) = True, 0, dgv_Shift("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Shift("chk", intRow).Value = 1 Then
                        strShiftID.Append(dgv_Shift("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_EmpGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_EmpGrp("chk", intRow).Value) = True, 0, dgv_EmpGrp("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_EmpGrp("chk", intRow).Value = 1 Then
                        strEmpGrpID.Append(dgv_EmpGrp("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_PayGrp.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_PayGrp("chk", intRow).Value) = True, 0, dgv_PayGrp("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_PayGrp("chk", intRow).Value = 1 Then
                        strPayGrpID.Append(dgv_PayGrp("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' Adds every Dt_EmpGroup row with no checkbox test. This list is separate from
            ' strEmpGrpID, which comes from dgv_EmpGrp and feeds category_id.
            For intRow = 0 To Dt_EmpGroup.Rows.Count - 1
                strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow).Item("id").ToString & ",")
            Next

            ' A group with nothing checked becomes "0,". Its IN list then reads "in (0)" instead
            ' of an empty "in ()", which would not parse, and matches only rows whose id is 0.
            If strDeptID.Length = 0 Then strDeptID.Append(0 & ",")
            If strCompID.Length = 0 Then strCompID.Append(0 & ",")
            If strDesigId.Length = 0 Then strDesigId.Append(0 & ",")
            If strGradId.Length = 0 Then strGradId.Append(0 & ",")
            If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
            If strShiftID.Length = 0 Then strShiftID.Append(0 & ",")
            If strEmpGroupID.Length = 0 Then strEmpGroupID.Append(0 & ",")
            If strEmpGrpID.Length = 0 Then strEmpGrpID.Append(0 & ",")
            If strPayGrpID.Length = 0 Then strPayGrpID.Append(0 & ",")

            Dim strLFDate As String

            ' Only the literal for the 01-01-1900 left_date value differs by strDbType. If
            ' strDbType matches no case, strLFDate stays Nothing, .Trim below throws, and the
            ' Catch shows the error.
            Select Case strDbType.ToUpper
                Case "SQL"
                    ' The From date is written as an invariant #MM/dd/yyyy# literal, the date
                    ' format DataView expressions read regardless of the machine's culture.
                    strLFDate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ACCESS"
                    strLFDate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ORACLE"
                    strLFDate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select
            ' Together with strLFDate, this keeps employees who joined by the Till date and either
            ' have the 1900 left_date or left on or after the From date. For 05 Jan to 31 Jan,
            ' someone who left on 03 Jan is dropped.
            Dim strJNDate As String = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)


            Dim strFilter As String
            ' A branch id of 0, meaning no name matched, leaves out the branch_id condition, so
            ' employees of every branch stay in the list.
            If intBranchID > 0 Then
                ' Mid(s, 1, Length - 1) removes the trailing comma, turning "3,7," into "3,7". The
                ' fallback "0," above makes sure each list has at least one character to cut.
                strFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ")" & _
                             " and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ")" & _
                             " and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ")" & _
                               "  and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ")" & _
                             "  and " & strLFDate.Trim & " and " & strJNDate.Trim & " "

            Else
                strFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ")" & _
                             "  and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ")" & _
                             " and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ")" & _
                               " and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ")" & _
                             "  and " & strLFDate.Trim & " and " & strJNDate.Trim & " "

            End If

            ' Setting RowFilter filters the DataView in place, and DefaultView.Count then gives
            ' the number of matching rows for the label.
            Dt_EmpList.DefaultView.RowFilter = strFilter
            lblNoOfEmp.Text = "No of Employees :  " & Dt_EmpList.DefaultView.Count.ToString
            lblNoOfEmp.Refresh()

            ' Binds the grid to the filtered view. If the search box has text, the search handler
            ' is then run again on the new list.
            dgv_EmpList.DataSource = Dt_EmpList.DefaultView
            If txt_Search.Text.Trim.Length > 0 Then
                txt_Search_TextChanged(txt_Search, New System.EventArgs)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
