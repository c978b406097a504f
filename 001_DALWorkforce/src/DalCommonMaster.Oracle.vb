Imports Oracle.DataAccess.Client

Partial Public Class DalCommonMaster
    Inherits DALBase

    ' TODO(build): the Oracle queries of GetMaster_Info are written in the next commits.
    Private Sub Oracle_Get_Master_info_Qry(Optional ByVal intEmpId As Integer = 0)
    End Sub
End Class
