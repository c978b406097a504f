' Manages rows of the company_Detail table: inserts and updates a company from the first row of a
' DataSet table named "Company", lists companies for display, looks them up by name or id, and
' drops a company's database. Each method sets SQL, calls InitializeCommand, adds parameters, and
' then calls FillDataSet or ExecuteStoredProcedure. The constructor captures a user id, and
' GetCompany_Combo alone reads it to decide whether the list is filtered by permissions. New ids
' come from GetMaxCompanyId, and the caller passes them to AddCompany.
Imports System.Data.SqlClient
Public Class DALCompList
   Inherits DALBase

   ''' <summary>
   ''' The user whose permissions filter GetCompany_Combo. The value 1 sees every company.
   ''' </summary>
   Private intCurrentUserId As Integer

   ''' <summary>
   ''' intGlobalUserId defaults to 1, the id GetCompany_Combo treats as unrestricted, so callers
   ''' that omit it get the full company list.
   ''' </summary>
   Sub New(ByVal ConString As String, Optional ByVal strDbType As String = "SQL", Optional ByVal intGlobalUserId As Integer = 1)
      MyBase.New(ConString, strDbType)
      Me.intCurrentUserId = intGlobalUserId
   End Sub

   Overloads Sub Dispose()
      MyBase.Dispose()
   End Sub

   ''' <summary>
   ''' Inserts the first row of CompanyDtl's "Company" table, including the id the caller supplies;
   ''' any other rows are ignored. A missing or empty "Company" table throws before anything runs.
   ''' </summary>
   Function AddCompany(ByVal CompanyDtl As DataSet, Optional ByVal strDbType As String = "SQL") As Boolean
      Try
         SQL = "INSERT INTO company_Detail (id,code,company_nm,addressL1,addressL2,country_nm,state_nm,city_nm,pin_code," & _
              "phone_no,email_id,website) values (@id,@code,@company_nm,@addressL1,@addressL2,@country_nm,@state_nm,@city_nm," & _
              "@pin_code,@phone_no,@email_id,@website )"
         InitializeCommand(strDbType)
         AddParameter("@id", SqlDbType.Int, 32, CompanyDtl.Tables("Company").Rows(0).Item("id"))
         AddParameter("@code", SqlDbType.NVarChar, 15, CompanyDtl.Tables("Company").Rows(0).Item("code"))
         AddParameter("@company_nm", SqlDbType.NVarChar, 50, CompanyDtl.Tables("Company").Rows(0).Item("company_nm"))
         AddParameter("@addressL1", SqlDbType.NVarChar, 100, CompanyDtl.Tables("Company").Rows(0).Item("addressL1"))
         AddParameter("@addressL2", SqlDbType.NVarChar, 100, CompanyDtl.Tables("Company").Rows(0).Item("addressL2"))
         AddParameter("@country_nm", SqlDbType.NVarChar, 100, CompanyDtl.Tables("Company").Rows(0).Item("country_nm"))
         AddParameter("@state_nm", SqlDbType.NVarChar, 50, CompanyDtl.Tables("Company").Rows(0).Item("state_nm"))
         AddParameter("@city_nm", SqlDbType.NVarChar, 50, CompanyDtl.Tables("Company").Rows(0).Item("city_nm"))
         AddParameter("@pin_code", SqlDbType.NVarChar, 20, CompanyDtl.Tables("Company").Rows(0).Item("pin_code"))
         AddParameter("@phone_no", SqlDbType.NVarChar, 50, CompanyDtl.Tables("Company").Rows(0).Item("phone_no"))
         AddParameter("@email_id", SqlDbType.NVarChar, 50, CompanyDtl.Tables("Company").Rows(0).Item("email_id"))
         AddParameter("@website", SqlDbType.NVarChar, 100, CompanyDtl.Tables("Company").Rows(0).Item("website"))
         ' The statement is plain text, but it runs through ExecuteStoredProcedure with "SQL"
         ' whatever strDbType was. The Boolean comes straight from that call.
         Return ExecuteStoredProcedure("SQL")
      Catch ex As Exception
         Throw New Exception(ex.Message, ex.InnerException)
      End Try
   End Function

   ''' <summary>
   ''' Rewrites every column except id and code for the row whose id matches the first row of the
   ''' "Company" table. Because code is not in the SET list, this method cannot change it.
   ''' </summary>
   Function UpdateCompany(ByVal CompanyDtl As DataSet, Optional ByVal strDbType As String = "SQL") As Boolean
      Try
         SQL = "Update company_Detail Set company_nm=@company_nm, addressL1=@addressL1, addressL2=@addressL2, country_nm=@country_nm, " & _
                "state_nm=@state_nm, city_nm=@city_nm, pin_code=@pin_code, phone_no=@phone_no, email_id=@email_id, website=@website where id=@id"
         InitializeCommand(strDbType)
         AddParameter("@id", SqlDbType.Int, 32, CompanyDtl.Tables("Company").Rows(0).Item("id"))
         AddParameter("@company_nm", SqlDbType.NVarChar, 50, CompanyDtl.Tables("Company").Rows(0).Item("company_nm"))
         AddParameter("@addressL1", SqlDbType.NVarChar, 100, CompanyDtl.Tables("Company").Rows(0).Item("addressL1"))
         AddParameter("@addressL2", SqlDbType.NVarChar, 100, CompanyDtl.Tables("Company").Rows(0).Item("addressL2"))
         AddParameter("@country_nm", SqlDbType.NVarChar, 100, CompanyDtl.Tables("Company").Rows(0).Item("country_nm"))
         AddParameter("@state_nm", SqlDbType.NVarChar, 50, CompanyDtl.Tables("Company").Rows(0).Item("state_nm"))
         AddParameter("@city_nm", SqlDbType.NVarChar, 50, CompanyDtl.Tables("Company").Rows(0).Item("city_nm"))
         AddParameter("@pin_code", SqlDbType.NVarChar, 20, CompanyDtl.Tables("Company").Rows(0).Item("pin_code"))
         AddParameter("@phone_no", SqlDbType.NVarChar, 50, CompanyDtl.Tables("Company").Rows(0).Item("phone_no"))
         AddParameter("@email_id", SqlDbType.NVarChar, 50, CompanyDtl.Tables("Company").Rows(0).Item("email_id"))
         AddParameter("@website", SqlDbType.NVarChar, 100, CompanyDtl.Tables("Company").Rows(0).Item("website"))
         Return ExecuteStoredProcedure("SQL")
      Catch ex As Exception
         Throw New Exception(ex.Message, ex.InnerException)
      End Try
   End Function

   Function GetCompany(Optional ByVal strDbType As String = "SQL") As DataSet
      Try
         Dim DaCompany As DataSet = New DataSet
         ' Returns only the name, aliased as [Company Name] and sorted alphabetically. The fill
         ' always takes the "SQL" path.
         SQL = "Select company_nm  as [Company Name] from company_Detail Order by company_nm"
         InitializeCommand(strDbType)
         FillDataSet(DaCompany, "Company", "SQL")
         Return DaCompany
      Catch ex As Exception
         Throw New Exception(ex.Message, ex.InnerException)
      End Try
   End Function

   'For list of company in Tree View
   Function GetCompany_Dtl(Optional ByVal strDbType As String = "SQL") As DataSet
      Try
         Dim DaCompany As DataSet = New DataSet
         ' strDbType is ignored here, since both InitializeCommand and FillDataSet are given
         ' "SQL". Rows are ordered by code, and id is kept alongside the display columns.
         SQL = " select id,code as [Code],company_nm as [Company Name] from company_Detail order by  code"

         InitializeCommand("SQL")
         FillDataSet(DaCompany, "Companydtl", "SQL")
         Return DaCompany
      Catch ex As Exception
         Throw New Exception(ex.Message, ex.InnerException)
      End Try
   End Function

   ''' <summary>
   ''' Returns one more than the largest id. For example, ids 3 and 7 give 8. With no rows MAX
   ''' yields NULL, Val reads its text as 0, and the result is 1.
   ''' </summary>
   Function GetMaxCompanyId(Optional ByVal strDbType As String = "SQL") As Integer
      Try
         Dim DaCompany As DataSet = New DataSet
         SQL = "Select Max(ID) as MaxID from company_Detail"
         FillDataSet(DaCompany, "Company", "SQL")
         Return CInt(Val(DaCompany.Tables("Company").Rows(0).Item("MaxID").ToString) + 1)
      Catch ex As Exception
         Throw New Exception(ex.Message, ex.InnerException)
      End Try
   End Function

   ''' <summary>
   ''' Builds the same list in three SQL dialects: "SQL" uses bracketed names and +, "ACCESS" trims
   ''' each part with trim(), and any other type uses ||. Comp_Add joins both address lines,
   ''' country, state and city with single spaces.
   ''' </summary>
   Function GetCompany_Combo(Optional ByVal strDbType As String = "SQL") As DataSet
      Try
         Dim DaCompany As New DataSet
         If strDbType.Trim.ToUpper = "SQL" Then
            ' User 1 gets every company. Any other user gets only companies with a
            ' user_app_permission row for that user and master_tag 'company'. The id is an
            ' Integer, so concatenating its text adds only digits to the statement.
            If intCurrentUserId = 1 Then
               SQL = "select company_nm,[addressL1] +' '+ [addressL2] +' '+ [country_nm] +' '+ [state_nm] +' '+ [city_nm] as Comp_Add,id from company_Detail"
            Else
               SQL = "select a.company_nm,a.[addressL1] +' '+ a.[addressL2] +' '+ a.[country_nm] +' '+ a.[state_nm] +' '+ a.[city_nm] as Comp_Add,a.id from company_Detail a inner join user_app_permission c on (c.master_id = a.id and c.userid = " & intCurrentUserId.ToString() & " and c.master_tag='company')"
            End If
         ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
            If intCurrentUserId = 1 Then
               SQL = "select company_nm,(trim([addressL1]) +' '+ trim([addressL2]) +' '+ trim([country_nm]) +' '+ trim([state_nm]) +' '+ trim([city_nm])) as Comp_Add,id from company_Detail"
            Else
               SQL = "select a.company_nm,(trim([addressL1]) +' '+ trim([addressL2]) +' '+ trim([country_nm]) +' '+ trim([state_nm]) +' '+ trim([city_nm])) as Comp_Add,a.id from company_Detail a inner join user_app_permission c on (c.master_id = a.id and c.userid = " & intCurrentUserId.ToString() & " and c.master_tag='company')"
            End If
         Else
            If intCurrentUserId = 1 Then
               SQL = "select company_nm,addressL1 ||' '|| addressL2 ||' '|| country_nm ||' '|| state_nm ||' '|| city_nm as Comp_Add,id from company_Detail"
            Else
               SQL = "select a.company_nm,a.addressL1 ||' '|| a.addressL2 ||' '|| a.country_nm ||' '|| a.state_nm ||' '|| a.city_nm as Comp_Add,a.id from company_Detail a inner join user_app_permission c on (c.master_id = a.id and c.userid = " & intCurrentUserId.ToString() & " and c.master_tag='company')"
            End If
         End If
         InitializeCommand(strDbType)
         FillDataSet(DaCompany, "Company", strDbType)
         Return DaCompany
      Catch ex As Exception
         Throw New Exception(ex.Message, ex.InnerException)
      End Try
   End Function

#Region "Company Lookup"

   ''' <summary>
   ''' Finds companies with the given name whose code differs from compCode, so an edit can check
   ''' for a clashing name without matching the company being edited. Any returned row means the
   ''' name is taken.
   ''' </summary>
   Function GetCompanyBycompanyName(ByVal CompNm As String, ByVal compCode As String, Optional ByVal strDbType As String = "SQL") As DataSet
      Try
         Dim DaCompany As DataSet = New DataSet
         SQL = "Select company_nm  as [Company Name] from company_Detail where company_nm=@CompNm and code <>@compCode Order by company_nm"
         InitializeCommand(strDbType)
         AddParameter("@CompNm", SqlDbType.NVarChar, 100, CompNm)
         AddParameter("@compCode", SqlDbType.NVarChar, 15, compCode)
         FillDataSet(DaCompany, "Company", "SQL")
         Return DaCompany
      Catch ex As Exception
         Throw New Exception(ex.Message, ex.InnerException)
      End Try
   End Function

   ''' <summary>
   ''' Returns the name for one id, or an empty table when no row has that id.
   ''' </summary>
   Function GetCompanyBycompanyId(ByVal CompId As Integer, Optional ByVal strDbType As String = "SQL") As DataSet
      Try
         Dim DaCompany As DataSet = New DataSet
         SQL = "Select company_nm  as [Company Name] from company_Detail where id=@CompId Order by company_nm"
         InitializeCommand(strDbType)
         AddParameter("@CompId", SqlDbType.Int, 32, CompId)
         FillDataSet(DaCompany, "Company", "SQL")
         Return DaCompany
      Catch ex As Exception
         Throw New Exception(ex.Message, ex.InnerException)
      End Try
   End Function
#End Region

   ''' <summary>
   ''' Drops the SQL Server database named by the company code after switching to master, because a
   ''' database cannot be dropped while it is the current one. Doubling ] keeps the name inside the
   ''' brackets, so code A]B becomes [A]]B]. The company_Detail row itself is not deleted here.
   ''' </summary>
   Function DeleteCompany(ByVal strcompCode As String, Optional ByVal strDbType As String = "SQL") As Boolean
      Try
         SQL = "use master drop database [" & Replace(strcompCode, "]", "]]") & "]"
         InitializeCommand(strDbType)
         Return ExecuteStoredProcedure("SQL")
      Catch ex As Exception
         Throw New Exception(ex.Message, ex.InnerException)
      End Try
   End Function
End Class
