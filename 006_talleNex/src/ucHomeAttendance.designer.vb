Partial Class ucHomeAttendance
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.PnlAbsent = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblAbsentQty = New System.Windows.Forms.Label
        Me.PnlActiveEmp = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblActivQty = New System.Windows.Forms.Label
        Me.PnlPresent = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblPresentQty = New System.Windows.Forms.Label
        Me.PnlOD = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblOdQty = New System.Windows.Forms.Label
        Me.PnlLeave = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblLeaveQty = New System.Windows.Forms.Label
        Me.PnlLateArr = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblLateQty = New System.Windows.Forms.Label
        Me.PnlMissPunch = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblMissQty = New System.Windows.Forms.Label
        Me.PnlEarlyDep = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblEarlyDepQty = New System.Windows.Forms.Label
        Me.PnlNewJoin = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblNewJoinQty = New System.Windows.Forms.Label
        Me.PnlLeftEmp = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblLeftQty = New System.Windows.Forms.Label
        Me.ChartAttSummary = New System.Windows.Forms.DataVisualization.Charting.Chart
        Me.TableLayoutChartRep = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutAttRep = New System.Windows.Forms.TableLayoutPanel
        Me.PnlTimeLossRep = New System.Windows.Forms.Panel
        Me.LblRepTimeLoss = New System.Windows.Forms.Label
        Me.pbRepTimeLoss = New System.Windows.Forms.PictureBox
        Me.PnlInOutRep = New System.Windows.Forms.Panel
        Me.LblRepInOut = New System.Windows.Forms.Label
        Me.pbRepInOut = New System.Windows.Forms.PictureBox
        Me.PnlPerformRegRep = New System.Windows.Forms.Panel
        Me.LblRepPerformReg = New System.Windows.Forms.Label
        Me.pbRepPerReg = New System.Windows.Forms.PictureBox
        Me.PnlAttSummaryRep = New System.Windows.Forms.Panel
        Me.LblRepAttSummary = New System.Windows.Forms.Label
        Me.pbRepAttSummary = New System.Windows.Forms.PictureBox
        Me.PnlOverTimeRep = New System.Windows.Forms.Panel
        Me.LblRepOT = New System.Windows.Forms.Label
        Me.pbRepOT = New System.Windows.Forms.PictureBox
        Me.PnlLateArrRep = New System.Windows.Forms.Panel
        Me.LblRepLateArr = New System.Windows.Forms.Label
        Me.pbRepLateArr = New System.Windows.Forms.PictureBox
        Me.PnlHeadingAttRep = New System.Windows.Forms.Panel
        Me.dtpCurrMonth = New System.Windows.Forms.DateTimePicker
        Me.PnlLeaveRep = New System.Windows.Forms.Panel
        Me.LblRepLeave = New System.Windows.Forms.Label
        Me.pbRepLeave = New System.Windows.Forms.PictureBox
        Me.PnlAbsentRep = New System.Windows.Forms.Panel
        Me.LblRepAbsent = New System.Windows.Forms.Label
        Me.pbRepAbsent = New System.Windows.Forms.PictureBox
        Me.PnlOdRep = New System.Windows.Forms.Panel
        Me.LblRepOD = New System.Windows.Forms.Label
        Me.pbRepOD = New System.Windows.Forms.PictureBox
        Me.PnlPresentWOH = New System.Windows.Forms.Panel
        Me.LblRepWoH = New System.Windows.Forms.Label
        Me.pbRepWoh = New System.Windows.Forms.PictureBox
        Me.PnlPresentRep = New System.Windows.Forms.Panel
        Me.LblRepPresent = New System.Windows.Forms.Label
        Me.pbRepPresent = New System.Windows.Forms.PictureBox
        Me.PnlEarlyDepRep = New System.Windows.Forms.Panel
        Me.LblRepEarlyDep = New System.Windows.Forms.Label
        Me.pbRepEarlyDep = New System.Windows.Forms.PictureBox
        Me.PnlMissPunchRep = New System.Windows.Forms.Panel
        Me.LblRepMissPunch = New System.Windows.Forms.Label
        Me.pbRepMissPunch = New System.Windows.Forms.PictureBox
        Me.PnlPunchMatrixRep = New System.Windows.Forms.Panel
        Me.LblRepPunchMatrix = New System.Windows.Forms.Label
        Me.pbRepPunchMatrix = New System.Windows.Forms.PictureBox
        Me.PnlCurrLeaveBalRep = New System.Windows.Forms.Panel
        Me.LblRepCurrLeave = New System.Windows.Forms.Label
        Me.pbRepCurrLeaveBal = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dgvAttLog = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnAllLogs = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.TableLayoutMiscRep = New System.Windows.Forms.TableLayoutPanel
        Me.PnlNoticeRep = New System.Windows.Forms.Panel
        Me.PnlConfirmDueRep = New System.Windows.Forms.Panel
        Me.PnlTodayBday = New System.Windows.Forms.Panel
        Me.PnlUpcomBday = New System.Windows.Forms.Panel
        Me.BWFormLoad = New System.ComponentModel.BackgroundWorker
        Me.TableLayoutPanel1.SuspendLayout()
        Me.PnlAbsent.SuspendLayout()
        Me.PnlActiveEmp.SuspendLayout()
        Me.PnlPresent.SuspendLayout()
        Me.PnlOD.SuspendLayout()
        Me.PnlLeave.SuspendLayout()
        Me.PnlLateArr.SuspendLayout()
        Me.PnlMissPunch.SuspendLayout()
        Me.PnlEarlyDep.SuspendLayout()
        Me.PnlNewJoin.SuspendLayout()
        Me.PnlLeftEmp.SuspendLayout()
        CType(Me.ChartAttSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutChartRep.SuspendLayout()
        Me.TableLayoutAttRep.SuspendLayout()
        Me.PnlTimeLossRep.SuspendLayout()
        CType(Me.pbRepTimeLoss, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlInOutRep.SuspendLayout()
        CType(Me.pbRepInOut, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlPerformRegRep.SuspendLayout()
        CType(Me.pbRepPerReg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlAttSummaryRep.SuspendLayout()
        CType(Me.pbRepAttSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlOverTimeRep.SuspendLayout()
        CType(Me.pbRepOT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlLateArrRep.SuspendLayout()
        CType(Me.pbRepLateArr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlHeadingAttRep.SuspendLayout()
        Me.PnlLeaveRep.SuspendLayout()
        CType(Me.pbRepLeave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlAbsentRep.SuspendLayout()
        CType(Me.pbRepAbsent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlOdRep.SuspendLayout()
        CType(Me.pbRepOD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlPresentWOH.SuspendLayout()
        CType(Me.pbRepWoh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlPresentRep.SuspendLayout()
        CType(Me.pbRepPresent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlEarlyDepRep.SuspendLayout()
        CType(Me.pbRepEarlyDep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlMissPunchRep.SuspendLayout()
        CType(Me.pbRepMissPunch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlPunchMatrixRep.SuspendLayout()
        CType(Me.pbRepPunchMatrix, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlCurrLeaveBalRep.SuspendLayout()
        CType(Me.pbRepCurrLeaveBal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvAttLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutMiscRep.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TableLayoutPanel1.ColumnCount = 10
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.PnlAbsent, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PnlActiveEmp, 9, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PnlPresent, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PnlOD, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PnlLeave, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PnlLateArr, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PnlMissPunch, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PnlEarlyDep, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PnlNewJoin, 7, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PnlLeftEmp, 8, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(901, 90)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'PnlAbsent
        '
        Me.PnlAbsent.BackgroundImage = My.Resources.Resources.AbsentEmp
        Me.PnlAbsent.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PnlAbsent.Controls.Add(Me.Label3)
        Me.PnlAbsent.Controls.Add(Me.lblAbsentQty)
        Me.PnlAbsent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlAbsent.Location = New System.Drawing.Point(2, 2)
        Me.PnlAbsent.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlAbsent.Name = "PnlAbsent"
        Me.PnlAbsent.Size = New System.Drawing.Size(87, 86)
        Me.PnlAbsent.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(0, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 24)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Absent"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAbsentQty
        '
        Me.lblAbsentQty.BackColor = System.Drawing.Color.Transparent
        Me.lblAbsentQty.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblAbsentQty.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAbsentQty.ForeColor = System.Drawing.Color.White
        Me.lblAbsentQty.Location = New System.Drawing.Point(0, 64)
        Me.lblAbsentQty.Name = "lblAbsentQty"
        Me.lblAbsentQty.Size = New System.Drawing.Size(87, 22)
        Me.lblAbsentQty.TabIndex = 0
        Me.lblAbsentQty.Text = "0"
        Me.lblAbsentQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlActiveEmp
        '
        Me.PnlActiveEmp.BackgroundImage = My.Resources.Resources.ActiveEmp
        Me.PnlActiveEmp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PnlActiveEmp.Controls.Add(Me.Label12)
        Me.PnlActiveEmp.Controls.Add(Me.lblActivQty)
        Me.PnlActiveEmp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlActiveEmp.Location = New System.Drawing.Point(803, 2)
        Me.PnlActiveEmp.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlActiveEmp.Name = "PnlActiveEmp"
        Me.PnlActiveEmp.Size = New System.Drawing.Size(96, 86)
        Me.PnlActiveEmp.TabIndex = 20
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(0, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 24)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Active Emp"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblActivQty
        '
        Me.lblActivQty.BackColor = System.Drawing.Color.Transparent
        Me.lblActivQty.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblActivQty.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActivQty.ForeColor = System.Drawing.Color.White
        Me.lblActivQty.Location = New System.Drawing.Point(0, 64)
        Me.lblActivQty.Name = "lblActivQty"
        Me.lblActivQty.Size = New System.Drawing.Size(96, 22)
        Me.lblActivQty.TabIndex = 2
        Me.lblActivQty.Text = "0"
        Me.lblActivQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlPresent
        '
        Me.PnlPresent.BackgroundImage = My.Resources.Resources.PresentEmp
        Me.PnlPresent.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PnlPresent.Controls.Add(Me.Label5)
        Me.PnlPresent.Controls.Add(Me.lblPresentQty)
        Me.PnlPresent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlPresent.Location = New System.Drawing.Point(91, 2)
        Me.PnlPresent.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlPresent.Name = "PnlPresent"
        Me.PnlPresent.Size = New System.Drawing.Size(87, 86)
        Me.PnlPresent.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(0, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 24)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Present"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPresentQty
        '
        Me.lblPresentQty.BackColor = System.Drawing.Color.Transparent
        Me.lblPresentQty.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPresentQty.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPresentQty.ForeColor = System.Drawing.Color.White
        Me.lblPresentQty.Location = New System.Drawing.Point(0, 64)
        Me.lblPresentQty.Name = "lblPresentQty"
        Me.lblPresentQty.Size = New System.Drawing.Size(87, 22)
        Me.lblPresentQty.TabIndex = 1
        Me.lblPresentQty.Text = "0"
        Me.lblPresentQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlOD
        '
        Me.PnlOD.BackgroundImage = My.Resources.Resources.ODEmp
        Me.PnlOD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PnlOD.Controls.Add(Me.Label6)
        Me.PnlOD.Controls.Add(Me.lblOdQty)
        Me.PnlOD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlOD.Location = New System.Drawing.Point(180, 2)
        Me.PnlOD.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlOD.Name = "PnlOD"
        Me.PnlOD.Size = New System.Drawing.Size(87, 86)
        Me.PnlOD.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(0, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 24)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "On-Duty"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOdQty
        '
        Me.lblOdQty.BackColor = System.Drawing.Color.Transparent
        Me.lblOdQty.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblOdQty.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOdQty.ForeColor = System.Drawing.Color.White
        Me.lblOdQty.Location = New System.Drawing.Point(0, 64)
        Me.lblOdQty.Name = "lblOdQty"
        Me.lblOdQty.Size = New System.Drawing.Size(87, 22)
        Me.lblOdQty.TabIndex = 1
        Me.lblOdQty.Text = "0"
        Me.lblOdQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlLeave
        '
        Me.PnlLeave.BackgroundImage = My.Resources.Resources.LeaveEmp
        Me.PnlLeave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PnlLeave.Controls.Add(Me.Label7)
        Me.PnlLeave.Controls.Add(Me.lblLeaveQty)
        Me.PnlLeave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlLeave.Location = New System.Drawing.Point(269, 2)
        Me.PnlLeave.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlLeave.Name = "PnlLeave"
        Me.PnlLeave.Size = New System.Drawing.Size(87, 86)
        Me.PnlLeave.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(0, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 24)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Leave"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLeaveQty
        '
        Me.lblLeaveQty.BackColor = System.Drawing.Color.Transparent
        Me.lblLeaveQty.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblLeaveQty.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeaveQty.ForeColor = System.Drawing.Color.White
        Me.lblLeaveQty.Location = New System.Drawing.Point(0, 64)
        Me.lblLeaveQty.Name = "lblLeaveQty"
        Me.lblLeaveQty.Size = New System.Drawing.Size(87, 22)
        Me.lblLeaveQty.TabIndex = 1
        Me.lblLeaveQty.Text = "0"
        Me.lblLeaveQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlLateArr
        '
        Me.PnlLateArr.BackgroundImage = My.Resources.Resources.LateArrEmp
        Me.PnlLateArr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PnlLateArr.Controls.Add(Me.Label8)
        Me.PnlLateArr.Controls.Add(Me.lblLateQty)
        Me.PnlLateArr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlLateArr.Location = New System.Drawing.Point(358, 2)
        Me.PnlLateArr.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlLateArr.Name = "PnlLateArr"
        Me.PnlLateArr.Size = New System.Drawing.Size(87, 86)
        Me.PnlLateArr.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(0, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 24)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Late Arrival"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLateQty
        '
        Me.lblLateQty.BackColor = System.Drawing.Color.Transparent
        Me.lblLateQty.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblLateQty.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLateQty.ForeColor = System.Drawing.Color.White
        Me.lblLateQty.Location = New System.Drawing.Point(0, 64)
        Me.lblLateQty.Name = "lblLateQty"
        Me.lblLateQty.Size = New System.Drawing.Size(87, 22)
        Me.lblLateQty.TabIndex = 1
        Me.lblLateQty.Text = "0"
        Me.lblLateQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlMissPunch
        '
        Me.PnlMissPunch.BackgroundImage = My.Resources.Resources.MissPunchEmp
        Me.PnlMissPunch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PnlMissPunch.Controls.Add(Me.Label4)
        Me.PnlMissPunch.Controls.Add(Me.lblMissQty)
        Me.PnlMissPunch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlMissPunch.Location = New System.Drawing.Point(447, 2)
        Me.PnlMissPunch.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlMissPunch.Name = "PnlMissPunch"
        Me.PnlMissPunch.Size = New System.Drawing.Size(87, 86)
        Me.PnlMissPunch.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(0, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 24)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Miss Punch"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMissQty
        '
        Me.lblMissQty.BackColor = System.Drawing.Color.Transparent
        Me.lblMissQty.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblMissQty.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMissQty.ForeColor = System.Drawing.Color.White
        Me.lblMissQty.Location = New System.Drawing.Point(0, 64)
        Me.lblMissQty.Name = "lblMissQty"
        Me.lblMissQty.Size = New System.Drawing.Size(87, 22)
        Me.lblMissQty.TabIndex = 1
        Me.lblMissQty.Text = "0"
        Me.lblMissQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlEarlyDep
        '
        Me.PnlEarlyDep.BackgroundImage = My.Resources.Resources.EarlyDepEmp
        Me.PnlEarlyDep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PnlEarlyDep.Controls.Add(Me.Label9)
        Me.PnlEarlyDep.Controls.Add(Me.lblEarlyDepQty)
        Me.PnlEarlyDep.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlEarlyDep.Location = New System.Drawing.Point(536, 2)
        Me.PnlEarlyDep.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlEarlyDep.Name = "PnlEarlyDep"
        Me.PnlEarlyDep.Size = New System.Drawing.Size(87, 86)
        Me.PnlEarlyDep.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(0, 42)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 24)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Early Dep."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblEarlyDepQty
        '
        Me.lblEarlyDepQty.BackColor = System.Drawing.Color.Transparent
        Me.lblEarlyDepQty.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblEarlyDepQty.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEarlyDepQty.ForeColor = System.Drawing.Color.White
        Me.lblEarlyDepQty.Location = New System.Drawing.Point(0, 66)
        Me.lblEarlyDepQty.Name = "lblEarlyDepQty"
        Me.lblEarlyDepQty.Size = New System.Drawing.Size(87, 20)
        Me.lblEarlyDepQty.TabIndex = 1
        Me.lblEarlyDepQty.Text = "0"
        Me.lblEarlyDepQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlNewJoin
        '
        Me.PnlNewJoin.BackgroundImage = My.Resources.Resources.NewJoinEmp
        Me.PnlNewJoin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PnlNewJoin.Controls.Add(Me.Label10)
        Me.PnlNewJoin.Controls.Add(Me.lblNewJoinQty)
        Me.PnlNewJoin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlNewJoin.Location = New System.Drawing.Point(625, 2)
        Me.PnlNewJoin.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlNewJoin.Name = "PnlNewJoin"
        Me.PnlNewJoin.Size = New System.Drawing.Size(87, 86)
        Me.PnlNewJoin.TabIndex = 13
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.5!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(0, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 24)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "New Joining"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNewJoinQty
        '
        Me.lblNewJoinQty.BackColor = System.Drawing.Color.Transparent
        Me.lblNewJoinQty.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblNewJoinQty.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewJoinQty.ForeColor = System.Drawing.Color.White
        Me.lblNewJoinQty.Location = New System.Drawing.Point(0, 64)
        Me.lblNewJoinQty.Name = "lblNewJoinQty"
        Me.lblNewJoinQty.Size = New System.Drawing.Size(87, 22)
        Me.lblNewJoinQty.TabIndex = 1
        Me.lblNewJoinQty.Text = "0"
        Me.lblNewJoinQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlLeftEmp
        '
        Me.PnlLeftEmp.BackgroundImage = My.Resources.Resources.LeftEmp
        Me.PnlLeftEmp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PnlLeftEmp.Controls.Add(Me.Label11)
        Me.PnlLeftEmp.Controls.Add(Me.lblLeftQty)
        Me.PnlLeftEmp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlLeftEmp.Location = New System.Drawing.Point(714, 2)
        Me.PnlLeftEmp.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlLeftEmp.Name = "PnlLeftEmp"
        Me.PnlLeftEmp.Size = New System.Drawing.Size(87, 86)
        Me.PnlLeftEmp.TabIndex = 14
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(0, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 24)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Left Emp"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLeftQty
        '
        Me.lblLeftQty.BackColor = System.Drawing.Color.Transparent
        Me.lblLeftQty.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblLeftQty.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeftQty.ForeColor = System.Drawing.Color.White
        Me.lblLeftQty.Location = New System.Drawing.Point(0, 64)
        Me.lblLeftQty.Name = "lblLeftQty"
        Me.lblLeftQty.Size = New System.Drawing.Size(87, 22)
        Me.lblLeftQty.TabIndex = 1
        Me.lblLeftQty.Text = "0"
        Me.lblLeftQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ChartAttSummary
        '
        ChartArea1.AxisX.IsLabelAutoFit = False
        ChartArea1.AxisX.LabelStyle.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisX.TitleFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisX2.TitleFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Italic)
        ChartArea1.AxisY.IsLabelAutoFit = False
        ChartArea1.AxisY.LabelStyle.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisY.TitleFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Italic)
        ChartArea1.AxisY2.TitleFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Italic)
        ChartArea1.Name = "ChartArea1"
        Me.ChartAttSummary.ChartAreas.Add(ChartArea1)
        Me.ChartAttSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend1.IsTextAutoFit = False
        Legend1.MaximumAutoSize = 25.0!
        Legend1.Name = "Legend1"
        Me.ChartAttSummary.Legends.Add(Legend1)
        Me.ChartAttSummary.Location = New System.Drawing.Point(0, 0)
        Me.ChartAttSummary.Margin = New System.Windows.Forms.Padding(0)
        Me.ChartAttSummary.Name = "ChartAttSummary"
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.StackedColumn
        Series1.Color = System.Drawing.Color.Red
        Series1.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Italic)
        Series1.Legend = "Legend1"
        Series1.LegendText = "Absent"
        Series1.Name = "Series5"
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.StackedColumn
        Series2.Color = System.Drawing.Color.DarkOrange
        Series2.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Italic)
        Series2.Legend = "Legend1"
        Series2.LegendText = "Leave"
        Series2.Name = "Series4"
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.StackedColumn
        Series3.Color = System.Drawing.SystemColors.Highlight
        Series3.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Italic)
        Series3.Legend = "Legend1"
        Series3.LegendText = "WOH"
        Series3.Name = "Series3"
        Series4.ChartArea = "ChartArea1"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.StackedColumn
        Series4.Color = System.Drawing.Color.GreenYellow
        Series4.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Italic)
        Series4.Legend = "Legend1"
        Series4.LegendText = "ON-Duty"
        Series4.Name = "Series2"
        Series5.ChartArea = "ChartArea1"
        Series5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.StackedColumn
        Series5.Color = System.Drawing.Color.Green
        Series5.Font = New System.Drawing.Font("Tahoma", 5.0!, System.Drawing.FontStyle.Italic)
        Series5.Legend = "Legend1"
        Series5.LegendText = "Present"
        Series5.Name = "Series1"
        Me.ChartAttSummary.Series.Add(Series1)
        Me.ChartAttSummary.Series.Add(Series2)
        Me.ChartAttSummary.Series.Add(Series3)
        Me.ChartAttSummary.Series.Add(Series4)
        Me.ChartAttSummary.Series.Add(Series5)
        Me.ChartAttSummary.Size = New System.Drawing.Size(528, 209)
        Me.ChartAttSummary.TabIndex = 1
        Me.ChartAttSummary.Text = "Chart1"
        Title1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title1.Name = "Title1"
        Title1.Text = "Last Six Days Attendance Summary"
        Me.ChartAttSummary.Titles.Add(Title1)
        '
        'TableLayoutChartRep
        '
        Me.TableLayoutChartRep.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutChartRep.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TableLayoutChartRep.ColumnCount = 1
        Me.TableLayoutChartRep.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 53.38513!))
        Me.TableLayoutChartRep.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 46.61487!))
        Me.TableLayoutChartRep.Controls.Add(Me.ChartAttSummary, 0, 0)
        Me.TableLayoutChartRep.Location = New System.Drawing.Point(0, 366)
        Me.TableLayoutChartRep.Name = "TableLayoutChartRep"
        Me.TableLayoutChartRep.RowCount = 1
        Me.TableLayoutChartRep.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutChartRep.Size = New System.Drawing.Size(528, 209)
        Me.TableLayoutChartRep.TabIndex = 4
        '
        'TableLayoutAttRep
        '
        Me.TableLayoutAttRep.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutAttRep.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TableLayoutAttRep.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TableLayoutAttRep.ColumnCount = 5
        Me.TableLayoutAttRep.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutAttRep.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutAttRep.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutAttRep.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutAttRep.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutAttRep.Controls.Add(Me.PnlTimeLossRep, 3, 3)
        Me.TableLayoutAttRep.Controls.Add(Me.PnlInOutRep, 0, 3)
        Me.TableLayoutAttRep.Controls.Add(Me.PnlPerformRegRep, 0, 3)
        Me.TableLayoutAttRep.Controls.Add(Me.PnlAttSummaryRep, 4, 2)
        Me.TableLayoutAttRep.Controls.Add(Me.PnlOverTimeRep, 3, 2)
        Me.TableLayoutAttRep.Controls.Add(Me.PnlLateArrRep, 0, 2)
        Me.TableLayoutAttRep.Controls.Add(Me.PnlHeadingAttRep, 0, 0)
        Me.TableLayoutAttRep.Controls.Add(Me.PnlLeaveRep, 2, 1)
        Me.TableLayoutAttRep.Controls.Add(Me.PnlAbsentRep, 0, 1)
        Me.TableLayoutAttRep.Controls.Add(Me.PnlOdRep, 1, 1)
        Me.TableLayoutAttRep.Controls.Add(Me.PnlPresentWOH, 4, 1)
        Me.TableLayoutAttRep.Controls.Add(Me.PnlPresentRep, 3, 1)
        Me.TableLayoutAttRep.Controls.Add(Me.PnlEarlyDepRep, 1, 2)
        Me.TableLayoutAttRep.Controls.Add(Me.PnlMissPunchRep, 2, 2)
        Me.TableLayoutAttRep.Controls.Add(Me.PnlPunchMatrixRep, 2, 3)
        Me.TableLayoutAttRep.Controls.Add(Me.PnlCurrLeaveBalRep, 4, 3)
        Me.TableLayoutAttRep.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutAttRep.Location = New System.Drawing.Point(0, 90)
        Me.TableLayoutAttRep.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutAttRep.Name = "TableLayoutAttRep"
        Me.TableLayoutAttRep.RowCount = 4
        Me.TableLayoutAttRep.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.[Absolute], 30.0!))
        Me.TableLayoutAttRep.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 31.93034!))
        Me.TableLayoutAttRep.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 34.03483!))
        Me.TableLayoutAttRep.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 34.03483!))
        Me.TableLayoutAttRep.Size = New System.Drawing.Size(528, 276)
        Me.TableLayoutAttRep.TabIndex = 20
        '
        'PnlTimeLossRep
        '
        Me.PnlTimeLossRep.BackColor = System.Drawing.Color.White
        Me.PnlTimeLossRep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PnlTimeLossRep.Controls.Add(Me.LblRepTimeLoss)
        Me.PnlTimeLossRep.Controls.Add(Me.pbRepTimeLoss)
        Me.PnlTimeLossRep.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlTimeLossRep.Location = New System.Drawing.Point(317, 193)
        Me.PnlTimeLossRep.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlTimeLossRep.Name = "PnlTimeLossRep"
        Me.PnlTimeLossRep.Size = New System.Drawing.Size(103, 81)
        Me.PnlTimeLossRep.TabIndex = 34
        '
        'LblRepTimeLoss
        '
        Me.LblRepTimeLoss.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LblRepTimeLoss.BackColor = System.Drawing.Color.Transparent
        Me.LblRepTimeLoss.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRepTimeLoss.Location = New System.Drawing.Point(16, 46)
        Me.LblRepTimeLoss.Name = "LblRepTimeLoss"
        Me.LblRepTimeLoss.Size = New System.Drawing.Size(70, 19)
        Me.LblRepTimeLoss.TabIndex = 5
        Me.LblRepTimeLoss.Text = "Time Loss"
        Me.LblRepTimeLoss.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbRepTimeLoss
        '
        Me.pbRepTimeLoss.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pbRepTimeLoss.BackgroundImage = My.Resources.Resources.RepTimeLoss
        Me.pbRepTimeLoss.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbRepTimeLoss.Location = New System.Drawing.Point(31, 4)
        Me.pbRepTimeLoss.Name = "pbRepTimeLoss"
        Me.pbRepTimeLoss.Size = New System.Drawing.Size(40, 40)
        Me.pbRepTimeLoss.TabIndex = 4
        Me.pbRepTimeLoss.TabStop = False
        '
        'PnlInOutRep
        '
        Me.PnlInOutRep.BackColor = System.Drawing.Color.White
        Me.PnlInOutRep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PnlInOutRep.Controls.Add(Me.LblRepInOut)
        Me.PnlInOutRep.Controls.Add(Me.pbRepInOut)
        Me.PnlInOutRep.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlInOutRep.Location = New System.Drawing.Point(107, 193)
        Me.PnlInOutRep.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlInOutRep.Name = "PnlInOutRep"
        Me.PnlInOutRep.Size = New System.Drawing.Size(103, 81)
        Me.PnlInOutRep.TabIndex = 35
        '
        'LblRepInOut
        '
        Me.LblRepInOut.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LblRepInOut.BackColor = System.Drawing.Color.Transparent
        Me.LblRepInOut.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblRepInOut.Location = New System.Drawing.Point(12, 46)
        Me.LblRepInOut.Name = "LblRepInOut"
        Me.LblRepInOut.Size = New System.Drawing.Size(78, 28)
        Me.LblRepInOut.TabIndex = 5
        Me.LblRepInOut.Text = "In-Out" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Summary"
        Me.LblRepInOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbRepInOut
        '
        Me.pbRepInOut.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pbRepInOut.BackgroundImage = My.Resources.Resources.RepInOut
        Me.pbRepInOut.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbRepInOut.Location = New System.Drawing.Point(31, 4)
        Me.pbRepInOut.Name = "pbRepInOut"
        Me.pbRepInOut.Size = New System.Drawing.Size(40, 40)
        Me.pbRepInOut.TabIndex = 4
        Me.pbRepInOut.TabStop = False
        '
        'PnlPerformRegRep
        '
        Me.PnlPerformRegRep.BackColor = System.Drawing.Color.White
        Me.PnlPerformRegRep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PnlPerformRegRep.Controls.Add(Me.LblRepPerformReg)
        Me.PnlPerformRegRep.Controls.Add(Me.pbRepPerReg)
        Me.PnlPerformRegRep.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlPerformRegRep.Location = New System.Drawing.Point(2, 193)
        Me.PnlPerformRegRep.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlPerformRegRep.Name = "PnlPerformRegRep"
        Me.PnlPerformRegRep.Size = New System.Drawing.Size(103, 81)
        Me.PnlPerformRegRep.TabIndex = 31
        '
        'LblRepPerformReg
        '
        Me.LblRepPerformReg.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LblRepPerformReg.BackColor = System.Drawing.Color.Transparent
        Me.LblRepPerformReg.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblRepPerformReg.Location = New System.Drawing.Point(9, 46)
        Me.LblRepPerformReg.Name = "LblRepPerformReg"
        Me.LblRepPerformReg.Size = New System.Drawing.Size(84, 28)
        Me.LblRepPerformReg.TabIndex = 6
        Me.LblRepPerformReg.Text = "Performance" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Register"
        Me.LblRepPerformReg.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pbRepPerReg
        '
        Me.pbRepPerReg.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pbRepPerReg.BackgroundImage = My.Resources.Resources.RepPerformReg
        Me.pbRepPerReg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbRepPerReg.Location = New System.Drawing.Point(31, 4)
        Me.pbRepPerReg.Name = "pbRepPerReg"
        Me.pbRepPerReg.Size = New System.Drawing.Size(40, 40)
        Me.pbRepPerReg.TabIndex = 4
        Me.pbRepPerReg.TabStop = False
        '
        'PnlAttSummaryRep
        '
        Me.PnlAttSummaryRep.BackColor = System.Drawing.Color.White
        Me.PnlAttSummaryRep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PnlAttSummaryRep.Controls.Add(Me.LblRepAttSummary)
        Me.PnlAttSummaryRep.Controls.Add(Me.pbRepAttSummary)
        Me.PnlAttSummaryRep.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlAttSummaryRep.Location = New System.Drawing.Point(422, 111)
        Me.PnlAttSummaryRep.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlAttSummaryRep.Name = "PnlAttSummaryRep"
        Me.PnlAttSummaryRep.Size = New System.Drawing.Size(104, 80)
        Me.PnlAttSummaryRep.TabIndex = 25
        '
        'LblRepAttSummary
        '
        Me.LblRepAttSummary.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LblRepAttSummary.BackColor = System.Drawing.Color.Transparent
        Me.LblRepAttSummary.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblRepAttSummary.Location = New System.Drawing.Point(12, 46)
        Me.LblRepAttSummary.Name = "LblRepAttSummary"
        Me.LblRepAttSummary.Size = New System.Drawing.Size(79, 28)
        Me.LblRepAttSummary.TabIndex = 5
        Me.LblRepAttSummary.Text = "Attendance" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Summary"
        Me.LblRepAttSummary.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbRepAttSummary
        '
        Me.pbRepAttSummary.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pbRepAttSummary.BackgroundImage = My.Resources.Resources.RepAttSummary
        Me.pbRepAttSummary.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbRepAttSummary.Location = New System.Drawing.Point(31, 4)
        Me.pbRepAttSummary.Name = "pbRepAttSummary"
        Me.pbRepAttSummary.Size = New System.Drawing.Size(40, 40)
        Me.pbRepAttSummary.TabIndex = 4
        Me.pbRepAttSummary.TabStop = False
        '
        'PnlOverTimeRep
        '
        Me.PnlOverTimeRep.BackColor = System.Drawing.Color.White
        Me.PnlOverTimeRep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PnlOverTimeRep.Controls.Add(Me.LblRepOT)
        Me.PnlOverTimeRep.Controls.Add(Me.pbRepOT)
        Me.PnlOverTimeRep.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlOverTimeRep.Location = New System.Drawing.Point(317, 111)
        Me.PnlOverTimeRep.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlOverTimeRep.Name = "PnlOverTimeRep"
        Me.PnlOverTimeRep.Size = New System.Drawing.Size(103, 80)
        Me.PnlOverTimeRep.TabIndex = 25
        '
        'LblRepOT
        '
        Me.LblRepOT.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LblRepOT.BackColor = System.Drawing.Color.Transparent
        Me.LblRepOT.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblRepOT.Location = New System.Drawing.Point(18, 46)
        Me.LblRepOT.Name = "LblRepOT"
        Me.LblRepOT.Size = New System.Drawing.Size(67, 28)
        Me.LblRepOT.TabIndex = 5
        Me.LblRepOT.Text = "Over Time" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Report"
        Me.LblRepOT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbRepOT
        '
        Me.pbRepOT.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pbRepOT.BackgroundImage = My.Resources.Resources.RepOT
        Me.pbRepOT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbRepOT.Location = New System.Drawing.Point(31, 4)
        Me.pbRepOT.Name = "pbRepOT"
        Me.pbRepOT.Size = New System.Drawing.Size(40, 40)
        Me.pbRepOT.TabIndex = 4
        Me.pbRepOT.TabStop = False
        '
        'PnlLateArrRep
        '
        Me.PnlLateArrRep.BackColor = System.Drawing.Color.White
        Me.PnlLateArrRep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PnlLateArrRep.Controls.Add(Me.LblRepLateArr)
        Me.PnlLateArrRep.Controls.Add(Me.pbRepLateArr)
        Me.PnlLateArrRep.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlLateArrRep.Location = New System.Drawing.Point(2, 111)
        Me.PnlLateArrRep.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlLateArrRep.Name = "PnlLateArrRep"
        Me.PnlLateArrRep.Size = New System.Drawing.Size(103, 80)
        Me.PnlLateArrRep.TabIndex = 28
        '
        'LblRepLateArr
        '
        Me.LblRepLateArr.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LblRepLateArr.BackColor = System.Drawing.Color.Transparent
        Me.LblRepLateArr.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRepLateArr.Location = New System.Drawing.Point(9, 46)
        Me.LblRepLateArr.Name = "LblRepLateArr"
        Me.LblRepLateArr.Size = New System.Drawing.Size(85, 19)
        Me.LblRepLateArr.TabIndex = 5
        Me.LblRepLateArr.Text = "Late Arrival"
        Me.LblRepLateArr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbRepLateArr
        '
        Me.pbRepLateArr.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pbRepLateArr.BackgroundImage = My.Resources.Resources.RepLateArrival
        Me.pbRepLateArr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbRepLateArr.Location = New System.Drawing.Point(31, 4)
        Me.pbRepLateArr.Name = "pbRepLateArr"
        Me.pbRepLateArr.Size = New System.Drawing.Size(40, 40)
        Me.pbRepLateArr.TabIndex = 4
        Me.pbRepLateArr.TabStop = False
        '
        'PnlHeadingAttRep
        '
        Me.PnlHeadingAttRep.BackgroundImage = My.Resources.Resources.HeadingAttRep
        Me.PnlHeadingAttRep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TableLayoutAttRep.SetColumnSpan(Me.PnlHeadingAttRep, 5)
        Me.PnlHeadingAttRep.Controls.Add(Me.dtpCurrMonth)
        Me.PnlHeadingAttRep.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlHeadingAttRep.Location = New System.Drawing.Point(2, 2)
        Me.PnlHeadingAttRep.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlHeadingAttRep.Name = "PnlHeadingAttRep"
        Me.PnlHeadingAttRep.Size = New System.Drawing.Size(524, 30)
        Me.PnlHeadingAttRep.TabIndex = 22
        '
        'dtpCurrMonth
        '
        Me.dtpCurrMonth.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtpCurrMonth.CustomFormat = "MMM/yyyy"
        Me.dtpCurrMonth.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpCurrMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCurrMonth.Location = New System.Drawing.Point(2, 2)
        Me.dtpCurrMonth.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.dtpCurrMonth.Name = "dtpCurrMonth"
        Me.dtpCurrMonth.Size = New System.Drawing.Size(129, 26)
        Me.dtpCurrMonth.TabIndex = 2
        '
        'PnlLeaveRep
        '
        Me.PnlLeaveRep.BackColor = System.Drawing.Color.White
        Me.PnlLeaveRep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PnlLeaveRep.Controls.Add(Me.LblRepLeave)
        Me.PnlLeaveRep.Controls.Add(Me.pbRepLeave)
        Me.PnlLeaveRep.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlLeaveRep.Location = New System.Drawing.Point(212, 34)
        Me.PnlLeaveRep.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlLeaveRep.Name = "PnlLeaveRep"
        Me.PnlLeaveRep.Size = New System.Drawing.Size(103, 75)
        Me.PnlLeaveRep.TabIndex = 23
        '
        'LblRepLeave
        '
        Me.LblRepLeave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LblRepLeave.BackColor = System.Drawing.Color.Transparent
        Me.LblRepLeave.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRepLeave.Location = New System.Drawing.Point(28, 46)
        Me.LblRepLeave.Name = "LblRepLeave"
        Me.LblRepLeave.Size = New System.Drawing.Size(47, 19)
        Me.LblRepLeave.TabIndex = 3
        Me.LblRepLeave.Text = "Leave"
        Me.LblRepLeave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbRepLeave
        '
        Me.pbRepLeave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pbRepLeave.BackgroundImage = My.Resources.Resources.RepLeave
        Me.pbRepLeave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbRepLeave.Location = New System.Drawing.Point(31, 4)
        Me.pbRepLeave.Name = "pbRepLeave"
        Me.pbRepLeave.Size = New System.Drawing.Size(40, 40)
        Me.pbRepLeave.TabIndex = 2
        Me.pbRepLeave.TabStop = False
        '
        'PnlAbsentRep
        '
        Me.PnlAbsentRep.BackColor = System.Drawing.Color.White
        Me.PnlAbsentRep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PnlAbsentRep.Controls.Add(Me.LblRepAbsent)
        Me.PnlAbsentRep.Controls.Add(Me.pbRepAbsent)
        Me.PnlAbsentRep.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlAbsentRep.Location = New System.Drawing.Point(2, 34)
        Me.PnlAbsentRep.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlAbsentRep.Name = "PnlAbsentRep"
        Me.PnlAbsentRep.Size = New System.Drawing.Size(103, 75)
        Me.PnlAbsentRep.TabIndex = 24
        '
        'LblRepAbsent
        '
        Me.LblRepAbsent.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LblRepAbsent.BackColor = System.Drawing.Color.Transparent
        Me.LblRepAbsent.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRepAbsent.Location = New System.Drawing.Point(24, 46)
        Me.LblRepAbsent.Name = "LblRepAbsent"
        Me.LblRepAbsent.Size = New System.Drawing.Size(55, 19)
        Me.LblRepAbsent.TabIndex = 0
        Me.LblRepAbsent.Text = "Absent"
        Me.LblRepAbsent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbRepAbsent
        '
        Me.pbRepAbsent.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pbRepAbsent.BackgroundImage = My.Resources.Resources.RepAbsent
        Me.pbRepAbsent.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbRepAbsent.Location = New System.Drawing.Point(31, 4)
        Me.pbRepAbsent.Name = "pbRepAbsent"
        Me.pbRepAbsent.Size = New System.Drawing.Size(40, 40)
        Me.pbRepAbsent.TabIndex = 1
        Me.pbRepAbsent.TabStop = False
        '
        'PnlOdRep
        '
        Me.PnlOdRep.BackColor = System.Drawing.Color.White
        Me.PnlOdRep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PnlOdRep.Controls.Add(Me.LblRepOD)
        Me.PnlOdRep.Controls.Add(Me.pbRepOD)
        Me.PnlOdRep.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlOdRep.Location = New System.Drawing.Point(107, 34)
        Me.PnlOdRep.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlOdRep.Name = "PnlOdRep"
        Me.PnlOdRep.Size = New System.Drawing.Size(103, 75)
        Me.PnlOdRep.TabIndex = 25
        '
        'LblRepOD
        '
        Me.LblRepOD.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LblRepOD.BackColor = System.Drawing.Color.Transparent
        Me.LblRepOD.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRepOD.Location = New System.Drawing.Point(21, 46)
        Me.LblRepOD.Name = "LblRepOD"
        Me.LblRepOD.Size = New System.Drawing.Size(60, 19)
        Me.LblRepOD.TabIndex = 5
        Me.LblRepOD.Text = "On Duty"
        Me.LblRepOD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbRepOD
        '
        Me.pbRepOD.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pbRepOD.BackgroundImage = My.Resources.Resources.RepOD
        Me.pbRepOD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbRepOD.Location = New System.Drawing.Point(31, 4)
        Me.pbRepOD.Name = "pbRepOD"
        Me.pbRepOD.Size = New System.Drawing.Size(40, 40)
        Me.pbRepOD.TabIndex = 4
        Me.pbRepOD.TabStop = False
        '
        'PnlPresentWOH
        '
        Me.PnlPresentWOH.BackColor = System.Drawing.Color.White
        Me.PnlPresentWOH.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PnlPresentWOH.Controls.Add(Me.LblRepWoH)
        Me.PnlPresentWOH.Controls.Add(Me.pbRepWoh)
        Me.PnlPresentWOH.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlPresentWOH.Location = New System.Drawing.Point(422, 34)
        Me.PnlPresentWOH.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlPresentWOH.Name = "PnlPresentWOH"
        Me.PnlPresentWOH.Size = New System.Drawing.Size(104, 75)
        Me.PnlPresentWOH.TabIndex = 27
        '
        'LblRepWoH
        '
        Me.LblRepWoH.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LblRepWoH.BackColor = System.Drawing.Color.Transparent
        Me.LblRepWoH.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblRepWoH.Location = New System.Drawing.Point(12, 41)
        Me.LblRepWoH.Name = "LblRepWoH"
        Me.LblRepWoH.Size = New System.Drawing.Size(79, 29)
        Me.LblRepWoH.TabIndex = 5
        Me.LblRepWoH.Text = "Worked On" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Wo/Holiday"
        Me.LblRepWoH.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbRepWoh
        '
        Me.pbRepWoh.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pbRepWoh.BackgroundImage = My.Resources.Resources.RepPwoh
        Me.pbRepWoh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbRepWoh.Location = New System.Drawing.Point(31, 4)
        Me.pbRepWoh.Name = "pbRepWoh"
        Me.pbRepWoh.Size = New System.Drawing.Size(40, 40)
        Me.pbRepWoh.TabIndex = 4
        Me.pbRepWoh.TabStop = False
        '
        'PnlPresentRep
        '
        Me.PnlPresentRep.BackColor = System.Drawing.Color.White
        Me.PnlPresentRep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PnlPresentRep.Controls.Add(Me.LblRepPresent)
        Me.PnlPresentRep.Controls.Add(Me.pbRepPresent)
        Me.PnlPresentRep.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlPresentRep.Location = New System.Drawing.Point(317, 34)
        Me.PnlPresentRep.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlPresentRep.Name = "PnlPresentRep"
        Me.PnlPresentRep.Size = New System.Drawing.Size(103, 75)
        Me.PnlPresentRep.TabIndex = 26
        '
        'LblRepPresent
        '
        Me.LblRepPresent.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LblRepPresent.BackColor = System.Drawing.Color.Transparent
        Me.LblRepPresent.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRepPresent.Location = New System.Drawing.Point(22, 46)
        Me.LblRepPresent.Name = "LblRepPresent"
        Me.LblRepPresent.Size = New System.Drawing.Size(59, 19)
        Me.LblRepPresent.TabIndex = 4
        Me.LblRepPresent.Text = "Present"
        Me.LblRepPresent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbRepPresent
        '
        Me.pbRepPresent.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pbRepPresent.BackgroundImage = My.Resources.Resources.RepPresent
        Me.pbRepPresent.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbRepPresent.Location = New System.Drawing.Point(31, 4)
        Me.pbRepPresent.Name = "pbRepPresent"
        Me.pbRepPresent.Size = New System.Drawing.Size(40, 40)
        Me.pbRepPresent.TabIndex = 3
        Me.pbRepPresent.TabStop = False
        '
        'PnlEarlyDepRep
        '
        Me.PnlEarlyDepRep.BackColor = System.Drawing.Color.White
        Me.PnlEarlyDepRep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PnlEarlyDepRep.Controls.Add(Me.LblRepEarlyDep)
        Me.PnlEarlyDepRep.Controls.Add(Me.pbRepEarlyDep)
        Me.PnlEarlyDepRep.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlEarlyDepRep.Location = New System.Drawing.Point(107, 111)
        Me.PnlEarlyDepRep.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlEarlyDepRep.Name = "PnlEarlyDepRep"
        Me.PnlEarlyDepRep.Size = New System.Drawing.Size(103, 80)
        Me.PnlEarlyDepRep.TabIndex = 29
        '
        'LblRepEarlyDep
        '
        Me.LblRepEarlyDep.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LblRepEarlyDep.BackColor = System.Drawing.Color.Transparent
        Me.LblRepEarlyDep.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblRepEarlyDep.Location = New System.Drawing.Point(17, 46)
        Me.LblRepEarlyDep.Name = "LblRepEarlyDep"
        Me.LblRepEarlyDep.Size = New System.Drawing.Size(69, 28)
        Me.LblRepEarlyDep.TabIndex = 6
        Me.LblRepEarlyDep.Text = "Early" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Departure"
        Me.LblRepEarlyDep.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbRepEarlyDep
        '
        Me.pbRepEarlyDep.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pbRepEarlyDep.BackgroundImage = My.Resources.Resources.RepEarlyDep
        Me.pbRepEarlyDep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbRepEarlyDep.Location = New System.Drawing.Point(31, 4)
        Me.pbRepEarlyDep.Name = "pbRepEarlyDep"
        Me.pbRepEarlyDep.Size = New System.Drawing.Size(40, 40)
        Me.pbRepEarlyDep.TabIndex = 4
        Me.pbRepEarlyDep.TabStop = False
        '
        'PnlMissPunchRep
        '
        Me.PnlMissPunchRep.BackColor = System.Drawing.Color.White
        Me.PnlMissPunchRep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PnlMissPunchRep.Controls.Add(Me.LblRepMissPunch)
        Me.PnlMissPunchRep.Controls.Add(Me.pbRepMissPunch)
        Me.PnlMissPunchRep.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlMissPunchRep.Location = New System.Drawing.Point(212, 111)
        Me.PnlMissPunchRep.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlMissPunchRep.Name = "PnlMissPunchRep"
        Me.PnlMissPunchRep.Size = New System.Drawing.Size(103, 80)
        Me.PnlMissPunchRep.TabIndex = 30
        '
        'LblRepMissPunch
        '
        Me.LblRepMissPunch.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LblRepMissPunch.BackColor = System.Drawing.Color.Transparent
        Me.LblRepMissPunch.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRepMissPunch.Location = New System.Drawing.Point(12, 46)
        Me.LblRepMissPunch.Name = "LblRepMissPunch"
        Me.LblRepMissPunch.Size = New System.Drawing.Size(79, 19)
        Me.LblRepMissPunch.TabIndex = 5
        Me.LblRepMissPunch.Text = "Miss Punch"
        Me.LblRepMissPunch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbRepMissPunch
        '
        Me.pbRepMissPunch.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pbRepMissPunch.BackgroundImage = My.Resources.Resources.RepMissPunch
        Me.pbRepMissPunch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbRepMissPunch.Location = New System.Drawing.Point(31, 4)
        Me.pbRepMissPunch.Name = "pbRepMissPunch"
        Me.pbRepMissPunch.Size = New System.Drawing.Size(40, 40)
        Me.pbRepMissPunch.TabIndex = 4
        Me.pbRepMissPunch.TabStop = False
        '
        'PnlPunchMatrixRep
        '
        Me.PnlPunchMatrixRep.BackColor = System.Drawing.Color.White
        Me.PnlPunchMatrixRep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PnlPunchMatrixRep.Controls.Add(Me.LblRepPunchMatrix)
        Me.PnlPunchMatrixRep.Controls.Add(Me.pbRepPunchMatrix)
        Me.PnlPunchMatrixRep.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlPunchMatrixRep.Location = New System.Drawing.Point(212, 193)
        Me.PnlPunchMatrixRep.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlPunchMatrixRep.Name = "PnlPunchMatrixRep"
        Me.PnlPunchMatrixRep.Size = New System.Drawing.Size(103, 81)
        Me.PnlPunchMatrixRep.TabIndex = 32
        '
        'LblRepPunchMatrix
        '
        Me.LblRepPunchMatrix.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LblRepPunchMatrix.BackColor = System.Drawing.Color.Transparent
        Me.LblRepPunchMatrix.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblRepPunchMatrix.Location = New System.Drawing.Point(7, 46)
        Me.LblRepPunchMatrix.Name = "LblRepPunchMatrix"
        Me.LblRepPunchMatrix.Size = New System.Drawing.Size(88, 19)
        Me.LblRepPunchMatrix.TabIndex = 5
        Me.LblRepPunchMatrix.Text = "Punch Matrix"
        Me.LblRepPunchMatrix.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbRepPunchMatrix
        '
        Me.pbRepPunchMatrix.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pbRepPunchMatrix.BackgroundImage = My.Resources.Resources.RepPunchMatrix
        Me.pbRepPunchMatrix.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbRepPunchMatrix.Location = New System.Drawing.Point(31, 4)
        Me.pbRepPunchMatrix.Name = "pbRepPunchMatrix"
        Me.pbRepPunchMatrix.Size = New System.Drawing.Size(40, 40)
        Me.pbRepPunchMatrix.TabIndex = 4
        Me.pbRepPunchMatrix.TabStop = False
        '
        'PnlCurrLeaveBalRep
        '
        Me.PnlCurrLeaveBalRep.BackColor = System.Drawing.Color.White
        Me.PnlCurrLeaveBalRep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PnlCurrLeaveBalRep.Controls.Add(Me.LblRepCurrLeave)
        Me.PnlCurrLeaveBalRep.Controls.Add(Me.pbRepCurrLeaveBal)
        Me.PnlCurrLeaveBalRep.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlCurrLeaveBalRep.Location = New System.Drawing.Point(422, 193)
        Me.PnlCurrLeaveBalRep.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlCurrLeaveBalRep.Name = "PnlCurrLeaveBalRep"
        Me.PnlCurrLeaveBalRep.Size = New System.Drawing.Size(104, 81)
        Me.PnlCurrLeaveBalRep.TabIndex = 33
        '
        'LblRepCurrLeave
        '
        Me.LblRepCurrLeave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LblRepCurrLeave.BackColor = System.Drawing.Color.Transparent
        Me.LblRepCurrLeave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblRepCurrLeave.Location = New System.Drawing.Point(5, 46)
        Me.LblRepCurrLeave.Name = "LblRepCurrLeave"
        Me.LblRepCurrLeave.Size = New System.Drawing.Size(93, 28)
        Me.LblRepCurrLeave.TabIndex = 5
        Me.LblRepCurrLeave.Text = "Current" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Leave-Balance"
        Me.LblRepCurrLeave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbRepCurrLeaveBal
        '
        Me.pbRepCurrLeaveBal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pbRepCurrLeaveBal.BackgroundImage = My.Resources.Resources.RepCurrLeave
        Me.pbRepCurrLeaveBal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbRepCurrLeaveBal.Location = New System.Drawing.Point(31, 4)
        Me.pbRepCurrLeaveBal.Name = "pbRepCurrLeaveBal"
        Me.pbRepCurrLeaveBal.Size = New System.Drawing.Size(40, 40)
        Me.pbRepCurrLeaveBal.TabIndex = 4
        Me.pbRepCurrLeaveBal.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.dgvAttLog)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(527, 90)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(371, 274)
        Me.Panel1.TabIndex = 23
        '
        'dgvAttLog
        '
        Me.dgvAttLog.AllowUserToAddRows = False
        Me.dgvAttLog.AllowUserToResizeRows = False
        Me.dgvAttLog.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgvAttLog.CellBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgvAttLog.CellEditColorAfter = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgvAttLog.CellEditColorBegin = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgvAttLog.CellForeColor = System.Drawing.Color.Black
        Me.dgvAttLog.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAttLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvAttLog.GridDateFormat = Nothing
        Me.dgvAttLog.Location = New System.Drawing.Point(0, 30)
        Me.dgvAttLog.Name = "dgvAttLog"
        Me.dgvAttLog.RowHeadersVisible = False
        Me.dgvAttLog.Size = New System.Drawing.Size(369, 242)
        Me.dgvAttLog.TabIndex = 24
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.btnAllLogs)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(369, 30)
        Me.Panel2.TabIndex = 23
        '
        'btnAllLogs
        '
        Me.btnAllLogs.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnAllLogs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAllLogs.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAllLogs.Image = My.Resources.Resources.View
        Me.btnAllLogs.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAllLogs.Location = New System.Drawing.Point(278, 0)
        Me.btnAllLogs.Name = "btnAllLogs"
        Me.btnAllLogs.Size = New System.Drawing.Size(91, 30)
        Me.btnAllLogs.TabIndex = 25
        Me.btnAllLogs.Text = "Today All"
        Me.btnAllLogs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAllLogs.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(0, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(253, 19)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Last 10 Attendance Log"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(525, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(371, 272)
        Me.Panel3.TabIndex = 23
        '
        'TableLayoutMiscRep
        '
        Me.TableLayoutMiscRep.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutMiscRep.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TableLayoutMiscRep.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TableLayoutMiscRep.ColumnCount = 2
        Me.TableLayoutMiscRep.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutMiscRep.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutMiscRep.Controls.Add(Me.PnlNoticeRep, 1, 1)
        Me.TableLayoutMiscRep.Controls.Add(Me.PnlConfirmDueRep, 0, 1)
        Me.TableLayoutMiscRep.Controls.Add(Me.PnlTodayBday, 0, 0)
        Me.TableLayoutMiscRep.Controls.Add(Me.PnlUpcomBday, 1, 0)
        Me.TableLayoutMiscRep.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutMiscRep.Location = New System.Drawing.Point(527, 366)
        Me.TableLayoutMiscRep.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutMiscRep.Name = "TableLayoutMiscRep"
        Me.TableLayoutMiscRep.RowCount = 2
        Me.TableLayoutMiscRep.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 48.48486!))
        Me.TableLayoutMiscRep.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 51.51514!))
        Me.TableLayoutMiscRep.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutMiscRep.Size = New System.Drawing.Size(374, 209)
        Me.TableLayoutMiscRep.TabIndex = 22
        '
        'PnlNoticeRep
        '
        Me.PnlNoticeRep.BackgroundImage = My.Resources.Resources.RepServNotice
        Me.PnlNoticeRep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PnlNoticeRep.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlNoticeRep.Location = New System.Drawing.Point(188, 102)
        Me.PnlNoticeRep.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlNoticeRep.Name = "PnlNoticeRep"
        Me.PnlNoticeRep.Size = New System.Drawing.Size(184, 105)
        Me.PnlNoticeRep.TabIndex = 27
        '
        'PnlConfirmDueRep
        '
        Me.PnlConfirmDueRep.BackgroundImage = My.Resources.Resources.RepConfirmDue
        Me.PnlConfirmDueRep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PnlConfirmDueRep.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlConfirmDueRep.Location = New System.Drawing.Point(2, 102)
        Me.PnlConfirmDueRep.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlConfirmDueRep.Name = "PnlConfirmDueRep"
        Me.PnlConfirmDueRep.Size = New System.Drawing.Size(184, 105)
        Me.PnlConfirmDueRep.TabIndex = 28
        '
        'PnlTodayBday
        '
        Me.PnlTodayBday.BackgroundImage = My.Resources.Resources.RepTodayBday
        Me.PnlTodayBday.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PnlTodayBday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlTodayBday.Location = New System.Drawing.Point(2, 2)
        Me.PnlTodayBday.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlTodayBday.Name = "PnlTodayBday"
        Me.PnlTodayBday.Size = New System.Drawing.Size(184, 98)
        Me.PnlTodayBday.TabIndex = 25
        '
        'PnlUpcomBday
        '
        Me.PnlUpcomBday.BackgroundImage = My.Resources.Resources.RepUpcomingBday
        Me.PnlUpcomBday.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PnlUpcomBday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlUpcomBday.Location = New System.Drawing.Point(188, 2)
        Me.PnlUpcomBday.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlUpcomBday.Name = "PnlUpcomBday"
        Me.PnlUpcomBday.Size = New System.Drawing.Size(184, 98)
        Me.PnlUpcomBday.TabIndex = 26
        '
        'ucHomeAttendance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TableLayoutMiscRep)
        Me.Controls.Add(Me.TableLayoutAttRep)
        Me.Controls.Add(Me.TableLayoutChartRep)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "ucHomeAttendance"
        Me.Size = New System.Drawing.Size(901, 575)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.PnlAbsent.ResumeLayout(False)
        Me.PnlActiveEmp.ResumeLayout(False)
        Me.PnlPresent.ResumeLayout(False)
        Me.PnlOD.ResumeLayout(False)
        Me.PnlLeave.ResumeLayout(False)
        Me.PnlLateArr.ResumeLayout(False)
        Me.PnlMissPunch.ResumeLayout(False)
        Me.PnlEarlyDep.ResumeLayout(False)
        Me.PnlNewJoin.ResumeLayout(False)
        Me.PnlLeftEmp.ResumeLayout(False)
        CType(Me.ChartAttSummary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutChartRep.ResumeLayout(False)
        Me.TableLayoutAttRep.ResumeLayout(False)
        Me.PnlTimeLossRep.ResumeLayout(False)
        CType(Me.pbRepTimeLoss, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlInOutRep.ResumeLayout(False)
        CType(Me.pbRepInOut, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlPerformRegRep.ResumeLayout(False)
        CType(Me.pbRepPerReg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlAttSummaryRep.ResumeLayout(False)
        CType(Me.pbRepAttSummary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlOverTimeRep.ResumeLayout(False)
        CType(Me.pbRepOT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlLateArrRep.ResumeLayout(False)
        CType(Me.pbRepLateArr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlHeadingAttRep.ResumeLayout(False)
        Me.PnlLeaveRep.ResumeLayout(False)
        CType(Me.pbRepLeave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlAbsentRep.ResumeLayout(False)
        CType(Me.pbRepAbsent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlOdRep.ResumeLayout(False)
        CType(Me.pbRepOD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlPresentWOH.ResumeLayout(False)
        CType(Me.pbRepWoh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlPresentRep.ResumeLayout(False)
        CType(Me.pbRepPresent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlEarlyDepRep.ResumeLayout(False)
        CType(Me.pbRepEarlyDep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlMissPunchRep.ResumeLayout(False)
        CType(Me.pbRepMissPunch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlPunchMatrixRep.ResumeLayout(False)
        CType(Me.pbRepPunchMatrix, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlCurrLeaveBalRep.ResumeLayout(False)
        CType(Me.pbRepCurrLeaveBal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvAttLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.TableLayoutMiscRep.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
