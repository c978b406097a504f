Imports BCLWorkforce
Partial Public Class frm_ReportCallerMonthly
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Loads each master list the report filters by. For each list it builds a BCLCommonMaster with
    ''' a query name, takes the "Master_info" table from GetMaster and stores it in a form field. It
    ''' then binds that table to a grid, or to ddl_Branch for branches, and keeps a copy in the
    ''' matching Dt_Search field. Fill_GridEmployee reads Dt_Branch and ddl_Branch.Text, so this
    ''' method has to run before it.
    ''' </summary>
    Private Sub Fill_AllGrid()
        ' Each list loads in its own Try block. A failure shows an error and leaves the other
        ' lists still loading.
        Try
            ' The Using block disposes the BCLCommonMaster once the table is taken, and Dt_Company
            ' keeps its own reference to the table. If GetMaster returns no "Master_info" table,
            ' the string indexer returns Nothing. Dt_Company is then Nothing, and the Copy call at
            ' the end throws at the latest, which lands in the Catch below.
            Using obj As New BCLCommonMaster(G_ConString, "SELECT_COMPANY", strDbType, intGlobalUserID)
                Dt_Company = obj.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' The old binding is cleared before the new table is bound, so a reload starts from a
            ' fresh data source.
            dgv_Company.DataSource = Nothing
            dgv_Company.DataSource = Dt_Company
            ' Every grid in this method follows the same layout: a "chk" checkbox column 30 wide,
            ' a name column 100 wide and a hidden id column.
            dgv_Company.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Company.CreateTextBox("company_nm", "Company Name", 100, True, True)
            ' A zero-width id column keeps the key on each row without showing it.
            dgv_Company.CreateTextBox("id", "id", 0, True, False)
            ' Fill makes the name column take whatever width the fixed-width columns leave over.
            dgv_Company.Columns("company_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' Unlike the department, designation and other grids below, the company grid does not
            ' set AllowUserToAddRows here.
            dgv_Company.MultiSelect = False
            dgv_Company.AllowUserToResizeRows = False
            ' 2 * 12 gives a header height of 24 pixels. Every grid in this form uses the same
            ' value.
            dgv_Company.ColumnHeadersHeight = 2 * 12
            ' The search table is a separate copy, so later changes to rows of the bound table do
            ' not reach it.
            Dt_SearchCompany = Dt_Company.Copy()
        Catch ex As Exception
            ' After the error is shown, control moves on to the branch block, and Dt_Company keeps
            ' whatever was assigned before the failure.
            ShowErrorMessage(ex)
        End Try
        Try
            ' Branches use the same query pattern, but the table feeds the ddl_Branch combo
            ' instead of a grid.
            Using objcommon = New BCLCommonMaster(G_ConString, "SELECT_BRANCH", strDbType, intGlobalUserID)
                Dt_Branch = objcommon.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' An "All" row with id 0 is added to the branch list. Sorting by id places it ahead of
            ' any positive id, so index 0 below selects it.
            Dim dr As DataRow
            ' NewRow gives a row with Dt_Branch's schema. If the table has no "id" or "name"
            ' column, the assignments throw and the Catch below handles it.
            dr = Dt_Branch.NewRow
            dr("id") = 0
            dr("name") = "All"
            Dt_Branch.Rows.Add(dr)
            Call SortTable(Dt_Branch, "id")
            ' The selection is reset before the items are cleared and the new table is bound.
            ddl_Branch.SelectedIndex = -1
            ddl_Branch.Items.Clear()
            ' The combo is set to load from a DataTable. New String(1) creates a two-element
            ' array, with upper bound 1, holding "name" and "id".
            ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.DataTable_
            ddl_Branch.SourceDataString = New String(1) {"name", "id"}
            ddl_Branch.SourceDataTable = Dt_Branch

            ' The "All" row was just added, so this count is at least 1 whenever the block gets
            ' this far.
            If Dt_Branch.Rows.Count > 0 Then
                ' Index 0 is the "All" row after the sort. Fill_GridEmployee later looks this text
                ' up in Dt_Branch to get the branch id.
                ddl_Branch.SelectedIndex = 0
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Try
            ' Departments follow the company pattern. Here AllowUserToAddRows is set to False, so
            ' the grid shows no blank entry row after the data.
            Using obj As New BCLCommonMaster(G_ConString, "SELECT_DEPARTMENT", strDbType, intGlobalUserID)
                Dt_Department = obj.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Department.DataSource = Nothing
            dgv_Department.DataSource = Dt_Department
            dgv_Department.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Department.CreateTextBox("name", "Department", 100, True, True)
            dgv_Department.CreateTextBox("id", "id", 0, True, False)
            dgv_Department.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Department.AllowUserToAddRows = False
            dgv_Department.MultiSelect = False
            dgv_Department.AllowUserToResizeRows = False
            dgv_Department.ColumnHeadersHeight = 2 * 12
            ' Copy duplicates both schema and rows, so the search table stays independent of the
            ' bound one.
            Dt_SearchDepartment = Dt_Department.Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            ' Designations use the same load, bind and copy steps as departments, with the column
            ' captioned "Designation".
            Using obj As New BCLCommonMaster(G_ConString, "SELECT_DESIGNATION", strDbType, intGlobalUserID)
                Dt_Designation = obj.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Designation.DataSource = Nothing
            dgv_Designation.DataSource = Dt_Designation
            dgv_Designation.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Designation.CreateTextBox("name", "Designation", 100, True, True)
            dgv_Designation.CreateTextBox("id", "id", 0, True, False)
            dgv_Designation.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Designation.AllowUserToAddRows = False
            dgv_Designation.MultiSelect = False
            dgv_Designation.AllowUserToResizeRows = False
            dgv_Designation.ColumnHeadersHeight = 2 * 12
            Dt_SearchDesignation = Dt_Designation.Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Try
            ' The grade query passes 1 as the last constructor argument instead of
            ' intGlobalUserID. The shift group, shift and EMPCATEGORY_COMBO loads below do the
            ' same.
            Using obj As New BCLCommonMaster(G_ConString, "SELECT_GRADE", strDbType, 1)
                Dt_Grade = obj.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Grade.DataSource = Nothing
            dgv_Grade.DataSource = Dt_Grade
            dgv_Grade.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Grade.CreateTextBox("name", "Grade", 100, True, True)
            dgv_Grade.CreateTextBox("id", "id", 0, True, False)
            dgv_Grade.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Grade.AllowUserToAddRows = False
            dgv_Grade.MultiSelect = False
            dgv_Grade.AllowUserToResizeRows = False
            dgv_Grade.ColumnHeadersHeight = 2 * 12
            Dt_SearchGrade = Dt_Grade.Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            ' If GetMaster throws, Dt_ShiftGroup stays this empty table rather than keeping
            ' earlier data.
            Dt_ShiftGroup = New DataTable
            Using obj As New BCLCommonMaster(G_ConString, "SELECT_SHIFTGROUP", strDbType, 1)
                Dt_ShiftGroup = obj.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_ShiftGroup.DataSource = Nothing
            dgv_ShiftGroup.DataSource = Dt_ShiftGroup
            dgv_ShiftGroup.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_ShiftGroup.CreateTextBox("name", "Shift Group", 100, True, True)
            dgv_ShiftGroup.CreateTextBox("id", "id", 0, True, False)
            dgv_ShiftGroup.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_ShiftGroup.AllowUserToAddRows = False
            dgv_ShiftGroup.MultiSelect = False
            dgv_ShiftGroup.AllowUserToResizeRows = False
            dgv_ShiftGroup.ColumnHeadersHeight = 2 * 12
            Dt_SearchShiftGroup = Dt_ShiftGroup.Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            ' As with shift groups, the field is reset first, so a failed load leaves an empty
            ' table here.
            Dt_ShiftMst = New DataTable

            Using obj As New BCLCommonMaster(G_ConString, "SELECT_SHIFT", strDbType, 1)

                Dt_ShiftMst = obj.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Shift.DataSource = Nothing
            dgv_Shift.DataSource = Dt_ShiftMst

            dgv_Shift.CreateCheckBox("chk", "", 30, False, True, False, False)
            ' The shift grid shows name, in time, out time and group. The id and grp_id columns
            ' get width 0, and Fill goes to shift_group rather than the name.
            dgv_Shift.CreateTextBox("shift_name", "Shift Name", 100, True, True)
            dgv_Shift.CreateTextBox("shift_start", "In Time", 70, True, True)
            dgv_Shift.CreateTextBox("shift_end", "out Time", 70, True, True)
            dgv_Shift.CreateTextBox("shift_group", "Shift Group", 100, True, True)
            dgv_Shift.CreateTextBox("id", "id", 0, True, False)
            dgv_Shift.CreateTextBox("grp_id", "grp_id", 0, True, False)
            dgv_Shift.Columns("shift_group").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Shift.AllowUserToAddRows = False
            dgv_Shift.MultiSelect = False
            dgv_Shift.AllowUserToResizeRows = False
            dgv_Shift.ColumnHeadersHeight = 2 * 12
            Dt_SearchShiftMst = Dt_ShiftMst.Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)

        End Try

        Try
            ' This block and the pay group block bind without first setting DataSource to Nothing,
            ' unlike the grids above.
            Dt_EmpGrp = New DataTable
            Using obj As New BCLCommonMaster(G_ConString, "SELECT_EMPGRP", strDbType, intGlobalUserID)
                Dt_EmpGrp = obj.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_EmpGrp.DataSource = Dt_EmpGrp
            dgv_EmpGrp.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_EmpGrp.CreateTextBox("name", "Emp Group", 100, True, True)
            dgv_EmpGrp.CreateTextBox("id", "id", 0, True, False)
            dgv_EmpGrp.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_EmpGrp.AllowUserToAddRows = False
            dgv_EmpGrp.MultiSelect = False
            dgv_EmpGrp.AllowUserToResizeRows = False
            dgv_EmpGrp.ColumnHeadersHeight = 2 * 12
            Dt_SearchEmpGrp = Dt_EmpGrp.Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            ' Pay groups repeat the employee group steps with their own query name and caption.
            Dt_PayGrp = New DataTable
            Using obj As New BCLCommonMaster(G_ConString, "SELECT_PAYGRP", strDbType, intGlobalUserID)
                Dt_PayGrp = obj.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_PayGrp.DataSource = Dt_PayGrp
            dgv_PayGrp.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_PayGrp.CreateTextBox("name", "Pay Group", 100, True, True)
            dgv_PayGrp.CreateTextBox("id", "id", 0, True, False)
            dgv_PayGrp.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_PayGrp.AllowUserToAddRows = False
            dgv_PayGrp.MultiSelect = False
            dgv_PayGrp.AllowUserToResizeRows = False
            dgv_PayGrp.ColumnHeadersHeight = 2 * 12
            Dt_SearchPayGrp = Dt_PayGrp.Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        ' Dt_EmpGroup is only loaded here and is not bound to any grid in this method.
        Try
            Dt_EmpGroup = New DataTable
            ' EMPCATEGORY_COMBO passes 1 as the user argument, like the grade and shift queries.
            Using obj As New BCLCommonMaster(G_ConString, "EMPCATEGORY_COMBO", strDbType, 1)
                Dt_EmpGroup = obj.GetMaster(0, strDbType).Tables("Master_info")
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the employee grid. It resolves intBranchID from the combo text and loads the full
    ''' REP_EMP_LIST table. It then keeps only rows whose branch_id belongs to a real branch in
    ''' Dt_Branch, binds the result to dgv_EmpList and stores a copy in Dt_SearchEmpList. If
    ''' Dt_Branch was never loaded, the Select call throws and the Catch shows the error.
    ''' </summary>
    Private Sub Fill_GridEmployee()
        Dim arrRow As DataRow()
        Try
            ' The branch id is found by the displayed name. If no row matches, 0 is used, the same
            ' id as the "All" row.
            arrRow = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If arrRow.Length > 0 Then
                ' If several branches share the displayed name, the first match supplies the id.
                intBranchID = arrRow(0).Item("id")
            Else
                intBranchID = 0
            End If
            ' The employee list comes back unfiltered, and all branch filtering happens in memory
            ' below.
            Using obj As New BCLCommonMaster(G_ConString, "REP_EMP_LIST", strDbType, intGlobalUserID)
                Dt_EmpList = obj.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            strBranchID = New System.Text.StringBuilder
            ' Collects the id of every row in Dt_Branch except the "All" row (id 0), whatever
            ' branch is selected. For ids 0, 3 and 5 this builds "3,5,".
            For intRow = 0 To Dt_Branch.Rows.Count - 1
                intRec = IIf(IsDBNull(Dt_Branch.Rows(intRow).Item("id").ToString), 0, Dt_Branch.Rows(intRow).Item("id").ToString)
                ' Each kept id is followed by a comma, and Mid later removes the last one.
                If intRec <> 0 Then strBranchID.Append(Dt_Branch.Rows(intRow).Item("id").ToString + ",")
            Next
            ' With no real branches the list becomes "0,", giving the filter "branch_id in (0)"
            ' instead of an empty IN list.
            If strBranchID.Length = 0 Then strBranchID.Append(0 & ",")

            ' Mid drops the trailing comma, so "3,5," becomes "branch_id in (3,5) ". A trailing
            ' comma is always present, so the length is at least 1 here.
            Dt_EmpList.DefaultView.RowFilter = "branch_id in (" & Mid(strBranchID.ToString(), 1, strBranchID.Length - 1) & ") "
            ' Replaces Dt_EmpList with a filtered copy, so the grid and Dt_SearchEmpList hold only
            ' the matching rows.
            Dt_EmpList = Dt_EmpList.DefaultView.ToTable
            ' The grid is unbound before the column order of the new table changes.
            dgv_EmpList.DataSource = Nothing
            ' The checkbox column is moved to ordinal 0 before binding so that it is the first
            ' column. Freezing it below then keeps only it fixed while scrolling.
            Dt_EmpList.Columns("chk").SetOrdinal(0)
            dgv_EmpList.DataSource = Dt_EmpList
            ' Date cells display day first. For example, the fifth day of the third month appears
            ' as 05/03 followed by the year.
            dgv_EmpList.GridDateFormat = "dd/MM/yyyy"
            ' The "chk" column must exist in Dt_EmpList, since SetOrdinal above already used it.
            ' Otherwise Columns("chk") returns Nothing and the call throws.
            dgv_EmpList.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 110, True, True)
            dgv_EmpList.CreateTextBox("Card No", "Card No", 110, True, True)
            dgv_EmpList.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            dgv_EmpList.CreateTextBox("Father Name", "Father Name", 200, True, True)
            dgv_EmpList.CreateTextBox("Birth Date", "Birth Date", 80, True, True)
            dgv_EmpList.CreateTextBox("Joining Date", "Joining Date", 95, True, True)
            dgv_EmpList.CreateTextBox("Employment Type", "Employment Type", 120, True, False)
            ' The zero-width id columns keep each employee's keys on the row, so code reading the
            ' grid can get them without showing them.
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
            ' These date pickers use MM/dd/yyyy, while GridDateFormat above is dd/MM/yyyy.
            dgv_EmpList.CreateDatePicker("left_date", "left_date", 0, True, False, "MM/dd/yyyy")
            dgv_EmpList.CreateDatePicker("join_date", "join_date", 0, True, False, "MM/dd/yyyy")
            dgv_EmpList.CreateTextBox("row_num", "row_num", 0, True, False)
            dgv_EmpList.CreateTextBox("WorkingYear", "WorkingYear", 0, True, False)
            dgv_EmpList.CreateTextBox("PfValidity", "PfValidity", 0, True, False)
            dgv_EmpList.CreateTextBox("EsicValidity", "EsicValidity", 0, True, False)
            dgv_EmpList.MultiSelect = False
            dgv_EmpList.AllowUserToResizeRows = False
            dgv_EmpList.ColumnHeadersHeight = 2 * 12
            ' Freezing works on the leading columns, so only "chk" stays fixed because it sits at
            ' ordinal 0.
            dgv_EmpList.Columns("chk").Frozen = True
            dgv_EmpList.Columns("Employee Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' The search copy holds only the branch-filtered rows, not the full REP_EMP_LIST
            ' result.
            Dt_SearchEmpList = Dt_EmpList.Copy()
        Catch ex As Exception
            ' After a failure, the grid may already be unbound or partly configured, because the
            ' steps before the error are not undone.
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Recreates the stored procedure MySP_EmployeeInfoList through BCLCreateDatabase. The drop and
    ''' the create are sent as two separate batches, because CREATE PROCEDURE must be the first
    ''' statement in its batch.
    ''' </summary>
    Private Sub SP_EmployeeInfo()
        Try
            ' CREATE PROCEDURE fails if the procedure already exists, so any old copy is dropped
            ' first. The sysobjects check turns the drop into a no-op on the first run. A failed
            ' drop is only shown in a message box, and the create below still runs.
            strSql = "if exists (select * from dbo.sysobjects where id = object_id(N'[dbo].MySP_EmployeeInfoList') and OBJECTPROPERTY(id, N'IsProcedure') = 1) drop procedure [dbo].MySP_EmployeeInfoList "
            ' Each statement gets its own BCLCreateDatabase instance. The inner Try only reports
            ' ExecuteQry failures, so the outer Catch sees constructor or dispose failures.
            Using objQc As New BCLCreateDatabase(G_ConString, "SQL")
                Try
                    objQc.ExecuteQry(strSql, "SQL")
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)
                End Try
            End Using

            ' The procedure copies View_Employees into #TempEmp, then converts every column to
            ' NVARCHAR(500) in #EmpInfo. UNPIVOT needs all source columns to share one type.
            ' Dynamic SQL unpivots the @DispFields columns into Field_Name/Field_Value rows for
            ' the employee ids in @EmpList. #EmpInfoFinal lives only inside that EXEC, so its rows
            ' are copied into #EmpInfoResult, which is created outside the EXEC so that its rows
            ' are still there after it returns.
            strSql = "create procedure MySP_EmployeeInfoList @EmpList varchar(8000),@DispFields varchar(8000) as declare @Fields varchar(8000),@position int,@Fldlist varchar(8000),@FldName varchar(100),@sno int set @Fields=@DispFields; SET @position=0; set @sno=1; SET @Fldlist=@Fields; set @Fldlist=replace( @Fldlist,'[',''); set @Fldlist=replace( @Fldlist,']',''); select [Employee Code], [Employee Name] , [Father Name] , [Branch] , [Department] , [Designation] , [Category] , [Birth Date] , [Joining Date] , [EMP Gender] , [Employment Type] , [Grade] , [Card No] , [Mother Name] , [Residencial Address] , [Permanent Address] , [Phone No] , [Mobile No] , [Email ID] , [Extension No] , [Marital Status] , [Blood Group] , [Machine No] , [Bank A/C No] , [Bank Name] , [Branch Name] , [IFSC Code] , [Emergency No] , [Spouse Name] , [Shift Name],[employee_id],[Branch] as VBranch , [Department] as [VDepartment], [Designation] as [VDesignation],[Machine No] as [VMachine No] into #TempEmp from View_Employees SELECT CONVERT(NVARCHAR(500),[Employee Code]) as [Employee Code], CONVERT(NVARCHAR(500),[Employee Name]) as [Employee Name], CONVERT(NVARCHAR(500),[Father Name]) as [Father Name],CONVERT(NVARCHAR(500),[Branch]) as [Branch],CONVERT(NVARCHAR(500),[Department]) as [Department],CONVERT(NVARCHAR(500),[Designation]) as [Designation],CONVERT(NVARCHAR(500),[Category]) as [Category],CONVERT(NVARCHAR(500),[Birth Date]) as [Birth Date],CONVERT(NVARCHAR(500),[Joining Date]) as [Joining Date],CONVERT(NVARCHAR(500),[EMP Gender]) as [EMP Gender],CONVERT(NVARCHAR(500),[Employment Type]) as [Employment Type],CONVERT(NVARCHAR(500),[Grade]) as [Grade],CONVERT(NVARCHAR(500),[Card No]) as [Card No],CONVERT(NVARCHAR(500),[Mother Name]) as [Mother Name],CONVERT(NVARCHAR(500),[Residencial Address]) as [Residencial Address],CONVERT(NVARCHAR(500),[Permanent Address]) as [Permanent Address],CONVERT(NVARCHAR(500),[Phone No]) as [Phone No],CONVERT(NVARCHAR(500),[Mobile No]) as [Mobile No],CONVERT(NVARCHAR(500),[Email ID]) as [Email ID],CONVERT(NVARCHAR(500),[Extension No]) as [Extension No],CONVERT(NVARCHAR(500),[Marital Status]) as [Marital Status],CONVERT(NVARCHAR(500),[Blood Group]) as [Blood Group],CONVERT(NVARCHAR(500),[Machine No]) as [Machine No],CONVERT(NVARCHAR(500),[Bank A/C No]) as [Bank A/C No],CONVERT(NVARCHAR(500),[Bank Name]) as [Bank Name],CONVERT(NVARCHAR(500),[Branch Name]) as [Branch Name],CONVERT(NVARCHAR(500),[IFSC Code]) as [IFSC Code],CONVERT(NVARCHAR(500),[Emergency No]) as [Emergency No],CONVERT(NVARCHAR(500),[Spouse Name]) as [Spouse Name],CONVERT(NVARCHAR(500),[Shift Name]) as [Shift Name],CONVERT(NVARCHAR(500),[VBranch]) as [VBranch],CONVERT(NVARCHAR(500),[VDepartment]) as [VDepartment],CONVERT(NVARCHAR(500),[VDesignation]) as [VDesignation],CONVERT(NVARCHAR(500),[employee_id]) as [employee_id],CONVERT(NVARCHAR(500),[VMachine No]) as [VMachine No] into #EmpInfo FROM #TempEmp create table #EmpInfoResult (sno bigint, Field_Name nvarchar(128), Field_Value nvarchar(500), [employee_id] nvarchar(500), [Employee Code] nvarchar(500), VBranch nvarchar(500), VDepartment nvarchar(500), VDesignation nvarchar(500), [VMachine No] nvarchar(500)); exec ('select ROW_NUMBER() OVER (partition by [Employee Code] ORDER BY  Field_Name ) AS sno,Field_Name,Field_Value,[employee_id],[Employee Code],VBranch,VDepartment,VDesignation,[VMachine No] into #EmpInfoFinal from #EmpInfo unpivot (Field_Value FOR Field_Name IN ('+ @Fields +')) AS unpvt insert into #EmpInfoResult select * from #EmpInfoFinal where employee_id in ('+  @EmpList +')') if (right(@Fldlist,1)<>',') SET @Fldlist=@Fldlist+','; WHILE charindex(',',@Fldlist)>0 BEGIN SET @FldName = cast(substring(@Fldlist,0, charindex(',',@Fldlist)) as varchar(100)) update #EmpInfoResult set sno=@sno where Field_Name = @FldName SET @Fldlist = substring(@Fldlist, charindex(',',@Fldlist)+1, LEN(@Fldlist) - @position); set @sno=@sno+1; End select * from #EmpInfoResult drop table #EmpInfoResult "
            ' Inside the procedure, the loop walks @Fldlist with its brackets stripped, because
            ' Field_Name values from UNPIVOT carry no brackets. It overwrites sno with each
            ' field's position in the list. For "[Grade],[Branch]" the list becomes
            ' "Grade,Branch,", so Grade rows get sno 1 and Branch rows get sno 2.
            Using objQc As New BCLCreateDatabase(G_ConString, "SQL")
                Try
                    ' A failure here is shown in a message box and the method returns normally, so
                    ' callers cannot tell whether the procedure exists.
                    objQc.ExecuteQry(strSql, "SQL")
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)
                End Try
            End Using

        Catch ex As Exception
            ' Reached only for errors outside the two inner Try blocks, such as a
            ' BCLCreateDatabase constructor that throws.
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
