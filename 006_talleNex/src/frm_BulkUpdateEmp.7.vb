' Builds the list of employee fields that a user can choose from for one detail group, by
' appending rows to the "fields" table of Ds_FieldsInfo. Each row pairs a label in Disp_Name with
' the database column name or names in Fields_Name. The group name passed in selects which block
' of rows is added, and any other group name adds nothing. The method only appends and never
' clears the table, so the caller decides whether earlier rows are removed before the next group
' is loaded. Any exception is shown in a message box instead of being passed to the caller.
Partial Public Class frm_BulkUpdateEmp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Ds_FieldsInfo dataset must already hold a table named "fields" with Disp_Name and
    ''' Fields_Name columns before this is called. If the table is missing, the Tables lookup
    ''' returns Nothing and the first NewRow call throws, which the Catch below reports. Rows are
    ''' appended, so calling this twice with "BANK DETAILS" leaves eight bank rows (two of each)
    ''' unless the table is cleared in between.
    ''' </summary>
    Private Sub Fill_FieldsValue(ByVal strGroupField As String)
        Try
            ' The group name must match one of the six labels tested in this chain exactly. A name
            ' matching none of them, including an empty string, falls through every branch and
            ' leaves the table unchanged with no message.
            If strGroupField = "PRIMARY DETAILS" Then
                Dim Row As DataRow
                Dim Row_Loc As DataRow
                Dim Row_Desg As DataRow
                Dim Row_Dept As DataRow
                Dim Row_Grade As DataRow

                '_____Comapny______'

                Row = Ds_FieldsInfo.Tables("fields").NewRow
                ' Disp_Name holds the text for the user to read, and Fields_Name holds the column
                ' name that this label stands for. Keeping the two apart lets the label change
                ' without touching the column it maps to.
                Row("Disp_Name") = "Company"
                Row("Fields_Name") = "comp_id"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row)

                '_____Branch___'

                Row_Loc = Ds_FieldsInfo.Tables("fields").NewRow
                ' Rows keep the order in which they are added, so the position of each field in
                ' the table follows the order of these blocks. In this group that gives 11 rows,
                ' starting with Company at index 0, Branch / Location at 1 and Employee Code at 2.
                Row_Loc("Disp_Name") = "Branch / Location"
                Row_Loc("Fields_Name") = "branch_id"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_Loc)

                '_____Employee Code______'

                Dim Row_Code As DataRow
                Row_Code = Ds_FieldsInfo.Tables("fields").NewRow
                Row_Code("Disp_Name") = "Employee Code"
                Row_Code("Fields_Name") = "employee_code"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_Code)

                '____Employee Name_____'

                Dim Row_Name As DataRow
                Row_Name = Ds_FieldsInfo.Tables("fields").NewRow
                Row_Name("Disp_Name") = "Employee Name"
                ' The caret joins two column names into one Fields_Name value, so one label covers
                ' both the first and the last name. Any code that reads Fields_Name has to split
                ' on "^" here instead of treating the whole value as a single column.
                Row_Name("Fields_Name") = "employee_fname^employee_lname"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_Name)

                '_____Designation__'

                Row_Desg = Ds_FieldsInfo.Tables("fields").NewRow
                Row_Desg("Disp_Name") = "Designation"
                Row_Desg("Fields_Name") = "designation_id"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_Desg)

                '_____Department___'

                Row_Dept = Ds_FieldsInfo.Tables("fields").NewRow
                Row_Dept("Disp_Name") = "Department"
                Row_Dept("Fields_Name") = "department_id"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_Dept)

                '_____Grade__'

                Row_Grade = Ds_FieldsInfo.Tables("fields").NewRow
                Row_Grade("Disp_Name") = "Grade"
                Row_Grade("Fields_Name") = "grade_id"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_Grade)

                '_____Gender____'

                Dim Row_Gender As DataRow
                Row_Gender = Ds_FieldsInfo.Tables("fields").NewRow
                Row_Gender("Disp_Name") = "Gender"
                Row_Gender("Fields_Name") = "gender"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_Gender)

                '____Employment Type_____'

                Dim Row_Emp_Type As DataRow
                Row_Emp_Type = Ds_FieldsInfo.Tables("fields").NewRow
                Row_Emp_Type("Disp_Name") = "Employment Type"
                Row_Emp_Type("Fields_Name") = "employment_type"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_Emp_Type)

                '_____OT Applicable______'

                Dim Row_Ot As DataRow
                Row_Ot = Ds_FieldsInfo.Tables("fields").NewRow
                Row_Ot("Disp_Name") = "OT Applicable"
                ' The label reads as a yes or no choice, but the mapped column is ot_grp_id, so
                ' the value stored for this field is whatever that column holds, not a plain flag.
                Row_Ot("Fields_Name") = "ot_grp_id"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_Ot)

                '_____AutoShift Applicable______'

                Dim Row_AUTO_SHIFT As DataRow
                Row_AUTO_SHIFT = Ds_FieldsInfo.Tables("fields").NewRow
                Row_AUTO_SHIFT("Disp_Name") = "AutoShift Applicable"
                Row_AUTO_SHIFT("Fields_Name") = "autoshift_alwd"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_AUTO_SHIFT)

            ElseIf strGroupField = "DATE DETAILS" Then
                '_____Date Of Birth___'

                Dim Row_BirthDate As DataRow
                ' This group adds 8 rows, beginning with Date Of Birth at index 0 when the table
                ' starts empty. The last row, Resign Reason, is not a date but is added here, so
                ' it appears only when "DATE DETAILS" is the chosen group.
                Row_BirthDate = Ds_FieldsInfo.Tables("fields").NewRow
                Row_BirthDate("Disp_Name") = "Date Of Birth"
                Row_BirthDate("Fields_Name") = "birth_date"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_BirthDate)

                '_____Joining Date_____'

                Dim Row_JoinDate As DataRow
                Row_JoinDate = Ds_FieldsInfo.Tables("fields").NewRow
                Row_JoinDate("Disp_Name") = "Joining Date"
                Row_JoinDate("Fields_Name") = "join_date"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_JoinDate)

                '_____Confirm Date_____'

                Dim Row_ConfirmDate As DataRow
                Row_ConfirmDate = Ds_FieldsInfo.Tables("fields").NewRow
                Row_ConfirmDate("Disp_Name") = "Confirm Date"
                Row_ConfirmDate("Fields_Name") = "confirm_date"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_ConfirmDate)

                '_____Resigned Date________'

                Dim Row_ResignedDate As DataRow
                Row_ResignedDate = Ds_FieldsInfo.Tables("fields").NewRow
                Row_ResignedDate("Disp_Name") = "Resigned Date"
                Row_ResignedDate("Fields_Name") = "resig_date"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_ResignedDate)

                '_____Left Date____'

                Dim Row_LeftDate As DataRow
                Row_LeftDate = Ds_FieldsInfo.Tables("fields").NewRow
                Row_LeftDate("Disp_Name") = "Left Date"
                Row_LeftDate("Fields_Name") = "left_date"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_LeftDate)


                '_____Marriage Date___'

                Dim Row_MarrDate As DataRow
                Row_MarrDate = Ds_FieldsInfo.Tables("fields").NewRow
                Row_MarrDate("Disp_Name") = "Marriage Date"
                ' The column name is stored exactly as typed here, including its capitals, so a
                ' lookup that compares names by exact case must use "Marriage_Date" and not a
                ' lower case form.
                Row_MarrDate("Fields_Name") = "Marriage_Date"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_MarrDate)

                '_____Retired Date____'

                Dim Row_RetiredDate As DataRow
                Row_RetiredDate = Ds_FieldsInfo.Tables("fields").NewRow
                Row_RetiredDate("Disp_Name") = "Retired Date"
                Row_RetiredDate("Fields_Name") = "retire_date"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_RetiredDate)

                '______Resign Reason______'

                Dim Row_RsgnnReason As DataRow
                Row_RsgnnReason = Ds_FieldsInfo.Tables("fields").NewRow
                Row_RsgnnReason("Disp_Name") = "Resign Reason"
                ' Resign Reason maps to reason_resign, ending the date group's rows. With an empty
                ' table the row count after this branch is 8.
                Row_RsgnnReason("Fields_Name") = "reason_resign"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_RsgnnReason)

            ElseIf strGroupField = "BANK DETAILS" Then

                '___Bank_Acc_No_________'

                Dim Row_AccNo As DataRow
                ' This group adds 4 rows, in the order Bank Account No, Bank Name, Bank Branch and
                ' IFSC Code, each mapped to a single column.
                Row_AccNo = Ds_FieldsInfo.Tables("fields").NewRow
                Row_AccNo("Disp_Name") = "Bank Account No"
                Row_AccNo("Fields_Name") = "bank_account"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_AccNo)

                '___Bank_Name_________'

                Dim Row_BankNm As DataRow
                Row_BankNm = Ds_FieldsInfo.Tables("fields").NewRow
                Row_BankNm("Disp_Name") = "Bank Name"
                Row_BankNm("Fields_Name") = "bank_name"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_BankNm)

                '___Bank_Branch_________'

                Dim Row_BankBranch As DataRow
                Row_BankBranch = Ds_FieldsInfo.Tables("fields").NewRow
                Row_BankBranch("Disp_Name") = "Bank Branch"
                Row_BankBranch("Fields_Name") = "bank_branch_name"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_BankBranch)

                '___IFSC_CODE_________'

                Dim Row_IFSC As DataRow
                Row_IFSC = Ds_FieldsInfo.Tables("fields").NewRow
                Row_IFSC("Disp_Name") = "IFSC Code"
                Row_IFSC("Fields_Name") = "code_ifsc"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_IFSC)

            ElseIf strGroupField = "FAMILY DETAILS" Then

                '____Father Name______'

                Dim Row_FatherName As DataRow
                ' This group adds 4 rows. Three of them (father, mother and spouse names) join a
                ' first and last name column with a caret, and only Marital Status maps to a
                ' single column.
                Row_FatherName = Ds_FieldsInfo.Tables("fields").NewRow
                Row_FatherName("Disp_Name") = "Father Name"
                Row_FatherName("Fields_Name") = "father_fname^father_lname"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_FatherName)

                '____Mother Name______'

                Dim Row_MotherName As DataRow
                Row_MotherName = Ds_FieldsInfo.Tables("fields").NewRow
                Row_MotherName("Disp_Name") = "Mother Name"
                Row_MotherName("Fields_Name") = "mother_fname^mother_lname"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_MotherName)

                '____Marital Status______'

                Dim Row_MarriageStatus As DataRow
                Row_MarriageStatus = Ds_FieldsInfo.Tables("fields").NewRow
                Row_MarriageStatus("Disp_Name") = "Marital Status"
                Row_MarriageStatus("Fields_Name") = "marital_status"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_MarriageStatus)

                '____Spouse Fname______'

                Dim Row_SpouseFname As DataRow
                Row_SpouseFname = Ds_FieldsInfo.Tables("fields").NewRow
                Row_SpouseFname("Disp_Name") = "Spouse Name"
                Row_SpouseFname("Fields_Name") = "spouse_fname^spouse_lname"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_SpouseFname)

            ElseIf strGroupField = "CONTACT DETAILS" Then
                '_____Phone No ______'

                Dim Row_PhoneNo As DataRow
                ' This group adds 5 rows, each mapped to one column. The variable for the fourth
                ' row is named for a first name, but the row it adds maps the "Emergency No" label
                ' to the Emergency_No column.
                Row_PhoneNo = Ds_FieldsInfo.Tables("fields").NewRow
                Row_PhoneNo("Disp_Name") = "Phone No"
                Row_PhoneNo("Fields_Name") = "res_phone_no"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_PhoneNo)

                '_____Mobile No____'

                Dim Row_MobileNo As DataRow
                Row_MobileNo = Ds_FieldsInfo.Tables("fields").NewRow
                Row_MobileNo("Disp_Name") = "Mobile No"
                Row_MobileNo("Fields_Name") = "res_mobile_no"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_MobileNo)

                '_____Extension No ______'

                Dim Row_ExtNo As DataRow
                Row_ExtNo = Ds_FieldsInfo.Tables("fields").NewRow
                Row_ExtNo("Disp_Name") = "Extn No"
                Row_ExtNo("Fields_Name") = "extension_no"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_ExtNo)

                '_____Emergency No_______'

                Dim Row_EmergencyFName As DataRow
                Row_EmergencyFName = Ds_FieldsInfo.Tables("fields").NewRow
                Row_EmergencyFName("Disp_Name") = "Emergency No"
                Row_EmergencyFName("Fields_Name") = "Emergency_No"
                ' Like Marriage_Date, this column name keeps its capitals as written, unlike the
                ' lower case names of the other contact fields.
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_EmergencyFName)

                '_____Email______'

                Dim Row_Email As DataRow
                Row_Email = Ds_FieldsInfo.Tables("fields").NewRow
                Row_Email("Disp_Name") = "Email"
                Row_Email("Fields_Name") = "email"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_Email)

            ElseIf strGroupField = "OTHER DETAILS" Then

                '_____Blood Group______'

                Dim Row_bloodgroup As DataRow
                ' This group adds 6 rows, each mapped to one column. Social_Status and birth_Place
                ' keep the mixed casing written here.
                Row_bloodgroup = Ds_FieldsInfo.Tables("fields").NewRow
                Row_bloodgroup("Disp_Name") = "Blood Group"
                Row_bloodgroup("Fields_Name") = "bloodgroup"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_bloodgroup)

                '_____Religion______'

                Dim Row_religion As DataRow
                Row_religion = Ds_FieldsInfo.Tables("fields").NewRow
                Row_religion("Disp_Name") = "Religion"
                Row_religion("Fields_Name") = "religion"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_religion)

                '_____Social_Status_______'

                Dim Row_social As DataRow
                Row_social = Ds_FieldsInfo.Tables("fields").NewRow
                Row_social("Disp_Name") = "Social Status"
                Row_social("Fields_Name") = "Social_Status"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_social)


                '_____Nationality______'

                Dim Row_Nationality As DataRow
                Row_Nationality = Ds_FieldsInfo.Tables("fields").NewRow
                Row_Nationality("Disp_Name") = "Nationality"
                Row_Nationality("Fields_Name") = "nationality"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_Nationality)

                '_____Birth_Place_______'

                Dim Row_BirthPlace As DataRow
                Row_BirthPlace = Ds_FieldsInfo.Tables("fields").NewRow
                Row_BirthPlace("Disp_Name") = "Birth Place"
                Row_BirthPlace("Fields_Name") = "birth_Place"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_BirthPlace)

                '_____Physical Status______'

                Dim Row_PhysicalStatus As DataRow
                Row_PhysicalStatus = Ds_FieldsInfo.Tables("fields").NewRow
                Row_PhysicalStatus("Disp_Name") = "Physical Status"
                Row_PhysicalStatus("Fields_Name") = "physical_status"
                Ds_FieldsInfo.Tables("fields").Rows.Add(Row_PhysicalStatus)
            End If
        Catch ex As Exception
            ' Only the message text is shown, and execution goes on after the box closes. Rows
            ' added before the failing line stay in the table, so an error partway through a group
            ' leaves that group only partly filled.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
