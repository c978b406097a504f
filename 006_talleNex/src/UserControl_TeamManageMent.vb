Imports System.Data.Common
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client
Imports BCLWorkforce

''' <summary>
''' Team management (menu Team Management): the approvers of tbl_ApprovelMaster on the left and
''' the employees on the right, ticked when they are in the selected approver's team. Save
''' replaces that approver's team (tbl_team rows of its login id and approval type) with the
''' ticked employees. Approvers themselves are kept in the approver master (frmApproverMaster).
''' </summary>
Public Class UserControl_TeamManageMent
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Kept upper-cased; nothing in this class reads it after the constructor.
    ''' </summary>
    Private ReadOnly strFrmTag As String
    Private strDbtype As String
    Private Dt_Approver As DataTable
    Private Dt_Member As DataTable
    ''' <summary>
    ''' Stays True until Load has bound both grids. Setting dgv_Approver.DataSource raises
    ''' SelectionChanged before dgv_Member has a DataSource, and Show_Team would then read the Rows
    ''' of a Nothing table.
    ''' </summary>
    Private blnLoad As Boolean = True
    Private WithEvents pnl_Header As New Panel With {.Name = "pnl_Header", .Dock = DockStyle.Top, .Height = 30}
    Private WithEvents lblFrmHeader As New Label With {.Name = "lblFrmHeader", .AutoSize = True, .Location = New Point(5, 6), .Font = New Font("Tahoma", 11.25!, FontStyle.Bold)}
    Private WithEvents btn_Save As New Button With {.Name = "btn_Save", .Text = "Save", .Dock = DockStyle.Right, .Width = 70, .FlatStyle = FlatStyle.Flat}
    Private WithEvents btn_Close As New Button With {.Name = "btn_Close", .Text = "Close", .Dock = DockStyle.Right, .Width = 70, .FlatStyle = FlatStyle.Flat}
    Private WithEvents dgv_Approver As New DataGridView With {.Name = "dgv_Approver", .Dock = DockStyle.Left, .Width = 380, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False, .MultiSelect = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
    Private WithEvents dgv_Member As New DataGridView With {.Name = "dgv_Member", .Dock = DockStyle.Fill, .AllowUserToAddRows = False, .RowHeadersVisible = False}

    ''' <summary>
    ''' Controls added later are docked first. The header, added last, takes the top. The approver
    ''' grid then takes the left, and the member grid fills what remains. In the header, Close is
    ''' added after Save, so it sits at the far right with Save to its left.
    ''' </summary>
    Public Sub New(ByVal FormTag As String, ByVal FormHeader As String)
        strFrmTag = FormTag.ToUpper
        lblFrmHeader.Text = FormHeader
        Name = "UserControl_TeamManageMent"
        Dock = DockStyle.Fill
        pnl_Header.Controls.AddRange(New Control() {lblFrmHeader, btn_Save, btn_Close})
        Controls.AddRange(New Control() {dgv_Member, dgv_Approver, pnl_Header})
    End Sub

    Private Sub UserControl_TeamManageMent_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            strDbtype = m_Variable.strDbtype
            pnl_Header.BackColor = gHeadColor
            ' Both lists come from the same data-layer query under different keys, read from the
            ' "Master_info" table of the returned set.
            Using objMaster As New BCLCommonMaster(G_ConString, "APPROVELMASTER_INFO", strDbtype, intGlobalUserID)
                Dt_Approver = objMaster.GetMaster(0, strDbtype).Tables("Master_info")
            End Using
            Using objMaster As New BCLCommonMaster(G_ConString, "TEAM_MEMBER_INFO", strDbtype, intGlobalUserID)
                Dt_Member = objMaster.GetMaster(0, strDbtype).Tables("Master_info")
            End Using
            dgv_Approver.DataSource = Dt_Approver
            ' The columns are hidden only when present. emp_userid is still read by
            ' Selected_Approver through the bound DataRowView.
            For Each strCol As String In New String() {"sno", "emp_userid"}
                If dgv_Approver.Columns.Contains(strCol) Then dgv_Approver.Columns(strCol).Visible = False
            Next
            ' One row an employee: the team rows of an employee repeat it in TEAM_MEMBER_INFO.
            Dim dtList As DataTable = Dt_Member.DefaultView.ToTable(True, "employee_id", "Employee_Code", "Employee_Name", "Branch", "Department", "Designation")
            ' The tick column is added to the copy, not to Dt_Member, at ordinal 0 so it shows
            ' first. Its cells start as DBNull until Show_Team sets them.
            dtList.Columns.Add("chk", GetType(Boolean)).SetOrdinal(0)
            dgv_Member.DataSource = dtList
            dgv_Member.Columns("employee_id").Visible = False
            For Each col As DataGridViewColumn In dgv_Member.Columns
                ' Only the tick column can be edited. The employee details stay read-only.
                col.ReadOnly = (col.Name <> "chk")
            Next
            blnLoad = False
            ' Runs once here because the SelectionChanged events raised during binding were
            ' ignored while blnLoad was True.
            Show_Team()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The selected approver's login id and approval type code (L leave, O on duty, A attendance).
    ''' </summary>
    Private Function Selected_Approver(ByRef intAppId As Integer, ByRef strTagType As String) As Boolean
        ' Returns False with the ByRef values untouched when no approver row is current, for
        ' example when the approver list is empty. Callers then do nothing.
        If dgv_Approver.CurrentRow Is Nothing Then Return False
        Dim drApprover As DataRowView = CType(dgv_Approver.CurrentRow.DataBoundItem, DataRowView)
        ' CInt fails on a DBNull id. The exception reaches the caller's Try.
        intAppId = CInt(drApprover("emp_userid"))
        ' Matching ignores case and surrounding spaces, so " On Duty" gives "O". Every type other
        ' than LEAVE or ON DUTY falls to "A".
        Select Case drApprover("ApprovelType").ToString.Trim.ToUpper
            Case "LEAVE" : strTagType = "L"
            Case "ON DUTY" : strTagType = "O"
            Case Else : strTagType = "A"
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Ticks the employees who are in the selected approver's team.
    ''' </summary>
    Private Sub Show_Team()
        Dim intAppId As Integer, strTagType As String = ""
        If blnLoad OrElse Not Selected_Approver(intAppId, strTagType) Then Exit Sub
        Dim dtList As DataTable = CType(dgv_Member.DataSource, DataTable)
        For Each drEmp As DataRow In dtList.Rows
            ' Every row is overwritten, so ticks left from the previously selected approver are
            ' cleared. For employee 12, approver 5 and type L, the filter is "employee_id=12 and
            ' Approvel_Id=5 and Tag_Type='L'", and any matching team row ticks the box.
            drEmp("chk") = Dt_Member.Select("employee_id=" & drEmp("employee_id").ToString & " and Approvel_Id=" & intAppId.ToString & " and Tag_Type='" & strTagType & "'").Length > 0
        Next
    End Sub

    Private Sub dgv_Approver_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgv_Approver.SelectionChanged
        Try
            Show_Team()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Function NewConnection() As DbConnection
        ' The type is compared upper-cased. Any value other than ACCESS or SQL opens an Oracle
        ' connection.
        If strDbtype.ToUpper = "ACCESS" Then Return New OleDbConnection(G_ConString)
        If strDbtype.ToUpper = "SQL" Then Return New SqlConnection(G_ConString)
        Return New OracleConnection(G_ConString)
    End Function

    Private Sub AddParameter(ByVal cmd As DbCommand, ByVal strName As String, ByVal objValue As Object)
        Dim par As DbParameter = cmd.CreateParameter()
        ' The prefix must match the placeholders that btn_Save_Click builds with the same rule.
        ' With the OleDb provider, parameters bind by position, so calls must follow the
        ' placeholder order in the command text.
        par.ParameterName = If(strDbtype.ToUpper = "ORACLE", ":", "@") & strName
        par.Value = objValue
        cmd.Parameters.Add(par)
    End Sub

    ''' <summary>
    ''' Replaces the selected approver's team with the ticked employees, in one transaction.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Save.Click
        Dim intAppId As Integer, strTagType As String = ""
        Try
            If Not Selected_Approver(intAppId, strTagType) Then Exit Sub
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
            ' Commits a tick that is still being edited in its cell, so the loop below sees it.
            dgv_Member.EndEdit()
            Dim intSno As Integer
            ' Insert numbering starts from this value and rises by one per inserted row. Starting
            ' at 40 with three ticked employees gives sno 40, 41 and 42.
            Using objMaster As New BCLCommonMaster(G_ConString, "MAX_TEAM_SNO", strDbtype, 1)
                intSno = objMaster.GetMaxMasterID(strDbtype)
            End Using
            Dim strP As String = If(strDbtype.ToUpper = "ORACLE", ":", "@")
            Using cn As DbConnection = NewConnection()
                cn.Open()
                ' The delete and all inserts commit together. An exception before Commit leaves
                ' the transaction uncommitted, and disposing it rolls the work back, so the old
                ' team stays.
                Using tr As DbTransaction = cn.BeginTransaction()
                    Dim cmd As DbCommand = cn.CreateCommand()
                    cmd.Transaction = tr
                    cmd.CommandText = "delete from tbl_team where App_id=" & strP & "App_id and Tag_type=" & strP & "Tag_type"
                    AddParameter(cmd, "App_id", intAppId)
                    AddParameter(cmd, "Tag_type", strTagType)
                    ' Removes the whole team of this approver and type first. If no employee is
                    ' ticked, saving leaves the approver with an empty team.
                    cmd.ExecuteNonQuery()
                    For Each drEmp As DataRow In CType(dgv_Member.DataSource, DataTable).Rows
                        ' Skips unticked rows and rows whose tick cell is still DBNull.
                        If Not (TypeOf drEmp("chk") Is Boolean AndAlso CBool(drEmp("chk"))) Then Continue For
                        ' A fresh command for each row keeps the parameters of the previous insert
                        ' from piling up.
                        cmd = cn.CreateCommand()
                        cmd.Transaction = tr
                        cmd.CommandText = "insert into tbl_team (sno,emp_id,app_id,Tag_type,user_type) values (" & strP & "sno," & strP & "emp_id," & strP & "app_id," & strP & "Tag_type," & strP & "user_type)"
                        AddParameter(cmd, "sno", intSno)
                        AddParameter(cmd, "emp_id", CInt(drEmp("employee_id")))
                        AddParameter(cmd, "app_id", intAppId)
                        AddParameter(cmd, "Tag_type", strTagType)
                        AddParameter(cmd, "user_type", "U")
                        cmd.ExecuteNonQuery()
                        intSno += 1
                    Next
                    tr.Commit()
                End Using
            End Using
            ' Reloads the team rows so the next Show_Team, on any approver change, reflects what
            ' was just saved.
            Using objMaster As New BCLCommonMaster(G_ConString, "TEAM_MEMBER_INFO", strDbtype, intGlobalUserID)
                Dt_Member = objMaster.GetMaster(0, strDbtype).Tables("Master_info")
            End Using
            MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Close.Click
        myStartupForm.MYHome()
    End Sub
End Class
