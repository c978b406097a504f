Imports System.Text
Partial Public Class frm_EsicReportCaller
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the employee view's RowFilter from every selection grid, the branch box and the two
    ''' date pickers, then refreshes the count label and the grid. An empty selection in any grid
    ''' does not mean "all"; it matches only id 0.
    ''' </summary>
    Private Sub Filter_EmployeeList()
        Dim strSelectBranch As String
        Dim strSelect_SalEmp As String
        Dim strDate, strDateCHK As String
        Dim strDate1 As Date
        Dim drBranch As DataRow()

        Try
            ' With no employees loaded, this returns before touching the filter, so the previous
            ' filter and count label stay as they were.
            If Dt_EmpList.Rows.Count = 0 Then
                Exit Sub
            End If
            ' The builders are recreated on every call so ids from an earlier run never carry into
            ' this filter.
            strDeptID = New StringBuilder                                 ''Variable declared to hold Department filter
            strDesigId = New StringBuilder                                ''Variable declared to hold Designation filter
            strGradId = New StringBuilder                                 ''Variable declared to hold Grade filter
            strShiftGrpID = New StringBuilder                             ''Variable declared to hold ShiftGroup filter
            strShiftID = New StringBuilder                                ''Variable declared to hold Shift filter
            strCompID = New StringBuilder                                 ''Variable declared to hold Company filter
            strEmpGroupID = New StringBuilder
            strEmpGrpID = New StringBuilder
            strPayGrpID = New StringBuilder

            For intRow = 0 To dgv_Company.Rows.Count - 1                  ''To check the checked company 
                ' A null check cell counts as unchecked, and only a value of exactly 1 selects the
                ' row.
                intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value) = True, 0, dgv_Company.Item("chk", intRow).Value)
                If intRec <> 0 AndAlso dgv_Company.Item("chk", intRow).Value = 1 Then
                    ' Every id gets a trailing comma, which Mid strips when the IN list is built.
                    strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")  ''Appended company id to the filter variable
                End If
            Next

            ' Single quotes are doubled so a branch name containing an apostrophe stays a valid
            ' Select expression.
            drBranch = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'") '' selecting records from the branch table based on the branch name
            If drBranch.Length > 0 Then
                intBranchID = drBranch(0).Item("id")                      ''if records are matching then branch id is collected from the datarow 
            Else
                ' A branch name that matches no row gives 0, and the branch_id condition is then
                ' left out entirely, so every branch passes.
                intBranchID = "0"                                         ''if records are not matching then the value of branch id is assigned to zero
            End If

            For intRow = 0 To dgv_Department.Rows.Count - 1               ''To check the checked department
                intRec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value) = True, 0, dgv_Department.Item("chk", intRow).Value)
                If intRec <> 0 AndAlso dgv_Department.Item("chk", intRow).Value = 1 Then
                    strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",") ''Appended department id to the filter variable
                End If
            Next

            For intRow = 0 To dgv_Designation.Rows.Count - 1             ''To check the checked designation
                intRec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value) = True, 0, dgv_Designation.Item("chk", intRow).Value)
                If intRec <> 0 AndAlso dgv_Designation.Item("chk", intRow).Value = 1 Then
                    strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",") ''Appended Designation id to the filter variable
                End If
            Next

            For intRow = 0 To dgv_Grade.Rows.Count - 1                   ''To check the checked grade
                intRec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value) = True, 0, dgv_Grade.Item("chk", intRow).Value)
                If intRec <> 0 AndAlso dgv_Grade.Item("chk", intRow).Value = 1 Then
                    strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",") ''Appended grade id to the filter variable
                End If
            Next

            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1                  ''To check the checked shift group
                intRec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value) = True, 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intRec <> 0 AndAlso dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                    strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",") ''Appended shift group id to the filter variable
                End If
            Next

            For intRow = 0 To dgv_Shift.Rows.Count - 1                  ''To check the checked shift
                intRec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value) = True, 0, dgv_Shift.Item("chk", intRow).Value)
                If intRec <> 0 AndAlso dgv_Shift.Item("chk", intRow).Value = 1 Then
                    strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",") ''Appended shift id to the filter variable
                End If
            Next

            ' This takes every row of Dt_EmpGroup, whether or not it is checked in dgv_EmpGrp.
            For intRow = 0 To Dt_EmpGroup.Rows.Count - 1                  ''To collect every Emp Group
                strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow).Item("id").ToString & ",") ''Appended emp group id to the filter variable
            Next

            For intRow = 0 To dgv_EmpGrp.Rows.Count - 1                  ''To check the checked Emp Group
                intRec = IIf(IsDBNull(dgv_EmpGrp.Item("chk", intRow).Value) = True, 0, dgv_EmpGrp.Item("chk", intRow).Value)
                If intRec <> 0 AndAlso dgv_EmpGrp.Item("chk", intRow).Value = 1 Then
                    strEmpGrpID.Append(dgv_EmpGrp.Item("id", intRow).Value & ",") ''Appended emp group id to the filter variable
                End If
            Next

            For intRow = 0 To dgv_PayGrp.Rows.Count - 1                  ''To check the checked Pay Group
                intRec = IIf(IsDBNull(dgv_PayGrp.Item("chk", intRow).Value) = True, 0, dgv_PayGrp.Item("chk", intRow).Value)
                If intRec <> 0 AndAlso dgv_PayGrp.Item("chk", intRow).Value = 1 Then
                    strPayGrpID.Append(dgv_PayGrp.Item("id", intRow).Value & ",") ''Appended pay group id to the filter variable
                End If
            Next

            ' The "0," placeholder keeps the builder non-empty, so the Length - 1 passed to Mid is
            ' at least 1 and the IN list is never empty. The list then matches only rows whose id
            ' is 0.
            If strDeptID.Length = 0 Then                                 '' In case if no records are filtered
                strDeptID.Append(0 & ",")
            End If

            If strCompID.Length = 0 Then                                 '' In case if no records are filtered
                strCompID.Append(0 & ",")
            End If

            If strDesigId.Length = 0 Then                                '' Incase if no designations are filtered
                strDesigId.Append(0 & ",")
            End If

            If strGradId.Length = 0 Then                                 '' In case if no grades are filtered
                strGradId.Append(0 & ",")
            End If

            If strShiftGrpID.Length = 0 Then                                 '' In case if no shift groups are filtered
                strShiftGrpID.Append(0 & ",")
            End If

            If strShiftID.Length = 0 Then                                 '' In case if no shifts are filtered
                strShiftID.Append(0 & ",")
            End If

            If strEmpGroupID.Length = 0 Then                                 '' In case if no Emp Group are filtered
                strEmpGroupID.Append(0 & ",")
            End If

            If strEmpGrpID.Length = 0 Then                                 '' In case if no Emp Group are filtered
                strEmpGrpID.Append(0 & ",")
            End If

            If strPayGrpID.Length = 0 Then                                 '' In case if no Pay Group are filtered
                strPayGrpID.Append(0 & ",")
            End If
            ' Only the form of the 1900 date literal changes per database type. A 1900 left_date
            ' or EsicValidity is treated as "not set", so the row is kept; otherwise the date must
            ' fall on or after the From date.
            Select Case strDbType.ToUpper
                Case "SQL"
                    strDate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                    strDateCHK = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(EsicValidity= '01-01-1900 00:00:00' or EsicValidity >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ACCESS"
                    strDate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value) ''String variable created for emp left date filter
                    ' Access's employee list has no EsicValidity column, so it adds no condition.
                    strDateCHK = "True"
                Case "ORACLE"
                    strDate = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                    strDateCHK = String.Format(System.Globalization.CultureInfo.InvariantCulture, "(EsicValidity= '01-01-1900 00:00:00' or EsicValidity >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select
            ' This starts from the first day of the Till month, for example 17 March gives 1
            ' March. Custom_Date then derives the join-date cutoff from it.
            strDate1 = New Date(dtp_Till.Value.Year, dtp_Till.Value.Month, 1)
            dt_Endval = Custom_Date(strDate1, "M", "F")

            ' Only employees who joined on or before the cutoff are listed.
            strSelect_SalEmp = String.Format(System.Globalization.CultureInfo.InvariantCulture, "join_date <= #{0:MM/dd/yyyy}#", dt_Endval)

            ' A branch id above 0 adds the branch_id condition; otherwise only company and the
            ' other lists restrict.
            If intBranchID > 0 Then
                ' Example: strCompID "3,7," becomes "comp_id in (3,7)". Mid's length is Length -
                ' 1, which drops the trailing comma.
                strSelectBranch = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ")" &
                " and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ")" &
                " and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") " &
                " and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ") " &
                " and " & strDate.Trim & " and " & strSelect_SalEmp.Trim & " and " & strDateCHK.Trim & " "

            Else
                strSelectBranch = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") " &
                    " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ")" &
                    " and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")" &
                    " and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and category_id in (" & Mid(strEmpGrpID.ToString, 1, strEmpGrpID.Length - 1) & ") and paygroup_id in (" & Mid(strPayGrpID.ToString, 1, strPayGrpID.Length - 1) & ") " &
                    " and " & strDate.Trim & " and " & strSelect_SalEmp.Trim & " and " & strDateCHK.Trim & " "

            End If
            ' The filter is applied to the DefaultView, so Dt_EmpList keeps all its rows for the
            ' next call.
            Dt_EmpList.DefaultView.RowFilter = strSelectBranch '' Filter applied in the employee datatable
            ' This count reflects the new filter before any search text is applied.
            lblNoOfEmp.Text = "No of Employees :  " & Dt_EmpList.DefaultView.Count.ToString
            ' Refresh repaints the label at once instead of waiting for the next paint cycle.
            lblNoOfEmp.Refresh()
            dgv_EmpList.DataSource = Dt_EmpList.DefaultView
            ' When search text is present, its handler runs again against the newly filtered view.
            If txt_Search.Text.Trim.Length > 0 Then
                txt_Search_TextChanged(txt_Search, New System.EventArgs)
            End If

        Catch ex As Exception
            ' An exception anywhere before the RowFilter assignment leaves the previous filter in
            ' place.
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
