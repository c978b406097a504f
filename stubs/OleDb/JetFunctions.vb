' Part of the System.Data.OleDb stand-in: the Jet functions that the program's SQL calls,
' registered as SQLite functions that call Visual Basic's own. Dates travel as stored text
' 'yyyy-MM-dd HH:mm:ss'; Jet's True is -1.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Jet's query functions are carried out on SQLite by Visual Basic's own functions, with dates
    ''' stored as text in the yyyy-MM-dd HH:mm:ss form and Jet's True given as -1. JetValue turns
    ''' values both ways between that stored form and Visual Basic types, and it builds Jet's
    ''' Format, whose named formats and date tokens become a .NET date pattern. Each scalar function
    ''' first has its arguments passed through Arg, so that a Null arrives as Nothing and stored
    ''' date text as Date, then has its Calc result turned back into a storable value by Db.
    ''' </summary>
    Friend Module JetValue
        Private ReadOnly StoredDate As New Regex("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d$")
        Private ReadOnly DateText As New Regex("^(\d{1,2}[-/.]\d{1,2}[-/.]\d{4}|\d{4}[-/]\d{1,2}[-/]\d{1,2})( \d{1,2}:\d\d(:\d\d)?( ?[AaPp][Mm])?)?$")

        Public Function ToDb(ByVal d As Date) As String
            Return d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function
        Public Function IsStoredDate(ByVal s As String) As Boolean
            Return StoredDate.IsMatch(s)
        End Function
        ''' <summary>Text written as a date ('01/01/1900', '1900-01-01 00:00:00') in the stored
        ''' form, so that it compares with date columns as Jet compares it; other text unchanged.</summary>
        Public Function DateTextToDb(ByVal s As String) As String
            If Not DateText.IsMatch(s) OrElse Not IsDate(s) Then Return s
            Return ToDb(CDate(s))
        End Function
        ''' <summary>A stored date, a date in the user's format or a date serial as Date.</summary>
        Public Function AsDate(ByVal v As Object) As Date?
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
            If TypeOf v Is Date Then Return CDate(v)
            If TypeOf v Is String Then
                Dim s As String = CStr(v).Trim()
                If IsStoredDate(s) Then Return Date.ParseExact(s, "yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
                If IsDate(s) Then Return CDate(s)
                Return Nothing
            End If
            If TypeOf v Is Byte() Then Return Nothing
            Return Date.FromOADate(CDbl(v))
        End Function
        ''' <summary>An argument as Visual Basic sees it: Nothing for Null, Date for a stored date.</summary>
        Public Function Arg(ByVal v As Object) As Object
            If TypeOf v Is DBNull Then Return Nothing
            If TypeOf v Is String AndAlso IsStoredDate(CStr(v)) Then Return AsDate(v).Value
            Return v
        End Function
        Public Function Bool(ByVal b As Boolean) As Object
            Return If(b, -1L, 0L)
        End Function
        Public Function Db(ByVal v As Object) As Object
            If v Is Nothing Then Return DBNull.Value
            If TypeOf v Is Date Then Return ToDb(CDate(v))
            If TypeOf v Is Boolean Then Return Bool(CBool(v))
            If TypeOf v Is Integer OrElse TypeOf v Is Short Then Return CLng(v)
            If TypeOf v Is Single OrElse TypeOf v Is Decimal Then Return CDbl(v)
            Return v
        End Function
        Public Function AsText(ByVal v As Object) As String
            Return CStr(Arg(v))
        End Function
        Public Function DateArg(ByVal v As Object) As Date
            Dim d = AsDate(v)
            If Not d.HasValue Then Throw New InvalidCastException("Type mismatch")
            Return d.Value
        End Function

        ''' <summary>Jet's Format: named formats, VB date tokens (m is the month unless it follows
        ''' h or precedes s, n the minute, w and ww the weekday and week), numbers as VB's Format.</summary>
        Public Function JetFormat(ByVal v As Object, ByVal fmt As String) As Object
            If v Is Nothing Then Return Nothing
            Dim f As String = If(fmt, "")
            Dim d As Date? = Nothing
            If TypeOf v Is Date OrElse (TypeOf v Is String AndAlso Not IsNumeric(v)) Then d = AsDate(v)
            If Not d.HasValue Then
                If f = "" OrElse Not IsNumeric(v) Then Return CStr(v)
                Return Strings.Format(CDbl(v), f)
            End If
            Dim dt As Date = d.Value
            ' Jet's Medium Date named format has no case here, so it falls through to the token
            ' loop and is read as date tokens and literal letters, not as Jet's named format.
            Select Case f.ToLowerInvariant()
                Case "", "general date"
                    Return CStr(dt)
                Case "short date"
                    Return dt.ToString(CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern)
                Case "long date"
                    Return dt.ToString(CultureInfo.CurrentCulture.DateTimeFormat.LongDatePattern)
                Case "short time"
                    Return dt.ToString("HH:mm")
                Case "medium time"
                    Return dt.ToString("hh:mm tt")
                Case "long time"
                    Return dt.ToString(CultureInfo.CurrentCulture.DateTimeFormat.LongTimePattern)
            End Select
            Dim ampm As Boolean = f.IndexOf("am/pm", StringComparison.OrdinalIgnoreCase) >= 0
            Dim sb As New StringBuilder()
            Dim lastWasHour As Boolean = False
            Dim i As Integer = 0
            While i < f.Length
                Dim c As Char = Char.ToLowerInvariant(f(i))
                Dim n As Integer = 1
                While i + n < f.Length AndAlso Char.ToLowerInvariant(f(i + n)) = c AndAlso "dmyhnswq".IndexOf(c) >= 0
                    n += 1
                End While
                Select Case c
                    Case "d"c
                        ' Jet reads ddddd as the short date and dddddd as the long date, but here
                        ' any run of five or more d's is cut to dddd, which gives the full weekday
                        ' name.
                        sb.Append(New String("d"c, Math.Min(n, 4)))
                    Case "y"c
                        If n = 1 Then sb.Append(Lit(dt.DayOfYear.ToString())) Else sb.Append(If(n >= 4, "yyyy", "yy"))
                    Case "m"c
                        Dim rest As String = f.Substring(i + n).TrimStart(":"c, " "c)
                        If n <= 2 AndAlso (lastWasHour OrElse rest.StartsWith("s", StringComparison.OrdinalIgnoreCase)) Then
                            sb.Append(New String("m"c, n))
                        Else
                            sb.Append(New String("M"c, Math.Min(n, 4)))
                        End If
                    Case "n"c
                        sb.Append(New String("m"c, Math.Min(n, 2)))
                    Case "h"c
                        sb.Append(New String(If(ampm, "h"c, "H"c), Math.Min(n, 2)))
                    Case "s"c
                        sb.Append(New String("s"c, Math.Min(n, 2)))
                    Case "w"c
                        sb.Append(Lit(CStr(If(n = 1, Weekday(dt), DatePart(DateInterval.WeekOfYear, dt)))))
                    Case "q"c
                        sb.Append(Lit(CStr(DatePart(DateInterval.Quarter, dt))))
                    Case "a"c
                        ' Only am/pm is taken as a marker here. Jet also reads A/P and AMPM as
                        ' markers, but here their letters come out as literals, and each m in AMPM
                        ' is read as a month token.
                        If ampm AndAlso String.Compare(f, i, "am/pm", 0, 5, StringComparison.OrdinalIgnoreCase) = 0 Then
                            sb.Append("tt")
                            n = 5
                        Else
                            sb.Append(Lit(f(i)))
                        End If
                    Case "/"c, ":"c
                        sb.Append(f(i))
                    Case Else
                        sb.Append(Lit(f(i)))
                End Select
                If c <> ":"c AndAlso c <> " "c Then lastWasHour = (c = "h"c)
                i += n
            End While
            Dim pattern As String = sb.ToString()
            If pattern.Length = 1 Then pattern = "%" & pattern
            Return dt.ToString(pattern)
        End Function
        Private Function Lit(ByVal s As String) As String
            Dim sb As New StringBuilder()
            For Each c As Char In s
                sb.Append("\"c).Append(c)
            Next
            Return sb.ToString()
        End Function
    End Module

    ''' <summary>A scalar Jet function: Calc gets the arguments as Visual Basic values. An error
    ''' gives Null rather than unwinding through SQLite.</summary>
    Friend MustInherit Class JetFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args As Object()) As Object
            Try
                Dim a(args.Length - 1) As Object
                For i As Integer = 0 To args.Length - 1
                    a(i) = Arg(args(i))
                Next
                Return Db(Calc(a))
            Catch ex As Exception
                Return DBNull.Value
            End Try
        End Function
        Protected MustOverride Function Calc(ByVal a As Object()) As Object
        Protected Shared Function Null(ByVal a As Object()) As Boolean
            Return a.Length = 0 OrElse a(0) Is Nothing
        End Function
    End Class

    <SqliteFunction(Name:="cdate", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnCDate : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return If(Null(a), Nothing, CObj(DateArg(a(0))))
        End Function
    End Class
    <SqliteFunction(Name:="datevalue", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnDateValue : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return If(Null(a), Nothing, CObj(DateArg(a(0)).Date))
        End Function
    End Class
    <SqliteFunction(Name:="dateserial", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class FnDateSerial : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return DateSerial(CInt(a(0)), CInt(a(1)), CInt(a(2)))
        End Function
    End Class
    <SqliteFunction(Name:="dateadd", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class FnDateAdd : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            If a(1) Is Nothing OrElse a(2) Is Nothing Then Return Nothing
            Return DateAdd(CStr(a(0)), CDbl(a(1)), DateArg(a(2)))
        End Function
    End Class
    <SqliteFunction(Name:="datediff", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class FnDateDiff : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            If a(1) Is Nothing OrElse a(2) Is Nothing Then Return Nothing
            Dim dow = If(a.Length > 3, CType(CInt(a(3)), FirstDayOfWeek), FirstDayOfWeek.Sunday)
            Return DateDiff(CStr(a(0)), DateArg(a(1)), DateArg(a(2)), dow)
        End Function
    End Class
    <SqliteFunction(Name:="datepart", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class FnDatePart : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            If a(1) Is Nothing Then Return Nothing
            Dim dow = If(a.Length > 2, CType(CInt(a(2)), FirstDayOfWeek), FirstDayOfWeek.Sunday)
            Return DatePart(CStr(a(0)), DateArg(a(1)), dow)
        End Function
    End Class
    <SqliteFunction(Name:="day", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnDay : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return If(Null(a), Nothing, CObj(DateArg(a(0)).Day))
        End Function
    End Class
    <SqliteFunction(Name:="month", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnMonth : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return If(Null(a), Nothing, CObj(DateArg(a(0)).Month))
        End Function
    End Class
    <SqliteFunction(Name:="year", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnYear : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return If(Null(a), Nothing, CObj(DateArg(a(0)).Year))
        End Function
    End Class
    <SqliteFunction(Name:="weekday", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class FnWeekday : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return If(Null(a), Nothing, CObj(Weekday(DateArg(a(0)), If(a.Length > 1, CType(CInt(a(1)), FirstDayOfWeek), FirstDayOfWeek.Sunday))))
        End Function
    End Class
    <SqliteFunction(Name:="hour", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnHour : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return If(Null(a), Nothing, CObj(DateArg(a(0)).Hour))
        End Function
    End Class
    <SqliteFunction(Name:="minute", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnMinute : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return If(Null(a), Nothing, CObj(DateArg(a(0)).Minute))
        End Function
    End Class
    <SqliteFunction(Name:="date", Arguments:=0, FuncType:=FunctionType.Scalar)>
    Friend Class FnDate : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return Today
        End Function
    End Class
    <SqliteFunction(Name:="now", Arguments:=0, FuncType:=FunctionType.Scalar)>
    Friend Class FnNow : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return Now
        End Function
    End Class
    <SqliteFunction(Name:="time", Arguments:=0, FuncType:=FunctionType.Scalar)>
    Friend Class FnTime : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return Date.FromOADate(0).Add(Now.TimeOfDay)
        End Function
    End Class
    <SqliteFunction(Name:="format", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class FnFormat : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return JetFormat(a(0), If(a.Length > 1, CStr(a(1)), ""))
        End Function
    End Class
    <SqliteFunction(Name:="jetisnull", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnIsNull : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return a(0) Is Nothing
        End Function
    End Class
    <SqliteFunction(Name:="isnumeric", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnIsNumeric : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return a(0) IsNot Nothing AndAlso IsNumeric(a(0))
        End Function
    End Class
    <SqliteFunction(Name:="isdate", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnIsDate : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return a(0) IsNot Nothing AndAlso IsDate(a(0))
        End Function
    End Class
    <SqliteFunction(Name:="nz", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class FnNz : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return If(a(0), If(a.Length > 1, a(1), ""))
        End Function
    End Class
    <SqliteFunction(Name:="switch", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class FnSwitch : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            For i As Integer = 0 To a.Length - 2 Step 2
                If a(i) IsNot Nothing AndAlso CDbl(a(i)) <> 0 Then Return a(i + 1)
            Next
            Return Nothing
        End Function
    End Class
    <SqliteFunction(Name:="val", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnVal : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return If(Null(a), Nothing, CObj(Val(CStr(a(0)))))
        End Function
    End Class
    <SqliteFunction(Name:="len", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnLen : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return If(Null(a), Nothing, CObj(Len(CStr(a(0)))))
        End Function
    End Class
    <SqliteFunction(Name:="mid", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class FnMid : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            If Null(a) Then Return Nothing
            Return If(a.Length > 2, Mid(CStr(a(0)), CInt(a(1)), CInt(a(2))), Mid(CStr(a(0)), CInt(a(1))))
        End Function
    End Class
    <SqliteFunction(Name:="jetleft", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class FnLeft : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return If(Null(a), Nothing, Strings.Left(CStr(a(0)), CInt(a(1))))
        End Function
    End Class
    <SqliteFunction(Name:="jetright", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class FnRight : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return If(Null(a), Nothing, Strings.Right(CStr(a(0)), CInt(a(1))))
        End Function
    End Class
    <SqliteFunction(Name:="instr", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class FnInStr : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            If a.Length = 2 Then Return If(Null(a) OrElse a(1) Is Nothing, Nothing, CObj(InStr(CStr(a(0)), CStr(a(1)), CompareMethod.Text)))
            Return If(a(1) Is Nothing OrElse a(2) Is Nothing, Nothing, CObj(InStr(CInt(a(0)), CStr(a(1)), CStr(a(2)), CompareMethod.Text)))
        End Function
    End Class
    <SqliteFunction(Name:="string", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class FnString : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Dim c As Char = If(TypeOf a(1) Is String, CStr(a(1))(0), ChrW(CInt(a(1))))
            Return New String(c, CInt(a(0)))
        End Function
    End Class
    <SqliteFunction(Name:="space", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnSpace : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return Space(CInt(a(0)))
        End Function
    End Class
    <SqliteFunction(Name:="ucase", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnUCase : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return If(Null(a), Nothing, UCase(AsText(a(0))))
        End Function
    End Class
    <SqliteFunction(Name:="lcase", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnLCase : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return If(Null(a), Nothing, LCase(AsText(a(0))))
        End Function
    End Class
    <SqliteFunction(Name:="cstr", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnCStr : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return If(Null(a), Nothing, CStr(a(0)))
        End Function
    End Class
    <SqliteFunction(Name:="str", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnStr : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return If(Null(a), Nothing, Str(a(0)))
        End Function
    End Class
    <SqliteFunction(Name:="cint", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnCInt : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return CInt(a(0))
        End Function
    End Class
    <SqliteFunction(Name:="clng", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnCLng : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return CLng(a(0))
        End Function
    End Class
    <SqliteFunction(Name:="cdbl", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnCDbl : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return CDbl(a(0))
        End Function
    End Class
    <SqliteFunction(Name:="int", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnInt : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return If(Null(a), Nothing, CObj(Int(CDbl(a(0)))))
        End Function
    End Class
    <SqliteFunction(Name:="round", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class FnRound : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return If(Null(a), Nothing, CObj(Math.Round(CDbl(a(0)), If(a.Length > 1, CInt(a(1)), 0))))
        End Function
    End Class
    <SqliteFunction(Name:="chr", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnChr : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            Return If(Null(a), Nothing, CStr(Chr(CInt(a(0)))))
        End Function
    End Class
    ''' <summary>Jet's \: both sides rounded to whole numbers, the quotient truncated.</summary>
    <SqliteFunction(Name:="jetidiv", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class FnIntDiv : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            If a(0) Is Nothing OrElse a(1) Is Nothing Then Return Nothing
            Return CLng(a(0)) \ CLng(a(1))
        End Function
    End Class
    ''' <summary>Jet's -: a date less days is a date, a date less a date the days between.</summary>
    <SqliteFunction(Name:="jetsub", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class FnSubtract : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            If a(0) Is Nothing OrElse a(1) Is Nothing Then Return Nothing
            If TypeOf a(0) Is Date AndAlso TypeOf a(1) Is Date Then Return CDate(a(0)).ToOADate() - CDate(a(1)).ToOADate()
            If TypeOf a(0) Is Date Then Return Date.FromOADate(CDate(a(0)).ToOADate() - CDbl(a(1)))
            Return a(0) - a(1)
        End Function
    End Class
    ''' <summary>Jet's &amp;: Null is '', numbers and dates as CStr; all Null gives Null.</summary>
    <SqliteFunction(Name:="jetcat", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class FnConcat : Inherits JetFunction
        Protected Overrides Function Calc(ByVal a As Object()) As Object
            If Array.TrueForAll(a, Function(x) x Is Nothing) Then Return Nothing
            Dim sb As New StringBuilder()
            For Each x In a
                If x IsNot Nothing Then sb.Append(CStr(x))
            Next
            Return sb.ToString()
        End Function
    End Class

    ''' <summary>Jet's First and Last aggregates.</summary>
    <SqliteFunction(Name:="first", Arguments:=1, FuncType:=FunctionType.Aggregate)>
    Friend Class FnFirst : Inherits SqliteFunction
        Public Overrides Sub [Step](ByVal args As Object(), ByVal stepNumber As Integer, ByRef contextData As Object)
            If stepNumber = 1 Then contextData = args(0)
        End Sub
        Public Overrides Function Final(ByVal contextData As Object) As Object
            Return If(contextData, DBNull.Value)
        End Function
    End Class
    <SqliteFunction(Name:="last", Arguments:=1, FuncType:=FunctionType.Aggregate)>
    Friend Class FnLast : Inherits SqliteFunction
        Public Overrides Sub [Step](ByVal args As Object(), ByVal stepNumber As Integer, ByRef contextData As Object)
            contextData = args(0)
        End Sub
        Public Overrides Function Final(ByVal contextData As Object) As Object
            Return If(contextData, DBNull.Value)
        End Function
    End Class

End Namespace
