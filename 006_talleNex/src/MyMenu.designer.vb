Partial Class MyMenu
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim treeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Financial Year")
        Dim treeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("TDS Slab Master")
        Dim treeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Savings & Investment")
        Dim treeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Perquisites Master")
        Dim treeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Employee wise Perquisites")
        Dim treeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Report Scheduler settings")
        Dim treeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Employee Scheduler settings")
        Dim treeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Report Group")
        Dim treeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Scheduler")
        Dim treeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Help")
        Dim treeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Product License")
        Dim treeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("About")
        Dim treeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Query Analyzer")
        Dim treeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Database Configuration")
        Dim treeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Backup Database")
        Dim treeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Restore Database")
        Dim treeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Import Employee")
        Dim treeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Employee From Device")
        Dim treeNode19 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bulk Update")
        Dim treeNode20 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Application Configuration")
        Dim treeNode21 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Employee Transfer")
        Dim treeNode22 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Report Template")
        Dim treeNode23 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Import UHF Data")
        Dim treeNode24 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Import Stand Alone")
        Dim treeNode25 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Approver")
        Dim treeNode26 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Team Management")
        Dim treeNode27 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("User Master")
        Dim treeNode28 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Role Master")
        Dim treeNode29 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("User Rights")
        Dim treeNode30 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Allowed Master")
        Dim treeNode31 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Memo Template")
        Dim treeNode32 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Email/SMS Template")
        Dim treeNode33 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Email Setup")
        Dim treeNode34 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("SMS API")
        Dim treeNode35 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Employee Information")
        Dim treeNode36 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Employee Report(Misc.)")
        Dim treeNode37 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("MasterReport")
        Dim treeNode38 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Graph Report")
        Dim treeNode39 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Memo")
        Dim treeNode40 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Custom Report")
        Dim treeNode41 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Employee Transfer Report")
        Dim treeNode42 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Salary Report")
        Dim treeNode43 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("EPF Reports")
        Dim treeNode44 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("ESIC Reports")
        Dim treeNode45 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Loan & Advance Report")
        Dim treeNode46 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Professional Tax Report")
        Dim treeNode47 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Daily Report")
        Dim treeNode48 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Monthly Report")
        Dim treeNode49 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Leave Report")
        Dim treeNode50 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("On Duty Report")
        Dim treeNode51 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Shift Report")
        Dim treeNode52 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Advance Payment")
        Dim treeNode53 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Advance Schedule")
        Dim treeNode54 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Loan Payment")
        Dim treeNode55 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Loan Schedule")
        Dim treeNode56 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Loan Type")
        Dim treeNode57 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Calculate Salary")
        Dim treeNode58 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Change Payroll Month")
        Dim treeNode59 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Salary Increment")
        Dim treeNode60 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Calculate Arrear")
        Dim treeNode61 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ex-Gratia Entry")
        Dim treeNode62 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Pay Reimbursement")
        Dim treeNode63 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Calculate Gratuity")
        Dim treeNode64 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Import Salary")
        Dim treeNode65 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("On Duty Entry")
        Dim treeNode66 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Attendance Process")
        Dim treeNode67 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Monthly Attendance Summary")
        Dim treeNode68 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Employee Wise Attendance")
        Dim treeNode69 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Date Wise Attendance")
        Dim treeNode70 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Monthly Attendance")
        Dim treeNode71 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Employee Wise Punch")
        Dim treeNode72 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Date Wise Punch")
        Dim treeNode73 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("PF Settings")
        Dim treeNode74 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("ESIC Settings")
        Dim treeNode75 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Allowance Master")
        Dim treeNode76 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Deduction Master")
        Dim treeNode77 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Slab Master")
        Dim treeNode78 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Pay Group")
        Dim treeNode79 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Revise Allowance Rate")
        Dim treeNode80 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bonus Settings")
        Dim treeNode81 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Over Time Settings")
        Dim treeNode82 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Arrear Master")
        Dim treeNode83 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Gratuity Master")
        Dim treeNode84 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("PT Applicable State")
        Dim treeNode85 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Professional Tax")
        Dim treeNode86 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Reimbursement Master")
        Dim treeNode87 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Leave Entry")
        Dim treeNode88 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Comp-Off Entry")
        Dim treeNode89 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Leave Encash Entry")
        Dim treeNode90 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Comp-Off Encash Entry")
        Dim treeNode91 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Leave Type")
        Dim treeNode92 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Leave Group")
        Dim treeNode93 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Leave Approver")
        Dim treeNode94 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Holiday")
        Dim treeNode95 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Holiday Group")
        Dim treeNode96 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Special Holiday Entry")
        Dim treeNode97 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Import Leave Entry")
        Dim treeNode98 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Blood Group")
        Dim treeNode99 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Religion")
        Dim treeNode100 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Nationality")
        Dim treeNode101 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Social Status")
        Dim treeNode102 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Country")
        Dim treeNode103 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("State")
        Dim treeNode104 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("City")
        Dim treeNode105 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Relationship")
        Dim treeNode106 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bank Master")
        Dim treeNode107 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Company")
        Dim treeNode108 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Employee Group")
        Dim treeNode109 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Department")
        Dim treeNode110 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Designation")
        Dim treeNode111 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Grade")
        Dim treeNode112 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Branch")
        Dim treeNode113 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Qualification")
        Dim treeNode114 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Employee Master")
        Dim treeNode115 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Shift Master")
        Dim treeNode116 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Shift Group")
        Dim treeNode117 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Shift Roster")
        Dim treeNode118 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Roster Scheduler")
        Dim treeNode119 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Shift Reschedule")
        Dim treeNode120 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Device")
        Dim treeNode121 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Device Admin")
        Dim treeNode122 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Backup and Utility")
        Dim treeNode123 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Restore and Utility")
        Dim treeNode124 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Punch Download")
        Dim treeNode125 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Import Punch")
        Me.pnlContainer = New System.Windows.Forms.Panel
        Me.pnlTdsSettings = New System.Windows.Forms.Panel
        Me.tvTdsSettings = New System.Windows.Forms.TreeView
        Me.btnTdsSettings = New System.Windows.Forms.Button
        Me.pnlRepScheduler = New System.Windows.Forms.Panel
        Me.tvRepScheduler = New System.Windows.Forms.TreeView
        Me.btnRepScheduler = New System.Windows.Forms.Button
        Me.pnlSupport = New System.Windows.Forms.Panel
        Me.tvSupport = New System.Windows.Forms.TreeView
        Me.btnSupport = New System.Windows.Forms.Button
        Me.pnlDBUtility = New System.Windows.Forms.Panel
        Me.tvDBUtility = New System.Windows.Forms.TreeView
        Me.btnDBUtility = New System.Windows.Forms.Button
        Me.pnlUtility = New System.Windows.Forms.Panel
        Me.tvUtility = New System.Windows.Forms.TreeView
        Me.btnUtility = New System.Windows.Forms.Button
        Me.pnlTeamManagement = New System.Windows.Forms.Panel
        Me.tvTeamManagement = New System.Windows.Forms.TreeView
        Me.btnTeamManagement = New System.Windows.Forms.Button
        Me.pnlUserSetting = New System.Windows.Forms.Panel
        Me.tvUserSetting = New System.Windows.Forms.TreeView
        Me.btnUserSetting = New System.Windows.Forms.Button
        Me.pnlMessageCenter = New System.Windows.Forms.Panel
        Me.tvMessageCenter = New System.Windows.Forms.TreeView
        Me.btnMessageCenter = New System.Windows.Forms.Button
        Me.pnlGeneralReport = New System.Windows.Forms.Panel
        Me.tvGeneralReport = New System.Windows.Forms.TreeView
        Me.btnGeneralReport = New System.Windows.Forms.Button
        Me.pnlSalaryReport = New System.Windows.Forms.Panel
        Me.tvSalaryReport = New System.Windows.Forms.TreeView
        Me.btnSalaryReport = New System.Windows.Forms.Button
        Me.pnlAttendanceReport = New System.Windows.Forms.Panel
        Me.tvAttendanceReport = New System.Windows.Forms.TreeView
        Me.btnAttendanceReport = New System.Windows.Forms.Button
        Me.pnlLoanAdvance = New System.Windows.Forms.Panel
        Me.tvLoanAdvance = New System.Windows.Forms.TreeView
        Me.btnLoanAdvance = New System.Windows.Forms.Button
        Me.pnlSalaryCalculation = New System.Windows.Forms.Panel
        Me.tvSalaryCalculation = New System.Windows.Forms.TreeView
        Me.btnSalaryCalculation = New System.Windows.Forms.Button
        Me.pnlAttendanceProcess = New System.Windows.Forms.Panel
        Me.tvAttendanceProcess = New System.Windows.Forms.TreeView
        Me.btnAttendanceProcess = New System.Windows.Forms.Button
        Me.pnlManualAttendance = New System.Windows.Forms.Panel
        Me.tvManualAttendance = New System.Windows.Forms.TreeView
        Me.btnManualAttendance = New System.Windows.Forms.Button
        Me.pnlManualPunch = New System.Windows.Forms.Panel
        Me.tvManualPunch = New System.Windows.Forms.TreeView
        Me.btnManualPunch = New System.Windows.Forms.Button
        Me.pnlSalaryStructure = New System.Windows.Forms.Panel
        Me.tvSalaryStructure = New System.Windows.Forms.TreeView
        Me.btnSalaryStructure = New System.Windows.Forms.Button
        Me.pnlLeaveHoliday = New System.Windows.Forms.Panel
        Me.tvLeaveHoliday = New System.Windows.Forms.TreeView
        Me.btnLeaveHoliday = New System.Windows.Forms.Button
        Me.pnlSundryMaster = New System.Windows.Forms.Panel
        Me.tvSundryMaster = New System.Windows.Forms.TreeView
        Me.btnSundryMaster = New System.Windows.Forms.Button
        Me.pnlMaster = New System.Windows.Forms.Panel
        Me.tvMaster = New System.Windows.Forms.TreeView
        Me.btnMaster = New System.Windows.Forms.Button
        Me.pnlShift = New System.Windows.Forms.Panel
        Me.tvShiftSetting = New System.Windows.Forms.TreeView
        Me.btnShiftSetting = New System.Windows.Forms.Button
        Me.pnlDevice = New System.Windows.Forms.Panel
        Me.tvDeviceMst = New System.Windows.Forms.TreeView
        Me.btnDeviceMaster = New System.Windows.Forms.Button
        Me.lblMain = New System.Windows.Forms.Label
        Me.pnlContainer.SuspendLayout()
        Me.pnlTdsSettings.SuspendLayout()
        Me.pnlRepScheduler.SuspendLayout()
        Me.pnlSupport.SuspendLayout()
        Me.pnlDBUtility.SuspendLayout()
        Me.pnlUtility.SuspendLayout()
        Me.pnlTeamManagement.SuspendLayout()
        Me.pnlUserSetting.SuspendLayout()
        Me.pnlMessageCenter.SuspendLayout()
        Me.pnlGeneralReport.SuspendLayout()
        Me.pnlSalaryReport.SuspendLayout()
        Me.pnlAttendanceReport.SuspendLayout()
        Me.pnlLoanAdvance.SuspendLayout()
        Me.pnlSalaryCalculation.SuspendLayout()
        Me.pnlAttendanceProcess.SuspendLayout()
        Me.pnlManualAttendance.SuspendLayout()
        Me.pnlManualPunch.SuspendLayout()
        Me.pnlSalaryStructure.SuspendLayout()
        Me.pnlLeaveHoliday.SuspendLayout()
        Me.pnlSundryMaster.SuspendLayout()
        Me.pnlMaster.SuspendLayout()
        Me.pnlShift.SuspendLayout()
        Me.pnlDevice.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlContainer
        '
        Me.pnlContainer.AutoScroll = True
        Me.pnlContainer.BackColor = System.Drawing.Color.LightSeaGreen
        Me.pnlContainer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlContainer.Controls.Add(Me.pnlTdsSettings)
        Me.pnlContainer.Controls.Add(Me.pnlRepScheduler)
        Me.pnlContainer.Controls.Add(Me.pnlSupport)
        Me.pnlContainer.Controls.Add(Me.pnlDBUtility)
        Me.pnlContainer.Controls.Add(Me.pnlUtility)
        Me.pnlContainer.Controls.Add(Me.pnlTeamManagement)
        Me.pnlContainer.Controls.Add(Me.pnlUserSetting)
        Me.pnlContainer.Controls.Add(Me.pnlMessageCenter)
        Me.pnlContainer.Controls.Add(Me.pnlGeneralReport)
        Me.pnlContainer.Controls.Add(Me.pnlSalaryReport)
        Me.pnlContainer.Controls.Add(Me.pnlAttendanceReport)
        Me.pnlContainer.Controls.Add(Me.pnlLoanAdvance)
        Me.pnlContainer.Controls.Add(Me.pnlSalaryCalculation)
        Me.pnlContainer.Controls.Add(Me.pnlAttendanceProcess)
        Me.pnlContainer.Controls.Add(Me.pnlManualAttendance)
        Me.pnlContainer.Controls.Add(Me.pnlManualPunch)
        Me.pnlContainer.Controls.Add(Me.pnlSalaryStructure)
        Me.pnlContainer.Controls.Add(Me.pnlLeaveHoliday)
        Me.pnlContainer.Controls.Add(Me.pnlSundryMaster)
        Me.pnlContainer.Controls.Add(Me.pnlMaster)
        Me.pnlContainer.Controls.Add(Me.pnlShift)
        Me.pnlContainer.Controls.Add(Me.pnlDevice)
        Me.pnlContainer.Controls.Add(Me.lblMain)
        Me.pnlContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlContainer.Location = New System.Drawing.Point(0, 0)
        Me.pnlContainer.Name = "pnlContainer"
        Me.pnlContainer.Size = New System.Drawing.Size(190, 720)
        Me.pnlContainer.TabIndex = 0
        '
        'pnlTdsSettings
        '
        Me.pnlTdsSettings.Controls.Add(Me.tvTdsSettings)
        Me.pnlTdsSettings.Controls.Add(Me.btnTdsSettings)
        Me.pnlTdsSettings.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTdsSettings.Location = New System.Drawing.Point(0, 595)
        Me.pnlTdsSettings.Name = "pnlTdsSettings"
        Me.pnlTdsSettings.Size = New System.Drawing.Size(188, 27)
        Me.pnlTdsSettings.TabIndex = 17
        Me.pnlTdsSettings.Visible = False
        '
        'tvTdsSettings
        '
        Me.tvTdsSettings.BackColor = System.Drawing.Color.LightCyan
        Me.tvTdsSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvTdsSettings.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvTdsSettings.Location = New System.Drawing.Point(0, 27)
        Me.tvTdsSettings.Name = "tvTdsSettings"
        treeNode1.Name = "menuFinancialYear"
        treeNode1.Text = "Financial Year"
        treeNode2.Name = "menuTDSSlabMaster"
        treeNode2.Text = "TDS Slab Master"
        treeNode3.Name = "menuSavingsInvestment"
        treeNode3.Text = "Savings & Investment"
        treeNode4.Name = "menuPerquisitesMaster"
        treeNode4.Text = "Perquisites Master"
        treeNode5.Name = "menuEmpWisePerquisites"
        treeNode5.Text = "Employee wise Perquisites"
        Me.tvTdsSettings.Nodes.AddRange(New System.Windows.Forms.TreeNode() {treeNode1, treeNode2, treeNode3, treeNode4, treeNode5})
        Me.tvTdsSettings.Size = New System.Drawing.Size(188, 0)
        Me.tvTdsSettings.TabIndex = 1
        '
        'btnTdsSettings
        '
        Me.btnTdsSettings.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnTdsSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTdsSettings.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTdsSettings.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTdsSettings.Location = New System.Drawing.Point(0, 0)
        Me.btnTdsSettings.Name = "btnTdsSettings"
        Me.btnTdsSettings.Size = New System.Drawing.Size(188, 27)
        Me.btnTdsSettings.TabIndex = 0
        Me.btnTdsSettings.Text = "TDS Sett&ings"
        Me.btnTdsSettings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTdsSettings.UseVisualStyleBackColor = True
        '
        'pnlRepScheduler
        '
        Me.pnlRepScheduler.AutoScroll = True
        Me.pnlRepScheduler.Controls.Add(Me.tvRepScheduler)
        Me.pnlRepScheduler.Controls.Add(Me.btnRepScheduler)
        Me.pnlRepScheduler.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlRepScheduler.Location = New System.Drawing.Point(0, 568)
        Me.pnlRepScheduler.Name = "pnlRepScheduler"
        Me.pnlRepScheduler.Size = New System.Drawing.Size(188, 27)
        Me.pnlRepScheduler.TabIndex = 16
        '
        'tvRepScheduler
        '
        Me.tvRepScheduler.BackColor = System.Drawing.Color.LightCyan
        Me.tvRepScheduler.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvRepScheduler.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvRepScheduler.Location = New System.Drawing.Point(0, 27)
        Me.tvRepScheduler.Name = "tvRepScheduler"
        treeNode6.Name = "menuRptSchSett"
        treeNode6.Text = "Report Scheduler settings"
        treeNode7.Name = "menuEmpScheSett"
        treeNode7.Text = "Employee Scheduler settings"
        treeNode8.Name = "menuReportGroup"
        treeNode8.Text = "Report Group"
        treeNode9.Name = "menuScheduler"
        treeNode9.Text = "Scheduler"
        Me.tvRepScheduler.Nodes.AddRange(New System.Windows.Forms.TreeNode() {treeNode6, treeNode7, treeNode8, treeNode9})
        Me.tvRepScheduler.Size = New System.Drawing.Size(188, 0)
        Me.tvRepScheduler.TabIndex = 1
        '
        'btnRepScheduler
        '
        Me.btnRepScheduler.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnRepScheduler.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRepScheduler.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRepScheduler.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRepScheduler.Location = New System.Drawing.Point(0, 0)
        Me.btnRepScheduler.Name = "btnRepScheduler"
        Me.btnRepScheduler.Size = New System.Drawing.Size(188, 27)
        Me.btnRepScheduler.TabIndex = 0
        Me.btnRepScheduler.Text = "Report Sc&heduler"
        Me.btnRepScheduler.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRepScheduler.UseVisualStyleBackColor = True
        '
        'pnlSupport
        '
        Me.pnlSupport.AutoScroll = True
        Me.pnlSupport.Controls.Add(Me.tvSupport)
        Me.pnlSupport.Controls.Add(Me.btnSupport)
        Me.pnlSupport.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSupport.Location = New System.Drawing.Point(0, 541)
        Me.pnlSupport.Name = "pnlSupport"
        Me.pnlSupport.Size = New System.Drawing.Size(188, 27)
        Me.pnlSupport.TabIndex = 15
        '
        'tvSupport
        '
        Me.tvSupport.BackColor = System.Drawing.Color.LightCyan
        Me.tvSupport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvSupport.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvSupport.Location = New System.Drawing.Point(0, 27)
        Me.tvSupport.Name = "tvSupport"
        treeNode10.Name = "menuHelp"
        treeNode10.Text = "Help"
        treeNode11.Name = "menuProductLicense"
        treeNode11.Text = "Product License"
        treeNode12.Name = "menuAbout"
        treeNode12.Text = "About"
        treeNode13.Name = "menuQueryAnalyzer"
        treeNode13.Text = "Query Analyzer"
        Me.tvSupport.Nodes.AddRange(New System.Windows.Forms.TreeNode() {treeNode10, treeNode11, treeNode12, treeNode13})
        Me.tvSupport.Size = New System.Drawing.Size(188, 0)
        Me.tvSupport.TabIndex = 1
        '
        'btnSupport
        '
        Me.btnSupport.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnSupport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSupport.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSupport.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSupport.Location = New System.Drawing.Point(0, 0)
        Me.btnSupport.Name = "btnSupport"
        Me.btnSupport.Size = New System.Drawing.Size(188, 27)
        Me.btnSupport.TabIndex = 0
        Me.btnSupport.Text = "Support"
        Me.btnSupport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSupport.UseVisualStyleBackColor = True
        '
        'pnlDBUtility
        '
        Me.pnlDBUtility.AutoScroll = True
        Me.pnlDBUtility.Controls.Add(Me.tvDBUtility)
        Me.pnlDBUtility.Controls.Add(Me.btnDBUtility)
        Me.pnlDBUtility.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDBUtility.Location = New System.Drawing.Point(0, 514)
        Me.pnlDBUtility.Name = "pnlDBUtility"
        Me.pnlDBUtility.Size = New System.Drawing.Size(188, 27)
        Me.pnlDBUtility.TabIndex = 14
        '
        'tvDBUtility
        '
        Me.tvDBUtility.BackColor = System.Drawing.Color.LightCyan
        Me.tvDBUtility.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvDBUtility.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvDBUtility.Location = New System.Drawing.Point(0, 27)
        Me.tvDBUtility.Name = "tvDBUtility"
        treeNode14.Name = "menuDBConfiguration"
        treeNode14.Text = "Database Configuration"
        treeNode15.Name = "menuBackupDatabase"
        treeNode15.Text = "Backup Database"
        treeNode16.Name = "menuRestoreDatabase"
        treeNode16.Text = "Restore Database"
        Me.tvDBUtility.Nodes.AddRange(New System.Windows.Forms.TreeNode() {treeNode14, treeNode15, treeNode16})
        Me.tvDBUtility.Size = New System.Drawing.Size(188, 0)
        Me.tvDBUtility.TabIndex = 1
        '
        'btnDBUtility
        '
        Me.btnDBUtility.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnDBUtility.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDBUtility.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDBUtility.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDBUtility.Location = New System.Drawing.Point(0, 0)
        Me.btnDBUtility.Name = "btnDBUtility"
        Me.btnDBUtility.Size = New System.Drawing.Size(188, 27)
        Me.btnDBUtility.TabIndex = 0
        Me.btnDBUtility.Text = "Data&base Utility"
        Me.btnDBUtility.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDBUtility.UseVisualStyleBackColor = True
        '
        'pnlUtility
        '
        Me.pnlUtility.AutoScroll = True
        Me.pnlUtility.Controls.Add(Me.tvUtility)
        Me.pnlUtility.Controls.Add(Me.btnUtility)
        Me.pnlUtility.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUtility.Location = New System.Drawing.Point(0, 487)
        Me.pnlUtility.Name = "pnlUtility"
        Me.pnlUtility.Size = New System.Drawing.Size(188, 27)
        Me.pnlUtility.TabIndex = 13
        '
        'tvUtility
        '
        Me.tvUtility.BackColor = System.Drawing.Color.LightCyan
        Me.tvUtility.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvUtility.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvUtility.Location = New System.Drawing.Point(0, 27)
        Me.tvUtility.Name = "tvUtility"
        treeNode17.Name = "menuImportEmployee"
        treeNode17.Text = "Import Employee"
        treeNode18.Name = "menuEmpFrmDev"
        treeNode18.Text = "Employee From Device"
        treeNode19.Name = "menuBulkUpdate"
        treeNode19.Text = "Bulk Update"
        treeNode20.Name = "menuAppConfig"
        treeNode20.Text = "Application Configuration"
        treeNode21.Name = "menuEmployeeTransfer"
        treeNode21.Text = "Employee Transfer"
        treeNode22.Name = "menuReportTemplate"
        treeNode22.Text = "Report Template"
        treeNode23.Name = "menuImportUHFData"
        treeNode23.Text = "Import UHF Data"
        treeNode24.Name = "menuImportStandAlone"
        treeNode24.Text = "Import Stand Alone"
        Me.tvUtility.Nodes.AddRange(New System.Windows.Forms.TreeNode() {treeNode17, treeNode18, treeNode19, treeNode20, treeNode21, treeNode22, treeNode23, treeNode24})
        Me.tvUtility.Size = New System.Drawing.Size(188, 0)
        Me.tvUtility.TabIndex = 1
        '
        'btnUtility
        '
        Me.btnUtility.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnUtility.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUtility.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUtility.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUtility.Location = New System.Drawing.Point(0, 0)
        Me.btnUtility.Name = "btnUtility"
        Me.btnUtility.Size = New System.Drawing.Size(188, 27)
        Me.btnUtility.TabIndex = 0
        Me.btnUtility.Text = "Utilit&y"
        Me.btnUtility.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUtility.UseVisualStyleBackColor = True
        '
        'pnlTeamManagement
        '
        Me.pnlTeamManagement.AutoScroll = True
        Me.pnlTeamManagement.Controls.Add(Me.tvTeamManagement)
        Me.pnlTeamManagement.Controls.Add(Me.btnTeamManagement)
        Me.pnlTeamManagement.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTeamManagement.Location = New System.Drawing.Point(0, 460)
        Me.pnlTeamManagement.Name = "pnlTeamManagement"
        Me.pnlTeamManagement.Size = New System.Drawing.Size(188, 27)
        Me.pnlTeamManagement.TabIndex = 7
        '
        'tvTeamManagement
        '
        Me.tvTeamManagement.BackColor = System.Drawing.Color.LightCyan
        Me.tvTeamManagement.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvTeamManagement.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvTeamManagement.Location = New System.Drawing.Point(0, 27)
        Me.tvTeamManagement.Name = "tvTeamManagement"
        treeNode25.Name = "menuApprover"
        treeNode25.Text = "Approver"
        treeNode26.Name = "menuTeamManagement"
        treeNode26.Text = "Team Management"
        Me.tvTeamManagement.Nodes.AddRange(New System.Windows.Forms.TreeNode() {treeNode25, treeNode26})
        Me.tvTeamManagement.Size = New System.Drawing.Size(188, 0)
        Me.tvTeamManagement.TabIndex = 1
        '
        'btnTeamManagement
        '
        Me.btnTeamManagement.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnTeamManagement.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTeamManagement.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTeamManagement.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTeamManagement.Location = New System.Drawing.Point(0, 0)
        Me.btnTeamManagement.Name = "btnTeamManagement"
        Me.btnTeamManagement.Size = New System.Drawing.Size(188, 27)
        Me.btnTeamManagement.TabIndex = 0
        Me.btnTeamManagement.Text = "&TeamManagement"
        Me.btnTeamManagement.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTeamManagement.UseVisualStyleBackColor = True
        '
        'pnlUserSetting
        '
        Me.pnlUserSetting.AutoScroll = True
        Me.pnlUserSetting.Controls.Add(Me.tvUserSetting)
        Me.pnlUserSetting.Controls.Add(Me.btnUserSetting)
        Me.pnlUserSetting.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUserSetting.Location = New System.Drawing.Point(0, 433)
        Me.pnlUserSetting.Name = "pnlUserSetting"
        Me.pnlUserSetting.Size = New System.Drawing.Size(188, 27)
        Me.pnlUserSetting.TabIndex = 12
        '
        'tvUserSetting
        '
        Me.tvUserSetting.BackColor = System.Drawing.Color.LightCyan
        Me.tvUserSetting.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvUserSetting.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvUserSetting.Location = New System.Drawing.Point(0, 27)
        Me.tvUserSetting.Name = "tvUserSetting"
        treeNode27.Name = "menuUserMaster"
        treeNode27.Text = "User Master"
        treeNode28.Name = "menuRoleMaster"
        treeNode28.Text = "Role Master"
        treeNode29.Name = "menuUserRights"
        treeNode29.Text = "User Rights"
        treeNode30.Name = "menuAllowedMaster"
        treeNode30.Text = "Allowed Master"
        Me.tvUserSetting.Nodes.AddRange(New System.Windows.Forms.TreeNode() {treeNode27, treeNode28, treeNode29, treeNode30})
        Me.tvUserSetting.Size = New System.Drawing.Size(188, 0)
        Me.tvUserSetting.TabIndex = 1
        '
        'btnUserSetting
        '
        Me.btnUserSetting.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnUserSetting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserSetting.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUserSetting.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUserSetting.Location = New System.Drawing.Point(0, 0)
        Me.btnUserSetting.Name = "btnUserSetting"
        Me.btnUserSetting.Size = New System.Drawing.Size(188, 27)
        Me.btnUserSetting.TabIndex = 0
        Me.btnUserSetting.Text = "&User Setting"
        Me.btnUserSetting.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUserSetting.UseVisualStyleBackColor = True
        '
        'pnlMessageCenter
        '
        Me.pnlMessageCenter.AutoScroll = True
        Me.pnlMessageCenter.Controls.Add(Me.tvMessageCenter)
        Me.pnlMessageCenter.Controls.Add(Me.btnMessageCenter)
        Me.pnlMessageCenter.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMessageCenter.Location = New System.Drawing.Point(0, 406)
        Me.pnlMessageCenter.Name = "pnlMessageCenter"
        Me.pnlMessageCenter.Size = New System.Drawing.Size(188, 27)
        Me.pnlMessageCenter.TabIndex = 11
        '
        'tvMessageCenter
        '
        Me.tvMessageCenter.BackColor = System.Drawing.Color.LightCyan
        Me.tvMessageCenter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvMessageCenter.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvMessageCenter.Location = New System.Drawing.Point(0, 27)
        Me.tvMessageCenter.Name = "tvMessageCenter"
        treeNode31.Name = "menuMemoTemplate"
        treeNode31.Text = "Memo Template"
        treeNode32.Name = "menuEmailSMSTemplate"
        treeNode32.Text = "Email/SMS Template"
        treeNode33.Name = "menuEmailSetup"
        treeNode33.Text = "Email Setup"
        treeNode34.Name = "menuSMSAPI"
        treeNode34.Text = "SMS API"
        Me.tvMessageCenter.Nodes.AddRange(New System.Windows.Forms.TreeNode() {treeNode31, treeNode32, treeNode33, treeNode34})
        Me.tvMessageCenter.Size = New System.Drawing.Size(188, 0)
        Me.tvMessageCenter.TabIndex = 1
        '
        'btnMessageCenter
        '
        Me.btnMessageCenter.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnMessageCenter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMessageCenter.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMessageCenter.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMessageCenter.Location = New System.Drawing.Point(0, 0)
        Me.btnMessageCenter.Name = "btnMessageCenter"
        Me.btnMessageCenter.Size = New System.Drawing.Size(188, 27)
        Me.btnMessageCenter.TabIndex = 0
        Me.btnMessageCenter.Text = "Message Center"
        Me.btnMessageCenter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMessageCenter.UseVisualStyleBackColor = True
        '
        'pnlGeneralReport
        '
        Me.pnlGeneralReport.AutoScroll = True
        Me.pnlGeneralReport.Controls.Add(Me.tvGeneralReport)
        Me.pnlGeneralReport.Controls.Add(Me.btnGeneralReport)
        Me.pnlGeneralReport.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlGeneralReport.Location = New System.Drawing.Point(0, 379)
        Me.pnlGeneralReport.Name = "pnlGeneralReport"
        Me.pnlGeneralReport.Size = New System.Drawing.Size(188, 27)
        Me.pnlGeneralReport.TabIndex = 10
        '
        'tvGeneralReport
        '
        Me.tvGeneralReport.BackColor = System.Drawing.Color.LightCyan
        Me.tvGeneralReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvGeneralReport.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvGeneralReport.Location = New System.Drawing.Point(0, 27)
        Me.tvGeneralReport.Name = "tvGeneralReport"
        treeNode35.Name = "menuEmployeeInfo"
        treeNode35.Text = "Employee Information"
        treeNode36.Name = "menuEmpReport"
        treeNode36.Text = "Employee Report(Misc.)"
        treeNode37.Name = "menuMasterReport"
        treeNode37.Text = "MasterReport"
        treeNode38.Name = "menuGraphReport"
        treeNode38.Text = "Graph Report"
        treeNode39.Name = "menuMemo"
        treeNode39.Text = "Memo"
        treeNode40.Name = "menuCustomReport"
        treeNode40.Text = "Custom Report"
        treeNode41.Name = "menuEmpTransferReport"
        treeNode41.Text = "Employee Transfer Report"
        Me.tvGeneralReport.Nodes.AddRange(New System.Windows.Forms.TreeNode() {treeNode35, treeNode36, treeNode37, treeNode38, treeNode39, treeNode40, treeNode41})
        Me.tvGeneralReport.Size = New System.Drawing.Size(188, 0)
        Me.tvGeneralReport.TabIndex = 1
        '
        'btnGeneralReport
        '
        Me.btnGeneralReport.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnGeneralReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGeneralReport.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGeneralReport.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGeneralReport.Location = New System.Drawing.Point(0, 0)
        Me.btnGeneralReport.Name = "btnGeneralReport"
        Me.btnGeneralReport.Size = New System.Drawing.Size(188, 27)
        Me.btnGeneralReport.TabIndex = 0
        Me.btnGeneralReport.Text = "&General Report"
        Me.btnGeneralReport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGeneralReport.UseVisualStyleBackColor = True
        '
        'pnlSalaryReport
        '
        Me.pnlSalaryReport.AutoScroll = True
        Me.pnlSalaryReport.Controls.Add(Me.tvSalaryReport)
        Me.pnlSalaryReport.Controls.Add(Me.btnSalaryReport)
        Me.pnlSalaryReport.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSalaryReport.Location = New System.Drawing.Point(0, 352)
        Me.pnlSalaryReport.Name = "pnlSalaryReport"
        Me.pnlSalaryReport.Size = New System.Drawing.Size(188, 27)
        Me.pnlSalaryReport.TabIndex = 23
        '
        'tvSalaryReport
        '
        Me.tvSalaryReport.BackColor = System.Drawing.Color.LightCyan
        Me.tvSalaryReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvSalaryReport.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvSalaryReport.Location = New System.Drawing.Point(0, 27)
        Me.tvSalaryReport.Name = "tvSalaryReport"
        treeNode42.Name = "menuSalaryReport"
        treeNode42.Text = "Salary Report"
        treeNode43.Name = "menuEPFReports"
        treeNode43.Text = "EPF Reports"
        treeNode44.Name = "menuESICReports"
        treeNode44.Text = "ESIC Reports"
        treeNode45.Name = "menuLoanAdvanceReport"
        treeNode45.Text = "Loan & Advance Report"
        treeNode46.Name = "menProfessionalTaxReport"
        treeNode46.Text = "Professional Tax Report"
        Me.tvSalaryReport.Nodes.AddRange(New System.Windows.Forms.TreeNode() {treeNode42, treeNode43, treeNode44, treeNode45, treeNode46})
        Me.tvSalaryReport.Size = New System.Drawing.Size(188, 0)
        Me.tvSalaryReport.TabIndex = 1
        '
        'btnSalaryReport
        '
        Me.btnSalaryReport.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnSalaryReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalaryReport.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalaryReport.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalaryReport.Location = New System.Drawing.Point(0, 0)
        Me.btnSalaryReport.Name = "btnSalaryReport"
        Me.btnSalaryReport.Size = New System.Drawing.Size(188, 27)
        Me.btnSalaryReport.TabIndex = 0
        Me.btnSalaryReport.Text = "Salary Rep&ort"
        Me.btnSalaryReport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalaryReport.UseVisualStyleBackColor = True
        '
        'pnlAttendanceReport
        '
        Me.pnlAttendanceReport.AutoScroll = True
        Me.pnlAttendanceReport.Controls.Add(Me.tvAttendanceReport)
        Me.pnlAttendanceReport.Controls.Add(Me.btnAttendanceReport)
        Me.pnlAttendanceReport.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlAttendanceReport.Location = New System.Drawing.Point(0, 325)
        Me.pnlAttendanceReport.Name = "pnlAttendanceReport"
        Me.pnlAttendanceReport.Size = New System.Drawing.Size(188, 27)
        Me.pnlAttendanceReport.TabIndex = 22
        '
        'tvAttendanceReport
        '
        Me.tvAttendanceReport.BackColor = System.Drawing.Color.LightCyan
        Me.tvAttendanceReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvAttendanceReport.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvAttendanceReport.Location = New System.Drawing.Point(0, 27)
        Me.tvAttendanceReport.Name = "tvAttendanceReport"
        treeNode47.Name = "menuDailyReport"
        treeNode47.Text = "Daily Report"
        treeNode48.Name = "menuMonthlyReport"
        treeNode48.Text = "Monthly Report"
        treeNode49.Name = "menuLeaveReport"
        treeNode49.Text = "Leave Report"
        treeNode50.Name = "menuOnDutyReport"
        treeNode50.Text = "On Duty Report"
        treeNode51.Name = "menuShiftReport"
        treeNode51.Text = "Shift Report"
        Me.tvAttendanceReport.Nodes.AddRange(New System.Windows.Forms.TreeNode() {treeNode47, treeNode48, treeNode49, treeNode50, treeNode51})
        Me.tvAttendanceReport.Size = New System.Drawing.Size(188, 0)
        Me.tvAttendanceReport.TabIndex = 1
        '
        'btnAttendanceReport
        '
        Me.btnAttendanceReport.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnAttendanceReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAttendanceReport.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAttendanceReport.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAttendanceReport.Location = New System.Drawing.Point(0, 0)
        Me.btnAttendanceReport.Name = "btnAttendanceReport"
        Me.btnAttendanceReport.Size = New System.Drawing.Size(188, 27)
        Me.btnAttendanceReport.TabIndex = 0
        Me.btnAttendanceReport.Text = "Attendance &Report"
        Me.btnAttendanceReport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAttendanceReport.UseVisualStyleBackColor = True
        '
        'pnlLoanAdvance
        '
        Me.pnlLoanAdvance.AutoScroll = True
        Me.pnlLoanAdvance.Controls.Add(Me.tvLoanAdvance)
        Me.pnlLoanAdvance.Controls.Add(Me.btnLoanAdvance)
        Me.pnlLoanAdvance.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLoanAdvance.Location = New System.Drawing.Point(0, 298)
        Me.pnlLoanAdvance.Name = "pnlLoanAdvance"
        Me.pnlLoanAdvance.Size = New System.Drawing.Size(188, 27)
        Me.pnlLoanAdvance.TabIndex = 8
        '
        'tvLoanAdvance
        '
        Me.tvLoanAdvance.BackColor = System.Drawing.Color.LightCyan
        Me.tvLoanAdvance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvLoanAdvance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvLoanAdvance.Location = New System.Drawing.Point(0, 27)
        Me.tvLoanAdvance.Name = "tvLoanAdvance"
        treeNode52.Name = "menuAdvancePayment"
        treeNode52.Text = "Advance Payment"
        treeNode53.Name = "menuAdvanceSchedule"
        treeNode53.Text = "Advance Schedule"
        treeNode54.Name = "menuLoanPayment"
        treeNode54.Text = "Loan Payment"
        treeNode55.Name = "menuLoanSchedule"
        treeNode55.Text = "Loan Schedule"
        treeNode56.Name = "menuLoanType"
        treeNode56.Text = "Loan Type"
        Me.tvLoanAdvance.Nodes.AddRange(New System.Windows.Forms.TreeNode() {treeNode52, treeNode53, treeNode54, treeNode55, treeNode56})
        Me.tvLoanAdvance.Size = New System.Drawing.Size(188, 0)
        Me.tvLoanAdvance.TabIndex = 1
        '
        'btnLoanAdvance
        '
        Me.btnLoanAdvance.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnLoanAdvance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLoanAdvance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoanAdvance.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLoanAdvance.Location = New System.Drawing.Point(0, 0)
        Me.btnLoanAdvance.Name = "btnLoanAdvance"
        Me.btnLoanAdvance.Size = New System.Drawing.Size(188, 27)
        Me.btnLoanAdvance.TabIndex = 0
        Me.btnLoanAdvance.Text = "Loan and Ad&vance"
        Me.btnLoanAdvance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLoanAdvance.UseVisualStyleBackColor = True
        '
        'pnlSalaryCalculation
        '
        Me.pnlSalaryCalculation.AutoScroll = True
        Me.pnlSalaryCalculation.Controls.Add(Me.tvSalaryCalculation)
        Me.pnlSalaryCalculation.Controls.Add(Me.btnSalaryCalculation)
        Me.pnlSalaryCalculation.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSalaryCalculation.Location = New System.Drawing.Point(0, 271)
        Me.pnlSalaryCalculation.Name = "pnlSalaryCalculation"
        Me.pnlSalaryCalculation.Size = New System.Drawing.Size(188, 27)
        Me.pnlSalaryCalculation.TabIndex = 21
        '
        'tvSalaryCalculation
        '
        Me.tvSalaryCalculation.BackColor = System.Drawing.Color.LightCyan
        Me.tvSalaryCalculation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvSalaryCalculation.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvSalaryCalculation.Location = New System.Drawing.Point(0, 27)
        Me.tvSalaryCalculation.Name = "tvSalaryCalculation"
        treeNode57.Name = "menuCalculateSalary"
        treeNode57.Text = "Calculate Salary"
        treeNode58.Name = "menuChangePayrollMonth"
        treeNode58.Text = "Change Payroll Month"
        treeNode59.Name = "menuSalaryIncrement"
        treeNode59.Text = "Salary Increment"
        treeNode60.Name = "menuCalculateArrear"
        treeNode60.Text = "Calculate Arrear"
        treeNode61.Name = "menuExGratiaEntry"
        treeNode61.Text = "Ex-Gratia Entry"
        treeNode62.Name = "menuPayReimbursement"
        treeNode62.Text = "Pay Reimbursement"
        treeNode63.Name = "menuCalculateGratuity"
        treeNode63.Text = "Calculate Gratuity"
        treeNode64.Name = "menuImportSalary"
        treeNode64.Text = "Import Salary"
        Me.tvSalaryCalculation.Nodes.AddRange(New System.Windows.Forms.TreeNode() {treeNode57, treeNode58, treeNode59, treeNode60, treeNode61, treeNode62, treeNode63, treeNode64})
        Me.tvSalaryCalculation.Size = New System.Drawing.Size(188, 0)
        Me.tvSalaryCalculation.TabIndex = 1
        '
        'btnSalaryCalculation
        '
        Me.btnSalaryCalculation.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnSalaryCalculation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalaryCalculation.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalaryCalculation.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalaryCalculation.Location = New System.Drawing.Point(0, 0)
        Me.btnSalaryCalculation.Name = "btnSalaryCalculation"
        Me.btnSalaryCalculation.Size = New System.Drawing.Size(188, 27)
        Me.btnSalaryCalculation.TabIndex = 0
        Me.btnSalaryCalculation.Text = "Salary &Calculation"
        Me.btnSalaryCalculation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalaryCalculation.UseVisualStyleBackColor = True
        '
        'pnlAttendanceProcess
        '
        Me.pnlAttendanceProcess.AutoScroll = True
        Me.pnlAttendanceProcess.Controls.Add(Me.tvAttendanceProcess)
        Me.pnlAttendanceProcess.Controls.Add(Me.btnAttendanceProcess)
        Me.pnlAttendanceProcess.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlAttendanceProcess.Location = New System.Drawing.Point(0, 244)
        Me.pnlAttendanceProcess.Name = "pnlAttendanceProcess"
        Me.pnlAttendanceProcess.Size = New System.Drawing.Size(188, 27)
        Me.pnlAttendanceProcess.TabIndex = 20
        '
        'tvAttendanceProcess
        '
        Me.tvAttendanceProcess.BackColor = System.Drawing.Color.LightCyan
        Me.tvAttendanceProcess.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvAttendanceProcess.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvAttendanceProcess.Location = New System.Drawing.Point(0, 27)
        Me.tvAttendanceProcess.Name = "tvAttendanceProcess"
        treeNode65.Name = "menuOnDutyEntry"
        treeNode65.Text = "On Duty Entry"
        treeNode66.Name = "menuAttendanceProcess"
        treeNode66.Text = "Attendance Process"
        treeNode67.Name = "menuMonthlyAttSummary"
        treeNode67.Text = "Monthly Attendance Summary"
        Me.tvAttendanceProcess.Nodes.AddRange(New System.Windows.Forms.TreeNode() {treeNode65, treeNode66, treeNode67})
        Me.tvAttendanceProcess.Size = New System.Drawing.Size(188, 0)
        Me.tvAttendanceProcess.TabIndex = 1
        '
        'btnAttendanceProcess
        '
        Me.btnAttendanceProcess.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnAttendanceProcess.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAttendanceProcess.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAttendanceProcess.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAttendanceProcess.Location = New System.Drawing.Point(0, 0)
        Me.btnAttendanceProcess.Name = "btnAttendanceProcess"
        Me.btnAttendanceProcess.Size = New System.Drawing.Size(188, 27)
        Me.btnAttendanceProcess.TabIndex = 0
        Me.btnAttendanceProcess.Text = "&Attendance Process"
        Me.btnAttendanceProcess.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAttendanceProcess.UseVisualStyleBackColor = True
        '
        'pnlManualAttendance
        '
        Me.pnlManualAttendance.AutoScroll = True
        Me.pnlManualAttendance.Controls.Add(Me.tvManualAttendance)
        Me.pnlManualAttendance.Controls.Add(Me.btnManualAttendance)
        Me.pnlManualAttendance.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlManualAttendance.Location = New System.Drawing.Point(0, 217)
        Me.pnlManualAttendance.Name = "pnlManualAttendance"
        Me.pnlManualAttendance.Size = New System.Drawing.Size(188, 27)
        Me.pnlManualAttendance.TabIndex = 19
        '
        'tvManualAttendance
        '
        Me.tvManualAttendance.BackColor = System.Drawing.Color.LightCyan
        Me.tvManualAttendance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvManualAttendance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvManualAttendance.Location = New System.Drawing.Point(0, 27)
        Me.tvManualAttendance.Name = "tvManualAttendance"
        treeNode68.Name = "menuEmpWiseAtt"
        treeNode68.Text = "Employee Wise Attendance"
        treeNode69.Name = "menuDateWiseAtt"
        treeNode69.Text = "Date Wise Attendance"
        treeNode70.Name = "menuMonthlyAttendance"
        treeNode70.Text = "Monthly Attendance"
        Me.tvManualAttendance.Nodes.AddRange(New System.Windows.Forms.TreeNode() {treeNode68, treeNode69, treeNode70})
        Me.tvManualAttendance.Size = New System.Drawing.Size(188, 0)
        Me.tvManualAttendance.TabIndex = 1
        '
        'btnManualAttendance
        '
        Me.btnManualAttendance.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnManualAttendance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnManualAttendance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnManualAttendance.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnManualAttendance.Location = New System.Drawing.Point(0, 0)
        Me.btnManualAttendance.Name = "btnManualAttendance"
        Me.btnManualAttendance.Size = New System.Drawing.Size(188, 27)
        Me.btnManualAttendance.TabIndex = 0
        Me.btnManualAttendance.Text = "Manual Attendanc&e"
        Me.btnManualAttendance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnManualAttendance.UseVisualStyleBackColor = True
        '
        'pnlManualPunch
        '
        Me.pnlManualPunch.AutoScroll = True
        Me.pnlManualPunch.Controls.Add(Me.tvManualPunch)
        Me.pnlManualPunch.Controls.Add(Me.btnManualPunch)
        Me.pnlManualPunch.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlManualPunch.Location = New System.Drawing.Point(0, 190)
        Me.pnlManualPunch.Name = "pnlManualPunch"
        Me.pnlManualPunch.Size = New System.Drawing.Size(188, 27)
        Me.pnlManualPunch.TabIndex = 18
        '
        'tvManualPunch
        '
        Me.tvManualPunch.BackColor = System.Drawing.Color.LightCyan
        Me.tvManualPunch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvManualPunch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvManualPunch.Location = New System.Drawing.Point(0, 27)
        Me.tvManualPunch.Name = "tvManualPunch"
        treeNode71.Name = "menuEmpWisePunch"
        treeNode71.Text = "Employee Wise Punch"
        treeNode72.Name = "menuDateWisePunch"
        treeNode72.Text = "Date Wise Punch"
        Me.tvManualPunch.Nodes.AddRange(New System.Windows.Forms.TreeNode() {treeNode71, treeNode72})
        Me.tvManualPunch.Size = New System.Drawing.Size(188, 0)
        Me.tvManualPunch.TabIndex = 1
        '
        'btnManualPunch
        '
        Me.btnManualPunch.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnManualPunch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnManualPunch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnManualPunch.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnManualPunch.Location = New System.Drawing.Point(0, 0)
        Me.btnManualPunch.Name = "btnManualPunch"
        Me.btnManualPunch.Size = New System.Drawing.Size(188, 27)
        Me.btnManualPunch.TabIndex = 0
        Me.btnManualPunch.Text = "Manual &Punch"
        Me.btnManualPunch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnManualPunch.UseVisualStyleBackColor = True
        '
        'pnlSalaryStructure
        '
        Me.pnlSalaryStructure.AutoScroll = True
        Me.pnlSalaryStructure.Controls.Add(Me.tvSalaryStructure)
        Me.pnlSalaryStructure.Controls.Add(Me.btnSalaryStructure)
        Me.pnlSalaryStructure.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSalaryStructure.Location = New System.Drawing.Point(0, 163)
        Me.pnlSalaryStructure.Name = "pnlSalaryStructure"
        Me.pnlSalaryStructure.Size = New System.Drawing.Size(188, 27)
        Me.pnlSalaryStructure.TabIndex = 6
        '
        'tvSalaryStructure
        '
        Me.tvSalaryStructure.BackColor = System.Drawing.Color.LightCyan
        Me.tvSalaryStructure.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvSalaryStructure.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvSalaryStructure.Location = New System.Drawing.Point(0, 27)
        Me.tvSalaryStructure.Name = "tvSalaryStructure"
        treeNode73.Name = "menuPFSettings"
        treeNode73.Text = "PF Settings"
        treeNode74.Name = "menuESICSettings"
        treeNode74.Text = "ESIC Settings"
        treeNode75.Name = "menuAllowanceMaster"
        treeNode75.Text = "Allowance Master"
        treeNode76.Name = "menuDeductionMaster"
        treeNode76.Text = "Deduction Master"
        treeNode77.Name = "menuSlabMaster"
        treeNode77.Text = "Slab Master"
        treeNode78.Name = "menuPayGroup"
        treeNode78.Text = "Pay Group"
        treeNode79.Name = "menuReviseAllowanceRate"
        treeNode79.Text = "Revise Allowance Rate"
        treeNode80.Name = "menuBonusSettings"
        treeNode80.Text = "Bonus Settings"
        treeNode81.Name = "menuOverTimeSettings"
        treeNode81.Text = "Over Time Settings"
        treeNode82.Name = "menuArrearMaster"
        treeNode82.Text = "Arrear Master"
        treeNode83.Name = "menuGratuityMaster"
        treeNode83.Text = "Gratuity Master"
        treeNode84.Name = "menuPTApplicableState"
        treeNode84.Text = "PT Applicable State"
        treeNode85.Name = "menuProfessionalTax"
        treeNode85.Text = "Professional Tax"
        treeNode86.Name = "menuReimbursementMaster"
        treeNode86.Text = "Reimbursement Master"
        Me.tvSalaryStructure.Nodes.AddRange(New System.Windows.Forms.TreeNode() {treeNode73, treeNode74, treeNode75, treeNode76, treeNode77, treeNode78, treeNode79, treeNode80, treeNode81, treeNode82, treeNode83, treeNode84, treeNode85, treeNode86})
        Me.tvSalaryStructure.Size = New System.Drawing.Size(188, 0)
        Me.tvSalaryStructure.TabIndex = 1
        '
        'btnSalaryStructure
        '
        Me.btnSalaryStructure.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnSalaryStructure.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalaryStructure.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalaryStructure.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalaryStructure.Location = New System.Drawing.Point(0, 0)
        Me.btnSalaryStructure.Name = "btnSalaryStructure"
        Me.btnSalaryStructure.Size = New System.Drawing.Size(188, 27)
        Me.btnSalaryStructure.TabIndex = 0
        Me.btnSalaryStructure.Text = "&Salary Structure Setup"
        Me.btnSalaryStructure.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalaryStructure.UseVisualStyleBackColor = True
        '
        'pnlLeaveHoliday
        '
        Me.pnlLeaveHoliday.AutoScroll = True
        Me.pnlLeaveHoliday.Controls.Add(Me.tvLeaveHoliday)
        Me.pnlLeaveHoliday.Controls.Add(Me.btnLeaveHoliday)
        Me.pnlLeaveHoliday.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLeaveHoliday.Location = New System.Drawing.Point(0, 136)
        Me.pnlLeaveHoliday.Name = "pnlLeaveHoliday"
        Me.pnlLeaveHoliday.Size = New System.Drawing.Size(188, 27)
        Me.pnlLeaveHoliday.TabIndex = 5
        '
        'tvLeaveHoliday
        '
        Me.tvLeaveHoliday.BackColor = System.Drawing.Color.LightCyan
        Me.tvLeaveHoliday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvLeaveHoliday.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvLeaveHoliday.Location = New System.Drawing.Point(0, 27)
        Me.tvLeaveHoliday.Name = "tvLeaveHoliday"
        treeNode87.Name = "menuLeaveEntry"
        treeNode87.Text = "Leave Entry"
        treeNode88.Name = "menuCompOffEntry"
        treeNode88.Text = "Comp-Off Entry"
        treeNode89.Name = "menuLeaveEncashEntry"
        treeNode89.Text = "Leave Encash Entry"
        treeNode90.Name = "menuCompOffEncash"
        treeNode90.Text = "Comp-Off Encash Entry"
        treeNode91.Name = "menuLeaveType"
        treeNode91.Text = "Leave Type"
        treeNode92.Name = "menuLeaveGroup"
        treeNode92.Text = "Leave Group"
        treeNode93.Name = "menuLeaveApprover"
        treeNode93.Text = "Leave Approver"
        treeNode94.Name = "menuHoliday"
        treeNode94.Text = "Holiday"
        treeNode95.Name = "menuHolidayGroup"
        treeNode95.Text = "Holiday Group"
        treeNode96.Name = "ndSpecialHolidayEntry"
        treeNode96.Text = "Special Holiday Entry"
        treeNode97.Name = "menuImportLeave"
        treeNode97.Text = "Import Leave Entry"
        Me.tvLeaveHoliday.Nodes.AddRange(New System.Windows.Forms.TreeNode() {treeNode87, treeNode88, treeNode89, treeNode90, treeNode91, treeNode92, treeNode93, treeNode94, treeNode95, treeNode96, treeNode97})
        Me.tvLeaveHoliday.Size = New System.Drawing.Size(188, 0)
        Me.tvLeaveHoliday.TabIndex = 1
        '
        'btnLeaveHoliday
        '
        Me.btnLeaveHoliday.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnLeaveHoliday.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLeaveHoliday.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLeaveHoliday.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLeaveHoliday.Location = New System.Drawing.Point(0, 0)
        Me.btnLeaveHoliday.Name = "btnLeaveHoliday"
        Me.btnLeaveHoliday.Size = New System.Drawing.Size(188, 27)
        Me.btnLeaveHoliday.TabIndex = 0
        Me.btnLeaveHoliday.Text = "&Leave and Holiday"
        Me.btnLeaveHoliday.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLeaveHoliday.UseVisualStyleBackColor = True
        '
        'pnlSundryMaster
        '
        Me.pnlSundryMaster.AutoScroll = True
        Me.pnlSundryMaster.Controls.Add(Me.tvSundryMaster)
        Me.pnlSundryMaster.Controls.Add(Me.btnSundryMaster)
        Me.pnlSundryMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSundryMaster.Location = New System.Drawing.Point(0, 109)
        Me.pnlSundryMaster.Name = "pnlSundryMaster"
        Me.pnlSundryMaster.Size = New System.Drawing.Size(188, 27)
        Me.pnlSundryMaster.TabIndex = 4
        '
        'tvSundryMaster
        '
        Me.tvSundryMaster.BackColor = System.Drawing.Color.LightCyan
        Me.tvSundryMaster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvSundryMaster.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvSundryMaster.Location = New System.Drawing.Point(0, 27)
        Me.tvSundryMaster.Name = "tvSundryMaster"
        treeNode98.Name = "menuBloodGroup"
        treeNode98.Text = "Blood Group"
        treeNode99.Name = "menuReligion"
        treeNode99.Text = "Religion"
        treeNode100.Name = "menuNationality"
        treeNode100.Text = "Nationality"
        treeNode101.Name = "menuSocial Status"
        treeNode101.Text = "Social Status"
        treeNode102.Name = "menuCountry"
        treeNode102.Text = "Country"
        treeNode103.Name = "menuState"
        treeNode103.Text = "State"
        treeNode104.Name = "menuCity"
        treeNode104.Text = "City"
        treeNode105.Name = "menuRelationship"
        treeNode105.Text = "Relationship"
        treeNode106.Name = "menuBankMaster"
        treeNode106.Text = "Bank Master"
        Me.tvSundryMaster.Nodes.AddRange(New System.Windows.Forms.TreeNode() {treeNode98, treeNode99, treeNode100, treeNode101, treeNode102, treeNode103, treeNode104, treeNode105, treeNode106})
        Me.tvSundryMaster.Size = New System.Drawing.Size(188, 0)
        Me.tvSundryMaster.TabIndex = 1
        '
        'btnSundryMaster
        '
        Me.btnSundryMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnSundryMaster.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSundryMaster.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSundryMaster.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSundryMaster.Location = New System.Drawing.Point(0, 0)
        Me.btnSundryMaster.Name = "btnSundryMaster"
        Me.btnSundryMaster.Size = New System.Drawing.Size(188, 27)
        Me.btnSundryMaster.TabIndex = 0
        Me.btnSundryMaster.Text = "Su&ndry Master"
        Me.btnSundryMaster.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSundryMaster.UseVisualStyleBackColor = True
        '
        'pnlMaster
        '
        Me.pnlMaster.AutoScroll = True
        Me.pnlMaster.Controls.Add(Me.tvMaster)
        Me.pnlMaster.Controls.Add(Me.btnMaster)
        Me.pnlMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMaster.Location = New System.Drawing.Point(0, 82)
        Me.pnlMaster.Name = "pnlMaster"
        Me.pnlMaster.Size = New System.Drawing.Size(188, 27)
        Me.pnlMaster.TabIndex = 3
        '
        'tvMaster
        '
        Me.tvMaster.BackColor = System.Drawing.Color.LightCyan
        Me.tvMaster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvMaster.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvMaster.Location = New System.Drawing.Point(0, 27)
        Me.tvMaster.Name = "tvMaster"
        treeNode107.Name = "menuCompany"
        treeNode107.Text = "Company"
        treeNode108.Name = "menuEmployeeGroup"
        treeNode108.Text = "Employee Group"
        treeNode109.Name = "menuDepartment"
        treeNode109.Text = "Department"
        treeNode110.Name = "menuDesignation"
        treeNode110.Text = "Designation"
        treeNode111.Name = "menuGrade"
        treeNode111.Text = "Grade"
        treeNode112.Name = "menuBranch"
        treeNode112.Text = "Branch"
        treeNode113.Name = "menuQualification"
        treeNode113.Text = "Qualification"
        treeNode114.Name = "menuEmployeeMaster"
        treeNode114.Text = "Employee Master"
        Me.tvMaster.Nodes.AddRange(New System.Windows.Forms.TreeNode() {treeNode107, treeNode108, treeNode109, treeNode110, treeNode111, treeNode112, treeNode113, treeNode114})
        Me.tvMaster.Size = New System.Drawing.Size(188, 0)
        Me.tvMaster.TabIndex = 1
        '
        'btnMaster
        '
        Me.btnMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnMaster.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMaster.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMaster.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMaster.Location = New System.Drawing.Point(0, 0)
        Me.btnMaster.Name = "btnMaster"
        Me.btnMaster.Size = New System.Drawing.Size(188, 27)
        Me.btnMaster.TabIndex = 0
        Me.btnMaster.Text = "&Master"
        Me.btnMaster.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMaster.UseVisualStyleBackColor = True
        '
        'pnlShift
        '
        Me.pnlShift.AutoScroll = True
        Me.pnlShift.Controls.Add(Me.tvShiftSetting)
        Me.pnlShift.Controls.Add(Me.btnShiftSetting)
        Me.pnlShift.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlShift.Location = New System.Drawing.Point(0, 55)
        Me.pnlShift.Name = "pnlShift"
        Me.pnlShift.Size = New System.Drawing.Size(188, 27)
        Me.pnlShift.TabIndex = 2
        '
        'tvShiftSetting
        '
        Me.tvShiftSetting.BackColor = System.Drawing.Color.LightCyan
        Me.tvShiftSetting.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvShiftSetting.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvShiftSetting.Location = New System.Drawing.Point(0, 27)
        Me.tvShiftSetting.Name = "tvShiftSetting"
        treeNode115.Name = "menuShiftMaster"
        treeNode115.Text = "Shift Master"
        treeNode116.Name = "menuShiftGroup"
        treeNode116.Text = "Shift Group"
        treeNode117.Name = "menuShiftRoster"
        treeNode117.Text = "Shift Roster"
        treeNode118.Name = "menuRosterScheduler"
        treeNode118.Text = "Roster Scheduler"
        treeNode119.Name = "menuShiftReschedule"
        treeNode119.Text = "Shift Reschedule"
        Me.tvShiftSetting.Nodes.AddRange(New System.Windows.Forms.TreeNode() {treeNode115, treeNode116, treeNode117, treeNode118, treeNode119})
        Me.tvShiftSetting.Size = New System.Drawing.Size(188, 0)
        Me.tvShiftSetting.TabIndex = 1
        '
        'btnShiftSetting
        '
        Me.btnShiftSetting.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnShiftSetting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShiftSetting.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShiftSetting.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnShiftSetting.Location = New System.Drawing.Point(0, 0)
        Me.btnShiftSetting.Name = "btnShiftSetting"
        Me.btnShiftSetting.Size = New System.Drawing.Size(188, 27)
        Me.btnShiftSetting.TabIndex = 0
        Me.btnShiftSetting.Text = "Shi&ft Setting"
        Me.btnShiftSetting.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShiftSetting.UseVisualStyleBackColor = True
        '
        'pnlDevice
        '
        Me.pnlDevice.AutoScroll = True
        Me.pnlDevice.Controls.Add(Me.tvDeviceMst)
        Me.pnlDevice.Controls.Add(Me.btnDeviceMaster)
        Me.pnlDevice.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDevice.Location = New System.Drawing.Point(0, 28)
        Me.pnlDevice.Name = "pnlDevice"
        Me.pnlDevice.Size = New System.Drawing.Size(188, 27)
        Me.pnlDevice.TabIndex = 1
        '
        'tvDeviceMst
        '
        Me.tvDeviceMst.BackColor = System.Drawing.Color.LightCyan
        Me.tvDeviceMst.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvDeviceMst.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvDeviceMst.Location = New System.Drawing.Point(0, 27)
        Me.tvDeviceMst.Name = "tvDeviceMst"
        treeNode120.Name = "menuDevice"
        treeNode120.Text = "Device"
        treeNode121.Name = "menuDevAdmin"
        treeNode121.Text = "Device Admin"
        treeNode122.Name = "menuBackupUtil"
        treeNode122.Text = "Backup and Utility"
        treeNode123.Name = "menuRestoreUtil"
        treeNode123.Text = "Restore and Utility"
        treeNode124.Name = "menuPunchDownload"
        treeNode124.Text = "Punch Download"
        treeNode125.Name = "menuImportPunch"
        treeNode125.Text = "Import Punch"
        Me.tvDeviceMst.Nodes.AddRange(New System.Windows.Forms.TreeNode() {treeNode120, treeNode121, treeNode122, treeNode123, treeNode124, treeNode125})
        Me.tvDeviceMst.Size = New System.Drawing.Size(188, 0)
        Me.tvDeviceMst.TabIndex = 1
        '
        'btnDeviceMaster
        '
        Me.btnDeviceMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnDeviceMaster.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeviceMaster.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeviceMaster.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeviceMaster.Location = New System.Drawing.Point(0, 0)
        Me.btnDeviceMaster.Name = "btnDeviceMaster"
        Me.btnDeviceMaster.Size = New System.Drawing.Size(188, 27)
        Me.btnDeviceMaster.TabIndex = 0
        Me.btnDeviceMaster.Text = "&Device Settings"
        Me.btnDeviceMaster.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeviceMaster.UseVisualStyleBackColor = True
        '
        'lblMain
        '
        Me.lblMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblMain.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMain.Location = New System.Drawing.Point(0, 0)
        Me.lblMain.Name = "lblMain"
        Me.lblMain.Size = New System.Drawing.Size(188, 28)
        Me.lblMain.TabIndex = 0
        Me.lblMain.Text = "Main Menu"
        Me.lblMain.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MyMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Controls.Add(Me.pnlContainer)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "MyMenu"
        Me.Size = New System.Drawing.Size(190, 720)
        Me.pnlContainer.ResumeLayout(False)
        Me.pnlTdsSettings.ResumeLayout(False)
        Me.pnlRepScheduler.ResumeLayout(False)
        Me.pnlSupport.ResumeLayout(False)
        Me.pnlDBUtility.ResumeLayout(False)
        Me.pnlUtility.ResumeLayout(False)
        Me.pnlTeamManagement.ResumeLayout(False)
        Me.pnlUserSetting.ResumeLayout(False)
        Me.pnlMessageCenter.ResumeLayout(False)
        Me.pnlGeneralReport.ResumeLayout(False)
        Me.pnlSalaryReport.ResumeLayout(False)
        Me.pnlAttendanceReport.ResumeLayout(False)
        Me.pnlLoanAdvance.ResumeLayout(False)
        Me.pnlSalaryCalculation.ResumeLayout(False)
        Me.pnlAttendanceProcess.ResumeLayout(False)
        Me.pnlManualAttendance.ResumeLayout(False)
        Me.pnlManualPunch.ResumeLayout(False)
        Me.pnlSalaryStructure.ResumeLayout(False)
        Me.pnlLeaveHoliday.ResumeLayout(False)
        Me.pnlSundryMaster.ResumeLayout(False)
        Me.pnlMaster.ResumeLayout(False)
        Me.pnlShift.ResumeLayout(False)
        Me.pnlDevice.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
