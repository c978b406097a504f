Imports System.Data.SqlClient
Imports DALWorkforce

Public Class BCLUser
   Implements IDisposable

#Region " Class Variables "

    Private objDALUser As DALUser

#End Region

#Region " Constructor "

    Public Sub New(ByVal Constring As String, Optional ByVal strDbType As String = "SQL")
        ' The constructor's database type goes to the data layer; each method also passes its own
        ' strDbType, which defaults to "SQL" on its own.
        objDALUser = New DALUser(Constring, strDbType)
    End Sub

#End Region

#Region " Destructor "

    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The flag makes repeat calls no-ops, so the data layer object is disposed only once.
        If Not Me.disposedValue Then
            ' The data layer object is disposed whatever the value of disposing.
            objDALUser.Dispose()
            objDALUser = Nothing
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' This class declares no finalizer; the call is the standard Dispose pattern.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region

#Region " Functions & Methods "

#Region " Login Functions "

    ''' <summary>
    ''' this function is used to determine whether the user name selected is used by some other user of the system.
    ''' </summary>
    ''' <param name="UserName">User to search for this name</param>
    ''' <returns><b>True</b> if already in the system. <b>False</b> if not</returns>
    ''' <remarks>Used to determine that given user is already assigned a user.</remarks>
    Public Function IsAlreadyUser(ByVal UserName As String, ByVal intUser_Id As Integer, Optional ByVal strDbtype As String = "SQL") As Boolean
        Dim dsUser As New DataSet
        Try
            ' The dataset created above is replaced by this result.
            dsUser = objDALUser.GetUserByName(UserName, intUser_Id, strDbtype)

            ' The data layer must return a table named "User"; if it is missing, Tables("User") is
            ' Nothing and the Count check throws, which is then rethrown as a plain Exception.
            If dsUser.Tables("User").Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' Every catch in this class rethrows a plain Exception with the original message and
            ' inner exception, so callers cannot catch the original exception type here.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' This Method gets all the user from the <b>User</b> table.
    ''' </summary>
    ''' <returns>DataSet with all the user details in <b>User</b> table.</returns>
    Public Function GetUser(Optional ByVal strDbtype As String = "SQL") As DataSet
        Try
            Return objDALUser.GetUser(strDbtype)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' This Method gets all the user from the <b>User</b> table.
    ''' </summary>
    ''' <returns>DataSet with all the user details in <b>User</b> table.</returns>
    Public Function GetUser_Info(Optional ByVal strDbtype As String = "SQL") As DataSet
        Try
            Return objDALUser.GetUser_Info(strDbtype)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' This Method gets the Max UserID from the User table.
    ''' </summary>
    ''' <returns>Integer i.e max Userid</returns>
    Public Function GetMaxUserId(Optional ByVal strDbtype As String = "SQL") As Integer
        Try
            Return objDALUser.GetMaxUserId(strDbtype)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' This method gets <b>User</b> with the given UserId (i.e Primary Key).
    ''' </summary>
    ''' <param name="User_Id">User_Id of the User.</param>
    ''' <returns>DataSet with the user details of given user.</returns>
    Public Function GetUserById(ByVal User_Id As Integer, Optional ByVal strDbtype As String = "SQL") As DataSet
        Try
            Return objDALUser.GetUserById(User_Id, strDbtype)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' This method gets <b>User</b> with the given UserName.
    ''' </summary>
    ''' <param name="UserName">UserName of the User.</param>
    ''' <returns>DataSet with the user details of given user.</returns>
    Public Function GetUserByName(ByVal UserName As String, ByVal User_Id As Integer, Optional ByVal strDbtype As String = "SQL") As DataSet

        Try
            Return objDALUser.GetUserByName(UserName, User_Id, strDbtype)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' This function determines whether a user with given user name and password exists in the system or not.
    ''' </summary>
    ''' <param name="UserName">Name of the user</param>
    ''' <param name="UserPassword">Password for the user.</param>
    ''' <param name="intGlobalUserID">will return the userid of the currently logged in user in this argument</param>
    ''' <returns><b>True</b> if the user is successfully logged in. <b>False</b> if not</returns>
    ''' <remarks>Used to validate an existing user.</remarks>
    Public Function CanLogIn(ByVal UserName As String, ByVal UserPassword As String, ByRef intGlobalUserID As Integer, Optional ByVal strDbType As String = "SQL") As Integer
        Try
            ' The return type is Integer, not Boolean as the summary says; the value and
            ' intGlobalUserID come from the data layer unchanged.
            Return objDALUser.CanLogIn(UserName, UserPassword, intGlobalUserID, strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

#Region " Basic Functions "

    ''' <summary>
    ''' This function creates a new user dataset
    ''' </summary>
    ''' <returns>returns a new user dataset <i>DataSet</i></returns>
    ''' <remarks>Used for creating a new user.</remarks>
    Public Function GetNewUserDS() As DataSet
        Dim dsData As DataSet
        Try
            dsData = New DataSet

            ' The table name "User" matches the name IsAlreadyUser reads from the data layer's
            ' results.
            Dim dt As DataTable = dsData.Tables.Add("User") ' Add the first table.

            Dim dc As DataColumn
            ' The id column is Int32, matching the Integer ids the lookup and delete methods take.
            dc = New DataColumn("id", System.Type.GetType("System.Int32"))
            ' A row left null in a column with AllowDBNull False is rejected when it is added to
            ' the table, so id, login_name and permission_id must be set first.
            dc.AllowDBNull = False
            dt.Columns.Add(dc)

            dc = New DataColumn("login_name", System.Type.GetType("System.String"))
            dc.AllowDBNull = False
            ' Assigning a string longer than MaxLength to this column throws.
            dc.MaxLength = 50
            dt.Columns.Add(dc)

            dc = New DataColumn("user_password", System.Type.GetType("System.String"))
            dc.MaxLength = 50
            dt.Columns.Add(dc)

            dc = New DataColumn("login_type", System.Type.GetType("System.String"))
            dc.MaxLength = 50
            dt.Columns.Add(dc)

            dc = New DataColumn("permission_id", System.Type.GetType("System.Int16"))
            dc.AllowDBNull = False
            dt.Columns.Add(dc)

            dc = New DataColumn("mobile_no", System.Type.GetType("System.String"))
            dc.AllowDBNull = True
            dc.MaxLength = 100
            dt.Columns.Add(dc)

            dc = New DataColumn("user_emailid", System.Type.GetType("System.String"))
            dc.AllowDBNull = True
            dc.MaxLength = 150
            dt.Columns.Add(dc)

            dc = New DataColumn("emp_id", System.Type.GetType("System.Int16"))
            dc.AllowDBNull = True
            dt.Columns.Add(dc)


            dc = New DataColumn("is_active", System.Type.GetType("System.Int16"))
            dc.AllowDBNull = True
            dt.Columns.Add(dc)

            ' No MaxLength is set, so tag_type has no length limit in this dataset.
            dc = New DataColumn("tag_type", System.Type.GetType("System.String"))
            dc.AllowDBNull = True
            dt.Columns.Add(dc)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        ' The table has columns but no rows; the caller adds the row for the new user.
        Return dsData
    End Function

    ''' <summary>
    ''' This method adds a new <b>User</b> to the <b>User</b> table.
    ''' </summary>
    ''' <param name="User">Passes user dataset containing information about a new user.</param>
    ''' <returns><b>True</b> after successful addition. <b>False</b> otherwise.</returns>
    Public Function AddUser(ByVal User As DataSet, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            Return objDALUser.AddUser(User, strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' This method updates an existing user.
    ''' </summary>
    ''' <param name="User">An User Dataset containing information about the new user.</param>
    ''' <returns><b>True</b> after successful updation. <b>False</b> otherwise.</returns>
    Public Function UpdateUser(ByVal User As DataSet, Optional ByVal strDbtype As String = "SQL") As Boolean
        Try
            Return objDALUser.UpdateUser(User, strDbtype)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' This method deletes an existing <b>User</b> with the given UserId (i.e Primary Key).
    ''' </summary>
    ''' <param name="UserId">User Id of the User.</param>
    ''' <returns><b>True</b> if the successfully deleted. <b>False</b> otherwise</returns>
    Public Function DeleteUser(ByVal UserId As Integer, Optional ByVal strDbtype As String = "SQL", Optional ByVal strTag As String = "") As Boolean
        Try
            ' User id 1 is never deleted: the call returns False without reaching the data layer,
            ' so callers cannot tell this refusal from a failed delete.
            If (UserId = 1) Then
                Return False
            Else
                Return objDALUser.DeleteUser(UserId, strDbtype, strTag)
            End If

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

    Public Function Execute_SP_User(ByVal strTag As String, Optional ByVal strDbType As String = "SQL", Optional ByVal intRoleID As Integer = 0, Optional ByVal intUserID As Integer = 0, Optional ByVal strModuleType As String = "") As DataSet
        Try
            Return objDALUser.Execute_SP_User(strTag, strDbType, intRoleID, intUserID, strModuleType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function DML_Function(ByVal strTag As String, Optional ByVal intUserID As Integer = 0, Optional ByVal strUserName As String = "", Optional ByVal strDbType As String = "SQL", Optional ByRef strTableName As String = "") As Boolean
        Try
            ' strTableName is ByRef here, so callers should read it back after the call.
            Return objDALUser.DML_Function(strTag, intUserID, strUserName, strDbType, strTableName)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function CanPasswordMatch(ByVal strTag As String, ByVal UserId As Integer, ByVal UserPassword As String, Optional ByVal strDbType As String = "SQL") As Integer
        Try
            Return objDALUser.CanPasswordMatch(strTag, UserId, UserPassword, strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

End Class
