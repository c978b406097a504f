' Exposes company records to callers as DataSets and Booleans by forwarding each request to one
' DALCompList created in the constructor with the connection string, database type and user id.
' GetNewCompanyDS builds an empty 'Company' table schema locally. IsAlreadyExistCompanyname turns
' a lookup into a yes/no answer. Every other method passes its arguments straight through. Each
' method rethrows any failure as a plain Exception with the original message, so callers cannot
' catch provider-specific exception types. The instance must not be used after Dispose, because
' the data-access object is released and its field is set to Nothing.
Imports System.Data
Imports DALWorkforce.DALCompList

Public Class BCLCompany
    Implements IDisposable

    ''' <summary>
    ''' Data-access object shared by every method. It is created once per instance and released only
    ''' through Dispose.
    ''' </summary>
    Private objDALCompany As DALWorkforce.DALCompList

    Public Sub New(Constring As String, Optional ByVal strDbType As String = "SQL", Optional ByVal intGlobalUserId As Integer = 1)
        ' The database type and user id given here decide how the DAL object is built. Each method
        ' still passes its own strDbType, and that argument defaults to "SQL" whatever was given
        ' here.
        objDALCompany = New DALWorkforce.DALCompList(Constring, strDbType, intGlobalUserId)
    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean = False        ' To detect redundant calls
    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The flag makes a second Dispose call do nothing, instead of calling Dispose on a field
        ' that is already Nothing. The disposing argument is not consulted, so the first call
        ' always releases the DAL object.
        If Not Me.disposedValue Then
            objDALCompany.Dispose()
            objDALCompany = Nothing
        End If
        Me.disposedValue = True
    End Sub
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        ' Tells the runtime not to run a finalizer for this object once cleanup has been done.
        ' This matters only for a derived class that declares one.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    Public Function GetCompany(Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Return objDALCompany.GetCompany(strDbType)
        Catch ex As Exception
            ' Rethrows as a plain Exception that keeps the message and the original's inner
            ' exception. It does not keep the original exception object, its type or its stack
            ' trace. The same pattern recurs in every method below.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function GetCompanyById(ByVal Company_ID As Integer, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Return objDALCompany.GetCompanyBycompanyId(Company_ID, strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function GetCompany_Combo(Optional ByVal strDbType As String = "SQL") As DataSet

        Try
            Dim DsCompany As New DataSet
            ' The DataSet created on the line above is replaced by the one the DAL returns, so
            ' callers receive exactly the DAL's object.
            DsCompany = objDALCompany.GetCompany_Combo(strDbType)
            Return DsCompany
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function GetMaxCompanyID(Optional ByVal strDbType As String = "SQL") As Integer
        Try
            Return objDALCompany.GetMaxCompanyId(strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function GetNewCompanyDS() As DataSet
        Try
            Dim ldstIn As New DataSet
            Dim ldtblCompany As DataTable
            Dim ldclColumn As DataColumn

            ' Builds a schema only: one table named 'Company' with 12 typed columns, no rows and
            ' no primary key. Each call returns a new instance, so callers can change it freely.
            ldtblCompany = ldstIn.Tables.Add("Company")
            ' ID is Int16, so a row accepts only values from -32768 to 32767. A value such as
            ' 40000 fails conversion when stored, even though GetMaxCompanyID returns an Integer.
            ldclColumn = New DataColumn("ID", System.Type.GetType("System.Int16"))
            ' Six columns reject DBNull: ID, Code, company_nm, addressL1, phone_no and email_id.
            ' Adding a row that leaves any of them unset throws.
            ldclColumn.AllowDBNull = False
            ldtblCompany.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("Code", System.Type.GetType("System.String"))
            ldclColumn.AllowDBNull = False
            ' MaxLength is enforced when a value is assigned. A 16-character Code is rejected
            ' rather than truncated.
            ldclColumn.MaxLength = 15
            ldtblCompany.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("company_nm", System.Type.GetType("System.String"))
            ldclColumn.AllowDBNull = False
            ldclColumn.MaxLength = 100
            ldtblCompany.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("addressL1", System.Type.GetType("System.String"))
            ldclColumn.AllowDBNull = False
            ldclColumn.MaxLength = 100
            ldtblCompany.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("addressL2", System.Type.GetType("System.String"))
            ' addressL2 and the location, pin and website columns below accept DBNull, so a new
            ' row may leave them empty.
            ldclColumn.AllowDBNull = True
            ldclColumn.MaxLength = 100
            ldtblCompany.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("country_nm", System.Type.GetType("System.String"))
            ldclColumn.AllowDBNull = True
            ldclColumn.MaxLength = 100
            ldtblCompany.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("state_nm", System.Type.GetType("System.String"))
            ldclColumn.AllowDBNull = True
            ldclColumn.MaxLength = 50
            ldtblCompany.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("city_nm", System.Type.GetType("System.String"))
            ldclColumn.AllowDBNull = True
            ldclColumn.MaxLength = 50
            ldtblCompany.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("pin_code", System.Type.GetType("System.String"))
            ldclColumn.AllowDBNull = True
            ldclColumn.MaxLength = 20
            ldtblCompany.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("phone_no", System.Type.GetType("System.String"))
            ldclColumn.AllowDBNull = False
            ldclColumn.MaxLength = 50
            ldtblCompany.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("email_id", System.Type.GetType("System.String"))
            ldclColumn.AllowDBNull = False
            ldclColumn.MaxLength = 50
            ldtblCompany.Columns.Add(ldclColumn)

            ldclColumn = New DataColumn("website", System.Type.GetType("System.String"))
            ldclColumn.AllowDBNull = True
            ldclColumn.MaxLength = 100
            ldtblCompany.Columns.Add(ldclColumn)

            Return ldstIn

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function AddCompany(ByVal Company As DataSet, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            ' Returns the DAL's Boolean as is. Nothing here checks that the DataSet matches the
            ' schema from GetNewCompanyDS.
            Return objDALCompany.AddCompany(Company, strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function UpdateCompany(ByVal Company As DataSet, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            Return objDALCompany.UpdateCompany(Company, strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function DeleteCompany(ByVal strCompanyCode As String, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            ' Deletion is keyed by the company code string, while GetCompanyById looks a company
            ' up by its integer id.
            Return objDALCompany.DeleteCompany(strCompanyCode, strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function IsAlreadyExistCompanyname(ByVal Company_Name As String, ByVal strcompcode As String, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            Dim Ds_Company As New DataSet
            ' strcompcode is forwarded unchanged together with the name. Any filtering by it
            ' happens inside the DAL.
            Ds_Company = objDALCompany.GetCompanyBycompanyName(Company_Name, strcompcode, strDbType)
            ' Relies on the result holding a table named 'Company'. If that table is missing, the
            ' indexer gives Nothing and the Rows access throws, which surfaces as the wrapped
            ' Exception. Any match at all, even a single row, yields True.
            If Ds_Company.Tables("Company").Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


End Class
