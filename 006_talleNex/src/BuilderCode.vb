''' <summary>
''' Connection strings that the import forms open through OleDb.
''' </summary>
Module BuilderCode
    ''' <summary>
    ''' An Excel 97-2003 workbook read through Jet's Excel driver, first row as column names and
    ''' every column as text, so its sheets are tables such as [RecordTable$].
    ''' </summary>
    Public Function ConnectionString(ByVal strFileName As String) As String
        Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFileName & ";Extended Properties=""Excel 8.0;HDR=Yes;IMEX=1"""
    End Function
End Module
