' Part of the System.Data.OleDb stand-in: turns the Jet SQL that the program sends into SQLite
' SQL. It works on tokens and knows only the forms the program's Access SQL uses.
Imports System.Globalization
Imports System.Text

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class JetSql
        Private Shared ReadOnly Keywords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "AND", "OR", "NOT", "IN", "ON", "WHERE", "SELECT", "FROM", "BY", "AS", "THEN", "ELSE", "WHEN", "CASE", "SET",
            "VALUES", "EXISTS", "JOIN", "HAVING", "IS", "LIKE", "BETWEEN", "DISTINCT", "UNION", "ALL", "INTO", "TOP",
            "ORDER", "GROUP", "INNER", "LEFT", "RIGHT", "OUTER", "END", "ASC", "DESC", "NULL", "LIMIT"}
        ' Functions whose result is text: a + beside them joins text, as in Jet.
        Private Shared ReadOnly TextFunctions As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "trim", "ltrim", "rtrim", "jetleft", "jetright", "mid", "format", "cstr", "ucase", "lcase", "string", "space",
            "chr", "replace", "jetcat", "str"}
        Private Shared ReadOnly Comparisons As New HashSet(Of String) From {"=", "<>", "<", ">", "<=", ">="}
        Private Shared ReadOnly Aggregates As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "sum", "count", "first", "last", "min", "max", "avg"}
        Private Shared ReadOnly TextTypes As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "TEXT", "MEMO", "CHAR", "VARCHAR", "NCHAR", "NVARCHAR", "NTEXT", "LONGTEXT", "STRING", "LONGCHAR"}
        ' MSysObjects (made by OleDbConnection.Open) notes when each table was created, and forgets dropped ones.
        Friend Const Created As String = "INSERT INTO MSysObjects (Name, DateCreate) SELECT name, datetime('now', 'localtime') FROM sqlite_master WHERE type = 'table' AND name NOT IN (SELECT Name FROM MSysObjects)"
        Friend Const Dropped As String = "DELETE FROM MSysObjects WHERE Name NOT IN (SELECT name FROM sqlite_master)"

        ''' <summary>The SQLite statements for one Jet statement, run in order. Parameters, and the bare
        ''' names in unresolved, become @p1, @p2 ... in order of first appearance of their names.</summary>
        Public Shared Function Translate(ByVal sql As String, ByVal cmd As OleDbCommand, ByVal paramCount As Integer, ByVal unresolved As ICollection(Of String)) As List(Of String)
            Dim t = Tokenize(sql.Trim().TrimEnd(";"c))
            ' Jet runs a statement in parentheses, (select ...), as the statement.
            While t.Count > 1 AndAlso t(0) = "(" AndAlso Match(t, 0) = t.Count - 1
                t.RemoveAt(t.Count - 1)
                t.RemoveAt(0)
            End While
            Dim names As New List(Of String)
            For i As Integer = 0 To t.Count - 1
                If t(i) = "?" OrElse t(i).StartsWith("@") OrElse (unresolved.Contains(Unbracket(t(i))) AndAlso Up(t, i - 1) <> "." AndAlso Up(t, i + 1) <> "." AndAlso Up(t, i - 1) <> "AS") Then
                    Dim k As Integer = If(t(i) = "?", -1, names.FindIndex(Function(n) String.Equals(n, Unbracket(t(i)), StringComparison.OrdinalIgnoreCase)))
                    If k < 0 Then
                        names.Add(Unbracket(t(i)))
                        k = names.Count - 1
                    End If
                    t(i) = "@p" & (k + 1)
                End If
            Next
            If names.Count > paramCount Then Throw New OleDbException("No value given for one or more required parameters.")
            DateLiterals(t)
            UnionOrder(t)
            InnerAliases(t)
            Rewrite(t)
            If t.Count = 0 Then Return New List(Of String) From {""}
            Select Case t(0).ToUpperInvariant()
                Case "TRANSFORM"
                    Return New List(Of String) From {Join(Crosstab(t, cmd))}
                Case "SELECT"
                    Dim into As Integer = FindTop(t, "INTO", 1)
                    If into > 0 Then Return MakeTable(t, into, cmd)
                Case "INSERT"
                    ' INSERT INTO t SELECT ... fills the fields of the select's names, as Jet does.
                    If Up(t, 1) = "INTO" AndAlso Up(t, 3) = "SELECT" Then
                        Dim cols As New List(Of String)
                        Using c = cmd.Sqlite(Join(Slice(t, 3, t.Count - 1))), r = c.ExecuteReader(CommandBehavior.SchemaOnly)
                            For i As Integer = 0 To r.FieldCount - 1
                                cols.Add(If(cols.Count = 0, "(", ",") & "[" & r.GetName(i) & "]")
                            Next
                        End Using
                        t.InsertRange(3, cols)
                        t.Insert(3 + cols.Count, ")")
                    End If
                Case "DELETE"
                    Return New List(Of String) From {Join(Delete(t))}
                Case "UPDATE"
                    Return New List(Of String) From {Join(Update(t))}
                Case "CREATE"
                    If t.Count > 3 AndAlso t(1).ToUpperInvariant() = "TABLE" Then Return CreateTable(t)
                Case "ALTER"
                    ' Only ADD is translated here. Jet also accepts ALTER TABLE t ALTER COLUMN to
                    ' change a column's type, but that statement reaches SQLite unchanged, and
                    ' SQLite has no ALTER COLUMN.
                    If t.Count > 4 AndAlso t(3).ToUpperInvariant() = "ADD" Then Return AlterAdd(t)
                Case "DROP"
                    If Up(t, 1) = "TABLE" Then Return New List(Of String) From {Join(t), Dropped}
            End Select
            Return New List(Of String) From {Join(t)}
        End Function

#Region "Tokens"
        ''' <summary>Splits Jet SQL into tokens. 'text' and "text" become SQLite strings (#date# in
        ''' the stored form), [a.b] two names and [select ...]. a subquery.</summary>
        Public Shared Function Tokenize(ByVal s As String) As List(Of String)
            Dim t As New List(Of String)
            Dim i As Integer = 0
            While i < s.Length
                Dim c As Char = s(i)
                If Char.IsWhiteSpace(c) Then
                    i += 1
                ElseIf c = "'"c OrElse c = """"c Then
                    Dim sb As New StringBuilder("'")
                    Dim j As Integer = i + 1
                    While j < s.Length
                        If s(j) = c Then
                            If j + 1 < s.Length AndAlso s(j + 1) = c Then
                                sb.Append(If(c = "'"c, "''", """"))
                                j += 2
                                Continue While
                            End If
                            Exit While
                        End If
                        sb.Append(If(s(j) = "'"c, "''", s(j).ToString()))
                        j += 1
                    End While
                    t.Add(sb.Append("'").ToString())
                    i = j + 1
                ElseIf c = "["c Then
                    Dim j As Integer = s.IndexOf("]"c, i)
                    If j < 0 Then j = s.Length
                    Dim name As String = s.Substring(i + 1, j - i - 1).Trim()
                    i = j + 1
                    If name.StartsWith("select ", StringComparison.OrdinalIgnoreCase) Then
                        t.Add("(")
                        t.AddRange(Tokenize(name))
                        t.Add(")")
                        If i < s.Length AndAlso s(i) = "."c Then i += 1
                    ElseIf Text.RegularExpressions.Regex.IsMatch(name, "^\w+\.\w+$") Then
                        Dim parts = name.Split("."c)
                        t.AddRange({"[" & parts(0) & "]", ".", "[" & parts(1) & "]"})
                    Else
                        t.Add("[" & name & "]")
                    End If
                ElseIf c = "#"c AndAlso s.IndexOf("#"c, i + 1) > 0 Then
                    Dim j As Integer = s.IndexOf("#"c, i + 1)
                    Dim d As Date
                    Dim lit As String = s.Substring(i + 1, j - i - 1)
                    If Date.TryParse(lit, CultureInfo.InvariantCulture, DateTimeStyles.None, d) OrElse Date.TryParse(lit, d) Then
                        t.Add("'" & JetValue.ToDb(d) & "'")
                        i = j + 1
                    Else
                        t.Add("#")
                        i += 1
                    End If
                ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "@"c Then
                    Dim j As Integer = i + 1
                    While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "_"c OrElse s(j) = "$"c)
                        j += 1
                    End While
                    t.Add(s.Substring(i, j - i))
                    i = j
                ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < s.Length AndAlso Char.IsDigit(s(i + 1)) AndAlso (t.Count = 0 OrElse Not IsOperandEnd(t(t.Count - 1)))) Then
                    Dim j As Integer = i + 1
                    If c = "0"c AndAlso j < s.Length AndAlso Char.ToLowerInvariant(s(j)) = "x"c Then
                        ' 0x… is binary, 0x alone the empty value: SQLite's X'…'.
                        j += 1
                        While j < s.Length AndAlso Uri.IsHexDigit(s(j))
                            j += 1
                        End While
                        t.Add("X'" & s.Substring(i + 2, j - i - 2) & "'")
                        i = j
                        Continue While
                    End If
                    While j < s.Length AndAlso (Char.IsDigit(s(j)) OrElse s(j) = "."c)
                        j += 1
                    End While
                    t.Add(s.Substring(i, j - i))
                    i = j
                Else
                    Dim two As String = If(i + 1 < s.Length, s.Substring(i, 2), "")
                    If two = "<=" OrElse two = ">=" OrElse two = "<>" OrElse two = "!=" OrElse two = "||" Then
                        t.Add(two)
                        i += 2
                    Else
                        t.Add(c.ToString())
                        i += 1
                    End If
                End If
            End While
            Return t
        End Function

        Public Shared Function Join(ByVal t As IList(Of String)) As String
            Dim sb As New StringBuilder()
            For i As Integer = 0 To t.Count - 1
                If i > 0 AndAlso t(i) <> "." AndAlso t(i - 1) <> "." Then sb.Append(" "c)
                sb.Append(t(i))
            Next
            Return sb.ToString()
        End Function

        Private Shared Function Up(ByVal t As IList(Of String), ByVal i As Integer) As String
            Return If(i >= 0 AndAlso i < t.Count, t(i).ToUpperInvariant(), "")
        End Function
        Private Shared Function IsWord(ByVal s As String) As Boolean
            Return s.Length > 0 AndAlso (Char.IsLetter(s(0)) OrElse s(0) = "_"c)
        End Function
        Private Shared Function IsName(ByVal s As String) As Boolean
            Return (IsWord(s) AndAlso Not Keywords.Contains(s)) OrElse s.StartsWith("[")
        End Function
        Private Shared Function Unbracket(ByVal s As String) As String
            Return s.TrimStart("["c).TrimEnd("]"c).Trim()
        End Function
        ''' <summary>True for a token that can end an operand: a name, literal, parameter or ).</summary>
        Private Shared Function IsOperandEnd(ByVal s As String) As Boolean
            Return s = ")" OrElse IsName(s) OrElse s.StartsWith("'") OrElse s.StartsWith("@") OrElse (s.Length > 0 AndAlso Char.IsDigit(s(0)))
        End Function
        Private Shared Function Match(ByVal t As IList(Of String), ByVal open As Integer) As Integer
            Dim d As Integer = 0
            For i As Integer = open To t.Count - 1
                If t(i) = "(" Then d += 1
                If t(i) = ")" Then d -= 1
                If d = 0 Then Return i
            Next
            Return t.Count - 1
        End Function
        Private Shared Function MatchBack(ByVal t As IList(Of String), ByVal close As Integer) As Integer
            Dim d As Integer = 0
            For i As Integer = close To 0 Step -1
                If t(i) = ")" Then d += 1
                If t(i) = "(" Then d -= 1
                If d = 0 Then Return i
            Next
            Return 0
        End Function
        ''' <summary>Index of the word at the nesting level of start, or -1.</summary>
        Private Shared Function FindTop(ByVal t As IList(Of String), ByVal word As String, ByVal start As Integer) As Integer
            Dim d As Integer = 0
            For i As Integer = Math.Max(start, 0) To t.Count - 1
                If t(i) = "(" Then d += 1
                If t(i) = ")" Then d -= 1
                If d < 0 Then Return -1
                If d = 0 AndAlso String.Equals(t(i), word, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function
        ''' <summary>Splits tokens at the commas of their own level.</summary>
        Private Shared Function SplitTop(ByVal t As IList(Of String)) As List(Of List(Of String))
            Dim parts As New List(Of List(Of String)) From {New List(Of String)}
            Dim d As Integer = 0
            For Each s As String In t
                If s = "(" Then d += 1
                If s = ")" Then d -= 1
                If d = 0 AndAlso s = "," Then
                    parts.Add(New List(Of String))
                Else
                    parts(parts.Count - 1).Add(s)
                End If
            Next
            Return parts
        End Function
        Private Shared Function Slice(ByVal t As List(Of String), ByVal a As Integer, ByVal b As Integer) As List(Of String)
            If b < a Then Return New List(Of String)
            Return t.GetRange(a, b - a + 1)
        End Function
#End Region

#Region "Expressions"
        Private Shared Function PrimaryEnd(ByVal t As IList(Of String), ByVal j As Integer) As Integer
            If j < t.Count AndAlso (t(j) = "-" OrElse t(j) = "+") Then j += 1
            If j >= t.Count Then Return t.Count - 1
            If t(j) = "(" Then Return Match(t, j)
            Dim k As Integer = j
            While k + 2 < t.Count AndAlso t(k + 1) = "."
                k += 2
            End While
            If k + 1 < t.Count AndAlso t(k + 1) = "(" AndAlso IsWord(t(k)) Then k = Match(t, k + 1)
            Return k
        End Function
        Private Shared Function PrimaryStart(ByVal t As IList(Of String), ByVal j As Integer) As Integer
            Dim k As Integer = j
            If t(j) = ")" Then
                k = MatchBack(t, j)
                If k > 0 AndAlso IsName(t(k - 1)) Then k -= 1
            End If
            While k >= 2 AndAlso t(k - 1) = "."
                k -= 2
            End While
            Return k
        End Function
        Private Shared Function IsArith(ByVal s As String) As Boolean
            Return s = "+" OrElse s = "-" OrElse s = "*" OrElse s = "/" OrElse s = "%"
        End Function
        ''' <summary>The operand of &amp; ending at j: terms joined by arithmetic, which binds tighter;
        ''' or by the operators ops only.</summary>
        Private Shared Function OperandStart(ByVal t As IList(Of String), ByVal j As Integer, Optional ByVal ops As String() = Nothing) As Integer
            Dim k As Integer = PrimaryStart(t, j)
            While k >= 2 AndAlso If(ops Is Nothing, IsArith(t(k - 1)), ops.Contains(t(k - 1))) AndAlso IsOperandEnd(t(k - 2))
                k = PrimaryStart(t, k - 2)
            End While
            If k >= 1 AndAlso (t(k - 1) = "-" OrElse t(k - 1) = "+") AndAlso (k < 2 OrElse Not IsOperandEnd(t(k - 2))) Then k -= 1
            Return k
        End Function
        Private Shared Function OperandEnd(ByVal t As IList(Of String), ByVal j As Integer, Optional ByVal ops As String() = Nothing) As Integer
            Dim k As Integer = PrimaryEnd(t, j)
            While k + 2 < t.Count AndAlso If(ops Is Nothing, IsArith(t(k + 1)), ops.Contains(t(k + 1)))
                k = PrimaryEnd(t, k + 2)
            End While
            Return k
        End Function
        ''' <summary>True for an operand that gives text: a literal, a text function, an iif or switch
        ''' with a text result, or a bracketed expression that joins text.</summary>
        Private Shared Function IsText(ByVal t As IList(Of String), ByVal a As Integer, ByVal b As Integer) As Boolean
            If a = b Then Return t(a).StartsWith("'")
            If t(a) = "(" AndAlso Match(t, a) = b Then Return IsTextExpr(t, a + 1, b - 1)
            If b <= a + 1 OrElse t(a + 1) <> "(" OrElse Match(t, a + 1) <> b Then Return False
            If TextFunctions.Contains(t(a)) Then Return True
            Dim isSwitch As Boolean = t(a).Equals("switch", StringComparison.OrdinalIgnoreCase)
            If Not isSwitch AndAlso Not t(a).Equals("iif", StringComparison.OrdinalIgnoreCase) Then Return False
            Dim p As Integer = a + 2, n As Integer = 0
            For k As Integer = a + 2 To b
                If t(k) = "(" Then k = Match(t, k)
                If k = b OrElse t(k) = "," Then
                    ' The results: the 2nd and 3rd arguments of iif, every 2nd one of switch.
                    If n Mod 2 = 1 OrElse (n = 2 AndAlso Not isSwitch) Then
                        If IsTextExpr(t, p, k - 1) Then Return True
                    End If
                    n += 1
                    p = k + 1
                End If
            Next
            Return False
        End Function
        Private Shared Function IsTextExpr(ByVal t As IList(Of String), ByVal a As Integer, ByVal b As Integer) As Boolean
            If a > b Then Return False
            If PrimaryEnd(t, a) = b Then Return IsText(t, a, b)
            For k As Integer = a To b
                If t(k) = "(" Then k = Match(t, k)
                If t(k) = "||" Then Return True
            Next
            Return False
        End Function
        ''' <summary>For each column of a select, whether its expression gives text, as Jet types a
        ''' column by its expression; Nothing when the list doesn't hold count columns.</summary>
        Public Shared Function TextColumns(ByVal sql As String, ByVal count As Integer) As Boolean()
            Dim t = Tokenize(sql)
            If Up(t, 0) <> "SELECT" Then Return Nothing
            Dim first As Integer = If(Up(t, 1) = "DISTINCT", 2, 1)
            Dim fromAt As Integer = FindTop(t, "FROM", first)
            Dim items = SplitTop(Slice(t, first, If(fromAt < 0, t.Count, fromAt) - 1))
            If items.Count <> count Then Return Nothing
            Dim text(count - 1) As Boolean
            For i As Integer = 0 To count - 1
                Dim asAt As Integer = FindTop(items(i), "AS", 0)
                text(i) = IsTextExpr(items(i), 0, If(asAt < 0, items(i).Count, asAt) - 1)
            Next
            Return text
        End Function
        ''' <summary>Turns the operator at i into name(left, right); ops bind tighter. Returns
        ''' where the call starts.</summary>
        Private Shared Function ToCall(ByVal t As List(Of String), ByVal i As Integer, ByVal name As String, ByVal ops As String()) As Integer
            Dim s As Integer = OperandStart(t, i - 1, ops), e As Integer = OperandEnd(t, i + 1, ops)
            Dim c As New List(Of String) From {name, "("}
            c.AddRange(Slice(t, s, i - 1))
            c.Add(",")
            c.AddRange(Slice(t, i + 1, e))
            c.Add(")")
            t.RemoveRange(s, e - s + 1)
            t.InsertRange(s, c)
            Return s
        End Function

        ''' <summary>Text written as a date ('01/01/1900', '01-01-1900 00:00:00') takes the stored form,
        ''' in which the stand-in keeps dates and text written as a date; but compared with what Format
        ''' makes of a date it stays text, as in Jet.</summary>
        Private Shared Sub DateLiterals(ByVal t As List(Of String))
            For i As Integer = 0 To t.Count - 1
                If Not t(i).StartsWith("'") Then Continue For
                Dim s As String = t(i).Substring(1, t(i).Length - 2)
                Dim d As String = JetValue.DateTextToDb(s)
                If d = s Then Continue For
                If i >= 2 AndAlso Comparisons.Contains(t(i - 1)) AndAlso IsFormat(t, PrimaryStart(t, i - 2), i - 2) Then Continue For
                If i + 2 < t.Count AndAlso Comparisons.Contains(t(i + 1)) AndAlso IsFormat(t, i + 2, PrimaryEnd(t, i + 2)) Then Continue For
                t(i) = "'" & d & "'"
            Next
        End Sub
        Private Shared Function IsFormat(ByVal t As IList(Of String), ByVal a As Integer, ByVal b As Integer) As Boolean
            Return Up(t, a) = "FORMAT" AndAlso Up(t, a + 1) = "(" AndAlso Match(t, a + 1) = b
        End Function

        ''' <summary>Jet names, keywords and operators that SQLite spells otherwise.</summary>
        Private Shared Sub Rewrite(ByVal t As List(Of String))
            For i As Integer = 0 To t.Count - 1
                Select Case t(i).ToUpperInvariant()
                    Case "LEFT", "RIGHT", "ISNULL"
                        If Up(t, i + 1) = "(" Then t(i) = "jet" & t(i).ToLowerInvariant()
                    Case "TRUE"
                        t(i) = "-1"
                    Case "FALSE"
                        t(i) = "0"
                    Case "MOD"
                        t(i) = "%"
                    Case "DISTINCTROW"
                        t(i) = "DISTINCT"
                End Select
            Next
            ' SELECT TOP n ... becomes ... LIMIT n at the end of that select.
            For i As Integer = t.Count - 2 To 1 Step -1
                ' Jet's TOP n also returns every row tied with the nth row on the ORDER BY values,
                ' so it can give more than n rows; the LIMIT n made here gives at most n. A
                ' PERCENT after the number, which Jet reads as a share of the rows, is left where
                ' it stands.
                If Up(t, i) = "TOP" AndAlso Char.IsDigit(t(i + 1)(0)) AndAlso (Up(t, i - 1) = "SELECT" OrElse Up(t, i - 1) = "DISTINCT") Then
                    Dim n As String = t(i + 1)
                    t.RemoveRange(i, 2)
                    Dim e As Integer = i, d As Integer = 0
                    While e < t.Count
                        If t(e) = "(" Then d += 1
                        If t(e) = ")" Then d -= 1
                        If d < 0 Then Exit While
                        e += 1
                    End While
                    t.InsertRange(e, {"LIMIT", n})
                End If
            Next
            ' a \ b, Jet's integer division, becomes jetidiv(a, b); a - b becomes jetsub(a, b), which
            ' also takes days from a date and gives the days between two dates, as in Jet.
            Dim bs As Integer = t.IndexOf("\")
            While bs > 0
                ToCall(t, bs, "jetidiv", {"*", "/"})
                bs = t.IndexOf("\")
            End While
            If Up(t, 0) <> "CREATE" AndAlso Up(t, 0) <> "ALTER" Then
                Dim m As Integer = 1
                While m < t.Count - 1
                    If t(m) = "-" AndAlso IsOperandEnd(t(m - 1)) AndAlso Not (Char.IsDigit(t(m - 1)(0)) AndAlso Char.IsDigit(t(m + 1)(0))) Then
                        m = ToCall(t, m, "jetsub", {"*", "/", "%"})
                    Else
                        m += 1
                    End If
                End While
            End If
            ' a & b & c becomes jetcat(a, b, c): Null counts as '', numbers and dates as VB's CStr.
            Dim amp As Integer = t.IndexOf("&")
            While amp > 0
                Dim s As Integer = OperandStart(t, amp - 1)
                Dim parts As New List(Of String) From {"jetcat", "("}
                parts.AddRange(Slice(t, s, amp - 1))
                Dim e As Integer
                Do
                    e = OperandEnd(t, amp + 1)
                    parts.Add(",")
                    parts.AddRange(Slice(t, amp + 1, e))
                    amp = e + 1
                Loop While amp < t.Count AndAlso t(amp) = "&"
                parts.Add(")")
                t.RemoveRange(s, e - s + 1)
                t.InsertRange(s, parts)
                amp = t.IndexOf("&")
            End While
            ' + beside text, or in a chain that joins text, joins text (and gives Null with a Null), as in Jet.
            Dim joined As Boolean
            Do
                joined = False
                For i As Integer = 1 To t.Count - 2
                    If t(i) = "+" AndAlso IsOperandEnd(t(i - 1)) Then
                        Dim a As Integer = PrimaryStart(t, i - 1), b As Integer = PrimaryEnd(t, i + 1)
                        If IsText(t, a, i - 1) OrElse IsText(t, i + 1, b) OrElse (a > 0 AndAlso t(a - 1) = "||") OrElse (b + 1 < t.Count AndAlso t(b + 1) = "||") Then
                            t(i) = "||"
                            joined = True
                        End If
                    End If
                Next
            Loop While joined
        End Sub
#End Region

#Region "Statements"
        ''' <summary>An ORDER BY that ends a part of a UNION before the last is dropped: Jet takes it
        ''' and sorts the whole union by the last part's ORDER BY, which SQLite does too.</summary>
        Private Shared Sub UnionOrder(ByVal t As List(Of String))
            Dim u As Integer = t.FindIndex(Function(w) w.Equals("UNION", StringComparison.OrdinalIgnoreCase))
            While u > 0
                Dim d As Integer = 0, k As Integer = u - 1, orderAt As Integer = -1
                While k >= 0 AndAlso Not (d = 0 AndAlso (t(k) = "(" OrElse Up(t, k) = "UNION"))
                    If t(k) = ")" Then d += 1
                    If t(k) = "(" Then d -= 1
                    If d = 0 AndAlso Up(t, k) = "ORDER" AndAlso Up(t, k + 1) = "BY" Then orderAt = k
                    k -= 1
                End While
                If orderAt > 0 Then
                    t.RemoveRange(orderAt, u - orderAt)
                    u = orderAt
                End If
                u = t.FindIndex(u + 1, Function(w) w.Equals("UNION", StringComparison.OrdinalIgnoreCase))
            End While
        End Sub

        ''' <summary>Qualified names whose qualifier is not in scope at their level, as the program's
        ''' outer queries name the aliases inside their derived tables. In an ORDER BY such a name is
        ''' the output column of that name; elsewhere it is the column of the derived table that
        ''' holds the alias. Both as in Jet.</summary>
        Private Shared Sub InnerAliases(ByVal t As List(Of String))
            Dim s As Integer = -1
            Do
                s = t.FindIndex(s + 1, Function(w) w.Equals("SELECT", StringComparison.OrdinalIgnoreCase))
                If s < 0 Then Exit Do
                Dim fromAt As Integer = FindTop(t, "FROM", s + 1), fromEnd As Integer
                If fromAt < 0 Then Continue Do
                Dim derived As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                Dim scope = FromScope(t, fromAt, fromEnd, derived)
                Dim levelEnd As Integer = EndOfLevel(t, s)
                ' A correlated name of an enclosing select is in scope too.
                For p As Integer = 0 To s - 1
                    If Up(t, p) = "SELECT" AndAlso EndOfLevel(t, p) > s AndAlso FindTop(t, "FROM", p + 1) > 0 Then scope.UnionWith(FromScope(t, FindTop(t, "FROM", p + 1), 0, Nothing))
                Next
                ' The names that the subqueries of this select define for themselves.
                Dim inner As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
                For n As Integer = s + 1 To levelEnd - 1
                    If (n < fromAt OrElse n >= fromEnd) AndAlso Up(t, n) = "SELECT" AndAlso FindTop(t, "FROM", n + 1) > 0 Then inner.UnionWith(FromScope(t, FindTop(t, "FROM", n + 1), 0, Nothing))
                Next
                Dim orderAt As Integer = FindTop(t, "ORDER", fromEnd)
                If FindTop(t, "UNION", s + 1) >= 0 OrElse (s > 0 AndAlso Up(t, s - 1).StartsWith("UNION")) OrElse Up(t, s - 2) = "UNION" Then orderAt = -1
                Dim into As Integer = FindTop(t, "INTO", s + 1)
                Dim first As Integer = s + If(Up(t, s + 1).StartsWith("DISTINCT"), 2, 1)
                If Up(t, first) = "TOP" Then first += 2
                Dim items = SplitTop(Slice(t, first, If(into > 0 AndAlso into < fromAt, into, fromAt) - 1))
                Dim j As Integer = s + 1
                While j + 2 < levelEnd
                    If j = fromAt Then
                        j = fromEnd
                        Continue While
                    End If
                    Dim q As String = Unbracket(t(j))
                    If IsName(t(j)) AndAlso t(j + 1) = "." AndAlso IsName(t(j + 2)) AndAlso t(j - 1) <> "." AndAlso Not scope.Contains(q) AndAlso Not inner.Contains(q) Then
                        Dim expr = If(orderAt > 0 AndAlso j > orderAt, OutputColumn(items, Unbracket(t(j + 2))), Nothing)
                        If expr IsNot Nothing Then
                            t.RemoveRange(j, 3)
                            t.InsertRange(j, expr)
                            levelEnd += expr.Count - 3
                            j += expr.Count - 1
                        ElseIf derived.ContainsKey(q) Then
                            t(j) = derived(q)
                        End If
                    End If
                    j += 1
                End While
            Loop
        End Sub

        ''' <summary>The index of the ) that closes the level of s, or the end.</summary>
        Private Shared Function EndOfLevel(ByVal t As IList(Of String), ByVal s As Integer) As Integer
            Dim d As Integer = 0
            For i As Integer = s To t.Count - 1
                If t(i) = "(" Then d += 1
                If t(i) = ")" Then d -= 1
                If d < 0 Then Return i
            Next
            Return t.Count
        End Function

        ''' <summary>The tables and aliases of the FROM clause at fromAt, not those inside its
        ''' subqueries; derived gets the names in scope inside each derived table, with its alias.</summary>
        Private Shared Function FromScope(ByVal t As List(Of String), ByVal fromAt As Integer, ByRef fromEnd As Integer, ByVal derived As Dictionary(Of String, String)) As HashSet(Of String)
            fromEnd = EndOfLevel(t, fromAt)
            For Each w In {"WHERE", "GROUP", "HAVING", "ORDER", "UNION"}
                Dim k As Integer = FindTop(t, w, fromAt)
                If k > 0 AndAlso k < fromEnd Then fromEnd = k
            Next
            Dim scope As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For i As Integer = fromAt + 1 To fromEnd - 1
                If t(i) = "(" AndAlso Up(t, i + 1) = "SELECT" Then
                    Dim m As Integer = Match(t, i), innerFrom As Integer = FindTop(t, "FROM", i + 2)
                    Dim a As Integer = m + If(Up(t, m + 1) = "AS", 2, 1)
                    If derived IsNot Nothing AndAlso innerFrom > 0 AndAlso a < fromEnd AndAlso IsName(t(a)) Then
                        For Each n In FromScope(t, innerFrom, 0, Nothing)
                            derived(n) = t(a)
                        Next
                    End If
                    i = m
                ElseIf IsName(t(i)) Then
                    scope.Add(Unbracket(t(i)))
                End If
            Next
            Return scope
        End Function

        ''' <summary>The expression of the output column named col, or Nothing.</summary>
        Private Shared Function OutputColumn(ByVal items As List(Of List(Of String)), ByVal col As String) As List(Of String)
            For Each item In items
                Dim asAt As Integer = FindTop(item, "AS", 0)
                If Not Unbracket(item(item.Count - 1)).Equals(col, StringComparison.OrdinalIgnoreCase) OrElse
                   (asAt < 0 AndAlso item.Count > 1 AndAlso item(item.Count - 2) <> ".") Then Continue For
                Dim expr As New List(Of String)(If(asAt > 0, Slice(item, 0, asAt - 1), item))
                If expr.Count > 1 AndAlso Not (expr.Count = 3 AndAlso expr(1) = ".") Then
                    expr.Insert(0, "(")
                    expr.Add(")")
                End If
                Return expr
            Next
            Return Nothing
        End Function

        ''' <summary>SELECT ... INTO t: the table takes the declared types of the columns, and
        ''' datetime, double or text for computed ones, from the values the select returns.</summary>
        Private Shared Function MakeTable(ByVal t As List(Of String), ByVal into As Integer, ByVal cmd As OleDbCommand) As List(Of String)
            Dim table As String = t(into + 1)
            t.RemoveRange(into, 2)
            Dim sel As String = Join(t)
            Dim cols As New List(Of String)
            Using c = cmd.Sqlite(sel), r = c.ExecuteReader()
                Dim n As Integer = r.FieldCount
                Dim kinds(n - 1) As String
                For i As Integer = 0 To n - 1
                    kinds(i) = r.GetDataTypeName(i)
                Next
                While r.Read()
                    For i As Integer = 0 To n - 1
                        If r.GetDataTypeName(i) <> "" OrElse r.IsDBNull(i) OrElse kinds(i) = "text" Then Continue For
                        Dim v As Object = r.GetValue(i)
                        Dim k As String = If(TypeOf v Is String, If(JetValue.IsStoredDate(CStr(v)), "datetime", "text"), If(TypeOf v Is Byte(), "LongBinary", "double"))
                        kinds(i) = If(kinds(i) = "" OrElse kinds(i) = k, k, "text")
                    Next
                End While
                Dim seen As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
                For i As Integer = 0 To n - 1
                    Dim name As String = r.GetName(i)
                    While Not seen.Add(name)
                        name &= "1"
                    End While
                    Dim decl As String = kinds(i)
                    Dim baseType As String = decl.Split("("c)(0).Trim()
                    If baseType.Equals("counter", StringComparison.OrdinalIgnoreCase) Then decl = "integer"
                    If TextTypes.Contains(baseType) Then decl &= " COLLATE NOCASE"
                    cols.Add("[" & name & "] " & decl)
                Next
            End Using
            Return New List(Of String) From {"CREATE TABLE " & table & " (" & String.Join(", ", cols) & ")", Created, "INSERT INTO " & table & " " & sel}
        End Function

        ''' <summary>DELETE a.* FROM a INNER JOIN b ... deletes the rows of a that the join selects;
        ''' DELETE FROM t a WHERE ... takes the alias with AS, which SQLite wants there.</summary>
        Private Shared Function Delete(ByVal t As List(Of String)) As List(Of String)
            Dim from As Integer = FindTop(t, "FROM", 1)
            If from = 1 AndAlso t.Count > 3 AndAlso IsName(t(3)) Then t.Insert(3, "AS")
            If from <= 1 Then Return t
            Dim target = Slice(t, 1, from - 1)
            Dim rest = Slice(t, from + 1, t.Count - 1)
            If target.Count = 1 AndAlso target(0) = "*" Then
                t.RemoveAt(1)
                Return t
            End If
            Dim tgt As String = target(0)
            Dim table As String = Nothing
            For j As Integer = 0 To rest.Count - 1
                If Not IsName(rest(j)) OrElse (j > 0 AndAlso rest(j - 1) = ".") OrElse Up(rest, j + 1) = "." Then Continue For
                Dim nxt As Integer = If(Up(rest, j + 1) = "AS", j + 2, j + 1)
                If Unbracket(rest(j)).Equals(Unbracket(tgt), StringComparison.OrdinalIgnoreCase) OrElse
                   (nxt < rest.Count AndAlso IsName(rest(nxt)) AndAlso Unbracket(rest(nxt)).Equals(Unbracket(tgt), StringComparison.OrdinalIgnoreCase)) Then
                    table = rest(j)
                    Exit For
                End If
            Next
            If table Is Nothing Then Return t
            Dim r As New List(Of String) From {"DELETE", "FROM", table, "WHERE", "rowid", "IN", "(", "SELECT", tgt, ".", "rowid", "FROM"}
            r.AddRange(rest)
            r.Add(")")
            Return r
        End Function

        ''' <summary>UPDATE a INNER JOIN b ON c SET a.x = b.y WHERE w becomes
        ''' UPDATE a SET x = b.y FROM b WHERE (c) AND (w).</summary>
        Private Shared Function Update(ByVal t As List(Of String)) As List(Of String)
            Dim setAt As Integer = FindTop(t, "SET", 1)
            If setAt < 0 Then Return t
            Dim whereAt As Integer = FindTop(t, "WHERE", setAt)
            Dim items = SplitTop(Slice(t, setAt + 1, If(whereAt < 0, t.Count, whereAt) - 1))
            Dim qualifier As String = Nothing
            For Each item In items
                Dim eq As Integer = item.IndexOf("=")
                If eq > 1 Then
                    If qualifier Is Nothing AndAlso item(1) = "." Then qualifier = Unbracket(item(0))
                    item.RemoveRange(0, eq - 1)
                End If
            Next
            Dim sets As New List(Of String)
            For Each item In items
                If sets.Count > 0 Then sets.Add(",")
                sets.AddRange(item)
            Next
            Dim where = If(whereAt < 0, New List(Of String), Slice(t, whereAt + 1, t.Count - 1))
            Dim j = Slice(t, 1, setAt - 1)
            Dim r As New List(Of String) From {"UPDATE"}
            If Not j.Exists(Function(s) s.Equals("JOIN", StringComparison.OrdinalIgnoreCase)) Then
                r.AddRange(j)
                r.Add("SET")
                r.AddRange(sets)
                If whereAt >= 0 Then r.AddRange(Slice(t, whereAt, t.Count - 1))
                Return r
            End If
            ' The join: tables with their aliases, and the ON conditions.
            Dim tables As New List(Of List(Of String)), conds As New List(Of List(Of String))
            Dim p As Integer = 0
            Do
                While p < j.Count AndAlso (j(p) = "(" OrElse j(p) = ")" OrElse Keywords.Contains(j(p)) AndAlso Up(j, p) <> "ON")
                    p += 1
                End While
                If p >= j.Count Then Exit Do
                If Up(j, p) = "ON" Then
                    Dim c As New List(Of String), d As Integer = 0
                    p += 1
                    While p < j.Count
                        If j(p) = "(" Then d += 1
                        If j(p) = ")" Then
                            If d = 0 Then Exit While
                            d -= 1
                        End If
                        If d = 0 AndAlso (Up(j, p) = "INNER" OrElse Up(j, p) = "JOIN") Then Exit While
                        c.Add(j(p))
                        p += 1
                    End While
                    conds.Add(c)
                Else
                    Dim tr As New List(Of String) From {j(p)}
                    p += 1
                    If Up(j, p) = "AS" Then p += 1
                    If p < j.Count AndAlso IsName(j(p)) Then
                        tr.AddRange({"AS", j(p)})
                        p += 1
                    End If
                    tables.Add(tr)
                End If
            Loop
            Dim target = tables.Find(Function(x) qualifier IsNot Nothing AndAlso Unbracket(x(x.Count - 1)).Equals(qualifier, StringComparison.OrdinalIgnoreCase))
            If target Is Nothing Then target = tables(0)
            r.AddRange(target)
            r.Add("SET")
            r.AddRange(sets)
            r.Add("FROM")
            Dim first As Boolean = True
            For Each x In tables
                If x Is target Then Continue For
                If Not first Then r.Add(",")
                r.AddRange(x)
                first = False
            Next
            r.Add("WHERE")
            For Each c In conds
                r.Add("(")
                r.AddRange(c)
                r.AddRange({")", "AND"})
            Next
            If where.Count = 0 Then
                r.Add("1")
            Else
                r.Add("(")
                r.AddRange(where)
                r.Add(")")
            End If
            Return r
        End Function

        ''' <summary>TRANSFORM agg SELECT ... PIVOT p [IN (v, ...)]: one column per value of p,
        ''' taking the values from the data when no IN list gives them.</summary>
        Private Shared Function Crosstab(ByVal t As List(Of String), ByVal cmd As OleDbCommand) As List(Of String)
            Dim selAt As Integer = FindTop(t, "SELECT", 1)
            Dim pivAt As Integer = FindTop(t, "PIVOT", selAt)
            Dim agg = Slice(t, 1, selAt - 1)
            Dim asAt As Integer = FindTop(agg, "AS", 0)
            If asAt >= 0 Then agg = Slice(agg, 0, asAt - 1)
            Dim sel = Slice(t, selAt, pivAt - 1)
            Dim piv = Slice(t, pivAt + 1, t.Count - 1)
            Dim inAt As Integer = FindTop(piv, "IN", 0)
            Dim values As New List(Of Object)
            If inAt >= 0 Then
                For Each item In SplitTop(Slice(piv, inAt + 2, Match(piv, inAt + 1) - 1))
                    values.Add(If(item(0).StartsWith("'"), item(0).Trim("'"c).Replace("''", "'"), item(0)))
                Next
                piv = Slice(piv, 0, inAt - 1)
            Else
                Dim fromAt As Integer = FindTop(sel, "FROM", 1)
                Dim endAt As Integer = sel.Count
                For Each w In {"GROUP", "ORDER"}
                    Dim k As Integer = FindTop(sel, w, fromAt)
                    If k > 0 Then endAt = Math.Min(endAt, k)
                Next
                Using c = cmd.Sqlite("SELECT DISTINCT " & Join(piv) & " " & Join(Slice(sel, fromAt, endAt - 1)) & " ORDER BY 1"), r = c.ExecuteReader()
                    While r.Read()
                        If Not r.IsDBNull(0) Then values.Add(r.GetValue(0))
                    End While
                End Using
            End If
            Dim cols As New List(Of String)
            For Each v In values
                Dim lit As String = If(TypeOf v Is Long OrElse TypeOf v Is Double, Convert.ToString(v, CultureInfo.InvariantCulture), "'" & v.ToString().Replace("'", "''") & "'")
                cols.Add(",")
                For i As Integer = 0 To agg.Count - 1
                    If Aggregates.Contains(agg(i)) AndAlso Up(agg, i + 1) = "(" Then
                        Dim m As Integer = Match(agg, i + 1)
                        ' The rows of the column's value only, as Jet: First of a CASE would take the group's first
                        ' row, which is Null in every column but the one of its own value.
                        cols.AddRange(Slice(agg, i, m))
                        cols.AddRange({"FILTER", "(", "WHERE"})
                        cols.AddRange(piv)
                        cols.AddRange({"=", lit, ")"})
                        i = m
                    Else
                        cols.Add(agg(i))
                    End If
                Next
                cols.AddRange({"AS", "[" & v.ToString() & "]"})
            Next
            sel.InsertRange(FindTop(sel, "FROM", 1), cols)
            Return sel
        End Function

        Private Shared Function CreateTable(ByVal t As List(Of String)) As List(Of String)
            Dim open As Integer = t.IndexOf("(")
            Dim close As Integer = Match(t, open)
            Dim extra As New List(Of String)
            Dim r = Slice(t, 0, open)
            Dim first As Boolean = True
            For Each def In SplitTop(Slice(t, open + 1, close - 1))
                If Not first Then r.Add(",")
                r.AddRange(ColumnDef(def, t(2), extra))
                first = False
            Next
            r.AddRange(Slice(t, close, t.Count - 1))
            extra.Insert(0, Join(r))
            extra.Add(Created)
            Return extra
        End Function

        ''' <summary>ALTER TABLE t ADD [COLUMN] a type, b type: one statement a column. A counter
        ''' column numbers the rows already there.</summary>
        Private Shared Function AlterAdd(ByVal t As List(Of String)) As List(Of String)
            Dim p As Integer = If(Up(t, 4) = "COLUMN", 5, 4)
            Dim defs = Slice(t, p, t.Count - 1)
            If defs(0) = "(" AndAlso Match(defs, 0) = defs.Count - 1 Then defs = Slice(defs, 1, defs.Count - 2)
            Dim r As New List(Of String)
            For Each def In SplitTop(defs)
                Dim extra As New List(Of String)
                r.Add("ALTER TABLE " & t(2) & " ADD COLUMN " & Join(ColumnDef(def, t(2), extra)))
                If def(1) = "counter" Then r.Add("UPDATE " & t(2) & " SET " & def(0) & " = rowid")
                r.AddRange(extra)
            Next
            Return r
        End Function

        ''' <summary>One column of Jet DDL: no WITH COMPRESSION, text compares without case, a
        ''' counter is filled and a Yes/No kept as Jet keeps it by triggers (added to extra), DEFAULT
        ''' now() is the local time.</summary>
        Private Shared Function ColumnDef(ByVal def As List(Of String), ByVal table As String, ByVal extra As List(Of String)) As List(Of String)
            If def.Count < 2 OrElse {"CONSTRAINT", "PRIMARY", "FOREIGN", "UNIQUE", "CHECK"}.Contains(Up(def, 0)) Then Return def
            For i As Integer = def.Count - 2 To 0 Step -1
                If Up(def, i) = "WITH" AndAlso Up(def, i + 1).StartsWith("COMP") Then def.RemoveRange(i, 2)
            Next
            Dim typ As String = Unbracket(def(1)).ToUpperInvariant()
            If typ = "COUNTER" OrElse typ = "AUTOINCREMENT" Then
                def(1) = "counter"
                For i As Integer = def.Count - 2 To 2 Step -1
                    If Up(def, i) = "NOT" AndAlso Up(def, i + 1) = "NULL" Then def.RemoveRange(i, 2)
                Next
                ' Jet does not give out an AutoNumber again once its row is deleted. MAX + 1 here
                ' hands the number of a deleted last row to the next insert.
                extra.Add("CREATE TRIGGER [" & Unbracket(table) & "_" & Unbracket(def(0)) & "_counter] AFTER INSERT ON " & table &
                          " FOR EACH ROW WHEN NEW." & def(0) & " IS NULL BEGIN UPDATE " & table & " SET " & def(0) &
                          " = (SELECT IFNULL(MAX(" & def(0) & "), 0) + 1 FROM " & table & ") WHERE rowid = NEW.rowid; END")
            ElseIf TextTypes.Contains(typ) Then
                ' Jet keeps a Memo as text; SQLite takes a type named neither CHAR nor TEXT as numeric (0201234567 would be kept as 201234567).
                If Not typ.Contains("CHAR") AndAlso Not typ.Contains("TEXT") Then def(1) = "text"
                ' SQLite's NOCASE folds only the ASCII letters A to Z, so 'é' and 'É' still differ
                ' here. Jet's text comparison also ignores case for accented letters.
                def.InsertRange(If(Up(def, 2) = "(", Match(def, 2) + 1, 2), {"COLLATE", "NOCASE"})
            ElseIf typ = "YESNO" Then
                ' Jet keeps any value but 0 given to a Yes/No field as True, -1.
                For Each e In {"INSERT", "UPDATE OF " & def(0)}
                    extra.Add("CREATE TRIGGER [" & Unbracket(table) & "_" & Unbracket(def(0)) & "_" & e.Split(" "c)(0).ToLowerInvariant() & "] AFTER " & e & " ON " & table &
                              " FOR EACH ROW WHEN NEW." & def(0) & " NOT IN (0, -1) BEGIN UPDATE " & table & " SET " & def(0) & " = -1 WHERE rowid = NEW.rowid; END")
                Next
            End If
            Dim dflt As Integer = def.FindIndex(Function(s) s.Equals("DEFAULT", StringComparison.OrdinalIgnoreCase))
            If dflt > 0 AndAlso Up(def, dflt + 1) = "NOW" AndAlso Up(def, dflt + 2) = "(" Then
                def.RemoveRange(dflt + 1, 3)
                def.InsertRange(dflt + 1, {"(", "datetime", "(", "'now'", ",", "'localtime'", ")", ")"})
            End If
            Return def
        End Function
#End Region
    End Class

End Namespace
