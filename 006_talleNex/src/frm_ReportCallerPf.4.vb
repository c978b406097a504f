' Narrows an employee list to the rows that match the ticked company, department, designation,
' shift group, shift, grade, category and pay group grid rows, the branch combo and a date range.
' The constructors record the call type, header text and database type before the designer
' controls are built, and the database type later decides how the date clauses are written.
' Changing the filter mode rewrites the From and Till pickers and then calls Filter_EmployeeList.
' A branch change does the same once blnLoad is False. Filter_EmployeeList sets a RowFilter on
' Dt_EmpList's default view, binds dgv_EmpList to that view and updates the employee count label.
Partial Public Class frm_ReportCallerPf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts True, so ddl_Branch_SelectedIndexChanged skips refiltering until some code sets it
    ''' False.
    ''' </summary>
    Dim blnLoad As Boolean = True
    Dim strBuildEmp As New System.Text.StringBuilder

    Dim strBranchID As New System.Text.StringBuilder
    ''' <summary>
    ''' Comma-separated id lists filled by Filter_EmployeeList. Each of these builders is replaced
    ''' with a new one at the start of every call, so ticks from an earlier run do not carry over.
    ''' </summary>
    Dim strDeptID As New System.Text.StringBuilder
    Dim strDesigId As New System.Text.StringBuilder
    Dim strGradId As New System.Text.StringBuilder
    Dim strCompID As New System.Text.StringBuilder
    Dim strShiftGrpID As New System.Text.StringBuilder
    Dim strShiftID As New System.Text.StringBuilder
    Dim strEmpGroupID As New System.Text.StringBuilder
    Dim strEmpGrpID As New System.Text.StringBuilder
    Dim strPayGrpID As New System.Text.StringBuilder

    Dim IsHeaderCheckBoxClicked As Boolean = False

    Dim Dt_TemplateData As New DataTable
    Dim Dt_SearchCompany As New DataTable
    Dim Dt_EmpGrp As New DataTable
    Dim Dt_SearchEmpGrp As New DataTable
    Dim Dt_SearchShiftGroup As New DataTable
    Dim Dt_SearchDepartment As New DataTable
    Dim Dt_SearchDesignation As New DataTable
    Dim Dt_SearchShiftMst As New DataTable
    Dim Dt_PayGrp As New DataTable
    Dim Dt_SearchGrade As New DataTable
    Dim Dt_SearchPayGrp As New DataTable
    Dim Dt_SearchEmpList As New DataTable
    Dim Dt_bankname As New DataTable
    Dim Dt_bankdrawn As New DataTable

    ''' <summary>
    ''' Stores the call type, header text and database type in form fields before
    ''' InitializeComponent runs. The database type defaults to "SQL". Filter_EmployeeList
    ''' upper-cases it and matches it against SQL, ACCESS and ORACLE. Any other value leaves both
    ''' date clauses unset, so building the filter fails and the error is reported through
    ''' ShowErrorMessage.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, Optional ByVal _strDbType As String = "SQL")
        strCallType = strCall
        strHeaderName = strHeaderNm
        strDbType = _strDbType
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Same as the first constructor, but it also records the caller number in Caller.
    ''' </summary>
    Sub New(ByVal strCall As String, ByVal strHeaderNm As String, ByVal iCaller As Integer, Optional ByVal _strDbType As String = "SQL")
        strCallType = strCall
        strHeaderName = strHeaderNm
        Caller = iCaller
        strDbType = _strDbType
        InitializeComponent()
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            ' The form is closed before MYHome is called. The call runs inside the same Try, so
            ' an error from either step is reported through ShowErrorMessage.
            Me.Close()
            myStartupForm.MYHome()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub ddl_FilterBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_FilterBy.SelectedIndexChanged
        Try
            ' blnDtp_To stays True while this handler writes to the pickers. It is reset in
            ' Finally, so an exception does not leave it True.
            blnDtp_To = True
            ' Period Wise uses both pickers. The range runs from the first day of the From month
            ' to the first day of the Till month. For example, a From value on the 17th of a month
            ' becomes the 1st of that month.
            If ddl_FilterBy.Text.Trim = "Period Wise" Then
                dtp_Till.Enabled = True
                Lbl_DateTill.Enabled = True
                dtp_From.CustomFormat = "MMM/yyyy"
                dtp_Till.CustomFormat = "MMM/yyyy"
                dtp_From.Size = New Size(104, 22)
                dtp_Till.Size = New Size(104, 22)
                LblMarch.Visible = False
                LblFeb.Visible = False

                Dim d_Startval As New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                dt_Startval = d_Startval
                Dim d_Endval As New Date(dtp_Till.Value.Year, dtp_Till.Value.Month, 1)
                dt_Endval = d_Endval
            ElseIf ddl_FilterBy.Text.Trim = "Month Wise" Then

                ' Month Wise disables Till and covers the single From month, so the start and end
                ' values are both that month's first day.
                dtp_From.CustomFormat = "MMM/yyyy"
                dtp_Till.CustomFormat = "MMM/yyyy"
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                dtp_From.Size = New Size(104, 22)
                dtp_Till.Size = New Size(104, 22)
                LblMarch.Visible = False
                LblFeb.Visible = False
                Dim d_Startval As New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                dt_Startval = d_Startval
                dt_Endval = d_Startval
            ElseIf ddl_FilterBy.Text.Trim = "Year Wise" Then
                ' Year Wise turns a From year N into a range from 1 March of N to 1 February of
                ' N+1, covering March through the following February.
                dtp_From.CustomFormat = "yyyy"
                dtp_Till.CustomFormat = "yyyy"
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                ' A DateTimePicker throws when Value is set above MaxDate. The Till maximum is
                ' moved a year past Max_date so that the following February can be assigned below.
                dtp_Till.MaxDate = DateAdd(DateInterval.Year, 1, Max_date.Date)
                dtp_From.Size = New Size(66, 22)
                dtp_Till.Size = New Size(66, 22)

                Dim d_Startval As New Date(dtp_From.Value.Year, 3, 1)
                dt_Startval = d_Startval
                Dim d_Endval As New Date(dt_Startval.Year + 1, 2, 1)
                dt_Endval = d_Endval
            End If
            ' Writing the computed dates back snaps the pickers to month starts, or to 1 March and
            ' 1 February in Year Wise. Filter_EmployeeList reads these picker values. If the
            ' filter text matches none of the three modes, dt_Startval and dt_Endval keep their
            ' previous values.
            dtp_From.Value = dt_Startval.Date
            dtp_Till.Value = dt_Endval.Date
            Filter_EmployeeList()

        Catch ex As Exception
            ShowErrorMessage(ex)
        Finally
            blnDtp_To = False
        End Try
    End Sub

    Private Sub ddl_Branch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Branch.SelectedIndexChanged
        Try
            ' Does nothing while blnLoad is still True, its initial value. Otherwise the list is
            ' refiltered with the newly chosen branch.
            If blnLoad Then Exit Sub
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Each id category becomes an IN clause, and every clause is joined with "and", so a row must
    ''' satisfy all categories, the optional branch and all three date tests at once. Any exception
    ''' is reported through ShowErrorMessage, and the view keeps its previous filter.
    ''' </summary>
    Private Sub Filter_EmployeeList()
        Dim sFilterBranchStr As String
        Dim blnDateFilter, blnDateFilterPfValidity As String
        Dim rowsbranch As DataRow()
        Try
            ' With no employees loaded, the previous filter, count label and grid binding stay as
            ' they were.
            If Dt_EmpList.Rows.Count = 0 Then Exit Sub
            strDeptID = New System.Text.StringBuilder
            strDesigId = New System.Text.StringBuilder
            strGradId = New System.Text.StringBuilder
            strCompID = New System.Text.StringBuilder
            strShiftGrpID = New System.Text.StringBuilder
            strShiftID = New System.Text.StringBuilder
            strEmpGroupID = New System.Text.StringBuilder
            strEmpGrpID = New System.Text.StringBuilder
            strPayGrpID = New System.Text.StringBuilder
            'company
            For intRow = 0 To dgv_Company.Rows.Count - 1
                ' DBNull checkbox cells count as unchecked, and only a value equal to 1 adds the
                ' row's id followed by a comma. The grids below repeat this pattern. If ids 3 and
                ' 7 are ticked, the builder holds "3,7,".
                intrec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value), 0, dgv_Company.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Company.Item("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            'branch
            rowsbranch = dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If rowsbranch.Length > 0 Then
                intBranchID = rowsbranch(0).Item("id")
            Else
                intBranchID = "0"
            End If
            'department
            For intRow = 0 To dgv_Department.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value), 0, dgv_Department.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Department.Item("chk", intRow).Value = 1 Then
                        strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            'designation
            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value), 0, dgv_Designation.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Designation.Item("chk", intRow).Value = 1 Then
                        strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            'ShiftGroup
            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value), 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            'shift
            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value), 0, dgv_Shift.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Shift.Item("chk", intRow).Value = 1 Then
                        strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            'grade
            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value), 0, dgv_Grade.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_Grade.Item("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            ' Unlike the grids, every row of Dt_EmpGroup is taken, with no checkbox test.
            For intRow = 0 To Dt_EmpGroup.Rows.Count - 1
                strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow).Item("id").ToString & ",")
            Next


            For intRow = 0 To dgv_EmpGrp.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_EmpGrp.Item("chk", intRow).Value), 0, dgv_EmpGrp.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_EmpGrp.Item("chk", intRow).Value = 1 Then
                        strEmpGrpID.Append(dgv_EmpGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next
            'paygroup
            For intRow = 0 To dgv_PayGrp.Rows.Count - 1
                intrec = IIf(IsDBNull(dgv_PayGrp.Item("chk", intRow).Value), 0, dgv_PayGrp.Item("chk", intRow).Value)
                If intrec <> 0 Then
                    If dgv_PayGrp.Item("chk", intRow).Value = 1 Then
                        strPayGrpID.Append(dgv_PayGrp.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' A category with nothing ticked gets "0,", so its IN list is never empty once the
            ' trailing comma is cut. Such a category then matches only rows whose id column equals
            ' 0.
            If strDeptID.Length = 0 Then strDeptID.Append(0 & ",")
            If strCompID.Length = 0 Then strCompID.Append(0 & ",")
            If strDesigId.Length = 0 Then strDesigId.Append(0 & ",")
            If strGradId.Length = 0 Then strGradId.Append(0 & ",")
            If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
            If strShiftID.Length = 0 Then strShiftID.Append(0 & ",")
            If strEmpGroupID.Length = 0 Then strEmpGroupID.Append(0 & ",")
            If strEmpGrpID.Length = 0 Then strEmpGrpID.Append(0 & ",")
            If strPayGrpID.Length = 0 Then strPayGrpID.Append(0 & ",")

            Select Case strDbType.ToUpper
                Case "SQL"
                    ' Keeps employees whose left_date equals the 1900 value or falls on or after
                    ' the From date. The invariant culture and MM/dd/yyyy format produce the
                    ' month-first # literal that DataView expressions read, whatever the user's
                    ' locale. The PF validity clause applies the same test to PfValidity.
                    blnDateFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                    blnDateFilterPfValidity = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(PfValidity= '01-01-1900 00:00:00' or PfValidity >= #{0:MM/dd/yyyy}#)", dtp_From.Value)

                ' The Access branch writes its 1900 value as a # date literal instead of a quoted
                ' string. Access's employee list has no PfValidity column, so its PF validity
                ' clause holds for every row.
                Case "ACCESS"
                    blnDateFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                    blnDateFilterPfValidity = "1=1"
                ' ORACLE builds the same two clauses as SQL.
                Case "ORACLE"
                    blnDateFilter = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                    blnDateFilterPfValidity = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(PfValidity= '01-01-1900 00:00:00' or PfValidity >= #{0:MM/dd/yyyy}#)", dtp_From.Value)

            End Select

            ' The Till month is cut to its first day and passed through Custom_Date with "M" and
            ' "F". join_date must be on or before the returned date, so employees who join after
            ' it are left out.
            Dim d_Endval As New Date(dtp_Till.Value.Year, dtp_Till.Value.Month, 1)
            dt_Endval = Custom_Date(d_Endval, "M", "F")
            Dim dt_Datefilter As String = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dt_Endval)
            ' Mid(s, 1, Length - 1) drops the trailing comma from each list, so "3,7," becomes
            ' "3,7". A positive intBranchID adds an exact branch_id match. Otherwise rows from
            ' every branch can pass.
            If intBranchID > 0 Then
                sFilterBranchStr = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") and branch_id =" & intBranchID.ToString & _
                                        " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & _
                                         Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ")  and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & _
                                         ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and grade_id in (" & _
                                         Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and " & _
                                         "paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ")  and " & blnDateFilter.Trim & " and " & dt_Datefilter.Trim & " and " & blnDateFilterPfValidity & _
                                         " "

            Else
                sFilterBranchStr = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ")  and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & _
                                       Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and " & _
                                        "shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ")" & _
                                        "  and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and " & _
                                         "paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ") and " & blnDateFilter.Trim & " and " & dt_Datefilter.Trim & " and " & blnDateFilterPfValidity & _
                                        " "
            End If
            ' Setting RowFilter refilters the view in place. The count label reads the view's row
            ' count, and Refresh repaints the label at once, before the grid is rebound to the
            ' same view.
            Dt_EmpList.DefaultView.RowFilter = sFilterBranchStr
            lblNoOfEmp.Text = "No of Employees :  " & Dt_EmpList.DefaultView.Count.ToString
            lblNoOfEmp.Refresh()
            dgv_EmpList.DataSource = Dt_EmpList.DefaultView
            ' When search text is present, the TextChanged handler is called directly, as if the
            ' text had just been typed, so the search runs again after the new filter.
            If txt_Search.Text.Trim.Length > 0 Then txt_Search_TextChanged(txt_Search, New System.EventArgs)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
