' Creates, edits or shows a report group, which holds a name, a short name, an apply-from date,
' one report configuration, and either one employee configuration (tag "N") or one team head (tag
' "T"). The constructor stores the call mode, group id, selected record and database type. Load
' fills the three grids from master lists, and in MODIFY or VIEW mode it copies the selected
' record into the fields and ticks the matching rows through SetGrid. Cell clicks keep one ticked
' row per grid, and the radio buttons swap the employee tab for the team tab. Save validates the
' input, reads the ticked rows, builds a one-row table and passes it, with a delete statement, to
' a bulk insert.
Imports System.Runtime.InteropServices

Public Class frmReportGroupSetTransaction

    ''' <summary>
    ''' True while Load runs, so that rdNormal_CheckedChanged ignores the radio changes Load makes
    ''' itself; Load clears it as its last step.
    ''' </summary>
    Dim blnLoad As Boolean = True
    ''' <summary>
    ''' Compared in upper case against "NEW", "MODIFY" and "VIEW"; any other value skips every grid
    ''' fill, leaving only the two empty tabs.
    ''' </summary>
    Dim strCallType As String
    Dim intReportGroupID As Integer
    ''' <summary>
    ''' FillData reads only row 0, using the columns name, shortname, withdate, reportconfig_id,
    ''' empconfig_id and tag_type.
    ''' </summary>
    Dim DtSelectedRecord As New DataTable
    Dim Dt_Trans As New DataTable
    Dim Dt_EmpTrans As New DataTable
    Dim Dt_Team As New DataTable
    ''' <summary>
    ''' Loaded from the selected record so SetGrid can tick matching rows, then overwritten by Save
    ''' from the ticked rows.
    ''' </summary>
    Dim intReportConfigID As Integer
    ''' <summary>
    ''' Holds an employee configuration id in normal mode and a team head's emp_userid in team mode.
    ''' </summary>
    Dim intEmpConfigID As Integer
    ''' <summary>
    ''' Set only by FillData, so it stays Nothing in NEW mode, where SetGrid is never called; "N"
    ''' means normal and any other value is treated as team.
    ''' </summary>
    Dim strTagType As String
    Dim strDatabaseType As String

    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows handle the click as a press on the
    ''' title bar, which starts a drag of the window.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    <DllImport("user32.dll", EntryPoint:="SendMessage")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    <DllImport("user32.dll", EntryPoint:="ReleaseCapture")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' The fields are set before InitializeComponent. strDbtype decides which delete syntax Save
    ''' uses: "SQL", "ACCESS" or anything else.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal intGroupID As Integer, ByVal Dt_SelectedRecord As DataTable, Optional ByVal strDbtype As String = "SQL")

        strCallType = strCall
        strDatabaseType = strDbtype
        intReportGroupID = intGroupID
        DtSelectedRecord = Dt_SelectedRecord

        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    Private Sub frmReportGroupSetTransaction_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try
            blnLoad = True
            'ReportTransaction

            ModTheme.Apply_theme(Me, ModTheme.gHeadColor, ModTheme.gBodyColor, ModTheme.gGridColor, Nothing, ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)
            ' Clears and re-adds the tabs so the report tab comes first; the team tab is added
            ' only when team mode is shown.
            tabMain.TabPages.Clear()
            tabMain.TabPages.Add(TabReport)
            tabMain.TabPages.Add(TabEmp)

            If strCallType.ToUpper = "NEW" Then
                FillGroupTarnsGrid()
                FillGroupEmpTarnsGrid()
                FillTeamGrid()
                ' Shows the next id in NEW mode; Save fetches it again just before saving.
                intReportGroupID = LoadMaxID()


            ElseIf strCallType.ToUpper = "MODIFY" Then
                ' FillData must run before strTagType is tested. With an empty selected record,
                ' strTagType stays Nothing, ToUpper throws, and the catch below shows the error.
                FillData()
                If strTagType.ToUpper = "N" Then
                    rdNormal.Checked = True
                    rdTeam.Checked = False
                Else
                    rdNormal.Checked = False
                    rdTeam.Checked = True
                    tabMain.TabPages.Remove(TabEmp)
                    tabMain.TabPages.Add(tcTeam)

                End If
                FillGroupTarnsGrid()
                FillGroupEmpTarnsGrid()
                FillTeamGrid()
                ' Runs after all three grids are bound, because it matches rows by their id
                ' columns.
                SetGrid()
                ' Save deletes by id and apply date, so a changed date would add a second row
                ' instead of replacing this one.
                dtApplyFrom.Enabled = False


            ElseIf strCallType.ToUpper = "VIEW" Then
                FillData()
                If strTagType.ToUpper = "N" Then
                    rdNormal.Checked = True
                    rdTeam.Checked = False
                Else
                    rdNormal.Checked = False
                    rdTeam.Checked = True
                    tabMain.TabPages.Remove(TabEmp)
                    tabMain.TabPages.Add(tcTeam)
                End If
                FillGroupTarnsGrid()
                FillGroupEmpTarnsGrid()
                FillTeamGrid()
                SetGrid()
                ' The three grids and the save button are also disabled explicitly.
                ModGeneral.Enable_False(Me)
                dgvTransaction.Enabled = False
                dgvEmpTransaction.Enabled = False
                dgvTeam.Enabled = False
                btn_Save.Enabled = False
            End If

            ' Paint draws the border and Resize invalidates the form, so the border is redrawn at
            ' the new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
            blnLoad = False
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Ticks the row whose key equals the stored id. For example, with intReportConfigID = 5, the
    ''' transaction row whose report_groupid is 5 gets chk = 1. In team mode the team grid is
    ''' matched on emp_userid instead of the employee grid on id.
    ''' </summary>
    Private Sub SetGrid()
        Try


            For i As Integer = 0 To dgvTransaction.Rows.Count - 1
                If dgvTransaction.Item("report_groupid", i).Value = intReportConfigID Then
                    dgvTransaction.Item("chk", i).Value = 1
                End If
            Next

            If strTagType.ToUpper = "N" Then
                For i As Integer = 0 To dgvEmpTransaction.Rows.Count - 1
                    If dgvEmpTransaction.Item("id", i).Value = intEmpConfigID Then
                        dgvEmpTransaction.Item("chk", i).Value = 1
                    End If
                Next
            Else

                For i As Integer = 0 To dgvTeam.Rows.Count - 1
                    If dgvTeam.Item("emp_userid", i).Value = intEmpConfigID Then
                        dgvTeam.Item("chk", i).Value = 1
                    End If
                Next
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub FillData()
        Try

            If DtSelectedRecord.Rows.Count > 0 Then
                txtName.Text = DtSelectedRecord.Rows(0).Item("name")
                txtShortName.Text = DtSelectedRecord.Rows(0).Item("shortname")
                ' Date.Parse uses the current culture to read the stored value.
                dtApplyFrom.Value = Date.Parse(DtSelectedRecord.Rows(0).Item("withdate"))
                ' Val yields 0 for text that is not numeric, so then only a row with id 0 would be
                ' ticked.
                intReportConfigID = Val(DtSelectedRecord.Rows(0).Item("reportconfig_id"))
                intEmpConfigID = Val(DtSelectedRecord.Rows(0).Item("empconfig_id"))
                strTagType = DtSelectedRecord.Rows(0).Item("tag_type").ToString

            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a one-pixel blue frame; Width - 1 and Height - 1 keep the right and bottom edges
    ''' inside the form. The name check limits this to the form itself.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim form As System.Windows.Forms.Control = DirectCast(sender, System.Windows.Forms.Control)
        If form.Name = Me.Name Then
            Dim g As Graphics = e.Graphics
            Dim pen As Pen = Pens.Blue
            Dim rect As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            g.DrawRectangle(pen, rect)
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Gives Resize a handler with the event signature that forwards to the base Invalidate.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Releasing mouse capture and then sending the caption message lets the user drag the
    ''' borderless form by its header panel.
    ''' </summary>
    Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub FillGroupTarnsGrid()
        Try

            ' Loads the REPORTTRANS master; if it returns no rows, the grid stays unbound and no
            ' columns are set up.
            Using objComm As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "REPORTTRANS", strDatabaseType, 1)
                Dt_Trans = objComm.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            ' No chk column is added here, unlike FillTeamGrid, so Save's Select("chk=1") relies
            ' on the returned table carrying one.
            If Dt_Trans.Rows.Count > 0 Then

                dgvTransaction.DataSource = Nothing
                dgvTransaction.DataSource = Dt_Trans


                dgvTransaction.CreateCheckBox("chk", "", 30, False, True, False, False)
                dgvTransaction.CreateTextBox("name", "Name", 100, True, True)
                dgvTransaction.CreateTextBox("shortname", "Short Name", 100, True, True)
                ' report_groupid is the key that SetGrid matches and Save reads from the ticked
                ' row.
                dgvTransaction.CreateTextBox("report_groupid", "report_groupid", 0, True, False)

                dgvTransaction.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgvTransaction.AllowUserToAddRows = False
                dgvTransaction.MultiSelect = False
                dgvTransaction.AllowUserToResizeRows = False
                dgvTransaction.ColumnHeadersHeight = 24
            End If

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub FillGroupEmpTarnsGrid()
        Try

            ' Loads the REPORTEMPTRANS master the same way; its id column is the key for the
            ' employee configuration.
            Using objComm As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "REPORTEMPTRANS", strDatabaseType, 1)
                Dt_EmpTrans = objComm.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            If Dt_EmpTrans.Rows.Count > 0 Then

                dgvEmpTransaction.DataSource = Nothing
                dgvEmpTransaction.DataSource = Dt_EmpTrans


                dgvEmpTransaction.CreateCheckBox("chk", "", 30, False, True, False, False)
                dgvEmpTransaction.CreateTextBox("name", "Name", 100, True, True)
                dgvEmpTransaction.CreateTextBox("shortname", "Short Name", 100, True, True)
                dgvEmpTransaction.CreateTextBox("id", "id", 0, True, False)

                dgvEmpTransaction.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgvEmpTransaction.AllowUserToAddRows = False
                dgvEmpTransaction.MultiSelect = False
                dgvEmpTransaction.AllowUserToResizeRows = False
                dgvEmpTransaction.ColumnHeadersHeight = 24
            End If

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub FillTeamGrid()
        Try
            ' Loads the APPROVER master, whose rows are the team heads offered in team mode.
            Using objComm As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "APPROVER", strDatabaseType, 1)
                Dt_Team = objComm.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            If Dt_Team.Rows.Count > 0 Then

                ' Adds chk and sets it to 0 on every row, so the tick handlers and Save's
                ' Select("chk=1") have a column to work on. Each call gets a fresh table, so the
                ' column is never added twice.
                Dt_Team.Columns.Add("chk", GetType(Integer))
                For i As Integer = 0 To Dt_Team.Rows.Count - 1
                    Dt_Team.Rows(i).Item("chk") = 0
                Next

                dgvTeam.DataSource = Nothing
                dgvTeam.DataSource = Dt_Team
                dgvTeam.CreateTextBox("sno", "sno", 0, True, False)
                dgvTeam.CreateCheckBox("chk", "", 30, False, True, False, False)
                dgvTeam.CreateTextBox("userName", "Team Head", 100, True, True)
                dgvTeam.CreateTextBox("ApprovelType", "Approvel Type", 120, True, True)
                dgvTeam.CreateTextBox("UserType", "UserType", 70, True, False)
                dgvTeam.CreateTextBox("RoleType", "RoleType", 100, True, False)
                ' emp_userid is the value that SetGrid matches and Save stores as empconfig_id in
                ' team mode.
                dgvTeam.CreateTextBox("emp_userid", "emp_userid", 0, True, False)

                dgvTeam.Columns("userName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgvTeam.AllowUserToAddRows = False
                dgvTeam.MultiSelect = False
                dgvTeam.AllowUserToResizeRows = False
                dgvTeam.ColumnHeadersHeight = 24
            End If

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Exit_Click(sender As Object, e As EventArgs) Handles btn_Exit.Click
        Try
            Me.Close()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgvTransaction_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvTransaction.CellClick
        Try

            ' Works like a radio list: every tick is cleared, then the clicked row is ticked.
            ' Header clicks have RowIndex -1 and are ignored. Cell values go to the bound
            ' DataTable, which Save queries.
            If e.RowIndex >= 0 AndAlso dgvTransaction.Columns(e.ColumnIndex).Name = "chk" Then
                For i As Integer = 0 To dgvTransaction.Rows.Count - 1
                    dgvTransaction.Item("chk", i).Value = 0
                Next
                dgvTransaction.Item("chk", e.RowIndex).Value = 1
            End If


        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgvEmpTransaction_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvEmpTransaction.CellClick
        Try

            ' Same single-tick rule for the employee configuration grid.
            If e.RowIndex >= 0 AndAlso dgvEmpTransaction.Columns(e.ColumnIndex).Name = "chk" Then
                For i As Integer = 0 To dgvEmpTransaction.Rows.Count - 1
                    dgvEmpTransaction.Item("chk", i).Value = 0
                Next
                dgvEmpTransaction.Item("chk", e.RowIndex).Value = 1
            End If


        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        Try
            ' The checks run in order (name, short name, new id, duplicate name, ticked rows), and
            ' each failure exits without saving.
            If String.IsNullOrEmpty(txtName.Text) Then
                MsgBox("Please fill Name !", MsgBoxStyle.Exclamation)
                txtName.Focus()
                Exit Sub
            ElseIf String.IsNullOrEmpty(txtShortName.Text) Then
                MsgBox("Please fill Short Name !", MsgBoxStyle.Exclamation)
                txtShortName.Focus()
                Exit Sub
            End If

            If strCallType.ToUpper = "NEW" Then
                intReportGroupID = LoadMaxID()
                ' LoadMaxID returns 0 after a failed fetch, having already shown its own message,
                ' so the save stops.
                If intReportGroupID = 0 Then Exit Sub

            End If
            ' Checks the trimmed name against REPORTGROUPMAIN, passing the current group id.
            If IsAlreadyExistCommonMaster() Then
                MsgBox("Name already exits !", MsgBoxStyle.Critical)
                Exit Sub
            End If

            Dt_Trans.AcceptChanges()
            Dt_EmpTrans.AcceptChanges()

            ' Fill MASTER GROUP
            Dim DtSelectRecord() As DataRow = Dt_Trans.Select("chk=1")
            If DtSelectRecord.Length = 0 Then
                MsgBox("Please select  Report Config.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' Only the first ticked row is read; the click handlers keep at most one ticked.
            intReportConfigID = Integer.Parse(DtSelectRecord(0).Item("report_groupid"))

            ' The normal radio decides whether empconfig_id comes from the employee grid's id or
            ' the team grid's emp_userid.
            If rdNormal.Checked = True Then
                Dim DtSelectRecord2() As DataRow = Dt_EmpTrans.Select("chk=1")
                If DtSelectRecord2.Length = 0 Then
                    MsgBox("Please select  Employee Config.", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
                intEmpConfigID = Integer.Parse(DtSelectRecord2(0).Item("id"))
            Else
                Dim DtSelectRecord2() As DataRow = Dt_Team.Select("chk=1")
                If DtSelectRecord2.Length = 0 Then
                    MsgBox("Please select Team", MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                intEmpConfigID = Integer.Parse(DtSelectRecord2(0).Item("emp_userid"))
            End If


            ' A one-row table whose columns mirror ReportGroupMain, passed to BulkInsert_tran.
            Dim Dt_Save As New DataTable
            Dim rowSave As DataRow
            Dt_Save.Columns.Add("id", GetType(Integer))
            Dt_Save.Columns.Add("name", GetType(String))
            Dt_Save.Columns.Add("shortname", GetType(String))
            Dt_Save.Columns.Add("reportconfig_id", GetType(Integer))
            Dt_Save.Columns.Add("empconfig_id", GetType(Integer))
            Dt_Save.Columns.Add("withdate", GetType(Date))
            Dt_Save.Columns.Add("tag_type", GetType(String))

            rowSave = Dt_Save.NewRow
            rowSave("id") = intReportGroupID
            rowSave("name") = txtName.Text.Trim
            rowSave("shortname") = txtShortName.Text.Trim
            rowSave("reportconfig_id") = intReportConfigID
            rowSave("empconfig_id") = intEmpConfigID
            ' Only the date part is stored, so the time of day is dropped.
            rowSave("withdate") = dtApplyFrom.Value.Date
            If rdNormal.Checked = True Then
                rowSave("tag_type") = "N"
            Else
                rowSave("tag_type") = "T"
            End If

            Dt_Save.Rows.Add(rowSave)
            Dt_Save.AcceptChanges()

            Using objDevice As New BCLWorkforce.BCLDevice(m_Variable.G_ConString, 0, strDatabaseType)
                ' Builds year-month-day without zero padding; for example, month 3 and day 5 give
                ' "Y-3-5".
                Dim strWithdate As String = dtApplyFrom.Value.Date.Year.ToString & "-" & dtApplyFrom.Value.Date.Month.ToString & "-" & dtApplyFrom.Value.Date.Day
                ' Removes any row with this id and apply date; it is passed to BulkInsert_tran
                ' together with the new row.
                Dim strsql As String = "delete from ReportGroupMain where id=" & intReportGroupID.ToString & " and withdate= '" & strWithdate & "'"

                If strDatabaseType.ToUpper = "SQL" Then
                    ' The SQL branch uses the dbo-qualified table name. After a successful insert,
                    ' the stored procedure runs with the report configuration id and the apply
                    ' date.
                    If objDevice.BulkInsert_tran(Dt_Save, "dbo.ReportGroupMain", strsql, strDatabaseType) Then

                        Using objCmaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "", strDatabaseType, 1)
                            objCmaster.Execute_StoredProcedure(intReportConfigID, dtApplyFrom.Value.Date, "", "SQL")
                        End Using
                        MsgBox("Report Group Successfully Saved !")
                    Else
                        MsgBox("Report Group Successfully not Saved !")
                        Exit Sub
                    End If

                ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                    ' Access converts both sides with cdate, so the match is made on date values
                    ' rather than text.
                    Dim strAccesssql As String = "delete from ReportGroupMain where id=" & intReportGroupID.ToString & " and cdate(withdate)= cdate('" & strWithdate & "')"

                    If objDevice.BulkInsert_tran(Dt_Save, "ReportGroupMain", strAccesssql, strDatabaseType) Then

                        Using objCmaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "", strDatabaseType, 1)
                            objCmaster.Execute_StoredProcedure(intReportConfigID, dtApplyFrom.Value.Date, "", strDatabaseType)
                        End Using


                        MsgBox("Report Group Successfully Saved !")
                    Else
                        MsgBox("Report Group Successfully not Saved !")
                        Exit Sub

                    End If

                Else
                    ' New
                    Dim strNewWithdate As String = dtApplyFrom.Value.Date.Day & "-" & dtApplyFrom.Value.Date.Month.ToString & "-" & dtApplyFrom.Value.Date.Year.ToString
                    ' Other database types get the date as day-month-year, for example day 5 and
                    ' month 3 give "5-3-Y".
                    strsql = "delete from ReportGroupMain where id=" & intReportGroupID.ToString & " and withdate= '" & strNewWithdate & "'"

                    If objDevice.BulkInsert_tran(Dt_Save, "ReportGroupMain", strsql, strDatabaseType) Then

                        Using objCmaster As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "", strDatabaseType, 1)
                            objCmaster.Execute_StoredProcedure(intReportConfigID, dtApplyFrom.Value.Date, "", strDatabaseType)
                        End Using
                        MsgBox("Report Group Successfully Saved !")
                    Else
                        MsgBox("Report Group Successfully not Saved !")
                        Exit Sub
                    End If
                End If

                ' Reached only after a successful save; a failed save keeps the form open.
                Me.Close()
            End Using
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' If GetMaxMasterID throws, the message is shown and the function ends without a Return, so it
    ''' returns the Integer default 0. Save treats 0 as a signal to stop.
    ''' </summary>
    Function LoadMaxID() As Integer
        Using objCommon As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "REPORTGROUPMAIN", strDatabaseType, 1)
            Try
                Return objCommon.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Asks the REPORTGROUPMAIN master whether the trimmed name is already in use, passing the
    ''' current group id.
    ''' </summary>
    Function IsAlreadyExistCommonMaster() As Boolean
        Using objMData As New BCLWorkforce.BCLCommonMaster(m_Variable.G_ConString, "REPORTGROUPMAIN", strDatabaseType, 1)
            Return objMData.IsAlreadyMasterName(txtName.Text.Trim, intReportGroupID, 0, strDatabaseType, Date.MinValue)
        End Using
    End Function

    ''' <summary>
    ''' Same single-tick rule for the team head grid.
    ''' </summary>
    Private Sub dgvTeam_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvTeam.CellClick
        Try

            If e.RowIndex >= 0 AndAlso dgvTeam.Columns(e.ColumnIndex).Name = "chk" Then
                For i As Integer = 0 To dgvTeam.Rows.Count - 1
                    dgvTeam.Item("chk", i).Value = 0
                Next
                dgvTeam.Item("chk", e.RowIndex).Value = 1
            End If


        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only rdNormal is handled, and checking rdTeam unchecks rdNormal, so each switch swaps the
    ''' tabs once. The employee and team tabs replace each other, and the added tab goes at the end.
    ''' </summary>
    Private Sub rdNormal_CheckedChanged(sender As Object, e As EventArgs) Handles rdNormal.CheckedChanged
        If blnLoad Then Exit Sub
        If Not rdNormal.Checked Then
            tabMain.TabPages.Remove(TabEmp)
            tabMain.TabPages.Add(tcTeam)
        Else
            tabMain.TabPages.Add(TabEmp)
            tabMain.TabPages.Remove(tcTeam)

        End If
    End Sub

End Class
