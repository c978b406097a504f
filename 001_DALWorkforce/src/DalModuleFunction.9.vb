' Builds a DataSet listing the master records (companies, branches, departments, designations,
' categories) a user may see, read over an OLE DB connection. A count of the user's rows in
' user_app_permission picks the query: with none, or for user ids 0 and 1, every master row is
' returned; otherwise only masters joined to that user's permissions. Rows land in table
' "Master_info" with columns master_id, name and master_tag.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports Oracle.DataAccess.Client
Partial Module DalModuleFunction
#Region "Allowed Master"
    Public Function sp_get_allowed_Master(ByVal connectionString As String, ByVal intUserId As Integer, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim getDataSet As New DataSet
        Using conn = New OleDbConnection(connectionString)
            Dim cmd As New OleDbCommand
            Try
                conn.Open()
                cmd.Connection = conn
                ' The count only selects between the two queries below; its rows are never
                ' returned.
                cmd.CommandText = "select count(*) from user_app_permission where userid=" & (intUserId.ToString) & ""
                Dim intCount As Integer = CInt(cmd.ExecuteScalar)
                ' Example: user 7 with zero permission rows gets the same full list as user 1.
                If intCount = 0 Or intUserId = 1 Or intUserId = 0 Then
                    ' The five selects share one column shape so UNION can merge them; the literal
                    ' master_tag marks each row's source table, and UNION drops duplicate rows.
                    cmd.CommandText = "select distinct id as master_id,trim(company_nm) as [name],'COMPANY' as master_tag from company_detail union " & _
                            " select distinct id as master_id,trim(name) as name,'BRANCH' as master_tag from branch_master union" & _
                            " select distinct id as master_id,trim([name]) as name,'DEPARTMENT' as master_tag from emp_common_master where tag_type='DEPARTMENT' union" & _
                            " select distinct id as master_id,trim([name]) as name,'DESIGNATION' as master_tag from emp_common_master where tag_type='DESIGNATION' union" & _
                            " select distinct id as master_id,trim([name]) as name,'CATEGORY' as master_tag from category_master_tra order by master_tag,master_id "
                Else
                    ' Each join matches on both id and master_tag, so a permission for DEPARTMENT
                    ' 3 never pulls in BRANCH 3.
                    cmd.CommandText = "select distinct master_id,trim(company_nm) as [name],master_tag from user_app_permission a inner join company_detail b on (a.master_id=b.id and a.master_tag='COMPANY')" & _
                                            " where userid=" & (intUserId.ToString) & _
                                            " union select distinct master_id,trim([name]) as name,master_tag from user_app_permission a inner join branch_master b on (a.master_id=b.id and a.master_tag='BRANCH') where userid=" & intUserId.ToString & _
                                            " union select distinct master_id,trim([name]) as name,master_tag from user_app_permission a inner join emp_common_master b on (a.master_id=b.id and a.master_tag='DEPARTMENT') where userid=" & (intUserId.ToString) & _
                                            "  union select distinct master_id,trim([name]) as name,master_tag from user_app_permission a inner join emp_common_master b on (a.master_id=b.id and a.master_tag='DESIGNATION') where userid=" & (intUserId.ToString) & _
                                            "  union select distinct master_id,trim([name]) as name,master_tag from user_app_permission a inner join category_master_tra b on (a.master_id=b.id and a.master_tag='CATEGORY') where userid=" & (intUserId.ToString) & _
                                            "  order by master_tag"
                End If
                ' The adapter is set up with cmd after the query text is chosen, so Fill runs
                ' whichever query was picked.
                InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(getDataSet, "Master_info")
            Catch ex As Exception
                ' On failure the message is shown and the method goes on, so the returned DataSet
                ' may lack "Master_info".
                MsgBox(ex.Message)
            End Try
            conn.Close()
        End Using
        Return getDataSet
    End Function
#End Region
End Module
