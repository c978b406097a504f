' Lets the user tick companies, branches, departments, designations, grades, shift groups, shifts
' and employees in checkbox grids and turns a background-worker run into a report. Each "all"
' checkbox writes 1 or 0 into the "chk" column of every row of its grid, then the non-employee
' handlers call Filter_EmployeeList once so the employee grid follows the new selection. Every
' handler returns at once while blnLoad is true, which the constructors taking strCall set. When
' the worker finishes, the shared progress form df is disposed and Generate_Report is given
' Dt_Report along with the chosen format and headers. Exceptions go to ShowErrorMessage.
Imports System.Text

Partial Public Class frm_CustomReport_Caller
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One table per selection grid or lookup, each created with the form so none is Nothing before
    ''' it is filled.
    ''' </summary>
    Dim Dt_Company As New DataTable
    Dim Dt_Branch As New DataTable
    Dim Dt_Department As New DataTable
    Dim Dt_Designation As New DataTable
    Dim Dt_Grade As New DataTable
    Dim Dt_EmpList As New DataTable
    Dim Dt_ShiftGroup As New DataTable
    Dim Dt_ShiftMst As New DataTable
    Dim Dt_CompImage As New DataTable
    Dim Dt_Device As New DataTable
    Dim Dt_PrintOption As New DataTable
    Dim Dt_EmpGroup As New DataTable
    Dim Dt_Template As New DataTable
    Dim Dt_RepName As New DataTable


    'Search Datatable
    Dim Dt_SearchCompany As New DataTable
    Dim Dt_SearchBranch As New DataTable
    Dim Dt_SearchDepartment As New DataTable
    Dim Dt_SearchDesignation As New DataTable
    Dim Dt_SearchGrade As New DataTable
    Dim Dt_SearchEmpList As New DataTable
    Dim Dt_SearchShiftGroup As New DataTable
    Dim Dt_SearchShiftMst As New DataTable

    ''' <summary>
    ''' Builders for ID lists and report columns, one per selection kind, each created empty with
    ''' the form.
    ''' </summary>
    Dim strBuildEmp As New StringBuilder
    Dim strBranchID As New StringBuilder
    Dim strDeptID As New StringBuilder
    Dim strDesigId As New StringBuilder
    Dim strGradId As New StringBuilder
    Dim strCompID As New StringBuilder
    Dim strShiftGrpID As New StringBuilder
    Dim strShiftID As New StringBuilder
    Dim strEmpGroupID As New StringBuilder
    Dim strBuildColumn As New StringBuilder

    'Grid View Used

    Dim TotalCheckBoxes As Integer = 0
    Dim TotalCheckedCheckBoxes As Integer = 0
    Dim IsHeaderCheckBoxClicked As Boolean = False
    ''' <summary>
    ''' Holds the rows produced for the report; RunWorkerCompleted reads only its row count and
    ''' passes it whole to Generate_Report.
    ''' </summary>
    Dim Dt_Report As New DataTable
    Dim Dt_Template_Column As New DataTable
    ''' <summary>
    ''' A single progress form created with this form and disposed when the background worker
    ''' completes.
    ''' </summary>
    Dim df As MyProgress = New MyProgress

    ''' <summary>
    ''' Runs after the background worker ends. The progress form is disposed on every path except an
    ''' exception before disposal, so the user is never left with it open once the result is known.
    ''' </summary>
    Private Sub BackgroundWorker_Attendance_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker_Attendance.RunWorkerCompleted
        Try
            ' A report grid with no columns means there is nothing to build, so the handler only
            ' closes the progress form and stops.
            If dgv_Report.Columns.Count = 0 Then
                df.Dispose()
                Exit Sub
            End If
            df.Dispose()


            ' With at least one row the report is built from the trimmed format, header and
            ' sub-header text; with zero rows the user gets a "No Record Found" message instead.
            If Dt_Report.Rows.Count > 0 Then
                Generate_Report(Dt_Report, ddl_ReportFormat.Text.Trim, txt_Header.Text.Trim, txt_SubHeader.Text.Trim)
            Else
                df.Dispose()
                MsgBox("Sorry... No Record Found !    ", MsgBoxStyle.Exclamation, "Record not Found")
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub



    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            ' The form is closed before MYHome runs; code after Close in this handler must not
            ' touch the form's controls.
            Me.Close()
            myStartupForm.MYHome()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Leaves blnLoad untouched, so the "all" checkbox handlers act at once. strDatabaseType is
    ''' assigned before InitializeComponent and defaults to "SQL" when no argument is given.
    ''' </summary>
    Sub New(Optional ByVal strDbType As String = "SQL")
        strDatabaseType = strDbType
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Sets blnLoad before InitializeComponent, so any CheckedChanged events raised while the
    ''' designer sets up the controls return early instead of rewriting grids and refiltering
    ''' employees.
    ''' </summary>
    Sub New(ByVal strCall As String, ByVal strHeaderNm As String, Optional ByVal strDbType As String = "SQL")

        blnLoad = True

        strCallType = strCall
        strDatabaseType = strDbType
        strHeaderName = strHeaderNm
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Same as the two-argument constructor but also stores iCaller in Caller.
    ''' </summary>
    Sub New(ByVal strCall As String, ByVal strHeaderNm As String, ByVal iCaller As Integer, Optional ByVal strDbType As String = "SQL")

        blnLoad = True

        strCallType = strCall
        strDatabaseType = strDbType
        strHeaderName = strHeaderNm
        Caller = iCaller
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


    ''' <summary>
    ''' Returns True when input is NOT acceptable, so callers must treat True as "stop". With
    ''' strEmpID equal to "0" it shows an error and returns True. On an exception Exit Function
    ''' returns the Boolean default False.
    ''' </summary>
    Function Validation() As Boolean
        Try
            If strEmpID = "0" Then
                MessageBox.Show("Sorry... No Employee Selected...", "Employee not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return True
            End If

            Return False
        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Function
        End Try

    End Function

    Private Sub chk_AllComp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllComp.CheckedChanged
        Try

            ' Skips all work while the form is loading, so checkbox states set during setup do not
            ' trigger grid writes or filtering.
            If blnLoad Then Exit Sub

            ' Selects the first cell only when the grid has rows. For an empty grid the loops
            ' below run from 0 to -1, which means zero passes.
            If dgv_Company.RowCount > 0 Then dgv_Company.Item(0, 0).Selected = True

            If chk_AllComp.Checked = True Then
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    ' The "chk" cell takes 1 for ticked and 0 for unticked. The same convention is
                    ' used in every grid below.
                    dgv_Company.Item("chk", intRowCheck).Value = 1
                Next

            Else

                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company.Item("chk", intRowCheck).Value = 0
                Next
            End If
            ' Called once after the loop rather than per row, so the employee list is filtered a
            ' single time against the final selection.
            Filter_EmployeeList()

        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the company handler, except no first cell is selected before the rows are
    ''' rewritten.
    ''' </summary>
    Private Sub chk_AllBranch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllBranch.CheckedChanged
        Try

            If blnLoad Then Exit Sub


            If chk_AllBranch.Checked = True Then
                For intRowCheck = 0 To dgv_Branch.Rows.Count - 1
                    dgv_Branch.Item("chk", intRowCheck).Value = 1
                Next

            Else

                For intRowCheck = 0 To dgv_Branch.Rows.Count - 1
                    dgv_Branch.Item("chk", intRowCheck).Value = 0
                Next
            End If
            ' Refilters the employee list using the new branch selection.
            Filter_EmployeeList()

        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub

    Private Sub chk_AllDept_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllDept.CheckedChanged
        Try


            If blnLoad Then Exit Sub

            ' Selects the first department cell when any exist. Empty grids fall straight through
            ' to zero-pass loops.
            If dgv_Department.RowCount > 0 Then dgv_Department.Item(0, 0).Selected = True

            If chk_AllDept.Checked = True Then
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department.Item("chk", intRowCheck).Value = 1
                Next

            Else

                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department.Item("chk", intRowCheck).Value = 0
                Next
            End If
            ' Refilters employees after every department row has its new value.
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub


    Private Sub chk_AllDesig_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllDesig.CheckedChanged
        Try

            If blnLoad Then Exit Sub

            ' First-cell selection is guarded by the row count, so an empty designation grid never
            ' has cell (0,0) accessed.
            If dgv_Designation.RowCount > 0 Then dgv_Designation.Item(0, 0).Selected = True

            If chk_AllDesig.Checked = True Then
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation.Item("chk", intRowCheck).Value = 1
                Next

            Else

                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation.Item("chk", intRowCheck).Value = 0
                Next
            End If
            ' Refilters employees once the designation grid holds its final ticks.
            Filter_EmployeeList()

        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub
    Private Sub chk_AllGrade_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllGrade.CheckedChanged
        Try

            If blnLoad Then Exit Sub

            ' Same row-count guard as the other grids before selecting cell (0,0).
            If dgv_Grade.RowCount > 0 Then dgv_Grade.Item(0, 0).Selected = True

            If chk_AllGrade.Checked = True Then
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade.Item("chk", intRowCheck).Value = 1
                Next

            Else

                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade.Item("chk", intRowCheck).Value = 0
                Next

            End If
            ' Refilters employees after the grade rows are updated.
            Filter_EmployeeList()

        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub
    Private Sub chk_AllShiftGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllShiftGroup.CheckedChanged
        Try

            If blnLoad Then Exit Sub


            ' Selects the first shift-group cell only when rows exist.
            If dgv_ShiftGroup.RowCount > 0 Then dgv_ShiftGroup.Item(0, 0).Selected = True

            If chk_AllShiftGroup.Checked = True Then
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1
                    dgv_ShiftGroup.Item("chk", intRowCheck).Value = 1
                Next

            Else

                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1
                    dgv_ShiftGroup.Item("chk", intRowCheck).Value = 0
                Next

            End If
            ' Refilters employees from the updated shift-group ticks.
            Filter_EmployeeList()


        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub
    Private Sub chk_AllShift_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllShift.CheckedChanged
        Try

            If blnLoad Then Exit Sub


            ' Selects the first shift cell only when rows exist.
            If dgv_Shift.RowCount > 0 Then dgv_Shift.Item(0, 0).Selected = True

            If chk_AllShift.Checked = True Then
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift.Item("chk", intRowCheck).Value = 1
                Next

            Else

                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift.Item("chk", intRowCheck).Value = 0
                Next

            End If
            ' Refilters employees from the updated shift ticks.
            Filter_EmployeeList()


        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Ticks or clears every employee row. Unlike the other handlers it does not call
    ''' Filter_EmployeeList, because it changes only the employee grid itself, not the criteria the
    ''' list is filtered by.
    ''' </summary>
    Private Sub chk_AllEmp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllEmp.CheckedChanged
        Try

            If blnLoad Then Exit Sub

            If chk_AllEmp.Checked = True Then
                For intRowCheck = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList.Item("chk", intRowCheck).Value = 1
                Next

            Else

                For intRowCheck = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList.Item("chk", intRowCheck).Value = 0
                Next

            End If


        Catch ex As Exception
            ShowErrorMessage(ex)
            Exit Sub
        End Try
    End Sub
    Private Sub chk_AllField_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


End Class
