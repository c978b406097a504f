' Lets the user pick employees and a period, then opens a PT report viewer for them. The
' constructors store the call type, header, caller and database type in variables shared outside
' this class. The filter handler snaps the two date pickers to month bounds and refreshes the
' employee list. On Generate, the ticked grid rows become an XML list of employee ids, and the
' radio buttons and group-by choice become report parameters. Both are passed to a modal
' frmReportsViewer.
Imports System.IO
Partial Public Class frm_ReportCallerPT
    Inherits System.Windows.Forms.Form

    Dim blnLoad As Boolean = True
    Dim strBuildEmp As New Text.StringBuilder
    Dim strBranchID As New Text.StringBuilder
    Dim strDeptID As New Text.StringBuilder
    Dim strDesigId As New Text.StringBuilder
    Dim strGradId As New Text.StringBuilder
    Dim strCompID As New Text.StringBuilder
    Dim strShiftGrpID As New Text.StringBuilder
    Dim strShiftID As New Text.StringBuilder
    Dim strEmpGroupID As New Text.StringBuilder
    Dim strEmpGrpID As New Text.StringBuilder
    Dim strPayGrpID As New Text.StringBuilder
    Dim IsHeaderCheckBoxClicked As Boolean = False
    Dim Dt_TemplateData As New DataTable
    Dim Dt_SearchCompany As New DataTable
    Dim Dt_EmpGrp As New DataTable
    Dim Dt_SearchEmpGrp As New DataTable
    Dim Dt_SearchShiftGroup As New DataTable
    Dim Dt_SearchDepartment As New DataTable
    Dim Dt_SearchDesignation As New DataTable
    Dim Dt_SearchShiftMst As New DataTable
    Dim Dt_PayGrp As New DataTable
    Dim Dt_SearchGrade As New DataTable
    Dim Dt_SearchPayGrp As New DataTable
    Dim Dt_SearchEmpList As New DataTable
    Dim Dt_ptname As New DataTable
    Dim Dt_bankdrawn As New DataTable

    ''' <summary>
    ''' The shared values are assigned before InitializeComponent, so they are already set while the
    ''' controls are built. The database type defaults to "SQL".
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, Optional ByVal _strDbType As String = "SQL")
        strCallType = strCall : strHeaderName = strHeaderNm : strDbType = _strDbType
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Unlike the first overload, this one also sets Caller, which Generate passes as the first
    ''' argument to the report viewer.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, ByVal iCaller As Integer, Optional ByVal _strDbType As String = "SQL")
        strCallType = strCall : strHeaderName = strHeaderNm : Caller = iCaller : strDbType = _strDbType
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The form is closed first and then myStartupForm.MYHome() is called, so the home screen is
    ''' shown after this form goes away.
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            Close()
            myStartupForm.MYHome()
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub ddl_FilterBy_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_FilterBy.SelectedIndexChanged
        Dim Dt_SearchTill As Date
        Dim Dt_SearchFrom As Date
        Dim Dt_SearchDate As Date

        Try
            ' blnDtp_To stays True while the pickers are reassigned below. The Finally block
            ' clears it even if an exception is thrown.
            blnDtp_To = True
            If ddl_FilterBy.Text.Trim = "Period Wise" Then
                dtp_Till.Enabled = True : Lbl_DateTill.Enabled = True : dtp_From.CustomFormat = "MMM/yyyy" : dtp_Till.CustomFormat = "MMM/yyyy" : dtp_From.Size = New System.Drawing.Size(104, 22) : dtp_Till.Size = New System.Drawing.Size(104, 22)
                LblFeb.Visible = False
                ' The start is moved to the 1st of its month and the end to the last day of its
                ' month, since the pickers only show month and year.
                Dt_SearchFrom = New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                dt_Startval = Dt_SearchFrom
                ' Example: with Till in February of a leap year, the 1st of February plus one
                ' month is the 1st of March, and one day less gives the 29th of February.
                Dt_SearchTill = New Date(dtp_Till.Value.Year, dtp_Till.Value.Month, 1).AddMonths(1).AddDays(-1)
                dt_Endval = Dt_SearchTill
            ElseIf ddl_FilterBy.Text.Trim = "Month Wise" Then
                ' A single month runs from its 1st to its last day, and the Till picker is
                ' disabled.
                dtp_From.CustomFormat = "MMM/yyyy" : dtp_Till.CustomFormat = "MMM/yyyy" : dtp_Till.Enabled = False : Lbl_DateTill.Enabled = False : dtp_From.Size = New System.Drawing.Size(104, 22) : dtp_Till.Size = New System.Drawing.Size(104, 22)
                LblFeb.Visible = False
                Dt_SearchDate = New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                dt_Startval = Dt_SearchDate : dt_Endval = Custom_Date(Dt_SearchDate, "M", "F")
            End If
            ' For any other filter text, dt_Startval and dt_Endval keep their previous values and
            ' are written back into the pickers. The employee list is then refreshed against the
            ' new range.
            dtp_From.Value = dt_Startval.Date : dtp_Till.Value = dt_Endval.Date : Filter_EmployeeList()
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        Finally
            blnDtp_To = False
        End Try
    End Sub

    Private Sub btn_Generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Generate.Click
        Try

            Dim Dt_SearchMonth As Date
            Dim Dt_TempSelection As New DataTable
            Dim strXMLData As String = ""
            Dim iCount As Integer = 0

            Dt_TempSelection.Columns.Add("employee_id", Type.GetType("System.String"))

            dgv_EmpList.Refresh()
            ' CInt turns a ticked Boolean cell into -1, so both 1 and -1 count as selected. A
            ' DBNull cell becomes 0 and the row is skipped.
            For J As Integer = 0 To dgv_EmpList.Rows.Count - 1
                iCount = CInt(IIf(IsDBNull(dgv_EmpList.Item("chk", J).Value) = True, 0, dgv_EmpList.Item("chk", J).Value))
                If iCount = 1 Or iCount = -1 Then
                    Dim Row As DataRow = Dt_TempSelection.NewRow
                    ' An employee id that is DBNull is stored as the string "0".
                    Row("employee_id") = IIf(IsDBNull(dgv_EmpList.Item("employee_id", J).Value) = True, 0, dgv_EmpList.Item("employee_id", J).Value).ToString
                    Dt_TempSelection.Rows.Add(Row)
                End If
            Next

            ' With nothing ticked, the handler returns before any shared report parameter is
            ' changed.
            If Dt_TempSelection.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' These shared parameters are reset on every run, so a state value left in Parameter4
            ' by an earlier challan report does not carry into other report types.
            strEmpID = "a" : ParameterCompNm = "a" : ParameterCompAddress = "a" : Parameter4 = ""
            Parameter5 = ""
            strFilterBy = ""

            ' If the group-by text matches none of these four options, Parameter1 keeps whatever
            ' value it had before.
            If ddl_GroupBy.Text.Trim = "Group by Location" Then
                Parameter1 = "B"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Department" Then
                Parameter1 = "C"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Designation" Then
                Parameter1 = "D"
            ElseIf ddl_GroupBy.Text.Trim = "Without Grouping" Then
                Parameter1 = "A"
            End If

            ' DataTable.WriteXml throws when the table has no name. The name also becomes the
            ' element for each row, for example
            ' <DocumentElement><Emp><employee_id>17</employee_id></Emp></DocumentElement>.
            Dt_TempSelection.TableName = "Emp"
            strXMLData = ""
            Using SW As New StringWriter
                Dt_TempSelection.WriteXml(SW)
                strXMLData = SW.ToString
            End Using

            If rbtnEmpwise.Checked = True Then
                Parameter2 = "EMP_WISE"
                strSubHeader = "Employee Wise PT Report"
            ElseIf rbtnbranchwise.Checked = True Then
                Parameter2 = "BRANCH_WISE"
                strSubHeader = "Branch Wise PT Report"
            ElseIf rbtnDeptwise.Checked = True Then
                Parameter2 = "DEPT_WISE"
                strSubHeader = "Department Wise PT Report"
            ElseIf rbtnEmpMonthly.Checked = True Then
                Parameter2 = "EMP_SUMMARY"
                strSubHeader = "Employee Wise Summary Report"
            ElseIf rbtnPTChallan.Checked = True Then
                Parameter2 = "PT_CHALLAN"
                strSubHeader = "PT Challan Report"
                ' strPtState is read only after state_nm has run, and only the challan report
                ' passes it on as Parameter4.
                state_nm()
                Parameter4 = strPtState
            End If

            ' The comparison is made in upper case, so differences in the list text's case do not
            ' matter. Date Wise uses the From day as both the start and the end.
            If ddl_FilterBy.Text.Trim.ToUpper = "DATE WISE" Then
                dt_Startval = dtp_From.Value.Date : dt_Endval = dtp_From.Value.Date
                Parameter3 = strSubHeader & vbCr & "On Dated  : " & dtp_From.Text.Trim
            ElseIf ddl_FilterBy.Text.Trim.ToUpper = "PERIOD WISE" Then
                ' For Period Wise the pickers have already been moved to the start and end of their
                ' months by the filter handler.
                dt_Startval = dtp_From.Value.Date : dt_Endval = dtp_Till.Value.Date
                Parameter3 = strSubHeader & vbCr & "For Period  : " & dtp_From.Text.Trim & " To " & dtp_Till.Text.Trim & " "
            Else
                ' Month Wise, and any filter text not matched above, fall here: the range starts
                ' on the 1st of the From month.
                Dt_SearchMonth = New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                dt_Startval = Dt_SearchMonth
                dt_Endval = Custom_Date(dt_Startval, "M", "F")
                Parameter3 = strSubHeader & vbCr & "For the Month of  : " & dtp_From.Text.Trim
            End If
            ' The Using block disposes the viewer once its modal dialog is closed.
            Using Ca_Emp As New frmReportsViewer(Caller, strXMLData.ToString, dt_Startval, dt_Endval, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, Parameter4, Parameter5, Nothing, strFilterBy, strDbType)
                Ca_Emp.ShowDialog()
            End Using

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' One handler serves all five report radio buttons. The PT type label and dropdown are shown
    ''' only while the challan option is checked.
    ''' </summary>
    Private Sub rbtTab1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnEmpwise.CheckedChanged, rbtnPTChallan.CheckedChanged, rbtnEmpMonthly.CheckedChanged, rbtnDeptwise.CheckedChanged, rbtnbranchwise.CheckedChanged
        Try
            If rbtnPTChallan.Checked = True Then
                lbl_pt.Visible = True : ddl_pt_type.Visible = True
            Else
                lbl_pt.Visible = False : ddl_pt_type.Visible = False
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

End Class
