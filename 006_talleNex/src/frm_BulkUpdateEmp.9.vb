' Loads employees into a bulk-update grid and adds one editable column for the field the user
' chose to change. FillGridEmp fetches the employee table through BCLCommonMaster and binds it. It
' then builds a checkbox column and fixed display columns, filters the list when blnLoad is False,
' and appends a text box, combo or date picker column that matches the chosen field. The column
' names to edit are stored in the shared fields strFstFldNm and strSecFldNm. Checked_Row reads the
' same "chk" column to report whether at least one employee row is ticked.
Imports System.Data.SqlClient
Imports BCLWorkforce
Imports System.Data.OleDb
Imports CustomGridView.CustomGridView
Imports CustomTextBox.CustomTextBox
Imports CustomCombobox.CustomCombobox
Imports System.Text.RegularExpressions

Partial Public Class frm_BulkUpdateEmp
    Inherits System.Windows.Forms.Form

#Region " Function Fill Grid Employee "

    ''' <summary>
    ''' strFields does two jobs: it is passed to BCLCommonMaster to pick what is fetched, and it
    ''' chooses the editable column. The four name choices are compared exactly, so they must arrive
    ''' in upper case. Every later group upper-cases the argument before comparing, so "Grade" and
    ''' "GRADE" both select the grade combo.
    ''' </summary>
    Private Sub FillGridEmp(ByVal strFields As String)
        Try
            ' blnFillEmp is True only while the grid is being rebuilt, and is set back to False
            ' near the end of the Try block.
            blnFillEmp = True

            ' The Using block disposes the master object once the "Master_info" table has been
            ' taken from the returned DataSet, so only Dt_EmpList survives the call.
            Using objMaster As New BCLCommonMaster(G_ConString, strFields, strDatabaseType, 1)
                Dt_EmpList = objMaster.GetMasterField(strDatabaseType).Tables("Master_info")
            End Using
            ' The grid is unbound before the freshly fetched table is assigned, so the new table
            ' is set as a new binding.
            Me.dgv_EmpList.DataSource = Nothing
            Me.dgv_EmpList.DataSource = Dt_EmpList
            ' Date cells in the grid show as day/month/year, the same pattern the date pickers
            ' below use.
            Me.dgv_EmpList.GridDateFormat = "dd/MM/yyyy"
            Me.dgv_EmpList.ReadOnly = False
            ' The "chk" column holds the per-row tick that Checked_Row scans; it is 30 pixels
            ' wide.
            Call dgv_EmpList.CreateCheckBox("chk", "", 30, False, True, False, False)
            ' Every fixed display column passes True as its first flag after the width. Each
            ' editable column added further down passes False in that position and True in the
            ' second.
            Call dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 110, True, True)
            Call dgv_EmpList.CreateTextBox("Card No", "Card No", 80, True, True)
            Call dgv_EmpList.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            Call dgv_EmpList.CreateTextBox("Father Name", "Father Name", 150, True, True)
            Call dgv_EmpList.CreateTextBox("Branch", "Branch/Location", 100, True, True)
            Call dgv_EmpList.CreateTextBox("Department", "Department", 100, True, False)
            Call dgv_EmpList.CreateTextBox("Designation", "Designation", 100, True, False)
            Call dgv_EmpList.CreateTextBox("Grade", "Grade", 80, True, False)
            Call dgv_EmpList.CreateTextBox("gender", "Gender", 80, True, False)
            Call dgv_EmpList.CreateTextBox("Birth Date", "Birth Date", 80, True, False)
            Call dgv_EmpList.CreateTextBox("Joining Date", "Joining Date", 95, True, True)
            Call dgv_EmpList.CreateTextBox("Employment Type", "Employment Type", 120, True, False)
            ' The zero-width columns from here on carry ids and keys for each row without taking
            ' visible space in the grid.
            Call dgv_EmpList.CreateTextBox("employee_id", "employee_id", 0, True, False)
            Call dgv_EmpList.CreateTextBox("branch_id", "branch_id", 0, True, False)
            Call dgv_EmpList.CreateTextBox("department_id", "department_id", 0, True, False)
            Call dgv_EmpList.CreateTextBox("Left Date", "Left Date", 0, True, False)
            Call dgv_EmpList.CreateTextBox("comp_id", "comp_id", 0, True, False)
            Call dgv_EmpList.CreateTextBox("shift_groupid", "shift_groupid", 0, True, False)
            Call dgv_EmpList.CreateTextBox("shift_id", "shift_id", 0, True, False)
            Call dgv_EmpList.CreateTextBox("designation_id", "designation_id", 0, True, False)
            Call dgv_EmpList.CreateTextBox("grade_id", "grade_id", 0, True, False)
            Call dgv_EmpList.CreateTextBox("category_id", "category_id", 0, True, False)
            Call dgv_EmpList.CreateTextBox("row_num", "row_num", 0, True, False)
            ' The first two grid columns stay in place while the user scrolls sideways through the
            ' wider list.
            Me.dgv_EmpList.Columns(0).Frozen = True
            Me.dgv_EmpList.Columns(1).Frozen = True
            ' The filter runs before the editable column is appended, and only when blnLoad is
            ' False.
            If blnLoad = False Then
                Call Filter_EmployeeList()
            End If

            ' Name fields are split into two editable text columns, so strSecFldNm is filled only
            ' in this branch. Every other branch sets it to an empty string.
            If strFields = "EMPLOYEE NAME" Or strFields = "FATHER NAME" Or strFields = "MOTHER NAME" Or strFields = "SPOUSE NAME" Then
                If strFields = "EMPLOYEE NAME" Then
                    Call dgv_EmpList.CreateTextBox("First Name", "First Name", 100, False, True)
                    Call dgv_EmpList.CreateTextBox("Last Name", "Last Name", 100, False, True)
                    ' For example, "EMPLOYEE NAME" leaves strFstFldNm = "First Name" and
                    ' strSecFldNm = "Last Name", which are the names of the two columns just
                    ' created.
                    strFstFldNm = "First Name"
                    strSecFldNm = "Last Name"
                ElseIf strFields = "FATHER NAME" Then
                    Call dgv_EmpList.CreateTextBox("Father's First Name", "Father's First Name", 110, False, True)
                    Call dgv_EmpList.CreateTextBox("Father's Last Name", "Father's Last Name", 110, False, True)
                    strFstFldNm = "Father's First Name"
                    strSecFldNm = "Father's Last Name"
                ElseIf strFields = "MOTHER NAME" Then
                    Call dgv_EmpList.CreateTextBox("Mother's First Name", "Mother's First Name", 110, False, True)
                    Call dgv_EmpList.CreateTextBox("Mother's Last Name", "Mother's Last Name", 110, False, True)
                    strFstFldNm = "Mother's First Name"
                    strSecFldNm = "Mother's Last Name"
                ElseIf strFields = "SPOUSE NAME" Then
                    Call dgv_EmpList.CreateTextBox("Spouse's First Name", "Spouse's First Name", 110, False, True)
                    Call dgv_EmpList.CreateTextBox("Spouse's Last Name", "Spouse's Last Name", 110, False, True)
                    strFstFldNm = "Spouse's First Name"
                    strSecFldNm = "Spouse's Last Name"
                End If
            ElseIf strFields.ToUpper = "DESIGNATION" Or strFields.ToUpper = "BRANCH / LOCATION" Or strFields.ToUpper = "COMPANY" Or strFields.ToUpper = "DEPARTMENT" Or strFields.ToUpper = "GRADE" Or strFields.ToUpper = "GENDER" Or strFields.ToUpper = "EMPLOYMENT TYPE" Or strFields.ToUpper = "OT APPLICABLE" Or strFields.ToUpper = "MARITAL STATUS" Or strFields.ToUpper = "BLOOD GROUP" Or strFields.ToUpper = "RELIGION" Or strFields.ToUpper = "SOCIAL STATUS" Or strFields.ToUpper = "NATIONALITY" Or strFields.ToUpper = "PHYSICAL STATUS" Or strFields.ToUpper = "AUTOSHIFT APPLICABLE" Then
                If strFields.ToUpper = "DESIGNATION" Then
                    ' Only the first character of strDatabaseType is passed to the combo. The
                    ' clause limits the rows to DESIGNATION entries of emp_common_master, ordered
                    ' by id.
                    Call dgv_EmpList.CreateCombo("designation_id", "Designation", "emp_common_master", "name", "id", G_ConString, "   where tag_type='DESIGNATION' order by id asc", 150, False, True, strDatabaseType.Substring(0, 1))
                    strFstFldNm = "designation_id"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "COMPANY" Then
                    ' Companies and branches come from their own tables and are limited to rows
                    ' with id greater than zero.
                    Call dgv_EmpList.CreateCombo("comp_id", "Company", "company_detail", "company_nm", "id", G_ConString, "  where id>0 order by id asc", 150, False, True, strDatabaseType.Substring(0, 1))
                    strFstFldNm = "comp_id"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "BRANCH / LOCATION" Then
                    Call dgv_EmpList.CreateCombo("branch_id", "Branch/Location", "branch_master", "name", "id", G_ConString, "  where id>0 order by id asc", 150, False, True, strDatabaseType.Substring(0, 1))
                    strFstFldNm = "branch_id"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "DEPARTMENT" Then
                    Call dgv_EmpList.CreateCombo("department_id", "Department", "emp_common_master", "name", "id", G_ConString, "  where tag_type='DEPARTMENT' order by id asc", 150, False, True, strDatabaseType.Substring(0, 1))
                    strFstFldNm = "department_id"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "GRADE" Then
                    Call dgv_EmpList.CreateCombo("grade_id", "Grade", "emp_common_master", "name", "id", G_ConString, " where tag_type='GRADE' order by id asc", 100, False, True, strDatabaseType.Substring(0, 1))
                    strFstFldNm = "grade_id"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "GENDER" Then
                    ' Gender, employment type, OT, autoshift, marital status and physical status
                    ' use in-memory arrays rather than a table query.
                    Call dgv_EmpList.CreateCombo("gender", "Gender", arrGender, 100, False, True)
                    strFstFldNm = "gender"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "EMPLOYMENT TYPE" Then
                    Call dgv_EmpList.CreateCombo("Employment Type", "Employment Type", arrEmploymentType, 100, False, True)
                    strFstFldNm = "Employment Type"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "OT APPLICABLE" Then
                    Call dgv_EmpList.CreateCombo("OT Applicable", "OT Applicable", arrOTApplicable, 100, False, True)
                    strFstFldNm = "OT Applicable"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "AUTOSHIFT APPLICABLE" Then
                    ' Autoshift Applicable reuses the OT choice list arrOTApplicable, with a wider
                    ' 120-pixel column.
                    Call dgv_EmpList.CreateCombo("Autoshift Applicable", "Autoshift Applicable", arrOTApplicable, 120, False, True)
                    strFstFldNm = "Autoshift Applicable"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "MARITAL STATUS" Then
                    Call dgv_EmpList.CreateCombo("Marital Status", "Marital Status", arrMaritalStatus, 100, False, True)
                    strFstFldNm = "Marital Status"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "BLOOD GROUP" Then
                    ' Blood group, religion, social status and nationality all read
                    ' emp_common_master, told apart only by tag_type. The column stores the id and
                    ' displays the name.
                    Call dgv_EmpList.CreateCombo("Blood Group", "Blood Group", "emp_common_master", "name", "id", G_ConString, "  where tag_type='BLOODGROUP' order by id asc", 100, False, True, strDatabaseType.Substring(0, 1))
                    strFstFldNm = "Blood Group"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "RELIGION" Then
                    Call dgv_EmpList.CreateCombo("Religion", "Religion", "emp_common_master", "name", "id", G_ConString, "  where tag_type='RELIGION' order by id asc", 100, False, True, strDatabaseType.Substring(0, 1))
                    strFstFldNm = "Religion"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "SOCIAL STATUS" Then
                    Call dgv_EmpList.CreateCombo("Social Status", "Social Status", "emp_common_master", "name", "id", G_ConString, "  where tag_type='SOCIALSTATUS' order by id asc", 100, False, True, strDatabaseType.Substring(0, 1))
                    strFstFldNm = "Social Status"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "NATIONALITY" Then
                    Call dgv_EmpList.CreateCombo("Nationality", "Nationality", "emp_common_master", "name", "id", G_ConString, "  where tag_type='NATIONALITY' order by id asc", 100, False, True, strDatabaseType.Substring(0, 1))
                    strFstFldNm = "Nationality"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "PHYSICAL STATUS" Then
                    Call dgv_EmpList.CreateCombo("Physical Status", "Physical Status", arrPhysicalStatus, 100, False, True)
                    strFstFldNm = "Physical Status"
                    strSecFldNm = ""
                End If
            ElseIf strFields.ToUpper = "DATE OF BIRTH" Or strFields.ToUpper = "JOINING DATE" Or strFields.ToUpper = "CONFIRM DATE" Or strFields.ToUpper = "RESIGNED DATE" Or strFields.ToUpper = "LEFT DATE" Or strFields.ToUpper = "MARRIAGE DATE" Or strFields.ToUpper = "RETIRED DATE" Then
                If strFields.ToUpper = "DATE OF BIRTH" Then
                    ' Choosing "DATE OF BIRTH" reuses the name "Birth Date" from the display
                    ' column created above, while showing "Date of Birth" as its header.
                    Call dgv_EmpList.CreateDatePicker("Birth Date", "Date of Birth", 85, False, True, "dd/MM/yyyy")
                    strFstFldNm = "Birth Date"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "JOINING DATE" Then
                    Call dgv_EmpList.CreateDatePicker("Joining Date", "Joining Date", 85, False, True, "dd/MM/yyyy")
                    strFstFldNm = "Joining Date"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "CONFIRM DATE" Then
                    Call dgv_EmpList.CreateDatePicker("Confirm Date", "Confirm Date", 85, False, True, "dd/MM/yyyy")
                    strFstFldNm = "Confirm Date"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "RESIGNED DATE" Then
                    ' Here the column is "Resign Date" and the header is "Resigned Date", so
                    ' strFstFldNm becomes "Resign Date". "Retire Date" below follows the same
                    ' pattern.
                    Call dgv_EmpList.CreateDatePicker("Resign Date", "Resigned Date", 85, False, True, "dd/MM/yyyy")
                    strFstFldNm = "Resign Date"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "LEFT DATE" Then
                    Call dgv_EmpList.CreateDatePicker("Left Date", "Left Date", 85, False, True, "dd/MM/yyyy")
                    strFstFldNm = "Left Date"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "MARRIAGE DATE" Then
                    Call dgv_EmpList.CreateDatePicker("Marriage Date", "Marriage Date", 85, False, True, "dd/MM/yyyy")
                    strFstFldNm = "Marriage Date"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "RETIRED DATE" Then
                    Call dgv_EmpList.CreateDatePicker("Retire Date", "Retired Date", 85, False, True, "dd/MM/yyyy")
                    strFstFldNm = "Retire Date"
                    strSecFldNm = ""
                End If
            ElseIf strFields.ToUpper = "EMPLOYEE CODE" Or strFields.ToUpper = "CARD NUMBER" Or strFields.ToUpper = "RESIGN REASON" Or strFields.ToUpper = "BANK ACCOUNT NO" Or strFields.ToUpper = "BANK NAME" Or strFields.ToUpper = "BANK BRANCH" Or strFields.ToUpper = "IFSC CODE" Or strFields.ToUpper = "PHONE NO" Or strFields.ToUpper = "MOBILE NO" Or strFields.ToUpper = "EXTN NO" Or strFields.ToUpper = "EMERGENCY NO" Or strFields.ToUpper = "EMAIL" Or strFields.ToUpper = "BIRTH PLACE" Then
                If strFields.ToUpper = "EMPLOYEE CODE" Then
                    Call dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 100, False, True)
                    strFstFldNm = "Employee Code"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "CARD NUMBER" Then
                    ' "CARD NUMBER" maps to the column name "Card No", matching the display
                    ' column's name, so strFstFldNm becomes "Card No".
                    Call dgv_EmpList.CreateTextBox("Card No", "Card Number", 100, False, True)
                    strFstFldNm = "Card No"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "RESIGN REASON" Then
                    Call dgv_EmpList.CreateTextBox("Resign Reason", "Resign Reason", 150, False, True)
                    strFstFldNm = "Resign Reason"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "BANK ACCOUNT NO" Then
                    Call dgv_EmpList.CreateTextBox("Bank Account No", "Bank Account No", 150, False, True)
                    strFstFldNm = "Bank Account No"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "BANK NAME" Then
                    Call dgv_EmpList.CreateTextBox("Bank Name", "Bank Name", 150, False, True)
                    strFstFldNm = "Bank Name"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "BANK BRANCH" Then
                    ' Bank Branch is stored under "Bank Branch Name". Extn No, further down, is
                    ' stored under "Extension No".
                    Call dgv_EmpList.CreateTextBox("Bank Branch Name", "Bank Branch", 150, False, True)
                    strFstFldNm = "Bank Branch Name"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "IFSC CODE" Then
                    Call dgv_EmpList.CreateTextBox("IFSC Code", "IFSC Code", 100, False, True)
                    strFstFldNm = "IFSC Code"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "PHONE NO" Then
                    Call dgv_EmpList.CreateTextBox("Phone No", "Phone No", 100, False, True)
                    strFstFldNm = "Phone No"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "MOBILE NO" Then
                    Call dgv_EmpList.CreateTextBox("Mobile No", "Mobile No", 100, False, True)
                    strFstFldNm = "Mobile No"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "EXTN NO" Then
                    Call dgv_EmpList.CreateTextBox("Extension No", "Extn No", 100, False, True)
                    strFstFldNm = "Extension No"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "EMERGENCY NO" Then
                    Call dgv_EmpList.CreateTextBox("Emergency No", "Emergency No", 100, False, True)
                    strFstFldNm = "Emergency No"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "EMAIL" Then
                    Call dgv_EmpList.CreateTextBox("Email", "Email", 150, False, True)
                    strFstFldNm = "Email"
                    strSecFldNm = ""
                ElseIf strFields.ToUpper = "BIRTH PLACE" Then
                    Call dgv_EmpList.CreateTextBox("Birth Place", "Birth Place", 100, False, True)
                    strFstFldNm = "Birth Place"
                    strSecFldNm = ""
                End If
            ElseIf strFields.ToUpper = "EMPLOYEE GROUP" Then
                If strFields.ToUpper = "EMPLOYEE GROUP" Then
                    Call dgv_EmpList.CreateTextBox("Employee Group", "Employee Group", 100, False, True)
                    strFstFldNm = "Employee Group"
                    strSecFldNm = ""
                End If
            End If

            ' Only one row can be selected at a time, and row heights cannot be dragged.
            Me.dgv_EmpList.MultiSelect = False
            Me.dgv_EmpList.AllowUserToResizeRows = False
            blnFillEmp = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True as soon as one row's "chk" value is 1 or -1. If no row is ticked, or the grid
    ''' has no rows, nothing is assigned and the Boolean default False is returned.
    ''' </summary>
    Private Function Checked_Row(ByRef grd As CustomGridView.CustomGridView.CustomGridView) As Boolean
        Try
            For intCnt As Integer = 0 To grd.RowCount - 1
                ' A DBNull cell counts as 0. The shared field intRec is overwritten on each row,
                ' so after the scan it holds the value of the last row examined.
                intRec = IIf(IsDBNull(grd.Item("chk", intCnt).Value) = True, 0, grd.Item("chk", intCnt).Value)
                If intRec <> 0 Then
                    ' Both 1 and -1 count as ticked, because VB converts a Boolean True to -1 when
                    ' it becomes a number. For example, a cell holding True yields -1 and stops
                    ' the scan.
                    If intRec = 1 Or intRec = -1 Then
                        Checked_Row = True
                        ' Leaving at the first ticked row means the rest of the grid is not read.
                        Exit Function
                    End If
                End If
            Next
        Catch ex As Exception
            ' If reading a cell throws, the message is shown and the function returns False, since
            ' the loop stops before any row counts as ticked.
            MsgBox(ex.Message)
        End Try
    End Function

#End Region

End Class
