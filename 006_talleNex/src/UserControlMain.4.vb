' Filters the master grid and picks out the record being edited, for a generic master screen whose
' behaviour is chosen by the upper-cased form tag. Filter_MasterGrid builds DataView row filters
' from the company, location, department, group, status, show and leave-group drop-downs. For
' every tag except DEVICE and USER it then copies the visible Master_info rows into Dt_Record.
' Filter_Record narrows Dt_Record to a single key taken from intMaster_Id after Get_Master_Id
' runs, and stores the result in Dt_Filter_Record. Fill_SelectedEmployee instead loads
' Dt_Filter_Record for one employee straight from the database.
Imports BCLWorkforce.BCLCommonMaster
Partial Public Class UserControlMain
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Holds the selected record's rows. Filter_Record sets it from the filtered Dt_Record, and
    ''' Fill_SelectedEmployee sets it from the database; when neither succeeds it keeps its earlier
    ''' contents.
    ''' </summary>
    Dim Dt_Filter_Record As New DataTable
    ''' <summary>
    ''' Detached snapshot of the filtered Master_info view, taken by Filter_MasterGrid.
    ''' Filter_Record narrows it by id, so it only reflects the current drop-down filters if
    ''' Filter_MasterGrid ran first.
    ''' </summary>
    Dim Dt_Record As New DataTable
    Dim Dt_Master_1 As New DataTable
    Dim Dt_Master_2 As New DataTable
    Dim Dt_Comapny As New DataTable
    Dim Dt_EmpGroup As New DataTable
    ''' <summary>
    ''' Its DefaultView.RowFilter receives both the employee filter built in Filter_MasterGrid and
    ''' the holiday-year filter for HOLIDAYMST.
    ''' </summary>
    Dim Dt_FilterEmployee As New DataTable
    Dim Dt_Designation As New DataTable
    Dim Dt_LeaveGroup As New DataTable


    Dim Dt_Master_1A As New DataTable
    Dim Dt_Master_2A As New DataTable
    Dim Dt_ComapnyA As New DataTable
    Dim Dt_EmpGroupA As New DataTable
    Dim Dt_FilterEmployeeA As New DataTable
    Dim Dt_DesignationA As New DataTable

    Dim Dt_HolidayYear As New DataTable
    Dim dt_AllowedMaster As New DataTable
    Dim DtPayrollYear As New DataTable

    ''' <summary>
    ''' Turns the drop-down selections into a DataView RowFilter for the current tag, then refreshes
    ''' Dt_Record and the record-count label.
    ''' </summary>
    Private Sub Filter_MasterGrid()
        Dim strBranch, strComp, strDepartment, strCategory, strLeftdate As String
        Dim datedefault As String
        Dim strFilterEmployeeList As String
        Try
            ' Returns at once while blnLoad is set, so the filters, Dt_Record and the count label
            ' are all left as they were.
            If blnLoad Then Exit Sub
            If strFrmTag.ToUpper() <> "DEVICE" And strFrmTag.ToUpper() <> "USER" Then
                Get_Master_Id()

                If strFrmTag.ToUpper = "EMPMST" Or strFrmTag.ToUpper = "ONDUTY_ENTRY" Or strFrmTag.ToUpper = "LEAVE_ENTRY" Or strFrmTag.ToUpper = "ADVANCEPAYMENT" Or strFrmTag.ToUpper = "LOANPAYMENT" Or strFrmTag.ToUpper = "ADVANCESCHEDULE" Or strFrmTag.ToUpper = "LOANSCHEDULE" Or strFrmTag.ToUpper = "LEAVE_ENCASHMENT" Or strFrmTag.ToUpper = "COMPOFF_ENTRY" Or strFrmTag.ToUpper = "COMPOFF_ENCASH" Then


                    ' Both conditions must hold to drop the clause. With id 0 but text other than
                    ' ALL, the clause becomes " and comp_id=0".
                    If intCompany_Id = 0 And ddl_Company.Text.ToUpper = "ALL" Then
                        strComp = ""
                    Else
                        strComp = " and comp_id=" & intCompany_Id.ToString & ""
                    End If

                    If intMaster_Filter1_Id = 0 And ddl_Location.Text.ToUpper = "ALL" Then
                        strBranch = ""
                    Else
                        ' Branch, department and category are matched by the displayed name, not
                        ' by id. A single quote is doubled so it cannot end the literal, so
                        ' "O'Hara" is compared as "O'Hara".
                        strBranch = " and branch='" + ddl_Location.Text.Trim.Replace("'", "''") + "'"
                    End If
                    If intMaster_Filter2_Id = 0 And ddl_Department.Text.ToUpper = "ALL" Then
                        strDepartment = ""
                    Else
                        strDepartment = " and department='" + ddl_Department.Text.Trim.Replace("'", "''") + "'"
                    End If

                    If intEmp_category_Id = 0 And ddl_EmpGroup.Text.ToUpper = "ALL" Then
                        strCategory = ""
                    Else
                        strCategory = " and Category='" + ddl_EmpGroup.Text.Trim.Replace("'", "''") + "'"
                    End If
                    ' The assigned and leave-group clauses apply only to leave and comp-off tags.
                    ' Every other tag blanks them, so a value built for an earlier leave screen is
                    ' not appended to this filter.
                    If strFrmTag.ToUpper = "LEAVE_ENTRY" Or strFrmTag.ToUpper = "LEAVE_ENCASHMENT" Or strFrmTag.ToUpper = "COMPOFF_ENTRY" Or strFrmTag.ToUpper = "COMPOFF_ENCASH" Then
                        If ddl_Show.Text.Trim.ToUpper = "ASSIGNED" Then
                            ' Any Show text other than ASSIGNED, including an empty one, filters
                            ' to assigned=0.
                            strAssigned = " and assigned=1"
                        Else
                            strAssigned = " and assigned=0"
                        End If

                        If int_LeaveGroup = 0 And ddl_LeaveGroup.Text.ToUpper = "ALL" Then
                            strLeavGroup = ""
                        Else
                            strLeavGroup = " and leave_group=" & int_LeaveGroup.ToString & ""
                        End If
                    Else
                        strAssigned = ""
                        strLeavGroup = ""
                    End If


                    ' Seed clause that every later piece extends with a leading " and ". It also
                    ' drops rows whose employee_id is 0 or less.
                    strFilterEmployeeList = "employee_id>0"
                    ' Rows whose [Left Date] equals this literal count as WORKING, and rows with
                    ' any other value count as LEFT. Any other status adds no date clause.
                    datedefault = "01/01/1900"
                    ' For Access the literal is rebuilt with the separator from GetDateSeparator,
                    ' so a separator of "-" gives 01-01-1900.
                    If strDbtype.ToUpper = "ACCESS" Then
                        Dim strDelimeter As String
                        strDelimeter = GetDateSeparator()
                        datedefault = "01" & strDelimeter & "01" & strDelimeter & "1900"
                    End If
                    If ddl_EmpStatus.Text.Trim.ToUpper = "LEFT" Then
                        strLeftdate = " and( [Left Date]<>'" + datedefault + "')"
                    ElseIf ddl_EmpStatus.Text.Trim.ToUpper = "WORKING" Then
                        strLeftdate = " and ([Left Date]='" + datedefault + "')"
                    Else
                        strLeftdate = ""
                    End If
                    ' Example for LEAVE_ENTRY with Show ASSIGNED, location North, company id 3,
                    ' status WORKING and the other drop-downs on ALL with id 0: "employee_id>0 and
                    ' assigned=1 and branch='North' and comp_id=3 and ([Left Date]='01/01/1900')".
                    Dt_FilterEmployee.DefaultView.RowFilter = strFilterEmployeeList & strAssigned & strBranch & strDepartment & strComp & strCategory & strLeftdate & strLeavGroup
                ElseIf strFrmTag.ToUpper() = "HOLIDAYMST" And ddl_Show.Text.Length > 0 Then
                    ' The Show text goes in unquoted as the year value. When Show is empty this
                    ' branch is skipped and the Master_info filter is cleared instead.
                    Dt_FilterEmployee.DefaultView.RowFilter = "holiday_year=" & ddl_Show.Text.ToString() & " "
                ElseIf strFrmTag.ToUpper() = "CALC_MONTH" Then
                    ' att_month is converted to text and matched with LIKE against the Show text.
                    ' Each "[" or "]" is wrapped in brackets, which DataView LIKE reads as a
                    ' literal character, so "[x]" becomes "[[]x[]]". When Show is empty, the
                    ' previous filter stays.
                    If ddl_Show.Text.Length > 0 Then objMasterDataSet.Tables("Master_info").DefaultView.RowFilter = "convert(att_month,'System.String') like '%" & System.Text.RegularExpressions.Regex.Replace(ddl_Show.Text.ToString(), "[\[\]]", "[$0]").Replace("'", "''") & "%' "
                Else
                    ' Every other tag, and HOLIDAYMST with an empty Show, runs with no filter on
                    ' Master_info.
                    objMasterDataSet.Tables("Master_info").DefaultView.RowFilter = ""
                End If
                ' ToTable returns only the rows visible through the view as a new table. Later
                ' filters on Dt_Record therefore do not touch Master_info's view.
                Dt_Record = objMasterDataSet.Tables("Master_info").DefaultView.ToTable.Copy
            ElseIf strFrmTag.ToUpper() = "DEVICE" Then
                objMasterDataSet.Tables("Device").DefaultView.RowFilter = ""
            ElseIf strFrmTag.ToUpper() = "USER" Then
                objMasterDataSet.Tables("Users_info").DefaultView.RowFilter = ""
            End If
            ' Shows the grid's row count, not the number of rows in Dt_Record.
            lbl_TotalRecord.Text = DgvMain.RowCount
            lbl_TotalRecord.Refresh()
            Exit Sub
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Narrows Dt_Record to the record matching intMaster_Id, using the key column that suits the
    ''' current tag. It publishes the result in Dt_Filter_Record.
    ''' </summary>
    Private Sub Filter_Record()
        Try
            If blnLoad Then Exit Sub

            Get_Master_Id()
            If strFrmTag.ToUpper() <> "DEVICE" And strFrmTag.ToUpper() <> "USER" And strFrmTag.ToUpper() <> "USERACCESS" Then
                If strFrmTag.ToUpper() = "EMPMST" Then Exit Sub  'DataSet already filtered
                If strFrmTag.ToUpper() = "DEPARTMENT" Or strFrmTag.ToUpper() = "DESIGNATION" Or strFrmTag.ToUpper() = "GRADE" Or strFrmTag.ToUpper() = "QUALIFICATION" Or strFrmTag.ToUpper() = "BLOODGROUP" Or strFrmTag.ToUpper() = "RELIGION" Or strFrmTag.ToUpper() = "NATIONALITY" Or strFrmTag.ToUpper() = "SOCIALSTATUS" Or strFrmTag.ToUpper() = "SHIFTGROUP" Or strFrmTag.ToUpper() = "LEAVETYPE" Or strFrmTag.ToUpper() = "LEAVE_APPROVAL" Or strFrmTag.ToUpper() = "ROLE" Or strFrmTag.ToUpper() = "REPORTGROUPMASTER" Or strFrmTag.ToUpper() = "LOANTYPE" Or strFrmTag.ToUpper() = "RELATIONSHIP" Then
                    ' Most tags key on id; the others use the column named in their own branch. A
                    ' tag with no branch below keeps Dt_Record's previous RowFilter.
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString() & ""
                ElseIf strFrmTag.ToUpper() = "BRANCH" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString() & ""
                ElseIf strFrmTag.ToUpper() = "COUNTRY" Or strFrmTag.ToUpper() = "STATE" Or strFrmTag.ToUpper() = "CITY" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString() & ""
                ElseIf strFrmTag.ToUpper() = "SHIFTMASTER" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString() & ""
                ElseIf strFrmTag.ToUpper() = "ROSTERMASTER" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString() & ""



                ElseIf strFrmTag.ToUpper() = "LEAVEGROUP" Then
                    ' Leave groups also require start_month to equal date_Applicable, compared as
                    ' a quoted string. The same id with a different start month is therefore
                    ' excluded.
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString() & " and start_month='" & date_Applicable & "'"
                ElseIf strFrmTag.ToUpper() = "HOLIDAYMST" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString() & ""
                ElseIf strFrmTag.ToUpper() = "HOLIDAYGROUP" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString() & ""
                ElseIf strFrmTag.ToUpper() = "CATEGORY" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString() & ""
                ElseIf strFrmTag.ToUpper() = "COMPMST" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString() & ""
                ElseIf strFrmTag.ToUpper() = "LEAVE_ENTRY" Or strFrmTag.ToUpper() = "ONDUTY_ENTRY" Or strFrmTag.ToUpper() = "LEAVE_ENCASHMENT" Or strFrmTag.ToUpper() = "COMPOFF_ENTRY" Or strFrmTag.ToUpper() = "COMPOFF_ENCASH" Then
                    ' Leave, on-duty and comp-off entries key on the employee, so every entry row
                    ' for that employee stays visible.
                    Dt_Record.DefaultView.RowFilter = "employee_id=" & intMaster_Id.ToString() & ""
                ElseIf strFrmTag.ToUpper() = "SCHEDULER" Then
                    ' Scheduler rows also match type against strEmpName, so two rows sharing an id
                    ' are told apart by type.
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString() & " and type ='" & strEmpName & "' "
                ElseIf strFrmTag.ToUpper() = "USERPERMISSION" Then
                    Dt_Record.DefaultView.RowFilter = "userid=" & intMaster_Id.ToString()
                ElseIf strFrmTag.ToUpper() = "EMAILCONFIQ" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString()
                ElseIf strFrmTag.ToUpper() = "TEMPLATE_MST" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString()
                ElseIf strFrmTag.ToUpper() = "REPORTGROUPCONFIG" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString()
                ElseIf strFrmTag.ToUpper() = "SCHEDULER" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString() & ""
                ElseIf strFrmTag.ToUpper() = "REPORTGROUPEMP" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString()
                ElseIf strFrmTag.ToUpper() = "REPORTCONFIGTRA" Then
                    ' Report configuration rows are keyed by their group, so one group can return
                    ' several rows.
                    Dt_Record.DefaultView.RowFilter = "report_groupid=" & intMaster_Id.ToString()
                ElseIf strFrmTag.ToUpper() = "APPROVER" Then
                    Dt_Record.DefaultView.RowFilter = "emp_userid=" & intMaster_Id.ToString()
                ElseIf strFrmTag.ToUpper() = "TEMPLATE" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString()

                ElseIf strFrmTag.ToUpper() = "SMSCONFIQ" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString()

                ElseIf strFrmTag.ToUpper() = "SMSAPI" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString()


                ElseIf strFrmTag.ToUpper() = "REPORTTEMPLATE" Then
                    Dt_Record.DefaultView.RowFilter = "template_id=" & intMaster_Id.ToString()
                ElseIf strFrmTag.ToUpper() = "BANKMST" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString() & ""
                ElseIf strFrmTag.ToUpper() = "PAYGRPMST" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString() & ""
                ElseIf strFrmTag.ToUpper() = "SLABMST" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString() & ""
                ElseIf strFrmTag.ToUpper() = "E" Or strFrmTag.ToUpper() = "D" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString() & ""
                ElseIf strFrmTag.ToUpper() = "OTMST" Then
                    Dt_Record.DefaultView.RowFilter = "ot_id=" & intMaster_Id.ToString() & ""

                ElseIf strFrmTag.ToUpper() = "ESIC" Then
                    Dt_Record.DefaultView.RowFilter = "esic_id=" & intMaster_Id.ToString() & ""
                ElseIf strFrmTag.ToUpper() = "PF" Then
                    Dt_Record.DefaultView.RowFilter = "pf_id=" & intMaster_Id.ToString() & ""
                ElseIf strFrmTag.ToUpper() = "BONUS" Then
                    Dt_Record.DefaultView.RowFilter = "bon_id=" & intMaster_Id.ToString() & ""
                ElseIf strFrmTag.ToUpper() = "ARREARS" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString() & ""
                ElseIf strFrmTag.ToUpper() = "GRATMST" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString() & ""
                ElseIf strFrmTag.ToUpper() = "PTMST" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString() & ""
                ElseIf strFrmTag.ToUpper() = "REIMBURSE" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString() & ""
                ElseIf strFrmTag.ToUpper() = "REIMBURSE_GRP" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString() & ""
                ElseIf strFrmTag.ToUpper() = "ADVANCEPAYMENT" Or strFrmTag.ToUpper() = "LOANPAYMENT" Then
                    Dt_Record.DefaultView.RowFilter = "employee_id=" & intMaster_Id.ToString() & ""
                ElseIf strFrmTag.ToUpper() = "FIN_YEAR" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString() & ""
                ElseIf strFrmTag.ToUpper() = "CALC_MONTH" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString() & ""
                End If
                ' The guard tests Master_info's view, not Dt_Record. Dt_Filter_Record is replaced
                ' only when that view has rows, and it may then hold zero rows if nothing matched
                ' the id.
                If objMasterDataSet.Tables("Master_info").DefaultView.ToTable.Rows.Count > 0 Then Dt_Filter_Record = Dt_Record.DefaultView.ToTable()

            ElseIf strFrmTag.ToUpper() = "DEVICE" Then
                ' Device and user tags check their own tables in the guard, but the filter itself
                ' is still applied to Dt_Record.
                Dt_Record.DefaultView.RowFilter = "Dev_id=" & intMaster_Id.ToString() & ""
                If objMasterDataSet.Tables("Device").DefaultView.ToTable.Rows.Count > 0 Then Dt_Filter_Record = Dt_Record.DefaultView.ToTable()
            ElseIf strFrmTag.ToUpper() = "USER" Then
                Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString() & ""
                If objMasterDataSet.Tables("Users_info").DefaultView.ToTable.Rows.Count > 0 Then Dt_Filter_Record = Dt_Record.DefaultView.ToTable()
            ElseIf strFrmTag.ToUpper() = "USERACCESS" Then
                Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString() & ""
                ' USERACCESS checks the filtered Dt_Record itself, so Dt_Filter_Record changes
                ' only when a matching row exists.
                If Dt_Record.DefaultView.ToTable.Rows.Count > 0 Then Dt_Filter_Record = Dt_Record.DefaultView.ToTable()
            End If
            lbl_TotalRecord.Text = DgvMain.RowCount
            lbl_TotalRecord.Refresh()
            Exit Sub
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Stores the tag upper-cased, so every later tag comparison works whatever casing the caller
    ''' passes. All three values are set before InitializeComponent runs. TreeNodeName defaults to
    ''' an empty permission tag.
    ''' </summary>
    Public Sub New(ByVal FormTag As String, ByVal FormHeader As String, Optional ByVal TreeNodeName As String = "")
        strFrmTag = FormTag.ToUpper
        strFrmHdr = FormHeader
        strPermissionTag = TreeNodeName
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        lblFrmHeader.Text = FormHeader
    End Sub

    ''' <summary>
    ''' Loads the employee directly instead of filtering Dt_Record: a BCLCommonMaster opened for
    ''' EMPMST_SELECTED returns a DataSet whose first table becomes Dt_Filter_Record. If the call
    ''' throws, the error is shown and Dt_Filter_Record keeps its previous contents. The Using block
    ''' disposes the object in either case.
    ''' </summary>
    Private Sub Fill_SelectedEmployee(ByVal intEmpId As Integer)
        Try
            Using objBLCMain As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPMST_SELECTED", strDbtype, 1)

                Dt_Filter_Record = objBLCMain.GetMaster(intEmpId, strDbtype).Tables(0) 'View Master Info
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
