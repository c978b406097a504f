' Stand-in for System.Data.OleDb with the Jet provider, which Mono does not implement.
' The classes and members are those the program calls; the work is done by SQLite through
' Mono.Data.Sqlite. The "Data Source" of the connection string names the SQLite file, each
' statement is turned from Jet SQL into SQLite SQL (JetSql.vb) and the Jet functions the SQL
' calls are registered as SQLite functions (JetFunctions.vb).
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' OleDbConnection opens one SQLite connection and creates the MSysObjects table before any
    ''' statement runs; for a workbook the connection is in memory and JetExcel fills it.
    ''' OleDbCommand passes its text, the parameter count and the names found unresolved so far to
    ''' JetSql.Translate. The Sqlite method then binds each OleDbParameter's StoredValue by position
    ''' and enlists the OleDbTransaction, whose SQLite transaction begins only at the first
    ''' statement that does not start with SELECT. When SQLite reports an unknown column, Run adds
    ''' that name to the unresolved set and translates and runs the whole text again.
    ''' OleDbDataReader reads the first row ahead to fix each column's type, and GetValue converts
    ''' values to that type.
    ''' </summary>
    Public Enum OleDbType
        Empty = 0
        SmallInt = 2
        [Integer] = 3
        [Single] = 4
        [Double] = 5
        Currency = 6
        [Date] = 7
        BSTR = 8
        [Boolean] = 11
        [Variant] = 12
        [Decimal] = 14
        TinyInt = 16
        BigInt = 20
        Guid = 72
        Binary = 128
        [Char] = 129
        WChar = 130
        Numeric = 131
        DBDate = 133
        DBTime = 134
        DBTimeStamp = 135
        VarChar = 200
        LongVarChar = 201
        VarWChar = 202
        LongVarWChar = 203
        VarBinary = 204
        LongVarBinary = 205
    End Enum

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As New Guid("7a1e0001-0d0b-4a55-9b3b-0000000000a1")
        Public Shared ReadOnly Columns As New Guid("7a1e0001-0d0b-4a55-9b3b-0000000000a2")
    End Class

    ''' <summary>Raised for every failing statement; the message is SQLite's own.</summary>
    Public Class OleDbException
        Inherits Runtime.InteropServices.ExternalException
        ''' <summary>
        ''' The constructor is public here, and the exception carries only a message and an inner
        ''' exception; System.Data.OleDb's OleDbException has no public constructor and holds an
        ''' Errors collection of provider errors.
        ''' </summary>
        Public Sub New(ByVal message As String, Optional ByVal inner As Exception = Nothing)
            MyBase.New(message, inner)
        End Sub
        Friend Shared Function From(ByVal ex As Exception) As OleDbException
            If TypeOf ex Is OleDbException Then Return DirectCast(ex, OleDbException)
            Return New OleDbException(Text.RegularExpressions.Regex.Replace(ex.Message, "^SQLite error\s*", ""), ex)
        End Function
    End Class

    Public NotInheritable Class OleDbConnection
        Inherits DbConnection
        Implements ICloneable
        Private strConnection As String = ""
        Friend Inner As SqliteConnection

        Shared Sub New()
            ' Binds the Jet functions to every SQLite connection opened from now on.
            For Each t As Type In GetType(OleDbConnection).Assembly.GetTypes()
                If t.IsDefined(GetType(SqliteFunctionAttribute), False) Then SqliteFunction.RegisterFunction(t)
            Next
        End Sub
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
        Public Overrides ReadOnly Property DataSource As String
            Get
                Return Setting("Data Source")
            End Get
        End Property
        ''' <summary>The file that Data Source names, the program's backslashes made slashes here;
        ''' ADOX and JRO find their files the same way.</summary>
        Friend ReadOnly Property FilePath As String
            Get
                Dim path As String = DataSource.Trim()
                If IO.Path.DirectorySeparatorChar = "/"c Then path = path.Replace("\"c, "/"c)
                Return path
            End Get
        End Property
        Private Function Setting(ByVal key As String) As String
            Dim b As New DbConnectionStringBuilder()
            b.ConnectionString = strConnection
            Dim v As Object = Nothing
            If b.TryGetValue(key, v) Then Return CStr(v)
            Return ""
        End Function
        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property
        Public ReadOnly Property Provider As String
            Get
                ' Always this fixed name, whatever Provider keyword the connection string gives;
                ' System.Data.OleDb returns the Provider value of the connection string.
                Return "Microsoft.Jet.OLEDB.4.0"
            End Get
        End Property
        Public Overrides ReadOnly Property ServerVersion As String
            Get
                ' A fixed value, given even while the connection is closed; System.Data.OleDb's
                ' ServerVersion asks the provider and throws InvalidOperationException on a closed
                ' connection.
                Return "04.00.0000"
            End Get
        End Property
        Public Overrides ReadOnly Property State As ConnectionState
            Get
                If Inner Is Nothing Then Return ConnectionState.Closed
                Return Inner.State
            End Get
        End Property

        ''' <summary>The file must exist, as with Jet; ADOX.Catalog.Create makes a new one. A workbook
        ''' (Extended Properties naming Excel) is read into a database in memory (JetExcel.vb).
        ''' MSysObjects keeps the time the stand-in created each table, as Jet's keeps DateCreate.</summary>
        Public Overrides Sub Open()
            If State = ConnectionState.Open Then Throw New InvalidOperationException("The connection is already open.")
            Dim path As String = FilePath
            If path = "" OrElse Not File.Exists(path) Then Throw New OleDbException("Could not find file '" & DataSource & "'.")
            Dim excel As Boolean = Setting("Extended Properties").IndexOf("Excel", StringComparison.OrdinalIgnoreCase) >= 0
            Try
                Inner = New SqliteConnection("Data Source=" & If(excel, ":memory:", path & ";Default Timeout=30"))
                Inner.Open()
                Using c As New SqliteCommand("PRAGMA foreign_keys=ON; CREATE TABLE IF NOT EXISTS MSysObjects (Name text PRIMARY KEY COLLATE NOCASE, DateCreate datetime)", Inner)
                    c.ExecuteNonQuery()
                End Using
                If excel Then JetExcel.Load(Inner, path, Setting("Extended Properties"))
            Catch ex As Exception
                Inner = Nothing
                Throw OleDbException.From(ex)
            End Try
        End Sub
        Public Overrides Sub Close()
            If Inner IsNot Nothing Then
                Inner.Close()
                Inner.Dispose()
                Inner = Nothing
            End If
        End Sub
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub
        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub
        Public Function Clone() As Object Implements ICloneable.Clone
            Return New OleDbConnection(strConnection)
        End Function

        Public Shadows Function BeginTransaction() As OleDbTransaction
            Return DirectCast(BeginDbTransaction(IsolationLevel.Unspecified), OleDbTransaction)
        End Function
        Public Shadows Function BeginTransaction(ByVal isolationLevel As IsolationLevel) As OleDbTransaction
            Return DirectCast(BeginDbTransaction(isolationLevel), OleDbTransaction)
        End Function
        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            If Inner Is Nothing Then Throw New InvalidOperationException("The connection is not open.")
            ' The isolation level is ignored, and a second transaction is not refused;
            ' System.Data.OleDb throws InvalidOperationException when the connection already has a
            ' pending transaction.
            Return New OleDbTransaction(Me)
        End Function
        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function
        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function

        ''' <summary>Tables: TABLE_NAME, TABLE_TYPE (TABLE or VIEW) and DATE_CREATED; Columns: TABLE_NAME,
        ''' COLUMN_NAME, ORDINAL_POSITION (from 1), DATA_TYPE and IS_NULLABLE. The third restriction
        ''' is the table name, compared without case.</summary>
        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
            Dim tableName As String = Nothing
            If restrictions IsNot Nothing AndAlso restrictions.Length > 2 AndAlso restrictions(2) IsNot Nothing Then tableName = CStr(restrictions(2))
            ' Only Columns and Tables are served: any other Guid is answered as Tables, where
            ' System.Data.OleDb offers many more schema rowsets.
            Dim dt As New DataTable(If(schema = OleDbSchemaGuid.Columns, "Columns", "Tables"))
            For Each c As String In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME"}
                dt.Columns.Add(c, GetType(String))
            Next
            Dim tables As New DataTable()
            Using c As New SqliteCommand("SELECT m.name, upper(m.type), o.DateCreate FROM sqlite_master m LEFT JOIN MSysObjects o ON o.Name = m.name " &
                                         "WHERE m.type IN ('table','view') AND m.name NOT LIKE 'sqlite%' AND m.name <> 'MSysObjects' AND (@t IS NULL OR m.name = @t COLLATE NOCASE) ORDER BY m.name", Inner)
                c.Parameters.Add(New SqliteParameter("@t", If(tableName, CObj(DBNull.Value))))
                tables.Load(c.ExecuteReader())
            End Using
            If schema = OleDbSchemaGuid.Columns Then
                dt.Columns.Add("COLUMN_NAME", GetType(String))
                dt.Columns.Add("ORDINAL_POSITION", GetType(Long))
                ' DATA_TYPE holds SQLite's declared type as text, where System.Data.OleDb gives
                ' the column's OleDbType number.
                dt.Columns.Add("DATA_TYPE", GetType(String))
                dt.Columns.Add("IS_NULLABLE", GetType(Boolean))
                For Each t As DataRow In tables.Rows
                    Using c As New SqliteCommand("PRAGMA table_info([" & CStr(t(0)) & "])", Inner)
                        Using r = c.ExecuteReader()
                            While r.Read()
                                dt.Rows.Add(Nothing, Nothing, t(0), r("name"), CLng(r("cid")) + 1, r("type"), CLng(r("notnull")) = 0)
                            End While
                        End Using
                    End Using
                Next
            Else
                dt.Columns.Add("TABLE_TYPE", GetType(String))
                dt.Columns.Add("DATE_CREATED", GetType(Date))
                For Each t As DataRow In tables.Rows
                    Dim created = JetValue.AsDate(t(2))
                    dt.Rows.Add(Nothing, Nothing, t(0), t(1), If(created.HasValue, CObj(created.Value), DBNull.Value))
                Next
            End If
            Return dt
        End Function
        Public Overrides Function GetSchema(ByVal collectionName As String) As DataTable
            Return GetSchema(collectionName, Nothing)
        End Function
        Public Overrides Function GetSchema(ByVal collectionName As String, ByVal restrictionValues As String()) As DataTable
            If String.Equals(collectionName, "Columns", StringComparison.OrdinalIgnoreCase) Then Return GetOleDbSchemaTable(OleDbSchemaGuid.Columns, restrictionValues)
            Return GetOleDbSchemaTable(OleDbSchemaGuid.Tables, restrictionValues)
        End Function
    End Class

    ''' <summary>Takes no lock when it begins, as Jet: the SQLite transaction begins at the first
    ''' statement that writes, and the reads before it lock nothing.</summary>
    Public NotInheritable Class OleDbTransaction
        Inherits DbTransaction
        Private conn As OleDbConnection   ' Nothing once committed or rolled back
        Private tx As SqliteTransaction   ' Nothing until the first write
        Friend Sub New(ByVal connection As OleDbConnection)
            conn = connection
        End Sub
        ''' <summary>The SQLite transaction for a statement, begun by the first that writes.</summary>
        Friend Function Inner(ByVal sql As String) As SqliteTransaction
            If tx Is Nothing AndAlso conn IsNot Nothing AndAlso Not sql.StartsWith("SELECT", StringComparison.OrdinalIgnoreCase) Then tx = conn.Inner.BeginTransaction()
            Return tx
        End Function
        Public Shadows ReadOnly Property Connection As OleDbConnection
            Get
                Return conn
            End Get
        End Property
        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return conn
            End Get
        End Property
        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return IsolationLevel.ReadCommitted
            End Get
        End Property
        Public Overrides Sub Commit()
            Try
                If tx IsNot Nothing Then tx.Commit()
                conn = Nothing
            Catch ex As Exception
                Throw OleDbException.From(ex)
            End Try
        End Sub
        Public Overrides Sub Rollback()
            Try
                If tx IsNot Nothing Then tx.Rollback()
                conn = Nothing
            Catch ex As Exception
                Throw OleDbException.From(ex)
            End Try
        End Sub
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso tx IsNot Nothing Then tx.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public NotInheritable Class OleDbParameter
        Inherits DbParameter
        Private objValue As Object
        ''' <summary>
        ''' Setting Value changes neither this field nor DbType, and the two never follow each
        ''' other. In System.Data.OleDb, a value given without a type sets OleDbType from the value,
        ''' and OleDbType and DbType stay in step.
        ''' </summary>
        Public OleDbType As OleDbType = OleDbType.VarWChar
        Public Sub New()
        End Sub
        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            objValue = value
        End Sub
        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, Optional ByVal size As Integer = 0)
            ParameterName = name
            OleDbType = dataType
            Me.Size = size
        End Sub
        Public Overrides Property DbType As DbType = DbType.String
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String = ""
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = ""
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object
            Get
                Return objValue
            End Get
            Set(ByVal v As Object)
                objValue = v
            End Set
        End Property
        Public Overrides Sub ResetDbType()
            DbType = DbType.String
        End Sub

        ''' <summary>The value as SQLite stores it: dates (and text written as a date) as
        ''' 'yyyy-MM-dd HH:mm:ss' text, Yes/No as
        ''' -1/0 (Jet's True and False), decimals as doubles.</summary>
        Friend Function StoredValue() As Object
            Dim v As Object = objValue
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            Select Case OleDbType
                Case OleDbType.Date, OleDbType.DBDate, OleDbType.DBTimeStamp, OleDbType.DBTime
                    If TypeOf v Is String AndAlso IsDate(v) Then v = CDate(v)
            End Select
            If TypeOf v Is Date Then Return JetValue.ToDb(CDate(v))
            If TypeOf v Is String Then Return JetValue.DateTextToDb(CStr(v))
            If TypeOf v Is Boolean Then Return If(CBool(v), -1, 0)
            If TypeOf v Is Decimal Then Return CDbl(v)
            Return v
        End Function
    End Class

    Public NotInheritable Class OleDbParameterCollection
        Inherits DbParameterCollection
        Private ReadOnly list As New List(Of OleDbParameter)

        Public Overloads Function Add(ByVal parameter As OleDbParameter) As OleDbParameter
            list.Add(parameter)
            Return parameter
        End Function
        Public Overloads Function Add(ByVal name As String, ByVal dataType As OleDbType) As OleDbParameter
            Return Add(New OleDbParameter(name, dataType))
        End Function
        Public Overloads Function Add(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer) As OleDbParameter
            Return Add(New OleDbParameter(name, dataType, size))
        End Function
        Public Overloads Function Add(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer, ByVal sourceColumn As String) As OleDbParameter
            Dim p = Add(New OleDbParameter(name, dataType, size))
            p.SourceColumn = sourceColumn
            Return p
        End Function
        Public Function AddWithValue(ByVal name As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(name, value))
        End Function
        Public Overrides Function Add(ByVal value As Object) As Integer
            list.Add(DirectCast(value, OleDbParameter))
            Return list.Count - 1
        End Function
        Public Overrides Sub AddRange(ByVal values As Array)
            For Each v As Object In values
                Add(v)
            Next
        End Sub
        Public Overrides Sub Clear()
            list.Clear()
        End Sub
        Public Overrides Function Contains(ByVal value As Object) As Boolean
            Return list.Contains(TryCast(value, OleDbParameter))
        End Function
        Public Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function
        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(list, ICollection).CopyTo(array, index)
        End Sub
        Public Overrides ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property
        Public Overrides Function GetEnumerator() As IEnumerator
            Return list.GetEnumerator()
        End Function
        Public Overrides Function IndexOf(ByVal value As Object) As Integer
            Return list.IndexOf(TryCast(value, OleDbParameter))
        End Function
        Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return list.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function
        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            list.Insert(index, DirectCast(value, OleDbParameter))
        End Sub
        Public Overrides ReadOnly Property IsFixedSize As Boolean
            Get
                Return False
            End Get
        End Property
        Public Overrides ReadOnly Property IsReadOnly As Boolean
            Get
                Return False
            End Get
        End Property
        Public Overrides ReadOnly Property IsSynchronized As Boolean
            Get
                Return False
            End Get
        End Property
        Public Overrides Sub Remove(ByVal value As Object)
            list.Remove(TryCast(value, OleDbParameter))
        End Sub
        Public Overrides Sub RemoveAt(ByVal index As Integer)
            list.RemoveAt(index)
        End Sub
        Public Overrides Sub RemoveAt(ByVal parameterName As String)
            list.RemoveAt(IndexOf(parameterName))
        End Sub
        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return list
            End Get
        End Property
        Default Public Shadows Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return list(index)
            End Get
            Set(ByVal value As OleDbParameter)
                list(index) = value
            End Set
        End Property
        Default Public Shadows Property Item(ByVal parameterName As String) As OleDbParameter
            Get
                ' A name that is not in the list makes IndexOf return -1, so List throws
                ' ArgumentOutOfRangeException; System.Data.OleDb throws IndexOutOfRangeException
                ' instead.
                Return list(IndexOf(parameterName))
            End Get
            Set(ByVal value As OleDbParameter)
                list(IndexOf(parameterName)) = value
            End Set
        End Property
        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return list(index)
        End Function
        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return list(IndexOf(parameterName))
        End Function
        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            list(index) = DirectCast(value, OleDbParameter)
        End Sub
        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            list(IndexOf(parameterName)) = DirectCast(value, OleDbParameter)
        End Sub
    End Class

    ''' <summary>Runs its Jet SQL on the connection's SQLite file. Parameters bind by position:
    ''' the n-th distinct @name (or the n-th ?, or unresolved name) of the text takes the n-th parameter.</summary>
    Public NotInheritable Class OleDbCommand
        Inherits DbCommand
        Implements ICloneable
        Private conn As OleDbConnection
        Private tx As OleDbTransaction
        Private ReadOnly params As New OleDbParameterCollection()

        Public Sub New()
        End Sub
        Public Sub New(ByVal cmdText As String)
            CommandText = cmdText
        End Sub
        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            conn = connection
        End Sub
        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection, ByVal transaction As OleDbTransaction)
            Me.New(cmdText, connection)
            tx = transaction
        End Sub

        Public Overrides Property CommandText As String = ""
        ''' <summary>
        ''' CommandTimeout and CommandType are stored but never read, so no statement is stopped
        ''' after this many seconds and every text runs as SQL.
        ''' </summary>
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.None
        Public Shadows Property Connection As OleDbConnection
            Get
                Return conn
            End Get
            Set(ByVal value As OleDbConnection)
                conn = value
            End Set
        End Property
        Protected Overrides Property DbConnection As DbConnection
            Get
                Return conn
            End Get
            Set(ByVal value As DbConnection)
                conn = DirectCast(value, OleDbConnection)
            End Set
        End Property
        Public Shadows Property Transaction As OleDbTransaction
            Get
                Return tx
            End Get
            Set(ByVal value As OleDbTransaction)
                tx = value
            End Set
        End Property
        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return tx
            End Get
            Set(ByVal value As DbTransaction)
                tx = DirectCast(value, OleDbTransaction)
            End Set
        End Property
        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return params
            End Get
        End Property
        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return params
            End Get
        End Property
        Public Shadows Function CreateParameter() As OleDbParameter
            Return New OleDbParameter()
        End Function
        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function
        ''' <summary>
        ''' Cancel and Prepare do nothing in this stub, so a running statement cannot be stopped.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub
        Public Overrides Sub Prepare()
        End Sub
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim c As New OleDbCommand(CommandText, conn, tx)
            For Each p As OleDbParameter In params
                c.Parameters.Add(New OleDbParameter(p.ParameterName, p.Value) With {.OleDbType = p.OleDbType, .Size = p.Size})
            Next
            Return c
        End Function

        ''' <summary>A SQLite command on this command's connection and transaction, with the
        ''' parameters bound as @p1, @p2 ... in order.</summary>
        Friend Function Sqlite(ByVal sql As String) As SqliteCommand
            If conn Is Nothing OrElse conn.Inner Is Nothing Then Throw New InvalidOperationException("ExecuteReader requires an open and available Connection. The connection's current state is closed.")
            Dim c As New SqliteCommand(sql, conn.Inner)
            ' The command's transaction is not checked against one pending on the connection;
            ' System.Data.OleDb throws InvalidOperationException when the connection has a pending
            ' transaction and the command's Transaction is not set to it.
            If tx IsNot Nothing Then c.Transaction = tx.Inner(sql)
            For i As Integer = 0 To params.Count - 1
                c.Parameters.Add(New SqliteParameter("@p" & (i + 1), params(i).StoredValue()))
            Next
            Return c
        End Function

        ''' <summary>Runs the statements of the text. Jet takes a bare name it can't resolve for a
        ''' parameter: a name that SQLite reports so is made one, and the text runs again.</summary>
        Private Function Run(Of T)(ByVal work As Func(Of List(Of String), T)) As T
            Dim unresolved As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            Do
                Try
                    Return work(JetSql.Translate(CommandText, Me, params.Count, unresolved))
                Catch ex As SqliteException
                    Dim m = Text.RegularExpressions.Regex.Match(ex.Message, "no such column: (\w+)\s*$")
                    If Not m.Success OrElse Not unresolved.Add(m.Groups(1).Value) Then Throw
                End Try
            Loop
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Try
                Return Run(Function(list)
                               Dim n As Integer = 0
                               For Each s As String In list
                                   Using c = Sqlite(s)
                                       Dim k As Integer = c.ExecuteNonQuery()
                                       ' The count is the statement's own, not that of the note in MSysObjects.
                                       If s <> JetSql.Created AndAlso s <> JetSql.Dropped Then n = k
                                   End Using
                               Next
                               Return n
                           End Function)
            Catch ex As Exception When Not TypeOf ex Is InvalidOperationException
                Throw OleDbException.From(ex)
            End Try
        End Function
        Public Overrides Function ExecuteScalar() As Object
            Using r = ExecuteReader()
                If r.Read() AndAlso r.FieldCount > 0 Then Return r.GetValue(0)
                Return Nothing
            End Using
        End Function
        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function
        Public Shadows Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Return DirectCast(ExecuteDbDataReader(behavior), OleDbDataReader)
        End Function
        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Try
                Return Run(Function(list)
                               For i As Integer = 0 To list.Count - 2
                                   Using c = Sqlite(list(i))
                                       c.ExecuteNonQuery()
                                   End Using
                               Next
                               Dim cmd = Sqlite(list(list.Count - 1))
                               Dim r = cmd.ExecuteReader(behavior And Not CommandBehavior.CloseConnection)
                               Return New OleDbDataReader(r, cmd, If((behavior And CommandBehavior.CloseConnection) <> 0, conn, Nothing))
                           End Function)
            Catch ex As Exception When Not TypeOf ex Is InvalidOperationException
                Throw OleDbException.From(ex)
            End Try
        End Function
    End Class

    ''' <summary>Returns columns with Jet's types: datetime as Date (also for computed columns
    ''' whose first value is a stored date), number and computed numbers as Double, YesNo as
    ''' Boolean, computed text as String even with no rows.</summary>
    Public NotInheritable Class OleDbDataReader
        Inherits DbDataReader
        Private ReadOnly r As SqliteDataReader
        Private ReadOnly cmd As SqliteCommand
        Private ReadOnly closeConn As OleDbConnection
        Private types As Type()
        Private pending As Integer   ' 1: the first row is read ahead and not yet handed out

        Friend Sub New(ByVal reader As SqliteDataReader, ByVal command As SqliteCommand, ByVal connToClose As OleDbConnection)
            r = reader
            cmd = command
            closeConn = connToClose
            ReadAhead()
        End Sub
        Private Sub ReadAhead()
            pending = If(r.FieldCount > 0 AndAlso r.Read(), 1, 0)
            types = New Type(r.FieldCount - 1) {}
            ' With no row to go by, a computed column of text is typed by its expression, as Jet does.
            Dim text As Boolean() = If(pending = 0, JetSql.TextColumns(cmd.CommandText, r.FieldCount), Nothing)
            For i As Integer = 0 To r.FieldCount - 1
                Dim decl As String = r.GetDataTypeName(i).ToLowerInvariant()
                Dim t As Type = r.GetFieldType(i)
                If decl.StartsWith("number") OrElse decl.StartsWith("double") Then
                    t = GetType(Double)
                ElseIf decl = "" AndAlso pending = 1 Then
                    Dim v As Object = r.GetValue(i)
                    If TypeOf v Is Long OrElse TypeOf v Is Double Then t = GetType(Double)
                    If TypeOf v Is String AndAlso JetValue.IsStoredDate(CStr(v)) Then t = GetType(Date)
                ElseIf decl = "" AndAlso text IsNot Nothing AndAlso text(i) Then
                    t = GetType(String)
                End If
                types(i) = t
            Next
        End Sub

        Public Overrides Function Read() As Boolean
            If pending = 1 Then
                pending = 2
                Return True
            End If
            If pending = 0 Then Return False
            Return r.Read()
        End Function
        Public Overrides Function NextResult() As Boolean
            If Not r.NextResult() Then Return False
            ReadAhead()
            Return True
        End Function
        Public Overrides Sub Close()
            r.Close()
            cmd.Dispose()
            If closeConn IsNot Nothing Then closeConn.Close()
        End Sub
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso Not r.IsClosed Then Close()
            MyBase.Dispose(disposing)
        End Sub
        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Dim v As Object
            Try
                v = r.GetValue(ordinal)
            Catch ex As FormatException
                Return DBNull.Value
            End Try
            If TypeOf v Is DBNull Then Return v
            Dim t As Type = types(ordinal)
            If t Is GetType(Double) AndAlso Not TypeOf v Is Double Then
                Return If(IsNumeric(v), CObj(CDbl(v)), DBNull.Value)
            ElseIf t Is GetType(Date) AndAlso Not TypeOf v Is Date Then
                Dim d = JetValue.AsDate(v)
                Return If(d.HasValue, CObj(d.Value), DBNull.Value)
            End If
            Return v
        End Function
        Public Overrides Function GetValues(ByVal values As Object()) As Integer
            Dim n As Integer = Math.Min(values.Length, FieldCount)
            For i As Integer = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function
        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return types(ordinal)
        End Function
        Public Overrides Function GetSchemaTable() As DataTable
            Dim st As DataTable = r.GetSchemaTable()
            If st Is Nothing Then Return Nothing
            st.Columns("DataType").ReadOnly = False
            st.Columns("IsAutoIncrement").ReadOnly = False
            For i As Integer = 0 To Math.Min(st.Rows.Count, types.Length) - 1
                st.Rows(i)("DataType") = types(i)
                ' A counter is filled by SQLite: the command builder leaves it out of its INSERT.
                If String.Equals(TryCast(st.Rows(i)("DataTypeName"), String), "counter", StringComparison.OrdinalIgnoreCase) Then st.Rows(i)("IsAutoIncrement") = True
            Next
            Return st
        End Function
        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return r.FieldCount
            End Get
        End Property
        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return pending <> 0
            End Get
        End Property
        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return r.IsClosed
            End Get
        End Property
        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return r.RecordsAffected
            End Get
        End Property
        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property
        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property
        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property
        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return r.GetName(ordinal)
        End Function
        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Return r.GetOrdinal(name)
        End Function
        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return r.GetDataTypeName(ordinal)
        End Function
        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return TypeOf GetValue(ordinal) Is DBNull
        End Function
        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function
        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return CBool(GetValue(ordinal))
        End Function
        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return CByte(GetValue(ordinal))
        End Function
        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer As Byte(), ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return r.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function
        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return CChar(GetValue(ordinal))
        End Function
        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer As Char(), ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return r.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function
        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return CDate(GetValue(ordinal))
        End Function
        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return CDec(GetValue(ordinal))
        End Function
        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return CDbl(GetValue(ordinal))
        End Function
        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return CSng(GetValue(ordinal))
        End Function
        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return r.GetGuid(ordinal)
        End Function
        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return CShort(GetValue(ordinal))
        End Function
        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return CInt(GetValue(ordinal))
        End Function
        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return CLng(GetValue(ordinal))
        End Function
        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return CStr(GetValue(ordinal))
        End Function
    End Class

    Public NotInheritable Class OleDbDataAdapter
        Inherits DbDataAdapter
        ''' <summary>
        ''' Only RowUpdating is offered, with the general RowUpdatingEventArgs; System.Data.OleDb's
        ''' adapter also raises RowUpdated and passes OleDbRowUpdatingEventArgs.
        ''' </summary>
        Public Event RowUpdating As EventHandler(Of RowUpdatingEventArgs)

        Public Sub New()
        End Sub
        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub
        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub
        Public Sub New(ByVal selectCommandText As String, ByVal selectConnectionString As String)
            SelectCommand = New OleDbCommand(selectCommandText, New OleDbConnection(selectConnectionString))
        End Sub
        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return DirectCast(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property
        Public Shadows Property InsertCommand As OleDbCommand
            Get
                Return DirectCast(MyBase.InsertCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.InsertCommand = value
            End Set
        End Property
        Public Shadows Property UpdateCommand As OleDbCommand
            Get
                Return DirectCast(MyBase.UpdateCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.UpdateCommand = value
            End Set
        End Property
        Public Shadows Property DeleteCommand As OleDbCommand
            Get
                Return DirectCast(MyBase.DeleteCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.DeleteCommand = value
            End Set
        End Property
        Protected Overrides Sub OnRowUpdating(ByVal value As RowUpdatingEventArgs)
            RaiseEvent RowUpdating(Me, value)
        End Sub
    End Class

    ''' <summary>Builds the adapter's INSERT, UPDATE and DELETE from the select's table, with
    ''' ? placeholders.</summary>
    Public NotInheritable Class OleDbCommandBuilder
        Inherits DbCommandBuilder
        Public Sub New()
            QuotePrefix = "["
            QuoteSuffix = "]"
        End Sub
        Public Sub New(ByVal adapter As OleDbDataAdapter)
            Me.New()
            DataAdapter = adapter
        End Sub
        Public Shadows Function GetInsertCommand() As OleDbCommand
            Return DirectCast(MyBase.GetInsertCommand(), OleDbCommand)
        End Function
        Public Shadows Function GetUpdateCommand() As OleDbCommand
            Return DirectCast(MyBase.GetUpdateCommand(), OleDbCommand)
        End Function
        Public Shadows Function GetDeleteCommand() As OleDbCommand
            Return DirectCast(MyBase.GetDeleteCommand(), OleDbCommand)
        End Function
        Protected Overrides Sub ApplyParameterInfo(ByVal parameter As DbParameter, ByVal row As DataRow, ByVal statementType As StatementType, ByVal whereClause As Boolean)
            ' Only date columns get a type here, and every other parameter keeps VarWChar;
            ' System.Data.OleDb's builder sets each parameter's OleDbType from the column's
            ' provider type.
            If row("DataType") Is GetType(Date) Then DirectCast(parameter, OleDbParameter).OleDbType = OleDbType.Date
        End Sub
        Protected Overrides Function GetParameterName(ByVal parameterOrdinal As Integer) As String
            Return "p" & parameterOrdinal
        End Function
        Protected Overrides Function GetParameterName(ByVal parameterName As String) As String
            Return parameterName
        End Function
        Protected Overrides Function GetParameterPlaceholder(ByVal parameterOrdinal As Integer) As String
            Return "?"
        End Function
        Protected Overrides Sub SetRowUpdatingHandler(ByVal adapter As DbDataAdapter)
            Dim a = DirectCast(adapter, OleDbDataAdapter)
            ' Called with the old adapter (to let go) while DataAdapter still holds it, then with the new one.
            If adapter Is DataAdapter Then
                RemoveHandler a.RowUpdating, AddressOf OnRowUpdating
            Else
                AddHandler a.RowUpdating, AddressOf OnRowUpdating
            End If
        End Sub
        Private Sub OnRowUpdating(ByVal sender As Object, ByVal e As RowUpdatingEventArgs)
            RowUpdatingHandler(e)
        End Sub
    End Class

End Namespace
