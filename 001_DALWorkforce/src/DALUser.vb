Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client
Imports System.Data.OleDb
Public Class DALUser : Inherits DALBase
    Private blnSql As Boolean
    Private blnOracle As Boolean
#Region "Init Functions"

    ''' <summary>
    ''' Passes the connection string and database kind straight to DALBase. The kind defaults to
    ''' "SQL", and every method below also takes its own strDbtype, which picks the SQL dialect and
    ''' parameter types for that call alone.
    ''' </summary>
    Public Sub New(ByVal ConString As String, Optional ByVal strDbtype As String = "SQL")
        MyBase.New(ConString, strDbtype)
    End Sub

    '----------------------------------------------------
    ' Purpose    :  Closes the connection
    ' Parameters :  none
    '
    Public Overloads Sub Dispose()
        ' Hides the base Dispose through Overloads and forwards to it, so all connection teardown
        ' happens in DALBase; this class holds no disposable state of its own.
        MyBase.Dispose()
    End Sub

#End Region
    '----------------------------------------------------
    ' Purpose      :  Add user to login info table
    ' Parameters    : user type :- dataset , userName
    Public Function AddUser(ByVal User As DataSet, Optional ByVal strDbtype As String = "SQL") As Boolean

        Try
            ' The dialect test ignores case because of ToUpper, so "sql" or "Access" match too.
            ' SQL Server and Access share one INSERT text, and any other value, "ORACLE" included,
            ' goes to the Else branch and calls sp_Add_Login_info instead. A Nothing strDbtype
            ' makes ToUpper throw, and the Catch rewraps that.
            If strDbtype.ToUpper = "SQL" Or strDbtype.ToUpper = "ACCESS" Then


                ' The id is written explicitly rather than generated by the database, so the
                ' dataset row must already carry one. GetMaxUserId returns one value that fits,
                ' max(id)+1.
                SQL = "INSERT INTO Login_info (id,login_name,user_password,login_type,permission_id,mobile_no," &
               "user_emailid,emp_id,is_active,tag_type) " &
                      "values (@id,@login_name,@user_password,@login_type,@permission_id,@mobile_no," &
               "@user_emailid,@emp_id,@is_active,@tag_type)"

                ' In every branch the command text is assigned to SQL first, then
                ' InitializeCommand is called, then parameters are added; the same order holds in
                ' all methods of this class.
                InitializeCommand(strDbtype)
                If strDbtype.ToUpper = "SQL" Then
                    ' Every value comes from row 0 of the table named "User". The dataset must
                    ' hold that table with at least one row and all ten columns, or the lookup
                    ' throws; any further rows are ignored. Values are neither trimmed nor checked
                    ' here, so DBNull or long strings reach the provider as they are.
                    AddParameter("@Id", SqlDbType.Int, 32, User.Tables("User").Rows(0).Item("Id"))
                    AddParameter("@login_name", SqlDbType.NVarChar, 100, User.Tables("User").Rows(0).Item("login_name"))
                    AddParameter("@user_password", SqlDbType.NVarChar, 100, User.Tables("User").Rows(0).Item("user_password"))
                    AddParameter("@login_type", SqlDbType.NVarChar, 50, User.Tables("User").Rows(0).Item("login_type"))
                    AddParameter("@permission_id", SqlDbType.Int, 32, User.Tables("User").Rows(0).Item("permission_id"))
                    AddParameter("@mobile_no", SqlDbType.NVarChar, 50, User.Tables("User").Rows(0).Item("mobile_no"))
                    AddParameter("@user_emailid", SqlDbType.NVarChar, 50, User.Tables("User").Rows(0).Item("user_emailid"))
                    AddParameter("@emp_id", SqlDbType.NVarChar, 50, User.Tables("User").Rows(0).Item("emp_id"))
                    AddParameter("@is_active", SqlDbType.Int, 32, User.Tables("User").Rows(0).Item("is_active"))
                    AddParameter("@tag_type", SqlDbType.NVarChar, 50, User.Tables("User").Rows(0).Item("tag_type"))
                ElseIf strDbtype.ToUpper = "ACCESS" Then
                    ' OleDb binds parameters by position, not by name, so these are added in
                    ' exactly the order of the column list in the INSERT text; reordering either
                    ' side would shift values into the wrong columns.
                    AddParameter("@Id", OleDbType.Numeric, 32, User.Tables("User").Rows(0).Item("Id"))
                    AddParameter("@login_name", OleDbType.Char, 100, User.Tables("User").Rows(0).Item("login_name"))
                    AddParameter("@user_password", OleDbType.Char, 100, User.Tables("User").Rows(0).Item("user_password"))
                    AddParameter("@login_type", OleDbType.Char, 50, User.Tables("User").Rows(0).Item("login_type"))
                    AddParameter("@permission_id", OleDbType.Numeric, 32, User.Tables("User").Rows(0).Item("permission_id"))
                    AddParameter("@mobile_no", OleDbType.Char, 50, User.Tables("User").Rows(0).Item("mobile_no"))
                    AddParameter("@user_emailid", OleDbType.Char, 50, User.Tables("User").Rows(0).Item("user_emailid"))
                    AddParameter("@emp_id", OleDbType.Char, 50, User.Tables("User").Rows(0).Item("emp_id"))
                    AddParameter("@is_active", OleDbType.Integer, 32, User.Tables("User").Rows(0).Item("is_active"))
                    AddParameter("@tag_type", OleDbType.Char, 50, User.Tables("User").Rows(0).Item("tag_type"))

                End If
            Else
                SQL = "sp_Add_Login_info"
                InitializeCommand(strDbtype)
                ' The Oracle procedure receives the same ten values, all input only, with ":"
                ' prefixes. ODP.NET binds by position unless BindByName is set, so this order
                ' should stay in step with the procedure's own parameter list.
                AddParameter(":Id", OracleDbType.Int32, 32, User.Tables("User").Rows(0).Item("Id"), ParameterDirection.Input)
                AddParameter(":login_name", OracleDbType.NVarchar2, 100, User.Tables("User").Rows(0).Item("login_name"), ParameterDirection.Input)
                AddParameter(":user_password", OracleDbType.NVarchar2, 100, User.Tables("User").Rows(0).Item("user_password"), ParameterDirection.Input)
                AddParameter(":login_type", OracleDbType.NVarchar2, 50, User.Tables("User").Rows(0).Item("login_type"), ParameterDirection.Input)
                AddParameter(":permission_id", OracleDbType.Int32, 32, User.Tables("User").Rows(0).Item("permission_id"), ParameterDirection.Input)
                AddParameter(":mobile_no", OracleDbType.NVarchar2, 50, User.Tables("User").Rows(0).Item("mobile_no"), ParameterDirection.Input)
                AddParameter(":user_emailid", OracleDbType.NVarchar2, 50, User.Tables("User").Rows(0).Item("user_emailid"), ParameterDirection.Input)
                AddParameter(":emp_id", OracleDbType.NVarchar2, 50, User.Tables("User").Rows(0).Item("emp_id"), ParameterDirection.Input)
                AddParameter(":is_active", OracleDbType.Int32, 32, User.Tables("User").Rows(0).Item("is_active"), ParameterDirection.Input)
                AddParameter(":tag_type", OracleDbType.NVarchar2, 50, User.Tables("User").Rows(0).Item("tag_type"), ParameterDirection.Input)
            End If
            ' All three branches end in this one call; a nonzero result of ExecuteStoredProcedure
            ' is reported as True and zero as False.
            Return ExecuteStoredProcedure(strDbtype) <> 0
        Catch ex As Exception
            ' The new exception keeps only the caught message and the caught exception's own
            ' InnerException, so callers see a plain Exception rather than the provider's
            ' exception type; every method here rethrows the same way.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
	''' <summary>
	''' Returns the next free id as one more than the current largest id in Login_info.
	''' </summary>
	Public Function GetMaxUserId(Optional ByVal strDbType As String = "SQL") As Integer
        Try

            Dim ds As New DataSet

            ' One SELECT text serves all three dialects, since max() and a plain column alias are
            ' common to them.
            SQL = "Select max(id) as MaxID from Login_info "
            FillDataSet(ds, "Ds_Max", strDbType)

            ' Val parses the MaxID text and the sum is narrowed to Integer. Example: a largest id
            ' of 41 gives "41", so 42 is returned; on an empty table max() yields NULL, its DBNull
            ' text is empty, Val returns 0, and the result is 1.
            Return Val(ds.Tables("Ds_Max").Rows(0).Item("MaxID").ToString) + 1

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    '----------------------------------------------------
    ' Purpose      :  Change user in the login info table
    ' Parameters    : user type :- dataset , userid
    Public Function UpdateUser(ByVal User As DataSet, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            ' Here Access gets its own statement with positional "?" markers, while SQL Server
            ' uses named "@" markers and every other kind runs sp_Update_Login_info.
            If strDbType.ToUpper = "SQL" Then
                ' id appears only in the WHERE clause, so it selects which record is rewritten and
                ' is never itself changed; all nine other columns are overwritten from the dataset
                ' row, including ones the caller left unchanged.
                SQL = "update Login_info set login_name=@login_name,user_password=@user_password,login_type=@login_type," & _
                      "permission_id=@permission_id,mobile_no=@mobile_no,user_emailid=@user_emailid," & _
                      "emp_id=@emp_id,is_active=@is_active,tag_type=@tag_type  where id=@id "

                InitializeCommand(strDbType)
                AddParameter("@id", SqlDbType.Int, 32, User.Tables("User").Rows(0).Item("id"))
                AddParameter("@login_name", SqlDbType.NVarChar, 100, User.Tables("User").Rows(0).Item("login_name"))
                AddParameter("@user_password", SqlDbType.NVarChar, 100, User.Tables("User").Rows(0).Item("user_password"))
                AddParameter("@login_type", SqlDbType.NVarChar, 50, User.Tables("User").Rows(0).Item("login_type"))
                AddParameter("@permission_id", SqlDbType.Int, 32, User.Tables("User").Rows(0).Item("permission_id"))
                AddParameter("@mobile_no", SqlDbType.NVarChar, 50, User.Tables("User").Rows(0).Item("mobile_no"))
                AddParameter("@user_emailid", SqlDbType.NVarChar, 50, User.Tables("User").Rows(0).Item("user_emailid"))
                AddParameter("@emp_id", SqlDbType.NVarChar, 50, User.Tables("User").Rows(0).Item("emp_id"))
                AddParameter("@is_active", SqlDbType.Int, 32, User.Tables("User").Rows(0).Item("is_active"))
                AddParameter("@tag_type", SqlDbType.NVarChar, 50, User.Tables("User").Rows(0).Item("tag_type"))

            ElseIf strDbType.ToUpper = "ACCESS" Then
                SQL = "update Login_info set login_name=?,user_password=?,login_type=?," & _
                     "permission_id=?,mobile_no=?,user_emailid=?," & _
                     "emp_id=?,is_active=?,tag_type=?  where id=? "

                InitializeCommand(strDbType)
                ' With "?" markers the names given here are only labels and values bind in the
                ' order added, so id has to stay last to fill the WHERE placeholder. Example:
                ' moving id to the front would write the id into login_name and compare id with
                ' the tag_type value.
                AddParameter("@login_name", OleDbType.Char, 50, User.Tables("User").Rows(0).Item("login_name"))
                AddParameter("@user_password", OleDbType.Char, 50, User.Tables("User").Rows(0).Item("user_password"))
                AddParameter("@login_type", OleDbType.Char, 50, User.Tables("User").Rows(0).Item("login_type"))
                AddParameter("@permission_id", OleDbType.Integer, 32, User.Tables("User").Rows(0).Item("permission_id"))
                AddParameter("@mobile_no", OleDbType.Char, 50, User.Tables("User").Rows(0).Item("mobile_no"))
                AddParameter("@user_emailid", OleDbType.Char, 50, User.Tables("User").Rows(0).Item("user_emailid"))
                AddParameter("@emp_id", OleDbType.Char, 50, User.Tables("User").Rows(0).Item("emp_id"))
                AddParameter("@is_active", OleDbType.Integer, 32, User.Tables("User").Rows(0).Item("is_active"))
                AddParameter("@tag_type", OleDbType.Char, 50, User.Tables("User").Rows(0).Item("tag_type"))
                AddParameter("@id", OleDbType.Integer, 32, User.Tables("User").Rows(0).Item("id"))
            Else
                SQL = "sp_Update_Login_info"
                InitializeCommand(strDbType)
                ' Same ten inputs as the Oracle path of AddUser, here with id first, sent to the
                ' update procedure.
                AddParameter(":id", OracleDbType.Int32, 32, User.Tables("User").Rows(0).Item("id"), ParameterDirection.Input)
                AddParameter(":login_name", OracleDbType.NVarchar2, 100, User.Tables("User").Rows(0).Item("login_name"), ParameterDirection.Input)
                AddParameter(":user_password", OracleDbType.NVarchar2, 100, User.Tables("User").Rows(0).Item("user_password"), ParameterDirection.Input)
                AddParameter(":login_type", OracleDbType.NVarchar2, 50, User.Tables("User").Rows(0).Item("login_type"), ParameterDirection.Input)
                AddParameter(":permission_id", OracleDbType.Int32, 32, User.Tables("User").Rows(0).Item("permission_id"), ParameterDirection.Input)
                AddParameter(":mobile_no", OracleDbType.NVarchar2, 50, User.Tables("User").Rows(0).Item("mobile_no"), ParameterDirection.Input)
                AddParameter(":user_emailid", OracleDbType.NVarchar2, 50, User.Tables("User").Rows(0).Item("user_emailid"), ParameterDirection.Input)
                AddParameter(":emp_id", OracleDbType.NVarchar2, 50, User.Tables("User").Rows(0).Item("emp_id"), ParameterDirection.Input)
                AddParameter(":is_active", OracleDbType.Int32, 32, User.Tables("User").Rows(0).Item("is_active"), ParameterDirection.Input)
                AddParameter(":tag_type", OracleDbType.NVarchar2, 50, User.Tables("User").Rows(0).Item("tag_type"), ParameterDirection.Input)

            End If
            ' True for a nonzero result of ExecuteStoredProcedure, False for zero.
            Return ExecuteStoredProcedure(strDbType) <> 0
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    '----------------------------------------------------
    ' Purpose    :  Get user names from login info table
    ' Parameters :  none
    '
    Public Function GetUser(Optional ByVal strDbType As String = "SQL") As DataSet
        Dim ds As New DataSet
        Try
            ' Returns only the login_name column, in a result table named "Users".
            SQL = "Select login_name from Login_info Order by User_Name"
            InitializeCommand(strDbType)
            FillDataSet(ds, "Users", "SQL")
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Builds one row per login with its profile fields and photo, in a result table named
    ''' "Users_info", using a dialect-specific SELECT.
    ''' </summary>
    Public Function GetUser_Info(Optional ByVal strDbType As String = "SQL") As DataSet
        Dim ds As New DataSet
        Try
            If strDbType.ToUpper = "SQL" Then
                ' SQL Server form: isnull fills gaps so these columns carry no DBNull, with empty
                ' text for strings, 0 for id and emp_id, 1 for is_active and 0x, an empty binary,
                ' for img_data. permission_id is left as stored. The LEFT OUTER JOIN on img_tag
                ' 'User_Photo' keeps users with no photo, while a user with several such images
                ' appears once per image.
                SQL = "select isnull(a.id,0) id, isnull(a.login_name,'') login_name,isnull(a.user_password,'') user_password , " & _
                      "isnull(a.mobile_no,'') as mobile_no ,isnull(a.user_emailid,'') as user_emailid ,isnull(a.emp_id,0) as emp_id ," & _
                      "ISNULL (a.address,'' ) as [address], ISNULL(a.remarks,'') as Remarks, cast(isnull(a.is_active,1) as int) as is_active , " & _
                      "isnull(a.tag_type,'') as tag_type ,isnull(a.login_type,'') as login_type ,a.permission_id," & _
                      "isnull(b.img_data,0x) as  img_data    from login_info a left outer join " & _
                      "tbl_image b on a.id =b.emp_id and b.img_tag = 'User_Photo'"

            ElseIf strDbType.ToUpper = "ACCESS" Then
                ' Access has no two-argument isnull, so each column uses iif(isnull(x), default,
                ' x), with the same defaults as the SQL Server text except tag_type, which falls
                ' back to 'A'; address and remarks are returned as stored. trim strips padding
                ' from the text columns.
                SQL = "select a.id as Id, trim(a.login_name) as login_name, " & _
               "trim(a.user_password) as user_password ,trim(iif(isnull(a.mobile_no),'',a.mobile_no)) as mobile_no," & _
               "trim(iif(isnull(a.user_emailid),'',a.user_emailid))  as user_emailid," & _
               "iif(isnull(a.emp_id),0,a.emp_id) as emp_id,a.address,a.remarks," & _
               "iif(isnull(a.is_active),1,a.is_active) as is_active,iif(isnull(a.tag_type),'A',a.tag_type)" & _
               " as tag_type,trim(a.login_type) as login_type ,a.permission_id,iif(isnull(b.img_data),0x,img_data)" & _
               " as img_data  from Login_info a left  join tbl_image b on (a.id =b.emp_id and b.img_tag = 'User_Photo')"


            Else
                ' Oracle form: nvl with a single space as the string default, because Oracle
                ' stores an empty string as NULL. img_data has no default. Rows are ordered by
                ' initcap(login_name), which capitalises the first letter of each word and lowers
                ' the rest, so "adam" and "ADAM" sort together.
                SQL = "select nvl(a.id,0) id, nvl(a.login_name,' ') login_name," & _
                      "nvl(a.user_password,' ') user_password, nvl(a.mobile_no,' ') as mobile_no," & _
                      "nvl(a.user_emailid,' ') as user_emailid,nvl(a.emp_id,0) as emp_id," & _
                      "nvl(a.address,' ') as address,nvl(a.remarks,' ') as Remarks, cast(nvl(a.is_active,1) as int) as is_active,nvl(a.tag_type,' ') as tag_type," & _
                      "nvl(a.login_type,' ') as login_type,a.permission_id,b.img_data from login_info a left outer join tbl_image b on a.id =b.emp_id and b.img_tag = 'User_Photo' " & _
                      "order by initcap(login_name)"
            End If
            ' Comes after the branch, once SQL holds the chosen SELECT, so one InitializeCommand
            ' and one FillDataSet serve all three dialects.
            InitializeCommand(strDbType)
            FillDataSet(ds, "Users_info", strDbType)
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    '----------------------------------------------------
    ' Purpose    :  Find user in login info table
    ' Parameters :  user name
    '
    Public Function GetUserByUserName(ByVal UserName As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Dim ds As New DataSet
        Try
            If strDbType.ToUpper = "SQL" Then
                ' The name is passed as a parameter and compared for equality; the result column
                ' is renamed "User Name" with SQL Server bracket quoting.
                SQL = "Select User_Name as [User Name] from Login_info where User_Name=@UserName " & _
                  "Order by User_Name"
                InitializeCommand(strDbType)
                AddParameter("@UserName", SqlDbType.NVarChar, 100, UserName)
            Else
                ' Any kind other than SQL, Access included, takes this form with a double-quoted
                ' alias and an Oracle ":" parameter.
                SQL = "Select User_Name as ""User Name"" " & _
                    " from Login_info where User_Name=:UserName " & _
                "Order by User_Name"
                InitializeCommand(strDbType)
                AddParameter(":User_Name", OracleDbType.NVarchar2, 100, UserName, ParameterDirection.Input)
            End If
            FillDataSet(ds, "User", "SQL")
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Checks whether a login with this exact name and password exists; on a match it writes that
    ''' row's id into the ByRef intGlobalUserID and returns True.
    ''' </summary>
    Public Function CanLogIn(ByVal UserName As String, ByVal UserPassword As String, ByRef intGlobalUserID As Integer, Optional ByVal strDbtype As String = "SQL") As Boolean
        Dim ds As New DataSet
        Try
            If strDbtype.ToUpper = "SQL" Then
                ' Both values travel as parameters and are compared by the database for equality
                ' with the stored text, so whether case matters depends on the column's collation.
                SQL = "Select * from Login_info where login_Name=@User_Name And User_Password=@User_Password;"
                InitializeCommand(strDbtype)
                AddParameter("@User_Name", SqlDbType.NVarChar, 100, UserName)
                AddParameter("@User_Password", SqlDbType.NVarChar, 100, UserPassword)
            ElseIf strDbtype.ToUpper = "ACCESS" Then
                ' Access shares the "@" text; as OleDb binds by position, the name parameter has
                ' to be added before the password parameter.
                SQL = "Select * from Login_info where login_Name=@User_Name And User_Password=@User_Password;"
                InitializeCommand(strDbtype)

                AddParameter("@User_Name", OleDbType.Char, 100, UserName)
                AddParameter("@User_Password", OleDbType.Char, 100, UserPassword)
            Else
                SQL = "Select  *  from Login_info where login_Name=:User_Name And User_Password=:User_Password"
                InitializeCommand(strDbtype)
                AddParameter(":User_Name", OracleDbType.NVarchar2, 100, UserName, ParameterDirection.Input)
                AddParameter(":User_Password", OracleDbType.NVarchar2, 100, UserPassword, ParameterDirection.Input)
            End If

            FillDataSet(ds, "User", strDbtype)
            ' Any matching row counts. When several rows share name and password, the id of the
            ' first row returned is used. With no match the function returns False and
            ' intGlobalUserID keeps whatever value the caller passed in.
            If ds.Tables("User").Rows.Count > 0 Then
                CanLogIn = True
                ' Item returns an Object that is converted to Integer on assignment, so a DBNull
                ' id would throw here and be rewrapped by the Catch.
                intGlobalUserID = ds.Tables("User").Rows(0).Item("id")
            Else
                CanLogIn = False
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns every row whose login_name equals UserName but whose id differs from USER_Id.
    ''' Example: renaming user 5 to a name held by user 9 returns user 9's row, while an empty table
    ''' means no other user holds the name. Passing 0 for a user not yet saved compares against
    ''' every row whose id is not 0.
    ''' </summary>
    Public Function GetUserByName(ByVal UserName As String, ByVal USER_Id As Int32, Optional ByVal strDbtype As String = "SQL") As DataSet
        Dim ds As New DataSet
        Try
            If strDbtype.ToUpper = "SQL" Then
                SQL = "Select * from Login_info where login_name =@UserName and id<>@USER_Id"
                InitializeCommand(strDbtype)
                AddParameter("@UserName", SqlDbType.NVarChar, 100, UserName)
                AddParameter("@USER_Id", SqlDbType.Int, 32, USER_Id)
            ElseIf strDbtype.ToUpper = "ACCESS" Then
                SQL = "Select * from Login_info where login_name =@UserName and id<>@USER_Id"
                InitializeCommand(strDbtype)
                AddParameter("@UserName", OleDbType.Char, 100, UserName)
                AddParameter("@USER_Id", OleDbType.Integer, 32, USER_Id)
            Else
                SQL = "Select * from Login_info where login_name =:UserName and id<>:USER_Id"
                InitializeCommand(strDbtype)
                AddParameter(":UserName", OracleDbType.NVarchar2, 100, UserName, ParameterDirection.Input)
                AddParameter(":USER_Id", OracleDbType.Int32, 32, USER_Id, ParameterDirection.Input)
            End If

            FillDataSet(ds, "User", strDbtype)
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    '----------------------------------------------------
    ' Purpose    :  Get user in login info table
    ' Parameters :  user id
    '
    Public Function GetUserById(ByVal User_Id As Integer, Optional ByVal strDbtype As String = "SQL") As DataSet
        Dim ds As New DataSet
        Try
            ' Only SQL Server gets isnull; every other kind, Access included, takes the nvl form
            ' with a ":" parameter. Either way the result has at most the five columns id,
            ' login_name, user_password, login_type and permission_id.
            If strDbtype.ToUpper = "SQL" Then
                SQL = "select isnull(id,0) as Id, isnull(login_name,'') as login_name," & _
                      "isnull(user_password,'') as user_password,isnull(login_type,'') as login_type," & _
                     "isnull(permission_id,0) as permission_id from Login_info where id=@User_Id"
                InitializeCommand(strDbtype)
                AddParameter("@User_Id", SqlDbType.Int, 32, User_Id)
            Else
                SQL = "select nvl(id,0) as Id, nvl(login_name,'') as login_name," & _
                     "nvl(user_password,'') as user_password,nvl(login_type,'') as login_type," & _
                     "nvl(permission_id,0) as permission_id from Login_info where id=:User_Id"
                InitializeCommand(strDbtype)
                AddParameter(":User_Id", OracleDbType.Int32, 32, User_Id, ParameterDirection.Input)
            End If
            FillDataSet(ds, "User", "SQL")
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Deletes a login row, or with tag "REMOVE" only its role links; it returns True when
    ''' ExecuteStoredProcedure reports a nonzero result.
    ''' </summary>
    Public Function DeleteUser(ByVal UserId As Integer, Optional ByVal strDbtype As String = "SQL", Optional ByVal strTag As String = "") As Boolean
        Try
            ' Id 1 is never deleted: the function leaves before any database call and returns the
            ' default False.
            If UserId = 1 Then Exit Function
            If strDbtype.ToUpper = "SQL" Then
                ' With tag "REMOVE", in any case, only the user's rows in role_user_relation are
                ' deleted and the Login_info row stays; any other tag, including the default empty
                ' string, deletes the login row itself.
                If strTag.ToUpper = "REMOVE" Then
                    SQL = "delete from role_user_relation where userid=@UserId"
                    InitializeCommand(strDbtype)
                    AddParameter("@UserId", SqlDbType.Int, 32, UserId)
                Else
                    SQL = "Delete  from Login_info where id=@UserId"
                    InitializeCommand(strDbtype)
                    AddParameter("@UserId", SqlDbType.Int, 32, UserId)
                End If
            ElseIf strDbtype.ToUpper = "ACCESS" Then
                If strTag.ToUpper = "REMOVE" Then
                    SQL = "delete from role_user_relation where userid=@UserId"
                    InitializeCommand(strDbtype)
                    AddParameter("@UserId", OleDbType.Integer, 32, UserId)
                Else
                    SQL = "Delete  from Login_info where id=@UserId"
                    InitializeCommand(strDbtype)
                    AddParameter("@UserId", OleDbType.Integer, 32, UserId)
                End If
            Else
                If strTag.ToUpper = "REMOVE" Then
                    SQL = "delete from role_user_relation where userid=:UserId"
                    InitializeCommand(strDbtype)
                    AddParameter(":UserId", OracleDbType.Int32, 32, UserId, ParameterDirection.Input)
                Else
                    ' Oracle deletes the login through sp_Delete_Login_info with the id as ":id",
                    ' while its REMOVE path uses a plain DELETE like the other dialects.
                    SQL = "sp_Delete_Login_info"
                    InitializeCommand(strDbtype)
                    AddParameter(":id", OracleDbType.Int32, 32, UserId, ParameterDirection.Input)
                End If

            End If

            ' Nonzero from ExecuteStoredProcedure becomes True, zero becomes False.
            Return ExecuteStoredProcedure(strDbtype) <> 0

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Dispatches on strTag to one of several role, rights and menu queries. Most paths prepare a
    ''' command and fall through to the shared FillDataSet at the end; some Access and Oracle paths
    ''' return early, either with a helper's dataset or with an empty one after running statements.
    ''' </summary>
    Public Function Execute_SP_User(ByVal strTag As String, Optional ByVal strDbType As String = "SQL", Optional ByVal intRoleID As Integer = 0, Optional ByVal intUserID As Integer = 0, Optional ByVal strModuleType As String = "") As DataSet
        Dim ds As New DataSet
        Try
            ' In the SQL Server branch every tag becomes an "exec" of a stored procedure, or one
            ' inline statement, and InitializeCommand is given "SQL" literally instead of
            ' strDbType.
            If strDbType.ToUpper = "SQL" Then

                ' ROLE and USER both call sp_GetRoles and pass the tag along for it to tell them
                ' apart; CHECK and INSERT share sp_insert_or_check the same way.
                If strTag.ToUpper = "ROLE" Or strTag.ToUpper = "USER" Then
                    SQL = "exec sp_GetRoles @strTag"
                    InitializeCommand("SQL")
                    AddParameter("@strTag", SqlDbType.VarChar, 50, strTag)

                ElseIf strTag.ToUpper = "CHECK" Or strTag.ToUpper = "INSERT" Then
                    SQL = "exec sp_insert_or_check @intRoleID,@intUserID,@strTag"
                    InitializeCommand("SQL")
                    AddParameter("@intRoleID", SqlDbType.Int, 32, intRoleID)
                    AddParameter("@intUserID", SqlDbType.Int, 32, intUserID)
                    AddParameter("@strTag", SqlDbType.VarChar, 50, strTag)

                ElseIf strTag.ToUpper = "GETRIGHT" Then
                    SQL = "exec sp_GetUserAccessByID @intUserID"
                    InitializeCommand("SQL")
                    AddParameter("@intUserID", SqlDbType.Int, 32, intUserID)

                ElseIf strTag.ToUpper = "GETMODULEMASTER" Or strTag.ToUpper = "GETFORMINMODULE" Or strTag.ToUpper = "FILLGLOBALFORMMASTER" Or strTag.ToUpper = "FILLGLOBALFORMCONTROLMASTER" Or strTag.ToUpper = "GETFORMRIGHTS" Then
                    SQL = "exec sp_GetUserAccessControl @strTag,@strModuleType"
                    InitializeCommand("SQL")
                    AddParameter("@strTag", SqlDbType.VarChar, 50, strTag)
                    AddParameter("@strModuleType", SqlDbType.VarChar, 50, strModuleType)

                ElseIf strTag = "RIGHTFORMID" Then
                    ' RIGHTFORMID is compared without ToUpper in all three branches, so only the
                    ' exact upper-case tag selects it; "rightformid" matches none of the tests.
                    SQL = "exec sp_GetControlByFormID @intRoleID,@intUserID"
                    InitializeCommand("SQL")
                    AddParameter("@intRoleID", SqlDbType.Int, 32, intRoleID)
                    AddParameter("@intUserID", SqlDbType.Int, 32, intUserID)
                ElseIf strTag.ToUpper = "MENUBYUSER" Then
                    SQL = "exec sp_GetMenuByUserID @intUserID"
                    InitializeCommand("SQL")
                    AddParameter("@intUserID", SqlDbType.Int, 32, intUserID)
                ElseIf strTag.ToUpper = "USERBYID" Then
                    SQL = "exec sp_Assign_User_Permission @intUserID"
                    InitializeCommand("SQL")
                    AddParameter("@intUserID", SqlDbType.Int, 32, intUserID)
                ElseIf strTag.ToUpper = "MODULELIST" Then
                    ' MODULELIST lists each distinct module with id above 0 from form_master,
                    ' ordered by ModuleType; the same text is used in all three dialects.
                    SQL = "select distinct module_id,ModuleType from form_master where module_id>0 order by ModuleType"
                    InitializeCommand("SQL")
                ElseIf strTag.ToUpper = "DELETE_ROLE" Then
                    ' Two DELETE statements in one command text run as one SQL Server batch
                    ' sharing @intRoleID: the ROLE row in emp_common_master and the
                    ' user_access_master rows whose userid equals that role id. Example: role 4
                    ' removes emp_common_master id 4 tagged ROLE and every user_access_master row
                    ' with userid 4.
                    SQL = "delete from emp_common_master where tag_type='ROLE' and id=@intRoleID " & _
                        " delete from user_access_master where userid=@intRoleID"
                    InitializeCommand("SQL")
                    AddParameter("@intRoleID", SqlDbType.Int, 32, intRoleID)

                ElseIf strTag.ToUpper = "ASSIGN_PERMISSION" Then
                    SQL = "exec MySp_UserAccessPermission @intUserID"
                    InitializeCommand("SQL")
                    AddParameter("@intUserID", SqlDbType.Int, 32, intUserID)

                End If

            ElseIf strDbType.ToUpper = "ACCESS" Then
                ' Access has no stored procedures here, so ROLE and USER are written as inline
                ' SELECTs and several other tags are handed to helper functions that take the
                ' connection string.
                If strTag.ToUpper = "ROLE" Or strTag.ToUpper = "USER" Then

                    If strTag.ToUpper = "ROLE" Then
                        ' Every role row gets a constant 0 chk column, and iif/isnull/trim replace
                        ' missing id, name, disp_name and remarks with 0 or empty text.
                        SQL = "Select 0 as chk,  iif(isnull(a.id),0,a.id) as  id, iif(isnull(a.name),'',trim(a.name)) as name," & _
                             " iif(isnull(a.disp_name),'',trim(a.disp_name)) as  disp_name, iif(isnull(a.remarks),'',trim(a.remarks)) as remarks " & _
                             "from emp_common_master a where trim(a.tag_type)='ROLE' "
                    ElseIf strTag.ToUpper = "USER" Then
                        ' Both joins are left joins, so a user without a role link still appears
                        ' with an empty role_name, and a user linked to two roles appears twice.
                        ' a.id>1 leaves out id 1, the same id DeleteUser refuses to delete. Access
                        ' requires the parentheses around the first join when joins are chained.
                        SQL = "select 0 as chk, iif(isnull(a.id),0,a.id) as  id," & _
                              " iif(isnull(a.login_name),'',trim(a.login_name)) as  login_name,iif(isnull(a.user_password),'',trim(a.user_password)) as  user_password," & _
                              "iif(isnull(c.name),'',trim(c.name)) as role_name " & _
                              "from (login_info a left outer join role_user_relation b on a.id=b.userid )left  join emp_common_master c on (b.roleid=c.id and trim(c.tag_type)='ROLE') where a.id>1"

                    End If
                    InitializeCommand(strDbType)

                ElseIf strTag.ToUpper = "CHECK" Or strTag.ToUpper = "INSERT" Then
                    If strTag.ToUpper = "CHECK" Then
                        ' intUserID is an Integer, so only digits and a minus sign can enter the
                        ' text. Example: 7 gives "select * from role_user_relation where userid=7
                        ' ".
                        SQL = "select * from role_user_relation where userid=" & intUserID.ToString & " "

                        InitializeCommand(strDbType)
                    ElseIf strTag.ToUpper = "INSERT" Then
                        ' The array holds two statements, indices 0 and 1. The delete comes first,
                        ' so once both succeed the user has exactly one role link. Example: role 3
                        ' for user 7 gives "delete from role_user_relation where userid=7"
                        ' followed by "insert into role_user_relation(roleid,userid) values(3,7)
                        ' ".
                        Dim strQueries(1) As String
                        strQueries(0) = "delete from role_user_relation where userid=" & intUserID.ToString & ""
                        strQueries(1) = "insert into role_user_relation(roleid,userid) values(" & intRoleID.ToString _
                            & "," & intUserID.ToString & ") "

                        ' Both statements go to Insert_Multiple_Tran in array order; the dataset
                        ' is returned still empty, so the caller gets no rows for INSERT.
                        Insert_Multiple_Tran(strConstring, strQueries, strDbType)
                        Return ds

                    End If

                ElseIf strTag.ToUpper = "GETRIGHT" Then
                    ' Only one parameter is added, and OleDb binds by position, so it fills the
                    ' single placeholder even though its name differs from the one in the text.
                    SQL = "select * from role_user_relation where userid=@userid"
                    InitializeCommand(strDbType)
                    AddParameter("@intUserID", OleDbType.Integer, 32, intUserID)

                ElseIf strTag.ToUpper = "GETMODULEMASTER" Or strTag.ToUpper = "GETFORMINMODULE" Or strTag.ToUpper = "FILLGLOBALFORMMASTER" Or strTag.ToUpper = "FILLGLOBALFORMCONTROLMASTER" Or strTag.ToUpper = "GETFORMRIGHTS" Then
                    ' These tags are served by helper functions given strConstring rather than the
                    ' shared command; their dataset is returned at once and the final FillDataSet
                    ' is skipped.
                    ds = sp_GetUserAccessContro(strConstring, strTag, strModuleType, strDbType)
                    Return ds
                ElseIf strTag = "RIGHTFORMID" Then
                    ds = sp_GetControlByFormID(strConstring, intRoleID, intUserID, strDbType)
                    Return ds
                ElseIf strTag.ToUpper = "MENUBYUSER" Then
                    ds = sp_GetMenuByUserID(strConstring, intUserID, strDbType)
                    Return ds
                ElseIf strTag.ToUpper = "USERBYID" Then
                    ds = sp_GetPerMission(strConstring, intUserID, strDbType)
                    Return ds
                ElseIf strTag.ToUpper = "MODULELIST" Then
                    SQL = "select distinct module_id,ModuleType from form_master where module_id>0 order by ModuleType"
                    InitializeCommand(strDbType)
                ElseIf strTag.ToUpper = "DELETE_ROLE" Then
                    ' The same two deletes as the SQL Server batch, built from the integer role id
                    ' as text and run through Insert_Multiple_Tran; the empty dataset is returned.
                    Dim strQueries(1) As String
                    strQueries(0) = "delete from emp_common_master where tag_type='ROLE' and id=" & intRoleID.ToString & ""
                    strQueries(1) = "delete from user_access_master where userid=" & intRoleID.ToString & ""
                    Insert_Multiple_Tran(strConstring, strQueries, strDbType)
                    Return ds
                ElseIf strTag.ToUpper = "ASSIGN_PERMISSION" Then
                    ' ASSIGN_PERMISSION goes to the helper MySp_UserAccessPermission, whose
                    ' dataset is returned directly.
                    ds = MySp_UserAccessPermission(strConstring, intUserID, strDbType)
                    Return ds
                End If
            Else
                ' Oracle branch: each tag calls a stored procedure by name with its inputs, then
                ' adds an output RefCursor ":strCur" last; the rows come back through that cursor.
                If strTag.ToUpper = "ROLE" Or strTag.ToUpper = "USER" Then
                    SQL = "sp_GetRoles"
                    InitializeCommand(strDbType)
                    AddParameter(":strTag", OracleDbType.Varchar2, 50, strTag, ParameterDirection.Input)
                    AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                ElseIf strTag.ToUpper = "CHECK" Or strTag.ToUpper = "INSERT" Then
                    SQL = "sp_insert_or_check"
                    InitializeCommand(strDbType)
                    AddParameter(":intRoleID", OracleDbType.Int32, 32, intRoleID, ParameterDirection.Input)
                    AddParameter(":intUserID", OracleDbType.Int32, 32, intUserID, ParameterDirection.Input)
                    AddParameter(":strTag", OracleDbType.Varchar2, 50, strTag, ParameterDirection.Input)
                    AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)

                ElseIf strTag.ToUpper = "GETRIGHT" Then
                    SQL = "sp_GetUserAccessByID"
                    InitializeCommand(strDbType)
                    AddParameter(":intUserID", OracleDbType.Int32, 32, intUserID, ParameterDirection.Input)
                    AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                ElseIf strTag.ToUpper = "GETMODULEMASTER" Or strTag.ToUpper = "GETFORMINMODULE" Or strTag.ToUpper = "FILLGLOBALFORMMASTER" Or strTag.ToUpper = "FILLGLOBALFORMCONTROLMASTER" Or strTag.ToUpper = "GETFORMRIGHTS" Then
                    SQL = "sp_GetUserAccessControl"
                    InitializeCommand(strDbType)
                    AddParameter(":strTag", OracleDbType.Varchar2, 50, strTag, ParameterDirection.Input)
                    AddParameter(":strModuleType", OracleDbType.Varchar2, 50, strModuleType, ParameterDirection.Input)
                    AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                ElseIf strTag = "RIGHTFORMID" Then
                    SQL = "sp_GetControlByFormID"
                    InitializeCommand(strDbType)
                    AddParameter(":intRoleID", OracleDbType.Int32, 32, intRoleID, ParameterDirection.Input)
                    AddParameter(":intUserID", OracleDbType.Int32, 32, intUserID, ParameterDirection.Input)
                    AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                ElseIf strTag.ToUpper = "MENUBYUSER" Then
                    SQL = "sp_GetMenuByUserID"
                    InitializeCommand(strDbType)
                    AddParameter(":intUserID", OracleDbType.Int32, 32, intUserID, ParameterDirection.Input)
                    AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                ElseIf strTag.ToUpper = "USERBYID" Then
                    SQL = "sp_Assign_User_Permission"
                    InitializeCommand(strDbType)
                    AddParameter(":intUserID", OracleDbType.Int32, 32, intUserID, ParameterDirection.Input)
                    AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                ElseIf strTag.ToUpper = "MODULELIST" Then
                    SQL = "select distinct module_id,ModuleType from form_master where module_id>0 order by ModuleType"
                    InitializeCommand(strDbType)
                ElseIf strTag.ToUpper = "DELETE_ROLE" Then
                    ' Oracle DELETE_ROLE runs the same two concatenated deletes as Access and
                    ' returns the empty dataset.
                    Dim strQueries(1) As String
                    strQueries(0) = "delete from emp_common_master where tag_type='ROLE' and id=" & intRoleID.ToString & ""
                    strQueries(1) = "delete from user_access_master where userid=" & intRoleID.ToString & ""
                    Insert_Multiple_Tran(strConstring, strQueries, strDbType)
                    Return ds
                End If
            End If
            ' Shared end: every path that did not return early fills the result table "User_info"
            ' from the command prepared above.
            FillDataSet(ds, "User_info", strDbType)
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Only the tag INSERTRIGHT does anything; it replaces a user's stored rights in
    ''' user_access_master. strTableName is read only by the Access path.
    ''' </summary>
    Public Function DML_Function(ByVal strTag As String, Optional ByVal intUserID As Integer = 0, Optional ByVal strUserName As String = "", Optional ByVal strDbType As String = "SQL", Optional ByRef strTableName As String = "") As Boolean
        Try

            If strDbType.ToUpper = "SQL" Then
                If strTag.ToUpper = "INSERTRIGHT" Then
                    ' SQL Server passes the user id and name to SP_Insert_user_access_master,
                    ' which does the work.
                    SQL = "exec SP_Insert_user_access_master @intUserID,@strUserName "
                    InitializeCommand(strDbType)
                    AddParameter("@intUserID", SqlDbType.Int, 32, intUserID)
                    AddParameter("@strUserName", SqlDbType.VarChar, 100, strUserName)
                End If
            ElseIf strDbType.ToUpper = "ACCESS" Then
                If strTag.ToUpper = "INSERTRIGHT" Then
                    ' Four statements run in array order through Insert_Multiple_Tran: clear the
                    ' user's rights, stage the new rows in a fresh table, copy them into
                    ' user_access_master, and drop the staging table.
                    Dim strQueries(3) As String

                    Dim strTable As String
                    ' Replace doubles every single quote so the name fits inside the quoted
                    ' literals below; for example a'b becomes a''b.
                    Dim strSafeUserName As String = Replace(strUserName, "'", "''")

                    ' The staging table's name comes from Create_RandomTableName, and this one
                    ' name is reused in the SELECT INTO, the INSERT and the DROP.
                    strTable = Create_RandomTableName(strConstring)
                    strQueries(0) = "delete from user_access_master where userid=" & intUserID.ToString & ""
                    ' The table named by strTableName must have form_id, New_, Modify_, View_,
                    ' Delete_ and Export_. Each flag becomes its own row, with controlid and sno 1
                    ' to 5 in that order, only where the flag is above 0 and form_id above 0; id
                    ' is always 1, and UNION drops duplicate rows. Example: form 12 with New_=1
                    ' and View_=1 gives (userid, name, 1, 12, 1, 1, 1) and (userid, name, 1, 12,
                    ' 3, 1, 3).
                    strQueries(1) = "select R.* into " & strTable & " from(select " & intUserID.ToString & " as userid,'" & strSafeUserName & "' as username,1 as [id],form_id as formid,1 as controlid," & _
                        " New_ as value_data ,1 as sno from " & strTableName & "  where form_id>0 and New_ >0 " & _
                        "union select " & intUserID.ToString & " as userid,'" & strSafeUserName & "' as username,1 as [id],form_id as formid,2 as controlid," & _
                        " Modify_ as value_data ,2 as sno from " & strTableName & "  where form_id>0 and Modify_  >0   union " & _
                        "select " & intUserID.ToString & " as userid,'" & strSafeUserName & "' as username,1 as [id],form_id as formid,3 as controlid," & _
                        " View_ as value_data ,3 as sno from " & strTableName & "  where form_id>0 and View_  >0  union " & _
                        "select " & intUserID.ToString & " as userid,'" & strSafeUserName & "' as username,1 as [id],form_id as formid,4 as controlid," & _
                        " Delete_ as value_data ,4 as sno from " & strTableName & "  where form_id>0 and Delete_  >0     union " & _
                         "select " & intUserID.ToString & " as userid,'" & strSafeUserName & "' as username,1 as [id],form_id as formid,5 as controlid," & _
                        " Export_ as value_data ,5 as sno from " & strTableName & "  where form_id>0 and Export_  >0 " & _
                        "order by formid) as R "
                    ' select * depends on the staging table's columns being in the order of this
                    ' insert list, which the first union member fixes as userid, username, id,
                    ' formid, controlid, value_data, sno.
                    strQueries(2) = "insert into  user_access_master(userid,username,id,formid,controlid,value_data,sno) " & _
            " select * from " & strTable & " "
                    ' Dropping the staging table last leaves only the rights rows behind.
                    strQueries(3) = "drop table " & strTable & " "

                    ' Access returns the result of Insert_Multiple_Tran directly and never reaches
                    ' ExecuteStoredProcedure.
                    Return Insert_Multiple_Tran(strConstring, strQueries, strDbType)
                End If
            Else

                If strTag.ToUpper = "INSERTRIGHT" Then
                    SQL = "SP_Insert_user_access_master"
                    InitializeCommand(strDbType)
                    AddParameter(":intUserID", OracleDbType.Int32, 32, intUserID, ParameterDirection.Input)
                    AddParameter(":strUserName", OracleDbType.Varchar2, 100, strUserName, ParameterDirection.Input)
                    ' The Oracle procedure gets the same two inputs plus an output RefCursor
                    ' ":strCur".
                    AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                End If
            End If
            ' SQL Server and Oracle finish here: a nonzero result becomes True, zero becomes
            ' False.
            Return ExecuteStoredProcedure(strDbType) <> 0
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Checks a password against a stored row: tag EMAILCONFIQ, in any case, tests
    ''' EmailSetup.password; any other tag tests Login_info.User_Password. Both match on id as well,
    ''' and the result is True when at least one row matches.
    ''' </summary>
    Public Function CanPasswordMatch(ByVal strTag As String, ByVal UserId As Integer, ByVal UserPassword As String, Optional ByVal strDbtype As String = "SQL") As Boolean
        Try
            Dim ds As New DataSet
            If strDbtype.ToUpper = "SQL" Then
                If strTag.ToUpper = "EMAILCONFIQ" Then
                    ' Because the id is part of the filter, the right password entered for the
                    ' wrong id still returns False.
                    SQL = "Select * from EmailSetup where  password=@User_Password and id=@id;"
                    InitializeCommand("SQL")

                    AddParameter("@User_Password", SqlDbType.NVarChar, 100, UserPassword)
                    AddParameter("@id", SqlDbType.Int, 32, UserId)
                    FillDataSet(ds, "User", "SQL")
                    If ds.Tables("User").Rows.Count > 0 Then
                        CanPasswordMatch = True
                    Else
                        CanPasswordMatch = False
                    End If
                    ' Exit Function returns the value already assigned to the function name just
                    ' above.
                    Exit Function
                Else
                    SQL = "Select * from Login_info where  User_Password=@User_Password and id=@id;"
                    InitializeCommand("SQL")

                    AddParameter("@User_Password", SqlDbType.NVarChar, 100, UserPassword)
                    AddParameter("@id", SqlDbType.Int, 32, UserId)
                    FillDataSet(ds, "User", "SQL")
                    If ds.Tables("User").Rows.Count > 0 Then
                        CanPasswordMatch = True
                    Else
                        CanPasswordMatch = False
                    End If
                    Exit Function
                End If
            ElseIf strDbtype.ToUpper = "ACCESS" Then
                ' For Access only EMAILCONFIQ is handled inside this If; every other tag falls
                ' through to the Login_info check below.
                If strTag.ToUpper = "EMAILCONFIQ" Then
                    SQL = "Select * from EmailSetup where  password=@User_Password and id=@id;"
                    InitializeCommand("SQL")

                    AddParameter("@User_Password", OleDbType.Char, 100, UserPassword)
                    AddParameter("@id", OleDbType.Integer, 32, UserId)
                    FillDataSet(ds, "User", strDbtype)
                    If ds.Tables("User").Rows.Count > 0 Then
                        CanPasswordMatch = True
                    Else
                        CanPasswordMatch = False
                    End If
                    Exit Function
                End If

                SQL = "Select * from Login_info where  User_Password=@User_Password and id=@id;"
                InitializeCommand(strDbtype)

                AddParameter("@User_Password", OleDbType.Char, 100, UserPassword)
                AddParameter("@id", OleDbType.Integer, 32, UserId)
                FillDataSet(ds, "User", strDbtype)
                If ds.Tables("User").Rows.Count > 0 Then
                    CanPasswordMatch = True
                Else
                    CanPasswordMatch = False
                End If
                ' Leaves with the result just assigned, so the Oracle test below is not reached.
                Exit Function
            ElseIf strDbtype.ToUpper = "ORACLE" Then
                If strTag.ToUpper = "EMAILCONFIQ" Then
                    SQL = "Select * from EmailSetup where  password=:User_Password and id=:id"
                    InitializeCommand(strDbtype)
                    AddParameter(":User_Password", OracleDbType.NVarchar2, 100, UserPassword, ParameterDirection.Input)
                    AddParameter(":id", OracleDbType.Int32, 32, UserId, ParameterDirection.Input)
                    FillDataSet(ds, "User", strDbtype)
                    If ds.Tables("User").Rows.Count > 0 Then
                        CanPasswordMatch = True
                    Else
                        CanPasswordMatch = False
                    End If
                Else
                    SQL = "Select * from Login_info where  User_Password=:User_Password and id=:id"
                    InitializeCommand(strDbtype)
                    AddParameter(":User_Password", OracleDbType.NVarchar2, 100, UserPassword, ParameterDirection.Input)
                    AddParameter(":id", OracleDbType.Int32, 32, UserId, ParameterDirection.Input)
                    FillDataSet(ds, "User", strDbtype)
                    If ds.Tables("User").Rows.Count > 0 Then
                        CanPasswordMatch = True
                    Else
                        CanPasswordMatch = False
                    End If
                End If
            End If
        Catch ex As Exception
            ' Rewraps any failure, including a missing "User" table after the fill, with the
            ' caught message and inner exception.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
End Class
