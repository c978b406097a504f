' Drives an attendance dashboard user control. On load it derives a database-type string from
' global flags, applies theme colours, seeds the month picker and starts a background worker. When
' the worker completes, it fills count labels, a monthly chart and a punch-log grid, each from a
' BCLCommonMaster query named by a key string. Clicking a count label opens a status dialog for
' that category when its count is positive. strDbtype is set in Load before any query runs and is
' passed to every BCLCommonMaster call; GetEmpId and GetLeaveId publish their results through
' shared globals instead of return values.
Imports System.ComponentModel

Partial Public Class ucHomeAttendance
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' strDbtype must be assigned before RunWorkerAsync, because the completion handler's fill
    ''' methods pass it to every query. SQL wins if both flags are set, and ORACLE is the fallback
    ''' when neither is.
    ''' </summary>
    Private Sub ucHome_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If blnSqlServer Then
                strDbtype = "SQL"
            ElseIf blnAccess Then
                strDbtype = "ACCESS"
            Else
                strDbtype = "ORACLE"
            End If
            Me.BackColor = gLoginBackground
            TableLayoutAttRep.BackColor = gLoginBackground
            TableLayoutChartRep.BackColor = gLoginBackground
            TableLayoutMiscRep.BackColor = gLoginBackground
            TableLayoutPanel1.BackColor = gLoginBackground
            Panel1.BackColor = gLoginBackground
            ' GetEmpId later reads only the year and month of this picker value.
            dtpCurrMonth.Value = dt_CurrentMonth
            ' The fill methods run in RunWorkerCompleted, so the labels, chart and grid are
            ' populated only after the worker finishes, on the thread that raised the completion
            ' event.
            BWFormLoad.RunWorkerAsync()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each fill method catches and shows its own exceptions, so a failure in the summary still
    ''' lets the chart and log load.
    ''' </summary>
    Private Sub BWFormLoad_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWFormLoad.RunWorkerCompleted
        Try
            FillAttSummary()
            Fill_Chart_WorkStatusSalary()
            FillAttLog()
        Catch ex As Exception
            ShowErrorMessage(ex)

        End Try
    End Sub

    Private Sub FillAttSummary()
        Try
            Dim dtData As DataTable
            ' The Using block disposes the master object as soon as the Master_info table has been
            ' taken from the returned DataSet.
            Using oMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "GET_AttSUMMARY", strDbtype, intGlobalUserID)
                dtData = oMaster.GetMaster(intGlobalUserID, strDbtype).Tables("Master_info")
            End Using
            ' Values come from column 1 at fixed row positions 0 to 3 and 6 to 11, while rows 4
            ' and 5 are never shown. If the result has only 9 rows, the labels up to Rows(8) are
            ' set, Rows(9) throws, and the last three labels keep their previous text.
            lblPresentQty.Text = dtData.Rows(0)(1).ToString()
            lblAbsentQty.Text = dtData.Rows(1)(1).ToString()
            lblLeaveQty.Text = dtData.Rows(2)(1).ToString()
            lblOdQty.Text = dtData.Rows(3)(1).ToString()
            lblMissQty.Text = dtData.Rows(6)(1).ToString()
            lblEarlyDepQty.Text = dtData.Rows(7)(1).ToString()
            lblLateQty.Text = dtData.Rows(8)(1).ToString()
            lblNewJoinQty.Text = dtData.Rows(9)(1).ToString()
            lblLeftQty.Text = dtData.Rows(10)(1).ToString()
            lblActivQty.Text = dtData.Rows(11)(1).ToString()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' intType is passed as GetMaster's first argument. The load path uses the default of 0.
    ''' </summary>
    Private Sub FillAttLog(Optional ByVal intType As Integer = 0)
        Try
            Dim dtData As DataTable
            Using oMaster As New BCLWorkforce.BCLCommonMaster(G_ConString, "GETATTLOG", strDbtype, intGlobalUserID)
                dtData = oMaster.GetMaster(intType, strDbtype).Tables("Master_info")
            End Using
            ' Setting DataSource to Nothing first forces a full rebind even when the new table has
            ' the same shape.
            dgvAttLog.DataSource = Nothing
            dgvAttLog.DataSource = dtData
            dgvAttLog.CreateTextBox("PunchTime", "Punch Time", 100S, True, True)
            dgvAttLog.CreateTextBox("DevCode", "Device Code", 90S, True, True)
            dgvAttLog.CreateTextBox("EmpCode", "Emp Code", 80S, True, True)
            dgvAttLog.CreateTextBox("EmpName", "Emp Name", 130S, True, True)
            ' With Fill, PunchTime takes the width left over after the other columns, not a fixed
            ' width.
            dgvAttLog.Columns("PunchTime").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgvAttLog.EnableHeadersVisualStyles = False
            With dgvAttLog.ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = gHeadColor
                .ForeColor = Color.White
                ' The font is rebuilt from the current header font's family and style, with Bold
                ' added and the size fixed at 8 points.
                .Font = New Font(.Font.FontFamily, 8, .Font.Style Or FontStyle.Bold, GraphicsUnit.Point)
            End With


            ' ColumnHeadersHeight can be set only while resizing is enabled. The mode is switched
            ' on, the height is set to 25, and resizing is then locked so users cannot change it.
            dgvAttLog.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            dgvAttLog.ColumnHeadersHeight = 25
            dgvAttLog.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            dgvAttLog.DefaultCellStyle.BackColor = gGridRowColor
            dgvAttLog.AlternatingRowsDefaultCellStyle.BackColor = gGridRowAltColor
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub Fill_Chart_WorkStatusSalary()
        Try
            Dim dtData As DataTable
            Using oGetData As New BCLWorkforce.BCLCommonMaster(G_ConString, "FILL_CHART", strDbtype, intGlobalUserID)
                ' The chart query always receives 1 as its first argument, unlike the log query,
                ' which uses intType.
                dtData = oGetData.GetMaster(1, strDbtype).Tables("Master_info")
            End Using
            ChartAttSummary.Visible = True
            ChartAttSummary.DataSource = dtData
            ' Series1 to Series5 must already exist on the chart, and each member name must match
            ' a column in the result. Only Series1 is given an X member. DataBind applies the
            ' bindings after they are all set.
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


    ''' <summary>
    ''' Val parses leading numeric text, so an empty or non-numeric label gives 0 and opens nothing.
    ''' For example, "12" gives 12 and opens the dialog. The other label handlers follow the same
    ''' pattern, each with its own status key.
    ''' </summary>
    Private Sub lblAbsentQty_Click(sender As Object, e As EventArgs) Handles lblAbsentQty.Click
        Try
            If Val(lblAbsentQty.Text) > 0 Then
                ' Using disposes the modal form once ShowDialog returns.
                Using oEmpstatus As New frmEmpAttStatus("ABSENT", strDbtype)
                    oEmpstatus.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub lblPresentQty_Click(sender As Object, e As EventArgs) Handles lblPresentQty.Click
        Try
            If Val(lblPresentQty.Text) > 0 Then
                Using oEmpstatus As New frmEmpAttStatus("PRESENT", strDbtype)
                    oEmpstatus.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub lblOdQty_Click(sender As Object, e As EventArgs) Handles lblOdQty.Click
        Try
            If Val(lblOdQty.Text) > 0 Then
                Using oEmpstatus As New frmEmpAttStatus("ONDUTY", strDbtype)
                    oEmpstatus.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub lblLeaveQty_Click(sender As Object, e As EventArgs) Handles lblLeaveQty.Click
        Try
            If Val(lblLeaveQty.Text) > 0 Then
                Using oEmpstatus As New frmEmpAttStatus("LEAVE", strDbtype)
                    oEmpstatus.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub lblMissQty_Click(sender As Object, e As EventArgs) Handles lblMissQty.Click
        Try
            If Val(lblMissQty.Text) > 0 Then
                Using oEmpstatus As New frmEmpAttStatus("MISPUNCH", strDbtype)
                    oEmpstatus.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub lblLateQty_Click(sender As Object, e As EventArgs) Handles lblLateQty.Click
        Try
            If Val(lblLateQty.Text) > 0 Then
                Using oEmpstatus As New frmEmpAttStatus("LATEARRIVAL", strDbtype)
                    oEmpstatus.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub lblEarlyDepQty_Click(sender As Object, e As EventArgs) Handles lblEarlyDepQty.Click
        Try
            If Val(lblEarlyDepQty.Text) > 0 Then
                Using oEmpstatus As New frmEmpAttStatus("EARLYDEP", strDbtype)
                    oEmpstatus.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    Private Sub lblNewJoinQty_Click(sender As Object, e As EventArgs) Handles lblNewJoinQty.Click
        Try
            If Val(lblNewJoinQty.Text) > 0 Then
                Using oEmpstatus As New frmEmpAttStatus("NEWJOIN", strDbtype)
                    oEmpstatus.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub lblLeftQty_Click(sender As Object, e As EventArgs) Handles lblLeftQty.Click
        Try
            If Val(lblLeftQty.Text) > 0 Then
                Using oEmpstatus As New frmEmpAttStatus("LEFTEMP", strDbtype)
                    oEmpstatus.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this one passes ACTIVEEMP, so the active count has its own dialog
    ''' view.
    ''' </summary>
    Private Sub lblActivQty_Click(sender As Object, e As EventArgs) Handles lblActivQty.Click
        Try
            If Val(lblActivQty.Text) > 0 Then
                Using oEmpstatus As New frmEmpAttStatus("ACTIVEEMP", strDbtype)
                    oEmpstatus.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Works on whole months: a picker value on day 17 gives a start on day 1 of the same month and
    ''' year. The start and end are stored in globals for use elsewhere.
    ''' </summary>
    Private Sub GetEmpId(ByVal strEmpIdFormat As String, Optional ByVal intRepType As Integer = 1)
        Try
            Dim dtstartDate As New Date(dtpCurrMonth.Value.Year, dtpCurrMonth.Value.Month, 1)

            dt_Startval = dtstartDate
            dt_Endval = Custom_Date(dt_Startval, "M", "F")

            Using oGetData As New BCLWorkforce.BCLCommonMaster(G_ConString, "GET_EMP_ID", strDbtype, intGlobalUserID)
                ' DefaultView.ToTable copies the rows into a new table in the view's current order
                ' and filter.
                dtEmp = oGetData.GetMasterById(intGlobalUserID, dt_Startval, strDbtype, intRepType).Tables("Master_info").DefaultView.ToTable
            End Using
            ' CraeteStaticBulk_EmpTable leaves its result in strstaticTable, which is copied to
            ' strEmpID on the next line. The call must come first.
            CraeteStaticBulk_EmpTable(dtEmp, strDbtype, strEmpIdFormat, "Emp")
            strEmpID = strstaticTable

            ' These report parameters are always overwritten with fixed single-letter values here.
            ParameterCompNm = "a"
            ParameterCompAddress = "a"
            Parameter1 = "A"

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    Private Sub GetLeaveId()
        Try

            ' This query is built with 1 in place of intGlobalUserID, so the leave list does not
            ' depend on the logged-in user.
            Using oGetData As New BCLWorkforce.BCLCommonMaster(G_ConString, "LEAVEREP", strDbtype, 1)
                DtLeave = oGetData.GetMaster(0, strDbtype).Tables("Master_info")
            End Using

            Dim i As Integer = 0
            strleaveID = ""

            ' Joins column 1 of every leave row with commas. Values 3, 5 and 8 become "3,5,8,"
            ' before the trailing comma is trimmed.
            For i = 0 To DtLeave.Rows.Count - 1
                strleaveID = strleaveID & DtLeave.Rows(i)(1).ToString & ","
            Next
            ' With zero rows, the string stays empty, and the guard keeps Left from being asked
            ' for a negative length.
            If strleaveID.Length > 0 Then
                strleaveID = Microsoft.VisualBasic.Left(strleaveID, strleaveID.Length - 1)
            End If
        Catch ex As Exception
            ' On failure, strleaveID becomes Nothing, so no partly built list is left behind.
            strleaveID = Nothing
            ShowErrorMessage(ex)
        End Try

    End Sub


End Class
