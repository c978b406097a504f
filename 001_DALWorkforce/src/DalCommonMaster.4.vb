' Creates tables through Oracle stored procedures, either from one value or as a copy of an
' existing table under a new name. Each method puts the procedure name in the shared SQL field,
' initializes an Oracle command, adds Varchar2 inputs and reports whether execution returned
' nonzero.
Imports DALWorkforce.DALBase
Imports Oracle.DataAccess.Client

Partial Public Class DalCommonMaster
    Inherits DALBase
#Region " Table Structures "

#End Region
#Region "Oracle"

    Public Function Create_StaticTableOracle(ByVal strval As String) As Boolean

        Try
            SQL = "SP_CreateStaticTable"

            InitializeCommand("Oracle")
            AddParameter("strval", OracleDbType.Varchar2, 50, strval, ParameterDirection.Input)
            ' A zero result from the execution comes back as False, not as an exception.
            Return (ExecuteStoredProcedure("Oracle") <> 0)
        Catch exp As Exception
            Throw New Exception(exp.Message, exp.InnerException)
        End Try

    End Function
    Public Function Create_TableOraFromExistingTable(ByVal strNewtableName As String, ByVal strExistingtableName As String) As Boolean

        Try
            SQL = "SP_CreateCopyTable"

            InitializeCommand("Oracle")
            AddParameter("strNewtableName", OracleDbType.Varchar2, 50, strNewtableName, ParameterDirection.Input)
            AddParameter("strExistingtableName", OracleDbType.Varchar2, 50, strExistingtableName, ParameterDirection.Input)
            Return (ExecuteStoredProcedure("Oracle") <> 0)
        Catch exp As Exception
            ' The new exception carries the original message and the original's inner exception,
            ' but not the original exception itself.
            Throw New Exception(exp.Message, exp.InnerException)
        End Try

    End Function

#End Region
End Class
