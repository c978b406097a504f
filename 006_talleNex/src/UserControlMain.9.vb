' Part of a grid screen whose behaviour is chosen by the form tag in strFrmTag. Get_Master_Id
' turns the text of the filter dropdowns into record ids by looking them up in cached DataTables,
' and stores them in shared fields such as intMaster_Filter1_Id, intCompany_Id and int_LeaveGroup.
' DgvMain_CellEnter copies the key of the grid row the user enters into intMaster_Id, plus a name
' or date for some tags, and records the current column for searching. The context-menu handlers
' forward to the button handlers. The two functions at the end pass intMaster_Id to
' BCLCommonMaster, so they act on whichever row was last entered.
Imports BCLWorkforce

Partial Public Class UserControlMain
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Each lookup writes its own field, and the lookups run in order. An exception part way
    ''' through goes to ShowErrorMessage, and every field after that point keeps its old value. Such
    ''' an exception can come from CInt on an id that will not convert, or from a leave group with
    ''' no selected item.
    ''' </summary>
    Private Sub Get_Master_Id()
        Dim drMasterId() As DataRow
        Dim date_Leave As Date
        Try
            If ddl_Location.Text.Length > 0 Then
                ' Apostrophes are doubled to keep the quoted DataTable filter balanced. Only the
                ' first matching row is used. No match sets the id to 0, and an empty dropdown
                ' leaves the previous id untouched.
                drMasterId = Dt_Master_1.Select("name='" & ddl_Location.Text.Trim.Replace("'", "''") & "'")
                If drMasterId.Length > 0 Then
                    intMaster_Filter1_Id = CInt(drMasterId(0).Item("id"))
                Else
                    intMaster_Filter1_Id = 0
                End If
            End If

            If ddl_Department.Text.Length > 0 Then
                ' Uses the same pattern as the location lookup, here against Dt_Master_2 and the
                ' department dropdown.
                drMasterId = Dt_Master_2.Select("name='" & ddl_Department.Text.Trim.Replace("'", "''") & "'")
                If drMasterId.Length > 0 Then
                    intMaster_Filter2_Id = CInt(drMasterId(0).Item("id"))
                Else
                    intMaster_Filter2_Id = 0
                End If
            End If

            ' The company is resolved only for these tags, so any other screen leaves
            ' intCompany_Id as it was. The company table is matched on company_nm, not on name.
            If (strFrmTag.ToUpper = "EMPMST") Or (strFrmTag.ToUpper = "LEAVE_ENTRY") Or
                (strFrmTag.ToUpper = "ONDUTY_ENTRY") Or (strFrmTag.ToUpper = "ADVANCEPAYMENT") Or
                (strFrmTag.ToUpper = "LOANPAYMENT") Or (strFrmTag.ToUpper = "ADVANCESCHEDULE") Or
                (strFrmTag.ToUpper = "LOANSCHEDULE") Or (strFrmTag.ToUpper = "LEAVE_ENCASHMENT") _
                Or (strFrmTag.ToUpper = "COMPOFF_ENTRY") Or (strFrmTag.ToUpper = "COMPOFF_ENCASH") Then
                If ddl_Company.Text.Length > 0 Then
                    drMasterId = Dt_Comapny.Select("company_nm='" & ddl_Company.Text.Trim.Replace("'", "''") & "'")
                    If drMasterId.Length > 0 Then
                        intCompany_Id = CInt(drMasterId(0).Item("id"))
                    Else
                        intCompany_Id = 0
                    End If
                End If
            End If

            ' Unlike the company lookup, the employee group is resolved for every tag.
            If ddl_EmpGroup.Text.Length > 0 Then
                drMasterId = Dt_EmpGroup.Select("name='" & ddl_EmpGroup.Text.Trim.Replace("'", "''") & "'")
                If drMasterId.Length > 0 Then
                    intEmp_category_Id = CInt(drMasterId(0).Item("id"))
                Else
                    intEmp_category_Id = 0
                End If
            End If
            If strFrmTag.ToUpper = "LEAVE_ENTRY" Or strFrmTag.ToUpper = "LEAVE_ENCASHMENT" _
                Or strFrmTag.ToUpper = "COMPOFF_ENTRY" Or strFrmTag.ToUpper = "COMPOFF_ENCASH" Then
                ' The selected leave-group item carries its start date in Col2. With no selected
                ' item this line throws, and the catch reports the error.
                date_Leave = CDate(Me.ddl_LeaveGroup.SelectedItem.Col2)
                ' The match needs both the group name and the start month, because one group name
                ' can have rows for several start months. The date is written as yyyy-MM-dd so the
                ' filter does not depend on regional settings. For example, a start date on the
                ' 1st of April is rendered with -04-01 at the end and compared against
                ' start_month.
                drMasterId = Dt_LeaveGroup.Select("group_name='" & ddl_LeaveGroup.Text.Trim.Replace("'", "''") & "'" &
                                             " and start_month='" & date_Leave.ToString("yyyy-MM-dd") & "' ")
                If drMasterId.Length > 0 Then
                    int_LeaveGroup = CInt(drMasterId(0).Item("id"))
                    ' date_Applicable is taken from the matched row, so it agrees with
                    ' int_LeaveGroup.
                    date_Applicable = CDate(drMasterId(0).Item("start_month"))
                Else
                    int_LeaveGroup = 0
                    ' When no row matches, the fields are reset to 0 and 1 January 1900. Day and
                    ' month are both 1 in that string, so it parses to the same date whatever the
                    ' culture's order.
                    date_Applicable = CDate("01/01/1900")
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' While blnLoad is set, this handler does nothing, so cell entries raised during that time
    ''' leave the selection fields unchanged.
    ''' </summary>
    Private Sub DgvMain_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMain.CellEnter
        Try
            If blnLoad Then
                Exit Sub
            End If

            ' The row comes from CurrentCell here, while the tag branches below read e.RowIndex.
            intRowSelected = Me.DgvMain.CurrentCell.RowIndex.ToString

            ' Each tag reads its key from its own column. Most tags use "id", and others use
            ' employee_id, userid, emp_userid, template_id or a prefixed id. A tag with no branch
            ' leaves intMaster_Id unchanged but still updates the search column below. A DBNull or
            ' non-numeric key makes CInt throw, and the catch reports it.
            If strFrmTag.ToUpper = "EMPMST" Then
                intMaster_Id = CInt(Me.DgvMain.Item("employee_id", e.RowIndex).Value)
                strEmpName = CStr(Me.DgvMain.Item("Employee Name", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "DEVICE" Then
                intMaster_Id = CInt(Me.DgvMain.Item("Dev_id", e.RowIndex).Value)
                strDevCode = CStr(Me.DgvMain.Item("Dev_code", e.RowIndex).Value.ToString)
            ElseIf strFrmTag.ToUpper = "DEPARTMENT" _
                Or strFrmTag.ToUpper = "DESIGNATION" _
                Or strFrmTag.ToUpper = "GRADE" _
                Or strFrmTag.ToUpper = "QUALIFICATION" _
                Or strFrmTag.ToUpper = "BLOODGROUP" _
                Or strFrmTag.ToUpper = "RELIGION" _
                Or strFrmTag.ToUpper = "NATIONALITY" _
                Or strFrmTag.ToUpper = "SOCIALSTATUS" _
                Or strFrmTag.ToUpper = "SHIFTGROUP" _
                Or strFrmTag.ToUpper = "LEAVETYPE" _
                Or strFrmTag.ToUpper = "LEAVE_APPROVAL" _
                Or strFrmTag.ToUpper = "ROLE" _
                Or strFrmTag.ToUpper = "USERACCESS" _
                Or strFrmTag.ToUpper = "REPORTGROUPMASTER" _
                Or strFrmTag.ToUpper = "LOANTYPE" _
                Or strFrmTag.ToUpper = "RELATIONSHIP" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "BRANCH" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "COUNTRY" Or strFrmTag.ToUpper = "STATE" Or strFrmTag.ToUpper = "CITY" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "SHIFTMASTER" Or strFrmTag.ToUpper = "ROSTERMASTER" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "LEAVEGROUP" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
                ' LEAVEGROUP and CATEGORY also capture a date, from start_month and
                ' applicable_date respectively. This is the same date_Applicable field that
                ' Get_Master_Id sets for the leave screens.
                date_Applicable = CDate(Me.DgvMain.Item("start_month", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "HOLIDAYMST" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "HOLIDAYGROUP" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "CATEGORY" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
                date_Applicable = CDate(Me.DgvMain.Item("applicable_date", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "COMPMST" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "USER" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "LEAVE_ENTRY" Or strFrmTag.ToUpper = "ONDUTY_ENTRY" Or strFrmTag.ToUpper = "EMP_REIMBURSE" _
                Or strFrmTag.ToUpper = "LEAVE_ENCASHMENT" Or strFrmTag.ToUpper = "COMPOFF_ENTRY" Or strFrmTag.ToUpper = "COMPOFF_ENCASH" Then
                intMaster_Id = CInt(Me.DgvMain.Item("employee_id", e.RowIndex).Value)
                strEmpName = CStr(Me.DgvMain.Item("Employee Name", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "SCHEDULER" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
                ' For SCHEDULER, strEmpName holds the row's Type value, not an employee name.
                strEmpName = CStr(Me.DgvMain.Item("Type", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "USERPERMISSION" Then
                intMaster_Id = CInt(Me.DgvMain.Item("userid", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "TEMPLATE_MST" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "REPORTGROUPCONFIG" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "EMAILCONFIQ" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "REPORTGROUPEMP" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "REPORTCONFIGTRA" Then
                ' This tag is keyed by report_groupid, so every row of the same report group
                ' yields the same intMaster_Id.
                intMaster_Id = CInt(Me.DgvMain.Item("report_groupid", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "APPROVER" Then
                ' APPROVER takes the key from emp_userid rather than id.
                intMaster_Id = CInt(Me.DgvMain.Item("emp_userid", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "TEMPLATE" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "SMSCONFIQ" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "SMSAPI" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "REPORTTEMPLATE" Then
                intMaster_Id = CInt(Me.DgvMain.Item("template_id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "BANKMST" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "SLABMST" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "PAYGRPMST" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "E" Or strFrmTag.ToUpper = "D" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "OTMST" Then
                ' The OT, ESIC, PF and BONUS screens each key on their own prefixed id column.
                intMaster_Id = CInt(Me.DgvMain.Item("ot_id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "ESIC" Then
                intMaster_Id = CInt(Me.DgvMain.Item("esic_id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "PF" Then
                intMaster_Id = CInt(Me.DgvMain.Item("pf_id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "BONUS" Then
                intMaster_Id = CInt(Me.DgvMain.Item("bon_id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "ARREARS" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "GRATMST" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "PTMST" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "REIMBURSE" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "REIMBURSE_GRP" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "ADVANCEPAYMENT" Or strFrmTag.ToUpper = "LOANPAYMENT" Or
                strFrmTag.ToUpper = "ADVANCESCHEDULE" Or strFrmTag.ToUpper = "LOANSCHEDULE" Then
                strEmpName = CStr(Me.DgvMain.Item("Employee Name", e.RowIndex).Value)
                ' The four advance and loan tags read the same two columns as EMPMST. Only the
                ' order of the assignments differs.
                intMaster_Id = CInt(Me.DgvMain.Item("employee_id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "FIN_YEAR" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
            ElseIf strFrmTag.ToUpper = "CALC_MONTH" Then
                intMaster_Id = CInt(Me.DgvMain.Item("id", e.RowIndex).Value)
            End If
            ' The search field and label follow the column entered, for every tag, including tags
            ' without a branch above.
            strFieldNm = DgvMain.Columns.Item(e.ColumnIndex).Name
            lbl_Search.Text = "Search On " & DgvMain.Columns.Item(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub NewAltNToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewAltNToolStripMenuItem.Click
        Try
            ' The menu item passes its own sender and event args to the button handler, so both
            ' routes run the same code.
            Call btn_New_Click(sender, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ModifyAltMToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModifyAltMToolStripMenuItem.Click
        Try
            ' Modify from the menu runs the Modify button's handler unchanged.
            Call btn_Modify_Click(sender, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ViewAltVToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViewAltVToolStripMenuItem.Click
        Try
            ' View from the menu runs the View button's handler unchanged.
            Call btn_View_Click(sender, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub DeleteAltDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteAltDToolStripMenuItem.Click
        Try
            ' For EMPMST, Delete from the context menu is refused and the user is told to use the
            ' Delete button instead. Every other tag runs the Delete button's handler.
            If Not strFrmTag.ToUpper = "EMPMST" Then
                Call btn_Delete_Click(sender, e)
            Else
                MessageBox.Show("Sorry... You can't delete employeee here click on above Delete button", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Checks whether a master name already exists for the tag, identifying the record only by
    ''' intMaster_Id. The name argument is empty, the numeric argument is 0 and the date is
    ''' Date.MinValue. The database type is fixed as "SQL" here, while Validate_Deletion passes
    ''' strDbtype. The BCLCommonMaster instance is disposed when the Using block ends.
    ''' </summary>
    Function IsAlreadyExistName(ByVal strTag As String) As Boolean
        Using objBCLCommonMaster As New BCLCommonMaster(G_ConString, strTag, "SQL", 1)
            Return objBCLCommonMaster.IsAlreadyMasterName("", Me.intMaster_Id.ToString, 0, "SQL", Date.MinValue)
        End Using
    End Function


    ''' <summary>
    ''' Returns BCLCommonMaster's deletion-check text for intMaster_Id. strCode defaults to "0", and
    ''' an omitted dateApp is Date.MinValue, the default value for Date. If the call throws, the
    ''' message is shown and the function ends without a Return, so the caller receives Nothing.
    ''' </summary>
    Function Validate_Deletion(ByVal strTag As String, Optional ByVal strCode As String = "0", Optional ByVal dateApp As Date = Nothing) As String
        Using objBCLCommonMaster As New BCLCommonMaster(G_ConString, strTag, strDbtype, 1)
            Try
                Return objBCLCommonMaster.Validate_Deletion(Me.intMaster_Id, strDbtype, strCode, dateApp)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function

End Class
