' Builds and drives a collapsible report-schedule grid in which each report is grouped under its
' header. Load_Grid copies the rows of Dt_Reports into Dt_Reports_Clone, inserting a header row
' (report_id 0) before each new header_id. Fill_Color then shows or hides the rows and colours the
' header rows. When a schedule checkbox changes, Select_Full_Control spreads the value across the
' header's group, the whole grid or the row's schedule columns, then calls Check_All_Control to
' recompute the Full column (7) and the summary row 0. Every routine reports exceptions in a
' message box instead of rethrowing them.
Imports System.Data
Partial Public Class frmReportScheduler
    Inherits System.Windows.Forms.Form

#Region "Subs"

    ''' <summary>
    ''' Sets the visibility and the expand/collapse button of each row from chk_ExpandAll and marks
    ''' header rows; it walks Dt_Reports_Clone.Rows.Count rows of the grid, so the grid must hold at
    ''' least that many rows.
    ''' </summary>
    Private Sub Fill_Color()
        Try
            dgv_Report.Refresh()

            ' Expanded mode shows every row, including row 0, and gives each one a "-" button.
            If chk_ExpandAll.Checked = True Then
                For intRow As Integer = 0 To Dt_Reports_Clone.Rows.Count - 1
                    dgv_Report.Rows(intRow).Visible = True
                    ' A new button cell replaces column 0 on each row, so that column shows a
                    ' clickable "+"/"-" even where it held another cell type.
                    Dim objDataGridView_Expand_Collapse As New DataGridViewButtonCell
                    objDataGridView_Expand_Collapse.Value = "-"
                    dgv_Report.Rows(intRow).Cells(0) = objDataGridView_Expand_Collapse

                    ' Header rows were given report_id 0 by Load_Grid, which is how they are told
                    ' apart from report rows here.
                    If dgv_Report.Rows(intRow).Cells("report_id").Value.ToString = "0" Then
                        dgv_Report.Rows(intRow).DefaultCellStyle.BackColor = Color.LightSteelBlue
                    End If
                Next
            End If

            If chk_ExpandAll.Checked = False Then
                ' Collapsed mode keeps row 0 visible and only changes its existing cell's text to
                ' "+"; the loop below starts at 1, so row 0 never gets a new button cell or the
                ' header colour in this branch.
                dgv_Report.Rows(0).Cells(0).Value = "+"

                For intRow As Integer = 1 To Dt_Reports_Clone.Rows.Count - 1
                    dgv_Report.Rows(intRow).Visible = False
                    intBranchID = dgv_Report.Rows(intRow).Visible

                    Dim objDataGridView_Expand_Collapse As New DataGridViewButtonCell
                    objDataGridView_Expand_Collapse.Value = "+"
                    dgv_Report.Rows(intRow).Cells(0) = objDataGridView_Expand_Collapse

                    If dgv_Report.Rows(intRow).Cells("report_id").Value.ToString = "0" Then
                        dgv_Report.Rows(intRow).DefaultCellStyle.BackColor = Color.LightSteelBlue
                    End If
                Next
            End If

            ' The grid is refreshed again so the new cells, visibility and colours are drawn.
            dgv_Report.Refresh()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Appends rows to Dt_Reports_Clone, which is not cleared here, so its existing rows remain;
    ''' one indented header row is added each time header_id changes, followed by every report row.
    ''' </summary>
    Private Sub Load_Grid()
        Try
            Dim Value As Integer
            Dim FirstTime As Integer
            Dim dt As New DataTable
            Dim dr, dr1 As DataRow


            dt.Clear()
            ' The rows are read from a copy of Dt_Reports, so the source table is not changed by
            ' this routine.
            dt = Dt_Reports.Copy

            For intRow = 0 To dt.Rows.Count - 1
                Dim Exist As Boolean = True
                Value = (dt.Rows(intRow).Item("header_id"))

                ' FirstTime starts at 0, so a header row is added on the first row unless its
                ' header_id is 0, and again each time header_id differs from the previous row's,
                ' e.g. ids 3,3,5 give header,report,report,header,report.
                If Value <> FirstTime Then
                    FirstTime = Value
                    ' The indent resets to nine spaces for each header, so header names get nine
                    ' spaces and their reports get eighteen.
                    Space = "         "
                    ' The new row is added to the table first and filled afterwards, so its
                    ' columns must accept default or null values until they are set.
                    dr1 = Dt_Reports_Clone.NewRow : Dt_Reports_Clone.Rows.Add(dr1)

                    dr1("header_id") = dt.Rows(intRow).Item("header_id")
                    dr1("header") = dt.Rows(intRow).Item("header").ToString
                    ' A report_id of 0 marks the row as a header; Fill_Color and
                    ' Select_Full_Control both test for it.
                    dr1("report_id") = 0
                    dr1("caller_id") = dt.Rows(intRow).Item("caller_id").ToString
                    dr1("report_name") = Space & dt.Rows(intRow).Item("header").ToString
                    dr1("report_groupid") = dt.Rows(intRow).Item("report_groupid")
                    ' Missing schedule flags become 0, so the checkbox columns never hold DBNull
                    ' for header rows.
                    dr1("daily") = IIf(IsDBNull(dt.Rows(intRow).Item("daily")), 0, dt.Rows(intRow).Item("daily"))
                    dr1("weekly") = IIf(IsDBNull(dt.Rows(intRow).Item("weekly")), 0, dt.Rows(intRow).Item("weekly"))
                    dr1("monthly") = IIf(IsDBNull(dt.Rows(intRow).Item("monthly")), 0, dt.Rows(intRow).Item("monthly"))
                    dr1("yearly") = IIf(IsDBNull(dt.Rows(intRow).Item("yearly")), 0, dt.Rows(intRow).Item("yearly"))
                    dr1("full") = IIf(IsDBNull(dt.Rows(intRow).Item("full")), 0, dt.Rows(intRow).Item("full"))

                    Dt_Reports_Clone.AcceptChanges()

                    ' Widens the indent so that the report rows under this header appear nested
                    ' beneath it.
                    Space = Space & "         "
                End If

                ' Each source row becomes exactly one report row, placed right after its header,
                ' which keeps every header's reports in a single contiguous block.
                dr = Dt_Reports_Clone.NewRow : Dt_Reports_Clone.Rows.Add(dr)
                dr("header_id") = dt.Rows(intRow).Item("header_id")
                dr("report_id") = dt.Rows(intRow).Item("report_id")
                dr("header") = dt.Rows(intRow).Item("header").ToString
                dr("report_groupid") = dt.Rows(intRow).Item("report_groupid").ToString
                ' The current indent is put before the report name to show its grouping.
                dr("report_name") = Space & dt.Rows(intRow).Item("report_name").ToString
                dr("caller_id") = dt.Rows(intRow).Item("caller_id").ToString

                dr("daily") = IIf(IsDBNull(dt.Rows(intRow).Item("daily")), 0, dt.Rows(intRow).Item("daily"))
                dr("weekly") = IIf(IsDBNull(dt.Rows(intRow).Item("weekly")), 0, dt.Rows(intRow).Item("weekly"))
                dr("monthly") = IIf(IsDBNull(dt.Rows(intRow).Item("monthly")), 0, dt.Rows(intRow).Item("monthly"))
                dr("yearly") = IIf(IsDBNull(dt.Rows(intRow).Item("yearly")), 0, dt.Rows(intRow).Item("yearly"))
                dr("full") = IIf(IsDBNull(dt.Rows(intRow).Item("full")), 0, dt.Rows(intRow).Item("full"))

                Dt_Reports_Clone.AcceptChanges()
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Spreads a checkbox change at (intRow, intCol) to other cells: row 0 acts on the whole grid,
    ''' a header row acts on its group, and Full (column 7) acts across a row; it then re-derives
    ''' the summaries.
    ''' </summary>
    Private Sub Select_Full_Control(ByVal intRow As Integer, ByVal intCol As Integer)
        Try
            Dim Position As Integer

            ' A null report_id becomes 99999, so such a row is treated neither as a header (0) nor
            ' through the report-row Full branch (which would need 7 for intCol and report_id
            ' above 0 and non-null).
            intReportId = IIf(IsDBNull(dgv_Report.Item("report_id", intRow).Value) = True, 99999, (dgv_Report.Item("report_id", intRow).Value)).ToString
            If intRow = 0 Then
                ' Row 0, Full column: the value of row 0's Full cell is applied to columns 7
                ' through Columns.Count-2 on every row.
                If intCol = 7 Then
                    intRecPos = IIf(IsDBNull(dgv_Report.Item("Full", 0).Value) = True, 0, (dgv_Report.Item("Full", 0).Value)).ToString

                    ' When setting to 1, LightGray cells keep their value, but the 0 branch below
                    ' clears every cell, including the grey ones.
                    If intRecPos = 1 Then
                        For intRowPos = 0 To dgv_Report.Rows.Count - 1
                            For intColPos = intCol To dgv_Report.Columns.Count - 2
                                If dgv_Report.Item(intColPos, intRowPos).Style.BackColor <> Color.LightGray Then
                                    dgv_Report.Item(intColPos, intRowPos).Value = 1
                                End If
                            Next
                        Next
                    ElseIf intRecPos = 0 Then
                        For intRowPos = 0 To dgv_Report.Rows.Count - 1
                            For intColPos = intCol To dgv_Report.Columns.Count - 2
                                dgv_Report.Item(intColPos, intRowPos).Value = 0
                            Next
                        Next
                    End If
                Else
                    ' Row 0, any other column: that single column is set on rows 1 onward from row
                    ' 0's value.
                    intRecPos = IIf(IsDBNull(dgv_Report.Item(intCol, 0).Value) = True, 0, (dgv_Report.Item(intCol, 0).Value)).ToString

                    ' When setting to 1, grey cells are forced to 0, so an unavailable schedule is
                    ' never selected.
                    If intRecPos = 1 Then
                        For intRowPos = 1 To dgv_Report.Rows.Count - 1
                            If dgv_Report.Item(intCol, intRowPos).Style.BackColor = Color.LightGray Then
                                dgv_Report.Item(intCol, intRowPos).Value = 0
                            Else
                                dgv_Report.Item(intCol, intRowPos).Value = 1
                            End If
                        Next
                    ElseIf intRecPos = 0 Then
                        For intRowPos = 1 To dgv_Report.Rows.Count - 1
                            dgv_Report.Item(intCol, intRowPos).Value = 0
                        Next
                    End If
                End If
            ElseIf intRow > 0 Then
                ' The header_id of the clicked row defines the group that the loops below may
                ' change.
                intHederId = IIf(IsDBNull(dgv_Report.Item("header_id", intRow).Value) = True, 0, (dgv_Report.Item("header_id", intRow).Value)).ToString

                ' Header row, Full column: rows from this header onward receive the Full value in
                ' columns 7 through Columns.Count-2.
                If intCol = 7 And intReportId = 0 Then
                    intRecPos = IIf(IsDBNull(dgv_Report.Item("Full", intRow).Value) = True, 0, (dgv_Report.Item("Full", intRow).Value)).ToString

                    If intRecPos = 1 Then
                        For intRowPos = intRow To dgv_Report.Rows.Count - 1
                            Position = IIf(IsDBNull(dgv_Report.Item("header_id", intRowPos).Value) = True, 0, (dgv_Report.Item("header_id", intRowPos).Value)).ToString
                            ' The walk stops at the first row with a different header_id, so it
                            ' covers only the contiguous block that Load_Grid built for this
                            ' header.
                            If intHederId <> Position Then : Exit For : End If
                            For intColPos = intCol To dgv_Report.Columns.Count - 2
                                dgv_Report.Item(intColPos, intRowPos).Value = 1
                            Next
                        Next
                    ElseIf intRecPos = 0 Then
                        For intRowPos = intRow To dgv_Report.Rows.Count - 1
                            Position = IIf(IsDBNull(dgv_Report.Item("header_id", intRowPos).Value) = True, 0, (dgv_Report.Item("header_id", intRowPos).Value)).ToString
                            If intHederId <> Position Then : Exit For : End If
                            For intColPos = intCol To dgv_Report.Columns.Count - 2
                                dgv_Report.Item(intColPos, intRowPos).Value = 0
                            Next
                        Next
                    End If
                ElseIf intCol = 7 And intReportId > 0 Then
                    ' Report row, Full column: only this row's schedule columns from 7 to
                    ' Columns.Count-2 are set to its Full value.
                    intRecPos = IIf(IsDBNull(dgv_Report.Item(intCol, intRow).Value) = True, 0, (dgv_Report.Item(intCol, intRow).Value)).ToString

                    If intRecPos = 1 Then
                        For intColPos = intCol To dgv_Report.Columns.Count - 2
                            dgv_Report.Item(intColPos, intRow).Value = 1
                        Next
                    ElseIf intRecPos = 0 Then
                        For intColPos = intCol To dgv_Report.Columns.Count - 2
                            dgv_Report.Item(intColPos, intRow).Value = 0
                        Next
                    End If
                ElseIf intCol > 6 And intReportId = 0 Then
                    ' Header row, a schedule column other than Full: that column is copied to the
                    ' following rows of the same header, starting below the header.
                    intRecPos = IIf(IsDBNull(dgv_Report.Item(intCol, intRow).Value) = True, 0, (dgv_Report.Item(intCol, intRow).Value)).ToString

                    If intRecPos = 1 Then
                        For intRowPos = intRow + 1 To dgv_Report.Rows.Count - 1
                            Position = IIf(IsDBNull(dgv_Report.Item("header_id", intRowPos).Value) = True, 0, (dgv_Report.Item("header_id", intRowPos).Value)).ToString
                            If intHederId <> Position Then : Exit For : End If
                            dgv_Report.Item(intCol, intRowPos).Value = 1
                        Next
                    ElseIf intRecPos = 0 Then
                        For intRowPos = intRow + 1 To dgv_Report.Rows.Count - 1
                            Position = IIf(IsDBNull(dgv_Report.Item("header_id", intRowPos).Value) = True, 0, (dgv_Report.Item("header_id", intRowPos).Value)).ToString
                            If intHederId <> Position Then : Exit For : End If
                            dgv_Report.Item(intCol, intRowPos).Value = 0
                        Next
                    End If
                End If
            End If

            ' Commits the pending edit so that Check_All_Control reads the values shown on screen;
            ' the -1 cast sets every DataGridViewDataErrorContexts flag.
            dgv_Report.CommitEdit(CType(-1, DataGridViewDataErrorContexts))
            Check_All_Control()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Re-derives the summaries: each row's Full cell (column 7) from its columns 8 and above, then
    ''' row 0 of each column from 7 onward from rows 1 and below.
    ''' </summary>
    Private Sub Check_All_Control()
        Try
            dgv_Report.CommitEdit(CType(-1, DataGridViewDataErrorContexts))

            Dim Full As Integer
            For intRowPos = 0 To dgv_Report.Rows.Count - 1
                ' A LightGray cell holding 0 counts as satisfied, so only an enabled cell at 0
                ' clears Full; for example the values 1, grey 0, 1 give Full 1, while 1, white 0,
                ' 1 stop at the second cell and give 0.
                For intColPos = 8 To dgv_Report.Columns.Count - 1
                    Full = IIf(IsDBNull(dgv_Report.Item(intColPos, intRowPos).Value) = True, 0, (dgv_Report.Item(intColPos, intRowPos).Value)).ToString
                    If Full = 0 Then
                        If dgv_Report.Item(intColPos, intRowPos).Style.BackColor <> Color.LightGray Then
                            Full = 0
                        Else
                            Full = 1
                        End If
                    End If
                    If Full = 0 Then Exit For
                Next
                ' Full holds the result of the last cell checked, so the row's Full is 1 only if
                ' no enabled cell in columns 8 and above was 0.
                If Full = 0 Then
                    dgv_Report.Item(7, intRowPos).Value = 0
                Else
                    dgv_Report.Item(7, intRowPos).Value = 1
                End If
            Next

            ' Column 7 is included here, so row 0's Full reflects the Full values just computed
            ' for rows 1 and below.
            For intColPos = 7 To dgv_Report.Columns.Count - 1
                For intRowPos = 1 To dgv_Report.Rows.Count - 1
                    With dgv_Report.Columns
                        Full = IIf(IsDBNull(dgv_Report.Item(intColPos, intRowPos).Value) = True, 0, (dgv_Report.Item(intColPos, intRowPos).Value)).ToString
                        If Full = 0 Then
                            If dgv_Report.Item(intColPos, intRowPos).Style.BackColor <> Color.LightGray Then
                                Full = 0
                            Else
                                Full = 1
                            End If
                        End If
                    End With
                    If Full = 0 Then Exit For
                Next
                ' Row 0 becomes 1 for a column only when every enabled cell below it is 1, which
                ' makes it act as a "select all" row.
                If Full = 0 Then
                    dgv_Report.Item(intColPos, 0).Value = 0
                Else
                    dgv_Report.Item(intColPos, 0).Value = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

End Class
