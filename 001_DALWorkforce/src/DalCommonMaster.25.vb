' Copies one Access table into SQL Server and reads leave rows from an Excel workbook.
' PerformImportToSql matches the Access columns against the SQL table's columns from
' GetsysdbColumn. It builds a select of the shared columns, or uses a fixed query for certain
' tables, then streams the reader into SqlBulkCopy on Me.Connection under the caller's
' transaction. func_GetExlData reads the first sheet through the ACE OLE DB provider and turns the
' code column into text. It drops rows with an empty code, adds the result to the caller's DataSet
' and reports failures through pErrorMsg.
Imports System.Data.SqlClient
Imports System.Text
Imports System.IO
Imports System.Environment
Imports System.Data.OleDb
Imports Oracle.DataAccess.Client

Partial Public Class DalCommonMaster
    Inherits DALBase

#Region "Conversion/ Import/Export Accdb"


    ''' <summary>
    ''' Returns True only when WriteToServer completes; any exception, in the schema reads or in the
    ''' copy, yields False instead of propagating.
    ''' </summary>
    Private Function PerformImportToSql(ByVal acc_Conn As OleDbConnection, sqlConn As SqlConnection, pTableName As String, transaction As SqlTransaction) As Boolean
        Dim sCols As New StringBuilder
        Dim _resultant As Boolean
        Dim pAccTable, sTableName, acCol, sqlCol As String
        Dim dtAccSch As New DataTable
        Dim dtSqlsch As DataTable
        Dim ObjOleDbDataReader As Object
        pAccTable = pTableName
        sTableName = pTableName
        Dim cmd As OleDbCommand
        Dim i As Integer
        Dim j As Integer

        Try

            dtSqlsch = GetsysdbColumn(sqlConn, sTableName, transaction)

            dtAccSch = acc_Conn.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, pAccTable, Nothing})
            ' Sorting by ORDINAL_POSITION keeps the select in Access column order. With no
            ' ColumnMappings, SqlBulkCopy maps source to destination columns by position, so this
            ' order must line up with the SQL table.
            AccessDbSortTable(dtAccSch, "ORDINAL_POSITION")

            dtAccSch.AcceptChanges()


            ' Case-insensitive nested match: an Access column with no SQL counterpart is skipped,
            ' and Exit For stops at the first match.
            For i = 0 To dtAccSch.Rows.Count - 1
                acCol = dtAccSch.Rows(i)("COLUMN_NAME").ToString()
                For j = 0 To dtSqlsch.Rows.Count - 1
                    sqlCol = dtSqlsch.Rows(j)("name").ToString()

                    If acCol.ToUpper() = sqlCol.ToUpper() Then

                        ' For EMPLOYEES, paygroup_id is not read from Access; a literal 1 is sent
                        ' under the same column name.
                        If sTableName.ToUpper() = "EMPLOYEES" And acCol.ToUpper() = "paygroup_id".ToUpper() Then
                            sCols.Append("1 as [" + acCol + "],")
                            Exit For
                        End If

                        sCols.Append("[" + acCol + "],")
                        Exit For
                    End If

                Next
            Next

            Dim fetchQry = "select " & sCols.ToString()
            ' Drops the trailing comma, e.g. "select [A],[B]," becomes "select [A],[B]".
            fetchQry = fetchQry.Substring(0, fetchQry.Length - 1)
            cmd = New OleDbCommand(fetchQry + " FROM " & pAccTable & "", acc_Conn)

            ' For these tables the generated select is replaced by a fixed column list. Some
            ' entries use CINT casts or constant 0 columns so each position matches the SQL table
            ' for ordinal mapping.
            If sTableName.ToUpper() = "COMPANY_RULES_TRA" Then
                cmd.CommandText = "SELECT SNO,COMP_ID,RULE_ID,DISP_POS,CINT(APPLIED)  ,value_data  FROM company_rules_tra"
            ElseIf sTableName.ToUpper() = "EMP_LEAVE" Then
                cmd.CommandText = "SELECT EMPLOYEE_ID,LEAVE_GROUP,LEAVE_ID,OPENING,BALANCE,CARRY_FORWARD,FOR_YEAR FROM " & pAccTable & "  "
            ElseIf sTableName.ToUpper() = "EMP_LEAVE_ENTRY" Then
                cmd.CommandText = "SELECT ID,EMPLOYEE_ID,LEAVE_GROUP,LEAVE_ID,LEAVE_FROM,LEAVE_TILL,LEAVE_STATUS,TAKEN,IS_APPROVED,APPROVAL_ID,REASON,REMARKS,START_TIME,END_TIME,TAG_TYPE,FOR_MONTH,FOR_YEAR FROM " & pAccTable & "  "
            ElseIf sTableName.ToUpper() = "LEAVEGROUP_MASTER_RULES" Then
                cmd.CommandText = "SELECT SNO,RULE_ID,APPLIED,LEAVE_GROUP,APPLICABLE_DATE,LEAVE_ID,0 AS TIME_VALUE,RULE_NAME,0 AS LEAVE_VALUE FROM " & pAccTable & "  "
            ElseIf sTableName.ToLower() = "holiday_master" Then
                cmd.CommandText = "SELECT * FROM holiday_master "

            ElseIf sTableName.ToLower() = "user_access_master" Then
                cmd.CommandText = "SELECT SNO,ID,userid,username,formID,controlID,CINT(value_data) AS [value],remarks  FROM user_access_master"
            ElseIf sTableName.ToLower() = "app_config" Then
                cmd.CommandText = "SELECT id,disp_pos,applied,name,(value_data) AS [value]  FROM app_config"
            End If
            ObjOleDbDataReader = cmd.ExecuteReader
            Using bulkCopy As New SqlBulkCopy(Me.Connection, SqlBulkCopyOptions.Default, transaction)
                bulkCopy.DestinationTableName = sTableName
                ' Timeout is in seconds, so 60 * 60 allows one hour.
                bulkCopy.BulkCopyTimeout = 60 * 60
                Try
                    bulkCopy.WriteToServer(ObjOleDbDataReader)
                    _resultant = True
                Catch ex As Exception
                    _resultant = False
                End Try
            End Using

        Catch ex As Exception
            _resultant = False
        Finally
            ' Closes the reader in Finally, whether or not the copy succeeded.
            If ObjOleDbDataReader IsNot Nothing Then CType(ObjOleDbDataReader, OleDbDataReader).Close()
            If cmd IsNot Nothing Then cmd.Dispose()
        End Try
        Return _resultant
    End Function

#End Region

#Region "Exl Read "
    Public Function func_GetExlData(ByVal pFileName As String, ByRef ds_ExlData As DataSet, ByRef pErrorMsg As String) As Boolean


        Dim dt As New DataTable
        Dim dt_ExlData As New DataTable
        Dim dt_Filtered As New DataTable

        Dim da As OleDbDataAdapter
        Dim cn As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0; Data Source='" & pFileName & " '; Extended Properties=Excel 8.0;")
        Try
            cn.Open()

            Dim dtSheets As DataTable = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, Nothing)
            ' Only the first table or sheet reported by the schema is read.
            Dim sTableName As String = dtSheets.Rows(0)("TABLE_NAME").ToString
            ' Columns are selected by header text; if a header is absent, Fill throws and the
            ' caller gets "Technical Error...".
            da = New OleDbDataAdapter("select [Employee Name],[Employee Code],[Leave Type],[Leave From],[Leave Till],[Duration], [Approved By],[Reason],[Remarks] from [" & sTableName & "]", cn)
            da.TableMappings.Add("Table", "Test")
            Try
                da.Fill(dt)

                If dt.Rows.Count > 0 Then

                    dt_ExlData = dt.Clone()
                    ' The clone's Employee Code column is changed to String before any rows are
                    ' imported. Numeric codes then arrive as text, which lets the '' comparison
                    ' below work.
                    dt_ExlData.Columns(1).DataType = System.Type.GetType("System.String")
                    For Each objDataRow As DataRow In dt.Rows
                        dt_ExlData.ImportRow(objDataRow)
                    Next

                    ' Keeps only rows whose Employee Code differs from the empty string.
                    dt_ExlData.DefaultView.RowFilter = "[Employee Code]<>''"
                    dt_Filtered = dt_ExlData.DefaultView.ToTable

                    ds_ExlData.Tables.Add(dt_Filtered)
                Else
                    cn.Close()
                    pErrorMsg = "No records found in selected Excel."
                    Return False
                End If
            Catch ex As Exception
                cn.Close()
                pErrorMsg = "Technical Error..."
                Return False
            End Try

            cn.Close()
            Return True

        Catch ex As Exception
            ' A locked or open file gets a friendly message. After this Catch the function returns
            ' the Boolean default, False.
            If (ex.Message.Contains("The Microsoft Office Access database engine cannot open or write to the file")) Then
                pErrorMsg = "Selected excel file is already open..."
            Else
                pErrorMsg = ex.Message
            End If

        End Try

    End Function
#End Region

End Class
