Imports System.Windows.Forms
Imports OfficeOpenXml

''' <summary>
''' The Excel export of an employee grid, through the program's own ModGeneral.ExportData_FromGrid
''' as frmEmpMonthly_Working's Export button calls it, with the grid built as that form builds it.
''' The save dialog and the closing question are answered as a user would.
''' </summary>
Public Class OfficeTests

    <Fact>
    Public Sub EmployeeGridExportWritesTheGridRowsToAWorkbook()
        Dim table As New DataTable()
        table.Columns.Add("emp_id", GetType(Integer))
        table.Columns.Add("card_number")
        table.Columns.Add("Employee Name")
        table.Columns.Add("Total_Present", GetType(Decimal))
        table.Rows.Add(1, "00123", "Asha Rao", 22D)
        table.Rows.Add(2, "00456", "Vikram Shah", 19.5D)
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "export_" & Guid.NewGuid().ToString("N") & ".xls")

        Using form As New Form(), grid As New CustomGridView.CustomGridView.CustomGridView()
            grid.AllowUserToAddRows = False
            form.Controls.Add(grid)
            form.Show()
            grid.DataSource = table
            grid.CreateTextBox("emp_id", "emp_id", 0, False, False)
            grid.CreateTextBox("card_number", "Card No", 60, True, True)
            grid.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            grid.CreateTextBox("Total_Present", "Present", 50, True, True)

            Dim answer As New Timer With {.Interval = 300}
            AddHandler answer.Tick, Sub() AnswerDialogs(path)
            answer.Start()
            ModGeneral.ExportData_FromGrid(grid, "Employee Monthly Attendance", New Label(), New ProgressBar(), New Panel())
            answer.Stop()
        End Using

        Using package As New ExcelPackage(New IO.FileInfo(path))
            Dim sheet = package.Workbook.Worksheets.First()
            Dim row = Function(r As Integer) Enumerable.Range(1, 3).Select(Function(c) sheet.Cells(r, c).Text).ToArray()
            Assert.Equal("Employee Monthly Attendance", sheet.Cells(1, 1).Text)
            Assert.Equal({"Card No", "Employee Name", "Present"}, row(2))
            Assert.Equal({"00123", "Asha Rao", "22"}, row(3))
            Assert.Equal({"00456", "Vikram Shah", "19.5"}, row(4))
            Assert.Equal(4, sheet.Dimension.End.Row)
        End Using
        IO.File.Delete(path)
    End Sub

    ' A screen's Export (ModGeneral.5's ExportData_FromGrid) to Excel, with the title: the title
    ' row is merged above the headers, and the rows follow the headers with no blank row.
    <Fact>
    Public Sub GridExportWithATitlePutsTheHeadersUnderItAndTheRowsUnderThem()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "export_" & Guid.NewGuid().ToString("N") & ".xlsx")
        ExportGrid(path)
        Using package As New ExcelPackage(New IO.FileInfo(path))
            Dim sheet = package.Workbook.Worksheets.First()
            Assert.Equal("Shift List", sheet.Cells(1, 1).Text)
            Assert.True(sheet.Cells(1, 1).Merge)
            Assert.Equal({"Card No", "Employee Name", "Present"}, Enumerable.Range(1, 3).Select(Function(c) sheet.Cells(2, c).Text).ToArray())
            Assert.Equal("Asha Rao", sheet.Cells(3, 2).Text)
            Assert.Equal(4, sheet.Dimension.End.Row)
        End Using
        IO.File.Delete(path)
    End Sub

    ' The same export to CSV: every row has one field a column, an empty cell too.
    <Fact>
    Public Sub GridExportToCsvKeepsEveryValueInItsColumn()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "export_" & Guid.NewGuid().ToString("N") & ".csv")
        ExportGrid(path)
        Assert.Equal({"card_number,Employee Name,Total_Present", "00123,Asha Rao,22", ",Vikram Shah,19.5"}, IO.File.ReadAllLines(path))
        IO.File.Delete(path)
    End Sub

    Private Shared Sub ExportGrid(ByVal path As String)
        Using form As New Form(), grid As New CustomGridView.CustomGridView.CustomGridView()
            grid.AllowUserToAddRows = False
            form.Controls.Add(grid)
            form.Show()
            grid.CreateTextBox("emp_id", "emp_id", 0, False, False)
            grid.CreateTextBox("card_number", "Card No", 60, True, True)
            grid.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            grid.CreateTextBox("Total_Present", "Present", 50, True, True)
            grid.Rows.Add(1, "00123", "Asha Rao", 22D)
            grid.Rows.Add(2, Nothing, "Vikram Shah", 19.5D)
            Dim answer As New Timer With {.Interval = 300}
            AddHandler answer.Tick, Sub() AnswerDialogs(path)
            answer.Start()
            ModGeneral.ExportData_FromGrid(grid, "Shift List")
            answer.Stop()
        End Using
    End Sub

    ''' <summary>
    ''' The CSV export of the same grid: a name holding a comma stays one field, and each row has
    ''' as many fields as the header, the last row whole.
    ''' </summary>
    <Fact>
    Public Sub EmployeeGridCsvExportKeepsEachValueInItsColumn()
        Dim table As New DataTable()
        table.Columns.Add("card_number")
        table.Columns.Add("Employee Name")
        table.Columns.Add("Total_Present", GetType(Decimal))
        table.Rows.Add("00123", "Rao, Asha", 22D)
        table.Rows.Add("00456", "Vikram Shah", 19.5D)
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "export_" & Guid.NewGuid().ToString("N") & ".csv")

        Using form As New Form(), grid As New CustomGridView.CustomGridView.CustomGridView()
            grid.AllowUserToAddRows = False
            form.Controls.Add(grid)
            form.Show()
            grid.DataSource = table
            Dim answer As New Timer With {.Interval = 300}
            AddHandler answer.Tick, Sub() AnswerDialogs(path)
            answer.Start()
            ModGeneral.ExportData_FromGrid(grid, "Employee Monthly Attendance", New Label(), New ProgressBar(), New Panel())
            answer.Stop()
        End Using

        Assert.Equal({"card_number,Employee Name,Total_Present", "00123,""Rao, Asha"",22", "00456,Vikram Shah,19.5"}, IO.File.ReadAllLines(path))
        IO.File.Delete(path)
    End Sub

    ''' <summary>
    ''' Saves the open save dialog to path (a .csv path as the CSV file type), and answers No to a
    ''' question, through the fields of Mono's own file dialog.
    ''' </summary>
    Private Shared Sub AnswerDialogs(ByVal path As String)
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            Select Case open.GetType().Name
                Case "DialogForm"
                    Dim dialog = open.GetType().GetField("owner", Hidden).GetValue(open)
                    CType(GetType(FileDialog).GetField("fileNameComboBox", Hidden).GetValue(dialog), ComboBox).Text = path
                    If path.EndsWith(".csv") Then CType(GetType(FileDialog).GetField("fileTypeComboBox", Hidden).GetValue(dialog), ComboBox).SelectedIndex = 2
                    CType(GetType(FileDialog).GetField("openSaveButton", Hidden).GetValue(dialog), Button).PerformClick()
                Case "MessageBoxForm"
                    open.DialogResult = DialogResult.No
            End Select
        Next
    End Sub

End Class
