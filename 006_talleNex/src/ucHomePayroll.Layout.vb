Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>
''' Builds the controls that ucHomePayroll declares; its other files hold their declarations
''' only. Like the attendance home screen: a row of today's counts, the month's attendance chart,
''' and the report tiles (attendance, salary and others) that a double-click opens. The tiles' own
''' images are blank placeholders (My.Resources), so each tile carries its caption as text.
''' </summary>
Partial Public Class ucHomePayroll
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim fntCaption As New Font("Tahoma", 8.25!)
        Dim fntQty As New Font("Tahoma", 14.25!, FontStyle.Bold)
        Dim NewPanel = Function(strName As String) New Panel With {.Name = strName, .Dock = DockStyle.Fill, .Margin = New Padding(3), .BorderStyle = BorderStyle.FixedSingle, .BackgroundImageLayout = ImageLayout.Stretch}
        Dim NewCaption = Function(strName As String, strText As String) New Label With {.Name = strName, .Text = strText, .Dock = DockStyle.Top, .Height = 18, .Font = fntCaption, .TextAlign = ContentAlignment.MiddleCenter}
        Dim NewQty = Function(strName As String) New Label With {.Name = strName, .Text = "0", .Dock = DockStyle.Fill, .Font = fntQty, .TextAlign = ContentAlignment.MiddleCenter, .Cursor = Cursors.Hand}
        Dim NewGrid = Function(strName As String, intColumns As Integer) As TableLayoutPanel
                          Dim tlp As New TableLayoutPanel With {.Name = strName, .Dock = DockStyle.Fill, .ColumnCount = intColumns}
                          For i As Integer = 1 To intColumns
                              tlp.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0! / intColumns))
                          Next
                          Return tlp
                      End Function
        ' A report tile: the panel, its picture and its caption, all opening the report.
        Dim AddTile = Sub(tlp As TableLayoutPanel, pnl As Panel, pb As PictureBox, lbl As Label, strText As String)
                          If lbl Is Nothing Then lbl = New Label
                          lbl.Text = strText : lbl.Dock = DockStyle.Fill : lbl.Font = fntCaption : lbl.TextAlign = ContentAlignment.MiddleLeft
                          pnl.Controls.Add(lbl)
                          If pb IsNot Nothing Then
                              pb.Dock = DockStyle.Left : pb.Width = 24 : pb.BackgroundImageLayout = ImageLayout.Stretch
                              pnl.Controls.Add(pb)
                          End If
                          pnl.Height = 26
                          tlp.Controls.Add(pnl)
                      End Sub

        BWFormLoad = New System.ComponentModel.BackgroundWorker

        ' Today's counts.
        TableLayoutPanel1 = NewGrid("TableLayoutPanel1", 10)
        TableLayoutPanel1.Dock = DockStyle.Top
        TableLayoutPanel1.Height = 70
        PnlAbsent = NewPanel("PnlAbsent") : PnlPresent = NewPanel("PnlPresent") : PnlOD = NewPanel("PnlOD")
        PnlLeave = NewPanel("PnlLeave") : PnlLateArr = NewPanel("PnlLateArr") : PnlMissPunch = NewPanel("PnlMissPunch")
        PnlEarlyDep = NewPanel("PnlEarlyDep") : PnlNewJoin = NewPanel("PnlNewJoin") : PnlActiveEmp = NewPanel("PnlActiveEmp") : PnlLeftEmp = NewPanel("PnlLeftEmp")
        lblAbsentQty = NewQty("lblAbsentQty") : lblPresentQty = NewQty("lblPresentQty") : lblOdQty = NewQty("lblOdQty")
        lblLeaveQty = NewQty("lblLeaveQty") : lblLateQty = NewQty("lblLateQty") : lblMissQty = NewQty("lblMissQty")
        lblEarlyDepQty = NewQty("lblEarlyDepQty") : lblNewJoinQty = NewQty("lblNewJoinQty") : lblActivQty = NewQty("lblActivQty") : lblLeftQty = NewQty("lblLeftQty")
        Label3 = NewCaption("Label3", "Absent") : Label4 = NewCaption("Label4", "Present") : Label5 = NewCaption("Label5", "On Duty")
        Label6 = NewCaption("Label6", "Leave") : Label7 = NewCaption("Label7", "Late Arrival") : Label8 = NewCaption("Label8", "Miss Punch")
        Label9 = NewCaption("Label9", "Early Departure") : Label10 = NewCaption("Label10", "New Joining") : Label11 = NewCaption("Label11", "Active") : Label12 = NewCaption("Label12", "Left")
        Dim arrTiles() As Panel = {PnlAbsent, PnlPresent, PnlOD, PnlLeave, PnlLateArr, PnlMissPunch, PnlEarlyDep, PnlNewJoin, PnlActiveEmp, PnlLeftEmp}
        Dim arrQty() As Label = {lblAbsentQty, lblPresentQty, lblOdQty, lblLeaveQty, lblLateQty, lblMissQty, lblEarlyDepQty, lblNewJoinQty, lblActivQty, lblLeftQty}
        Dim arrCaption() As Label = {Label3, Label4, Label5, Label6, Label7, Label8, Label9, Label10, Label11, Label12}
        For i As Integer = 0 To arrTiles.Length - 1
            arrTiles(i).Controls.Add(arrQty(i))
            arrTiles(i).Controls.Add(arrCaption(i))
            TableLayoutPanel1.Controls.Add(arrTiles(i), i, 0)
        Next

        ' The month's attendance chart, one stacked column a day.
        ChartAttSummary = New Chart With {.Name = "ChartAttSummary", .Dock = DockStyle.Fill}
        ChartAttSummary.ChartAreas.Add(New ChartArea("ChartArea1"))
        ChartAttSummary.Legends.Add(New Legend("Legend1"))
        Dim arrSeries() As String = {"Present", "OD", "WOH", "Leave", "Absent"}
        For i As Integer = 0 To arrSeries.Length - 1
            ChartAttSummary.Series.Add(New Series("Series" & (i + 1).ToString) With {.ChartArea = "ChartArea1", .Legend = "Legend1", .LegendText = arrSeries(i), .ChartType = SeriesChartType.StackedColumn})
        Next
        dtpCurrMonth = New DateTimePicker With {.Name = "dtpCurrMonth", .Dock = DockStyle.Top, .Format = DateTimePickerFormat.Custom, .CustomFormat = "MMM/yyyy"}

        ' The report tiles.
        TableLayoutAttRep = NewGrid("TableLayoutAttRep", 2)
        PnlHeadingAttRep = NewPanel("PnlHeadingAttRep")
        PnlHeadingAttRep.Controls.Add(New Label With {.Text = "Attendance Reports", .Dock = DockStyle.Fill, .Font = New Font("Tahoma", 9.0!, FontStyle.Bold)})
        PnlHeadingAttRep.Height = 24
        TableLayoutAttRep.Controls.Add(PnlHeadingAttRep)
        TableLayoutAttRep.SetColumnSpan(PnlHeadingAttRep, 2)
        PnlAbsentRep = NewPanel("PnlAbsentRep") : pbRepAbsent = New PictureBox With {.Name = "pbRepAbsent"} : LblRepAbsent = New Label With {.Name = "LblRepAbsent"}
        AddTile(TableLayoutAttRep, PnlAbsentRep, pbRepAbsent, LblRepAbsent, "Absent")
        PnlPresentRep = NewPanel("PnlPresentRep") : pbRepPresent = New PictureBox With {.Name = "pbRepPresent"} : LblRepPresent = New Label With {.Name = "LblRepPresent"}
        AddTile(TableLayoutAttRep, PnlPresentRep, pbRepPresent, LblRepPresent, "Present")
        PnlLeaveRep = NewPanel("PnlLeaveRep") : pbRepLeave = New PictureBox With {.Name = "pbRepLeave"} : LblRepLeave = New Label With {.Name = "LblRepLeave"}
        AddTile(TableLayoutAttRep, PnlLeaveRep, pbRepLeave, LblRepLeave, "Leave")
        PnlOdRep = NewPanel("PnlOdRep") : pbRepOD = New PictureBox With {.Name = "pbRepOD"} : LblRepOD = New Label With {.Name = "LblRepOD"}
        AddTile(TableLayoutAttRep, PnlOdRep, pbRepOD, LblRepOD, "On Duty")
        PnlPresentWOH = NewPanel("PnlPresentWOH") : pbRepWoh = New PictureBox With {.Name = "pbRepWoh"} : LblRepWoH = New Label With {.Name = "LblRepWoH"}
        AddTile(TableLayoutAttRep, PnlPresentWOH, pbRepWoh, LblRepWoH, "Worked on Weekly Off/Holiday")
        PnlLateArrRep = NewPanel("PnlLateArrRep") : pbRepLateArr = New PictureBox With {.Name = "pbRepLateArr"} : LblRepLateArr = New Label With {.Name = "LblRepLateArr"}
        AddTile(TableLayoutAttRep, PnlLateArrRep, pbRepLateArr, LblRepLateArr, "Late Arrival")
        PnlEarlyDepRep = NewPanel("PnlEarlyDepRep") : pbRepEarlyDep = New PictureBox With {.Name = "pbRepEarlyDep"} : LblRepEarlyDep = New Label With {.Name = "LblRepEarlyDep"}
        AddTile(TableLayoutAttRep, PnlEarlyDepRep, pbRepEarlyDep, LblRepEarlyDep, "Early Departure")
        PnlMissPunchRep = NewPanel("PnlMissPunchRep") : pbRepMissPunch = New PictureBox With {.Name = "pbRepMissPunch"} : LblRepMissPunch = New Label With {.Name = "LblRepMissPunch"}
        AddTile(TableLayoutAttRep, PnlMissPunchRep, pbRepMissPunch, LblRepMissPunch, "Miss Punch")
        PnlPunchMatrixRep = NewPanel("PnlPunchMatrixRep") : pbRepPunchMatrix = New PictureBox With {.Name = "pbRepPunchMatrix"} : LblRepPunchMatrix = New Label With {.Name = "LblRepPunchMatrix"}
        AddTile(TableLayoutAttRep, PnlPunchMatrixRep, pbRepPunchMatrix, LblRepPunchMatrix, "Punch Matrix")
        PnlOverTimeRep = NewPanel("PnlOverTimeRep") : pbRepOT = New PictureBox With {.Name = "pbRepOT"} : LblRepOT = New Label With {.Name = "LblRepOT"}
        AddTile(TableLayoutAttRep, PnlOverTimeRep, pbRepOT, LblRepOT, "Over Time")
        PnlAttSummaryRep = NewPanel("PnlAttSummaryRep") : pbRepAttSummary = New PictureBox With {.Name = "pbRepAttSummary"} : LblRepAttSummary = New Label With {.Name = "LblRepAttSummary"}
        AddTile(TableLayoutAttRep, PnlAttSummaryRep, pbRepAttSummary, LblRepAttSummary, "Attendance Summary")
        PnlTimeLossRep = NewPanel("PnlTimeLossRep") : pbRepTimeLoss = New PictureBox With {.Name = "pbRepTimeLoss"} : LblRepTimeLoss = New Label With {.Name = "LblRepTimeLoss"}
        AddTile(TableLayoutAttRep, PnlTimeLossRep, pbRepTimeLoss, LblRepTimeLoss, "Time Loss")
        PnlInOutRep = NewPanel("PnlInOutRep") : pbRepInOut = New PictureBox With {.Name = "pbRepInOut"} : LblRepInOut = New Label With {.Name = "LblRepInOut"}
        AddTile(TableLayoutAttRep, PnlInOutRep, pbRepInOut, LblRepInOut, "In Out")
        PnlPerformRegRep = NewPanel("PnlPerformRegRep") : pbRepPerReg = New PictureBox With {.Name = "pbRepPerReg"} : LblRepPerformReg = New Label With {.Name = "LblRepPerformReg"}
        AddTile(TableLayoutAttRep, PnlPerformRegRep, pbRepPerReg, LblRepPerformReg, "Performance Register")
        PnlCurrLeaveBalRep = NewPanel("PnlCurrLeaveBalRep") : pbRepCurrLeaveBal = New PictureBox With {.Name = "pbRepCurrLeaveBal"} : LblRepCurrLeave = New Label With {.Name = "LblRepCurrLeave"}
        AddTile(TableLayoutAttRep, PnlCurrLeaveBalRep, pbRepCurrLeaveBal, LblRepCurrLeave, "Current Leave Balance")

        TableLayoutSalaryRep = NewGrid("TableLayoutSalaryRep", 1)
        PnlHeadingSalRep = NewPanel("PnlHeadingSalRep")
        PnlHeadingSalRep.Controls.Add(New Label With {.Text = "Salary Reports", .Dock = DockStyle.Fill, .Font = New Font("Tahoma", 9.0!, FontStyle.Bold)})
        PnlHeadingSalRep.Height = 24
        TableLayoutSalaryRep.Controls.Add(PnlHeadingSalRep)
        PnlSalSummaryRep = NewPanel("PnlSalSummaryRep") : AddTile(TableLayoutSalaryRep, PnlSalSummaryRep, Nothing, Nothing, "Salary Summary")
        PnlPaySlipRep = NewPanel("PnlPaySlipRep") : AddTile(TableLayoutSalaryRep, PnlPaySlipRep, Nothing, Nothing, "Pay Slip")
        PnlPFRep = NewPanel("PnlPFRep") : AddTile(TableLayoutSalaryRep, PnlPFRep, Nothing, Nothing, "PF")
        PnlEsicRep = NewPanel("PnlEsicRep") : AddTile(TableLayoutSalaryRep, PnlEsicRep, Nothing, Nothing, "ESIC")
        PnlLoanOutsRep = NewPanel("PnlLoanOutsRep") : AddTile(TableLayoutSalaryRep, PnlLoanOutsRep, Nothing, Nothing, "Loan Outstanding")
        PnlAdvOustsRep = NewPanel("PnlAdvOustsRep") : AddTile(TableLayoutSalaryRep, PnlAdvOustsRep, Nothing, Nothing, "Advance Outstanding")
        PnlCompWiseSalRep = NewPanel("PnlCompWiseSalRep") : AddTile(TableLayoutSalaryRep, PnlCompWiseSalRep, Nothing, Nothing, "Company Wise Salary")
        PnlSalaryVariance = NewPanel("PnlSalaryVariance") : AddTile(TableLayoutSalaryRep, PnlSalaryVariance, Nothing, Nothing, "Salary Variance")

        TableLayoutMiscRep = NewGrid("TableLayoutMiscRep", 1)
        PnlTodayBday = NewPanel("PnlTodayBday") : AddTile(TableLayoutMiscRep, PnlTodayBday, Nothing, Nothing, "Today's Birthdays")
        PnlUpcomBday = NewPanel("PnlUpcomBday") : AddTile(TableLayoutMiscRep, PnlUpcomBday, Nothing, Nothing, "Upcoming Birthdays")
        PnlConfirmDueRep = NewPanel("PnlConfirmDueRep") : AddTile(TableLayoutMiscRep, PnlConfirmDueRep, Nothing, Nothing, "Confirmation Due")
        PnlNoticeRep = NewPanel("PnlNoticeRep") : AddTile(TableLayoutMiscRep, PnlNoticeRep, Nothing, Nothing, "Service Notice")

        ' Chart on the left, the report tiles in three columns on the right.
        TableLayoutChartRep = NewGrid("TableLayoutChartRep", 4)
        Dim pnlChart As New Panel With {.Dock = DockStyle.Fill}
        pnlChart.Controls.Add(ChartAttSummary)
        pnlChart.Controls.Add(dtpCurrMonth)
        TableLayoutChartRep.Controls.AddRange(New Control() {pnlChart, TableLayoutAttRep, TableLayoutSalaryRep, TableLayoutMiscRep})

        Name = "ucHomePayroll"
        Size = New Size(950, 500)
        Controls.Add(TableLayoutChartRep)
        Controls.Add(TableLayoutPanel1)
    End Sub
End Class
