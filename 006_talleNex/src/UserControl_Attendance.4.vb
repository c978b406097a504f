' Loads employee attendance rows for a date range and branch id through a stored procedure, shows
' them in dgvMain, and narrows them by company, branch, department, category and typed search
' text. Fill_EmployeeGrid fills Dt_FilterEmployee and binds the grid to it. The filter methods
' then set RowFilter on that table's default view, so the grid follows without being rebound, and
' copy the visible rows into Dt_Record. Get_Master_Id turns combo text into the ids the filters
' use. The blnLoad flag makes the filter methods return early while the control is being built or
' the grid filled.
Partial Public Class UserControl_Attendance
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Copy of Dt_Record's filtered view, refreshed by Filter_Record only when the attendance table
    ''' has rows.
    ''' </summary>
    Private Dt_Filter_Record As New DataTable
    ''' <summary>
    ''' Snapshot of the rows passing the current filters; each filter change replaces it with a new
    ''' copy rather than updating it.
    ''' </summary>
    Private Dt_Record As New DataTable
    Private Dt_EmpPunch As New DataTable
    ''' <summary>
    ''' Lookup of name and id rows that Get_Master_Id matches against the punch type combo text.
    ''' </summary>
    Private dt_SHoli As New DataTable

    Private df As New MyProgress
    ''' <summary>
    ''' Lookup tables matched by name in Get_Master_Id (company by company_nm) to give the ids used
    ''' in row filters.
    ''' </summary>
    Private Dt_Branch As New DataTable
    Private Dt_Department As New DataTable
    Private Dt_Comapny As New DataTable
    Private Dt_EmpGroup As New DataTable
    Private Dt_Employee As New DataTable
    ''' <summary>
    ''' Table bound to dgvMain; after a load it is the same object as Dt_FilterEmployeeA, so
    ''' filtering either variable filters the grid.
    ''' </summary>
    Private Dt_FilterEmployee As New DataTable
    Private Dt_Designation As New DataTable
    Private Dt_FilterEmployeeA As New DataTable
    Private dt_calc_Month As New DataTable

    ''' <summary>
    ''' Reset to the grid row count and zero whenever a filter change rebuilds the visible rows.
    ''' </summary>
    Private TotalCheckBoxes As Integer = 0
    Private TotalCheckedCheckBoxes As Integer = 0

    Private IsHeaderCheckBoxClicked As Boolean = False

    ''' <summary>
    ''' Both tag lists call the same procedure with the branch id, date range and report type; only
    ''' the second list adds a leading checkbox column, and tags in neither list load nothing.
    ''' </summary>
    Private Sub Fill_EmployeeGrid()
        Try

            ' Set first so change handlers raised while the grid is rebound return without
            ' filtering a half-built table.
            blnLoad = True
            dt_Startval = dtp_From.Value.Date
            dt_Endval = dtp_To.Value.Date
            ' Starting from new empty tables means a tag in neither list leaves both variables
            ' empty instead of holding the last load.
            Dt_FilterEmployee = New DataTable : Dt_FilterEmployeeA = New DataTable
            If strFrmTag.ToUpper = "PUNCH" Or strFrmTag.ToUpper = "EMP_WISE_PA" Then
                Using clsBLL As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPPUNCH", strDbtype, intGlobalUserID)
                    Try
                        objMasterDataSet = clsBLL.Execute_StoredProcedure(intMaster_Filter1_Id.ToString, dt_Startval, dt_Endval, intReportType, strDbtype, 0, "")
                        ' Copy detaches the table from objMasterDataSet, so row filters set later
                        ' on it do not change the dataset's own table.
                        Dt_FilterEmployeeA = objMasterDataSet.Tables("Attendance_info").Copy()
                        Dt_FilterEmployee = Dt_FilterEmployeeA
                        dgvMain.DataSource = Nothing
                        dgvMain.DataSource = Dt_FilterEmployee
                        dgvMain.GridDateFormat = "dd/MM/yyyy"
                    Catch ex As Exception
                        MessageBox.Show(ex.Message.ToString)
                    End Try
                End Using
            ElseIf strFrmTag.ToUpper = "PUNCH_DAILY" Or strFrmTag.ToUpper = "CALCULATE_DAYS" Or strFrmTag.ToUpper = "CALCULATE_SALARY" Or strFrmTag.ToUpper = "MONTH_WISE_EMP_ATT" Or strFrmTag.ToUpper = "DATE_WISE_PA" Or strFrmTag.ToUpper = "EMP_DATE_WISE_PA" Or strFrmTag.ToUpper = "PERQUISITES_DETAILS" Or strFrmTag.ToUpper = "EMP_GRAITA_DETAILS" Or strFrmTag.ToUpper = "SPECIALHOLIDAY" Then
                Using clsBLL As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPPUNCH", strDbtype, intGlobalUserID)
                    Try
                        objMasterDataSet = clsBLL.Execute_StoredProcedure(intMaster_Filter1_Id.ToString, dt_Startval, dt_Endval, intReportType, strDbtype, 0, "")
                        Dt_FilterEmployeeA = objMasterDataSet.Tables("Attendance_info").Copy()
                        Dt_FilterEmployee = Dt_FilterEmployeeA
                        ' Marks the loaded rows unchanged before the chk column is added.
                        Dt_FilterEmployee.AcceptChanges()
                        dgvMain.DataSource = Nothing
                        dgvMain.DataSource = Dt_FilterEmployee
                        dgvMain.GridDateFormat = "dd/MM/yyyy"
                        ' Nullable Int32 column; existing rows hold DBNull in it until a box is
                        ' ticked.
                        Dim col_chk As New DataColumn("chk", Type.GetType("System.Int32"))
                        col_chk.AllowDBNull = True
                        Dt_FilterEmployee.Columns.Add(col_chk)
                        dgvMain.CreateCheckBox("chk", "", 30, False, True, False, False)
                        ' Moves the column at index 16 to the front; this is the new chk column
                        ' only when the procedure returns exactly 16 columns before it is added.
                        Dt_FilterEmployee.Columns(16).SetOrdinal(0)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message.ToString)
                    End Try
                End Using
            End If

            ' The id and row_num columns get width 0 but stay in the table, where the row filters
            ' read branch_id, department_id, comp_id and employee_id.
            dgvMain.CreateTextBox("Employee Code", "Employee Code", 120, True, True)
            dgvMain.CreateTextBox("card_no", "Card Number", 120, True, True)
            dgvMain.CreateTextBox("Employee Name", "Employee Name", 200, True, True)
            dgvMain.CreateTextBox("EMP Gender", "Gender", 50, True, True)
            dgvMain.CreateTextBox("Branch", "Branch/Location", 150, True, True)
            dgvMain.CreateTextBox("Department", "Department", 150, True, True)
            dgvMain.CreateTextBox("Designation", "Designation", 130, True, True)
            dgvMain.CreateTextBox("Grade", "Grade", 100, True, False)
            dgvMain.CreateTextBox("Category", "Category", 120, True, False)
            dgvMain.CreateTextBox("Joining Date", "Joining Date", 110, True, True)
            dgvMain.CreateTextBox("Left Date", "Left Date", 0, True, False)
            dgvMain.CreateTextBox("machine_no", "Machine No", 0, True, False)
            dgvMain.CreateTextBox("employee_id", "employee_id", 0, True, False)
            dgvMain.CreateTextBox("branch_id", "branch_id", 0, True, False)
            dgvMain.CreateTextBox("department_id", "department_id", 0, True, False)
            dgvMain.CreateTextBox("comp_id", "comp_id", 0, True, False)
            dgvMain.CreateTextBox("row_num", "row_num", 0, True, False)

            ' Dt_Record starts as a full unfiltered copy of the loaded rows, separate from the
            ' grid's table.
            Dt_Record = objMasterDataSet.Tables("Attendance_info").Copy()

            dgvMain.MultiSelect = False
            dgvMain.EnableHeadersVisualStyles = False
            With dgvMain.ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = gHeadColor
                .ForeColor = Color.White
                .Font = New Font(.Font.FontFamily, 8, .Font.Style Or FontStyle.Bold, GraphicsUnit.Point)
            End With
            ' The height is set between the two size-mode changes so the value of 25 is applied
            ' and then held fixed.
            dgvMain.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            dgvMain.ColumnHeadersHeight = 25
            dgvMain.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing

            ' The first column, which is the checkbox column when one was added, stays visible
            ' while scrolling sideways.
            dgvMain.Columns(0).Frozen = True
            blnLoad = False

        Catch ex As Exception
            ShowErrorMessage(ex)
        Finally
            ' Cleared again here so an error during loading cannot leave every filter handler
            ' disabled.
            blnLoad = False
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the grid's row filter from the combo selections and copies the matching rows into
    ''' Dt_Record.
    ''' </summary>
    Private Sub Filter_MasterGrid()
        Try
            If blnLoad Then Return
            Dim strType As String
            Dim strBranchFilter As String
            Dim strDeptFilter As String
            Dim strCompFilter As String
            Dim strEmp_category_Filter As String
            ' Ids are refreshed from the combo text first, so a filter never uses an id from an
            ' earlier selection.
            Get_Master_Id()
            ' A clause is dropped only when the id is 0 and the combo reads ALL; an id of 0 with
            ' other text still filters on 0. With branch id 3 and the other combos on ALL, the
            ' filter becomes "employee_id>0 and branch_id=3".
            If intCompany_Id = 0 And ddl_Company.Text.ToUpper = "ALL" Then strCompFilter = "" Else strCompFilter = " and comp_id=" & intCompany_Id.ToString & ""
            If intMaster_Filter1_Id = 0 And ddl_Branch.Text.ToUpper = "ALL" Then strBranchFilter = "" Else strBranchFilter = " and branch_id=" & intMaster_Filter1_Id.ToString & ""
            If intMaster_Filter2_Id = 0 And ddl_Department.Text.ToUpper = "ALL" Then strDeptFilter = "" Else strDeptFilter = " and department_id=" & intMaster_Filter2_Id.ToString & ""
            ' Category is matched on the combo text, not the id. Quotes are doubled here, as in
            ' Get_Master_Id, so the stored name matches and the filter literal stays valid.
            If intEmp_category_Id = 0 And ddl_EmpGroup.Text.ToUpper = "ALL" Then strEmp_category_Filter = "" Else strEmp_category_Filter = " and Category='" & ddl_EmpGroup.Text.Trim.Replace("'", "''") & "'"

            ' Every row with an employee id passes this base clause, so each optional clause can
            ' simply begin with " and".
            strType = "employee_id>0"

            Dt_FilterEmployee.DefaultView.RowFilter = strType & strBranchFilter & strDeptFilter & strCompFilter & strEmp_category_Filter
            Dt_Record = Dt_FilterEmployee.DefaultView.ToTable.Copy

            ' The grid is bound to the filtered view, so its row count is the number of matches.
            lbl_TotalRecord.Text = CStr(dgvMain.RowCount)
            lbl_TotalRecord.Refresh()


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub JoinDataTablesWithLinq()
    End Sub

    ''' <summary>
    ''' For the EMPMST tag it narrows Dt_Record to the selected employee, then copies that view into
    ''' Dt_Filter_Record.
    ''' </summary>
    Private Sub Filter_Record()
        Try
            If blnLoad Then Return

            If strFrmTag.ToUpper = "EMPMST" Then
                Get_Master_Id()
                Dt_Record.DefaultView.RowFilter = "employee_id=" & intEmployee_Id.ToString & ""
            End If
            ' The test is on the dataset's attendance table, not on Dt_Record; with no rows there,
            ' Dt_Filter_Record keeps its previous contents.
            If objMasterDataSet.Tables("Attendance_info").DefaultView.ToTable.Rows.Count > 0 Then
                Dt_Filter_Record = Dt_Record.DefaultView.ToTable
            End If
            lbl_TotalRecord.Text = CStr(dgvMain.RowCount)
            lbl_TotalRecord.Refresh()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The tag is stored upper-cased, and blnLoad is set before InitializeComponent so change
    ''' events raised while the designer code sets up the controls do nothing.
    ''' </summary>
    Public Sub New(ByVal FormTag As String, ByVal FormHeader As String, Optional ByVal TreeNodeName As String = "")
        strFrmTag = FormTag.ToUpper
        strFrmHdr = FormHeader
        strPermissionTag = TreeNodeName
        blnLoad = True
        InitializeComponent()
        lblFrmHeader.Text = FormHeader
    End Sub

    ''' <summary>
    ''' Resolves each combo's text to an id through its lookup table, taking the first matching row.
    ''' </summary>
    Private Sub Get_Master_Id()
        Dim R() As DataRow
        Try
            ' Empty combo text leaves the previous id unchanged; text with no match sets the id to
            ' 0. Quotes are doubled so names containing an apostrophe still form a valid Select
            ' literal.
            If ddl_Branch.Text.Length > 0 Then
                R = Dt_Branch.Select("name='" & Me.ddl_Branch.Text.Trim.Replace("'", "''") & "'")
                If R.Length > 0 Then
                    intMaster_Filter1_Id = R(0).Item("id")
                Else
                    intMaster_Filter1_Id = 0
                End If
            End If

            If ddl_Department.Text.Length > 0 Then
                R = Dt_Department.Select("name='" & ddl_Department.Text.Trim.Replace("'", "''") & "'")
                If R.Length > 0 Then
                    intMaster_Filter2_Id = R(0).Item("id")
                Else
                    intMaster_Filter2_Id = 0
                End If
            End If
            If Me.ddl_Company.Text.Length > 0 Then
                R = Dt_Comapny.Select("company_nm='" & ddl_Company.Text.Trim.Replace("'", "''") & "'")
                If R.Length > 0 Then
                    intCompany_Id = R(0).Item("id")
                Else
                    intCompany_Id = 0
                End If
            End If
            If Me.ddl_EmpGroup.Text.Length > 0 Then
                R = Dt_EmpGroup.Select("name='" & ddl_EmpGroup.Text.Trim.Replace("'", "''") & "'")
                If R.Length > 0 Then
                    intEmp_category_Id = R(0).Item("id")
                Else
                    intEmp_category_Id = 0
                End If
            End If
            If Me.ddl_punchType.Text.Length > 0 Then
                R = dt_SHoli.Select("name='" & Me.ddl_punchType.Text.Trim.Replace("'", "''") & "'")
                If R.Length > 0 Then
                    intHolidayId = R(0).Item("id")
                Else
                    intHolidayId = 0
                End If
            End If


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Asks the business layer in COMPMST_DEL mode whether the name and code already exist; the
    ''' object is disposed after the result is returned.
    ''' </summary>
    Public Function IsAlreadyExistCommonMaster(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean
        Using clsBLL As New BCLWorkforce.BCLCommonMaster(G_ConString, "COMPMST_DEL", strDbtype, 1)
            Return clsBLL.IsAlreadyMasterName(CompanyNm, strcompcode, 0, strDbtype, Date.MinValue)
        End Using
    End Function

    ''' <summary>
    ''' Returns to the home view and hides the help video panel.
    ''' </summary>
    Private Sub btn_Close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Close.Click
        myStartupForm.MYHome()
        myStartupForm.VideoHelp_Tag("HIDE")
    End Sub

    ''' <summary>
    ''' Runs only after load and when a branch is actually selected; it re-reads ids, refilters the
    ''' grid and Dt_Record, and resets the checkbox counts.
    ''' </summary>
    Private Sub ddl_Master_1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ddl_Branch.SelectedIndexChanged
        Try
            If blnLoad Then Return
            If ddl_Branch.SelectedIndex > -1 Then
                Get_Master_Id()
                Filter_MasterGrid()
                Filter_Record()

                ' For these checkbox tags the header checkbox handler is run against the newly
                ' filtered rows.
                If strFrmTag.ToUpper = "PUNCH_DAILY" Or strFrmTag.Trim.ToUpper = "CALCULATE_DAYS" Or strFrmTag.ToUpper = "CALCULATE_SALARY" Or strFrmTag.ToUpper = "EMP_GRAITA_DETAILS" Then
                    HeaderCheckBoxClick(HeaderCheckBox)
                End If
            End If

            blnLoad = False
            lbl_TotalRecord.Text = CStr(dgvMain.RowCount)
            lbl_TotalRecord.Refresh()
            ' The rebuilt rows are counted as all unchecked.
            TotalCheckBoxes = dgvMain.RowCount
            TotalCheckedCheckBoxes = 0
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This handler has no guard of its own, but both methods it calls return while blnLoad is set.
    ''' </summary>
    Private Sub ddl_Master_2_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ddl_Department.SelectedIndexChanged
        Filter_MasterGrid()
        Filter_Record()
    End Sub

    ''' <summary>
    ''' Filters the grid by a prefix match on the column named in strFieldNm, combined with any
    ''' nonzero combo ids, then puts the current cell back in the remembered column.
    ''' </summary>
    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_Search.TextChanged
        Try
            ' Returns only when both tables are missing; if one exists, the search goes on.
            If Dt_FilterEmployee Is Nothing And objMasterDataSet.Tables("Attendance_info") Is Nothing Then
                Return
            Else
                ' On an empty grid the previously remembered column index is kept, since there is
                ' no current cell to read.
                If (dgvMain.RowCount - 1) < 0 Then
                    vCurCelId = vCurCelId
                Else
                    If (dgvMain.RowCount - 1) = 0 Then
                        vCurCelId = dgvMain.CurrentCell.ColumnIndex
                    Else
                        vCurCelId = dgvMain.CurrentCell.ColumnIndex
                    End If
                End If

            End If
            ' For these checkbox tags column 0 is the checkbox column, so no search runs while it
            ' is the current column.
            If (strFrmTag.ToUpper = "PUNCH_DAILY" Or strFrmTag.ToUpper = "CALCULATE_DAYS" Or strFrmTag.ToUpper = "EMP_GRAITA_DETAILS" Or strFrmTag.ToUpper = "SPECIALHOLIDAY") AndAlso vCurCelId = 0 Then Return
            If txt_Search.Text.Trim.Length > 0 Then
                ' These tags search the grid's own table; any other tag searches the dataset's
                ' attendance table directly.
                If strFrmTag.ToUpper = "EMPMST" Or strFrmTag.ToUpper = "PUNCH_DAILY" Or strFrmTag.ToUpper = "PUNCH" Or strFrmTag.ToUpper = "CALCULATE_DAYS" Or strFrmTag.ToUpper = "EMP_WISE_PA" Or _
                    strFrmTag.ToUpper = "DATE_WISE_PA" Or strFrmTag.ToUpper = "EMP_DATE_WISE_PA" Or strFrmTag.ToUpper = "MONTH_WISE_EMP_ATT" Or strFrmTag.ToUpper = "EMP_GRAITA_DETAILS" Or strFrmTag.ToUpper = "CALCULATE_SALARY" Or strFrmTag.ToUpper = "SPECIALHOLIDAY" Then
                    If Dt_FilterEmployee.Rows.Count <= 0 Then Return
                    If intMaster_Filter1_Id = 0 And intMaster_Filter2_Id <> 0 And intCompany_Id <> 0 And intEmp_category_Id <> 0 Then
                        ' Each branch matches one combination of zero and nonzero ids. Single
                        ' quotes in the search and category text become spaces. With strFieldNm
                        ' "Employee Name", text "Ra" and only branch 3 set, the branch at 290
                        ' gives "Convert([Employee Name],'System.String') Like 'Ra%'  and
                        ' branch_id=3".
                        Dt_FilterEmployee.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  and department_id=" & intMaster_Filter2_Id.ToString & " and comp_id=" & intCompany_Id.ToString & " and Category='" & ddl_EmpGroup.Text.Trim.Replace("'", " ") & "' "
                    ElseIf intMaster_Filter1_Id <> 0 And intMaster_Filter2_Id = 0 And intCompany_Id <> 0 And intEmp_category_Id <> 0 Then
                        Dt_FilterEmployee.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  and branch_id=" & intMaster_Filter1_Id.ToString & " and comp_id=" & intCompany_Id.ToString & "   and Category='" & ddl_EmpGroup.Text.Trim.Replace("'", " ") & "' "
                    ElseIf intMaster_Filter1_Id = 0 And intMaster_Filter2_Id = 0 And intCompany_Id = 0 And intEmp_category_Id = 0 Then
                        ' With every id at 0, only the prefix match is applied.
                        Dt_FilterEmployee.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%'"
                    ElseIf intMaster_Filter1_Id = 0 And intMaster_Filter2_Id = 0 And intEmp_category_Id = 0 And intCompany_Id <> 0 Then
                        Dt_FilterEmployee.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  and comp_id=" & intCompany_Id.ToString & ""
                    ElseIf intMaster_Filter1_Id <> 0 And intMaster_Filter2_Id = 0 And intCompany_Id = 0 And intEmp_category_Id = 0 Then
                        Dt_FilterEmployee.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  and  branch_id=" & intMaster_Filter1_Id.ToString & ""
                    ElseIf intMaster_Filter1_Id = 0 And intMaster_Filter2_Id <> 0 And intCompany_Id = 0 And intEmp_category_Id = 0 Then
                        Dt_FilterEmployee.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  and department_id=" & intMaster_Filter2_Id.ToString & ""
                    ElseIf intMaster_Filter1_Id = 0 And intMaster_Filter2_Id = 0 And intCompany_Id = 0 And intEmp_category_Id <> 0 Then
                        Dt_FilterEmployee.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  and Category='" & ddl_EmpGroup.Text.Trim.Replace("'", " ") & "'"
                    Else
                        ' Any combination of ids not matched above ends here, and a clause is
                        ' added for each id that is not 0.
                        Dt_FilterEmployee.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%'" & If(intMaster_Filter1_Id = 0, "", " and branch_id=" & intMaster_Filter1_Id.ToString) & If(intMaster_Filter2_Id = 0, "", " and department_id=" & intMaster_Filter2_Id.ToString) & If(intCompany_Id = 0, "", " and comp_id=" & intCompany_Id.ToString) & If(intEmp_category_Id = 0, "", " and Category='" & ddl_EmpGroup.Text.Trim.Replace("'", " ") & "'")
                    End If
                    ' Captures the rows that passed the search before the grid checks below.
                    Dt_Record = Dt_FilterEmployee.DefaultView.ToTable.Copy
                Else
                    ' For tags outside the list, the dataset's attendance table is filtered with
                    ' the prefix match alone and no combo ids.
                    If objMasterDataSet.Tables("Attendance_info").Rows.Count <= 0 Then Return
                    objMasterDataSet.Tables("Attendance_info").DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  "
                    Dt_Record = objMasterDataSet.Tables("Attendance_info").DefaultView.ToTable.Copy
                End If
            Else
                ' Empty search text falls back to the combo-only filter.
                Filter_MasterGrid()
            End If

            ' Returns before setting the current cell when no row matched, since row 0 would not
            ' exist.
            If (dgvMain.RowCount - 1) < 0 Then Return
            ' The grid is bound to Dt_FilterEmployee, so its filtered view holds the rows shown.
            Dt_Record = Dt_FilterEmployee.DefaultView.ToTable.Copy
            ' Moves to the first matching row while staying in the column the user was searching
            ' on.
            dgvMain.CurrentCell = dgvMain(vCurCelId, 0)

            ' The searched rows are counted as all unchecked.
            TotalCheckBoxes = dgvMain.RowCount
            TotalCheckedCheckBoxes = 0

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#Region " Check Box1 "

#End Region

End Class
