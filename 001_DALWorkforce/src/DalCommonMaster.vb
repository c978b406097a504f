' Sets up database access for a master-data form by passing the connection string and database
' type to DALBase and storing the form tag and user id.
Partial Public Class DalCommonMaster
    Inherits DALBase
    Private strMasterTag As String
    Private intCurrent_User As Integer
    Public Sub New(ConString As String, strFrmTag As String, Optional strDbType As String = "SQL", Optional intUserId As Integer = 1)
        MyBase.New(ConString, strDbType)
        strMasterTag = strFrmTag
        ' Each new instance overwrites this value on DalModuleFunction, so it holds the most
        ' recently constructed instance's connection string.
        DalModuleFunction.strConstring = ConString
        intCurrent_User = intUserId
    End Sub

    Public Overloads Sub Dispose()
        MyBase.Dispose()
    End Sub
End Class
