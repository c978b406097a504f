' Forwards database-setup requests to a DALCreateDatabase created in the constructor: running a
' SQL string, listing databases, and reading the last database name and company details. Any
' failure is rethrown as a plain Exception with the same message.
Imports System.Data
Imports DALWorkforce

Public Class BCLCreateDatabase
    Implements IDisposable

    Private objDALCreateDatabase As DALCreateDatabase
    Public Sub New(ByVal Constring As String, Optional ByVal strDbtype As String = "SQL")
        objDALCreateDatabase = New DALCreateDatabase(Constring, strDbtype)
    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean = False        ' To detect redundant calls
    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' A repeat Dispose skips the call on the already-cleared field.
        If Not Me.disposedValue Then
            objDALCreateDatabase.Dispose()
            objDALCreateDatabase = Nothing
        End If
        Me.disposedValue = True
    End Sub
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    Public Function ExecuteQry(ByVal strSql As String, Optional ByVal strDbtype As String = "SQL") As Boolean
        Try

            ' The SQL text is passed to the DAL exactly as given, and its Boolean result is
            ' returned unchanged.
            Return objDALCreateDatabase.ExecuteQry(strSql, strDbtype)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function GetLastDatabaseName() As String
        Try
            Dim Ds As New DataSet
            Ds = objDALCreateDatabase.GetLastDatabaseName()
            ' Only the first column of the first row of the first table is read. An empty table
            ' yields String.Empty. A DataSet with no tables makes Tables(0) throw, which surfaces
            ' as the wrapped Exception.
            If Ds.Tables(0).Rows.Count > 0 Then
                ' The cell is an Object and is converted to String implicitly on return.
                Return Ds.Tables(0).Rows(0).Item(0)
            Else
                Return String.Empty
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Both arguments have defaults, so a call with none uses "SQL" and the built-in user name.
    ''' </summary>
    Public Function GetDatabaseName(Optional ByVal strDbtype As String = "SQL", Optional ByVal strDbUserName As String = "ONtime_Att") As DataSet
        Try

            Return objDALCreateDatabase.GetDataBase(strDbtype, strDbUserName)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Function GetcompanyDtl() As DataSet
        Try
            Return objDALCreateDatabase.GetCompany_Dtl()

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class
