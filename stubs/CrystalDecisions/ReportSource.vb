' Stand-in for Crystal Reports (CrystalDecisions.ReportSource), a report engine and renderer that
' can't be had here: the rows of a report source as text, for the viewer, its printout and the
' exports, which write every format as comma-separated values.

Namespace Global.CrystalDecisions.ReportSource

    Public NotInheritable Class ReportRows

        Private Sub New()
        End Sub

        ''' <summary>A value as it is shown; images and other binary data show nothing.</summary>
        Public Shared Function CellText(ByVal value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull OrElse TypeOf value Is Byte() Then Return ""
            Return value.ToString
        End Function

        Public Shared Function CsvField(ByVal text As String) As String
            If text.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0 Then Return text
            Return """" & text.Replace("""", """""") & """"
        End Function

        ''' <summary>The column names, then the rows from firstRow up to (not with) lastRow, one line each.</summary>
        Public Shared Sub Write(ByVal writer As TextWriter, ByVal table As DataTable, ByVal firstRow As Integer, ByVal lastRow As Integer)
            If table Is Nothing Then Return
            writer.WriteLine(String.Join(",", table.Columns.Cast(Of DataColumn).Select(Function(c) CsvField(c.ColumnName))))
            For i As Integer = Math.Max(0, firstRow) To Math.Min(lastRow, table.Rows.Count) - 1
                writer.WriteLine(String.Join(",", table.Rows(i).ItemArray.Select(Function(v) CsvField(CellText(v)))))
            Next
        End Sub
    End Class

End Namespace
