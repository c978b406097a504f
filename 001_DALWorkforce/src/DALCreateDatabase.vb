' Runs administrative queries: it executes caller-supplied SQL text, lists databases from
' master.dbo.sysdatabases, checks whether a database or database user exists, and reads full
' company details. Each method sets SQL, calls InitializeCommand and then executes or fills, with
' the type mostly fixed to "SQL".
Imports System.Data.SqlClient
Imports System.Data.OleDb

Public Class DALCreateDatabase
   Inherits DALBase
   Sub New(ByVal ConString As String, Optional ByVal strDbType As String = "SQL")
      MyBase.New(ConString, strDbType)
   End Sub
   Overloads Sub Dispose()
      MyBase.Dispose()
   End Sub
  

   ''' <summary>
   ''' Runs strSql exactly as given, with no parameters, through ExecuteStoredProcedure and returns
   ''' its Boolean result.
   ''' </summary>
   Function ExecuteQry(ByVal strSql As String, Optional ByVal strDbType As String = "SQL") As Boolean
      Try
         SQL = strSql
         InitializeCommand(strDbType)
         Return ExecuteStoredProcedure(strDbType)


      Catch ex As Exception
         Throw New Exception(ex.Message, ex.InnerException)
      End Try
   End Function
   Function GetLastDatabaseName() As DataSet
      Try
         Dim DSDbName As DataSet = New DataSet
         ' Matches any database whose name contains ONtime_Att, sorted by highest dbid first, so
         ' Rows(0) holds the one with the largest dbid.
         SQL = "Select name from master.dbo.sysdatabases where name like '%ONtime_Att%' order by dbid desc"
         InitializeCommand("SQL")
         FillDataSet(DSDbName, "DbName", "SQL")
         Return DSDbName
      Catch ex As Exception
         Throw New Exception(ex.Message, ex.InnerException)
      End Try
   End Function

   Function GetDataBase(Optional ByVal strDbType As String = "SQL", Optional ByVal strDbuserName As String = "ONtime_Att") As DataSet
      Try
         Dim DSDB As DataSet = New DataSet
         If (strDbType.Trim.ToUpper = "SQL") Then
            ' For "SQL", an empty result means no database has that exact name; for other types,
            ' dba_users is searched case-insensitively. Doubling single quotes keeps the name
            ' inside the string literal.
            SQL = "Select name from master.dbo.sysdatabases where name = '" + Replace(strDbuserName, "'", "''") + "' order by dbid"

         Else
            SQL = "Select username  From dba_users where upper(username)=upper('" + Replace(strDbuserName, "'", "''") + "')"
         End If

         InitializeCommand(strDbType)
         FillDataSet(DSDB, "Dbase", strDbType)
         Return DSDB
      Catch ex As Exception
         Throw New Exception(ex.Message, ex.InnerException)
      End Try
   End Function

#Region "Company Details"
   Function GetCompany_Dtl() As DataSet
      Try
         Dim DaCompany As DataSet = New DataSet
         SQL = "select code,company_nm,addressl1,addressl2,country_nm,state_nm,city_nm,pin_code,phone_no,email_id,website" + _
               " from company_detail "
         InitializeCommand("SQL")
         FillDataSet(DaCompany, "Compdtl", "SQL")
         Return DaCompany
      Catch ex As Exception
         Throw New Exception(ex.Message, ex.InnerException)
      End Try
   End Function
#End Region
End Class
