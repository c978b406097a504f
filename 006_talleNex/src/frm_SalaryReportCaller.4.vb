Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports BCLWorkforce
Imports System.IO

Partial Public Class frm_SalaryReportCaller
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the stored procedure MySP_EmployeeInfoList in two separate executions, each through
    ''' its own BCLCreateDatabase instance. A failure in either step is shown in a message box and
    ''' is not rethrown. So if the drop fails, the create is still attempted.
    ''' </summary>
    Private Sub SP_EmployeeInfo()
        Try
            ' The existence check against sysobjects lets the drop run harmlessly on a database
            ' where the procedure is absent. The drop has to happen before the create, because
            ' CREATE PROCEDURE fails when the name already exists.
            strSql = "if exists (select * from dbo.sysobjects where id = object_id(N'[dbo].MySP_EmployeeInfoList') and OBJECTPROPERTY(id, N'IsProcedure') = 1)" & _
                    " drop procedure [dbo].MySP_EmployeeInfoList "
            Using Cre1 As New BCLCreateDatabase(G_ConString, strDbType)
                Try
                    Cre1.ExecuteQry(strSql, strDbType)
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)
                End Try
            End Using

            ' The procedure copies View_Employees into #TempEmp and duplicates Branch, Department,
            ' Designation and Machine No as V-prefixed columns, so they survive the unpivot as
            ' per-row grouping columns. It then converts every column to NVARCHAR(500), because
            ' UNPIVOT needs one common type. The dynamic SQL unpivots only the columns in
            ' @DispFields into Field_Name/Field_Value rows and keeps the ids in @EmpList.
            ' #EmpInfoFinal lives only inside the exec, so the insert into the outer
            ' #EmpInfoResult happens in that same batch.
            strSql = "create procedure MySP_EmployeeInfoList @EmpList varchar(8000),@DispFields varchar(8000) as" & _
                     " declare @Fields varchar(8000),@position int,@Fldlist varchar(8000)," & _
                     "@FldName varchar(100),@sno int set @Fields=@DispFields; SET @position=0; set @sno=1;" & _
                     " SET @Fldlist=@Fields; set @Fldlist=replace( @Fldlist,'[',''); set @Fldlist=replace( @Fldlist,']','');" & _
                     " select [Employee Code], [Employee Name] , [Father Name] , [Branch] , [Department] , [Designation] ," & _
                     " [Category] , [Birth Date] , [Joining Date] , [EMP Gender] , [Employment Type] , [Grade] , [Card No] ," & _
                     " [Mother Name] , [Residencial Address] , [Permanent Address] , [Phone No] , [Mobile No] , [Email ID] ," & _
                     " [Extension No] , [Marital Status] , [Blood Group] , [Machine No] , [Bank A/C No] , [Bank Name] , [Branch Name] ," & _
                     " [IFSC Code] , [Emergency No] , [Spouse Name] , [Shift Name],[employee_id],[Branch] as VBranch , [Department] as [VDepartment]," & _
                     " [Designation] as [VDesignation],[Machine No] as [VMachine No] into #TempEmp from View_Employees" & _
                     " SELECT CONVERT(NVARCHAR(500),[Employee Code]) as [Employee Code], CONVERT(NVARCHAR(500),[Employee Name]) as [Employee Name]," & _
                     " CONVERT(NVARCHAR(500),[Father Name]) as [Father Name],CONVERT(NVARCHAR(500),[Branch]) as [Branch],CONVERT(NVARCHAR(500),[Department]) as [Department]," & _
                     "CONVERT(NVARCHAR(500),[Designation]) as [Designation],CONVERT(NVARCHAR(500),[Category]) as [Category],CONVERT(NVARCHAR(500),[Birth Date]) as [Birth Date],CONVERT(NVARCHAR(500),[Joining Date]) as [Joining Date],CONVERT(NVARCHAR(500),[EMP Gender]) as [EMP Gender],CONVERT(NVARCHAR(500),[Employment Type]) as [Employment Type],CONVERT(NVARCHAR(500),[Grade]) as [Grade],CONVERT(NVARCHAR(500),[Card No]) as [Card No]," & _
                     "CONVERT(NVARCHAR(500),[Mother Name]) as [Mother Name],CONVERT(NVARCHAR(500),[Residencial Address]) as [Residencial Address],CONVERT(NVARCHAR(500),[Permanent Address]) as [Permanent Address],CONVERT(NVARCHAR(500),[Phone No]) as [Phone No],CONVERT(NVARCHAR(500),[Mobile No]) as [Mobile No],CONVERT(NVARCHAR(500),[Email ID]) as [Email ID],CONVERT(NVARCHAR(500),[Extension No]) as [Extension No],CONVERT(NVARCHAR(500),[Marital Status]) as [Marital Status],CONVERT(NVARCHAR(500),[Blood Group]) as [Blood Group]," & _
                     "CONVERT(NVARCHAR(500),[Machine No]) as [Machine No],CONVERT(NVARCHAR(500),[Bank A/C No]) as [Bank A/C No],CONVERT(NVARCHAR(500),[Bank Name]) as [Bank Name],CONVERT(NVARCHAR(500),[Branch Name]) as [Branch Name],CONVERT(NVARCHAR(500),[IFSC Code]) as [IFSC Code],CONVERT(NVARCHAR(500),[Emergency No]) as [Emergency No],CONVERT(NVARCHAR(500),[Spouse Name]) as [Spouse Name],CONVERT(NVARCHAR(500),[Shift Name]) as [Shift Name],CONVERT(NVARCHAR(500),[VBranch]) as [VBranch],CONVERT(NVARCHAR(500),[VDepartment]) as [VDepartment],CONVERT(NVARCHAR(500),[VDesignation]) as [VDesignation],CONVERT(NVARCHAR(500),[employee_id]) as [employee_id],CONVERT(NVARCHAR(500),[VMachine No]) as [VMachine No] into #EmpInfo" & _
                     " FROM #TempEmp" & _
                     " create table #EmpInfoResult (sno bigint, Field_Name nvarchar(128), Field_Value nvarchar(500), [employee_id] nvarchar(500), [Employee Code] nvarchar(500), VBranch nvarchar(500), VDepartment nvarchar(500), VDesignation nvarchar(500), [VMachine No] nvarchar(500)); exec ('select ROW_NUMBER() OVER (partition by [Employee Code] ORDER BY  Field_Name ) AS sno,Field_Name,Field_Value,[employee_id],[Employee Code],VBranch,VDepartment,VDesignation,[VMachine No] into #EmpInfoFinal" & _
                     " from #EmpInfo unpivot (Field_Value FOR Field_Name" & _
                     " IN ('+ @Fields +')) AS unpvt" & _
                     " insert into #EmpInfoResult select * from #EmpInfoFinal where employee_id in ('+  @EmpList +')')" & _
                     " if (right(@Fldlist,1)<>',')" & _
                     " SET @Fldlist=@Fldlist+',';" & _
                     " WHILE charindex(',',@Fldlist)>0" & _
                     " BEGIN" & _
                     " SET @FldName = cast(substring(@Fldlist,0, charindex(',',@Fldlist)) as varchar(100))" & _
                     " update #EmpInfoResult set sno=@sno where Field_Name = @FldName" & _
                     " SET @Fldlist = substring(@Fldlist, charindex(',',@Fldlist)+1, LEN(@Fldlist) - @position);" & _
                     " set @sno=@sno+1;" & _
                     " End" & _
                     " select * from #EmpInfoResult" & _
                     " drop table #EmpInfoResult "

            ' Runs the CREATE built above. The WHILE loop inside it renumbers sno by each field's
            ' position in @DispFields, replacing the alphabetical ROW_NUMBER order. For example,
            ' "[Grade],[Branch]" becomes "Grade,Branch,", so Grade rows get sno 1 and Branch rows
            ' get 2. @position stays 0, so each substring takes the whole remainder after the
            ' comma.
            Using Cre As New BCLCreateDatabase(G_ConString, strDbType)
                Try
                    Cre.ExecuteQry(strSql, strDbType)
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)
                End Try
            End Using
        Catch ex As Exception
            ' Catches anything raised outside the two inner handlers, such as while building the
            ' command strings.
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Collects the checked employees from the grid and the checked allowances from Dt_AlwMst, and
    ''' stages both through ModGeneral.CraeteStaticBulk_EmpTable. Then, by Caller, it either opens
    ''' frmReportsViewer (4 is the payslip, 5 is the salary reports) or exports a table to Excel.
    ''' Any validation failure shows a message and exits before any report is produced.
    ''' </summary>
    Private Sub btn_Generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Generate.Click
        Try
            Dim dt1 As New DataTable
            Dim dr As DataRow
            Dim i As Integer
            Dim str As Integer = 0
            dt1.Columns.Add("employee_id", Type.GetType("System.String"))
            dgv_EmpList.Refresh()
            For i = 0 To dgv_EmpList.Rows.Count - 1 Step 1
                ' A DBNull check cell counts as 0. A checked cell holding True converts through
                ' CInt to -1, which is why both 1 and -1 are accepted as selected.
                str = CInt(IIf(IsDBNull(dgv_EmpList.Item("chk", i).Value) = True, 0, dgv_EmpList.Item("chk", i).Value))
                If str = 1 Or str = -1 Then
                    dr = dt1.NewRow
                    ' A null employee_id is stored as the text "0" rather than skipped.
                    dr("employee_id") = IIf(IsDBNull(dgv_EmpList.Item("employee_id", i).Value) = True, 0, dgv_EmpList.Item("employee_id", i).Value).ToString
                    dt1.Rows.Add(dr)
                End If
            Next i
            'check if atleast one employee is selected
            If dt1.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' The staging mode depends on the database type: "TABLE" for Access, "XML" otherwise.
            ' The helper reports its result only through the shared strstaticTable field.
            If strDbType = "ACCESS" Then
                ModGeneral.CraeteStaticBulk_EmpTable(dt1, strDbType, "TABLE", "Emp")
            Else
                ModGeneral.CraeteStaticBulk_EmpTable(dt1, strDbType, "XML", "Emp")
            End If
            ' strstaticTable has to be captured now, because the allowance staging call below
            ' overwrites it.
            strEmpID = strstaticTable

            ' AcceptChanges commits pending grid edits before the copy. The filter chk=1 then
            ' keeps the ticked allowances, and the projection keeps only their id column
            ' (columnsString(1) is "id").
            Dt_AlwMst.AcceptChanges()
            Dim dt3 As New DataTable
            Dim dt2 As New DataTable
            dt3 = Dt_AlwMst.DefaultView.ToTable()
            Dim columnsString As String() = "chk,id".Split(",")
            dt3.DefaultView.RowFilter = "chk=1"
            dt2 = dt3.DefaultView.ToTable(String.Empty, False, columnsString(1))
            'check if atleast one allowance type is selected
            If dt2.Rows.Count = 0 Then
                MessageBox.Show("Please Select Allowance Type...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            Dim strAllow As String = ""
            ' Allowances are always staged in "XML" mode, even when strDbType is Access. Their
            ' identifier is again read back from strstaticTable.
            ModGeneral.CraeteStaticBulk_EmpTable(dt2, strDbType, "XML", "Alw")
            strAllow = strstaticTable

            ParameterCompNm = "a"
            ParameterCompAddress = "a"
            ' Maps the grouping choice to a one-letter code. If the text matches none of these
            ' strings, Parameter1 keeps whatever value it already had.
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
                Case 4  ' for salary slip
                    ' For the payslip, the saved default is read as "template|flag". When the
                    ' chosen template differs from the saved one and the default box is ticked,
                    ' SetDefault.txt is deleted and rewritten. The append-mode writer therefore
                    ' starts on a fresh file that holds a single line, such as "Template3|True".
                    _conf = Split(readfile(), "|")
                    If _conf(0).ToString <> ddl_tempPayslip.Text.Trim = True And chk_defaultTemp.Checked Then
                        If File.Exists(G_AplPath & "\SetDefault.txt") Then
                            File.Delete(G_AplPath & "\SetDefault.txt")
                        End If
                        Using sw As New StreamWriter(G_AplPath & "\SetDefault.txt", True)
                            sw.WriteLine(ddl_tempPayslip.Text.Trim & "|" & chk_defaultTemp.Checked)
                        End Using
                    End If

                    Dim strHead As String = String.Empty
                    ' The payslip always uses "A", overriding the grouping chosen above.
                    Parameter1 = "A"
                    strHead = "Salary Slip "
                    ' The title and period line are joined with vbCr. The month is formatted as
                    ' its full name followed by a slash and the four-digit year.
                    Parameter2 = strHead & vbCr & "For the Month of  : " & dtp_From.Value.ToString("MMMM/yyyy")
                    Parameter5 = ddl_tempPayslip.Text
                    Parameter6 = chk_PayslipOnNewPage.Checked
                    Parameter4 = chk_ShowPayslip.Checked
                    ' In this call strAllow sits in the ninth argument, followed by the show flag,
                    ' template and new-page flag. The Case 5 call below puts Parameter3 ninth and
                    ' strAllow tenth instead.
                    Dim FrmRep As New frmReportsViewer(Caller, strEmpID.ToString, dtp_From.Value.Date, dtp_Till.Value.Date, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, strAllow, Parameter4, Parameter5, Nothing, Parameter6, strDbType)
                    ' ShowDialog blocks until the viewer closes, and the viewer is disposed right
                    ' afterwards.
                    FrmRep.ShowDialog()
                    FrmRep.Dispose()
                Case 5  'for salary & allowance details

                    Dim strHead As String = String.Empty
                    ' Only the first checked option in this chain applies. Each option sets the
                    ' report code in Parameter2 and the heading in strHead. If none matches,
                    ' Parameter2 keeps its previous value and strHead stays empty.
                    If rbtn_SalSumry.Checked = True Then
                        Parameter2 = "SUMMARY"
                        strHead = "Employee Salary Paid Summary with Attendance Details "
                    ElseIf rbtn_PaidMatrix.Checked = True Then
                        Parameter2 = "PAIDMATRIX"
                        strHead = "Employee vs Salary Paid  "
                    ElseIf rbtn_RateMatrix.Checked = True Then
                        ' The rate matrix goes through the viewer only for Access. Other database
                        ' types export the EMP_PAYSCALE result straight to Excel and leave the
                        ' method.
                        If strDbType = "ACCESS" Then
                            Parameter2 = "RATEMATRIX"
                            strHead = "Employee vs Salary Rate"
                        Else
                            Try
                                Dim dpt As New DataTable
                                Dim tca As String
                                Dim strTitle As String
                                Dim iniValue As Integer
                                'exporting custom columns of grid into excel sheet
                                strTitle = "Employee PayScale Salary Report"
                                Using AttendStatus As New BCLCommonMaster(G_ConString, "EMP_PAYSCALE", strDbType, intGlobalUserID)
                                    Try
                                        ' If the call throws, the message is shown and dpt keeps
                                        ' the empty table created above. The "No Record Found"
                                        ' branch then exits.
                                        dpt = AttendStatus.Execute_StoredProcedure(strEmpID, dtp_From.Value.Date, dtp_Till.Value.Date, 0, strDbType, 0, "").Tables("Attendance_info")
                                    Catch ex As Exception
                                        MessageBox.Show(ex.Message.ToString)
                                    End Try
                                End Using
                                If dpt.Rows.Count > 0 Then
                                    ' Employee_id is dropped so that it does not appear as a
                                    ' column in the exported sheet.
                                    dpt.Columns.Remove("Employee_id")
                                Else
                                    MessageBox.Show("No Record Found", "Infromation", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If
                                ' The array is only a scratch holder for the current column name.
                                ' VB sizes it with one more slot than there are columns.
                                Dim strColumns(dpt.Columns.Count) As String
                                Dim iColumn As Integer = 0
                                ' Builds a one-line band header over the sheet. The columns that
                                ' start a section (Employee Code, Basic, Voluntary PF, Total
                                ' Earning, EmployerPFContr) add a section label, and every other
                                ' column adds padding. For example, a column named "HRA" adds
                                ' CInt(3 × 2.3) = 7 spaces.
                                For Each col As DataColumn In dpt.Columns
                                    strColumns(iColumn) = col.ColumnName
                                    If strColumns(iColumn) = "Employee Code" Then
                                        tca = "Employee Information "
                                        strHead = strHead & tca
                                    ElseIf strColumns(iColumn) = "Basic" Then
                                        tca = "Earning "
                                        strHead = strHead & tca
                                    ElseIf strColumns(iColumn) = "Voluntary PF" Then
                                        tca = "Deduction "
                                        strHead = strHead & tca
                                    ElseIf strColumns(iColumn) = "Total Earning" Then
                                        tca = "Gross Salary"
                                        strHead = strHead & tca
                                    ElseIf strColumns(iColumn) = "EmployerPFContr" Then
                                        tca = "Employer Contribution"
                                        strHead = strHead & tca
                                    Else
                                        iniValue = strColumns(iColumn).Length
                                        strHead = strHead & Space(CInt(iniValue * 2.3))
                                    End If
                                    iColumn = iColumn + 1
                                Next
                                ' The export carries strHead as the extra header row. Exit Sub
                                ' skips the viewer code further down.
                                ExportDataTableToExcel(dpt, strTitle, True, strHead)
                                Exit Sub
                            Catch ex As Exception
                                ShowErrorMessage(ex)
                            End Try
                        End If
                    ElseIf rbtn_PaidDtl.Checked = True Then
                        Parameter2 = "PAID_DTL"
                        strHead = "Employee vs Salary Paid Detail "
                    ElseIf rbtn_BranchSumry.Checked = True Then
                        ' Branch- and company-wise matrices clear the grouping code, and the
                        ' department matrix forces "B", whatever the grouping box shows.
                        Parameter1 = ""
                        Parameter2 = "BRANCH_WISE_MATRIX"
                        strHead = "Branch vs Salary Paid Detail"
                    ElseIf rbtn_DeptSumry.Checked = True Then
                        Parameter1 = "B"
                        Parameter2 = "DEPT_WISE_MATRIX"
                        strHead = "Dept vs Salary Paid Detail"
                    ElseIf rbtn_CompanySumry.Checked = True Then
                        Parameter1 = ""
                        Parameter2 = "COMP_WISE_MATRIX"
                        strHead = "Company vs Salary Paid Detail"
                    ElseIf rbtn_EmpSalary.Checked = True Then
                        Parameter2 = "EMP_WISE_SAL_STATEMENT"
                        strHead = "Employee Salary Statement"
                    ElseIf rbtn_Banksal.Checked = True Then
                        Parameter2 = "BANK_TRANSFER"
                        strHead = "Salary Bank Transfer Details"
                    ElseIf rbtn_empmonthly.Checked = True Then
                        Parameter2 = "SAL_MONTHLY"
                        strHead = "Employees Month Wise Salary Details"
                    ElseIf rbtn_ExGratiaPaid.Checked = True Then
                        Parameter2 = "EX-GRATIA"
                        strHead = "Employee Ex-Gratia Paid Summary"
                    ElseIf rbtn_Gratuity.Checked = True Then
                        Parameter2 = "GRATUITY_DETAILS"
                        strHead = "Employee Gratuity Paid Summary"
                    ElseIf rbtn_ArrearDetail.Checked = True Then
                        Parameter2 = "ARREAR_DETAILS"
                        strHead = "Employee Arrear Paid Summary"
                    ElseIf rbtn_LeaveEncash.Checked = True Then
                        Parameter2 = "LEAVE_ENCASH"
                        strHead = "Employee Leave Encashment Summary"
                    ElseIf rbtn_SalVariance.Checked = True Then
                        Parameter2 = "SAL_VARIANCE"
                        strHead = "Salary  Variance Report"
                    ElseIf rbtn_ClaimReimbursement.Checked = True Then
                        Parameter2 = "CLAIMREIMB"
                        strHead = "Reimbursement  Claim Report"

                    ElseIf rbtn_PaidReimbursement.Checked = True Then
                        Parameter2 = "PAIDREIMB"
                        strHead = "Reimbursement  Paid Report"
                    ElseIf rbtnSalaryRegister.Checked = True And (strProdSerial = "P011753186" Or strProdSerial = "P071652169") Then
                        Dim dpt As New DataTable
                        Using AttendStatus As New BCLCommonMaster(G_ConString, "MONTHLY_SAL_FLAIR", "SQL", intGlobalUserID)
                            Try
                                dpt = AttendStatus.Execute_StoredProcedure(strEmpID, dtp_From.Value.Date, dtp_Till.Value.Date, 0, "SQL", 0, "").Tables("Attendance_info")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message.ToString)
                            End Try
                        End Using
                        If dpt.Rows.Count > 0 Then
                            ' Employee_Id and row_num are removed so that they do not reach the
                            ' exported sheet.
                            dpt.Columns.Remove("Employee_Id")
                            dpt.Columns.Remove("row_num")
                        Else
                            MessageBox.Show("No Record Found", "Infromation", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                        Dim strColumns(dpt.Columns.Count) As String
                        Dim iColumn As Integer = 0
                        Dim tca As String
                        Dim iniValue As Integer
                        For Each col As DataColumn In dpt.Columns
                            strColumns(iColumn) = col.ColumnName
                            ' The register header uses the same band technique as the pay-scale
                            ' export, but with different section-start columns and a factor of 2.
                            ' For example, a column named "TDS" adds 6 spaces.
                            If strColumns(iColumn) = "Employee Code" Then
                                tca = "Employee Information "
                                strHead = strHead & tca
                            ElseIf strColumns(iColumn) = "Basic[R]" Then
                                tca = "Earning Rate "
                                strHead = strHead & tca
                            ElseIf strColumns(iColumn) = "Basic[E]" Then
                                tca = "Earning "
                                strHead = strHead & tca
                            ElseIf strColumns(iColumn) = "PF" Then
                                tca = "Deduction "
                                strHead = strHead & tca
                            ElseIf strColumns(iColumn) = "Present" Then
                                tca = "Day Details "
                                strHead = strHead & tca
                            Else
                                iniValue = strColumns(iColumn).Length
                                strHead = strHead & Space(iniValue * 2)
                            End If
                            iColumn = iColumn + 1
                        Next
                        Dim j As Date = dtp_From.Value
                        ' The register title uses the abbreviated month name and four-digit year
                        ' of the From date.
                        Parameter3 = "Salary Register For The Month Of :  " & j.ToString("MMM/yyyy") & ""
                        ModGeneral.ExportDataTableToExcel(dpt, Parameter3, True, strHead)
                        Exit Sub
                    End If
                    ' Period-wise reports show the from and till picker texts. Any other filter
                    ' shows only the From month.
                    If ddl_FilterBy.Text.ToUpper.Trim = "PERIOD WISE" Then
                        Parameter3 = strHead & vbCr & "For Period   : " & dtp_From.Text.Trim & _
                                     " To " & dtp_Till.Text.Trim & " "
                    Else
                        Parameter3 = strHead & vbCr & "For the Month of  : " & dtp_From.Value.ToString("MMMM/yyyy")
                    End If

                    ' Case 5 passes an empty template and empty flags, because those arguments
                    ' only matter for the payslip.
                    Dim FrmRep1 As New frmReportsViewer(Caller, strEmpID.ToString, dtp_From.Value.Date, dtp_Till.Value.Date, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, strAllow, "", Nothing, "", strDbType)
                    FrmRep1.ShowDialog()
                    FrmRep1.Dispose()

            End Select
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form and then returns to the home screen through myStartupForm.MYHome.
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
    ''' Normalizes the date pickers to the chosen filter and then refilters the employee list.
    ''' blnDtp_To is set for the whole method, and reset in Finally even on error. This stops the
    ''' picker writes at the end from re-entering this method through ValueChanged.
    ''' </summary>
    Private Sub ddl_FilterBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_FilterBy.SelectedIndexChanged
        Try
            blnDtp_To = True
            ' Date-wise filtering, or an empty selection, uses a single day. Both values take the
            ' From date, and the Till picker is disabled.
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
                dtp_From.CustomFormat = "MMM/yyyy"
                dtp_Till.CustomFormat = "MMM/yyyy"
                ' Period-wise filtering snaps both ends to the first of their months. For example,
                ' a From value on the 17th becomes the 1st of the same month.
                Dim dt As New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                dt_Startval = dt
                dt = New Date(dtp_Till.Value.Year, dtp_Till.Value.Month, 1)
                dt_Endval = dt
            ElseIf ddl_FilterBy.Text.ToUpper.Trim = "MONTH WISE" Then
                dtp_From.CustomFormat = "MMM/yyyy"
                dtp_Till.CustomFormat = "MMM/yyyy"
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                ' Month-wise filtering starts at the first of the From month. The end of the range
                ' comes from Custom_Date applied to that start.
                Dim dObj1 As New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                dt_Startval = dObj1
                dt_Endval = Custom_Date(dt_Startval, "M", "F")
            End If
            ' Writing the pickers raises ValueChanged, which is ignored here only because
            ' blnDtp_To is still True.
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
    ''' Handles both pickers. Any user change re-runs the filter normalization, so the dates snap to
    ''' the current filter's rules.
    ''' </summary>
    Private Sub dtp_From_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_From.ValueChanged, dtp_Till.ValueChanged
        Try
            If blnDtp_To = True Then Exit Sub
            ddl_FilterBy_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the filter, grouping and template lists. Setting SelectedIndex on the filter list
    ''' raises SelectedIndexChanged, so date normalization and employee filtering also run from
    ''' here.
    ''' </summary>
    Private Sub Fill_AllCombo()
        Try
            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Month Wise")
            ddl_FilterBy.SelectedIndex = 0

            ddl_GroupBy.Items.Clear()
            ddl_GroupBy.Items.Add("Group by Location")
            ddl_GroupBy.Items.Add("Group by Department")
            ddl_GroupBy.Items.Add("Group by Designation")
            ddl_GroupBy.Items.Add("Without Grouping")
            ddl_GroupBy.SelectedIndex = 0

            Dim str_temp As String
            Dim str_bool As String


            ' Restores the saved default template. If the file does not hold at least two
            ' "|"-separated parts, the first template is selected instead.
            _conf = Split(readfile(), "|")
            ddl_tempPayslip.Items.Clear()
            ddl_tempPayslip.Items.Add("Template1")
            ddl_tempPayslip.Items.Add("Template2")
            ddl_tempPayslip.Items.Add("Template3")
            ddl_tempPayslip.Items.Add("Template4")
            ddl_tempPayslip.Items.Add("Template5")
            ddl_tempPayslip.Items.Add("Template6")
            ddl_tempPayslip.Items.Add("Template7")
            ddl_tempPayslip.Items.Add("Template8")

            If _conf.Length > 1 Then
                str_temp = _conf(0).ToString
                str_bool = _conf(1).ToString
                ddl_tempPayslip.Text = str_temp
                ' Boolean.Parse throws on any text other than True or False. That error is caught
                ' below and shown to the user.
                chk_defaultTemp.Checked = Boolean.Parse(str_bool)
            Else
                ddl_tempPayslip.SelectedIndex = 0
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
