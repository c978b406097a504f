' Drives a payroll home dashboard. On load it chooses a database type from global flags, applies
' the login background colour, sets the month picker, and starts a background worker. When that
' worker completes, the control fills attendance-count labels and an attendance chart from
' BCLCommonMaster queries. Clicking a count label opens a modal detail form for that status.
' GetEmpId turns the picked month and the employee query into shared fields. Every query and
' dialog receives strDbtype, so Load must set it before anything else runs.
Imports BCLWorkforce
Imports System.ComponentModel
Partial Public Class ucHomePayroll
    Inherits System.Windows.Forms.UserControl

    Private Sub ucHome_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try

            ' SQL Server wins if both flags are set, and Oracle is the fallback when neither is
            ' set.
            If m_Variable.blnSqlServer = True Then
                strDbtype = "SQL"
            ElseIf m_Variable.blnAccess = True Then
                strDbtype = "ACCESS"
            Else
                strDbtype = "ORACLE"
            End If
            Me.BackColor = gLoginBackground
            TableLayoutAttRep.BackColor = gLoginBackground
            TableLayoutChartRep.BackColor = gLoginBackground
            TableLayoutMiscRep.BackColor = gLoginBackground
            TableLayoutPanel1.BackColor = gLoginBackground
            TableLayoutSalaryRep.BackColor = gLoginBackground
            ' GetEmpId later reads this picker to find the reporting month.
            dtpCurrMonth.Value = m_Variable.dt_CurrentMonth
            ' The data fill happens in RunWorkerCompleted. That event is raised on the UI thread,
            ' so it can set labels and the chart directly.
            BWFormLoad.RunWorkerAsync()


        Catch ex As Exception
            ' Any exception here is shown and the worker is not started, so the dashboard stays
            ' empty.
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub BWFormLoad_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWFormLoad.RunWorkerCompleted
        Try

            ' FillAttSummary handles its own exceptions, so the chart is still attempted after a
            ' summary failure.
            FillAttSummary()
            Fill_Chart_WorkStatusSalary()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub FillAttSummary()
        Try
            Dim DtAttSummary As DataTable
            ' The command name selects the summary query, and the current user id is passed both
            ' to the constructor and to GetMaster.
            Using Objmaster As New BCLCommonMaster(m_Variable.G_ConString, "GET_AttSUMMARY", strDbtype, m_Variable.intGlobalUserID)
                DtAttSummary = Objmaster.GetMaster(m_Variable.intGlobalUserID, strDbtype).Tables("Master_info")
            End Using

            ' Counts are read by fixed row position from column 1, and rows 4 and 5 are skipped.
            ' If the table has fewer than 12 rows, the index error is shown, and labels filled
            ' before it keep their new values.
            lblPresentQty.Text = DtAttSummary.Rows(0)(1).ToString
            lblAbsentQty.Text = DtAttSummary.Rows(1)(1).ToString
            lblLeaveQty.Text = DtAttSummary.Rows(2)(1).ToString
            lblOdQty.Text = DtAttSummary.Rows(3)(1).ToString
            lblMissQty.Text = DtAttSummary.Rows(6)(1).ToString
            lblEarlyDepQty.Text = DtAttSummary.Rows(7)(1).ToString
            lblLateQty.Text = DtAttSummary.Rows(8)(1).ToString
            lblNewJoinQty.Text = DtAttSummary.Rows(9)(1).ToString
            lblLeftQty.Text = DtAttSummary.Rows(10)(1).ToString
            lblActivQty.Text = DtAttSummary.Rows(11)(1).ToString

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub Fill_Chart_WorkStatusSalary()
        Try
            Dim DTChart1, DTChart2 As DataTable
            Using Objmaster As New BCLCommonMaster(m_Variable.G_ConString, "FILL_CHART", strDbtype, m_Variable.intGlobalUserID)
                ' Argument 1 returns the attendance rows bound below.
                DTChart1 = Objmaster.GetMaster(1, strDbtype).Tables("Master_info")
                DTChart2 = Objmaster.GetMaster(2, strDbtype).Tables("Master_info")   '---Salary Info
            End Using

            ChartAttSummary.Visible = True
            ChartAttSummary.DataSource = DTChart1
            ' Dt_Month supplies the category axis, and each series takes one column. A missing
            ' column name makes DataBind throw, and the message is shown.
            ChartAttSummary.Series("Series1").XValueMember = "Dt_Month"
            ChartAttSummary.Series("Series1").YValueMembers = "Present"
            ChartAttSummary.Series("Series2").YValueMembers = "OD"
            ChartAttSummary.Series("Series3").YValueMembers = "WOH"
            ChartAttSummary.Series("Series4").YValueMembers = "Leave"
            ChartAttSummary.Series("Series5").YValueMembers = "Absent"
            ChartAttSummary.DataBind()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    Public Sub New()
        InitializeComponent()

    End Sub

    Private Sub lblAbsentQty_Click(sender As Object, e As System.EventArgs) Handles lblAbsentQty.Click
        Try
            ' Val reads the leading number of the label text, so "12" opens the list, while "0" or
            ' empty text gives 0 and nothing opens.
            If Val(lblAbsentQty.Text) > 0 Then
                ' The status keyword tells the dialog which employees to list. Dispose is called
                ' explicitly because a form shown with ShowDialog is not disposed when it closes.
                Dim FRMEMPAD As New frmEmpAttStatus("ABSENT", strDbtype)
                FRMEMPAD.ShowDialog()
                FRMEMPAD.Dispose()
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub lblPresentQty_Click(sender As Object, e As System.EventArgs) Handles lblPresentQty.Click
        Try
            If Val(lblPresentQty.Text) > 0 Then
                Dim FRMEMPAD As New frmEmpAttStatus("PRESENT", strDbtype)
                FRMEMPAD.ShowDialog()
                FRMEMPAD.Dispose()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The pattern matches the absent handler, but the keyword is "ONDUTY" rather than the label's
    ''' name.
    ''' </summary>
    Private Sub lblOdQty_Click(sender As Object, e As System.EventArgs) Handles lblOdQty.Click
        Try
            If Val(lblOdQty.Text) > 0 Then
                Dim FRMEMPAD As New frmEmpAttStatus("ONDUTY", strDbtype)
                FRMEMPAD.ShowDialog()
                FRMEMPAD.Dispose()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub lblLeaveQty_Click(sender As Object, e As System.EventArgs) Handles lblLeaveQty.Click
        Try
            If Val(lblLeaveQty.Text) > 0 Then
                Dim FRMEMPAD As New frmEmpAttStatus("LEAVE", strDbtype)
                FRMEMPAD.ShowDialog()
                FRMEMPAD.Dispose()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub lblMissQty_Click(sender As Object, e As System.EventArgs) Handles lblMissQty.Click
        Try
            If Val(lblMissQty.Text) > 0 Then
                ' This label was filled from summary row 6, and its keyword is "MISPUNCH".
                Dim FRMEMPAD As New frmEmpAttStatus("MISPUNCH", strDbtype)
                FRMEMPAD.ShowDialog()
                FRMEMPAD.Dispose()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub lblLateQty_Click(sender As Object, e As System.EventArgs) Handles lblLateQty.Click
        Try
            If Val(lblLateQty.Text) > 0 Then
                Dim FRMEMPAD As New frmEmpAttStatus("LATEARRIVAL", strDbtype)
                FRMEMPAD.ShowDialog()
                FRMEMPAD.Dispose()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub lblEarlyDepQty_Click(sender As Object, e As System.EventArgs) Handles lblEarlyDepQty.Click
        Try
            If Val(lblEarlyDepQty.Text) > 0 Then
                Dim FRMEMPAD As New frmEmpAttStatus("EARLYDEP", strDbtype)
                FRMEMPAD.ShowDialog()
                FRMEMPAD.Dispose()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub lblNewJoinQty_Click(sender As Object, e As System.EventArgs) Handles lblNewJoinQty.Click
        Try
            If Val(lblNewJoinQty.Text) > 0 Then
                Dim FRMEMPAD As New frmEmpAttStatus("NEWJOIN", strDbtype)
                FRMEMPAD.ShowDialog()
                FRMEMPAD.Dispose()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub lblLeftQty_Click(sender As Object, e As System.EventArgs) Handles lblLeftQty.Click
        Try
            If Val(lblLeftQty.Text) > 0 Then
                Dim FRMEMPAD As New frmEmpAttStatus("LEFTEMP", strDbtype)
                FRMEMPAD.ShowDialog()
                FRMEMPAD.Dispose()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub lblActivQty_Click(sender As Object, e As System.EventArgs) Handles lblActivQty.Click
        Try
            If Val(lblActivQty.Text) > 0 Then
                Dim FRMEMPAD As New frmEmpAttStatus("ACTIVEEMP", strDbtype)
                FRMEMPAD.ShowDialog()
                FRMEMPAD.Dispose()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Nothing is returned. The results land in the shared fields dt_Startval, dt_Endval, dtEmp and
    ''' strEmpID for later report code. intRepType is passed straight to the query and defaults to
    ''' 1.
    ''' </summary>
    Private Sub GetEmpId(ByVal strEmpIdFormat As String, Optional ByVal intRepType As Integer = 1)

        Try
            ' The month is normalised to its first day, so a picker value of 17 March gives 1
            ' March.
            Dim dt_FromDate As New DateTime(dtpCurrMonth.Value.Year, dtpCurrMonth.Value.Month, 1)
            dt_Startval = dt_FromDate
            dt_Endval = Custom_Date(dt_Startval, "M", "F")

            Using ObjMaster As New BCLCommonMaster(m_Variable.G_ConString, "GET_EMP_ID", strDbtype, m_Variable.intGlobalUserID)
                ' DefaultView.ToTable builds a new DataTable from the view, so later changes to
                ' dtEmp do not touch the table the query returned.
                dtEmp = ObjMaster.GetMasterById(m_Variable.intGlobalUserID, dt_Startval, strDbtype, intRepType).Tables("Master_info").DefaultView.ToTable
            End Using

            '--------Creating Filter string of Employees Acording to Given Security Condition       

            CraeteStaticBulk_EmpTable(dtEmp, strDbtype, strEmpIdFormat, "Emp")

            ' The filter is read from m_Variable.strstaticTable only after the bulk call has
            ' filled it, so the two lines must stay in this order.
            strEmpID = m_Variable.strstaticTable
            ParameterCompNm = "a"
            ParameterCompAddress = "a"
            Parameter1 = "A"

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
