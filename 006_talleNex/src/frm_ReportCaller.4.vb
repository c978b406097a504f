' Builds and drives an employee report screen: it loads the employee list for the branches in
' Dt_Branch, fills a print-option grid, recreates a stored procedure that turns chosen employee
' fields into rows, and opens frmReportsViewer for the checked employees. Form-level fields carry
' state between handlers: Dt_EmpList and Dt_SearchEmpList hold the loaded list, dt_Startval and
' dt_Endval hold the date range, and Parameter1 to Parameter3 hold report settings. The date
' filter combo and both date pickers share blnDtp_To so that their handlers do not call each other
' in a loop. Fill_AllCombo sets the combo defaults, and setting SelectedIndex fires the filter
' handler, which settles the dates and calls Filter_EmployeeList. The Caller value picks which
' report btn_Generate_Click builds.
Imports System.Data.OleDb
Imports System.IO
Imports BCLWorkforce
Imports System.ServiceProcess
Imports System.Management '--- Calling Management NameSpace to Getting Machine Unique Information
Imports System.Security.Cryptography
Imports System.Text

Partial Public Class frm_ReportCaller
    Inherits System.Windows.Forms.Form

#Region "Employee List"

    ''' <summary>
    ''' Looks up the selected branch's id into intBranchID and loads the full employee master. It
    ''' then keeps only employees whose branch_id is one of the ids in Dt_Branch and binds the
    ''' result to dgv_EmpList with its column layout. Any exception is shown through
    ''' ShowErrorMessage and leaves the grid as it was.
    ''' </summary>
    Private Sub Fill_GridEmployee()
        Dim rowsBranch() As DataRow
        Try
            ' Single quotes in the branch name are doubled so that a name such as O'Neil stays a
            ' valid string literal in the DataTable.Select expression. If no row matches, the id
            ' falls back to 0.
            rowsBranch = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'") '--- To Get the Selected Branch ID
            If rowsBranch.Length > 0 Then
                intBranchID = CInt(rowsBranch(0)("id"))
            Else
                intBranchID = 0
            End If
            Using objCommon As New BCLCommonMaster(G_ConString, "REP_EMP_LIST", strDbType, intGlobalUserID)
                Dt_EmpList = objCommon.GetMaster(0, strDbType).Tables("Master_info") '-- Employee Information
            End Using

            ' Builds a comma-separated list of every non-zero branch id in Dt_Branch, not only the
            ' selected one. For ids 3 and 5 it gives "3,5,".
            strBranchID = New System.Text.StringBuilder
            For intRow = 0 To Dt_Branch.Rows.Count - 1
                intRec = CInt(IIf(IsDBNull(Dt_Branch.Rows(intRow)("id").ToString), 0, Dt_Branch.Rows(intRow)("id").ToString)) '--- Fetch the ID from the Table
                If intRec <> 0 Then '--- If intRec Is zero then no branch record availible
                    strBranchID.Append(Dt_Branch.Rows(intRow)("id").ToString & ",")
                End If
            Next

            '--- If strbranchid.length is zero then Issues the 0 otherwise null string returns
            If strBranchID.Length = 0 Then strBranchID.Append(0 & ",")
            ' Mid drops the trailing comma, so "3,5," becomes the filter "branch_id in (3,5) ".
            ' When no ids were found, the list is "0," and the filter becomes "in (0)", which is
            ' still a valid expression.
            Dt_EmpList.DefaultView.RowFilter = "branch_id in (" & Mid(strBranchID.ToString, 1, strBranchID.Length - 1) & ") " '--- Filter the Employee in the Above Selected branches

            ' ToTable turns the filtered view into a new table, so the grid and the later Copy
            ' hold only the filtered rows instead of the whole master.
            Dt_EmpList = Dt_EmpList.DefaultView.ToTable
            ' The grid is unbound before the column reorder so that the checkbox column shows
            ' first when the table is bound again. If the master has no "chk" column,
            ' Columns("chk") returns Nothing and the Catch block handles it.
            dgv_EmpList.DataSource = Nothing
            Dt_EmpList.Columns("chk").SetOrdinal(0)
            dgv_EmpList.DataSource = Dt_EmpList '--- Assign EmpList to DgView
            dgv_EmpList.GridDateFormat = "dd/MM/yyyy"
            dgv_EmpList.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 110, True, True)
            dgv_EmpList.CreateTextBox("Card No", "Card No", 110, True, True)
            dgv_EmpList.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            dgv_EmpList.CreateTextBox("Father Name", "Father Name", 200, True, True)
            dgv_EmpList.CreateTextBox("Birth Date", "Birth Date", 80, True, True)
            dgv_EmpList.CreateTextBox("Joining Date", "Joining Date", 95, True, True)
            dgv_EmpList.CreateTextBox("Employment Type", "Employment Type", 120, True, False)
            ' employee_id must stay a grid column, because btn_Generate_Click reads it by name
            ' from each checked row.
            dgv_EmpList.CreateTextBox("employee_id", "employee_id", 0, True, False)
            dgv_EmpList.CreateTextBox("branch_id", "branch_id", 0, True, False)
            dgv_EmpList.CreateTextBox("department_id", "department_id", 0, True, False)
            dgv_EmpList.CreateTextBox("Left Date", "Left Date", 0, True, False)
            dgv_EmpList.CreateTextBox("comp_id", "comp_id", 0, True, False)
            dgv_EmpList.CreateTextBox("shift_groupid", "shift_groupid", 0, True, False)
            dgv_EmpList.CreateTextBox("shift_id", "shift_id", 0, True, False)
            dgv_EmpList.CreateTextBox("designation_id", "designation_id", 0, True, False)
            dgv_EmpList.CreateTextBox("grade_id", "grade_id", 0, True, False)
            dgv_EmpList.CreateTextBox("category_id", "category_id", 0, True, False)
            dgv_EmpList.CreateTextBox("paygroup_id", "paygroup_id", 0, True, False)
            dgv_EmpList.CreateTextBox("left_date", "left_date", 0, True, False)
            dgv_EmpList.CreateTextBox("join_date", "join_date", 0, True, False)
            dgv_EmpList.CreateTextBox("row_num", "row_num", 0, True, False)
            dgv_EmpList.CreateTextBox("WorkingYear", "WorkingYear", 0, True, False)
            dgv_EmpList.CreateTextBox("PfValidity", "PfValidity", 0, True, False)
            dgv_EmpList.CreateTextBox("EsicValidity", "EsicValidity", 0, True, False)

            dgv_EmpList.MultiSelect = False
            dgv_EmpList.AllowUserToResizeRows = False
            dgv_EmpList.ColumnHeadersHeight = 24
            dgv_EmpList.Columns("Employee Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_EmpList.Columns("chk").Frozen = True

            ' DataTable.Copy gives a separate table with the same rows, so later edits to the
            ' bound Dt_EmpList do not change this snapshot.
            Dt_SearchEmpList = Dt_EmpList.Copy
            ' The shared checkbox counters restart with every row counted and none checked.
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the print-option rows into dgv_PrintOption. blnLoad stays True while the grid is being
    ''' bound and shaped, and is set back to False only after the layout finishes. When no rows come
    ''' back, the method returns right after binding.
    ''' </summary>
    Private Sub FillGrid_PrintOption()
        Dim Col As DataGridViewColumn
        Try
            blnLoad = True
            Using objCommon As New BCLCommonMaster(G_ConString, "PRINT_OPTION", strDbType, intGlobalUserID)
                Dt_PrintOption = objCommon.GetMaster(0, strDbType).Tables("Master_info") '-- Print Option
            End Using
            dgv_PrintOption.DataSource = Nothing
            dgv_PrintOption.DataSource = Dt_PrintOption
            If Dt_PrintOption.Rows.Count <= 0 Then Return

            dgv_PrintOption.CreateCheckBox("chk", "", 25, False, True, False, False)
            dgv_PrintOption.CreateTextBox("field_name", "Field Name", 120, True, True)
            dgv_PrintOption.CreateTextBox("disp_pos", "disp_pos", 0, True, False)

            dgv_PrintOption.Columns("field_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_PrintOption.MultiSelect = False '--- Not Allowed to multiple Row Selection
            dgv_PrintOption.AllowUserToResizeRows = False
            dgv_PrintOption.DefaultCellStyle.ForeColor = Color.Black
            ' The first print-option row's checkbox is made read-only, so users cannot change its
            ' state.
            dgv_PrintOption.Item("chk", 0).ReadOnly = True
            ' Sorting is turned off on every column, so the rows keep the order they were loaded
            ' in.
            For Each Col In dgv_PrintOption.Columns
                Col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            blnLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drops and recreates MySP_EmployeeInfoList on the server. Each statement runs in its own
    ''' connection and its own Try, so a failed drop shows a message but the create is still
    ''' attempted.
    ''' </summary>
    Private Sub SP_EmployeeInfo()
        Try
            ' The drop runs only if a procedure with this name exists, so running it on a fresh
            ' database does nothing.
            strSql = "if exists (select * from dbo.sysobjects where id = object_id(N'[dbo].MySP_EmployeeInfoList') " & _
                    "and OBJECTPROPERTY(id, N'IsProcedure') = 1) " & _
                    "drop procedure [dbo].MySP_EmployeeInfoList "
            Using objData As New BCLCreateDatabase(G_ConString, strDbType)
                Try
                    objData.ExecuteQry(strSql, strDbType)
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)
                End Try
            End Using

            ' The procedure copies View_Employees into #TempEmp and casts every column to
            ' NVARCHAR(500) in #EmpInfo, because UNPIVOT requires all unpivoted columns to share
            ' one type. Dynamic SQL then unpivots the columns named in @Fields into
            ' Field_Name/Field_Value rows for the ids in @EmpList. The temp table made inside exec
            ' exists only within that exec, so the insert into #EmpInfoResult runs inside the same
            ' string. Finally, the loop sets sno to each field's position in @DispFields. For
            ' example, "[Employee Name],[Branch]" gives Employee Name sno 1 and Branch sno 2, so
            ' the output follows the user's field order. UNPIVOT leaves out fields whose value is
            ' NULL.
            strSql = "create procedure MySP_EmployeeInfoList @EmpList varchar(8000),@DispFields varchar(8000) as" & _
                     " declare @Fields varchar(8000),@position int,@Fldlist varchar(8000),@FldName varchar(100),@sno int" & _
                     " set @Fields=@DispFields; SET @position=0; set @sno=1; SET @Fldlist=@Fields; set @Fldlist=replace( @Fldlist,'[','');" & _
                     " set @Fldlist=replace( @Fldlist,']',''); select [Employee Code], [Employee Name] , [Father Name] , [Branch] , [Department] , [Designation] , [Category] , [Birth Date] ," & _
                     " [Joining Date] , [EMP Gender] , [Employment Type] , [Grade] , [Card No] , [Mother Name] , [Residencial Address] ," & _
                     " [Permanent Address] , [Phone No] , [Mobile No] , [Email ID] , [Extension No] , [Marital Status] , [Blood Group] , [Machine No] ," & _
                     " [Bank A/C No] , [Bank Name] , [Branch Name] , [IFSC Code] , [Emergency No] , [Spouse Name] , [Shift Name],[employee_id],[Branch] as VBranch ," & _
                     " [Department] as [VDepartment], [Designation] as [VDesignation],[Machine No] as [VMachine No] into #TempEmp from View_Employees" & _
                     " SELECT CONVERT(NVARCHAR(500),[Employee Code]) as [Employee Code], CONVERT(NVARCHAR(500),[Employee Name]) as [Employee Name], CONVERT(NVARCHAR(500),[Father Name]) as [Father Name]," & _
                     "CONVERT(NVARCHAR(500),[Branch]) as [Branch],CONVERT(NVARCHAR(500),[Department]) as [Department]," & _
                     "CONVERT(NVARCHAR(500),[Designation]) as [Designation],CONVERT(NVARCHAR(500),[Category]) as [Category]," & _
                     "CONVERT(NVARCHAR(500),[Birth Date]) as [Birth Date],CONVERT(NVARCHAR(500),[Joining Date]) as [Joining Date]," & _
                     "CONVERT(NVARCHAR(500),[EMP Gender]) as [EMP Gender],CONVERT(NVARCHAR(500),[Employment Type]) as [Employment Type]," & _
                     "CONVERT(NVARCHAR(500),[Grade]) as [Grade],CONVERT(NVARCHAR(500),[Card No]) as [Card No]," & _
                     "CONVERT(NVARCHAR(500),[Mother Name]) as [Mother Name],CONVERT(NVARCHAR(500),[Residencial Address]) as [Residencial Address]," & _
                     "CONVERT(NVARCHAR(500),[Permanent Address]) as [Permanent Address],CONVERT(NVARCHAR(500),[Phone No]) as [Phone No]," & _
                     "CONVERT(NVARCHAR(500),[Mobile No]) as [Mobile No],CONVERT(NVARCHAR(500),[Email ID]) as [Email ID]," & _
                     "CONVERT(NVARCHAR(500),[Extension No]) as [Extension No],CONVERT(NVARCHAR(500),[Marital Status]) as [Marital Status]," & _
                     "CONVERT(NVARCHAR(500),[Blood Group]) as [Blood Group],CONVERT(NVARCHAR(500),[Machine No]) as [Machine No]," & _
                     "CONVERT(NVARCHAR(500),[Bank A/C No]) as [Bank A/C No],CONVERT(NVARCHAR(500),[Bank Name]) as [Bank Name]," & _
                     "CONVERT(NVARCHAR(500),[Branch Name]) as [Branch Name],CONVERT(NVARCHAR(500),[IFSC Code]) as [IFSC Code]," & _
                     "CONVERT(NVARCHAR(500),[Emergency No]) as [Emergency No],CONVERT(NVARCHAR(500),[Spouse Name]) as [Spouse Name]," & _
                     "CONVERT(NVARCHAR(500),[Shift Name]) as [Shift Name],CONVERT(NVARCHAR(500),[VBranch]) as [VBranch]," & _
                     "CONVERT(NVARCHAR(500),[VDepartment]) as [VDepartment],CONVERT(NVARCHAR(500),[VDesignation]) as [VDesignation]," & _
                     "CONVERT(NVARCHAR(500),[employee_id]) as [employee_id],CONVERT(NVARCHAR(500),[VMachine No]) as [VMachine No] into #EmpInfo FROM #TempEmp" & _
                     " create table #EmpInfoResult (sno bigint, Field_Name nvarchar(128), Field_Value nvarchar(500), [employee_id] nvarchar(500), [Employee Code] nvarchar(500), VBranch nvarchar(500), VDepartment nvarchar(500), VDesignation nvarchar(500), [VMachine No] nvarchar(500)); exec ('select ROW_NUMBER() OVER (partition by [Employee Code] ORDER BY  Field_Name ) AS sno,Field_Name,Field_Value,[employee_id],[Employee Code],VBranch,VDepartment,VDesignation," & _
                     "[VMachine No] into #EmpInfoFinal from #EmpInfo " & _
                     "unpivot (Field_Value FOR Field_Name IN ('+ @Fields +')) AS unpvt" & _
                     " insert into #EmpInfoResult select * from #EmpInfoFinal where employee_id in ('+  @EmpList +')')" & _
                     " if (right(@Fldlist,1)<>',') SET @Fldlist=@Fldlist+',';" & _
                     " WHILE charindex(',',@Fldlist)>0" & _
                     " BEGIN" & _
                     " SET @FldName = cast(substring(@Fldlist,0, charindex(',',@Fldlist)) as varchar(100))" & _
                     " update #EmpInfoResult set sno=@sno where Field_Name = @FldName" & _
                     " SET @Fldlist = substring(@Fldlist, charindex(',',@Fldlist)+1, LEN(@Fldlist) - @position); set @sno=@sno+1; End" & _
                     " select * from #EmpInfoResult drop table #EmpInfoResult "
            Using objData As New BCLCreateDatabase(G_ConString, strDbType)
                Try
                    objData.ExecuteQry(strSql, strDbType)
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)
                End Try
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Collapses or expands the panel that holds the checkbox. The Me.Created guard skips the
    ''' handler while the form is still being built.
    ''' </summary>
    Private Sub Chk_PrintOptionComp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_PrintOptionComp.CheckedChanged
        If Me.Created = False Then Return
        Dim ParentControl As Control
        Dim chk As CheckBox
        ParentControl = CType(sender, Control).Parent '--- ParentControl.Parent provides the Panel_Control 
        chk = CType(sender, CheckBox)
        If chk.Checked = True Then
            ' With AutoSize on, the panel grows to show all of its child controls.
            ParentControl.AutoSize = True
            chk.Text = "Print Option (<<)"
        Else
            ParentControl.AutoSize = False
            ' When collapsed, the panel shrinks to just fit the checkbox, with 1 extra pixel of
            ' height and 4 of width.
            ParentControl.Height = Chk_PrintOptionComp.Height + 1
            ParentControl.Width = Chk_PrintOptionComp.Width + 4 '--- 4 is for Extra space 
            chk.Text = "Print Option (>>)"
        End If
    End Sub

    ''' <summary>
    ''' Gathers the checked employees, writes their ids to the Emp table, turns the grouping choice
    ''' into a letter code, and opens the report selected by Caller in a modal frmReportsViewer. The
    ''' viewer is disposed as soon as it is closed.
    ''' </summary>
    Private Sub btn_Generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Generate.Click
        Dim Dt_EmpSelected As DataTable
        Dim intCnt As Integer
        Dim rowEmpSelected As DataRow
        Dim intRow As Integer
        Dim objReportViewer As frmReportsViewer
        Try
            Dt_EmpSelected = New DataTable
            intCnt = 0

            'Diplay the necessary columns for the Employee selected Table
            Dt_EmpSelected.Columns.Add("employee_id", Type.GetType("System.String"))
            'Fill the selected employees data to a table
            dgv_EmpList.Refresh()
            ' Every grid row is read, including rows scrolled out of view, because the loop walks
            ' the rows collection rather than the visible cells.
            For intRow = 0 To dgv_EmpList.Rows.Count - 1
                ' A checked box can convert to -1, since CInt(True) is -1 in VB, or to 1. Both
                ' count as selected, and a null cell counts as 0.
                intCnt = CInt(IIf(IsDBNull(dgv_EmpList.Item("chk", intRow).Value), 0, dgv_EmpList.Item("chk", intRow).Value))
                If intCnt = 1 Or intCnt = -1 Then
                    rowEmpSelected = Dt_EmpSelected.NewRow
                    ' A null employee id is stored as the string "0", so the row is still added.
                    rowEmpSelected("employee_id") = IIf(IsDBNull(dgv_EmpList.Item("employee_id", intRow).Value), 0, dgv_EmpList.Item("employee_id", intRow).Value).ToString
                    Dt_EmpSelected.Rows.Add(rowEmpSelected)
                End If
            Next
            'checks if any employees are selected.
            If Dt_EmpSelected.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If
            ' The selected ids go to a table instead of an IN list, and strEmpID is set to the
            ' placeholder "a" for the viewer.
            Call CraeteStaticBulk_EmpTable(Dt_EmpSelected, strDbType, "TABLE", "Emp") 'Calls a Procedure that will create a Static Table(Emp) to avoid the IN Value limit
            strEmpID = "a" 'Used to Pass a Value 'a' which is assigned to another Variable g_EmpID which is used in querying in the Reports Form
            ParameterCompNm = "a" 'passing value a so that in Runtime Rdlc file in Connect file we cannot leave this Paramater null 
            ParameterCompAddress = "a" 'passing value 'a' so that in Runtime Rdlc file we cannot leave this Paramater null  

            'Assigning Values to the Parameters that will be passed to the rdlc file in the Report Viewer Form
            If ddl_GroupBy.Text.Trim = "Without Grouping" Then
                Parameter1 = "A"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Location" Then
                Parameter1 = "B"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Department" Then
                Parameter1 = "C"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Designation" Then
                Parameter1 = "D"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Machine Code" Then
                Parameter1 = "E"
            End If

            Select Case Caller
                Case 7 ' Employee List or Employee Information Report
                    ' When the display-field text is exactly "Employee Code", no other field is
                    ' chosen. The report is refused, because the procedure already returns that
                    ' column.
                    If txt_DispFields.Text.Trim = "Employee Code" Then
                        MessageBox.Show("Please Select atleast two Fields to Display Report", "Invalid Field Selection", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return
                    End If
                    Dim strColumns, strFields As String
                    strColumns = String.Empty
                    strFields = String.Empty
                    ' Only the exact prefix "Employee Code, " is removed. A list that starts with
                    ' "Employee Code" but has no following ", " keeps it.
                    strColumns = txt_DispFields.Text.Replace("Employee Code, ", "") '--- No need to add Employee Code value in SP Cause already Exist in SP
                    ' Wraps each name in brackets for the procedure's UNPIVOT list. "Employee
                    ' Name, Branch" becomes "[Employee Name],[Branch]", and any "]" inside a name
                    ' is doubled so the identifier stays valid.
                    If strColumns.Length > 0 Then strColumns = "[" & strColumns.Replace("]", "]]").Replace(", ", "],[") & "]"
                    ' On Oracle, a bracketed list longer than 185 characters after trimming is
                    ' refused before the viewer opens.
                    If strDbType.ToUpper = "ORACLE" And strColumns.Trim.Length > 185 Then
                        MessageBox.Show("Fields selection limit is Exceeded..." & vbCr & "Max Textlength 185 character(including space)", "Data length exceeded", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return
                    End If
                    Parameter2 = "Employee Information Report"
                    ' For this report, the column list goes in the argument slot where the other
                    ' cases pass Parameter3.
                    objReportViewer = New frmReportsViewer(Caller, strEmpID.ToString, dtp_From.Value.Date, dtp_Till.Value.Date, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, strColumns, "", "", Nothing, "", strDbType)
                    objReportViewer.ShowDialog()
                    objReportViewer.Dispose()
                Case 9
                    ' If neither radio button is checked, Parameter2 and strSubHeader keep their
                    ' earlier values.
                    If RadioButton1.Checked Then
                        Parameter2 = "YEARLYMATRIX"
                        strSubHeader = "Employee On Duty Summary"
                    ElseIf RadioButton2.Checked Then
                        Parameter2 = "OD_DETAIL"
                        strSubHeader = "Employee On Duty Detail"
                    End If
                    ' The picker's custom format shows whether the month filter is active. A
                    ' single day, such as From and Till both 05/03, gets an "On Dated" header.
                    ' Otherwise the header shows the From To period.
                    If dtp_From.CustomFormat = "MMM/yyyy" Then
                        Parameter3 = strSubHeader & vbCr & "For the Month of  : " & dtp_From.Value.ToString("MMMM/yyyy")
                    Else
                        If dtp_From.Value.Date = dtp_Till.Value.Date Then
                            Parameter3 = strSubHeader & vbCr & "On Dated  : " & dtp_From.Text.Trim
                        Else
                            Parameter3 = strSubHeader & vbCr & "For Period   : " & dtp_From.Text.Trim & " To " & dtp_Till.Text.Trim & " "
                        End If

                    End If
                    ' Recomputes the report range from the filter: one day, From to Till, or the
                    ' first day of From's month up to the end date that Custom_Date returns.
                    If ddl_FilterBy.Text.Trim.ToUpper = "DATE WISE" Then
                        dt_Startval = dtp_From.Value.Date
                        dt_Endval = dtp_From.Value.Date
                    ElseIf ddl_FilterBy.Text.Trim.ToUpper = "PERIOD WISE" Then
                        dt_Startval = dtp_From.Value.Date
                        dt_Endval = dtp_Till.Value.Date
                    Else
                        dt_Startval = New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                        dt_Endval = Custom_Date(dt_Startval, "M", "F")
                    End If
                    objReportViewer = New frmReportsViewer(Caller, strEmpID.ToString, dt_Startval, dt_Endval, "", "", Parameter1, Parameter2, Parameter3, "", "", Nothing, "", strDbType)
                    objReportViewer.ShowDialog()
                    objReportViewer.Dispose()

                ' Both radio choices use the same header text and differ only in Parameter2. The
                ' header and date range follow the same three filter modes as the report above,
                ' with a blank line after the title.
                Case 10
                    Dim strSSParam As String
                    strSSParam = String.Empty
                    If RadioButton1.Checked Then
                        Parameter2 = "MONTHLY"
                        strSSParam = "Employee Shift Scheduler"

                    ElseIf RadioButton2.Checked Then
                        Parameter2 = "SHIFTWISE"
                        strSSParam = "Employee Shift Scheduler"
                    End If
                    If ddl_FilterBy.Text.Trim.ToUpper = "DATE WISE" Then
                        dt_Startval = dtp_From.Value.Date
                        dt_Endval = dtp_From.Value.Date
                        Parameter3 = strSSParam & vbCr & vbCr & "On Dated  : " & dtp_From.Text.Trim
                    ElseIf ddl_FilterBy.Text.Trim.ToUpper = "PERIOD WISE" Then
                        dt_Startval = dtp_From.Value.Date
                        dt_Endval = dtp_Till.Value.Date
                        Parameter3 = strSSParam & vbCr & vbCr & "For Period   : " & dtp_From.Text.Trim & " To " & dtp_Till.Text.Trim & " "
                    Else
                        dt_Startval = New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                        dt_Endval = Custom_Date(dt_Startval, "M", "F")
                        Parameter3 = strSSParam & vbCr & vbCr & "For the Month of  : " & dtp_From.Value.ToString("MMMM/yyyy")
                    End If
                    objReportViewer = New frmReportsViewer(Caller, strEmpID.ToString, dt_Startval, dt_Endval, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, "", "", Nothing, "", strDbType)
                    objReportViewer.ShowDialog()
                    objReportViewer.Dispose()
            End Select
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The form is closed before MYHome is called on the startup form. If either call fails, the
    ''' error is shown.
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            Me.Close()
            myStartupForm.MYHome()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the picker format, turns the Till picker on or off, and works out dt_Startval and
    ''' dt_Endval for the chosen filter. Empty text is handled as Date Wise. blnDtp_To is True for
    ''' the whole handler, so the picker value changes below do not re-enter through
    ''' dtp_From_ValueChanged, and Finally clears it even after an error.
    ''' </summary>
    Private Sub ddl_FilterBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_FilterBy.SelectedIndexChanged
        Try
            blnDtp_To = True
            If ddl_FilterBy.Text.ToUpper.Trim = "DATE WISE" Or ddl_FilterBy.Text.Trim = "" Then
                dtp_From.CustomFormat = "dd/MM/yyyy"
                dtp_Till.CustomFormat = "dd/MM/yyyy"
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                dt_Startval = dtp_From.Value.Date
                dt_Endval = dtp_From.Value.Date
            ElseIf ddl_FilterBy.Text.ToUpper.Trim = "PERIOD WISE" Then
                dtp_Till.Enabled = True
                Lbl_DateTill.Enabled = True
                dtp_From.CustomFormat = "dd/MM/yyyy"
                dtp_Till.CustomFormat = "dd/MM/yyyy"
                dt_Startval = dtp_From.Value.Date
                dt_Endval = dtp_Till.Value.Date
            ElseIf ddl_FilterBy.Text.ToUpper.Trim = "MONTH WISE" Then
                dtp_From.CustomFormat = "MMM/yyyy"
                dtp_Till.CustomFormat = "MMM/yyyy"
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                Dim ObjMonth As Date
                ' Month Wise always starts on the first day, so picking 17 August gives a start
                ' date of 1 August.
                ObjMonth = New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                dt_Startval = ObjMonth
                dt_Endval = Custom_Date(dt_Startval, "M", "F")
            End If
            ' The pickers are snapped to the computed range before Filter_EmployeeList runs. This
            ' keeps what is shown the same as what is filtered.
            dtp_From.Value = dt_Startval.Date
            dtp_Till.Value = dt_Endval.Date
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        Finally
            blnDtp_To = False
        End Try
    End Sub

    ''' <summary>
    ''' Handles both pickers. A user change to either one runs the filter handler again so the range
    ''' is recalculated, unless that handler is the one changing the values.
    ''' </summary>
    Private Sub dtp_From_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_From.ValueChanged, dtp_Till.ValueChanged
        Try
            If blnDtp_To = True Then Return
            ddl_FilterBy_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills both combos in a fixed order, so index 0 makes Date Wise and Group by Location the
    ''' defaults. Setting SelectedIndex on ddl_FilterBy raises its SelectedIndexChanged handler,
    ''' which sets the dates and filters the list.
    ''' </summary>
    Private Sub Fill_AllCombo()
        Try
            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Date Wise")
            ddl_FilterBy.Items.Add("Period Wise")
            ddl_FilterBy.Items.Add("Month Wise")
            ddl_FilterBy.SelectedIndex = 0

            ddl_GroupBy.Items.Clear()
            ddl_GroupBy.Items.Add("Group by Location")
            ddl_GroupBy.Items.Add("Group by Department")
            ddl_GroupBy.Items.Add("Group by Designation")
            ddl_GroupBy.Items.Add("Group by Machine Code")
            ddl_GroupBy.Items.Add("Without Grouping")
            ddl_GroupBy.SelectedIndex = 0

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
