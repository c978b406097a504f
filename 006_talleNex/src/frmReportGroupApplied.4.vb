' Holds the report-filter logic for a report group: grids for company, branch, department,
' designation, grade, shift group and shift each carry a "chk" column that the check-all boxes set
' to 1 or 0 for every row before calling Filter_EmployeeList to refresh the employee grid. Every
' check-all handler exits at once while blnLoad is True, which the parameterized constructor sets
' before InitializeComponent. Get_EmployeeID_List turns the checked rows of dgv_EmpList into the
' comma-separated strEmpID. SP_EmployeeInfo rebuilds a stored procedure on the server that returns
' chosen employee fields as name/value rows. A checkbox also expands or collapses the print-option
' panel.
#Region "Imports"
Imports System.Data.SqlClient
Imports BCLWorkforce
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
#End Region

Partial Public Class frmReportGroupApplied
    Inherits System.Windows.Forms.Form

#Region "Controls"
#End Region

#Region "Variables"
    Dim Space As String = String.Empty
    Private Dt_Company As New DataTable
    Private Dt_Branch As New DataTable
    Private Dt_Department As New DataTable
    Private Dt_Designation As New DataTable
    Private Dt_Grade As New DataTable
    Private Dt_EmpList As New DataTable
    Private DtSelectedRecord As New DataTable

    Private Dt_ShiftGroup As New DataTable
    Private Dt_ShiftMst As New DataTable

    Private Dt_CompImage As New DataTable
    Private Dt_Device As New DataTable
    Private Dt_PrintOption As New DataTable
    Private Dt_Leave As New DataTable
    Dim Dt_Reports As New DataTable
    Dim Dt_Reports_Clone As New DataTable
    Private Dt_ReportGroup As New DataTable ''(e.g. Attendance etc.....)
    Private Dt_WeekDay As New DataTable

    ''' <summary>
    ''' Of these search tables, only Dt_SearchCompany is assigned in this class, by the company
    ''' check-all handler.
    ''' </summary>
    Private Dt_SearchCompany As New DataTable
    Private Dt_SearchBranch As New DataTable
    Private Dt_SearchDepartment As New DataTable
    Private Dt_SearchDesignation As New DataTable
    Private Dt_SearchGrade As New DataTable
    Private Dt_SearchEmpList As New DataTable

    Private Dt_SearchShiftGroup As New DataTable
    Private Dt_SearchShiftMst As New DataTable


    ''' <summary>
    ''' strBuildEmp collects checked employee_id values, each followed by a comma.
    ''' Get_EmployeeID_List replaces it with a new builder on every call, so ids never carry over
    ''' between calls.
    ''' </summary>
    Private strBuildEmp As New Text.StringBuilder
    Private strBranchID As New Text.StringBuilder
    Private strDeptID As New Text.StringBuilder
    Private strDesigId As New Text.StringBuilder
    Private strGradId As New Text.StringBuilder
    Private strCompID As New Text.StringBuilder
    Private strShiftGrpID As New Text.StringBuilder
    Private strShiftID As New Text.StringBuilder
    Private strSelectedEmp As New System.Text.StringBuilder  ''(For put old selected record when pops up employee list)

    ' To check or uncheck the check boxes in the DataGridView Header
    Dim TotalCheckBoxes As Integer = 0
    Dim TotalCheckedCheckBoxes As Integer = 0
    Dim IsHeaderCheckBoxClicked As Boolean = False

#End Region


    ''' <summary>
    ''' Drops and recreates MySP_EmployeeInfoList through two separate ExecuteQry calls. SQL Server
    ''' requires CREATE PROCEDURE to be the first statement in its batch, so the drop cannot share a
    ''' batch with the create. Each step catches its own exception and shows it in a MessageBox.
    ''' Even if the drop fails, the create is still attempted.
    ''' </summary>
    Private Sub SP_EmployeeInfo()
        Try
            ' The drop runs only when sysobjects lists the name as a procedure (IsProcedure = 1).
            ' This keeps the first run, when nothing exists yet, from failing.
            strSql = "if exists (select * from dbo.sysobjects where id = object_id(N'[dbo].MySP_EmployeeInfoList') " & _
                    "and OBJECTPROPERTY(id, N'IsProcedure') = 1) drop procedure [dbo].MySP_EmployeeInfoList "
            Using Cmd As New BCLCreateDatabase(G_ConString, "SQL")
                Try
                    Cmd.ExecuteQry(strSql, "SQL")
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)
                End Try
            End Using

            ' The procedure takes @EmpList, a comma list of employee_id values, and @DispFields, a
            ' comma list of bracketed View_Employees column names. It copies the view into
            ' #TempEmp and converts every column to NVARCHAR(500) in #EmpInfo, because UNPIVOT
            ' requires all unpivoted columns to share one type. Dynamic SQL then unpivots the
            ' @Fields columns into Field_Name/Field_Value rows for the listed employees. The
            ' insert into #EmpInfoResult sits inside the same exec string because #EmpInfoFinal
            ' exists only within that exec's scope, while #EmpInfoResult, created outside, stays
            ' visible to it.
            strSql = "create procedure MySP_EmployeeInfoList @EmpList varchar(8000),@DispFields varchar(8000) as " & _
                   "declare @Fields varchar(8000),@position int,@Fldlist varchar(8000),@FldName varchar(100),@sno int " & _
                   "set @Fields=@DispFields; SET @position=0; set @sno=1; SET @Fldlist=@Fields; " & _
                   "set @Fldlist=replace( @Fldlist,'[',''); set @Fldlist=replace( @Fldlist,']',''); " & _
                   "create table #EmpInfoResult (sno bigint, Field_Name nvarchar(128), Field_Value nvarchar(500), [employee_id] nvarchar(500), [Employee Code] nvarchar(500), VBranch nvarchar(500), VDepartment nvarchar(500), VDesignation nvarchar(500), [VMachine No] nvarchar(500)); " & _
                   "select [Employee Code], [Employee Name] , [Father Name] , [Branch] , [Department] , [Designation] , [Category] , [Birth Date] , [Joining Date] , [EMP Gender] , [Employment Type] , [Grade] , [Card No] , [Mother Name] , [Residencial Address] , [Permanent Address] , [Phone No] , [Mobile No] , [Email ID] , [Extension No] , [Marital Status] , [Blood Group] , [Machine No] , [Bank A/C No] , [Bank Name] , [Branch Name] , [IFSC Code] , [Emergency No] , [Spouse Name] , [Shift Name],[employee_id],[Branch] as VBranch , [Department] as [VDepartment], [Designation] as [VDesignation],[Machine No] as [VMachine No] into #TempEmp from View_Employees " & _
                   "SELECT CONVERT(NVARCHAR(500),[Employee Code]) as [Employee Code], CONVERT(NVARCHAR(500),[Employee Name]) as [Employee Name], CONVERT(NVARCHAR(500),[Father Name]) as [Father Name],CONVERT(NVARCHAR(500),[Branch]) as [Branch],CONVERT(NVARCHAR(500),[Department]) as [Department],CONVERT(NVARCHAR(500),[Designation]) as [Designation],CONVERT(NVARCHAR(500),[Category]) as [Category],CONVERT(NVARCHAR(500),[Birth Date]) as [Birth Date],CONVERT(NVARCHAR(500),[Joining Date]) as [Joining Date],CONVERT(NVARCHAR(500),[EMP Gender]) as [EMP Gender],CONVERT(NVARCHAR(500),[Employment Type]) as [Employment Type],CONVERT(NVARCHAR(500),[Grade]) as [Grade],CONVERT(NVARCHAR(500),[Card No]) as [Card No],CONVERT(NVARCHAR(500),[Mother Name]) as [Mother Name],CONVERT(NVARCHAR(500),[Residencial Address]) as [Residencial Address],CONVERT(NVARCHAR(500),[Permanent Address]) as [Permanent Address],CONVERT(NVARCHAR(500),[Phone No]) as [Phone No],CONVERT(NVARCHAR(500),[Mobile No]) as [Mobile No],CONVERT(NVARCHAR(500),[Email ID]) as [Email ID],CONVERT(NVARCHAR(500),[Extension No]) as [Extension No],CONVERT(NVARCHAR(500),[Marital Status]) as [Marital Status],CONVERT(NVARCHAR(500),[Blood Group]) as [Blood Group],CONVERT(NVARCHAR(500),[Machine No]) as [Machine No],CONVERT(NVARCHAR(500),[Bank A/C No]) as [Bank A/C No],CONVERT(NVARCHAR(500),[Bank Name]) as [Bank Name],CONVERT(NVARCHAR(500),[Branch Name]) as [Branch Name],CONVERT(NVARCHAR(500),[IFSC Code]) as [IFSC Code],CONVERT(NVARCHAR(500),[Emergency No]) as [Emergency No],CONVERT(NVARCHAR(500),[Spouse Name]) as [Spouse Name],CONVERT(NVARCHAR(500),[Shift Name]) as [Shift Name],CONVERT(NVARCHAR(500),[VBranch]) as [VBranch],CONVERT(NVARCHAR(500),[VDepartment]) as [VDepartment],CONVERT(NVARCHAR(500),[VDesignation]) as [VDesignation],CONVERT(NVARCHAR(500),[employee_id]) as [employee_id],CONVERT(NVARCHAR(500),[VMachine No]) as [VMachine No] into #EmpInfo FROM #TempEmp exec ('select ROW_NUMBER() OVER (partition by [Employee Code] ORDER BY  Field_Name ) AS sno," & _
                   "Field_Name,Field_Value,[employee_id],[Employee Code],VBranch,VDepartment,VDesignation,[VMachine No] into #EmpInfoFinal from #EmpInfo unpivot (Field_Value FOR Field_Name IN ('" & _
                   "+ @Fields +')) AS unpvt insert into #EmpInfoResult select * from #EmpInfoFinal where employee_id in ('" & _
                   "+  @EmpList +')') if (right(@Fldlist,1)<>',') SET @Fldlist=@Fldlist+','; " & _
                   "WHILE charindex(',',@Fldlist)>0 BEGIN SET @FldName = cast(substring(@Fldlist,0, charindex(',',@Fldlist)) as varchar(100)) " & _
                   "update #EmpInfoResult set sno=@sno where Field_Name = @FldName SET @Fldlist = substring(@Fldlist, charindex(',',@Fldlist)+1, LEN(@Fldlist) - @position); " & _
                   "set @sno=@sno+1; End select * from #EmpInfoResult drop table #EmpInfoResult "


            ' The created procedure ends by renumbering sno in the order the fields were
            ' requested, replacing ROW_NUMBER's alphabetical order. Brackets are stripped and a
            ' trailing comma is added. Each loop pass takes the text before the first comma and
            ' keeps the rest (@position stays 0, so the whole remainder is kept). Example:
            ' '[Employee Name],[Branch]' becomes 'Employee Name,Branch,', giving Employee Name sno
            ' 1 and Branch sno 2.
            Using Cmd As New BCLCreateDatabase(G_ConString, "SQL")
                Try
                    Cmd.ExecuteQry(strSql, "SQL")
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)
                End Try
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#Region "Print Option (CheckChange Event)"

    ''' <summary>
    ''' Expands or collapses the panel that holds this checkbox. The Me.Created guard skips resizing
    ''' while the form is still being built.
    ''' </summary>
    Private Sub Chk_PrintOptionComp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_PrintOptionComp.CheckedChanged
        If Not Me.Created Then Return
        ' Assumes the checkbox's parent is the print-option panel; whatever the parent is gets
        ' resized.
        Dim MyCtl As Control = CType(sender, Control).Parent ' Get Panel
        Dim chk As CheckBox = CType(sender, CheckBox)
        If chk.Checked = True Then
            MyCtl.AutoSize = True
            chk.Text = "Print Option (<<)"
        Else
            ' AutoSize is switched off before setting the size so the explicit size sticks. The
            ' panel shrinks to the checkbox plus 1 pixel in height and 4 in width, leaving only
            ' the toggle visible.
            MyCtl.AutoSize = False
            MyCtl.Height = Chk_PrintOptionComp.Height + 1
            MyCtl.Width = Chk_PrintOptionComp.Width + 4
            chk.Text = "Print Option (>>)"
        End If
    End Sub

#End Region

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            Me.Close()
            Me.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub Fill_AllCombo()
        Try

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Stores the call type, database type, report group id and the caller's selected-record table
    ''' in form-level state. DtSelectedRecord refers to the caller's DataTable object rather than a
    ''' copy. blnLoad is set True before InitializeComponent so that CheckedChanged events raised
    ''' while the designer sets initial values return without filtering. The check-all handlers do
    ''' nothing until blnLoad becomes False.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal intGroupID As Integer, ByVal Dt_SelectedRecord As DataTable, Optional ByVal strDbtype As String = "SQL")

        blnLoad = True

        strCallType = strCall
        strDatabaseType = strDbtype
        intReportGroupID = intGroupID
        DtSelectedRecord = Dt_SelectedRecord

        ' This call is required by the designer.
        InitializeComponent()

    End Sub


#Region "Get EmployeeID List"

    ''' <summary>
    ''' Builds strEmpID from dgv_EmpList. A cell holding DBNull counts as 0, and a row is taken only
    ''' when its "chk" value is nonzero and equals 1. Example: checked rows with employee_id 5 and 9
    ''' give "5,9," in the builder and "5,9" in strEmpID.
    ''' </summary>
    Private Sub Get_EmployeeID_List()
        Try

            strBuildEmp = New System.Text.StringBuilder

            For intRow = 0 To dgv_EmpList.Rows.Count - 1
                intRec = CInt(IIf(IsDBNull(dgv_EmpList.Item("chk", intRow).Value) = True, 0, dgv_EmpList.Item("chk", intRow).Value))

                If intRec <> 0 Then
                    If dgv_EmpList.Item("chk", intRow).Value = 1 Then
                        strBuildEmp.Append(dgv_EmpList.Item("employee_id", intRow).Value & ",")
                    End If
                End If


            Next
            ' With nothing checked, "0," is appended so strEmpID becomes "0" rather than empty,
            ' and an IN (...) list built from it is never empty.
            If strBuildEmp.Length = 0 Then
                strBuildEmp.Append(0 & ",")
            End If

            ' Mid is 1-based. Taking Length - 1 characters drops only the trailing comma.
            strEmpID = Mid(strBuildEmp.ToString, 1, strBuildEmp.Length - 1)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Company(CheckAll)"

    ''' <summary>
    ''' Sets "chk" to 1 or 0 on every company row to match the check-all box, then refilters the
    ''' employee list.
    ''' </summary>
    Private Sub chk_AllComp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllComp.CheckedChanged
        Try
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

            ' After the second assignment, Dt_SearchCompany refers to the same DataTable object as
            ' Dt_Company, so a change made through either name is seen through both.
            Dt_SearchCompany = New DataTable ''For branch list according to company
            Dt_SearchCompany = Dt_Company ''For branch list according to company
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Branch(CheckAll)"

    ''' <summary>
    ''' Branch check-all, with the same row toggling and refiltering as the company handler. No
    ''' search table is reassigned here before filtering.
    ''' </summary>
    Private Sub chk_AllBranch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllBranch.CheckedChanged
        Try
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
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

#End Region

#Region "Department(CheckAll)"

    ''' <summary>
    ''' Department check-all: sets "chk" to 1 or 0 on every row, then refilters the employees. Does
    ''' nothing while blnLoad is True.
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

#End Region

#Region "Designation(CheckedAll)"

    ''' <summary>
    ''' Designation check-all, following the same pattern. Every row takes the box's state before
    ''' Filter_EmployeeList runs.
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

#End Region

#Region "Grade(CheckAll)"

    ''' <summary>
    ''' Grade check-all: toggles "chk" on every row of dgv_Grade and then refilters.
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

#Region "ShiftGroup(CheckAll)"

    ''' <summary>
    ''' Shift-group check-all: toggles "chk" on every row of dgv_ShiftGroup and then refilters.
    ''' Skipped while the form is loading.
    ''' </summary>
    Private Sub chk_AllShiftGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllShiftGroup.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllShiftGroup.Checked = True Then
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1
                    dgv_ShiftGroup.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1
                    dgv_ShiftGroup.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

#End Region

#Region "Shift(CheckAll)"

    ''' <summary>
    ''' Shift check-all: toggles "chk" on every row of dgv_Shift and then refilters. Any exception,
    ''' including one from Filter_EmployeeList, is passed to ShowErrorMessage.
    ''' </summary>
    Private Sub chk_AllShift_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllShift.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllShift.Checked = True Then
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

End Class
