' Stand-in for Oracle.DataAccess (ODP.NET), Oracle's native client for Windows, which can't be had
' here. It holds the compile surface of the members that DALWorkforce and talleNex call. No Oracle
' server is reachable from this program: opening a connection raises OracleException.
Imports System.Data.Common

Namespace Global.Oracle.DataAccess.Client

    Public Enum OracleDbType
        Blob
        [Char]
        [Date]
        [Decimal]
        Int32
        NVarchar2
        RefCursor
        TimeStamp
        Varchar2
    End Enum

    Public Enum OracleBulkCopyOptions
        [Default] = 0
    End Enum

    Public Class OracleException
        Inherits DbException

        Public Sub New(ByVal number As Integer, ByVal message As String)
            MyBase.New(message)
            Me.Number = number
        End Sub

        Public ReadOnly Property Number As Integer
    End Class

    Public Class OracleGlobalization
        Public Property DateFormat As String
        Public Property TimeStampFormat As String

        Public Shared Function GetThreadInfo() As OracleGlobalization
            Return New OracleGlobalization()
        End Function

        Public Shared Sub SetThreadInfo(ByVal info As OracleGlobalization)
        End Sub
    End Class

    Public Class OracleConnection
        Inherits DbConnection

        Private strConnection As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            strConnection = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return strConnection
            End Get
            Set(ByVal value As String)
                strConnection = value
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return ConnectionState.Closed
            End Get
        End Property

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
        End Sub

        Public Overrides Sub Close()
        End Sub

        Public Overrides Sub Open()
            Throw New OracleException(12541, "ORA-12541: TNS:no listener (no Oracle server is reachable from this machine)")
        End Sub

        Public Function GetSessionInfo() As OracleGlobalization
            Return New OracleGlobalization()
        End Function

        Public Sub SetSessionInfo(ByVal info As OracleGlobalization)
        End Sub

        Public Shadows Function BeginTransaction() As OracleTransaction
            Return DirectCast(MyBase.BeginTransaction(), OracleTransaction)
        End Function

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            Throw New InvalidOperationException("The connection is not open.")
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OracleCommand("", Me)
        End Function
    End Class

    Public Class OracleTransaction
        Inherits DbTransaction

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return Nothing
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return IsolationLevel.ReadCommitted
            End Get
        End Property

        Public Overrides Sub Commit()
        End Sub

        Public Overrides Sub Rollback()
        End Sub
    End Class

    Public Class OracleParameter
        Inherits DbParameter

        Public Property OracleDbType As OracleDbType
        Public Overrides Property DbType As DbType
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property Value As Object

        Public Overrides Sub ResetDbType()
        End Sub
    End Class

    Public Class OracleParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly lstItems As New List(Of OracleParameter)

        Public Overloads Function Add(ByVal name As String, ByVal type As OracleDbType) As OracleParameter
            Return Add(name, type, 0, Nothing, ParameterDirection.Input)
        End Function

        Public Overloads Function Add(ByVal name As String, ByVal type As OracleDbType, ByVal direction As ParameterDirection) As OracleParameter
            Return Add(name, type, 0, Nothing, direction)
        End Function

        Public Overloads Function Add(ByVal name As String, ByVal type As OracleDbType, ByVal value As Object, ByVal direction As ParameterDirection) As OracleParameter
            Return Add(name, type, 0, value, direction)
        End Function

        Public Overloads Function Add(ByVal name As String, ByVal type As OracleDbType, ByVal size As Integer, ByVal value As Object, ByVal direction As ParameterDirection) As OracleParameter
            Dim p As New OracleParameter With {.ParameterName = name, .OracleDbType = type, .Size = size, .Value = value, .Direction = direction}
            lstItems.Add(p)
            Return p
        End Function

        Public Overrides Function Add(ByVal value As Object) As Integer
            lstItems.Add(DirectCast(value, OracleParameter))
            Return lstItems.Count - 1
        End Function

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return lstItems.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return lstItems
            End Get
        End Property

        Default Public Shadows Property Item(ByVal index As Integer) As OracleParameter
            Get
                Return lstItems(index)
            End Get
            Set(ByVal value As OracleParameter)
                lstItems(index) = value
            End Set
        End Property

        Default Public Shadows Property Item(ByVal name As String) As OracleParameter
            Get
                Return lstItems(IndexOf(name))
            End Get
            Set(ByVal value As OracleParameter)
                lstItems(IndexOf(name)) = value
            End Set
        End Property

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each v As Object In values
                Add(v)
            Next
        End Sub

        Public Overrides Sub Clear()
            lstItems.Clear()
        End Sub

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            DirectCast(lstItems, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            lstItems.Insert(index, DirectCast(value, OracleParameter))
        End Sub

        Public Overrides Sub Remove(ByVal value As Object)
            lstItems.Remove(DirectCast(value, OracleParameter))
        End Sub

        Public Overrides Sub RemoveAt(ByVal index As Integer)
            lstItems.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(ByVal parameterName As String)
            lstItems.RemoveAt(IndexOf(parameterName))
        End Sub

        Public Overrides Function Contains(ByVal value As Object) As Boolean
            Return lstItems.Contains(TryCast(value, OracleParameter))
        End Function

        Public Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return lstItems.GetEnumerator()
        End Function

        Public Overrides Function IndexOf(ByVal value As Object) As Integer
            Return lstItems.IndexOf(TryCast(value, OracleParameter))
        End Function

        Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return lstItems.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return lstItems(index)
        End Function

        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return lstItems(IndexOf(parameterName))
        End Function

        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            lstItems(index) = DirectCast(value, OracleParameter)
        End Sub

        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            lstItems(IndexOf(parameterName)) = DirectCast(value, OracleParameter)
        End Sub
    End Class

    Public Class OracleCommand
        Inherits DbCommand

        Private ReadOnly colParameters As New OracleParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal commandText As String)
            Me.CommandText = commandText
        End Sub

        Public Sub New(ByVal commandText As String, ByVal connection As OracleConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        Public Overrides Property CommandText As String
        Public Overrides Property CommandTimeout As Integer
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource
        Public Shadows Property Connection As OracleConnection
        Public Shadows Property Transaction As OracleTransaction

        Public Shadows ReadOnly Property Parameters As OracleParameterCollection
            Get
                Return colParameters
            End Get
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return Connection
            End Get
            Set(ByVal value As DbConnection)
                Connection = DirectCast(value, OracleConnection)
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return Transaction
            End Get
            Set(ByVal value As DbTransaction)
                Transaction = DirectCast(value, OracleTransaction)
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return colParameters
            End Get
        End Property

        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Public Overrides Function ExecuteNonQuery() As Integer
            Throw NotConnected()
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Throw NotConnected()
        End Function

        Public Shadows Function ExecuteReader() As OracleDataReader
            Throw NotConnected()
        End Function

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OracleParameter()
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Throw NotConnected()
        End Function

        Private Shared Function NotConnected() As OracleException
            Return New OracleException(3114, "ORA-03114: not connected to ORACLE")
        End Function
    End Class

    ''' <summary>Never created: every command that would return one throws first.</summary>
    Public MustInherit Class OracleDataReader
        Inherits DbDataReader
    End Class

    Public Class OracleDataAdapter
        Inherits DbDataAdapter

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommand As OracleCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal connection As OracleConnection)
            Me.SelectCommand = New OracleCommand(selectCommandText, connection)
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal connectionString As String)
            Me.SelectCommand = New OracleCommand(selectCommandText, New OracleConnection(connectionString))
        End Sub

        Public Shadows Property SelectCommand As OracleCommand
            Get
                Return DirectCast(MyBase.SelectCommand, OracleCommand)
            End Get
            Set(ByVal value As OracleCommand)
                MyBase.SelectCommand = value
            End Set
        End Property
    End Class

    Public Class OracleBulkCopy
        Implements IDisposable

        Public Property DestinationTableName As String
        Public Property BulkCopyTimeout As Integer

        Public Sub New(ByVal connection As OracleConnection)
        End Sub

        Public Sub New(ByVal connection As OracleConnection, ByVal options As OracleBulkCopyOptions)
        End Sub

        Public Sub WriteToServer(ByVal table As DataTable)
            Throw New OracleException(3114, "ORA-03114: not connected to ORACLE")
        End Sub

        Public Sub Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
