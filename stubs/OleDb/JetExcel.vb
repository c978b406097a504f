' Part of the System.Data.OleDb stand-in: Jet's Excel driver (Extended Properties 'Excel 8.0',
' 'Excel 12.0 Xml' ...). ExcelDataReader reads the workbook (.xls or .xlsx) into a SQLite
' database in memory, one table a sheet, named as Jet names it (Sheet1$), on which the SQL runs.
Imports System.IO
Imports System.Text.RegularExpressions
Imports ExcelDataReader
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Module JetExcel

        ''' <summary>HDR=Yes (the default): the first row names the columns, an empty cell F1, F2 ...
        ''' as with HDR=No. A column takes the type of its cells: double, datetime or text. Where they
        ''' mix, IMEX=1 makes it text; else it takes the commonest type and the other cells are Null.</summary>
        Public Sub Load(ByVal conn As SqliteConnection, ByVal path As String, ByVal properties As String)
            Dim header As Boolean = Not Regex.IsMatch(properties, "HDR\s*=\s*No", RegexOptions.IgnoreCase)
            Dim mixedAsText As Boolean = Regex.IsMatch(properties, "IMEX\s*=\s*1")
            Using s As New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite), r = ExcelReaderFactory.CreateReader(s), tx = conn.BeginTransaction()
                Do
                    Dim rows As New List(Of Object())
                    While r.Read()
                        rows.Add(Enumerable.Range(0, r.FieldCount).Select(Function(i) r.GetValue(i)).ToArray())
                    End While
                    AddSheet(conn, tx, r.Name & "$", rows, header, mixedAsText)
                Loop While r.NextResult()
                tx.Commit()
            End Using
        End Sub

        Private Function Kind(ByVal v As Object) As Type
            If TypeOf v Is Date Then Return GetType(Date)
            If TypeOf v Is Double OrElse TypeOf v Is Integer OrElse TypeOf v Is Decimal Then Return GetType(Double)
            Return GetType(String)
        End Function

        Private Sub AddSheet(ByVal conn As SqliteConnection, ByVal tx As SqliteTransaction, ByVal table As String, ByVal rows As List(Of Object()), ByVal header As Boolean, ByVal mixedAsText As Boolean)
            Dim n As Integer = Math.Max(1, If(rows.Count = 0, 0, rows.Max(Function(x) x.Length)))
            Dim names(n - 1) As String, kinds(n - 1) As Type
            Dim seen As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For i As Integer = 0 To n - 1
                names(i) = If(header AndAlso rows.Count > 0 AndAlso i < rows(0).Length, Convert.ToString(rows(0)(i)).Trim(), "")
                If names(i) = "" OrElse Not seen.Add(names(i)) Then names(i) = "F" & (i + 1)
            Next
            If header AndAlso rows.Count > 0 Then rows.RemoveAt(0)
            Dim cols As New List(Of String)
            For i As Integer = 0 To n - 1
                Dim col As Integer = i
                Dim counts = rows.Where(Function(x) col < x.Length AndAlso x(col) IsNot Nothing AndAlso Not TypeOf x(col) Is DBNull).
                    GroupBy(Function(x) Kind(x(col))).OrderByDescending(Function(g) g.Count()).ToList()
                kinds(i) = If(counts.Count = 0 OrElse (counts.Count > 1 AndAlso mixedAsText), GetType(String), counts(0).Key)
                cols.Add("[" & names(i) & "] " & If(kinds(i) Is GetType(Double), "double", If(kinds(i) Is GetType(Date), "datetime", "text COLLATE NOCASE")))
            Next
            Using c As New SqliteCommand("CREATE TABLE [" & table & "] (" & String.Join(", ", cols) & ")", conn, tx)
                c.ExecuteNonQuery()
            End Using
            Using c As New SqliteCommand("INSERT INTO [" & table & "] VALUES (" & String.Join(", ", Enumerable.Range(0, n).Select(Function(i) "@p" & i)) & ")", conn, tx)
                For Each row In rows
                    c.Parameters.Clear()
                    For i As Integer = 0 To n - 1
                        Dim v As Object = If(i < row.Length, row(i), Nothing)
                        If v Is Nothing OrElse TypeOf v Is DBNull Then
                            v = DBNull.Value
                        ElseIf Kind(v) IsNot kinds(i) Then
                            v = If(mixedAsText AndAlso kinds(i) Is GetType(String), CObj(Convert.ToString(v)), DBNull.Value)
                        ElseIf TypeOf v Is Date Then
                            v = JetValue.ToDb(CDate(v))
                        End If
                        c.Parameters.Add(New SqliteParameter("@p" & i, v))
                    Next
                    c.ExecuteNonQuery()
                Next
            End Using
        End Sub
    End Module

End Namespace
