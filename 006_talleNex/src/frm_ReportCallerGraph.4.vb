' Drives a graph-report form: the user ticks employees in dgv_EmpList, picks a grouping, a report
' kind, one or more chart types and a date filter, and btn_Generate_Click turns these into
' Parameter1 to Parameter5 plus a date range for frmReportsViewer. The date filter handler and
' both date pickers share the blnDtp_To flag, which stops the pickers' ValueChanged events from
' re-entering the handler while it rewrites their values. Get_EmployeeID_List turns the ticked
' rows into a comma-separated id string in strEmpID. SP_EmployeeInfo separately drops and
' recreates a SQL Server procedure that returns chosen employee fields as one row per field.
Imports System.data.sqlclient
Imports System.Text
Imports Oracle.DataAccess.Client
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports BCLWorkforce
Imports System.Drawing.Printing
Imports excel = Microsoft.Office.Interop.Excel

Partial Public Class frm_ReportCallerGraph
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Of these lookup tables, Fill_AllCombo fills Dt_Device; the Search tables and the ID builders
    ''' below have no code here that reads or writes them.
    ''' </summary>
    Dim Dt_Company As New DataTable
    Dim Dt_Branch As New DataTable
    Dim Dt_Department As New DataTable
    Dim Dt_Designation As New DataTable
    Dim Dt_PayGrp As New DataTable
    Dim Dt_EmpGrp As New DataTable
    Dim Dt_Grade As New DataTable
    Dim Dt_EmpList As New DataTable
    Dim Dt_ShiftGroup As New DataTable
    Dim Dt_ShiftMst As New DataTable
    Dim Dt_CompImage As New DataTable
    Dim Dt_Device As New DataTable
    Dim Dt_PrintOption As New DataTable
    'Search Functionality
    Dim Dt_SearchCompany As New DataTable
    Dim Dt_SearchBranch As New DataTable
    Dim Dt_SearchEmpGrp As New DataTable
    Dim Dt_SearchPayGrp As New DataTable
    Dim Dt_SearchDepartment As New DataTable
    Dim Dt_SearchDesignation As New DataTable
    Dim Dt_SearchGrade As New DataTable
    Dim Dt_SearchEmpList As New DataTable
    Dim Dt_SearchShiftGroup As New DataTable
    Dim Dt_SearchShiftMst As New DataTable
    Dim Dt_EmpGroup As New DataTable
    Dim Dt_EmpGroupA As New DataTable
    ''' <summary>
    ''' Get_EmployeeID_List replaces this builder with a new one on every call, so ids never pile up
    ''' across clicks.
    ''' </summary>
    Dim strBuildEmp As New StringBuilder
    '---------------------------------
    Dim strBranchID As New StringBuilder
    Dim strDeptID As New StringBuilder
    Dim strDesigId As New StringBuilder
    Dim strGradId As New StringBuilder
    Dim strCompID As New StringBuilder
    Dim strShiftGrpID As New StringBuilder
    Dim strEmpGrpID As New StringBuilder
    Dim strPayGrpID As New StringBuilder
    Dim strShiftID As New StringBuilder
    Dim strEmpGroupID As New StringBuilder
    Dim TotalCheckBoxes As Integer = 0
    Dim TotalCheckedCheckBoxes As Integer = 0
    Dim IsHeaderCheckBoxClicked As Boolean = False

    ''' <summary>
    ''' Builds the procedure's text in strSql and runs it in two batches, the drop and then the
    ''' create; it only defines MySP_EmployeeInfoList and does not call it.
    ''' </summary>
    Private Sub SP_EmployeeInfo()
        Try
            ' The drop runs as its own batch because CREATE PROCEDURE has to be the first
            ' statement of a batch in SQL Server. If the drop fails, its message is shown and the
            ' create is still attempted.
            strSql = "if exists (select * from dbo.sysobjects where id = object_id(N'[dbo].MySP_EmployeeInfoList') and OBJECTPROPERTY(id, N'IsProcedure') = 1) drop procedure [dbo].MySP_EmployeeInfoList "
            Using DB As New BCLCreateDatabase(G_ConString, "SQL")
                Try
                    DB.ExecuteQry(strSql, "SQL")
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)
                End Try
            End Using

            ' @EmpList is pasted into an IN list and @DispFields into the UNPIVOT column list, so
            ' both are expected as comma-separated text, ids for the first and bracketed column
            ' names for the second.
            strSql = "create procedure MySP_EmployeeInfoList @EmpList varchar(8000),@DispFields varchar(8000) " & _
          "as declare @Fields varchar(8000),@position int,@Fldlist varchar(8000),@FldName varchar(100),@sno int "
            strSql = strSql & "set @Fields=@DispFields; SET @position=0; set @sno=1; SET @Fldlist=@Fields;"
            ' @Fldlist is @DispFields without brackets; the WHILE loop later walks it to renumber
            ' sno so the rows follow the caller's field order rather than the alphabetical
            ' ROW_NUMBER order. For "[Grade],[Branch]" the list becomes "Grade,Branch,", Grade
            ' rows get sno 1 and Branch rows get sno 2. @position stays 0, so each substring keeps
            ' everything after the first comma.
            strSql = strSql & " set @Fldlist=replace( @Fldlist,'[',''); set @Fldlist=replace( @Fldlist,']',''); "

            ' Branch, Department, Designation and Machine No are copied under V names so that they
            ' stay as plain columns on every unpivoted row even when the originals are among the
            ' unpivoted @Fields.
            strSql = strSql & "select [Employee Code], [Employee Name] ," & _
                          " [Father Name] , [Branch] , [Department] ," & _
             " [Designation] , [Category] , [Birth Date] ," & _
             " [Joining Date] , [EMP Gender] , [Employment Type] ," & _
             " [Grade] , [Card No] , [Mother Name] ," & _
             " [Residencial Address] , [Permanent Address] , [Phone No] ," & _
             " [Mobile No] , [Email ID] , [Extension No] ," & _
             " [Marital Status] , [Blood Group] , [Machine No] ," & _
             " [Bank A/C No] , [Bank Name] , [Branch Name] ," & _
             " [IFSC Code] , [Emergency No] , [Spouse Name] , [Shift Name],[employee_id],[Branch] as VBranch , [Department] as [VDepartment], [Designation] as [VDesignation],[Machine No] as [VMachine No] " & _
                          "into #TempEmp from View_Employees"

            ' UNPIVOT needs all listed columns to share one type, so every column is cast to
            ' NVARCHAR(500) before the dynamic batch unpivots them.
            strSql = strSql & " SELECT CONVERT(NVARCHAR(500),[Employee Code]) as [Employee Code], CONVERT(NVARCHAR(500),[Employee Name]) as [Employee Name], " & _
                  "CONVERT(NVARCHAR(500),[Father Name]) as [Father Name],CONVERT(NVARCHAR(500),[Branch]) as [Branch],CONVERT(NVARCHAR(500),[Department]) as [Department]," & _
                  "CONVERT(NVARCHAR(500),[Designation]) as [Designation],CONVERT(NVARCHAR(500),[Category]) as [Category],CONVERT(NVARCHAR(500),[Birth Date]) as [Birth Date]," & _
                  "CONVERT(NVARCHAR(500),[Joining Date]) as [Joining Date],CONVERT(NVARCHAR(500),[EMP Gender]) as [EMP Gender],CONVERT(NVARCHAR(500),[Employment Type]) as [Employment Type]," & _
                  "CONVERT(NVARCHAR(500),[Grade]) as [Grade],CONVERT(NVARCHAR(500),[Card No]) as [Card No],CONVERT(NVARCHAR(500),[Mother Name]) as [Mother Name]," & _
                  "CONVERT(NVARCHAR(500),[Residencial Address]) as [Residencial Address],CONVERT(NVARCHAR(500),[Permanent Address]) as [Permanent Address],CONVERT(NVARCHAR(500),[Phone No]) as [Phone No]," & _
                  "CONVERT(NVARCHAR(500),[Mobile No]) as [Mobile No],CONVERT(NVARCHAR(500),[Email ID]) as [Email ID],CONVERT(NVARCHAR(500),[Extension No]) as [Extension No]," & _
                  "CONVERT(NVARCHAR(500),[Marital Status]) as [Marital Status],CONVERT(NVARCHAR(500),[Blood Group]) as [Blood Group],CONVERT(NVARCHAR(500),[Machine No]) as [Machine No]," & _
                  "CONVERT(NVARCHAR(500),[Bank A/C No]) as [Bank A/C No],CONVERT(NVARCHAR(500),[Bank Name]) as [Bank Name],CONVERT(NVARCHAR(500),[Branch Name]) as [Branch Name]," & _
                  "CONVERT(NVARCHAR(500),[IFSC Code]) as [IFSC Code],CONVERT(NVARCHAR(500),[Emergency No]) as [Emergency No],CONVERT(NVARCHAR(500),[Spouse Name]) as [Spouse Name]," & _
                  "CONVERT(NVARCHAR(500),[Shift Name]) as [Shift Name],CONVERT(NVARCHAR(500),[VBranch]) as [VBranch],CONVERT(NVARCHAR(500),[VDepartment]) as [VDepartment]," & _
                  "CONVERT(NVARCHAR(500),[VDesignation]) as [VDesignation],CONVERT(NVARCHAR(500),[employee_id]) as [employee_id],CONVERT(NVARCHAR(500),[VMachine No]) as [VMachine No] " & _
                  "into #EmpInfo FROM #TempEmp "

            ' Everything runs in one dynamic batch because the UNPIVOT column list comes from
            ' @Fields. A #temp table made inside EXEC is dropped when the EXEC returns, so the
            ' rows are copied into #EmpInfoResult, made before the EXEC and private to the
            ' caller's session, which the outer batch can still update, select and drop.
            strSql = strSql & "create table #EmpInfoResult (sno bigint, Field_Name nvarchar(128), Field_Value nvarchar(500), [employee_id] nvarchar(500), [Employee Code] nvarchar(500), VBranch nvarchar(500), VDepartment nvarchar(500), VDesignation nvarchar(500), [VMachine No] nvarchar(500)); exec ('select ROW_NUMBER() OVER (partition by [Employee Code] ORDER BY  Field_Name ) AS sno,Field_Name,Field_Value,[employee_id],[Employee Code],VBranch,VDepartment,VDesignation,[VMachine No] into #EmpInfoFinal from #EmpInfo " & _
                  "unpivot (Field_Value FOR Field_Name IN ('+ @Fields +')) AS unpvt insert into #EmpInfoResult select * from #EmpInfoFinal " & _
                  "where employee_id in ('+  @EmpList +')') if (right(@Fldlist,1)<>',') SET @Fldlist=@Fldlist+','; " & _
                  "WHILE charindex(',',@Fldlist)>0 BEGIN SET @FldName = cast(substring(@Fldlist,0, charindex(',',@Fldlist)) as varchar(100)) update #EmpInfoResult set sno=@sno where Field_Name = @FldName SET @Fldlist = " & _
                  "substring(@Fldlist, charindex(',',@Fldlist)+1, LEN(@Fldlist) - @position); set @sno=@sno+1; End select * from #EmpInfoResult drop table #EmpInfoResult "
            ' Each batch has its own Try, so a SQL error is shown as a message box and the outer
            ' handler only catches errors raised outside the database calls.
            Using DB As New BCLCreateDatabase(G_ConString, "SQL")
                Try
                    DB.ExecuteQry(strSql, "SQL")
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)
                End Try
            End Using
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub Chk_PrintOptionComp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_PrintOptionComp.CheckedChanged

    End Sub
    ''' <summary>
    ''' Collects the ticked employees, maps each UI choice to a report parameter and, for Caller 23
    ''' only, opens the report viewer modally; for any other Caller value nothing is shown after the
    ''' parameters are set.
    ''' </summary>
    Private Sub btn_Generate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Generate.Click
        Try
            'Employee Code
            Dim dt As New DataTable
            Dim dr As DataRow
            Dim Chk As Integer = 0
            ' This one-column table of ids is what CraeteStaticBulk_EmpTable receives below.
            dt.Columns.Add("employee_id", System.Type.GetType("System.String"))
            dgv_EmpList.Refresh()
            For intRow As Integer = 0 To dgv_EmpList.Rows.Count - 1
                ' A checkbox cell holding Boolean True converts to -1 under VB rules, while 1 can
                ' come from a numeric value, so both count as ticked. A null cell counts as 0.
                Chk = IIf(IsDBNull(dgv_EmpList.Item("chk", intRow).Value), 0, dgv_EmpList.Item("chk", intRow).Value)
                If Chk = 1 Or Chk = -1 Then
                    dr = dt.NewRow
                    dr("employee_id") = IIf(IsDBNull(dgv_EmpList.Item("employee_id", intRow).Value), 0, dgv_EmpList.Item("employee_id", intRow).Value).ToString
                    dt.Rows.Add(dr)
                End If
            Next
            ' Stops before any parameter is changed when no row is ticked.
            If dt.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' The strstaticTable value read right after this call becomes Parameter4, so the call
            ' must come first.
            Call CraeteStaticBulk_EmpTable(dt, strDbType, "TABLE", "Emp")
            Parameter4 = strstaticTable
            strEmpID = "a"
            ' Overwrites the "a" assigned above with the ticked ids, for example "5,9" for rows
            ' with ids 5 and 9.
            Call Get_EmployeeID_List()
            ParameterCompNm = "a"
            ParameterCompAddress = "a"
            'Grouping Type
            If ddl_GroupBy.Text.Trim = "Without Grouping" Then
                ' Grouping text maps to a letter: A none, B location, C department, D designation,
                ' E machine code. Text matching none of these leaves Parameter1 at its earlier
                ' value.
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
            ' Report kinds are numbered 1 to 7, and strSubHeader becomes the start of the
            ' Parameter3 caption. With no button checked, Parameter2 and strSubHeader keep their
            ' earlier values.
            If rdbdailtperformance.Checked = True Then
                Parameter2 = 1
                strSubHeader = "Daily Performance "
            ElseIf rdbdailytimeloss.Checked = True Then
                Parameter2 = 2
                strSubHeader = "Daily Time Loss "
            ElseIf rdbmonthlyperformance.Checked = True Then
                Parameter2 = 3
                strSubHeader = "Monthly Performance "
            ElseIf rdbmonthlytimeloss.Checked = True Then
                Parameter2 = 4
                strSubHeader = "Monthly Time Loss "
            ElseIf rdbMonthlyLeaveStatus.Checked = True Then
                Parameter2 = 5
                strSubHeader = "Leave wise total employee "
            ElseIf rdbdeptwiseemp.Checked = True Then
                Parameter2 = 6
                strSubHeader = "Department Wise Employee "
            ElseIf rdbweeklypresencestatus.Checked = True Then
                Parameter2 = 7
                strSubHeader = "Weekly Present Status "
            End If
            ' Parameter5 holds Pie, Bar and Line flags as Y or N joined by "~"; ticking line and
            ' bar only gives "PN~BY~LY". The seven branches after the first cover every non-empty
            ' mix of the three boxes.
            If chkLineChart.Checked = False And chkBarChart.Checked = False And chkPieChart.Checked = False Then
                MessageBox.Show("Select Atleast One Graph Type")
                Exit Sub
            ElseIf chkLineChart.Checked = True And chkBarChart.Checked = False And chkPieChart.Checked = False Then
                Parameter5 = "PN~BN~LY"
            ElseIf chkLineChart.Checked = True And chkBarChart.Checked = True And chkPieChart.Checked = False Then
                Parameter5 = "PN~BY~LY"
            ElseIf chkLineChart.Checked = True And chkBarChart.Checked = True And chkPieChart.Checked = True Then
                Parameter5 = "PY~BY~LY"
            ElseIf chkLineChart.Checked = True And chkBarChart.Checked = False And chkPieChart.Checked = True Then
                Parameter5 = "PY~BN~LY"
            ElseIf chkBarChart.Checked = True And chkLineChart.Checked = False And chkPieChart.Checked = False Then
                Parameter5 = "PN~BY~LN"
            ElseIf chkLineChart.Checked = False And chkBarChart.Checked = False And chkPieChart.Checked = True Then
                Parameter5 = "PY~BN~LN"
            ElseIf chkPieChart.Checked = True And chkBarChart.Checked = True And chkLineChart.Checked = False Then
                Parameter5 = "PY~BY~LN"
            End If

            'Date For Filter
            Select Case Caller
                ' Each filter sets the start and end dates and a caption. Date Wise uses one day
                ' for both ends; Period Wise and Weekly Wise take the two pickers as they stand.
                Case 23
                    If ddl_FilterBy.Text.Trim.ToUpper = "DATE WISE" Then
                        dt_Startval = dtp_From.Value.Date
                        dt_Endval = dtp_From.Value.Date
                        Parameter3 = strSubHeader & "On Dated  : " & dtp_From.Text.Trim
                    ElseIf ddl_FilterBy.Text.Trim.ToUpper = "PERIOD WISE" Then
                        dt_Startval = dtp_From.Value.Date
                        dt_Endval = dtp_Till.Value.Date
                        Parameter3 = strSubHeader & "For Period   : " & dtp_From.Text.Trim & " To " & dtp_Till.Text.Trim & " "
                    ElseIf ddl_FilterBy.Text.Trim.ToUpper = "WEEKLY WISE" Then
                        dt_Startval = dtp_From.Value.Date
                        dt_Endval = dtp_Till.Value.Date
                        Parameter3 = strSubHeader & "From : " & dtp_From.Text.Trim & " To " & dtp_Till.Text.Trim & " "
                    Else
                        ' Any other filter text, Month Wise included, starts at the 1st of
                        ' dtp_From's month, so the 17th of a month gives the 1st of that month,
                        ' and the end date comes from Custom_Date applied to that start.
                        Dim m_date As New DateTime(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                        dt_Startval = m_date
                        dt_Endval = Custom_Date(dt_Startval, "M", "F")
                        Parameter3 = strSubHeader & "For the Month of  : " & dtp_From.Value.ToString("MMMM/yyyy")
                    End If
                    ' The viewer is shown modally and disposed as soon as it closes.
                    Dim frmsReport As New frmReportsViewer(Caller, strEmpID.ToString, dt_Startval, dt_Endval, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, Parameter4, Parameter5, Nothing, "", strDbType)
                    frmsReport.ShowDialog()
                    frmsReport.Dispose()
            End Select
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub btn_Exit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Exit.Click
        Try
            ' The form is closed before control returns to the home screen.
            Me.Close()
            myStartupForm.MYHome()
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sets up the two pickers and dt_Startval/dt_Endval for the chosen filter, writes the dates
    ''' back into the pickers and refreshes the employee list; both picker handlers also call it.
    ''' </summary>
    Private Sub ddl_FilterBy_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ddl_FilterBy.SelectedIndexChanged
        Try
            ' Raised before the pickers are changed so their ValueChanged events exit at once; the
            ' Finally block clears it even if an error occurs, otherwise later date edits would be
            ' ignored.
            blnDtp_To = True
            ' An empty selection is treated as Date Wise.
            If ddl_FilterBy.Text.ToUpper.Trim = "DATE WISE" Or ddl_FilterBy.Text = "" Then
                dtp_From.CustomFormat = "dd/MM/yyyy"
                dtp_Till.CustomFormat = "dd/MM/yyyy"
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                dtp_Till.Value = dtp_From.Value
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
                dtp_Till.Value = dtp_From.Value
                Dim m_date As New DateTime(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                dt_Startval = m_date
                dt_Endval = Custom_Date(dt_Startval, "M", "F")
            ElseIf ddl_FilterBy.Text.ToUpper.Trim = "WEEKLY WISE" Then
                dtp_From.CustomFormat = "dd/MM/yyyy"
                dtp_Till.CustomFormat = "dd/MM/yyyy"
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                dt_Startval = dtp_From.Value.Date
                ' The week ends seven days after dtp_From, unless that passes Max_Date, in which
                ' case both ends fall on dtp_From.
                If dtp_From.Value.AddDays(7) <= Max_Date Then
                    dtp_Till.Value = dtp_From.Value.AddDays(7)
                    dt_Endval = dtp_From.Value.AddDays(7)
                Else
                    dtp_Till.Value = dtp_From.Value
                    dt_Endval = dtp_From.Value
                End If
            End If
            ' Writing back the computed dates puts times at midnight and makes Month Wise show the
            ' 1st of the month even if another day was picked.
            dtp_From.Value = dt_Startval.Date
            dtp_Till.Value = dt_Endval.Date
            Filter_EmployeeList() 'Refresh EmployeeList
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        Finally
            blnDtp_To = False
        End Try
    End Sub
    ''' <summary>
    ''' Handles both pickers, so editing either one reruns the filter handler, which recomputes the
    ''' range from the current filter.
    ''' </summary>
    Private Sub dtp_From_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtp_From.ValueChanged, dtp_Till.ValueChanged
        Try
            ' Skips events that the filter handler causes itself; without this check the handler
            ' would call itself again each time it sets a picker.
            If blnDtp_To Then Exit Sub
            Call ddl_FilterBy_SelectedIndexChanged(sender, e) 'Refresh EmployeeList
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the filter and grouping combos and loads Dt_Device; each of its three steps has its
    ''' own Try, so a failure in one still lets the others run.
    ''' </summary>
    Private Sub Fill_AllCombo()
        'Filter By
        Try
            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Date Wise")
            ddl_FilterBy.Items.Add("Period Wise")
            ddl_FilterBy.Items.Add("Month Wise")
            ' Setting index 0 raises SelectedIndexChanged, which applies the Date Wise picker
            ' setup and filters the employee list.
            ddl_FilterBy.SelectedIndex = 0
            'GroupBy
            ddl_GroupBy.Items.Clear()
            ddl_GroupBy.Items.Add("Group by Location")
            ddl_GroupBy.Items.Add("Group by Department")
            ddl_GroupBy.Items.Add("Group by Designation")
            ddl_GroupBy.Items.Add("Without Grouping")
            ddl_GroupBy.SelectedIndex = 0
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
        'Machine List
        Try
            ' Loads the device master table through BCLCommonMaster, taking the "Master_info"
            ' table of the result.
            Using _CommanFillData As New BCLCommonMaster(G_ConString, "SELECT_DEVICE", strDbType, 1)
                Dt_Device = _CommanFillData.GetMaster(0, strDbType).Tables("Master_info")
            End Using
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
        Try
            ' The block below reloads Dt_Device, so its result is what remains: LEAVEREP when
            ' strCallType is "LEAVE", ignoring case, otherwise SELECT_DEVICE again.
            If strCallType.ToUpper = "LEAVE" Then
                Using _CommanFillData As New BCLCommonMaster(G_ConString, "LEAVEREP", strDbType, 1)
                    Dt_Device = _CommanFillData.GetMaster(0, strDbType).Tables("Master_info")
                End Using
            Else
                Using _CommanFillData As New BCLCommonMaster(G_ConString, "SELECT_DEVICE", strDbType, 1)
                    Dt_Device = _CommanFillData.GetMaster(0, strDbType).Tables("Master_info")
                End Using
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sets none of the shared fields, so strCallType, Caller and strDbType keep whatever values
    ''' they already hold.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' The call type, header and database type are stored before InitializeComponent, so they are
    ''' already set for any handler that runs while the form is built; Caller is left as it was.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, Optional ByVal _strDbType As String = "SQL")
        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        strDbType = _strDbType
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Same as the overload above, and also sets Caller, which decides whether btn_Generate_Click
    ''' opens a report.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, ByVal iCaller As Integer, Optional ByVal _strDbType As String = "SQL")
        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        Caller = iCaller
        strDbType = _strDbType
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Rebuilds strEmpID as a comma-separated list of the employee_id values in ticked grid rows,
    ''' read fresh from the grid each time.
    ''' </summary>
    Private Sub Get_EmployeeID_List()
        Try
            ' A new builder drops any ids from an earlier call.
            strBuildEmp = New StringBuilder
            For intRow = 0 To dgv_EmpList.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_EmpList.Item("chk", intRow).Value), 0, dgv_EmpList.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    ' Cells equal to 1 or -1 are listed here, as in btn_Generate_Click.
                    If intRec = 1 Or intRec = -1 Then
                        strBuildEmp.Append(dgv_EmpList.Item("employee_id", intRow).Value & ",")
                    End If
                End If
            Next
            ' With nothing ticked the list becomes "0", so strEmpID is never empty.
            If strBuildEmp.Length = 0 Then
                strBuildEmp.Append(0 & ",")
            End If
            ' Mid keeps every character but the trailing comma, so "5,9," becomes "5,9".
            strEmpID = Mid(strBuildEmp.ToString, 1, strBuildEmp.Length - 1)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
End Class
