' Helpers that run SQL text against a database and report failures in a message box instead of
' throwing. GetDataTable and ExecuteSQL work only over SQL Server, while GetdataSet chooses SQL
' Server, OLE DB or Oracle from a type string. Each call opens its own connection from the string
' it is given and closes it before returning, so callers share no connection state. On error
' GetDataTable returns Nothing and ExecuteSQL returns 0.
#Region "Imports"
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.Data
Imports System
Imports System.Net.Mail
Imports System.Management
Imports System.Security.Permissions
Imports System.Reflection
#End Region
Module ModSql
    ''' <summary>
    ''' Loads every row from a data reader into a new DataTable; returning inside the Using blocks
    ''' still disposes the reader and the connection.
    ''' </summary>
    Public Function GetDataTable(ByVal strSql As String, ByVal strConStr As String) As DataTable
        Try
            Using mycon As New SqlConnection(strConStr)
            Dim mycmd As New SqlCommand(strSql, mycon)
            If mycon.State = ConnectionState.Closed Then
                mycon.Open()
            End If
            Using DR As SqlDataReader = mycmd.ExecuteReader()
            Dim dt As New DataTable()
            dt.Load(DR)
            Return dt
            End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
        ' This line is reached only after an exception has been shown.
        Return Nothing
    End Function

    Public Function GetdataSet(ByVal strSql As String, ByVal strConStr As String, Optional ByVal strDbtype As String = "SQL") As DataSet
        Try
            GetdataSet = Nothing
            ' The type string is trimmed and upper-cased, so " access " matches ACCESS; any other
            ' value, including an empty one, falls through to the Oracle branch.
            If strDbtype.Trim.ToUpper = "SQL" Then
                Using mycon As New SqlConnection(strConStr)
                Dim mycmd As New SqlCommand(strSql, mycon)
                ' Each branch sets a 30-second command timeout.
                mycmd.CommandTimeout = 30
                Dim da As New SqlDataAdapter
                da.SelectCommand = mycmd
                If mycon.State = ConnectionState.Closed Then
                    mycon.Open()
                End If
                GetdataSet = New DataSet
                da.Fill(GetdataSet)
                mycon.Close()
                End Using
            ElseIf strDbtype.Trim.ToUpper = "ACCESS" Then
                Using mycon As New OleDb.OleDbConnection(strConStr)
                Dim mycmd As New OleDb.OleDbCommand(strSql, mycon)
                mycmd.CommandTimeout = 30
                Dim da As New OleDb.OleDbDataAdapter
                da.SelectCommand = mycmd
                If mycon.State = ConnectionState.Closed Then
                    mycon.Open()
                End If
                GetdataSet = New DataSet
                da.Fill(GetdataSet)
                mycon.Close()
                End Using
            Else
                Using mycon As New Oracle.DataAccess.Client.OracleConnection(strConStr)
                Dim mycmd As New Oracle.DataAccess.Client.OracleCommand(strSql, mycon)
                mycmd.CommandTimeout = 30
                Dim da As New Oracle.DataAccess.Client.OracleDataAdapter
                da.SelectCommand = mycmd
                If mycon.State = ConnectionState.Closed Then
                    mycon.Open()
                End If
                GetdataSet = New DataSet
                da.Fill(GetdataSet)
                mycon.Close()
                End Using
            End If
            Return GetdataSet
        Catch ex As Exception When Err().Number = 53 Or Err().Number = 5
            MessageBox.Show("A network-related or instance-specific error occurred while establishing a connection", "Unable to connect database : " & strDbtype & " ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try

    End Function ' Get Data Set

    ''' <summary>
    ''' Returns the affected-row count from ExecuteNonQuery.
    ''' </summary>
    Public Function ExecuteSQL(ByVal strSql As String, ByVal strConStr As String) As Long
        ' The connection is created outside the Try so that the Finally block can close it even
        ' when Open fails.
        Dim mycon As New SqlConnection(strConStr)
        ExecuteSQL = 0
        Try
            Using mycmd As New SqlCommand(strSql, mycon)
            If mycon.State = ConnectionState.Closed Then
                mycon.Open()
            End If
            mycmd.CommandText = strSql
            ' The timeout is 3600 seconds, one hour, much longer than the 30 seconds GetdataSet
            ' allows.
            mycmd.CommandTimeout = 3600
            ExecuteSQL = mycmd.ExecuteNonQuery
            mycmd.Dispose()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        Finally
            mycon.Close()
        End Try
    End Function

End Module
