Imports BCLWorkforce

''' <summary>
''' The employees behind a count of the home screens (ucHomeAttendance, ucHomePayroll): today's
''' absent, present, late, on leave and the like, new joinings and leavers of the month, birthdays,
''' confirmations due and notices. The data layer's GETEMPATT_STATUS list, for the user logged in.
''' </summary>
Public Class frmEmpAttStatus
    Inherits System.Windows.Forms.Form

    Private ReadOnly strTag As String
    Private ReadOnly strDbtype As String
    Private WithEvents pnl_Header As New Panel With {.Dock = DockStyle.Top, .Height = 30}
    Private WithEvents lbl_Header As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft, .Font = New Font("Tahoma", 10.0!, FontStyle.Bold)}
    Private WithEvents btn_Exit As New Button With {.Dock = DockStyle.Right, .Width = 30, .Text = "X", .FlatStyle = FlatStyle.Flat}
    Private WithEvents dgv_EmpList As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    Private WithEvents lbl_TotalRecord As New Label With {.Dock = DockStyle.Bottom, .Height = 20}

    ''' <summary>
    ''' strStatusTag names the list: ABSENT, PRESENT, LEAVE, ONDUTY, LATEARRIVAL, EARLYDEP,
    ''' MISPUNCH, NEWJOIN, LEFTEMP, ACTIVEEMP, TODAYBIRTHDAY, BIRTHDAYPERIOD, CONFIRMATIONDUE or
    ''' EMPONNOTIC.
    ''' </summary>
    Public Sub New(ByVal strStatusTag As String, Optional ByVal strDbType As String = "SQL")
        ' The tag is kept as given. The caption match and the header choice below are
        ' case-sensitive, so the tag must arrive upper-case.
        strTag = strStatusTag
        Me.strDbtype = strDbType
        ' The window has no border and no system close button, so btn_Exit is the way out.
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.CenterParent
        ShowInTaskbar = False
        Size = New Size(760, 420)
        Name = "frmEmpAttStatus"
        pnl_Header.Name = "pnl_Header"
        pnl_Header.Controls.Add(lbl_Header)
        pnl_Header.Controls.Add(btn_Exit)
        Controls.Add(dgv_EmpList)
        Controls.Add(lbl_TotalRecord)
        ' The header is added last and docks to the top first. The total label then takes the
        ' bottom, and the grid fills the space between them.
        Controls.Add(pnl_Header)
    End Sub

    Private Sub frmEmpAttStatus_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            Dim strCaption As String = strTag
            ' A tag outside this list shows as its own text in the header and the window title.
            Select Case strTag
                Case "ABSENT" : strCaption = "Absent Employees"
                Case "PRESENT" : strCaption = "Present Employees"
                Case "LEAVE" : strCaption = "Employees on Leave"
                Case "ONDUTY" : strCaption = "Employees on Duty"
                Case "LATEARRIVAL" : strCaption = "Late Arrivals"
                Case "EARLYDEP" : strCaption = "Early Departures"
                Case "MISPUNCH" : strCaption = "Missed Punches"
                Case "NEWJOIN" : strCaption = "New Joinings"
                Case "LEFTEMP" : strCaption = "Left Employees"
                Case "ACTIVEEMP" : strCaption = "Active Employees"
                Case "TODAYBIRTHDAY" : strCaption = "Today's Birthdays"
                Case "BIRTHDAYPERIOD" : strCaption = "Birthdays within the next 10 days"
                Case "CONFIRMATIONDUE" : strCaption = "Confirmations Due"
                Case "EMPONNOTIC" : strCaption = "Employees on Notice"
            End Select
            lbl_Header.Text = strCaption
            Text = strCaption
            Dim dtList As DataTable
            Using objMaster As New BCLCommonMaster(G_ConString, "GETEMPATT_STATUS", strDbtype, intGlobalUserID)
                ' The tag picks the list. Today is passed as both the start and end of the period,
                ' and the logged-in user's id is passed to the procedure as well.
                dtList = objMaster.Execute_StoredProcedure(strTag, Date.Today, Date.Today, intGlobalUserID, strDbtype).Tables(0)
            End Using
            dgv_EmpList.DataSource = dtList
            ' Helper columns are hidden only when the procedure returns them, since the column set
            ' varies by list.
            For Each strCol As String In New String() {"chk", "employee_id"}
                If dgv_EmpList.Columns.Contains(strCol) Then dgv_EmpList.Columns(strCol).Visible = False
            Next
            If dgv_EmpList.Columns.Contains("join_date") Then
                ' One date column serves several lists. BIRTHDAYPERIOD labels it "Birth Date",
                ' CONFIRMATIONDUE "Due Date", EMPONNOTIC "Resign Date", and every other tag "Join
                ' Date".
                dgv_EmpList.Columns("join_date").HeaderText = If(strTag = "BIRTHDAYPERIOD", "Birth Date", If(strTag = "CONFIRMATIONDUE", "Due Date", If(strTag = "EMPONNOTIC", "Resign Date", "Join Date")))
            End If
            ' Counts the rows the procedure returned, zero for an empty list.
            lbl_TotalRecord.Text = "Total Record(s) : " & dtList.Rows.Count.ToString
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub
End Class
