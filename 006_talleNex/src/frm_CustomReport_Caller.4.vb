' Takes the employees ticked in the list grid, stages their ids in a temporary table, loads the
' report data and reshapes it to match a saved template before binding it to the report grid.
' Columns are kept, renamed and reordered according to the template, and a serial-number column is
' added in front. The Generate button confirms, shows a progress form and starts the background
' worker. Generate_Report writes a report table to a text, XML, HTML or Excel file under the
' Reports folder beside the executable and opens that file with its associated program, using
' WriteTextFile for fixed-width text. Dt_Report, Dt_Template, blnRefresh and df are shared form
' state.
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Xml
Imports System.IO

Partial Public Class frm_CustomReport_Caller
    Inherits System.Windows.Forms.Form


    Private Sub Generate_ReportData()
        Try
            'emp_table

            Dim Dt_EmpTable As DataTable = New DataTable
            Dim EmpCode As Integer = 0
            Dt_EmpTable.Columns.Add("employee_id", Type.GetType("System.String"))


            dgv_EmpList.Refresh()
            For intRecord As Integer = 0 To dgv_EmpList.Rows.Count - 1
                ' A ticked checkbox cell converts with CInt to -1 for True or 1, so both count as
                ' selected, and DBNull counts as 0; IIf evaluates both branches before choosing.
                EmpCode = CInt(IIf(IsDBNull(dgv_EmpList.Item("chk", intRecord).Value) = True, 0, dgv_EmpList.Item("chk", intRecord).Value))

                If EmpCode = 1 Or EmpCode = -1 Then
                    Dim dr_new As DataRow
                    dr_new = Dt_EmpTable.NewRow()
                    ' A null employee id is stored as the text "0".
                    dr_new("employee_id") = IIf(IsDBNull(dgv_EmpList.Item("employee_id", intRecord).Value) = True, 0, dgv_EmpList.Item("employee_id", intRecord).Value).ToString
                    Dt_EmpTable.Rows.Add(dr_new)
                End If
            Next

            ' The Finally block still drops the static table after this Exit Sub, because leaving
            ' a Try block always runs Finally.
            If Dt_EmpTable.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Stages the selected ids in the temporary table before Fill_ReportData runs; the
            ' Finally block drops strstaticTable once the method ends, whether or not it succeeds.
            ModGeneral.CraeteStaticBulk_EmpTable(Dt_EmpTable, strDatabaseType, "TABLE", "Emp")
            Fill_ReportData()

            'save_report_template
            Dt_Template_Column = New DataTable
            Dim sno As Integer = 0

            ' Single quotes are doubled so a template name containing an apostrophe does not break
            ' the Select filter expression. If no name matches, Template_id falls back to 0.
            Dim dr() As DataRow = Dt_Template.Select("name='" & ddl_Template.SelectedValue.Trim.Replace("'", "''") & "'")
            Dim Template_id As Integer
            If dr.Length > 0 Then
                Template_id = dr(0).Item("id")
            Else
                Template_id = 0
            End If


            Using cmd As New BCLWorkforce.BCLCommonMaster(G_ConString, "REPORT_TEMPLATE_TRA", strDatabaseType, 1)
                Dt_Template_Column = cmd.GetMasterById(Template_id, "01/01/1900", strDatabaseType, 0).Tables("Master_info")
            End Using

            Dim strColumns As String = ""
            Dim FieldName As String = ""
            Dim display_name As String
            Dim arList As ArrayList = New ArrayList
            For intRow = 0 To Dt_Template_Column.Rows.Count - 1
                ' sno is overwritten with the row's position, so the column order applied later
                ' follows the order in which the template rows are returned; for example, the
                ' third row gets sno 2.
                Dt_Template_Column.Rows(intRow).Item("sno") = intRow
                FieldName = IIf(IsDBNull(Dt_Template_Column.Rows(intRow).Item("Fieldname").ToString) = True, 0, Dt_Template_Column.Rows(intRow).Item("Fieldname").ToString)
                strColumns = strColumns & FieldName & ","

            Next
            ' The trailing comma leaves an empty last element, so "A,B," splits into "A", "B" and
            ' "".
            Dim arrColumns() As String = strColumns.Split(",")

            For intRec = 0 To Dt_Report.Columns.Count - 1
                FieldName = Dt_Report.Columns.Item(intRec).Caption.ToString
                ' Report columns whose caption is not a template field are collected and removed
                ' after the loop, because removing them inside this index loop would shift the
                ' later indexes.
                If Array.IndexOf(arrColumns, FieldName) = -1 Then
                    arList.Add(FieldName)
                    Continue For
                End If

                dr = Dt_Template_Column.Select("fieldname='" & FieldName.Replace("'", "''") & "'")
                If dr.Length > 0 Then
                    display_name = dr(0).Item("display_name")
                    ' The later reorder looks columns up by display_name, so it relies on every
                    ' template field having been renamed here.
                    Dt_Report.Columns(intRec).ColumnName = display_name
                End If

            Next

            For intRow = 0 To arList.Count - 1
                FieldName = arList(intRow)
                Dt_Report.Columns.Remove(FieldName)
            Next

            ' SetOrdinal is applied in ascending sno order, so each column lands at its own index;
            ' with template order C, A, column C moves to 0 and then A moves to 1.
            For intRec = 0 To Dt_Template_Column.Rows.Count - 1
                FieldName = Dt_Template_Column.Rows(intRec).Item("display_name")
                sno = Dt_Template_Column.Rows(intRec).Item("sno")
                Dt_Report.Columns(FieldName).SetOrdinal(sno)
            Next

            Dim ColumnSNO As New DataColumn("SNO")
            ColumnSNO.AutoIncrement = True
            ColumnSNO.AutoIncrementSeed = 1
            ColumnSNO.AutoIncrementStep = 1
            Dt_Report.Columns.Add(ColumnSNO)
            ' Numbers every existing row from 1 to the row count in its current position.
            For Rec As Integer = 0 To Dt_Report.Rows.Count - 1
                Dt_Report.Rows(Rec).Item("SNO") = Rec + 1
            Next

            ' Putting SNO first shifts each template column one place to the right.
            Dt_Report.Columns("SNO").SetOrdinal(0)

            dgv_Report.DataSource = Nothing
            dgv_Report.GridDateFormat = "dd/MM/yyyy"
            dgv_Report.DataSource = Dt_Report

            dgv_Report.MultiSelect = False

            ' Marks that report data has been built; btn_Generate_Click checks this flag to decide
            ' whether to call btn_View_Click.
            blnRefresh = True

        Catch ex As Exception
            ShowErrorMessage(ex)
        Finally
            Drop_Table(strstaticTable, strDatabaseType)
        End Try
    End Sub


    Private Sub btn_Generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Generate.Click
        Try
            If ddl_ReportFormat.Text.ToUpper = "EXCEL FILE" Then
                ' Only the Excel format asks for confirmation, and answering No cancels before the
                ' progress form or the worker starts.
                If MessageBox.Show("Are you sure to Continue ?", "All Opened Excel File will be closed.......", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If

            df = New MyProgress
            df.show_data("Please Wait...")

            ' RunWorkerAsync throws InvalidOperationException if the worker is already busy, and
            ' the Catch below then disposes the progress form.
            BackgroundWorker_Attendance.RunWorkerAsync()

            If Not blnRefresh Then
                Call btn_View_Click(sender, e)
            End If

        Catch ex As Exception
            df.Dispose()
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub Generate_Report(ByVal Dt_Report As DataTable, ByVal strFileFormat As String, ByVal strHeader As String, ByVal strSubHeader As String)
        Dim strFormat As String
        Dim d As Integer
        Try
            Dim strRandom As String = ""

            ' Each pass reseeds from the timer and overwrites strRandom. Rnd returns a value below
            ' 1 and Format "0" rounds, so the result lies between 1 and 1001; for example, 0.4567
            ' becomes 457.7 and then "458".
            For d = 1 To 9
                Randomize()
                strRandom = Format((Rnd(d) * 1000) + 1, "0")
            Next
            Dim strFileName As String
            strFileName = strHeader & strRandom

            ' Replaces characters that are invalid or awkward in file names, so a header such as
            ' "Leave/OT" gives "Leave_OT" followed by the random digits.
            strFileName = strFileName.Replace("/", "_")
            strFileName = strFileName.Replace("\", "_")
            strFileName = strFileName.Replace(";", "_")
            strFileName = strFileName.Replace("'", "_")
            strFileName = strFileName.Replace("*", "_")
            strFileName = strFileName.Replace("-", "_")
            strFileName = strFileName.Replace("#", "_")
            strFileName = strFileName.Replace("+", "_")
            strFileName = strFileName.Replace("@", "_")

            strFormat = "{0,10}"

            Dim strFilePath As String = ""
            If strFileFormat.Trim.ToUpper = "TEXT FILE" Then
                strFileName = strFileName & ".txt"
                strFilePath = Application.StartupPath & "\Reports\" & strFileName
                WriteTextFile(Dt_Report, strFilePath, strHeader, strSubHeader)
            ElseIf strFileFormat.Trim.ToUpper = "XEXCEL FILE" Then
                ' Ends every process named EXCEL before a new Excel instance is automated.
                Call KillProcessByName("EXCEL")

                strFileName = strFileName & ".xls"
                strFilePath = Application.StartupPath & "\Reports\" & strFileName

                Dim appExcel As New Microsoft.Office.Interop.Excel.ApplicationClass
                Dim i As Integer
                Dim intCol As Integer
                Dim intRow As Integer
                Dim SecondRow As Integer = 0
                Dim strValue, strColHead_Text As String

                ' With alerts off, SaveAs does not stop to prompt about overwriting or format.
                appExcel.DisplayAlerts = False
                Dim obook
                Dim osheet As Excel.Worksheet

                obook = appExcel.Workbooks
                obook = appExcel.Workbooks.Add()
                osheet = obook.ActiveSheet
                Dim shtlastcolumns As Short = 0

                i = 0
                intRow = 0
                shtlastcolumns = 0
                ' Row 1 holds the header, row 2 the sub-header and row 3 the column captions, and
                ' data starts at row 4.
                appExcel.Cells(1, 1) = strHeader
                appExcel.Cells(2, 1) = strSubHeader
                For intCol = 0 To Dt_Report.Columns.Count - 1
                    strValue = Dt_Report.Columns.Item(intCol).Caption.ToString.Trim
                    shtlastcolumns = shtlastcolumns + 1
                    i = i + 1
                    appExcel.Cells(3, i) = strValue
                    osheet.Range(osheet.Cells(3, i), osheet.Cells(3, i)).BorderAround(Excel.XlLineStyle.xlContinuous, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, RGB(0, 0, 0))
                Next

                ' The merge spans shtlastcolumns cells, which equals the column count counted in
                ' the caption loop.
                osheet.Range(osheet.Cells(1, 1), osheet.Cells(1, shtlastcolumns)).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                osheet.Range(osheet.Cells(1, 1), osheet.Cells(1, shtlastcolumns)).VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                osheet.Range(osheet.Cells(1, 1), osheet.Cells(1, shtlastcolumns)).Merge()
                osheet.Range(osheet.Cells(1, 1), osheet.Cells(1, shtlastcolumns)).Font.Size = 14
                osheet.Range(osheet.Cells(1, 1), osheet.Cells(1, shtlastcolumns)).Font.Bold = True

                osheet.Range(osheet.Cells(2, 1), osheet.Cells(2, shtlastcolumns)).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                osheet.Range(osheet.Cells(2, 1), osheet.Cells(2, shtlastcolumns)).VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                osheet.Range(osheet.Cells(2, 1), osheet.Cells(2, shtlastcolumns)).Merge()
                osheet.Range(osheet.Cells(2, 1), osheet.Cells(2, shtlastcolumns)).Font.Size = 12
                osheet.Range(osheet.Cells(2, 1), osheet.Cells(2, shtlastcolumns)).Font.Bold = True

                osheet.Range(osheet.Cells(3, 1), osheet.Cells(3, shtlastcolumns)).Font.Size = 10
                osheet.Range(osheet.Cells(3, 1), osheet.Cells(3, shtlastcolumns)).Font.Bold = True
                osheet.Range(osheet.Cells(3, 1), osheet.Cells(3, shtlastcolumns)).BorderAround(Excel.XlLineStyle.xlContinuous, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, RGB(0, 0, 0))



                Dim intRowCnt As Integer = Dt_Report.Rows.Count - 1
                intCol = 0
                ' i starts at 2 and is incremented before each data row, which is then written at
                ' i + 1, so data row k goes to sheet row 4 + k.
                i = 2
                Dim strDate As String

                For intRow = 0 To Dt_Report.Rows.Count - 1
                    i = i + 1
                    intCol = 0
                    For intRec = 0 To Dt_Report.Columns.Count - 1
                        strColHead_Text = Dt_Report.Columns.Item(intRec).Caption
                        intCol = intCol + 1


                        osheet.Range(osheet.Cells(i + 1, intCol), osheet.Cells(i + 1, intCol)).BorderAround(Excel.XlLineStyle.xlContinuous, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, RGB(0, 0, 0))

                        ' A leading apostrophe makes Excel keep the value as typed text, so codes
                        ' with leading zeros and date or time strings are not converted.
                        If Dt_Report.Columns.Item(intRec).Caption.ToUpper = "CODE" Or Dt_Report.Columns.Item(intRec).Caption.ToUpper = "EMPLOYEE CODE" Or Dt_Report.Columns.Item(intRec).Caption.ToUpper = "CARD NO" Or Dt_Report.Columns.Item(intRec).Caption.ToUpper = "CARD NUMBER" Or Dt_Report.Columns.Item(intRec).Caption.ToUpper = "BIRTH DATE" Or Dt_Report.Columns.Item(intRec).Caption.ToUpper = "JOINING DATE" Or Dt_Report.Columns.Item(intRec).Caption.ToUpper = "HOLIDAY DATE" Or Dt_Report.Columns.Item(intRec).Caption.ToUpper = "IN TIME" Or Dt_Report.Columns.Item(intRec).Caption.ToUpper = "OUT TIME" Then
                            appExcel.Cells(i + 1, intCol) = "'" & Dt_Report.Rows(intRow).Item(intRec).ToString
                        Else
                            appExcel.Cells(i + 1, intCol) = Dt_Report.Rows(intRow).Item(intRec).ToString
                            strDate = Dt_Report.Columns.Item(intRec).DataType.Name

                            ' DateTime columns outside the named list are written a second time
                            ' with the apostrophe, replacing the plain value written just above.
                            If strDate.ToUpper = "DATETIME" Then
                                appExcel.Cells(i + 1, intCol) = "'" & Dt_Report.Rows(intRow).Item(intRec).ToString
                            End If

                        End If

                    Next
                Next

                osheet.Columns.AutoFit()
                obook.SaveAs(strFilePath)

            ElseIf strFileFormat.Trim.ToUpper = "MS-WORD FILE" Then
            ElseIf strFileFormat.Trim.ToUpper = "XML" Then
                strFileName = strFileName & ".xml"
                strFilePath = Application.StartupPath & "\Reports\" & strFileName
                ' FileMode.Create overwrites any existing file with the same name.
                Dim fs As FileStream = New FileStream(strFilePath, FileMode.Create)
                ' Writes UTF-16 text, and the hand-written processing instruction declares only
                ' the XML version.
                Dim xmlWrite As XmlTextWriter = New XmlTextWriter(fs, System.Text.Encoding.Unicode)
                xmlWrite.WriteProcessingInstruction("xml", "version='1.0'")
                Dt_Report.WriteXml(xmlWrite)
                xmlWrite.Close()
            ElseIf strFileFormat.ToUpper = "HTML" Or strFileFormat.ToUpper = "EXCEL FILE" Then
                If strFileFormat.ToUpper = "EXCEL FILE" Then
                    strFileName = strFileName & ".xls"
                Else
                    strFileName = strFileName & ".htm"
                End If
                strFilePath = Application.StartupPath & "\Reports\" & strFileName
                Dim w As New StreamWriter(strFilePath, False)
                Dim strWriteData As String
                strWriteData = "<center> <h1>" & strHeader & "</h1> </center>"
                w.WriteLine(strWriteData)
                Dim headingtext As String = "<center><h2>" & strSubHeader & "</h2></center>"
                w.WriteLine(headingtext)
                strWriteData = "<table style=""border:1px solid black;border-collapse:collapse;""  >"
                w.WriteLine(strWriteData)


                strWriteData = ""
                strWriteData = "<tr>"
                w.WriteLine(strWriteData)

                ' One header cell with a blue background is written for each column caption.
                For i = 0 To Dt_Report.Columns.Count - 1
                    strWriteData = "<td style=""border:1px solid black; background-color:#3f7fbb;"">" & Dt_Report.Columns(i).Caption & "</td>"
                    w.WriteLine(strWriteData)
                Next
                strWriteData = ""
                ' Each data row is wrapped in its own tr element, with one bordered, padded cell
                ' per column.
                For x = 0 To Dt_Report.Rows.Count - 1
                    strWriteData = strWriteData & "<tr>"
                    w.WriteLine(strWriteData)
                    strWriteData = ""
                    For y = 0 To Dt_Report.Columns.Count - 1
                        strWriteData = "<td style=""border:1px solid black; padding:10px;"">" & Dt_Report.Rows(x)(y).ToString() & "</td>"
                        w.WriteLine(strWriteData)
                    Next
                    strWriteData = "</tr>"
                    w.WriteLine(strWriteData)
                    strWriteData = ""
                Next

                strWriteData = "</table>"
                w.WriteLine(strWriteData)
                w.Close()

            End If
            Dim txtp As System.Diagnostics.Process
            txtp = New System.Diagnostics.Process

            ' With UseShellExecute set, the file opens in whatever program is registered for its
            ' extension.
            Dim txtpi As New System.Diagnostics.ProcessStartInfo(strFilePath)
            txtpi.UseShellExecute = True
            txtpi.WindowStyle = ProcessWindowStyle.Normal
            txtp.StartInfo = txtpi
            txtp.Start()
        Catch ex As Exception
            ' Errors are shown here and not rethrown, including those that WriteTextFile rethrows
            ' after showing its own message.
            MsgBox(ex.Message)

        Finally
        End Try
    End Sub


    Private Sub WriteTextFile(ByVal dt As DataTable, ByVal outputFilePath As String, ByVal strHeader As String, ByVal strSubHeader As String)
        Try

            ' Holds one display width per column.
            Dim iMaxLength(dt.Columns.Count - 1) As Integer

            For col As Integer = 0 To dt.Columns.Count - 1
                ' Each width starts at the column name's length and grows to the length of the
                ' longest non-null value's text.
                iMaxLength(col) = dt.Columns(col).ColumnName.Length

                For Each row As DataRow In dt.Rows
                    If Not row.IsNull(col) Then
                        Dim NewLen As Integer = (row.Item(col).ToString.Length)
                        If NewLen > iMaxLength(col) Then
                            iMaxLength(col) = NewLen
                        End If
                    End If
                Next

            Next

            Using writer As StreamWriter = New StreamWriter(outputFilePath, False)

                If strHeader.Trim.Length > 0 Then
                    ' PadLeft(100) right-aligns a header so it ends at character 100; headers
                    ' longer than that are left unchanged.
                    writer.WriteLine(strHeader.PadLeft(100, " "))
                End If
                If strSubHeader.Trim.Length > 0 Then
                    writer.WriteLine(strSubHeader.PadLeft(100, " "))
                End If
                writer.WriteLine()

                writer.WriteLine("-------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------")

                For Counter As Integer = 0 To dt.Columns.Count - 1
                    ' Every column is printed in a field of its width plus 10 spaces.
                    writer.Write(dt.Columns(Counter).ColumnName.PadRight(iMaxLength(Counter) + 10))
                Next
                writer.WriteLine()


                writer.WriteLine("-------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------")

                Dim intPaddCnt As Integer
                Dim strValue As String
                For Each Row As DataRow In dt.Rows
                    For Col As Integer = 0 To dt.Columns.Count - 1
                        If Not Row.IsNull(Col) Then
                            strValue = Row.Item(Col).ToString
                            ' The value is padded with spaces to the column width and then padded
                            ' to width + 10. For width 8 and "abc", the padding count is 5, giving
                            ' "abc" plus 5 spaces and then 18 characters in total, left-aligned;
                            ' PadLeft(5) changes nothing at that point.
                            If strValue.Length < iMaxLength(Col) Then
                                intPaddCnt = (iMaxLength(Col) - strValue.Length)
                                strValue = strValue & Space(intPaddCnt)
                                writer.Write(strValue.PadLeft(intPaddCnt, " ").PadRight(iMaxLength(Col) + 10))
                            Else
                                writer.Write(Row(Col).ToString.PadRight(iMaxLength(Col) + 10))
                            End If
                        Else
                            ' Null cells become blanks of the full field width, so the following
                            ' columns stay aligned.
                            writer.Write(New String(" "c, iMaxLength(Col) + 10))
                        End If
                    Next
                    writer.WriteLine()
                Next

                writer.WriteLine("-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------")
                writer.Close()
            End Using

        Catch ex As Exception
            ShowErrorMessage(ex)
            ' Rethrowing after the message lets the caller's handler run too, so the user sees the
            ' error twice.
            Throw
        End Try
    End Sub

End Class
