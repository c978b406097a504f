Imports BCLWorkforce
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Text
Imports talleNex.BCLReportScheduler
Partial Public Class frmReportScheduler
    Inherits System.Windows.Forms.Form

#Region "Common Function"

    Private Sub SP_EmployeeInfo()
        Try
            ' CREATE PROCEDURE fails if the procedure already exists, so it is dropped first. A
            ' failed drop only shows a message, and the create still runs.
            strSql = "if exists (select * from dbo.sysobjects where id = object_id(N'[dbo].MySP_EmployeeInfoList') and OBJECTPROPERTY(id, N'IsProcedure') = 1) drop procedure [dbo].MySP_EmployeeInfoList "
            Using db As New BCLWorkforce.BCLCreateDatabase(G_ConString, "SQL")
                Try
                    ' strSql is the shared field, and it is overwritten below with the create
                    ' script once this drop has run.
                    db.ExecuteQry(strSql, "SQL")
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)
                End Try
            End Using

            ' The procedure copies View_Employees into #TempEmp, then casts every column to
            ' NVARCHAR(500) in #EmpInfo, because UNPIVOT needs all listed columns to share one
            ' type. #EmpInfoResult is created empty (where 1=0) outside the EXEC, because a temp
            ' table made inside dynamic SQL is dropped when that batch ends. The EXEC unpivots,
            ' filters by @EmpList and inserts into it. The loop then sets sno to each field's
            ' position in @DispFields with brackets stripped: '[Grade],[Branch]' becomes
            ' 'Grade,Branch,', so Grade rows get sno 1 and Branch rows get 2.
            strSql = "create procedure MySP_EmployeeInfoList " & _
                    "@EmpList varchar(8000)," & _
                    "@DispFields varchar(8000) as " & _
                    "declare @Fields varchar(8000),@position int,@Fldlist varchar(8000),@FldName varchar(100),@sno int " & _
                            "set @Fields=@DispFields; SET @position=0; set @sno=1; SET @Fldlist=@Fields; set @Fldlist=replace( @Fldlist,'[',''); set @Fldlist=replace( @Fldlist,']',''); " & _
                    "select [Employee Code], [Employee Name] , [Father Name] , [Branch] , [Department] , [Designation] , [Category] , [Birth Date] , [Joining Date] , [EMP Gender] , [Employment Type] , [Grade] , [Card No] , [Mother Name] , [Residencial Address] , [Permanent Address] , [Phone No] , [Mobile No] , [Email ID] , [Extension No] , [Marital Status] , [Blood Group] , [Machine No] , [Bank A/C No] , [Bank Name] , [Branch Name] , [IFSC Code] , [Emergency No] , [Spouse Name] , [Shift Name],[employee_id],[Branch] as VBranch , [Department] as [VDepartment], [Designation] as [VDesignation],[Machine No] as [VMachine No] into #TempEmp from View_Employees " & _
                    "SELECT CONVERT(NVARCHAR(500),[Employee Code]) as [Employee Code], CONVERT(NVARCHAR(500),[Employee Name]) as [Employee Name], CONVERT(NVARCHAR(500),[Father Name]) as [Father Name],CONVERT(NVARCHAR(500),[Branch]) as [Branch],CONVERT(NVARCHAR(500),[Department]) as [Department],CONVERT(NVARCHAR(500),[Designation]) as [Designation],CONVERT(NVARCHAR(500),[Category]) as [Category],CONVERT(NVARCHAR(500),[Birth Date]) as [Birth Date],CONVERT(NVARCHAR(500),[Joining Date]) as [Joining Date],CONVERT(NVARCHAR(500),[EMP Gender]) as [EMP Gender],CONVERT(NVARCHAR(500),[Employment Type]) as [Employment Type],CONVERT(NVARCHAR(500),[Grade]) as [Grade],CONVERT(NVARCHAR(500),[Card No]) as [Card No],CONVERT(NVARCHAR(500),[Mother Name]) as [Mother Name],CONVERT(NVARCHAR(500),[Residencial Address]) as [Residencial Address],CONVERT(NVARCHAR(500),[Permanent Address]) as [Permanent Address],CONVERT(NVARCHAR(500),[Phone No]) as [Phone No],CONVERT(NVARCHAR(500),[Mobile No]) as [Mobile No],CONVERT(NVARCHAR(500),[Email ID]) as [Email ID],CONVERT(NVARCHAR(500),[Extension No]) as [Extension No],CONVERT(NVARCHAR(500),[Marital Status]) as [Marital Status],CONVERT(NVARCHAR(500),[Blood Group]) as [Blood Group],CONVERT(NVARCHAR(500),[Machine No]) as [Machine No],CONVERT(NVARCHAR(500),[Bank A/C No]) as [Bank A/C No],CONVERT(NVARCHAR(500),[Bank Name]) as [Bank Name],CONVERT(NVARCHAR(500),[Branch Name]) as [Branch Name],CONVERT(NVARCHAR(500),[IFSC Code]) as [IFSC Code],CONVERT(NVARCHAR(500),[Emergency No]) as [Emergency No],CONVERT(NVARCHAR(500),[Spouse Name]) as [Spouse Name],CONVERT(NVARCHAR(500),[Shift Name]) as [Shift Name],CONVERT(NVARCHAR(500),[VBranch]) as [VBranch],CONVERT(NVARCHAR(500),[VDepartment]) as [VDepartment],CONVERT(NVARCHAR(500),[VDesignation]) as [VDesignation],CONVERT(NVARCHAR(500),[employee_id]) as [employee_id],CONVERT(NVARCHAR(500),[VMachine No]) as [VMachine No] into #EmpInfo FROM #TempEmp " & _
                    "select cast(0 as bigint) as sno, cast('' as nvarchar(128)) as Field_Name, [VBranch] as Field_Value, [employee_id], [Employee Code], VBranch, VDepartment, VDesignation, [VMachine No] into #EmpInfoResult from #EmpInfo where 1=0 " & _
                    "exec ('select ROW_NUMBER() OVER (partition by [Employee Code] ORDER BY  Field_Name ) AS sno,Field_Name,Field_Value,[employee_id],[Employee Code],VBranch,VDepartment,VDesignation,[VMachine No] into #EmpInfoFinal from #EmpInfo unpivot (Field_Value FOR Field_Name IN ('+ @Fields +')) AS unpvt insert into #EmpInfoResult select * from #EmpInfoFinal where employee_id in ('+  @EmpList +')') " & _
                    "if (right(@Fldlist,1)<>',') SET @Fldlist=@Fldlist+','; " & _
                    "WHILE charindex(',',@Fldlist)>0 " & _
                    "BEGIN " & _
                    "SET @FldName = cast(substring(@Fldlist,0, charindex(',',@Fldlist)) as varchar(100)) " & _
                    "update #EmpInfoResult set sno=@sno where Field_Name = @FldName " & _
                    "SET @Fldlist = substring(@Fldlist, charindex(',',@Fldlist)+1, LEN(@Fldlist) - @position); " & _
                    "set @sno=@sno+1; " & _
                    "End " & _
                    "select * from #EmpInfoResult " & _
                    "drop table #EmpInfoResult "

            ' A create error is shown in a message box and not passed on to the caller.
            Using db As New BCLWorkforce.BCLCreateDatabase(G_ConString, "SQL")
                Try
                    db.ExecuteQry(strSql, "SQL")
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)
                End Try
            End Using

        Catch ex As Exception
            ' Reached only by errors outside the two inner Try blocks, such as a failure while
            ' constructing a BCLCreateDatabase.
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub Chk_PrintOptionComp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_PrintOptionComp.CheckedChanged
        ' Skipped until the form is created, so setting Checked in the designer does not resize
        ' the panel.
        If Not Me.Created Then Exit Sub
        Dim Cb As CheckBox
        Dim Len As Control
        ' Len is the check box's parent container, the one that is collapsed or expanded. It comes
        ' from sender, while the collapsed size always comes from Chk_PrintOptionComp.
        Len = CType(sender, Control).Parent
        Cb = CType(sender, CheckBox)
        If Cb.Checked = True Then
            Len.AutoSize = True
            Cb.Text = "Print Option (<<)"
        Else
            ' Collapses the parent to just fit the check box, with 1 pixel of height and 4 of
            ' width to spare. Checking it again lets AutoSize show the whole panel.
            Len.AutoSize = False
            Len.Height = Chk_PrintOptionComp.Height + 1
            Len.Width = Chk_PrintOptionComp.Width + 4
            Cb.Text = "Print Option (>>)"
        End If
    End Sub

    ''' <summary>
    ''' Close runs the form's closing events. Dispose then releases the form and its controls, so
    ''' this instance cannot be shown again.
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            Me.Close()
            Me.Dispose()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the filter combos, starting with the fixed lists. It then reads the device, leave and
    ''' branch masters through BCLCommonMaster into Dt_Device, Dt_Leave and Dt_Branch, and builds
    ''' the week-day list last. Dt_Device is the table Get_DeviceID later searches by name. Each
    ''' list starts with its first entry selected when it has any rows.
    ''' </summary>
    Private Sub Fill_AllCombo()
        ' Filling Punch From
        Try
            ' Clearing first keeps a repeated call from adding the fixed entries twice.
            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Date Wise")
            ddl_FilterBy.Items.Add("Period Wise")
            ddl_FilterBy.Items.Add("Month Wise")
            ' Index 0, Date Wise, is the starting filter.
            ddl_FilterBy.SelectedIndex = 0

            Lbl_PunchType.text = "Punch Status"
            ddl_PunchType.Items.Clear()
            ddl_PunchType.Items.Add("All Punch")
            ddl_PunchType.Items.Add("Missed Punch")
            ddl_PunchType.Items.Add("Complete Punch")
            ddl_PunchType.SelectedIndex = 0

            Lbl_PunchFrom.Text = "Punch From"
            ddl_PunchFrom.Items.Clear()
            ddl_PunchFrom.Items.Add("All")
            ddl_PunchFrom.Items.Add("Device")
            ddl_PunchFrom.Items.Add("Manual")
            ddl_PunchFrom.SelectedIndex = 0

            ddl_GroupBy.Items.Clear()
            ddl_GroupBy.Items.Add("Group by Location")
            ddl_GroupBy.Items.Add("Group by Department")
            ddl_GroupBy.Items.Add("Group by Designation")
            ddl_GroupBy.Items.Add("Group by Machine Code")
            ddl_GroupBy.Items.Add("Without Grouping")
            ' Index 0, Group by Location, is the default grouping.
            ddl_GroupBy.SelectedIndex = 0

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        'Fill Machine combo
        Try
            ' Each block has its own Try, so a failure loading one list does not stop the lists
            ' before it from filling.
            Using cmpmstr As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DEVICE", strDatabaseType, 1)
                ' Only the Master_info table of the GetMaster result is kept. The BCLCommonMaster
                ' instance is disposed once it has been read.
                Dt_Device = cmpmstr.GetMaster(Nothing, strDatabaseType).Tables("Master_info")
            End Using
            With ddl_MachineNo
                ' SelectedIndex is cleared before Items.Clear and the new source, so no stale
                ' selection survives the reload.
                .SelectedIndex = -1
                .Items.Clear()
                .LoadingType = CustomComboBox.CaricamentoCombo.DynamicLoading
                ' Every CustomComboBox here is given its name column first and its id column
                ' second: dev_name/dev_id, disp_name/id, name/id.
                .SourceDataString = New String(1) {"dev_name", "dev_id"}
                .SourceDataTable = Dt_Device
                ' An empty device table leaves the combo with nothing selected.
                If Dt_Device.Rows.Count > 0 Then
                    .SelectedIndex = 0
                End If
            End With
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        'Fill Leave
        Try
            Using LeaveMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVEREP", strDatabaseType, 1)
                ' The table returned for LEAVEREP is then changed in memory by the ALL row
                ' inserted below.
                Dt_Leave = LeaveMaster.GetMaster(Nothing, strDatabaseType).Tables("Master_info")
            End Using
            With ddl_Leave
                .SelectedIndex = -1
                .Items.Clear()
                .LoadingType = CustomComboBox.CaricamentoCombo.DynamicLoading
                .SourceDataString = New String(1) {"disp_name", "id"}
                Dim Dr As DataRow
                ' NewRow gives the row the leave table's columns, so disp_name and id can be set
                ' on it.
                Dr = Dt_Leave.NewRow
                Dr("disp_name") = "ALL"
                ' The "ALL" row with id -999 goes in at index 0, so selecting index 0 below picks
                ' "ALL". The row count is therefore at least 1.
                Dr("id") = "-999"
                Dt_Leave.Rows.InsertAt(Dr, 0)
                .SourceDataTable = Dt_Leave
                If Dt_Leave.Rows.Count > 0 Then
                    .SelectedIndex = 0
                End If
            End With

            'Fill Machine combo
            Using cmpmstr As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DEVICE", strDatabaseType, 1)
                Dt_Device = cmpmstr.GetMaster(Nothing, strDatabaseType).Tables("Master_info")
            End Using
            With ddl_MachineNo
                .SelectedIndex = -1
                .Items.Clear()
                .LoadingType = CustomComboBox.CaricamentoCombo.DynamicLoading
                .SourceDataString = New String(1) {"dev_name", "dev_id"}
                .SourceDataTable = Dt_Device
                If Dt_Device.Rows.Count > 0 Then
                    .SelectedIndex = 0
                End If
            End With

            'Fill Branch
            Dim dr1 As DataRow
            Dt_Branch = New DataTable
            Using BranchList As New BCLWorkforce.BCLCommonMaster(G_ConString, "BRANCH", strDatabaseType, 1)
                Dt_Branch = BranchList.GetMaster(Nothing, strDatabaseType).Tables("Master_info")
            End Using
            ' id 0 marks the "All" branch entry.
            dr1 = Dt_Branch.NewRow()
            dr1("id") = 0
            dr1("name") = "All"
            Dt_Branch.Rows.Add(dr1)
            ' Unlike the leave ALL row, this row is appended at the end, so its place at index 0
            ' relies on SortTable ordering the table by id.
            SortTable(Dt_Branch, "id")
            With ddl_Branch
                .SelectedIndex = -1
                .Items.Clear()
                .LoadingType = CustomComboBox.CaricamentoCombo.DynamicLoading
                .SourceDataString = New String(1) {"name", "id"}
                .SourceDataTable = Dt_Branch
                ' Counts combo items rather than table rows. The All row keeps the table from
                ' being empty either way.
                If .Items.Count > 0 Then .SelectedIndex = 0
            End With

            'Filling Week Day
            Dim Dt As New DataTable
            ddlWeekDay.Items.Clear()
            ' Columns added without a type hold strings, so the selected value is text such as
            ' "2", not a number.
            Dt.Columns.Add("Name")
            Dt.Columns.Add("No")
            ' The values use the Sunday = 1 … Saturday = 7 numbering while the display starts on
            ' Monday. Keep each day's value if the rows are reordered.
            Dt.Rows.Add("Monday", "2")
            Dt.Rows.Add("Tuesday", "3")
            Dt.Rows.Add("Wednesday", "4")
            Dt.Rows.Add("Thursday", "5")
            Dt.Rows.Add("Friday", "6")
            Dt.Rows.Add("Saturday", "7")
            Dt.Rows.Add("Sunday", "1")
            ' Unlike the lists above, this one is bound through DataSource, DisplayMember and
            ' ValueMember. Index 0 selects Monday, whose value is "2".
            ddlWeekDay.DataSource = Dt
            ddlWeekDay.DisplayMember = "Name"
            ddlWeekDay.ValueMember = "No"
            If ddlWeekDay.Items.Count > 0 Then
                ddlWeekDay.SelectedIndex = 0
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Space As String = String.Empty

    ''' <summary>
    ''' Sets none of the fields the other constructor sets, so blnLoad, the call type and the
    ''' database type keep whatever values their declarations give.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Stores the call type, report group id, selected-record table and database type before the
    ''' designer code runs. The database type defaults to "SQL", and Fill_AllCombo passes it to each
    ''' BCLCommonMaster it creates.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal intGroupID As Integer, ByVal Dt_SelectedRecord As DataTable, Optional ByVal strDbtype As String = "SQL")
        ' blnLoad is set before InitializeComponent, so the select-all handlers do nothing while
        ' the designer sets up check boxes.
        blnLoad = True
        strCallType = strCall
        strDatabaseType = strDbtype
        intReportGroupID = intGroupID
        ' DtSelectedRecord refers to the caller's DataTable itself, so changes made through either
        ' reference are seen by both.
        DtSelectedRecord = Dt_SelectedRecord
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub Get_EmployeeID_List()
        Try
            ' A new builder on each call, so ids from an earlier call never carry over.
            strBuildEmp = New StringBuilder
            For intRow = 0 To dgv_EmpList.Rows.Count - 1
                ' A DBNull tick cell counts as unticked. Only rows whose value equals 1 are added.
                If IsDBNull(dgv_EmpList.[Item]("chk", intRow).Value) Then
                    intRec = 0
                Else
                    intRec = dgv_EmpList.[Item]("chk", intRow).Value
                End If
                ' Only a value of exactly 1 is added. A tick value of 2, for example, passes the
                ' first test but fails the second.
                If intRec <> 0 AndAlso dgv_EmpList.[Item]("chk", intRow).Value = 1 Then
                    ' Each id is followed by a comma, and the final comma is trimmed after the
                    ' loop.
                    strBuildEmp.Append(dgv_EmpList.[Item]("employee_id", intRow).Value & ",")
                End If
            Next
            If strBuildEmp.Length = 0 Then
                ' With nothing ticked the list becomes "0", so an IN list built from it is never
                ' empty.
                strBuildEmp.Append(0 & ",")
            End If
            ' Removes the trailing comma. For example, ids 5 and 9 give "5,9," and then "5,9".
            strEmpID = Mid(strBuildEmp.ToString, 1, strBuildEmp.Length - 1)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets strDevID to the dev_id of the device whose dev_name matches the machine combo's trimmed
    ''' text. It searches Dt_Device as Fill_AllCombo loaded it.
    ''' </summary>
    Private Sub Get_DeviceID()
        Try
            ' Single quotes are doubled so a device name containing one still forms a valid
            ' DataTable.Select literal.
            Dim drr As DataRow() = Dt_Device.[Select]("dev_name='" & ddl_MachineNo.Text.Trim.Replace("'", "''") & "'")
            ' If two devices share a name, the first match wins. If none match, the id falls back
            ' to "0".
            If drr.Length > 0 Then
                strDevID = drr(0)("dev_id")
            Else
                strDevID = "0"
            End If
        Catch ex As Exception
            ' On an error strDevID keeps its earlier value, because neither branch ran.
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets every chk cell in dgv_Company to 1 or 0 to match the select-all box, then reruns
    ''' Filter_EmployeeList. Unlike the branch, department, designation and grade handlers, it also
    ''' points Dt_SearchCompany back at the full Dt_Company before filtering.
    ''' </summary>
    Private Sub chk_AllComp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllComp.CheckedChanged
        Try
            ' Skipped while loading, so grids filled at start-up keep their own tick values.
            If blnLoad = True Then Exit Sub
            If chk_AllComp.Checked = True Then
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Dt_SearchCompany = New DataTable
            ' Dt_SearchCompany now refers to the same table as Dt_Company, not a copy.
            Dt_SearchCompany = Dt_Company
            ' Runs once, after every row has been changed, so the employee grid is filtered
            ' against the complete new selection.
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the company handler but for dgv_Branch, with no search table reset. The 1
    ''' and 0 written here are the same tick values Get_EmployeeID_List tests for in the employee
    ''' grid.
    ''' </summary>
    Private Sub chk_AllBranch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllBranch.CheckedChanged
        Try
            ' Ignored while blnLoad is True, as in the company handler.
            If blnLoad = True Then Exit Sub
            If chk_AllBranch.Checked = True Then
                For intRowCheck = 0 To dgv_Branch.Rows.Count - 1
                    dgv_Branch.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Branch.Rows.Count - 1
                    dgv_Branch.Item("chk", intRowCheck).Value = 0
                Next
            End If
            ' Refilters the employee list once, after all branch rows are set.
            Filter_EmployeeList()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same select-all pattern for dgv_Department. Every row is set before the single refilter.
    ''' </summary>
    Private Sub chk_AllDept_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllDept.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllDept.Checked = True Then
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same select-all pattern for dgv_Designation, followed by one Filter_EmployeeList call.
    ''' </summary>
    Private Sub chk_AllDesig_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllDesig.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllDesig.Checked = True Then
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same select-all pattern for dgv_Grade. It is ignored while blnLoad is True and refilters the
    ''' employee list once at the end.
    ''' </summary>
    Private Sub chk_AllGrade_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllGrade.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllGrade.Checked = True Then
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

End Class
