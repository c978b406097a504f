' Builds the employee selection for ESIC reports and sends it either to an e-return template
' export or to a report viewer. btn_Generate_Click collects the checked rows of dgv_EmpList into
' an XML string of employee ids. In e-return mode it fetches template data for that XML. Otherwise
' it fills the shared Parameter variables from the chosen report type and grouping, and can first
' save challan rows through AddChallanDtl, which reads bank ids from GetBankId. The filter combo
' and both date pickers keep dt_Startval and dt_Endval snapped to month starts, using the
' blnDtp_To flag to stop the two handlers from re-entering each other. SP_EmployeeInfo separately
' recreates a stored procedure that lists employee fields one row per field.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Office.Interop
Imports BCLWorkforce
Imports System.IO
Imports Microsoft.VisualBasic
Imports System.Math
Imports excel = Microsoft.Office.Interop.Excel
Partial Public Class frm_EsicReportCaller
    Inherits System.Windows.Forms.Form

#Region "Variable Declaration"

    ''' <summary>
    ''' Rows are selected by a "chk" column equal to 1, and each selected row's "id" becomes a
    ''' challan company id in AddChallanDtl.
    ''' </summary>
    Dim Dt_Company As New DataTable
    Dim Dt_Branch As New DataTable
    ''' <summary>
    ''' Searched by its "name" column in GetBankId, which returns the matching row's "id" for the
    ''' bank the challan is submitted to and the bank it is drawn on.
    ''' </summary>
    Dim Dt_Bank As New DataTable
    Dim Dt_Department As New DataTable
    Dim Dt_Designation As New DataTable
    Dim Dt_Grade As New DataTable
    Dim Dt_ShiftGroup As New DataTable
    Dim Dt_ShiftMst As New DataTable
    Dim Dt_EmpList As New DataTable
    Dim Dt_AlwMst As New DataTable
    Dim Dt_CompImage As New DataTable
    Dim Dt_PrintOption As New DataTable
    '''''''User for Search Filterd
    Dim Dt_SearchCompany As New DataTable
    Dim Dt_SearchDepartment As New DataTable
    Dim Dt_SearchDesignation As New DataTable
    Dim Dt_SearchGrade As New DataTable
    Dim Dt_SearchShiftGroup As New DataTable
    Dim Dt_SearchShiftMst As New DataTable
    Dim Dt_SearchEmpList As New DataTable
    Dim Dt_SeacrhAlwMst As New DataTable

    Dim Dt_EmpGroup As New DataTable


    '***** For Checkbox in Gridview
    Dim IsHeaderCheckBoxClicked As Boolean = False

    Dim Dt_EmpGrp As New DataTable
    Dim Dt_SearchEmpGrp As New DataTable

#End Region

    Dim Dt_PayGrp As New DataTable
    Dim Dt_SearchPayGrp As New DataTable

    ''' <summary>
    ''' Replaced on each e-return run with the first table returned for the selected employees, then
    ''' handed to EmportEsicReturn.
    ''' </summary>
    Dim Dt_TemplateData As New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Employee Info"

    ''' <summary>
    ''' Drops and recreates the procedure so that its latest definition is always the one on the
    ''' server. Each step opens its own connection, and a failure there is shown in a message box
    ''' without stopping the next step.
    ''' </summary>
    Private Sub SP_EmployeeInfo()
        Try

            ' OBJECTPROPERTY with IsProcedure makes sure the drop only runs when the name belongs
            ' to a stored procedure, so another object with the same name is left alone.
            strSql = "if exists (select * from dbo.sysobjects where id = object_id(N'[dbo].MySP_EmployeeInfoList') and OBJECTPROPERTY(id, N'IsProcedure') = 1)" & _
                    " drop procedure [dbo].MySP_EmployeeInfoList "

            Using objData As New BCLCreateDatabase(G_ConString, strDbType)
                Try
                    objData.ExecuteQry(strSql, strDbType)
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)
                End Try
            End Using

            ' The procedure strips brackets from @DispFields, splits it on commas and re-quotes
            ' each name with quotename. "[Branch],[Department]" becomes @QFields
            ' "[Branch],[Department]". It also splits @EmpList into #EmpIds after removing single
            ' quotes, then unpivots the chosen fields into one row per employee and field. Every
            ' column is converted to NVARCHAR(500) because UNPIVOT needs all listed columns to
            ' share one type. The unpivot runs inside exec, and a temp table made there is dropped
            ' when exec ends. So the result goes into #EmpInfoResult, made before the exec and
            ' private to the caller's session, which is dropped after the final select. The last loop renumbers sno in the order the fields
            ' were given, so Branch gets 1 and Department gets 2.
            strSql = "create procedure MySP_EmployeeInfoList @EmpList varchar(8000),@DispFields varchar(8000) as" & _
                    " declare @Fields varchar(8000),@position int,@Fldlist varchar(8000),@FldName varchar(100),@sno int,@Rest varchar(8000),@QFields nvarchar(4000)" & _
                    " set @Fields=@DispFields;" & _
                    " SET @position=0; set @sno=1; SET @Fldlist=@Fields;" & _
                    " set @Fldlist=replace( @Fldlist,'[','');" & _
                    " set @Fldlist=replace( @Fldlist,']','');" & _
                    " set @Rest=@Fldlist; set @QFields='';" & _
                    " if (right(@Rest,1)<>',') SET @Rest=@Rest+',';" & _
                    " WHILE charindex(',',@Rest)>0" & _
                    " BEGIN" & _
                    " SET @FldName = ltrim(rtrim(cast(substring(@Rest,1, charindex(',',@Rest)-1) as varchar(100))))" & _
                    " if (@FldName<>'') SET @QFields=@QFields + case when @QFields='' then '' else ',' end + quotename(@FldName)" & _
                    " SET @Rest = substring(@Rest, charindex(',',@Rest)+1, 8000);" & _
                    " End" & _
                    " create table #EmpIds (employee_id nvarchar(500))" & _
                    " set @Rest=replace(isnull(@EmpList,''),'''','');" & _
                    " if (right(@Rest,1)<>',') SET @Rest=@Rest+',';" & _
                    " WHILE charindex(',',@Rest)>0" & _
                    " BEGIN" & _
                    " insert into #EmpIds (employee_id) values (ltrim(rtrim(substring(@Rest,1, charindex(',',@Rest)-1))))" & _
                    " SET @Rest = substring(@Rest, charindex(',',@Rest)+1, 8000);" & _
                    " End" & _
                    " select [Employee Code], [Employee Name] , [Father Name] ," & _
                    " [Branch] , [Department] , [Designation] ," & _
                    " [Category] , [Birth Date] , [Joining Date] ," & _
                    " [EMP Gender] , [Employment Type] , [Grade] ," & _
                    " [Card No] , [Mother Name] , [Residencial Address] ," & _
                    " [Permanent Address] , [Phone No] , [Mobile No] ," & _
                    " [Email ID] , [Extension No] , [Marital Status] ," & _
                    " [Blood Group] , [Machine No] , [Bank A/C No] ," & _
                    " [Bank Name] , [Branch Name] , [IFSC Code] ," & _
                    " [Emergency No] , [Spouse Name] , [Shift Name],[employee_id],[Branch] as VBranch , [Department] as [VDepartment]," & _
                    " [Designation] as [VDesignation],[Machine No] as [VMachine No] into #TempEmp from View_Employees SELECT CONVERT(NVARCHAR(500),[Employee Code]) as [Employee Code], CONVERT(NVARCHAR(500),[Employee Name]) as [Employee Name], CONVERT(NVARCHAR(500),[Father Name]) as [Father Name],CONVERT(NVARCHAR(500),[Branch]) as [Branch],CONVERT(NVARCHAR(500),[Department]) as [Department],CONVERT(NVARCHAR(500),[Designation]) as [Designation],CONVERT(NVARCHAR(500),[Category]) as [Category],CONVERT(NVARCHAR(500),[Birth Date]) as [Birth Date],CONVERT(NVARCHAR(500),[Joining Date]) as [Joining Date]," & _
                    "CONVERT(NVARCHAR(500),[EMP Gender]) as [EMP Gender],CONVERT(NVARCHAR(500),[Employment Type]) as [Employment Type],CONVERT(NVARCHAR(500),[Grade]) as [Grade],CONVERT(NVARCHAR(500),[Card No]) as [Card No],CONVERT(NVARCHAR(500),[Mother Name]) as [Mother Name],CONVERT(NVARCHAR(500),[Residencial Address]) as [Residencial Address],CONVERT(NVARCHAR(500),[Permanent Address]) as [Permanent Address],CONVERT(NVARCHAR(500),[Phone No]) as [Phone No]," & _
                    "CONVERT(NVARCHAR(500),[Mobile No]) as [Mobile No],CONVERT(NVARCHAR(500),[Email ID]) as [Email ID],CONVERT(NVARCHAR(500),[Extension No]) as [Extension No],CONVERT(NVARCHAR(500),[Marital Status]) as [Marital Status],CONVERT(NVARCHAR(500),[Blood Group]) as [Blood Group],CONVERT(NVARCHAR(500),[Machine No]) as [Machine No],CONVERT(NVARCHAR(500),[Bank A/C No]) as [Bank A/C No],CONVERT(NVARCHAR(500),[Bank Name]) as [Bank Name],CONVERT(NVARCHAR(500),[Branch Name]) as [Branch Name],CONVERT(NVARCHAR(500),[IFSC Code]) as [IFSC Code]," & _
                    "CONVERT(NVARCHAR(500),[Emergency No]) as [Emergency No],CONVERT(NVARCHAR(500),[Spouse Name]) as [Spouse Name],CONVERT(NVARCHAR(500),[Shift Name]) as [Shift Name],CONVERT(NVARCHAR(500),[VBranch]) as [VBranch],CONVERT(NVARCHAR(500),[VDepartment]) as [VDepartment],CONVERT(NVARCHAR(500),[VDesignation]) as [VDesignation]," & _
                    "CONVERT(NVARCHAR(500),[employee_id]) as [employee_id],CONVERT(NVARCHAR(500),[VMachine No]) as [VMachine No] into #EmpInfo FROM #TempEmp" & _
                    " create table #EmpInfoResult (sno bigint, Field_Name nvarchar(128), Field_Value nvarchar(500), [employee_id] nvarchar(500), [Employee Code] nvarchar(500), VBranch nvarchar(500), VDepartment nvarchar(500), VDesignation nvarchar(500), [VMachine No] nvarchar(500)); exec ('select ROW_NUMBER() OVER (partition by [Employee Code] ORDER BY " & _
                    " Field_Name ) AS sno,Field_Name,Field_Value,[employee_id],[Employee Code],VBranch,VDepartment,VDesignation,[VMachine No] into #EmpInfoFinal from #EmpInfo unpivot (Field_Value FOR" & _
                    " Field_Name IN ('+ @QFields +')) AS unpvt insert into #EmpInfoResult select * from #EmpInfoFinal where employee_id in (" & _
                    " select employee_id from #EmpIds)')" & _
                    " if (right(@Fldlist,1)<>',') SET @Fldlist=@Fldlist+',';" & _
                    " WHILE charindex(',',@Fldlist)>0" & _
                    " BEGIN" & _
                    " SET @FldName = cast(substring(@Fldlist,0, charindex(',',@Fldlist)) as varchar(100))" & _
                    " update #EmpInfoResult set sno=@sno where Field_Name = @FldName" & _
                    " SET @Fldlist = substring(@Fldlist, charindex(',',@Fldlist)+1, LEN(@Fldlist) - @position);" & _
                    " set @sno=@sno+1; End select * from #EmpInfoResult drop table #EmpInfoResult "

            ' The create runs as a separate batch from the drop because SQL Server requires CREATE
            ' PROCEDURE to be the first statement in its batch.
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
    ''' Validates the input, turns the checked employees into XML, then branches on the e-return
    ''' radio button. The e-return branch exports template data. Every other branch sets the report
    ''' parameters and opens the report viewer modally.
    ''' </summary>
    Private Sub btn_Generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Generate.Click

        Try

            ' The e-return export needs a template path, so it stops here before any employee rows
            ' are read.
            If rbtn_eReturn.Checked And txt_BrowsePath.Text.Trim = "" Then
                MessageBox.Show("Please Select E-Return Template Path", "Require", MessageBoxButtons.OK, MessageBoxIcon.Information)
                btn_Browse.Focus()
                Exit Sub
            End If

            Dim Dtemp As New DataTable
            Dim chk As Integer = 0
            Dtemp.Columns.Add("employee_id", System.Type.GetType("System.String"))
            Me.dgv_EmpList.Refresh()

            For I As Integer = 0 To Me.dgv_EmpList.Rows.Count - 1
                ' A DBNull cell counts as 0, meaning unchecked.
                chk = IIf(IsDBNull(Me.dgv_EmpList.Item("chk", I).Value), 0, Me.dgv_EmpList.Item("chk", I).Value)
                ' A checkbox cell can hold CheckState.Checked (1) or a Boolean True, which becomes
                ' -1 when converted to Integer in VB, so both values mean the row is selected.
                If chk = CheckState.Checked Or chk = -1 Then
                    Dim NewRow As System.Data.DataRow
                    NewRow = Dtemp.NewRow()
                    ' A missing employee id is stored as the text "0" rather than left empty.
                    NewRow("employee_id") = IIf(IsDBNull(Me.dgv_EmpList.Item("employee_id", I).Value), 0, Me.dgv_EmpList.Item("employee_id", I).Value).ToString
                    Dtemp.Rows.Add(NewRow)
                End If
            Next

            If Dtemp.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Dtemp.TableName = "Emp"
            Dim xmlEmp As String = ""

            Using SW As New StringWriter
                ' The table name "Emp" becomes the element name of each row in the written XML, so
                ' every selected id is sent as an Emp element holding one employee_id.
                Dtemp.WriteXml(SW)
                xmlEmp = SW.ToString()
            End Using

            If rbtn_eReturn.Checked Then

                Dt_TemplateData = New DataTable

                Using objdevice As New BCLDevice(G_ConString, 0, strDbType)
                    ' Report 31 is called with the "ESIC_RETURN" key, the selected month's date
                    ' and a midnight time value. Only the first returned table is used.
                    Dt_TemplateData = objdevice.GetReport_DataSet(31, xmlEmp, dtp_From.Value.Date, #12:00:00 AM#, "ESIC_RETURN", "", "", "", "", "SQL").Tables(0)
                End Using

                EmportEsicReturn(Dt_TemplateData)

            Else

                ' These shared values are reset on every non-return run. Parameter4 to Parameter6
                ' are only given real values in the challan branch, so resetting them here keeps
                ' values from an earlier challan run out of other reports.
                ParameterCompNm = "a"
                ParameterCompAddress = "a"
                Parameter4 = ""
                Parameter5 = ""
                Parameter6 = ""

                ' Maps the grouping text to a letter code. If none of the texts match, Parameter1
                ' keeps whatever value it already had.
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

                ' A challan needs both bank names, because GetBankId looks each one up when the
                ' challan is saved.
                If Me.rbtn_Challan.Checked Then
                    If ddl_BankHeader.Text = "" Then
                        MessageBox.Show("Please Select Bank Name", "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    If ddl_Bank.Text = "" Then
                        MessageBox.Show("Please Select Bank Drawn", "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                End If

                ' Caller is fixed at 31, so only the one Case below runs, and the same number is
                ' passed to the report viewer.
                Caller = 31

                Select Case Caller
                    Case 31

                        Dim reportheader As String = String.Empty
                        ' Only the employee-wise report keeps the grouping letter chosen above.
                        ' Department-wise forces "B", and the other report types clear Parameter1
                        ' or replace it with cheque data.
                        If rbtn_EmpWise.Checked Then
                            Parameter2 = "EMP_ESIC"
                            reportheader = "Employee Wise ESIC Details "
                        ElseIf rbtn_DeptWise.Checked Then
                            Parameter1 = "B"
                            Parameter2 = "DEPT_ESIC"
                            reportheader = "Department Wise ESIC Details "
                        ElseIf rbtn_BranchWise.Checked Then
                            Parameter1 = ""
                            Parameter2 = "BRANCH_ESIC"
                            reportheader = "Branch Wise ESIC Details "
                        ElseIf rbtn_ComWise.Checked Then
                            Parameter1 = ""
                            Parameter2 = "COMP_ESIC"
                            reportheader = "Company Wise ESIC Details "
                        ElseIf rbtn_Challan.Checked Then
                            ' For a challan the company-name and address slots carry the depositor
                            ' name and the payment date formatted as dd-MM-yyyy instead.
                            ParameterCompNm = txt_DepositorName.Text.Trim
                            ParameterCompAddress = dtp_PaymentDt.Value.ToString("dd-MM-yyyy")
                            Parameter2 = "ESIC_CHALLAN"
                            reportheader = "ESIC Challan "
                            Parameter5 = IIf(IsNothing(ddl_BankHeader.Text.Trim), "", ddl_BankHeader.Text.Trim)
                            Parameter6 = ddl_PaymentType.Text.Trim
                            ' For cash payments the cheque number and cheque date are left blank.
                            ' Any other payment type passes the cheque number and the cheque date.
                            If ddl_PaymentType.SelectedValue.Trim = "Cash" Then
                                Parameter1 = ""
                                Parameter4 = ""
                            Else
                                Parameter1 = txt_ChequeNo.Text.Trim
                                Parameter4 = dtp_ChequeDt.Value.ToString("dd-MM-yyyy")
                            End If


                            ' The report is still shown afterwards whether the user answers No or
                            ' the save fails. Only the message shown differs.
                            Select Case MessageBox.Show("Do you want to Save/Update Challan Details ?", GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                Case Windows.Forms.DialogResult.Yes
                                    If AddChallanDtl() Then
                                        MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Else
                                        MessageBox.Show("Error during Save Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    End If
                            End Select

                        ElseIf rbtn_Form3.Checked Then
                            Parameter1 = ""
                            Parameter2 = "ESIC_FORM3"
                            reportheader = ""
                        ElseIf rbtn_Form53.Checked Then
                            Parameter1 = ""
                            Parameter2 = "ESIC_FORM53"
                            reportheader = ""
                        ElseIf rbtn_Esic_TIC.Checked Then
                            Parameter1 = ""
                            Parameter2 = "ESIC_CARD"
                            reportheader = ""
                        ElseIf rbtn_Form2.Checked Then
                            Parameter1 = ""
                            Parameter2 = "ESIC_FORM2"
                            reportheader = ""
                        ElseIf rbtn_Form1.Checked Then
                            Parameter1 = ""
                            Parameter2 = "ESIC_FORM1"
                            reportheader = ""
                        ElseIf rbtn_Form7.Checked Then
                            Parameter1 = ""
                            Parameter2 = "ESIC_FORM7"
                            reportheader = "Form-7"
                        ElseIf rbtn_form5.Checked Then
                            Parameter1 = ""
                            Parameter2 = "ESIC_FORM5"
                            reportheader = ""
                        End If

                        ' Period-wise filtering and Form 7 put the From and Till picker texts into
                        ' the header, shown in the pickers' custom month format. A challan gets
                        ' the drawn bank (blank for cash), Form 5 gets the bare range, and all
                        ' other reports get the full month name and year of dtp_From.
                        If ddl_FilterBy.Text.ToUpper.Trim = "PERIOD WISE" Or rbtn_Form7.Checked Then
                            Parameter3 = reportheader & vbCr & "For Period   : " & dtp_From.Text.Trim + " To " + dtp_Till.Text.Trim + " "
                        ElseIf rbtn_Challan.Checked Then
                            Parameter3 = IIf(ddl_PaymentType.Text.Trim = "Cash", "", ddl_Bank.Text.Trim)
                        ElseIf rbtn_form5.Checked Then
                            Parameter3 = dtp_From.Text.Trim + " To " + dtp_Till.Text.Trim + " "
                        Else
                            Parameter3 = reportheader & vbCr & "For the Month of  : " & dtp_From.Value.ToString("MMMM/yyyy")
                        End If

                        ' dt_Endval is the end date kept by the filter handlers, not read from
                        ' dtp_Till here. The viewer is shown modally and disposed once it closes.
                        Dim ObjFrm As New frmReportsViewer(Caller, xmlEmp.ToString, dtp_From.Value.Date, dt_Endval, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, Parameter4, Parameter5, Nothing, Parameter6, strDbType)
                        ObjFrm.ShowDialog()
                        ObjFrm.Dispose()

                End Select

            End If

        Catch ex As Exception

            ShowErrorMessage(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Resolves both bank combo texts to ids from Dt_Bank, using -1 when a name is not found.
    ''' Single quotes are doubled so that a name containing one still forms a valid DataTable.Select
    ''' filter expression.
    ''' </summary>
    Private Sub GetBankId()
        Try
            Dim Dt_Banks() As DataRow = Dt_Bank.Select("name='" & ddl_BankHeader.Text.Trim.Replace("'", "''") & "'")
            If Dt_Banks.Length > 0 Then
                intBankSubmit = Dt_Banks(0)("id").ToString()
            Else
                intBankSubmit = -1
            End If

            Dim Dt_Banks1() As DataRow = Dt_Bank.Select("name='" & ddl_Bank.Text.Trim.Replace("'", "''") & "'")
            If Dt_Banks1.Length > 0 Then
                intBankDrawn = Dt_Banks1(0)("id").ToString()
            Else
                intBankDrawn = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one challan row for each company checked in Dt_Company, for the month of dtp_From.
    ''' The result is True only when the bulk write succeeds; any exception is shown and the
    ''' function returns its default value, False.
    ''' </summary>
    Function AddChallanDtl() As Boolean
        Try
            GetBankId()
            Dim sCompIDs As String = ""

            Dim drComp() As DataRow = Dt_Company.Select("chk=1")
            Dim i As Integer

            ' The "ESIC_CHALLAN" master object supplies an empty dataset whose Master_info table
            ' has the challan columns to fill.
            Using objData As New BCLCommonMaster(G_ConString, "ESIC_CHALLAN", strDbType, 1)
                objDataSet = objData.GetNewMasterDS()
                For i = 0 To drComp.Length - 1
                    Dim objDataRow As DataRow = objDataSet.Tables("Master_info").NewRow
                    ' The month is written without zero padding, so month 3 gives the text
                    ' year-3-01. The delete query below builds the same string, so it matches rows
                    ' that were saved this way.
                    objDataRow("month_dt") = dtp_From.Value.Year.ToString & "-" & dtp_From.Value.Month.ToString & "-" + "01"
                    objDataRow.Item("comp_id") = drComp(i)("id").ToString
                    sCompIDs = sCompIDs + drComp(i)("id").ToString & ","
                    objDataRow("pay_type") = ddl_PaymentType.Text.Trim
                    ' Val turns a blank or non-numeric cheque number into 0 instead of throwing.
                    objDataRow("cheque_no") = Val(txt_ChequeNo.Text.Trim)
                    objDataRow("cheque_dt") = dtp_ChequeDt.Text.Trim
                    objDataRow("bank_submit_id") = intBankSubmit
                    objDataRow("bank_drawn_id") = intBankDrawn
                    objDataRow("name_depositr") = txt_DepositorName.Text.Trim
                    objDataRow("pay_dt") = dtp_PaymentDt.Text.Trim
                    objDataRow("tag_type") = "ESIC"
                    objDataSet.Tables("Master_info").Rows.Add(objDataRow)

                Next
                objDataSet.Tables("Master_info").AcceptChanges()
            End Using
            ' Removes the trailing comma. If no company is checked the string is empty, Substring
            ' throws, and the function ends in its Catch with False.
            sCompIDs = sCompIDs.Substring(0, sCompIDs.Length - 1)

            Dim dt As New DataTable
            dt = objDataSet.Tables("Master_info").Copy

            ' Targets the existing challan rows for the same companies and month. It is handed to
            ' BulkInsert_tran along with the new rows, so saving again for a month replaces that
            ' month's details.
            Dim strdeleteQry As String = "delete from challan_info where comp_id in (" + sCompIDs + ") and month_dt='" & dtp_From.Value.Year.ToString & "-" & dtp_From.Value.Month.ToString & "-01' "

            Using objData As New BCLDevice(G_ConString, 0, strDbType)
                If objData.BulkInsert_tran(objDataSet.Tables("Master_info"), "challan_info", strdeleteQry, strDbType) = False Then
                    ' A False result from BulkInsert_tran is turned into an exception, so it
                    ' reaches the same message box and False result as other failures.
                    Throw New Exception("Update Challan Details Failed")
                End If
            End Using

            AddChallanDtl = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            ' The form is closed before the home screen is shown, so its tables are not kept
            ' alive behind it.
            Me.Close()
            myStartupForm.MYHome()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Snaps the From date, and the Till date in period mode, to the first of their month and keeps
    ''' them in dt_Startval and dt_Endval. Month mode disables Till and derives the end from the
    ''' start through Custom_Date. The employee list is then refreshed for the new range.
    ''' </summary>
    Private Sub ddl_FilterBy_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_FilterBy.SelectedIndexChanged

        Try
            ' Assigning the picker values below raises ValueChanged. This flag makes
            ' dtp_From_ValueChanged return at once instead of calling back into this handler.
            ' Finally clears it even after an error.
            blnDtp_To = True
            If ddl_FilterBy.Text.ToUpper.Trim = "PERIOD WISE" Then
                dtp_Till.Enabled = True
                Lbl_DateTill.Enabled = True
                dtp_From.CustomFormat = "MMM/yyyy"
                dtp_Till.CustomFormat = "MMM/yyyy"
                Dim frm As New DateTime(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                dt_Startval = frm
                Dim till As New DateTime(dtp_Till.Value.Year, dtp_Till.Value.Month, 1)
                dt_Endval = till
            ElseIf ddl_FilterBy.Text.ToUpper.Trim = "MONTH WISE" Then
                dtp_From.CustomFormat = "MMM/yyyy"
                dtp_Till.CustomFormat = "MMM/yyyy"
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                Dim frm As New DateTime(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                dt_Startval = frm
                dt_Endval = Custom_Date(dt_Startval, "M", "F")
            End If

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
    ''' Handles both pickers. Any user change to a date reruns the filter handler so the dates are
    ''' snapped again, unless that handler is already running or no filter mode has been chosen yet.
    ''' </summary>
    Private Sub dtp_From_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_From.ValueChanged, dtp_Till.ValueChanged
        Try
            If blnDtp_To Or ddl_FilterBy.Text.Trim = "" Then Exit Sub
            ddl_FilterBy_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the fixed filter and grouping choices. Setting ddl_FilterBy.SelectedIndex to 0 raises
    ''' SelectedIndexChanged, which snaps the dates to month mode and loads the employee list.
    ''' </summary>
    Private Sub Fill_AllCombo()
        Try
            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Month Wise")
            ddl_FilterBy.Items.Add("Period Wise")
            ddl_FilterBy.SelectedIndex = 0

            ddl_GroupBy.Items.Clear()
            ddl_GroupBy.Items.Add("Group by Location")
            ddl_GroupBy.Items.Add("Group by Department")
            ddl_GroupBy.Items.Add("Group by Designation")
            ddl_GroupBy.Items.Add("Without Grouping")
            ' Index 0 is "Group by Location", so by default Generate sends Parameter1 = "B" unless
            ' the user picks another grouping.
            ddl_GroupBy.SelectedIndex = 0

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
