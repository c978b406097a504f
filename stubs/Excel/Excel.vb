' Stand-in for Microsoft Excel's automation interface (Microsoft.Office.Interop.Excel), which needs
' Excel itself and COM, neither of which can be had here. Application carries Excel's ProgId, so
' CreateObject("Excel.Application") makes it as well as New; the other classes carry the names that
' the code declares. A workbook keeps its sheets, cells, merges, fonts, fills, borders, alignment and
' column widths in an EPPlus 4.5.3.3 package: SaveAs writes it as an .xlsx workbook, whatever the
' extension (as Excel's default format does), and Workbooks.Open reads one. Only the members that
' talleNex calls.
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports OfficeOpenXml
Imports OfficeOpenXml.Style

Namespace Global.Microsoft.Office.Interop.Excel

    Public Enum XlHAlign
        xlHAlignCenter = -4108
    End Enum

    Public Enum XlVAlign
        xlVAlignBottom = -4107
        xlVAlignCenter = -4108
    End Enum

    Public Enum XlLineStyle
        xlContinuous = 1
    End Enum

    Public Enum XlBorderWeight
        xlThin = 2
    End Enum

    Public Enum XlColorIndex
        xlColorIndexAutomatic = -4105
    End Enum

    Public Enum XlSaveAsAccessMode
        xlNoChange = 1
    End Enum

    Public Enum XlFileFormat
        xlExcel8 = 56
    End Enum

    <ProgId("Excel.Application")>
    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks()
        ''' <summary>
        ''' Visible and DisplayAlerts are only stored here, and nothing reads them. No window
        ''' appears and no prompt is ever raised, whereas Excel shows its window when Visible is
        ''' True and asks before overwriting or discarding work when DisplayAlerts is True.
        ''' </summary>
        Public Property Visible As Boolean
        Public Property DisplayAlerts As Boolean = True

        ''' <summary>The cells of the active sheet of the active workbook.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return Workbooks.Active.ActiveSheet.Cells
            End Get
        End Property

        Public ReadOnly Property Sheets As Sheets
            Get
                Return Workbooks.Active.Worksheets
            End Get
        End Property

        ''' <summary>Closes every open workbook without saving it.</summary>
        Public Sub Quit()
            For Each book In Workbooks.Books.ToList()
                book.Close(False)
            Next
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Friend ReadOnly Books As New List(Of Workbook)

        ''' <summary>The workbook added or opened last.</summary>
        Friend ReadOnly Property Active As Workbook
            Get
                Return Books.Last()
            End Get
        End Property

        ''' <summary>A new workbook of three empty sheets, the first one active, as Excel makes it.</summary>
        Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
            Dim package As New ExcelPackage()
            For i As Integer = 1 To 3
                package.Workbook.Worksheets.Add("Sheet" & i)
            Next
            Return Track(New Workbook(Me, package))
        End Function

        Public Function Open(ByVal Filename As String) As Workbook
            Return Track(New Workbook(Me, New ExcelPackage(New FileInfo(Filename))))
        End Function

        Private Function Track(ByVal book As Workbook) As Workbook
            Books.Add(book)
            Return book
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly owner As Workbooks
        Friend ReadOnly Package As ExcelPackage
        Friend Active As ExcelWorksheet
        Public Property Saved As Boolean

        Friend Sub New(ByVal owner As Workbooks, ByVal package As ExcelPackage)
            Me.owner = owner
            Me.Package = package
            Active = package.Workbook.Worksheets.First()
        End Sub

        Public ReadOnly Property ActiveSheet As Object
            Get
                Return New Worksheet(Me, Active)
            End Get
        End Property

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return New Sheets(Me)
            End Get
        End Property

        Public Sub SaveAs(ByVal Filename As Object, Optional ByVal FileFormat As Object = Nothing, Optional ByVal Password As Object = Nothing,
                          Optional ByVal WriteResPassword As Object = Nothing, Optional ByVal ReadOnlyRecommended As Object = Nothing,
                          Optional ByVal CreateBackup As Object = Nothing, Optional ByVal AccessMode As XlSaveAsAccessMode = XlSaveAsAccessMode.xlNoChange,
                          Optional ByVal ConflictResolution As Object = Nothing, Optional ByVal AddToMru As Object = Nothing,
                          Optional ByVal TextCodepage As Object = Nothing, Optional ByVal TextVisualLayout As Object = Nothing,
                          Optional ByVal Local As Object = Nothing)
            ' Every argument but Filename is ignored, so the file is always .xlsx and no password
            ' is applied. Excel writes its older binary .xls format for xlExcel8.
            Package.SaveAs(New FileInfo(CStr(Filename)))
            Saved = True
        End Sub

        ''' <summary>Closes the workbook, saving it to its file first when SaveChanges is True.</summary>
        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
            If SaveChanges IsNot Nothing AndAlso Not TypeOf SaveChanges Is System.Reflection.Missing AndAlso CBool(SaveChanges) Then Package.Save()
            Package.Dispose()
            owner.Books.Remove(Me)
        End Sub

        ''' <summary>Lifts the workbook's protection of its structure and windows.</summary>
        Public Sub Unprotect(Optional ByVal Password As Object = Nothing)
            ' The Password is ignored here and the protection always lifts, whereas Excel raises
            ' an error when a protected workbook is given a wrong password.
            Package.Workbook.Protection.LockStructure = False
            Package.Workbook.Protection.LockWindows = False
        End Sub
    End Class

    Public Class Sheets
        Implements IEnumerable

        Private ReadOnly book As Workbook

        Friend Sub New(ByVal book As Workbook)
            Me.book = book
        End Sub

        ''' <summary>The sheet at a 1-based position.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Object
            Get
                ' Only a numeric position is taken here, whereas Excel also accepts a sheet's name
                ' as the index.
                Return New Worksheet(book, book.Package.Workbook.Worksheets.ElementAt(CInt(Index) - 1))
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return book.Package.Workbook.Worksheets.Select(Function(s) New Worksheet(book, s)).ToList().GetEnumerator()
        End Function
    End Class

    Public Class Worksheet
        Private ReadOnly book As Workbook
        Friend ReadOnly Sheet As ExcelWorksheet

        Friend Sub New(ByVal book As Workbook, ByVal sheet As ExcelWorksheet)
            Me.book = book
            Me.Sheet = sheet
        End Sub

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Sheet, 1, 1, ExcelPackage.MaxRows, ExcelPackage.MaxColumns)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return Cells.Columns
            End Get
        End Property

        ''' <summary>The block from the first cell that holds anything to the last; A1 on an empty sheet.</summary>
        Public ReadOnly Property UsedRange As Range
            Get
                Dim used = Sheet.Dimension
                If used Is Nothing Then Return New Range(Sheet, 1, 1, 1, 1)
                Return New Range(Sheet, used.Start.Row, used.Start.Column, used.End.Row, used.End.Column)
            End Get
        End Property

        ''' <summary>The block from Cell1 to Cell2 (cells of this sheet), or Cell1 alone.</summary>
        Public ReadOnly Property Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
            Get
                ' Cell1 and Cell2 must be Range objects here, whereas Excel also takes address
                ' text such as "A1:C3".
                Dim first As Range = Cell1
                Dim last As Range = If(Cell2 Is Nothing, first, Cell2)
                Return New Range(Sheet, first.Row1, first.Col1, last.Row2, last.Col2)
            End Get
        End Property

        Public Sub Delete()
            ' The sheet goes without any confirmation, whereas Excel asks first when alerts are on
            ' and refuses to delete a workbook's last visible sheet.
            book.Package.Workbook.Worksheets.Delete(Sheet)
            If book.Active Is Sheet Then book.Active = book.Package.Workbook.Worksheets.First()
        End Sub
    End Class

    Public Class Range
        Private Enum Counting
            Cells
            Rows
            Columns
        End Enum

        Private ReadOnly sheet As ExcelWorksheet
        Friend ReadOnly Row1, Col1, Row2, Col2 As Integer
        Private ReadOnly counts As Counting

        Friend Sub New(ByVal sheet As ExcelWorksheet, ByVal row1 As Integer, ByVal col1 As Integer, ByVal row2 As Integer, ByVal col2 As Integer)
            Me.New(sheet, row1, col1, row2, col2, Counting.Cells)
        End Sub

        Private Sub New(ByVal sheet As ExcelWorksheet, ByVal row1 As Integer, ByVal col1 As Integer, ByVal row2 As Integer, ByVal col2 As Integer, ByVal counts As Counting)
            Me.sheet = sheet
            Me.Row1 = row1 : Me.Col1 = col1 : Me.Row2 = row2 : Me.Col2 = col2
            Me.counts = counts
        End Sub

        Private ReadOnly Property Cells As ExcelRange
            Get
                Return sheet.Cells(Row1, Col1, Row2, Col2)
            End Get
        End Property

        ''' <summary>
        ''' The cell at a 1-based row and column of this range; setting it sets that cell's value, as
        ''' Excel does: a text that starts with an apostrophe is kept as the text after it, a date
        ''' gets the short date format, and DBNull leaves the cell empty.
        ''' </summary>
        Default Public Property Item(ByVal RowIndex As Object, ByVal ColumnIndex As Object) As Object
            Get
                Dim r As Integer = Row1 + CInt(RowIndex) - 1, c As Integer = Col1 + CInt(ColumnIndex) - 1
                Return New Range(sheet, r, c, r, c)
            End Get
            Set(ByVal value As Object)
                Dim cell = sheet.Cells(Row1 + CInt(RowIndex) - 1, Col1 + CInt(ColumnIndex) - 1)
                If TypeOf value Is String AndAlso CStr(value).StartsWith("'") Then
                    value = CStr(value).Substring(1)
                ElseIf TypeOf value Is Date Then
                    Dim format = DateTimeFormatInfo.CurrentInfo
                    cell.Style.Numberformat.Format = format.ShortDatePattern & If(CDate(value).TimeOfDay = TimeSpan.Zero, "", " " & format.ShortTimePattern)
                ElseIf TypeOf value Is DBNull Then
                    value = Nothing
                End If
                cell.Value = value
            End Set
        End Property

        ''' <summary>The first cell's value as the sheet shows it.</summary>
        Public ReadOnly Property Text As String
            Get
                ' For a block of several cells this reads only the first cell, whereas Excel gives
                ' Null when the cells' text differs.
                Return sheet.Cells(Row1, Col1).Text
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Select Case counts
                    Case Counting.Rows : Return Row2 - Row1 + 1
                    Case Counting.Columns : Return Col2 - Col1 + 1
                    Case Else : Return (Row2 - Row1 + 1) * (Col2 - Col1 + 1)
                End Select
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return New Range(sheet, Row1, Col1, Row2, Col2, Counting.Rows)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(sheet, Row1, Col1, Row2, Col2, Counting.Columns)
            End Get
        End Property

        Public ReadOnly Property EntireRow As Range
            Get
                Return New Range(sheet, Row1, 1, Row2, ExcelPackage.MaxColumns)
            End Get
        End Property

        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(sheet, 1, Col1, ExcelPackage.MaxRows, Col2)
            End Get
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Cells.Style.Font)
            End Get
        End Property

        Public ReadOnly Property Interior As Interior
            Get
                Return New Interior(Cells.Style.Fill)
            End Get
        End Property

        Public WriteOnly Property HorizontalAlignment As Object
            Set(ByVal value As Object)
                ' Any value but xlHAlignCenter is ignored here, whereas Excel applies left, right
                ' and its other horizontal alignments.
                If CInt(value) = XlHAlign.xlHAlignCenter Then Cells.Style.HorizontalAlignment = ExcelHorizontalAlignment.Center
            End Set
        End Property

        Public WriteOnly Property VerticalAlignment As Object
            Set(ByVal value As Object)
                ' Only center and bottom take effect here, and other XlVAlign values leave the
                ' alignment as it was, unlike Excel.
                Select Case CInt(value)
                    Case XlVAlign.xlVAlignCenter : Cells.Style.VerticalAlignment = ExcelVerticalAlignment.Center
                    Case XlVAlign.xlVAlignBottom : Cells.Style.VerticalAlignment = ExcelVerticalAlignment.Bottom
                End Select
            End Set
        End Property

        Public WriteOnly Property WrapText As Boolean
            Set(ByVal value As Boolean)
                Cells.Style.WrapText = value
            End Set
        End Property

        Public WriteOnly Property ColumnWidth As Double
            Set(ByVal value As Double)
                For c As Integer = Col1 To Col2
                    sheet.Column(c).Width = value
                Next
            End Set
        End Property

        Public Sub Merge()
            Cells.Merge = True
        End Sub

        ''' <summary>
        ''' A thin continuous line around the range (the one border the code draws), in Color when
        ''' given, else in the automatic colour.
        ''' </summary>
        Public Sub BorderAround(Optional ByVal LineStyle As Object = Nothing, Optional ByVal Weight As Object = Nothing,
                                Optional ByVal ColorIndex As Object = Nothing, Optional ByVal Color As Object = Nothing)
            If Color Is Nothing OrElse TypeOf Color Is System.Reflection.Missing Then
                ' LineStyle, Weight and ColorIndex are ignored and the line is always thin,
                ' whereas Excel draws the style and weight it is given.
                Cells.Style.Border.BorderAround(ExcelBorderStyle.Thin)
            Else
                Cells.Style.Border.BorderAround(ExcelBorderStyle.Thin, ColorTranslator.FromOle(CInt(Color)))
            End If
        End Sub

        ''' <summary>Fits the width of each of the range's columns that holds anything to its content.</summary>
        Public Sub AutoFit()
            Dim used = sheet.Dimension
            If used Is Nothing Then Return
            Dim first = Math.Max(Col1, used.Start.Column), last = Math.Min(Col2, used.End.Column)
            If first <= last Then sheet.Cells(used.Start.Row, first, used.End.Row, last).AutoFitColumns()
        End Sub
    End Class

    Public Class Font
        Private ReadOnly style As ExcelFont

        Friend Sub New(ByVal style As ExcelFont)
            Me.style = style
        End Sub

        Public Property Size As Single
            Get
                Return style.Size
            End Get
            Set(ByVal value As Single)
                style.Size = value
            End Set
        End Property

        Public Property Bold As Boolean
            Get
                Return style.Bold
            End Get
            Set(ByVal value As Boolean)
                style.Bold = value
            End Set
        End Property

        ''' <summary>An OLE colour, as RGB() or ColorTranslator.ToOle gives it.</summary>
        Public WriteOnly Property Color As Object
            Set(ByVal value As Object)
                style.Color.SetColor(ColorTranslator.FromOle(CInt(value)))
            End Set
        End Property

        ''' <summary>An index of Excel's colour palette.</summary>
        Public WriteOnly Property ColorIndex As Object
            Set(ByVal value As Object)
                style.Color.Indexed = CInt(value)
            End Set
        End Property
    End Class

    Public Class Interior
        Private ReadOnly fill As ExcelFill

        Friend Sub New(ByVal fill As ExcelFill)
            Me.fill = fill
        End Sub

        Public WriteOnly Property Color As Object
            Set(ByVal value As Object)
                fill.PatternType = ExcelFillStyle.Solid
                fill.BackgroundColor.SetColor(ColorTranslator.FromOle(CInt(value)))
            End Set
        End Property

        Public WriteOnly Property ColorIndex As Object
            Set(ByVal value As Object)
                fill.PatternType = ExcelFillStyle.Solid
                fill.BackgroundColor.Indexed = CInt(value)
            End Set
        End Property
    End Class

End Namespace
