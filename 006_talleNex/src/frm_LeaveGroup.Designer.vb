Partial Class frm_LeaveGroup
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_LeaveGroup))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.btn_RemoveLeave = New System.Windows.Forms.Button()
        Me.btn_OverrideLeave = New System.Windows.Forms.Button()
        Me.btn_ApplyNewLeave = New System.Windows.Forms.Button()
        Me.btn_Apply = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tcMain = New System.Windows.Forms.TabControl()
        Me.tpLeave = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txt_cmpyworking_daysRequired = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label23 = New System.Windows.Forms.Label()
        Me.tb_keepbalencash = New CustomTextBox.CustomTextBox(Me.components)
        Me.lb_keepbalanceencash = New System.Windows.Forms.Label()
        Me.btnCencel = New System.Windows.Forms.Button()
        Me.txt_LeaveColor = New CustomTextBox.CustomTextBox(Me.components)
        Me.ddl_NegAlwd = New CustomComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ddl_CarryForwardAlwd = New CustomComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ddl_BackEmpReq = New CustomComboBox()
        Me.lbbackempreq = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.btn_DataSaveInGrid = New System.Windows.Forms.Button()
        Me.tbLeaveEncashInYear = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbLeaveEncashInYear = New System.Windows.Forms.Label()
        Me.tbDocumentRequired = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbDocumentRequired = New System.Windows.Forms.Label()
        Me.ddl_leavcmplmntryemp = New CustomComboBox()
        Me.lbleavcmplmntryemp = New System.Windows.Forms.Label()
        Me.ddl_visibletoemp = New CustomComboBox()
        Me.lbvisibletoemp = New System.Windows.Forms.Label()
        Me.ddl_adjustnextyear = New CustomComboBox()
        Me.lbadjustnextyear = New System.Windows.Forms.Label()
        Me.tbNoticePeriodApplyLeave = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbNoticePeriodApplyLeave = New System.Windows.Forms.Label()
        Me.tbmaxmnthleavealwd = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbmaxmonthleavealwd = New System.Windows.Forms.Label()
        Me.tbLeaveEncash = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbLeaveEncash = New System.Windows.Forms.Label()
        Me.ddl_AdminAsgnLeave = New CustomComboBox()
        Me.lbadminassignleave = New System.Windows.Forms.Label()
        Me.ddl_EmpLeaveRequest = New CustomComboBox()
        Me.lbEmpleaveReq = New System.Windows.Forms.Label()
        Me.lbLeftDate = New System.Windows.Forms.Label()
        Me.dtp_LeftDate = New System.Windows.Forms.DateTimePicker()
        Me.lbjoiningdate = New System.Windows.Forms.Label()
        Me.dtp_Joiningdate = New System.Windows.Forms.DateTimePicker()
        Me.tbleavelapsedmonth = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbleavelapsedmonth = New System.Windows.Forms.Label()
        Me.tbmaxleavecont = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbMaxLeavecont = New System.Windows.Forms.Label()
        Me.ddl_gender = New CustomComboBox()
        Me.lbgender = New System.Windows.Forms.Label()
        Me.ddl_SelectLeaveType = New CustomComboBox()
        Me.tbAutoLeavePrioirty = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbautoleave = New System.Windows.Forms.Label()
        Me.tbMonthlyAlw = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbmnthlyalw = New System.Windows.Forms.Label()
        Me.ddl_CreditMonthly = New CustomComboBox()
        Me.lbcrdmonth = New System.Windows.Forms.Label()
        Me.ddl_AfterProb = New CustomComboBox()
        Me.lbAfterprob = New System.Windows.Forms.Label()
        Me.ddl_EnCash = New CustomComboBox()
        Me.tbmaxcryfrwd = New CustomTextBox.CustomTextBox(Me.components)
        Me.tbmaxnegleave = New CustomTextBox.CustomTextBox(Me.components)
        Me.tbtotalalwd = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbEncash = New System.Windows.Forms.Label()
        Me.lbmaxcryfrwd = New System.Windows.Forms.Label()
        Me.lbmaxnegleave = New System.Windows.Forms.Label()
        Me.lbtotalalwd = New System.Windows.Forms.Label()
        Me.lbSelectLeave = New System.Windows.Forms.Label()
        Me.dtp_YearTill = New CustomDateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtp_YearFrom = New CustomDateTimePicker()
        Me.dgv_LeaveList = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtp_Applicable = New CustomDateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_LeaveGroup = New CustomTextBox.CustomTextBox(Me.components)
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Rectangle_LeavePeriod = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.TpRule = New System.Windows.Forms.TabPage()
        Me.pnl_RuleSetting = New System.Windows.Forms.Panel()
        Me.txt_noticeprdmaxleave = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_noticeprdmaxleave = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_mnth = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_workng = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_leaveAlw = New System.Windows.Forms.CheckBox()
        Me.chk_working = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chk_LeaveMonthly = New System.Windows.Forms.CheckBox()
        Me.ddl_FullLeave = New CustomComboBox()
        Me.chk_LeaveContinu = New System.Windows.Forms.CheckBox()
        Me.ddl_HalfLeave = New CustomComboBox()
        Me.tpcomp = New System.Windows.Forms.TabPage()
        Me.ddl_SelectYear = New CustomComboBox()
        Me.lbl_SelectYear = New System.Windows.Forms.Label()
        Me.dgv_CompOff = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.lbl_AppMonth = New System.Windows.Forms.Label()
        Me.dtp_CoffAppMnth = New System.Windows.Forms.DateTimePicker()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CustomTextBox1 = New CustomTextBox.CustomTextBox(Me.components)
        Me.CustomTextBox2 = New CustomTextBox.CustomTextBox(Me.components)
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CustomComboBox1 = New CustomComboBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CustomComboBox2 = New CustomComboBox()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.CustomGridView1 = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CustomTextBox3 = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label16 = New System.Windows.Forms.Label()
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CustomTextBox4 = New CustomTextBox.CustomTextBox(Me.components)
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CustomComboBox3 = New CustomComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.DateTimePicker4 = New System.Windows.Forms.DateTimePicker()
        Me.CustomGridView2 = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ModifyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnl_Header.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcMain.SuspendLayout()
        Me.tpLeave.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.dgv_LeaveList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TpRule.SuspendLayout()
        Me.pnl_RuleSetting.SuspendLayout()
        Me.tpcomp.SuspendLayout()
        CType(Me.dgv_CompOff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.CustomGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.CustomGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_RemoveLeave)
        Me.pnl_Header.Controls.Add(Me.btn_OverrideLeave)
        Me.pnl_Header.Controls.Add(Me.btn_ApplyNewLeave)
        Me.pnl_Header.Controls.Add(Me.btn_Apply)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(1000, 34)
        Me.pnl_Header.TabIndex = 15
        '
        'btn_RemoveLeave
        '
        Me.btn_RemoveLeave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_RemoveLeave.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_RemoveLeave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_RemoveLeave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_RemoveLeave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_RemoveLeave.ForeColor = System.Drawing.Color.White
        Me.btn_RemoveLeave.Image = My.Resources.Resources.Ok_icon
        Me.btn_RemoveLeave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_RemoveLeave.Location = New System.Drawing.Point(670, 0)
        Me.btn_RemoveLeave.Name = "btn_RemoveLeave"
        Me.btn_RemoveLeave.Size = New System.Drawing.Size(162, 30)
        Me.btn_RemoveLeave.TabIndex = 11
        Me.btn_RemoveLeave.Text = "&Remove Leave to Emp"
        Me.btn_RemoveLeave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_RemoveLeave.UseVisualStyleBackColor = False
        '
        'btn_OverrideLeave
        '
        Me.btn_OverrideLeave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_OverrideLeave.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_OverrideLeave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_OverrideLeave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_OverrideLeave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_OverrideLeave.ForeColor = System.Drawing.Color.White
        Me.btn_OverrideLeave.Image = My.Resources.Resources.Ok_icon
        Me.btn_OverrideLeave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_OverrideLeave.Location = New System.Drawing.Point(492, 1)
        Me.btn_OverrideLeave.Name = "btn_OverrideLeave"
        Me.btn_OverrideLeave.Size = New System.Drawing.Size(176, 30)
        Me.btn_OverrideLeave.TabIndex = 10
        Me.btn_OverrideLeave.Text = "&Override Opening Balance"
        Me.btn_OverrideLeave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_OverrideLeave.UseVisualStyleBackColor = False
        '
        'btn_ApplyNewLeave
        '
        Me.btn_ApplyNewLeave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_ApplyNewLeave.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ApplyNewLeave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ApplyNewLeave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ApplyNewLeave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ApplyNewLeave.ForeColor = System.Drawing.Color.White
        Me.btn_ApplyNewLeave.Image = My.Resources.Resources.Ok_icon
        Me.btn_ApplyNewLeave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ApplyNewLeave.Location = New System.Drawing.Point(353, 1)
        Me.btn_ApplyNewLeave.Name = "btn_ApplyNewLeave"
        Me.btn_ApplyNewLeave.Size = New System.Drawing.Size(138, 30)
        Me.btn_ApplyNewLeave.TabIndex = 9
        Me.btn_ApplyNewLeave.Text = "&Apply New Leave"
        Me.btn_ApplyNewLeave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ApplyNewLeave.UseVisualStyleBackColor = False
        '
        'btn_Apply
        '
        Me.btn_Apply.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Apply.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Apply.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Apply.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Apply.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Apply.ForeColor = System.Drawing.Color.White
        Me.btn_Apply.Image = My.Resources.Resources.Ok_icon
        Me.btn_Apply.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Apply.Location = New System.Drawing.Point(213, 1)
        Me.btn_Apply.Name = "btn_Apply"
        Me.btn_Apply.Size = New System.Drawing.Size(138, 30)
        Me.btn_Apply.TabIndex = 8
        Me.btn_Apply.Text = "&Assign to Employee"
        Me.btn_Apply.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Apply.UseVisualStyleBackColor = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 7)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(149, 19)
        Me.lbl_Header.TabIndex = 7
        Me.lbl_Header.Text = "Leave Group Master"
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(916, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_Exit.TabIndex = 6
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'btn_Save
        '
        Me.btn_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Save.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Save.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Save.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save.ForeColor = System.Drawing.Color.White
        Me.btn_Save.Image = My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(835, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 5
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'tcMain
        '
        Me.tcMain.Controls.Add(Me.tpLeave)
        Me.tcMain.Controls.Add(Me.TpRule)
        Me.tcMain.Controls.Add(Me.tpcomp)
        Me.tcMain.Location = New System.Drawing.Point(4, 37)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(993, 560)
        Me.tcMain.TabIndex = 0
        '
        'tpLeave
        '
        Me.tpLeave.BackColor = System.Drawing.Color.Transparent
        Me.tpLeave.Controls.Add(Me.Panel3)
        Me.tpLeave.Controls.Add(Me.dtp_YearTill)
        Me.tpLeave.Controls.Add(Me.Label7)
        Me.tpLeave.Controls.Add(Me.Label6)
        Me.tpLeave.Controls.Add(Me.dtp_YearFrom)
        Me.tpLeave.Controls.Add(Me.dgv_LeaveList)
        Me.tpLeave.Controls.Add(Me.Label3)
        Me.tpLeave.Controls.Add(Me.txt_remarks)
        Me.tpLeave.Controls.Add(Me.Label2)
        Me.tpLeave.Controls.Add(Me.dtp_Applicable)
        Me.tpLeave.Controls.Add(Me.Label9)
        Me.tpLeave.Controls.Add(Me.Label1)
        Me.tpLeave.Controls.Add(Me.txt_LeaveGroup)
        Me.tpLeave.Controls.Add(Me.ShapeContainer1)
        Me.tpLeave.Location = New System.Drawing.Point(4, 23)
        Me.tpLeave.Name = "tpLeave"
        Me.tpLeave.Padding = New System.Windows.Forms.Padding(3)
        Me.tpLeave.Size = New System.Drawing.Size(985, 533)
        Me.tpLeave.TabIndex = 0
        Me.tpLeave.Text = "Basic Configuration"
        Me.tpLeave.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txt_cmpyworking_daysRequired)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.tb_keepbalencash)
        Me.Panel3.Controls.Add(Me.lb_keepbalanceencash)
        Me.Panel3.Controls.Add(Me.btnCencel)
        Me.Panel3.Controls.Add(Me.txt_LeaveColor)
        Me.Panel3.Controls.Add(Me.ddl_NegAlwd)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.ddl_CarryForwardAlwd)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.ddl_BackEmpReq)
        Me.Panel3.Controls.Add(Me.lbbackempreq)
        Me.Panel3.Controls.Add(Me.LinkLabel2)
        Me.Panel3.Controls.Add(Me.LinkLabel1)
        Me.Panel3.Controls.Add(Me.btn_DataSaveInGrid)
        Me.Panel3.Controls.Add(Me.tbLeaveEncashInYear)
        Me.Panel3.Controls.Add(Me.lbLeaveEncashInYear)
        Me.Panel3.Controls.Add(Me.tbDocumentRequired)
        Me.Panel3.Controls.Add(Me.lbDocumentRequired)
        Me.Panel3.Controls.Add(Me.ddl_leavcmplmntryemp)
        Me.Panel3.Controls.Add(Me.lbleavcmplmntryemp)
        Me.Panel3.Controls.Add(Me.ddl_visibletoemp)
        Me.Panel3.Controls.Add(Me.lbvisibletoemp)
        Me.Panel3.Controls.Add(Me.ddl_adjustnextyear)
        Me.Panel3.Controls.Add(Me.lbadjustnextyear)
        Me.Panel3.Controls.Add(Me.tbNoticePeriodApplyLeave)
        Me.Panel3.Controls.Add(Me.lbNoticePeriodApplyLeave)
        Me.Panel3.Controls.Add(Me.tbmaxmnthleavealwd)
        Me.Panel3.Controls.Add(Me.lbmaxmonthleavealwd)
        Me.Panel3.Controls.Add(Me.tbLeaveEncash)
        Me.Panel3.Controls.Add(Me.lbLeaveEncash)
        Me.Panel3.Controls.Add(Me.ddl_AdminAsgnLeave)
        Me.Panel3.Controls.Add(Me.lbadminassignleave)
        Me.Panel3.Controls.Add(Me.ddl_EmpLeaveRequest)
        Me.Panel3.Controls.Add(Me.lbEmpleaveReq)
        Me.Panel3.Controls.Add(Me.lbLeftDate)
        Me.Panel3.Controls.Add(Me.dtp_LeftDate)
        Me.Panel3.Controls.Add(Me.lbjoiningdate)
        Me.Panel3.Controls.Add(Me.dtp_Joiningdate)
        Me.Panel3.Controls.Add(Me.tbleavelapsedmonth)
        Me.Panel3.Controls.Add(Me.lbleavelapsedmonth)
        Me.Panel3.Controls.Add(Me.tbmaxleavecont)
        Me.Panel3.Controls.Add(Me.lbMaxLeavecont)
        Me.Panel3.Controls.Add(Me.ddl_gender)
        Me.Panel3.Controls.Add(Me.lbgender)
        Me.Panel3.Controls.Add(Me.ddl_SelectLeaveType)
        Me.Panel3.Controls.Add(Me.tbAutoLeavePrioirty)
        Me.Panel3.Controls.Add(Me.lbautoleave)
        Me.Panel3.Controls.Add(Me.tbMonthlyAlw)
        Me.Panel3.Controls.Add(Me.lbmnthlyalw)
        Me.Panel3.Controls.Add(Me.ddl_CreditMonthly)
        Me.Panel3.Controls.Add(Me.lbcrdmonth)
        Me.Panel3.Controls.Add(Me.ddl_AfterProb)
        Me.Panel3.Controls.Add(Me.lbAfterprob)
        Me.Panel3.Controls.Add(Me.ddl_EnCash)
        Me.Panel3.Controls.Add(Me.tbmaxcryfrwd)
        Me.Panel3.Controls.Add(Me.tbmaxnegleave)
        Me.Panel3.Controls.Add(Me.tbtotalalwd)
        Me.Panel3.Controls.Add(Me.lbEncash)
        Me.Panel3.Controls.Add(Me.lbmaxcryfrwd)
        Me.Panel3.Controls.Add(Me.lbmaxnegleave)
        Me.Panel3.Controls.Add(Me.lbtotalalwd)
        Me.Panel3.Controls.Add(Me.lbSelectLeave)
        Me.Panel3.Location = New System.Drawing.Point(2, 62)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(979, 292)
        Me.Panel3.TabIndex = 3
        '
        'txt_cmpyworking_daysRequired
        '
        Me.txt_cmpyworking_daysRequired.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_UPPERCASE
        Me.txt_cmpyworking_daysRequired.CustomInputTypeString = Nothing
        Me.txt_cmpyworking_daysRequired.DisabledBackColor = System.Drawing.Color.White
        Me.txt_cmpyworking_daysRequired.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_cmpyworking_daysRequired.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_cmpyworking_daysRequired.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_NUMERIC
        Me.txt_cmpyworking_daysRequired.IsValidated = False
        Me.txt_cmpyworking_daysRequired.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_cmpyworking_daysRequired.Location = New System.Drawing.Point(908, 196)
        Me.txt_cmpyworking_daysRequired.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_cmpyworking_daysRequired.MandatoryField = False
        Me.txt_cmpyworking_daysRequired.MaxLength = 3
        Me.txt_cmpyworking_daysRequired.Name = "txt_cmpyworking_daysRequired"
        Me.txt_cmpyworking_daysRequired.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMALS
        Me.txt_cmpyworking_daysRequired.RegularExpression = Nothing
        Me.txt_cmpyworking_daysRequired.RegularExpressionErrorMessage = Nothing
        Me.txt_cmpyworking_daysRequired.ShowMessage = True
        Me.txt_cmpyworking_daysRequired.Size = New System.Drawing.Size(60, 22)
        Me.txt_cmpyworking_daysRequired.TabIndex = 196
        Me.txt_cmpyworking_daysRequired.Text = "0"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(572, 197)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(328, 14)
        Me.Label23.TabIndex = 197
        Me.Label23.Text = "Minimum working days required in a company to be eligible"
        '
        'tb_keepbalencash
        '
        Me.tb_keepbalencash.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_UPPERCASE
        Me.tb_keepbalencash.CustomInputTypeString = Nothing
        Me.tb_keepbalencash.DisabledBackColor = System.Drawing.Color.White
        Me.tb_keepbalencash.DisabledForeColor = System.Drawing.Color.Black
        Me.tb_keepbalencash.EnterFocusColor = System.Drawing.Color.Empty
        Me.tb_keepbalencash.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_NUMERIC
        Me.tb_keepbalencash.IsValidated = False
        Me.tb_keepbalencash.LeaveFocusColor = System.Drawing.Color.Empty
        Me.tb_keepbalencash.Location = New System.Drawing.Point(473, 139)
        Me.tb_keepbalencash.MandatoryColor = System.Drawing.Color.Empty
        Me.tb_keepbalencash.MandatoryField = False
        Me.tb_keepbalencash.MaxLength = 3
        Me.tb_keepbalencash.Name = "tb_keepbalencash"
        Me.tb_keepbalencash.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMALS
        Me.tb_keepbalencash.RegularExpression = Nothing
        Me.tb_keepbalencash.RegularExpressionErrorMessage = Nothing
        Me.tb_keepbalencash.ShowMessage = True
        Me.tb_keepbalencash.Size = New System.Drawing.Size(68, 22)
        Me.tb_keepbalencash.TabIndex = 194
        Me.tb_keepbalencash.Text = "0"
        '
        'lb_keepbalanceencash
        '
        Me.lb_keepbalanceencash.AutoSize = True
        Me.lb_keepbalanceencash.Location = New System.Drawing.Point(285, 143)
        Me.lb_keepbalanceencash.Name = "lb_keepbalanceencash"
        Me.lb_keepbalanceencash.Size = New System.Drawing.Size(184, 14)
        Me.lb_keepbalanceencash.TabIndex = 195
        Me.lb_keepbalanceencash.Text = "Keep leave balance after encash"
        '
        'btnCencel
        '
        Me.btnCencel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCencel.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnCencel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnCencel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnCencel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCencel.ForeColor = System.Drawing.Color.White
        Me.btnCencel.Image = My.Resources.Resources.Save_icon
        Me.btnCencel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCencel.Location = New System.Drawing.Point(892, 257)
        Me.btnCencel.Name = "btnCencel"
        Me.btnCencel.Size = New System.Drawing.Size(81, 30)
        Me.btnCencel.TabIndex = 193
        Me.btnCencel.Text = "&Cancel"
        Me.btnCencel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCencel.UseVisualStyleBackColor = False
        '
        'txt_LeaveColor
        '
        Me.txt_LeaveColor.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_UPPERCASE
        Me.txt_LeaveColor.CustomInputTypeString = Nothing
        Me.txt_LeaveColor.DisabledBackColor = System.Drawing.Color.White
        Me.txt_LeaveColor.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_LeaveColor.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_LeaveColor.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_NOINPUT
        Me.txt_LeaveColor.IsValidated = False
        Me.txt_LeaveColor.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_LeaveColor.Location = New System.Drawing.Point(827, 222)
        Me.txt_LeaveColor.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_LeaveColor.MandatoryField = False
        Me.txt_LeaveColor.MaxLength = 50
        Me.txt_LeaveColor.Multiline = True
        Me.txt_LeaveColor.Name = "txt_LeaveColor"
        Me.txt_LeaveColor.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMALS
        Me.txt_LeaveColor.ReadOnly = True
        Me.txt_LeaveColor.RegularExpression = Nothing
        Me.txt_LeaveColor.RegularExpressionErrorMessage = Nothing
        Me.txt_LeaveColor.ShowMessage = True
        Me.txt_LeaveColor.Size = New System.Drawing.Size(71, 33)
        Me.txt_LeaveColor.TabIndex = 192
        Me.txt_LeaveColor.Text = "LeaveColor"
        Me.txt_LeaveColor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ddl_NegAlwd
        '
        Me.ddl_NegAlwd.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_NegAlwd.ArrowColor = System.Drawing.Color.Black
        Me.ddl_NegAlwd.BindedControl = CType(resources.GetObject("ddl_NegAlwd.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_NegAlwd.BorderStyle = CustomComboBox.TipiBordi.FlatXP
        Me.ddl_NegAlwd.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_NegAlwd.ColumnNum = 1
        Me.ddl_NegAlwd.ColumnWidth = "121"
        Me.ddl_NegAlwd.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_NegAlwd.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_NegAlwd.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_NegAlwd.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_NegAlwd.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_NegAlwd.DisplayMember = "Text"
        Me.ddl_NegAlwd.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_NegAlwd.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_NegAlwd.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_NegAlwd.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_NegAlwd.DropDownStyle = CustomComboBox.CustomDropDownStyle.DROPDOWNLIST
        Me.ddl_NegAlwd.DropDownWidth = 60
        Me.ddl_NegAlwd.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_NegAlwd.GridLineHorizontal = False
        Me.ddl_NegAlwd.GridLineVertical = False
        Me.ddl_NegAlwd.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_NegAlwd.HighlightBorderOnMouseEvents = True
        Me.ddl_NegAlwd.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_NegAlwd.Location = New System.Drawing.Point(166, 162)
        Me.ddl_NegAlwd.ManagingFastMouseMoving = True
        Me.ddl_NegAlwd.ManagingFastMouseMovingInterval = 30
        Me.ddl_NegAlwd.Name = "ddl_NegAlwd"
        Me.ddl_NegAlwd.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_NegAlwd.SelectedItem = Nothing
        Me.ddl_NegAlwd.SelectedValue = Nothing
        Me.ddl_NegAlwd.Size = New System.Drawing.Size(60, 23)
        Me.ddl_NegAlwd.TabIndex = 6
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(62, 166)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(100, 14)
        Me.Label22.TabIndex = 191
        Me.Label22.Text = "Negative allowed"
        '
        'ddl_CarryForwardAlwd
        '
        Me.ddl_CarryForwardAlwd.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_CarryForwardAlwd.ArrowColor = System.Drawing.Color.Black
        Me.ddl_CarryForwardAlwd.BindedControl = CType(resources.GetObject("ddl_CarryForwardAlwd.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_CarryForwardAlwd.BorderStyle = CustomComboBox.TipiBordi.FlatXP
        Me.ddl_CarryForwardAlwd.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_CarryForwardAlwd.ColumnNum = 1
        Me.ddl_CarryForwardAlwd.ColumnWidth = "121"
        Me.ddl_CarryForwardAlwd.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_CarryForwardAlwd.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_CarryForwardAlwd.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_CarryForwardAlwd.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_CarryForwardAlwd.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_CarryForwardAlwd.DisplayMember = "Text"
        Me.ddl_CarryForwardAlwd.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_CarryForwardAlwd.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_CarryForwardAlwd.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_CarryForwardAlwd.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_CarryForwardAlwd.DropDownStyle = CustomComboBox.CustomDropDownStyle.DROPDOWNLIST
        Me.ddl_CarryForwardAlwd.DropDownWidth = 60
        Me.ddl_CarryForwardAlwd.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_CarryForwardAlwd.GridLineHorizontal = False
        Me.ddl_CarryForwardAlwd.GridLineVertical = False
        Me.ddl_CarryForwardAlwd.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_CarryForwardAlwd.HighlightBorderOnMouseEvents = True
        Me.ddl_CarryForwardAlwd.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_CarryForwardAlwd.Location = New System.Drawing.Point(165, 113)
        Me.ddl_CarryForwardAlwd.ManagingFastMouseMoving = True
        Me.ddl_CarryForwardAlwd.ManagingFastMouseMovingInterval = 30
        Me.ddl_CarryForwardAlwd.Name = "ddl_CarryForwardAlwd"
        Me.ddl_CarryForwardAlwd.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_CarryForwardAlwd.SelectedItem = Nothing
        Me.ddl_CarryForwardAlwd.SelectedValue = Nothing
        Me.ddl_CarryForwardAlwd.Size = New System.Drawing.Size(60, 23)
        Me.ddl_CarryForwardAlwd.TabIndex = 4
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(37, 117)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(125, 14)
        Me.Label21.TabIndex = 189
        Me.Label21.Text = "Carry forward allowed"
        '
        'ddl_BackEmpReq
        '
        Me.ddl_BackEmpReq.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_BackEmpReq.ArrowColor = System.Drawing.Color.Black
        Me.ddl_BackEmpReq.BindedControl = CType(resources.GetObject("ddl_BackEmpReq.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_BackEmpReq.BorderStyle = CustomComboBox.TipiBordi.FlatXP
        Me.ddl_BackEmpReq.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_BackEmpReq.ColumnNum = 1
        Me.ddl_BackEmpReq.ColumnWidth = "121"
        Me.ddl_BackEmpReq.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_BackEmpReq.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_BackEmpReq.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_BackEmpReq.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_BackEmpReq.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_BackEmpReq.DisplayMember = "Text"
        Me.ddl_BackEmpReq.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_BackEmpReq.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_BackEmpReq.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_BackEmpReq.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_BackEmpReq.DropDownStyle = CustomComboBox.CustomDropDownStyle.DROPDOWNLIST
        Me.ddl_BackEmpReq.DropDownWidth = 60
        Me.ddl_BackEmpReq.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_BackEmpReq.GridLineHorizontal = False
        Me.ddl_BackEmpReq.GridLineVertical = False
        Me.ddl_BackEmpReq.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_BackEmpReq.HighlightBorderOnMouseEvents = True
        Me.ddl_BackEmpReq.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_BackEmpReq.Location = New System.Drawing.Point(908, 119)
        Me.ddl_BackEmpReq.ManagingFastMouseMoving = True
        Me.ddl_BackEmpReq.ManagingFastMouseMovingInterval = 30
        Me.ddl_BackEmpReq.Name = "ddl_BackEmpReq"
        Me.ddl_BackEmpReq.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_BackEmpReq.SelectedItem = Nothing
        Me.ddl_BackEmpReq.SelectedValue = Nothing
        Me.ddl_BackEmpReq.Size = New System.Drawing.Size(60, 23)
        Me.ddl_BackEmpReq.TabIndex = 24
        '
        'lbbackempreq
        '
        Me.lbbackempreq.AutoSize = True
        Me.lbbackempreq.Location = New System.Drawing.Point(747, 124)
        Me.lbbackempreq.Name = "lbbackempreq"
        Me.lbbackempreq.Size = New System.Drawing.Size(155, 14)
        Me.lbbackempreq.TabIndex = 187
        Me.lbbackempreq.Text = "Backup Employee Required"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(908, 239)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(62, 14)
        Me.LinkLabel2.TabIndex = 28
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Fore Color"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(907, 219)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(63, 14)
        Me.LinkLabel1.TabIndex = 27
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Back Color"
        '
        'btn_DataSaveInGrid
        '
        Me.btn_DataSaveInGrid.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_DataSaveInGrid.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_DataSaveInGrid.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_DataSaveInGrid.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_DataSaveInGrid.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_DataSaveInGrid.ForeColor = System.Drawing.Color.White
        Me.btn_DataSaveInGrid.Image = My.Resources.Resources.Save_icon
        Me.btn_DataSaveInGrid.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_DataSaveInGrid.Location = New System.Drawing.Point(809, 257)
        Me.btn_DataSaveInGrid.Name = "btn_DataSaveInGrid"
        Me.btn_DataSaveInGrid.Size = New System.Drawing.Size(84, 30)
        Me.btn_DataSaveInGrid.TabIndex = 29
        Me.btn_DataSaveInGrid.Text = "&Add"
        Me.btn_DataSaveInGrid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_DataSaveInGrid.UseVisualStyleBackColor = False
        '
        'tbLeaveEncashInYear
        '
        Me.tbLeaveEncashInYear.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_UPPERCASE
        Me.tbLeaveEncashInYear.CustomInputTypeString = Nothing
        Me.tbLeaveEncashInYear.DisabledBackColor = System.Drawing.Color.White
        Me.tbLeaveEncashInYear.DisabledForeColor = System.Drawing.Color.Black
        Me.tbLeaveEncashInYear.EnterFocusColor = System.Drawing.Color.Empty
        Me.tbLeaveEncashInYear.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_NUMERIC
        Me.tbLeaveEncashInYear.IsValidated = False
        Me.tbLeaveEncashInYear.LeaveFocusColor = System.Drawing.Color.Empty
        Me.tbLeaveEncashInYear.Location = New System.Drawing.Point(473, 114)
        Me.tbLeaveEncashInYear.MandatoryColor = System.Drawing.Color.Empty
        Me.tbLeaveEncashInYear.MandatoryField = False
        Me.tbLeaveEncashInYear.MaxLength = 3
        Me.tbLeaveEncashInYear.Name = "tbLeaveEncashInYear"
        Me.tbLeaveEncashInYear.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMALS
        Me.tbLeaveEncashInYear.RegularExpression = Nothing
        Me.tbLeaveEncashInYear.RegularExpressionErrorMessage = Nothing
        Me.tbLeaveEncashInYear.ShowMessage = True
        Me.tbLeaveEncashInYear.Size = New System.Drawing.Size(68, 22)
        Me.tbLeaveEncashInYear.TabIndex = 14
        Me.tbLeaveEncashInYear.Text = "0"
        '
        'lbLeaveEncashInYear
        '
        Me.lbLeaveEncashInYear.AutoSize = True
        Me.lbLeaveEncashInYear.Location = New System.Drawing.Point(307, 117)
        Me.lbLeaveEncashInYear.Name = "lbLeaveEncashInYear"
        Me.lbLeaveEncashInYear.Size = New System.Drawing.Size(162, 14)
        Me.lbLeaveEncashInYear.TabIndex = 179
        Me.lbLeaveEncashInYear.Text = " En-cash frequency in a year"
        '
        'tbDocumentRequired
        '
        Me.tbDocumentRequired.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_UPPERCASE
        Me.tbDocumentRequired.CustomInputTypeString = Nothing
        Me.tbDocumentRequired.DisabledBackColor = System.Drawing.Color.White
        Me.tbDocumentRequired.DisabledForeColor = System.Drawing.Color.Black
        Me.tbDocumentRequired.EnterFocusColor = System.Drawing.Color.Empty
        Me.tbDocumentRequired.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_NUMERIC
        Me.tbDocumentRequired.IsValidated = False
        Me.tbDocumentRequired.LeaveFocusColor = System.Drawing.Color.Empty
        Me.tbDocumentRequired.Location = New System.Drawing.Point(908, 96)
        Me.tbDocumentRequired.MandatoryColor = System.Drawing.Color.Empty
        Me.tbDocumentRequired.MandatoryField = False
        Me.tbDocumentRequired.MaxLength = 3
        Me.tbDocumentRequired.Name = "tbDocumentRequired"
        Me.tbDocumentRequired.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMALS
        Me.tbDocumentRequired.RegularExpression = Nothing
        Me.tbDocumentRequired.RegularExpressionErrorMessage = Nothing
        Me.tbDocumentRequired.ShowMessage = True
        Me.tbDocumentRequired.Size = New System.Drawing.Size(60, 22)
        Me.tbDocumentRequired.TabIndex = 23
        Me.tbDocumentRequired.Text = "0"
        '
        'lbDocumentRequired
        '
        Me.lbDocumentRequired.AutoSize = True
        Me.lbDocumentRequired.Location = New System.Drawing.Point(653, 100)
        Me.lbDocumentRequired.Name = "lbDocumentRequired"
        Me.lbDocumentRequired.Size = New System.Drawing.Size(250, 14)
        Me.lbDocumentRequired.TabIndex = 177
        Me.lbDocumentRequired.Text = "Attachment required for continuous leave >"
        '
        'ddl_leavcmplmntryemp
        '
        Me.ddl_leavcmplmntryemp.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_leavcmplmntryemp.ArrowColor = System.Drawing.Color.Black
        Me.ddl_leavcmplmntryemp.BindedControl = CType(resources.GetObject("ddl_leavcmplmntryemp.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_leavcmplmntryemp.BorderStyle = CustomComboBox.TipiBordi.FlatXP
        Me.ddl_leavcmplmntryemp.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_leavcmplmntryemp.ColumnNum = 1
        Me.ddl_leavcmplmntryemp.ColumnWidth = "121"
        Me.ddl_leavcmplmntryemp.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_leavcmplmntryemp.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_leavcmplmntryemp.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_leavcmplmntryemp.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_leavcmplmntryemp.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_leavcmplmntryemp.DisplayMember = "Text"
        Me.ddl_leavcmplmntryemp.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_leavcmplmntryemp.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_leavcmplmntryemp.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_leavcmplmntryemp.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_leavcmplmntryemp.DropDownStyle = CustomComboBox.CustomDropDownStyle.DROPDOWNLIST
        Me.ddl_leavcmplmntryemp.DropDownWidth = 60
        Me.ddl_leavcmplmntryemp.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_leavcmplmntryemp.GridLineHorizontal = False
        Me.ddl_leavcmplmntryemp.GridLineVertical = False
        Me.ddl_leavcmplmntryemp.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_leavcmplmntryemp.HighlightBorderOnMouseEvents = True
        Me.ddl_leavcmplmntryemp.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_leavcmplmntryemp.Location = New System.Drawing.Point(908, 145)
        Me.ddl_leavcmplmntryemp.ManagingFastMouseMoving = True
        Me.ddl_leavcmplmntryemp.ManagingFastMouseMovingInterval = 30
        Me.ddl_leavcmplmntryemp.Name = "ddl_leavcmplmntryemp"
        Me.ddl_leavcmplmntryemp.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_leavcmplmntryemp.SelectedItem = Nothing
        Me.ddl_leavcmplmntryemp.SelectedValue = Nothing
        Me.ddl_leavcmplmntryemp.Size = New System.Drawing.Size(60, 23)
        Me.ddl_leavcmplmntryemp.TabIndex = 25
        '
        'lbleavcmplmntryemp
        '
        Me.lbleavcmplmntryemp.AutoSize = True
        Me.lbleavcmplmntryemp.Location = New System.Drawing.Point(679, 150)
        Me.lbleavcmplmntryemp.Name = "lbleavcmplmntryemp"
        Me.lbleavcmplmntryemp.Size = New System.Drawing.Size(223, 14)
        Me.lbleavcmplmntryemp.TabIndex = 175
        Me.lbleavcmplmntryemp.Text = "Leave not allowed to backup employee"
        '
        'ddl_visibletoemp
        '
        Me.ddl_visibletoemp.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_visibletoemp.ArrowColor = System.Drawing.Color.Black
        Me.ddl_visibletoemp.BindedControl = CType(resources.GetObject("ddl_visibletoemp.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_visibletoemp.BorderStyle = CustomComboBox.TipiBordi.FlatXP
        Me.ddl_visibletoemp.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_visibletoemp.ColumnNum = 1
        Me.ddl_visibletoemp.ColumnWidth = "121"
        Me.ddl_visibletoemp.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_visibletoemp.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_visibletoemp.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_visibletoemp.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_visibletoemp.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_visibletoemp.DisplayMember = "Text"
        Me.ddl_visibletoemp.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_visibletoemp.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_visibletoemp.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_visibletoemp.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_visibletoemp.DropDownStyle = CustomComboBox.CustomDropDownStyle.DROPDOWNLIST
        Me.ddl_visibletoemp.DropDownWidth = 68
        Me.ddl_visibletoemp.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_visibletoemp.GridLineHorizontal = False
        Me.ddl_visibletoemp.GridLineVertical = False
        Me.ddl_visibletoemp.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_visibletoemp.HighlightBorderOnMouseEvents = True
        Me.ddl_visibletoemp.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_visibletoemp.Location = New System.Drawing.Point(473, 261)
        Me.ddl_visibletoemp.ManagingFastMouseMoving = True
        Me.ddl_visibletoemp.ManagingFastMouseMovingInterval = 30
        Me.ddl_visibletoemp.Name = "ddl_visibletoemp"
        Me.ddl_visibletoemp.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_visibletoemp.SelectedItem = Nothing
        Me.ddl_visibletoemp.SelectedValue = Nothing
        Me.ddl_visibletoemp.Size = New System.Drawing.Size(68, 23)
        Me.ddl_visibletoemp.TabIndex = 19
        '
        'lbvisibletoemp
        '
        Me.lbvisibletoemp.AutoSize = True
        Me.lbvisibletoemp.Location = New System.Drawing.Point(352, 266)
        Me.lbvisibletoemp.Name = "lbvisibletoemp"
        Me.lbvisibletoemp.Size = New System.Drawing.Size(117, 14)
        Me.lbvisibletoemp.TabIndex = 173
        Me.lbvisibletoemp.Text = "Visible to employee "
        '
        'ddl_adjustnextyear
        '
        Me.ddl_adjustnextyear.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_adjustnextyear.ArrowColor = System.Drawing.Color.Black
        Me.ddl_adjustnextyear.BindedControl = CType(resources.GetObject("ddl_adjustnextyear.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_adjustnextyear.BorderStyle = CustomComboBox.TipiBordi.FlatXP
        Me.ddl_adjustnextyear.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_adjustnextyear.ColumnNum = 1
        Me.ddl_adjustnextyear.ColumnWidth = "121"
        Me.ddl_adjustnextyear.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_adjustnextyear.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_adjustnextyear.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_adjustnextyear.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_adjustnextyear.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_adjustnextyear.DisplayMember = "Text"
        Me.ddl_adjustnextyear.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_adjustnextyear.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_adjustnextyear.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_adjustnextyear.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_adjustnextyear.DropDownStyle = CustomComboBox.CustomDropDownStyle.DROPDOWNLIST
        Me.ddl_adjustnextyear.DropDownWidth = 60
        Me.ddl_adjustnextyear.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_adjustnextyear.GridLineHorizontal = False
        Me.ddl_adjustnextyear.GridLineVertical = False
        Me.ddl_adjustnextyear.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_adjustnextyear.HighlightBorderOnMouseEvents = True
        Me.ddl_adjustnextyear.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_adjustnextyear.Location = New System.Drawing.Point(166, 211)
        Me.ddl_adjustnextyear.ManagingFastMouseMoving = True
        Me.ddl_adjustnextyear.ManagingFastMouseMovingInterval = 30
        Me.ddl_adjustnextyear.Name = "ddl_adjustnextyear"
        Me.ddl_adjustnextyear.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_adjustnextyear.SelectedItem = Nothing
        Me.ddl_adjustnextyear.SelectedValue = Nothing
        Me.ddl_adjustnextyear.Size = New System.Drawing.Size(60, 23)
        Me.ddl_adjustnextyear.TabIndex = 8
        '
        'lbadjustnextyear
        '
        Me.lbadjustnextyear.AutoSize = True
        Me.lbadjustnextyear.Location = New System.Drawing.Point(46, 216)
        Me.lbadjustnextyear.Name = "lbadjustnextyear"
        Me.lbadjustnextyear.Size = New System.Drawing.Size(116, 14)
        Me.lbadjustnextyear.TabIndex = 171
        Me.lbadjustnextyear.Tag = ""
        Me.lbadjustnextyear.Text = "Adjust (-) next year"
        '
        'tbNoticePeriodApplyLeave
        '
        Me.tbNoticePeriodApplyLeave.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_UPPERCASE
        Me.tbNoticePeriodApplyLeave.CustomInputTypeString = Nothing
        Me.tbNoticePeriodApplyLeave.DisabledBackColor = System.Drawing.Color.White
        Me.tbNoticePeriodApplyLeave.DisabledForeColor = System.Drawing.Color.Black
        Me.tbNoticePeriodApplyLeave.EnterFocusColor = System.Drawing.Color.Empty
        Me.tbNoticePeriodApplyLeave.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_NUMERIC
        Me.tbNoticePeriodApplyLeave.IsValidated = False
        Me.tbNoticePeriodApplyLeave.LeaveFocusColor = System.Drawing.Color.Empty
        Me.tbNoticePeriodApplyLeave.Location = New System.Drawing.Point(908, 171)
        Me.tbNoticePeriodApplyLeave.MandatoryColor = System.Drawing.Color.Empty
        Me.tbNoticePeriodApplyLeave.MandatoryField = False
        Me.tbNoticePeriodApplyLeave.MaxLength = 3
        Me.tbNoticePeriodApplyLeave.Name = "tbNoticePeriodApplyLeave"
        Me.tbNoticePeriodApplyLeave.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMALS
        Me.tbNoticePeriodApplyLeave.RegularExpression = Nothing
        Me.tbNoticePeriodApplyLeave.RegularExpressionErrorMessage = Nothing
        Me.tbNoticePeriodApplyLeave.ShowMessage = True
        Me.tbNoticePeriodApplyLeave.Size = New System.Drawing.Size(60, 22)
        Me.tbNoticePeriodApplyLeave.TabIndex = 26
        Me.tbNoticePeriodApplyLeave.Text = "0"
        '
        'lbNoticePeriodApplyLeave
        '
        Me.lbNoticePeriodApplyLeave.AutoSize = True
        Me.lbNoticePeriodApplyLeave.Location = New System.Drawing.Point(572, 175)
        Me.lbNoticePeriodApplyLeave.Name = "lbNoticePeriodApplyLeave"
        Me.lbNoticePeriodApplyLeave.Size = New System.Drawing.Size(331, 14)
        Me.lbNoticePeriodApplyLeave.TabIndex = 169
        Me.lbNoticePeriodApplyLeave.Text = "Request not accepted if request date is prior to leave date"
        '
        'tbmaxmnthleavealwd
        '
        Me.tbmaxmnthleavealwd.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_UPPERCASE
        Me.tbmaxmnthleavealwd.CustomInputTypeString = Nothing
        Me.tbmaxmnthleavealwd.DisabledBackColor = System.Drawing.Color.White
        Me.tbmaxmnthleavealwd.DisabledForeColor = System.Drawing.Color.Black
        Me.tbmaxmnthleavealwd.EnterFocusColor = System.Drawing.Color.Empty
        Me.tbmaxmnthleavealwd.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_NUMERIC
        Me.tbmaxmnthleavealwd.IsValidated = False
        Me.tbmaxmnthleavealwd.LeaveFocusColor = System.Drawing.Color.Empty
        Me.tbmaxmnthleavealwd.Location = New System.Drawing.Point(473, 187)
        Me.tbmaxmnthleavealwd.MandatoryColor = System.Drawing.Color.Empty
        Me.tbmaxmnthleavealwd.MandatoryField = False
        Me.tbmaxmnthleavealwd.MaxLength = 3
        Me.tbmaxmnthleavealwd.Name = "tbmaxmnthleavealwd"
        Me.tbmaxmnthleavealwd.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMALS
        Me.tbmaxmnthleavealwd.RegularExpression = Nothing
        Me.tbmaxmnthleavealwd.RegularExpressionErrorMessage = Nothing
        Me.tbmaxmnthleavealwd.ShowMessage = True
        Me.tbmaxmnthleavealwd.Size = New System.Drawing.Size(68, 22)
        Me.tbmaxmnthleavealwd.TabIndex = 16
        Me.tbmaxmnthleavealwd.Text = "0"
        '
        'lbmaxmonthleavealwd
        '
        Me.lbmaxmonthleavealwd.AutoSize = True
        Me.lbmaxmonthleavealwd.Location = New System.Drawing.Point(316, 191)
        Me.lbmaxmonthleavealwd.Name = "lbmaxmonthleavealwd"
        Me.lbmaxmonthleavealwd.Size = New System.Drawing.Size(153, 14)
        Me.lbmaxmonthleavealwd.TabIndex = 167
        Me.lbmaxmonthleavealwd.Text = "Max monthly leave allowed"
        '
        'tbLeaveEncash
        '
        Me.tbLeaveEncash.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_UPPERCASE
        Me.tbLeaveEncash.CustomInputTypeString = Nothing
        Me.tbLeaveEncash.DisabledBackColor = System.Drawing.Color.White
        Me.tbLeaveEncash.DisabledForeColor = System.Drawing.Color.Black
        Me.tbLeaveEncash.EnterFocusColor = System.Drawing.Color.Empty
        Me.tbLeaveEncash.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_NUMERIC
        Me.tbLeaveEncash.IsValidated = False
        Me.tbLeaveEncash.LeaveFocusColor = System.Drawing.Color.Empty
        Me.tbLeaveEncash.Location = New System.Drawing.Point(473, 90)
        Me.tbLeaveEncash.MandatoryColor = System.Drawing.Color.Empty
        Me.tbLeaveEncash.MandatoryField = False
        Me.tbLeaveEncash.MaxLength = 3
        Me.tbLeaveEncash.Name = "tbLeaveEncash"
        Me.tbLeaveEncash.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMALS
        Me.tbLeaveEncash.RegularExpression = Nothing
        Me.tbLeaveEncash.RegularExpressionErrorMessage = Nothing
        Me.tbLeaveEncash.ShowMessage = True
        Me.tbLeaveEncash.Size = New System.Drawing.Size(68, 22)
        Me.tbLeaveEncash.TabIndex = 13
        Me.tbLeaveEncash.Text = "0"
        '
        'lbLeaveEncash
        '
        Me.lbLeaveEncash.AutoSize = True
        Me.lbLeaveEncash.Location = New System.Drawing.Point(256, 93)
        Me.lbLeaveEncash.Name = "lbLeaveEncash"
        Me.lbLeaveEncash.Size = New System.Drawing.Size(214, 14)
        Me.lbLeaveEncash.TabIndex = 165
        Me.lbLeaveEncash.Text = " Max no. of Leave En-cash in a month"
        '
        'ddl_AdminAsgnLeave
        '
        Me.ddl_AdminAsgnLeave.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_AdminAsgnLeave.ArrowColor = System.Drawing.Color.Black
        Me.ddl_AdminAsgnLeave.BindedControl = CType(resources.GetObject("ddl_AdminAsgnLeave.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_AdminAsgnLeave.BorderStyle = CustomComboBox.TipiBordi.FlatXP
        Me.ddl_AdminAsgnLeave.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_AdminAsgnLeave.ColumnNum = 1
        Me.ddl_AdminAsgnLeave.ColumnWidth = "121"
        Me.ddl_AdminAsgnLeave.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_AdminAsgnLeave.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_AdminAsgnLeave.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_AdminAsgnLeave.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_AdminAsgnLeave.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_AdminAsgnLeave.DisplayMember = "Text"
        Me.ddl_AdminAsgnLeave.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_AdminAsgnLeave.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_AdminAsgnLeave.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_AdminAsgnLeave.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_AdminAsgnLeave.DropDownStyle = CustomComboBox.CustomDropDownStyle.DROPDOWNLIST
        Me.ddl_AdminAsgnLeave.DropDownWidth = 68
        Me.ddl_AdminAsgnLeave.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_AdminAsgnLeave.GridLineHorizontal = False
        Me.ddl_AdminAsgnLeave.GridLineVertical = False
        Me.ddl_AdminAsgnLeave.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_AdminAsgnLeave.HighlightBorderOnMouseEvents = True
        Me.ddl_AdminAsgnLeave.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_AdminAsgnLeave.Location = New System.Drawing.Point(473, 236)
        Me.ddl_AdminAsgnLeave.ManagingFastMouseMoving = True
        Me.ddl_AdminAsgnLeave.ManagingFastMouseMovingInterval = 30
        Me.ddl_AdminAsgnLeave.Name = "ddl_AdminAsgnLeave"
        Me.ddl_AdminAsgnLeave.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_AdminAsgnLeave.SelectedItem = Nothing
        Me.ddl_AdminAsgnLeave.SelectedValue = Nothing
        Me.ddl_AdminAsgnLeave.Size = New System.Drawing.Size(68, 23)
        Me.ddl_AdminAsgnLeave.TabIndex = 18
        '
        'lbadminassignleave
        '
        Me.lbadminassignleave.AutoSize = True
        Me.lbadminassignleave.Location = New System.Drawing.Point(335, 241)
        Me.lbadminassignleave.Name = "lbadminassignleave"
        Me.lbadminassignleave.Size = New System.Drawing.Size(134, 14)
        Me.lbadminassignleave.TabIndex = 163
        Me.lbadminassignleave.Text = "Only Emp/TL will assign"
        '
        'ddl_EmpLeaveRequest
        '
        Me.ddl_EmpLeaveRequest.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_EmpLeaveRequest.ArrowColor = System.Drawing.Color.Black
        Me.ddl_EmpLeaveRequest.BindedControl = CType(resources.GetObject("ddl_EmpLeaveRequest.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_EmpLeaveRequest.BorderStyle = CustomComboBox.TipiBordi.FlatXP
        Me.ddl_EmpLeaveRequest.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_EmpLeaveRequest.ColumnNum = 1
        Me.ddl_EmpLeaveRequest.ColumnWidth = "121"
        Me.ddl_EmpLeaveRequest.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_EmpLeaveRequest.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_EmpLeaveRequest.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_EmpLeaveRequest.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_EmpLeaveRequest.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_EmpLeaveRequest.DisplayMember = "Text"
        Me.ddl_EmpLeaveRequest.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_EmpLeaveRequest.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_EmpLeaveRequest.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_EmpLeaveRequest.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_EmpLeaveRequest.DropDownStyle = CustomComboBox.CustomDropDownStyle.LISTABOX
        Me.ddl_EmpLeaveRequest.DropDownWidth = 68
        Me.ddl_EmpLeaveRequest.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_EmpLeaveRequest.GridLineHorizontal = False
        Me.ddl_EmpLeaveRequest.GridLineVertical = False
        Me.ddl_EmpLeaveRequest.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_EmpLeaveRequest.HighlightBorderOnMouseEvents = True
        Me.ddl_EmpLeaveRequest.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_EmpLeaveRequest.Location = New System.Drawing.Point(473, 211)
        Me.ddl_EmpLeaveRequest.ManagingFastMouseMoving = True
        Me.ddl_EmpLeaveRequest.ManagingFastMouseMovingInterval = 30
        Me.ddl_EmpLeaveRequest.Name = "ddl_EmpLeaveRequest"
        Me.ddl_EmpLeaveRequest.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_EmpLeaveRequest.SelectedItem = Nothing
        Me.ddl_EmpLeaveRequest.SelectedValue = Nothing
        Me.ddl_EmpLeaveRequest.Size = New System.Drawing.Size(68, 23)
        Me.ddl_EmpLeaveRequest.TabIndex = 17
        '
        'lbEmpleaveReq
        '
        Me.lbEmpleaveReq.AutoSize = True
        Me.lbEmpleaveReq.Location = New System.Drawing.Point(298, 215)
        Me.lbEmpleaveReq.Name = "lbEmpleaveReq"
        Me.lbEmpleaveReq.Size = New System.Drawing.Size(171, 14)
        Me.lbEmpleaveReq.TabIndex = 161
        Me.lbEmpleaveReq.Text = "Request allowed by employee"
        '
        'lbLeftDate
        '
        Me.lbLeftDate.AutoSize = True
        Me.lbLeftDate.Location = New System.Drawing.Point(695, 76)
        Me.lbLeftDate.Name = "lbLeftDate"
        Me.lbLeftDate.Size = New System.Drawing.Size(205, 14)
        Me.lbLeftDate.TabIndex = 160
        Me.lbLeftDate.Text = "Eligible month leave, Left Date upto"
        '
        'dtp_LeftDate
        '
        Me.dtp_LeftDate.CustomFormat = "dd"
        Me.dtp_LeftDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_LeftDate.Location = New System.Drawing.Point(908, 72)
        Me.dtp_LeftDate.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_LeftDate.Name = "dtp_LeftDate"
        Me.dtp_LeftDate.ShowUpDown = True
        Me.dtp_LeftDate.Size = New System.Drawing.Size(60, 22)
        Me.dtp_LeftDate.TabIndex = 22
        '
        'lbjoiningdate
        '
        Me.lbjoiningdate.AutoSize = True
        Me.lbjoiningdate.Location = New System.Drawing.Point(696, 51)
        Me.lbjoiningdate.Name = "lbjoiningdate"
        Me.lbjoiningdate.Size = New System.Drawing.Size(204, 14)
        Me.lbjoiningdate.TabIndex = 158
        Me.lbjoiningdate.Text = "Eligible month leave, Join Date upto"
        '
        'dtp_Joiningdate
        '
        Me.dtp_Joiningdate.CustomFormat = "dd"
        Me.dtp_Joiningdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Joiningdate.Location = New System.Drawing.Point(908, 47)
        Me.dtp_Joiningdate.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_Joiningdate.Name = "dtp_Joiningdate"
        Me.dtp_Joiningdate.ShowUpDown = True
        Me.dtp_Joiningdate.Size = New System.Drawing.Size(60, 22)
        Me.dtp_Joiningdate.TabIndex = 21
        '
        'tbleavelapsedmonth
        '
        Me.tbleavelapsedmonth.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_UPPERCASE
        Me.tbleavelapsedmonth.CustomInputTypeString = Nothing
        Me.tbleavelapsedmonth.DisabledBackColor = System.Drawing.Color.White
        Me.tbleavelapsedmonth.DisabledForeColor = System.Drawing.Color.Black
        Me.tbleavelapsedmonth.EnterFocusColor = System.Drawing.Color.Empty
        Me.tbleavelapsedmonth.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_NUMERIC
        Me.tbleavelapsedmonth.IsValidated = False
        Me.tbleavelapsedmonth.LeaveFocusColor = System.Drawing.Color.Empty
        Me.tbleavelapsedmonth.Location = New System.Drawing.Point(908, 22)
        Me.tbleavelapsedmonth.MandatoryColor = System.Drawing.Color.Empty
        Me.tbleavelapsedmonth.MandatoryField = False
        Me.tbleavelapsedmonth.MaxLength = 2
        Me.tbleavelapsedmonth.Name = "tbleavelapsedmonth"
        Me.tbleavelapsedmonth.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMALS
        Me.tbleavelapsedmonth.ReadOnly = True
        Me.tbleavelapsedmonth.RegularExpression = Nothing
        Me.tbleavelapsedmonth.RegularExpressionErrorMessage = Nothing
        Me.tbleavelapsedmonth.ShowMessage = True
        Me.tbleavelapsedmonth.Size = New System.Drawing.Size(58, 22)
        Me.tbleavelapsedmonth.TabIndex = 20
        Me.tbleavelapsedmonth.Text = "0"
        '
        'lbleavelapsedmonth
        '
        Me.lbleavelapsedmonth.AutoSize = True
        Me.lbleavelapsedmonth.Location = New System.Drawing.Point(745, 26)
        Me.lbleavelapsedmonth.Name = "lbleavelapsedmonth"
        Me.lbleavelapsedmonth.Size = New System.Drawing.Size(155, 14)
        Me.lbleavelapsedmonth.TabIndex = 151
        Me.lbleavelapsedmonth.Text = "Will be lapsed after  month"
        '
        'tbmaxleavecont
        '
        Me.tbmaxleavecont.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_UPPERCASE
        Me.tbmaxleavecont.CustomInputTypeString = Nothing
        Me.tbmaxleavecont.DisabledBackColor = System.Drawing.Color.White
        Me.tbmaxleavecont.DisabledForeColor = System.Drawing.Color.Black
        Me.tbmaxleavecont.EnterFocusColor = System.Drawing.Color.Empty
        Me.tbmaxleavecont.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_NUMERIC
        Me.tbmaxleavecont.IsValidated = False
        Me.tbmaxleavecont.LeaveFocusColor = System.Drawing.Color.Empty
        Me.tbmaxleavecont.Location = New System.Drawing.Point(473, 163)
        Me.tbmaxleavecont.MandatoryColor = System.Drawing.Color.Empty
        Me.tbmaxleavecont.MandatoryField = False
        Me.tbmaxleavecont.MaxLength = 3
        Me.tbmaxleavecont.Name = "tbmaxleavecont"
        Me.tbmaxleavecont.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMALS
        Me.tbmaxleavecont.RegularExpression = Nothing
        Me.tbmaxleavecont.RegularExpressionErrorMessage = Nothing
        Me.tbmaxleavecont.ShowMessage = True
        Me.tbmaxleavecont.Size = New System.Drawing.Size(68, 22)
        Me.tbmaxleavecont.TabIndex = 15
        Me.tbmaxleavecont.Text = "0"
        '
        'lbMaxLeavecont
        '
        Me.lbMaxLeavecont.AutoSize = True
        Me.lbMaxLeavecont.Location = New System.Drawing.Point(312, 167)
        Me.lbMaxLeavecont.Name = "lbMaxLeavecont"
        Me.lbMaxLeavecont.Size = New System.Drawing.Size(157, 14)
        Me.lbMaxLeavecont.TabIndex = 149
        Me.lbMaxLeavecont.Text = "Max continue leave allowed"
        '
        'ddl_gender
        '
        Me.ddl_gender.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_gender.ArrowColor = System.Drawing.Color.Black
        Me.ddl_gender.BindedControl = CType(resources.GetObject("ddl_gender.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_gender.BorderStyle = CustomComboBox.TipiBordi.FlatXP
        Me.ddl_gender.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_gender.ColumnNum = 1
        Me.ddl_gender.ColumnWidth = "121"
        Me.ddl_gender.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_gender.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_gender.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_gender.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_gender.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_gender.DisplayMember = "Text"
        Me.ddl_gender.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_gender.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_gender.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_gender.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_gender.DropDownStyle = CustomComboBox.CustomDropDownStyle.DROPDOWNLIST
        Me.ddl_gender.DropDownWidth = 68
        Me.ddl_gender.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_gender.GridLineHorizontal = False
        Me.ddl_gender.GridLineVertical = False
        Me.ddl_gender.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_gender.HighlightBorderOnMouseEvents = True
        Me.ddl_gender.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_gender.Location = New System.Drawing.Point(473, 40)
        Me.ddl_gender.ManagingFastMouseMoving = True
        Me.ddl_gender.ManagingFastMouseMovingInterval = 30
        Me.ddl_gender.Name = "ddl_gender"
        Me.ddl_gender.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_gender.SelectedItem = Nothing
        Me.ddl_gender.SelectedValue = Nothing
        Me.ddl_gender.Size = New System.Drawing.Size(68, 23)
        Me.ddl_gender.TabIndex = 11
        '
        'lbgender
        '
        Me.lbgender.AutoSize = True
        Me.lbgender.Location = New System.Drawing.Point(346, 44)
        Me.lbgender.Name = "lbgender"
        Me.lbgender.Size = New System.Drawing.Size(123, 14)
        Me.lbgender.TabIndex = 147
        Me.lbgender.Text = "Applicable for gender"
        '
        'ddl_SelectLeaveType
        '
        Me.ddl_SelectLeaveType.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_SelectLeaveType.ArrowColor = System.Drawing.Color.Black
        Me.ddl_SelectLeaveType.BindedControl = CType(resources.GetObject("ddl_SelectLeaveType.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_SelectLeaveType.BorderStyle = CustomComboBox.TipiBordi.FlatXP
        Me.ddl_SelectLeaveType.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_SelectLeaveType.ColumnNum = 2
        Me.ddl_SelectLeaveType.ColumnWidth = "200;150"
        Me.ddl_SelectLeaveType.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_SelectLeaveType.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_SelectLeaveType.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_SelectLeaveType.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_SelectLeaveType.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_SelectLeaveType.DisplayMember = "Text"
        Me.ddl_SelectLeaveType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_SelectLeaveType.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_SelectLeaveType.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_SelectLeaveType.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_SelectLeaveType.DropDownStyle = CustomComboBox.CustomDropDownStyle.LISTABOX
        Me.ddl_SelectLeaveType.DropDownWidth = 376
        Me.ddl_SelectLeaveType.GridLineColor = System.Drawing.Color.DimGray
        Me.ddl_SelectLeaveType.GridLineHorizontal = True
        Me.ddl_SelectLeaveType.GridLineVertical = True
        Me.ddl_SelectLeaveType.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_SelectLeaveType.HighlightBorderOnMouseEvents = True
        Me.ddl_SelectLeaveType.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_SelectLeaveType.Location = New System.Drawing.Point(166, 8)
        Me.ddl_SelectLeaveType.ManagingFastMouseMoving = True
        Me.ddl_SelectLeaveType.ManagingFastMouseMovingInterval = 30
        Me.ddl_SelectLeaveType.Name = "ddl_SelectLeaveType"
        Me.ddl_SelectLeaveType.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_SelectLeaveType.SelectedItem = Nothing
        Me.ddl_SelectLeaveType.SelectedValue = Nothing
        Me.ddl_SelectLeaveType.Size = New System.Drawing.Size(376, 23)
        Me.ddl_SelectLeaveType.TabIndex = 0
        '
        'tbAutoLeavePrioirty
        '
        Me.tbAutoLeavePrioirty.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_UPPERCASE
        Me.tbAutoLeavePrioirty.CustomInputTypeString = Nothing
        Me.tbAutoLeavePrioirty.DisabledBackColor = System.Drawing.Color.White
        Me.tbAutoLeavePrioirty.DisabledForeColor = System.Drawing.Color.Black
        Me.tbAutoLeavePrioirty.EnterFocusColor = System.Drawing.Color.Empty
        Me.tbAutoLeavePrioirty.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_NUMERIC
        Me.tbAutoLeavePrioirty.IsValidated = False
        Me.tbAutoLeavePrioirty.LeaveFocusColor = System.Drawing.Color.Empty
        Me.tbAutoLeavePrioirty.Location = New System.Drawing.Point(166, 261)
        Me.tbAutoLeavePrioirty.MandatoryColor = System.Drawing.Color.Empty
        Me.tbAutoLeavePrioirty.MandatoryField = False
        Me.tbAutoLeavePrioirty.MaxLength = 3
        Me.tbAutoLeavePrioirty.Name = "tbAutoLeavePrioirty"
        Me.tbAutoLeavePrioirty.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMALS
        Me.tbAutoLeavePrioirty.RegularExpression = Nothing
        Me.tbAutoLeavePrioirty.RegularExpressionErrorMessage = Nothing
        Me.tbAutoLeavePrioirty.ShowMessage = True
        Me.tbAutoLeavePrioirty.Size = New System.Drawing.Size(60, 22)
        Me.tbAutoLeavePrioirty.TabIndex = 10
        Me.tbAutoLeavePrioirty.Text = "0"
        '
        'lbautoleave
        '
        Me.lbautoleave.AutoSize = True
        Me.lbautoleave.Location = New System.Drawing.Point(55, 265)
        Me.lbautoleave.Name = "lbautoleave"
        Me.lbautoleave.Size = New System.Drawing.Size(107, 14)
        Me.lbautoleave.TabIndex = 142
        Me.lbautoleave.Text = "Auto leave priority"
        '
        'tbMonthlyAlw
        '
        Me.tbMonthlyAlw.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_UPPERCASE
        Me.tbMonthlyAlw.CustomInputTypeString = Nothing
        Me.tbMonthlyAlw.DisabledBackColor = System.Drawing.Color.White
        Me.tbMonthlyAlw.DisabledForeColor = System.Drawing.Color.Black
        Me.tbMonthlyAlw.EnterFocusColor = System.Drawing.Color.Empty
        Me.tbMonthlyAlw.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_AMOUNT_SEPARATION
        Me.tbMonthlyAlw.IsValidated = False
        Me.tbMonthlyAlw.LeaveFocusColor = System.Drawing.Color.Empty
        Me.tbMonthlyAlw.Location = New System.Drawing.Point(166, 89)
        Me.tbMonthlyAlw.MandatoryColor = System.Drawing.Color.Empty
        Me.tbMonthlyAlw.MandatoryField = False
        Me.tbMonthlyAlw.MaxLength = 50
        Me.tbMonthlyAlw.Name = "tbMonthlyAlw"
        Me.tbMonthlyAlw.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMALS
        Me.tbMonthlyAlw.ReadOnly = True
        Me.tbMonthlyAlw.RegularExpression = Nothing
        Me.tbMonthlyAlw.RegularExpressionErrorMessage = Nothing
        Me.tbMonthlyAlw.ShowMessage = True
        Me.tbMonthlyAlw.Size = New System.Drawing.Size(60, 22)
        Me.tbMonthlyAlw.TabIndex = 3
        Me.tbMonthlyAlw.Text = "0"
        '
        'lbmnthlyalw
        '
        Me.lbmnthlyalw.AutoSize = True
        Me.lbmnthlyalw.Location = New System.Drawing.Point(77, 93)
        Me.lbmnthlyalw.Name = "lbmnthlyalw"
        Me.lbmnthlyalw.Size = New System.Drawing.Size(85, 14)
        Me.lbmnthlyalw.TabIndex = 140
        Me.lbmnthlyalw.Text = "Monthly credit"
        '
        'ddl_CreditMonthly
        '
        Me.ddl_CreditMonthly.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_CreditMonthly.ArrowColor = System.Drawing.Color.Black
        Me.ddl_CreditMonthly.BindedControl = CType(resources.GetObject("ddl_CreditMonthly.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_CreditMonthly.BorderStyle = CustomComboBox.TipiBordi.FlatXP
        Me.ddl_CreditMonthly.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_CreditMonthly.ColumnNum = 1
        Me.ddl_CreditMonthly.ColumnWidth = "121"
        Me.ddl_CreditMonthly.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_CreditMonthly.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_CreditMonthly.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_CreditMonthly.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_CreditMonthly.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_CreditMonthly.DisplayMember = "Text"
        Me.ddl_CreditMonthly.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_CreditMonthly.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_CreditMonthly.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_CreditMonthly.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_CreditMonthly.DropDownStyle = CustomComboBox.CustomDropDownStyle.DROPDOWNLIST
        Me.ddl_CreditMonthly.DropDownWidth = 60
        Me.ddl_CreditMonthly.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_CreditMonthly.GridLineHorizontal = False
        Me.ddl_CreditMonthly.GridLineVertical = False
        Me.ddl_CreditMonthly.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_CreditMonthly.HighlightBorderOnMouseEvents = True
        Me.ddl_CreditMonthly.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_CreditMonthly.Location = New System.Drawing.Point(166, 64)
        Me.ddl_CreditMonthly.ManagingFastMouseMoving = True
        Me.ddl_CreditMonthly.ManagingFastMouseMovingInterval = 30
        Me.ddl_CreditMonthly.Name = "ddl_CreditMonthly"
        Me.ddl_CreditMonthly.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_CreditMonthly.SelectedItem = Nothing
        Me.ddl_CreditMonthly.SelectedValue = Nothing
        Me.ddl_CreditMonthly.Size = New System.Drawing.Size(60, 23)
        Me.ddl_CreditMonthly.TabIndex = 2
        '
        'lbcrdmonth
        '
        Me.lbcrdmonth.AutoSize = True
        Me.lbcrdmonth.Location = New System.Drawing.Point(75, 69)
        Me.lbcrdmonth.Name = "lbcrdmonth"
        Me.lbcrdmonth.Size = New System.Drawing.Size(87, 14)
        Me.lbcrdmonth.TabIndex = 138
        Me.lbcrdmonth.Text = "Credit monthly"
        '
        'ddl_AfterProb
        '
        Me.ddl_AfterProb.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_AfterProb.ArrowColor = System.Drawing.Color.Black
        Me.ddl_AfterProb.BindedControl = CType(resources.GetObject("ddl_AfterProb.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_AfterProb.BorderStyle = CustomComboBox.TipiBordi.FlatXP
        Me.ddl_AfterProb.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_AfterProb.ColumnNum = 1
        Me.ddl_AfterProb.ColumnWidth = "121"
        Me.ddl_AfterProb.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_AfterProb.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_AfterProb.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_AfterProb.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_AfterProb.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_AfterProb.DisplayMember = "Text"
        Me.ddl_AfterProb.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_AfterProb.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_AfterProb.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_AfterProb.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_AfterProb.DropDownStyle = CustomComboBox.CustomDropDownStyle.DROPDOWNLIST
        Me.ddl_AfterProb.DropDownWidth = 60
        Me.ddl_AfterProb.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_AfterProb.GridLineHorizontal = False
        Me.ddl_AfterProb.GridLineVertical = False
        Me.ddl_AfterProb.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_AfterProb.HighlightBorderOnMouseEvents = True
        Me.ddl_AfterProb.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_AfterProb.Location = New System.Drawing.Point(166, 236)
        Me.ddl_AfterProb.ManagingFastMouseMoving = True
        Me.ddl_AfterProb.ManagingFastMouseMovingInterval = 30
        Me.ddl_AfterProb.Name = "ddl_AfterProb"
        Me.ddl_AfterProb.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_AfterProb.SelectedItem = Nothing
        Me.ddl_AfterProb.SelectedValue = Nothing
        Me.ddl_AfterProb.Size = New System.Drawing.Size(60, 23)
        Me.ddl_AfterProb.TabIndex = 9
        '
        'lbAfterprob
        '
        Me.lbAfterprob.AutoSize = True
        Me.lbAfterprob.Location = New System.Drawing.Point(71, 241)
        Me.lbAfterprob.Name = "lbAfterprob"
        Me.lbAfterprob.Size = New System.Drawing.Size(91, 14)
        Me.lbAfterprob.TabIndex = 136
        Me.lbAfterprob.Text = "After probation"
        '
        'ddl_EnCash
        '
        Me.ddl_EnCash.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_EnCash.ArrowColor = System.Drawing.Color.Black
        Me.ddl_EnCash.BindedControl = CType(resources.GetObject("ddl_EnCash.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_EnCash.BorderStyle = CustomComboBox.TipiBordi.FlatXP
        Me.ddl_EnCash.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_EnCash.ColumnNum = 1
        Me.ddl_EnCash.ColumnWidth = "121"
        Me.ddl_EnCash.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_EnCash.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_EnCash.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_EnCash.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_EnCash.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_EnCash.DisplayMember = "Text"
        Me.ddl_EnCash.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_EnCash.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_EnCash.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_EnCash.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_EnCash.DropDownStyle = CustomComboBox.CustomDropDownStyle.DROPDOWNLIST
        Me.ddl_EnCash.DropDownWidth = 68
        Me.ddl_EnCash.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_EnCash.GridLineHorizontal = False
        Me.ddl_EnCash.GridLineVertical = False
        Me.ddl_EnCash.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_EnCash.HighlightBorderOnMouseEvents = True
        Me.ddl_EnCash.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_EnCash.Location = New System.Drawing.Point(473, 65)
        Me.ddl_EnCash.ManagingFastMouseMoving = True
        Me.ddl_EnCash.ManagingFastMouseMovingInterval = 30
        Me.ddl_EnCash.Name = "ddl_EnCash"
        Me.ddl_EnCash.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_EnCash.SelectedItem = Nothing
        Me.ddl_EnCash.SelectedValue = Nothing
        Me.ddl_EnCash.Size = New System.Drawing.Size(68, 23)
        Me.ddl_EnCash.TabIndex = 12
        '
        'tbmaxcryfrwd
        '
        Me.tbmaxcryfrwd.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_UPPERCASE
        Me.tbmaxcryfrwd.CustomInputTypeString = Nothing
        Me.tbmaxcryfrwd.DisabledBackColor = System.Drawing.Color.White
        Me.tbmaxcryfrwd.DisabledForeColor = System.Drawing.Color.Black
        Me.tbmaxcryfrwd.EnterFocusColor = System.Drawing.Color.Empty
        Me.tbmaxcryfrwd.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_NUMERIC
        Me.tbmaxcryfrwd.IsValidated = False
        Me.tbmaxcryfrwd.LeaveFocusColor = System.Drawing.Color.Empty
        Me.tbmaxcryfrwd.Location = New System.Drawing.Point(166, 138)
        Me.tbmaxcryfrwd.MandatoryColor = System.Drawing.Color.Empty
        Me.tbmaxcryfrwd.MandatoryField = False
        Me.tbmaxcryfrwd.MaxLength = 3
        Me.tbmaxcryfrwd.Name = "tbmaxcryfrwd"
        Me.tbmaxcryfrwd.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMALS
        Me.tbmaxcryfrwd.RegularExpression = Nothing
        Me.tbmaxcryfrwd.RegularExpressionErrorMessage = Nothing
        Me.tbmaxcryfrwd.ShowMessage = True
        Me.tbmaxcryfrwd.Size = New System.Drawing.Size(60, 22)
        Me.tbmaxcryfrwd.TabIndex = 5
        Me.tbmaxcryfrwd.Text = "0"
        '
        'tbmaxnegleave
        '
        Me.tbmaxnegleave.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_UPPERCASE
        Me.tbmaxnegleave.CustomInputTypeString = Nothing
        Me.tbmaxnegleave.DisabledBackColor = System.Drawing.Color.White
        Me.tbmaxnegleave.DisabledForeColor = System.Drawing.Color.Black
        Me.tbmaxnegleave.EnterFocusColor = System.Drawing.Color.Empty
        Me.tbmaxnegleave.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_NUMERIC
        Me.tbmaxnegleave.IsValidated = False
        Me.tbmaxnegleave.LeaveFocusColor = System.Drawing.Color.Empty
        Me.tbmaxnegleave.Location = New System.Drawing.Point(166, 187)
        Me.tbmaxnegleave.MandatoryColor = System.Drawing.Color.Empty
        Me.tbmaxnegleave.MandatoryField = False
        Me.tbmaxnegleave.MaxLength = 3
        Me.tbmaxnegleave.Name = "tbmaxnegleave"
        Me.tbmaxnegleave.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMALS
        Me.tbmaxnegleave.RegularExpression = Nothing
        Me.tbmaxnegleave.RegularExpressionErrorMessage = Nothing
        Me.tbmaxnegleave.ShowMessage = True
        Me.tbmaxnegleave.Size = New System.Drawing.Size(60, 22)
        Me.tbmaxnegleave.TabIndex = 7
        Me.tbmaxnegleave.Text = "0"
        '
        'tbtotalalwd
        '
        Me.tbtotalalwd.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_UPPERCASE
        Me.tbtotalalwd.CustomInputTypeString = Nothing
        Me.tbtotalalwd.DisabledBackColor = System.Drawing.Color.White
        Me.tbtotalalwd.DisabledForeColor = System.Drawing.Color.Black
        Me.tbtotalalwd.EnterFocusColor = System.Drawing.Color.Empty
        Me.tbtotalalwd.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_NUMERIC
        Me.tbtotalalwd.IsValidated = False
        Me.tbtotalalwd.LeaveFocusColor = System.Drawing.Color.Empty
        Me.tbtotalalwd.Location = New System.Drawing.Point(166, 40)
        Me.tbtotalalwd.MandatoryColor = System.Drawing.Color.Empty
        Me.tbtotalalwd.MandatoryField = False
        Me.tbtotalalwd.MaxLength = 3
        Me.tbtotalalwd.Name = "tbtotalalwd"
        Me.tbtotalalwd.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMALS
        Me.tbtotalalwd.RegularExpression = Nothing
        Me.tbtotalalwd.RegularExpressionErrorMessage = Nothing
        Me.tbtotalalwd.ShowMessage = True
        Me.tbtotalalwd.Size = New System.Drawing.Size(60, 22)
        Me.tbtotalalwd.TabIndex = 1
        Me.tbtotalalwd.Text = "0"
        '
        'lbEncash
        '
        Me.lbEncash.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbEncash.AutoSize = True
        Me.lbEncash.Location = New System.Drawing.Point(372, 69)
        Me.lbEncash.Name = "lbEncash"
        Me.lbEncash.Size = New System.Drawing.Size(97, 14)
        Me.lbEncash.TabIndex = 126
        Me.lbEncash.Text = "En-Cash Allowed"
        '
        'lbmaxcryfrwd
        '
        Me.lbmaxcryfrwd.AutoSize = True
        Me.lbmaxcryfrwd.Location = New System.Drawing.Point(58, 142)
        Me.lbmaxcryfrwd.Name = "lbmaxcryfrwd"
        Me.lbmaxcryfrwd.Size = New System.Drawing.Size(104, 14)
        Me.lbmaxcryfrwd.TabIndex = 124
        Me.lbmaxcryfrwd.Text = "Max carry forward"
        '
        'lbmaxnegleave
        '
        Me.lbmaxnegleave.AutoSize = True
        Me.lbmaxnegleave.Location = New System.Drawing.Point(59, 190)
        Me.lbmaxnegleave.Name = "lbmaxnegleave"
        Me.lbmaxnegleave.Size = New System.Drawing.Size(103, 14)
        Me.lbmaxnegleave.TabIndex = 122
        Me.lbmaxnegleave.Text = "Max (-)leave alwd"
        '
        'lbtotalalwd
        '
        Me.lbtotalalwd.AutoSize = True
        Me.lbtotalalwd.Location = New System.Drawing.Point(63, 44)
        Me.lbtotalalwd.Name = "lbtotalalwd"
        Me.lbtotalalwd.Size = New System.Drawing.Size(99, 14)
        Me.lbtotalalwd.TabIndex = 120
        Me.lbtotalalwd.Text = "Allowed per year"
        '
        'lbSelectLeave
        '
        Me.lbSelectLeave.AutoSize = True
        Me.lbSelectLeave.Location = New System.Drawing.Point(37, 11)
        Me.lbSelectLeave.Name = "lbSelectLeave"
        Me.lbSelectLeave.Size = New System.Drawing.Size(123, 14)
        Me.lbSelectLeave.TabIndex = 118
        Me.lbSelectLeave.Text = "Selected Leave Type"
        '
        'dtp_YearTill
        '
        Me.dtp_YearTill.CustomFormat = "MMMM"
        Me.dtp_YearTill.Enabled = False
        Me.dtp_YearTill.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_YearTill.Location = New System.Drawing.Point(855, 32)
        Me.dtp_YearTill.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_YearTill.Name = "dtp_YearTill"
        Me.dtp_YearTill.ShowUpDown = True
        Me.dtp_YearTill.Size = New System.Drawing.Size(115, 22)
        Me.dtp_YearTill.TabIndex = 105
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(799, 36)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(21, 14)
        Me.Label7.TabIndex = 104
        Me.Label7.Text = "Till"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(736, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 14)
        Me.Label6.TabIndex = 102
        Me.Label6.Text = "Leave Period From"
        '
        'dtp_YearFrom
        '
        Me.dtp_YearFrom.CustomFormat = "MMMM"
        Me.dtp_YearFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_YearFrom.Location = New System.Drawing.Point(855, 7)
        Me.dtp_YearFrom.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_YearFrom.Name = "dtp_YearFrom"
        Me.dtp_YearFrom.ShowUpDown = True
        Me.dtp_YearFrom.Size = New System.Drawing.Size(114, 22)
        Me.dtp_YearFrom.TabIndex = 103
        Me.dtp_YearFrom.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'dgv_LeaveList
        '
        Me.dgv_LeaveList.AllowUserToAddRows = False
        Me.dgv_LeaveList.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_LeaveList.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_LeaveList.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_LeaveList.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_LeaveList.CellForeColor = System.Drawing.Color.Black
        Me.dgv_LeaveList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_LeaveList.GridDateFormat = Nothing
        Me.dgv_LeaveList.Location = New System.Drawing.Point(2, 355)
        Me.dgv_LeaveList.Name = "dgv_LeaveList"
        Me.dgv_LeaveList.ReadOnly = True
        Me.dgv_LeaveList.RowHeadersVisible = False
        Me.dgv_LeaveList.Size = New System.Drawing.Size(980, 177)
        Me.dgv_LeaveList.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 14)
        Me.Label3.TabIndex = 94
        Me.Label3.Text = "Remarks"
        '
        'txt_remarks
        '
        Me.txt_remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_UPPERCASE
        Me.txt_remarks.CustomInputTypeString = Nothing
        Me.txt_remarks.DisabledBackColor = System.Drawing.Color.White
        Me.txt_remarks.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_remarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_AMOUNT_SEPARATION
        Me.txt_remarks.IsValidated = False
        Me.txt_remarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.Location = New System.Drawing.Point(91, 34)
        Me.txt_remarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_remarks.MandatoryField = False
        Me.txt_remarks.MaxLength = 200
        Me.txt_remarks.Name = "txt_remarks"
        Me.txt_remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMALS
        Me.txt_remarks.RegularExpression = Nothing
        Me.txt_remarks.RegularExpressionErrorMessage = Nothing
        Me.txt_remarks.ShowMessage = True
        Me.txt_remarks.Size = New System.Drawing.Size(555, 22)
        Me.txt_remarks.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(427, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 14)
        Me.Label2.TabIndex = 92
        Me.Label2.Text = "Year Start Month"
        '
        'dtp_Applicable
        '
        Me.dtp_Applicable.CustomFormat = "MMM/yyyy"
        Me.dtp_Applicable.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Applicable.Location = New System.Drawing.Point(533, 11)
        Me.dtp_Applicable.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_Applicable.Name = "dtp_Applicable"
        Me.dtp_Applicable.Size = New System.Drawing.Size(113, 22)
        Me.dtp_Applicable.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(381, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 14)
        Me.Label9.TabIndex = 89
        Me.Label9.Text = "*"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 14)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Leave Group"
        '
        'txt_LeaveGroup
        '
        Me.txt_LeaveGroup.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_UPPERCASE
        Me.txt_LeaveGroup.CustomInputTypeString = Nothing
        Me.txt_LeaveGroup.DisabledBackColor = System.Drawing.Color.White
        Me.txt_LeaveGroup.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_LeaveGroup.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_LeaveGroup.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_AMOUNT_SEPARATION
        Me.txt_LeaveGroup.IsValidated = False
        Me.txt_LeaveGroup.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_LeaveGroup.Location = New System.Drawing.Point(91, 8)
        Me.txt_LeaveGroup.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_LeaveGroup.MandatoryField = False
        Me.txt_LeaveGroup.MaxLength = 50
        Me.txt_LeaveGroup.Name = "txt_LeaveGroup"
        Me.txt_LeaveGroup.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMALS
        Me.txt_LeaveGroup.RegularExpression = Nothing
        Me.txt_LeaveGroup.RegularExpressionErrorMessage = Nothing
        Me.txt_LeaveGroup.ShowMessage = True
        Me.txt_LeaveGroup.Size = New System.Drawing.Size(286, 22)
        Me.txt_LeaveGroup.TabIndex = 1
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.Rectangle_LeavePeriod})
        Me.ShapeContainer1.Size = New System.Drawing.Size(979, 527)
        Me.ShapeContainer1.TabIndex = 107
        Me.ShapeContainer1.TabStop = False
        '
        'Rectangle_LeavePeriod
        '
        Me.Rectangle_LeavePeriod.BorderColor = System.Drawing.Color.Gray
        Me.Rectangle_LeavePeriod.Location = New System.Drawing.Point(712, 0)
        Me.Rectangle_LeavePeriod.Name = "Rectangle_LeavePeriod"
        Me.Rectangle_LeavePeriod.Size = New System.Drawing.Size(265, 57)
        '
        'TpRule
        '
        Me.TpRule.BackColor = System.Drawing.Color.Transparent
        Me.TpRule.Controls.Add(Me.pnl_RuleSetting)
        Me.TpRule.Location = New System.Drawing.Point(4, 23)
        Me.TpRule.Name = "TpRule"
        Me.TpRule.Padding = New System.Windows.Forms.Padding(3)
        Me.TpRule.Size = New System.Drawing.Size(985, 533)
        Me.TpRule.TabIndex = 2
        Me.TpRule.Text = "Leave Rule"
        Me.TpRule.UseVisualStyleBackColor = True
        '
        'pnl_RuleSetting
        '
        Me.pnl_RuleSetting.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_RuleSetting.Controls.Add(Me.txt_noticeprdmaxleave)
        Me.pnl_RuleSetting.Controls.Add(Me.chk_noticeprdmaxleave)
        Me.pnl_RuleSetting.Controls.Add(Me.Label8)
        Me.pnl_RuleSetting.Controls.Add(Me.txt_mnth)
        Me.pnl_RuleSetting.Controls.Add(Me.txt_workng)
        Me.pnl_RuleSetting.Controls.Add(Me.chk_leaveAlw)
        Me.pnl_RuleSetting.Controls.Add(Me.chk_working)
        Me.pnl_RuleSetting.Controls.Add(Me.Label5)
        Me.pnl_RuleSetting.Controls.Add(Me.Label4)
        Me.pnl_RuleSetting.Controls.Add(Me.chk_LeaveMonthly)
        Me.pnl_RuleSetting.Controls.Add(Me.ddl_FullLeave)
        Me.pnl_RuleSetting.Controls.Add(Me.chk_LeaveContinu)
        Me.pnl_RuleSetting.Controls.Add(Me.ddl_HalfLeave)
        Me.pnl_RuleSetting.Location = New System.Drawing.Point(2, 10)
        Me.pnl_RuleSetting.Name = "pnl_RuleSetting"
        Me.pnl_RuleSetting.Size = New System.Drawing.Size(982, 523)
        Me.pnl_RuleSetting.TabIndex = 107
        '
        'txt_noticeprdmaxleave
        '
        Me.txt_noticeprdmaxleave.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_UPPERCASE
        Me.txt_noticeprdmaxleave.CustomInputTypeString = Nothing
        Me.txt_noticeprdmaxleave.DisabledBackColor = System.Drawing.Color.White
        Me.txt_noticeprdmaxleave.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_noticeprdmaxleave.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_noticeprdmaxleave.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_AMOUNT_SEPARATION
        Me.txt_noticeprdmaxleave.IsValidated = False
        Me.txt_noticeprdmaxleave.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_noticeprdmaxleave.Location = New System.Drawing.Point(322, 109)
        Me.txt_noticeprdmaxleave.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_noticeprdmaxleave.MandatoryField = False
        Me.txt_noticeprdmaxleave.MaxLength = 3
        Me.txt_noticeprdmaxleave.Name = "txt_noticeprdmaxleave"
        Me.txt_noticeprdmaxleave.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMALS
        Me.txt_noticeprdmaxleave.RegularExpression = Nothing
        Me.txt_noticeprdmaxleave.RegularExpressionErrorMessage = Nothing
        Me.txt_noticeprdmaxleave.ShowMessage = True
        Me.txt_noticeprdmaxleave.Size = New System.Drawing.Size(63, 22)
        Me.txt_noticeprdmaxleave.TabIndex = 46
        '
        'chk_noticeprdmaxleave
        '
        Me.chk_noticeprdmaxleave.AutoSize = True
        Me.chk_noticeprdmaxleave.Location = New System.Drawing.Point(24, 109)
        Me.chk_noticeprdmaxleave.Name = "chk_noticeprdmaxleave"
        Me.chk_noticeprdmaxleave.Size = New System.Drawing.Size(294, 18)
        Me.chk_noticeprdmaxleave.TabIndex = 45
        Me.chk_noticeprdmaxleave.Text = "If Emp working on notice period, max leave alwd"
        Me.chk_noticeprdmaxleave.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(403, 68)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 44
        Me.Label8.Text = "Per Month"
        '
        'txt_mnth
        '
        Me.txt_mnth.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_UPPERCASE
        Me.txt_mnth.CustomInputTypeString = Nothing
        Me.txt_mnth.DisabledBackColor = System.Drawing.Color.White
        Me.txt_mnth.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_mnth.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_mnth.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_AMOUNT_SEPARATION
        Me.txt_mnth.IsValidated = False
        Me.txt_mnth.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_mnth.Location = New System.Drawing.Point(322, 85)
        Me.txt_mnth.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_mnth.MandatoryField = False
        Me.txt_mnth.MaxLength = 3
        Me.txt_mnth.Name = "txt_mnth"
        Me.txt_mnth.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMALS
        Me.txt_mnth.RegularExpression = Nothing
        Me.txt_mnth.RegularExpressionErrorMessage = Nothing
        Me.txt_mnth.ShowMessage = True
        Me.txt_mnth.Size = New System.Drawing.Size(63, 22)
        Me.txt_mnth.TabIndex = 43
        '
        'txt_workng
        '
        Me.txt_workng.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_UPPERCASE
        Me.txt_workng.CustomInputTypeString = Nothing
        Me.txt_workng.DisabledBackColor = System.Drawing.Color.White
        Me.txt_workng.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_workng.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_workng.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_AMOUNT_SEPARATION
        Me.txt_workng.IsValidated = False
        Me.txt_workng.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_workng.Location = New System.Drawing.Point(322, 61)
        Me.txt_workng.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_workng.MandatoryField = False
        Me.txt_workng.MaxLength = 3
        Me.txt_workng.Name = "txt_workng"
        Me.txt_workng.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMALS
        Me.txt_workng.RegularExpression = Nothing
        Me.txt_workng.RegularExpressionErrorMessage = Nothing
        Me.txt_workng.ShowMessage = True
        Me.txt_workng.Size = New System.Drawing.Size(63, 22)
        Me.txt_workng.TabIndex = 42
        '
        'chk_leaveAlw
        '
        Me.chk_leaveAlw.AutoSize = True
        Me.chk_leaveAlw.Location = New System.Drawing.Point(24, 85)
        Me.chk_leaveAlw.Name = "chk_leaveAlw"
        Me.chk_leaveAlw.Size = New System.Drawing.Size(215, 18)
        Me.chk_leaveAlw.TabIndex = 41
        Me.chk_leaveAlw.Text = "Maximum leave allowed in a Month"
        Me.chk_leaveAlw.UseVisualStyleBackColor = True
        '
        'chk_working
        '
        Me.chk_working.AutoSize = True
        Me.chk_working.Location = New System.Drawing.Point(24, 61)
        Me.chk_working.Name = "chk_working"
        Me.chk_working.Size = New System.Drawing.Size(277, 18)
        Me.chk_working.TabIndex = 40
        Me.chk_working.Text = "Minimum working days  to be eligible for leave"
        Me.chk_working.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(455, 41)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(203, 13)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "(as per Rule 10 && 11 of Employee Group)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(455, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(203, 13)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "(as per Rule 23 && 24 of Employee Group)"
        '
        'chk_LeaveMonthly
        '
        Me.chk_LeaveMonthly.AutoSize = True
        Me.chk_LeaveMonthly.Location = New System.Drawing.Point(24, 37)
        Me.chk_LeaveMonthly.Name = "chk_LeaveMonthly"
        Me.chk_LeaveMonthly.Size = New System.Drawing.Size(286, 18)
        Me.chk_LeaveMonthly.TabIndex = 36
        Me.chk_LeaveMonthly.Text = "If Person is late in a month, Deduct from Leave"
        Me.chk_LeaveMonthly.UseVisualStyleBackColor = True
        '
        'ddl_FullLeave
        '
        Me.ddl_FullLeave.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_FullLeave.ArrowColor = System.Drawing.Color.Black
        Me.ddl_FullLeave.BindedControl = CType(resources.GetObject("ddl_FullLeave.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_FullLeave.BorderStyle = CustomComboBox.TipiBordi.FlatXP
        Me.ddl_FullLeave.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_FullLeave.ColumnNum = 1
        Me.ddl_FullLeave.ColumnWidth = "121"
        Me.ddl_FullLeave.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_FullLeave.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_FullLeave.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_FullLeave.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_FullLeave.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_FullLeave.DisplayMember = "Text"
        Me.ddl_FullLeave.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_FullLeave.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_FullLeave.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_FullLeave.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_FullLeave.DropDownStyle = CustomComboBox.CustomDropDownStyle.DROPDOWNLIST
        Me.ddl_FullLeave.DropDownWidth = 120
        Me.ddl_FullLeave.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_FullLeave.GridLineHorizontal = False
        Me.ddl_FullLeave.GridLineVertical = False
        Me.ddl_FullLeave.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_FullLeave.HighlightBorderOnMouseEvents = True
        Me.ddl_FullLeave.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_FullLeave.Location = New System.Drawing.Point(322, 35)
        Me.ddl_FullLeave.ManagingFastMouseMoving = True
        Me.ddl_FullLeave.ManagingFastMouseMovingInterval = 30
        Me.ddl_FullLeave.Name = "ddl_FullLeave"
        Me.ddl_FullLeave.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_FullLeave.SelectedItem = Nothing
        Me.ddl_FullLeave.SelectedValue = Nothing
        Me.ddl_FullLeave.Size = New System.Drawing.Size(120, 23)
        Me.ddl_FullLeave.TabIndex = 37
        '
        'chk_LeaveContinu
        '
        Me.chk_LeaveContinu.AutoSize = True
        Me.chk_LeaveContinu.Location = New System.Drawing.Point(24, 11)
        Me.chk_LeaveContinu.Name = "chk_LeaveContinu"
        Me.chk_LeaveContinu.Size = New System.Drawing.Size(287, 18)
        Me.chk_LeaveContinu.TabIndex = 0
        Me.chk_LeaveContinu.Text = "If Person is continuous late, Deduct from Leave"
        Me.chk_LeaveContinu.UseVisualStyleBackColor = True
        '
        'ddl_HalfLeave
        '
        Me.ddl_HalfLeave.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_HalfLeave.ArrowColor = System.Drawing.Color.Black
        Me.ddl_HalfLeave.BindedControl = CType(resources.GetObject("ddl_HalfLeave.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_HalfLeave.BorderStyle = CustomComboBox.TipiBordi.FlatXP
        Me.ddl_HalfLeave.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_HalfLeave.ColumnNum = 1
        Me.ddl_HalfLeave.ColumnWidth = "121"
        Me.ddl_HalfLeave.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_HalfLeave.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_HalfLeave.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_HalfLeave.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_HalfLeave.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_HalfLeave.DisplayMember = "Text"
        Me.ddl_HalfLeave.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_HalfLeave.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_HalfLeave.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_HalfLeave.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_HalfLeave.DropDownStyle = CustomComboBox.CustomDropDownStyle.DROPDOWNLIST
        Me.ddl_HalfLeave.DropDownWidth = 120
        Me.ddl_HalfLeave.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_HalfLeave.GridLineHorizontal = False
        Me.ddl_HalfLeave.GridLineVertical = False
        Me.ddl_HalfLeave.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_HalfLeave.HighlightBorderOnMouseEvents = True
        Me.ddl_HalfLeave.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_HalfLeave.Location = New System.Drawing.Point(322, 9)
        Me.ddl_HalfLeave.ManagingFastMouseMoving = True
        Me.ddl_HalfLeave.ManagingFastMouseMovingInterval = 30
        Me.ddl_HalfLeave.Name = "ddl_HalfLeave"
        Me.ddl_HalfLeave.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_HalfLeave.SelectedItem = Nothing
        Me.ddl_HalfLeave.SelectedValue = Nothing
        Me.ddl_HalfLeave.Size = New System.Drawing.Size(120, 23)
        Me.ddl_HalfLeave.TabIndex = 1
        '
        'tpcomp
        '
        Me.tpcomp.BackColor = System.Drawing.Color.Transparent
        Me.tpcomp.Controls.Add(Me.ddl_SelectYear)
        Me.tpcomp.Controls.Add(Me.lbl_SelectYear)
        Me.tpcomp.Controls.Add(Me.dgv_CompOff)
        Me.tpcomp.Controls.Add(Me.lbl_AppMonth)
        Me.tpcomp.Controls.Add(Me.dtp_CoffAppMnth)
        Me.tpcomp.Location = New System.Drawing.Point(4, 23)
        Me.tpcomp.Name = "tpcomp"
        Me.tpcomp.Padding = New System.Windows.Forms.Padding(3)
        Me.tpcomp.Size = New System.Drawing.Size(985, 533)
        Me.tpcomp.TabIndex = 1
        Me.tpcomp.Text = "Comp Off"
        Me.tpcomp.UseVisualStyleBackColor = True
        '
        'ddl_SelectYear
        '
        Me.ddl_SelectYear.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_SelectYear.ArrowColor = System.Drawing.Color.Black
        Me.ddl_SelectYear.BindedControl = CType(resources.GetObject("ddl_SelectYear.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_SelectYear.BorderStyle = CustomComboBox.TipiBordi.FlatXP
        Me.ddl_SelectYear.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_SelectYear.ColumnNum = 1
        Me.ddl_SelectYear.ColumnWidth = "121"
        Me.ddl_SelectYear.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_SelectYear.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_SelectYear.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_SelectYear.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_SelectYear.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_SelectYear.DisplayMember = "Text"
        Me.ddl_SelectYear.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_SelectYear.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_SelectYear.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_SelectYear.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_SelectYear.DropDownStyle = CustomComboBox.CustomDropDownStyle.DROPDOWNLIST
        Me.ddl_SelectYear.DropDownWidth = 141
        Me.ddl_SelectYear.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_SelectYear.GridLineHorizontal = False
        Me.ddl_SelectYear.GridLineVertical = False
        Me.ddl_SelectYear.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_SelectYear.HighlightBorderOnMouseEvents = True
        Me.ddl_SelectYear.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_SelectYear.Location = New System.Drawing.Point(801, 7)
        Me.ddl_SelectYear.ManagingFastMouseMoving = True
        Me.ddl_SelectYear.ManagingFastMouseMovingInterval = 30
        Me.ddl_SelectYear.Name = "ddl_SelectYear"
        Me.ddl_SelectYear.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_SelectYear.SelectedItem = Nothing
        Me.ddl_SelectYear.SelectedValue = Nothing
        Me.ddl_SelectYear.Size = New System.Drawing.Size(135, 23)
        Me.ddl_SelectYear.TabIndex = 102
        '
        'lbl_SelectYear
        '
        Me.lbl_SelectYear.AutoSize = True
        Me.lbl_SelectYear.Location = New System.Drawing.Point(727, 12)
        Me.lbl_SelectYear.Name = "lbl_SelectYear"
        Me.lbl_SelectYear.Size = New System.Drawing.Size(74, 14)
        Me.lbl_SelectYear.TabIndex = 101
        Me.lbl_SelectYear.Text = "Show Earlier"
        '
        'dgv_CompOff
        '
        Me.dgv_CompOff.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_CompOff.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_CompOff.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_CompOff.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_CompOff.CellForeColor = System.Drawing.Color.Black
        Me.dgv_CompOff.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_CompOff.GridDateFormat = Nothing
        Me.dgv_CompOff.Location = New System.Drawing.Point(1, 35)
        Me.dgv_CompOff.Name = "dgv_CompOff"
        Me.dgv_CompOff.RowHeadersVisible = False
        Me.dgv_CompOff.Size = New System.Drawing.Size(984, 497)
        Me.dgv_CompOff.TabIndex = 98
        '
        'lbl_AppMonth
        '
        Me.lbl_AppMonth.AutoSize = True
        Me.lbl_AppMonth.Location = New System.Drawing.Point(508, 12)
        Me.lbl_AppMonth.Name = "lbl_AppMonth"
        Me.lbl_AppMonth.Size = New System.Drawing.Size(100, 14)
        Me.lbl_AppMonth.TabIndex = 100
        Me.lbl_AppMonth.Text = "Applicable Month"
        '
        'dtp_CoffAppMnth
        '
        Me.dtp_CoffAppMnth.CustomFormat = "MMM/yyyy"
        Me.dtp_CoffAppMnth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_CoffAppMnth.Location = New System.Drawing.Point(610, 8)
        Me.dtp_CoffAppMnth.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_CoffAppMnth.Name = "dtp_CoffAppMnth"
        Me.dtp_CoffAppMnth.Size = New System.Drawing.Size(103, 22)
        Me.dtp_CoffAppMnth.TabIndex = 99
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.DateTimePicker1)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.DateTimePicker2)
        Me.TabPage1.Controls.Add(Me.CustomGridView1)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.CustomTextBox3)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.DateTimePicker3)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.CustomTextBox4)
        Me.TabPage1.Controls.Add(Me.ShapeContainer2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(985, 299)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Leave Group"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.CustomTextBox1)
        Me.Panel1.Controls.Add(Me.CustomTextBox2)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.CheckBox2)
        Me.Panel1.Controls.Add(Me.CheckBox3)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.CheckBox4)
        Me.Panel1.Controls.Add(Me.CustomComboBox1)
        Me.Panel1.Controls.Add(Me.CheckBox5)
        Me.Panel1.Controls.Add(Me.CustomComboBox2)
        Me.Panel1.Location = New System.Drawing.Point(9, 64)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(729, 23)
        Me.Panel1.TabIndex = 106
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(392, 86)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 13)
        Me.Label10.TabIndex = 44
        Me.Label10.Text = "Per Month"
        '
        'CustomTextBox1
        '
        Me.CustomTextBox1.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_UPPERCASE
        Me.CustomTextBox1.CustomInputTypeString = Nothing
        Me.CustomTextBox1.DisabledBackColor = System.Drawing.Color.White
        Me.CustomTextBox1.DisabledForeColor = System.Drawing.Color.Black
        Me.CustomTextBox1.EnterFocusColor = System.Drawing.Color.Empty
        Me.CustomTextBox1.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_AMOUNT_SEPARATION
        Me.CustomTextBox1.IsValidated = False
        Me.CustomTextBox1.LeaveFocusColor = System.Drawing.Color.Empty
        Me.CustomTextBox1.Location = New System.Drawing.Point(311, 101)
        Me.CustomTextBox1.MandatoryColor = System.Drawing.Color.Empty
        Me.CustomTextBox1.MandatoryField = False
        Me.CustomTextBox1.MaxLength = 50
        Me.CustomTextBox1.Name = "CustomTextBox1"
        Me.CustomTextBox1.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMALS
        Me.CustomTextBox1.RegularExpression = Nothing
        Me.CustomTextBox1.RegularExpressionErrorMessage = Nothing
        Me.CustomTextBox1.ShowMessage = True
        Me.CustomTextBox1.Size = New System.Drawing.Size(63, 20)
        Me.CustomTextBox1.TabIndex = 43
        '
        'CustomTextBox2
        '
        Me.CustomTextBox2.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_UPPERCASE
        Me.CustomTextBox2.CustomInputTypeString = Nothing
        Me.CustomTextBox2.DisabledBackColor = System.Drawing.Color.White
        Me.CustomTextBox2.DisabledForeColor = System.Drawing.Color.Black
        Me.CustomTextBox2.EnterFocusColor = System.Drawing.Color.Empty
        Me.CustomTextBox2.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_AMOUNT_SEPARATION
        Me.CustomTextBox2.IsValidated = False
        Me.CustomTextBox2.LeaveFocusColor = System.Drawing.Color.Empty
        Me.CustomTextBox2.Location = New System.Drawing.Point(311, 77)
        Me.CustomTextBox2.MandatoryColor = System.Drawing.Color.Empty
        Me.CustomTextBox2.MandatoryField = False
        Me.CustomTextBox2.MaxLength = 50
        Me.CustomTextBox2.Name = "CustomTextBox2"
        Me.CustomTextBox2.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMALS
        Me.CustomTextBox2.RegularExpression = Nothing
        Me.CustomTextBox2.RegularExpressionErrorMessage = Nothing
        Me.CustomTextBox2.ShowMessage = True
        Me.CustomTextBox2.Size = New System.Drawing.Size(63, 20)
        Me.CustomTextBox2.TabIndex = 42
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(24, 101)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(191, 17)
        Me.CheckBox1.TabIndex = 41
        Me.CheckBox1.Text = "Maximum leave allowed in a Month"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(24, 77)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(241, 17)
        Me.CheckBox2.TabIndex = 40
        Me.CheckBox2.Text = "Minimum working days  to be eligible for leave"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox3.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox3.FlatAppearance.BorderSize = 0
        Me.CheckBox3.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Highlight
        Me.CheckBox3.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.CheckBox3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox3.ForeColor = System.Drawing.Color.Black
        Me.CheckBox3.Location = New System.Drawing.Point(1, -3)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(815, 25)
        Me.CheckBox3.TabIndex = 35
        Me.CheckBox3.Text = "Rule Setting (If Applicable) (+)"
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(444, 57)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(203, 13)
        Me.Label11.TabIndex = 39
        Me.Label11.Text = "(as per Rule 10 && 11 of Employee Group)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(444, 28)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(203, 13)
        Me.Label12.TabIndex = 38
        Me.Label12.Text = "(as per Rule 23 && 24 of Employee Group)"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(24, 53)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(247, 17)
        Me.CheckBox4.TabIndex = 36
        Me.CheckBox4.Text = "If Person is late in a month, Deduct from Leave"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CustomComboBox1
        '
        Me.CustomComboBox1.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.CustomComboBox1.ArrowColor = System.Drawing.Color.Black
        Me.CustomComboBox1.BindedControl = CType(resources.GetObject("CustomComboBox1.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.CustomComboBox1.BorderStyle = CustomComboBox.TipiBordi.FlatXP
        Me.CustomComboBox1.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.CustomComboBox1.ColumnNum = 1
        Me.CustomComboBox1.ColumnWidth = "121"
        Me.CustomComboBox1.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.CustomComboBox1.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.CustomComboBox1.DisabledBackColor = System.Drawing.Color.White
        Me.CustomComboBox1.DisabledBorderColor = System.Drawing.Color.Black
        Me.CustomComboBox1.DisabledForeColor = System.Drawing.Color.Black
        Me.CustomComboBox1.DisplayMember = "Text"
        Me.CustomComboBox1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CustomComboBox1.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.CustomComboBox1.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.CustomComboBox1.DropDownForeColor = System.Drawing.Color.Black
        Me.CustomComboBox1.DropDownStyle = CustomComboBox.CustomDropDownStyle.DROPDOWNLIST
        Me.CustomComboBox1.DropDownWidth = 141
        Me.CustomComboBox1.GridLineColor = System.Drawing.Color.LightGray
        Me.CustomComboBox1.GridLineHorizontal = False
        Me.CustomComboBox1.GridLineVertical = False
        Me.CustomComboBox1.HighlightBorderColor = System.Drawing.Color.Blue
        Me.CustomComboBox1.HighlightBorderOnMouseEvents = True
        Me.CustomComboBox1.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.CustomComboBox1.Location = New System.Drawing.Point(311, 51)
        Me.CustomComboBox1.ManagingFastMouseMoving = True
        Me.CustomComboBox1.ManagingFastMouseMovingInterval = 30
        Me.CustomComboBox1.Name = "CustomComboBox1"
        Me.CustomComboBox1.NormalBorderColor = System.Drawing.Color.Black
        Me.CustomComboBox1.SelectedItem = Nothing
        Me.CustomComboBox1.SelectedValue = Nothing
        Me.CustomComboBox1.Size = New System.Drawing.Size(120, 21)
        Me.CustomComboBox1.TabIndex = 37
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(24, 27)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(250, 17)
        Me.CheckBox5.TabIndex = 0
        Me.CheckBox5.Text = "If Person is continuous late, Deduct from Leave"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CustomComboBox2
        '
        Me.CustomComboBox2.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.CustomComboBox2.ArrowColor = System.Drawing.Color.Black
        Me.CustomComboBox2.BindedControl = CType(resources.GetObject("CustomComboBox2.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.CustomComboBox2.BorderStyle = CustomComboBox.TipiBordi.FlatXP
        Me.CustomComboBox2.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.CustomComboBox2.ColumnNum = 1
        Me.CustomComboBox2.ColumnWidth = "121"
        Me.CustomComboBox2.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.CustomComboBox2.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.CustomComboBox2.DisabledBackColor = System.Drawing.Color.White
        Me.CustomComboBox2.DisabledBorderColor = System.Drawing.Color.Black
        Me.CustomComboBox2.DisabledForeColor = System.Drawing.Color.Black
        Me.CustomComboBox2.DisplayMember = "Text"
        Me.CustomComboBox2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CustomComboBox2.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.CustomComboBox2.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.CustomComboBox2.DropDownForeColor = System.Drawing.Color.Black
        Me.CustomComboBox2.DropDownStyle = CustomComboBox.CustomDropDownStyle.DROPDOWNLIST
        Me.CustomComboBox2.DropDownWidth = 141
        Me.CustomComboBox2.GridLineColor = System.Drawing.Color.LightGray
        Me.CustomComboBox2.GridLineHorizontal = False
        Me.CustomComboBox2.GridLineVertical = False
        Me.CustomComboBox2.HighlightBorderColor = System.Drawing.Color.Blue
        Me.CustomComboBox2.HighlightBorderOnMouseEvents = True
        Me.CustomComboBox2.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.CustomComboBox2.Location = New System.Drawing.Point(311, 25)
        Me.CustomComboBox2.ManagingFastMouseMoving = True
        Me.CustomComboBox2.ManagingFastMouseMovingInterval = 30
        Me.CustomComboBox2.Name = "CustomComboBox2"
        Me.CustomComboBox2.NormalBorderColor = System.Drawing.Color.Black
        Me.CustomComboBox2.SelectedItem = Nothing
        Me.CustomComboBox2.SelectedValue = Nothing
        Me.CustomComboBox2.Size = New System.Drawing.Size(120, 21)
        Me.CustomComboBox2.TabIndex = 1
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "MMMM"
        Me.DateTimePicker1.Enabled = False
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(855, 32)
        Me.DateTimePicker1.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.ShowUpDown = True
        Me.DateTimePicker1.Size = New System.Drawing.Size(115, 20)
        Me.DateTimePicker1.TabIndex = 105
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(799, 36)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(20, 13)
        Me.Label13.TabIndex = 104
        Me.Label13.Text = "Till"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(736, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(96, 13)
        Me.Label14.TabIndex = 102
        Me.Label14.Text = "Leave Period From"
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "MMMM"
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(855, 7)
        Me.DateTimePicker2.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.ShowUpDown = True
        Me.DateTimePicker2.Size = New System.Drawing.Size(114, 20)
        Me.DateTimePicker2.TabIndex = 103
        Me.DateTimePicker2.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'CustomGridView1
        '
        Me.CustomGridView1.BackgroundColor = System.Drawing.Color.SeaShell
        Me.CustomGridView1.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.CustomGridView1.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.CustomGridView1.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.CustomGridView1.CellForeColor = System.Drawing.Color.Black
        Me.CustomGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.CustomGridView1.GridDateFormat = Nothing
        Me.CustomGridView1.Location = New System.Drawing.Point(2, 114)
        Me.CustomGridView1.Name = "CustomGridView1"
        Me.CustomGridView1.RowHeadersVisible = False
        Me.CustomGridView1.Size = New System.Drawing.Size(980, 185)
        Me.CustomGridView1.TabIndex = 97
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(9, 42)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(49, 13)
        Me.Label15.TabIndex = 94
        Me.Label15.Text = "Remarks"
        '
        'CustomTextBox3
        '
        Me.CustomTextBox3.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_UPPERCASE
        Me.CustomTextBox3.CustomInputTypeString = Nothing
        Me.CustomTextBox3.DisabledBackColor = System.Drawing.Color.White
        Me.CustomTextBox3.DisabledForeColor = System.Drawing.Color.Black
        Me.CustomTextBox3.EnterFocusColor = System.Drawing.Color.Empty
        Me.CustomTextBox3.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_AMOUNT_SEPARATION
        Me.CustomTextBox3.IsValidated = False
        Me.CustomTextBox3.LeaveFocusColor = System.Drawing.Color.Empty
        Me.CustomTextBox3.Location = New System.Drawing.Point(88, 34)
        Me.CustomTextBox3.MandatoryColor = System.Drawing.Color.Empty
        Me.CustomTextBox3.MandatoryField = False
        Me.CustomTextBox3.MaxLength = 200
        Me.CustomTextBox3.Name = "CustomTextBox3"
        Me.CustomTextBox3.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMALS
        Me.CustomTextBox3.RegularExpression = Nothing
        Me.CustomTextBox3.RegularExpressionErrorMessage = Nothing
        Me.CustomTextBox3.ShowMessage = True
        Me.CustomTextBox3.Size = New System.Drawing.Size(558, 20)
        Me.CustomTextBox3.TabIndex = 95
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(433, 13)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(89, 13)
        Me.Label16.TabIndex = 92
        Me.Label16.Text = "Applicable Month"
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.CustomFormat = "MMM/yyyy"
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker3.Location = New System.Drawing.Point(533, 11)
        Me.DateTimePicker3.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.Size = New System.Drawing.Size(113, 20)
        Me.DateTimePicker3.TabIndex = 91
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(379, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(15, 14)
        Me.Label17.TabIndex = 89
        Me.Label17.Text = "*"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(9, 11)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(69, 13)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Leave Group"
        '
        'CustomTextBox4
        '
        Me.CustomTextBox4.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_UPPERCASE
        Me.CustomTextBox4.CustomInputTypeString = Nothing
        Me.CustomTextBox4.DisabledBackColor = System.Drawing.Color.White
        Me.CustomTextBox4.DisabledForeColor = System.Drawing.Color.Black
        Me.CustomTextBox4.EnterFocusColor = System.Drawing.Color.Empty
        Me.CustomTextBox4.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_AMOUNT_SEPARATION
        Me.CustomTextBox4.IsValidated = False
        Me.CustomTextBox4.LeaveFocusColor = System.Drawing.Color.Empty
        Me.CustomTextBox4.Location = New System.Drawing.Point(89, 8)
        Me.CustomTextBox4.MandatoryColor = System.Drawing.Color.Empty
        Me.CustomTextBox4.MandatoryField = False
        Me.CustomTextBox4.MaxLength = 50
        Me.CustomTextBox4.Name = "CustomTextBox4"
        Me.CustomTextBox4.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMALS
        Me.CustomTextBox4.RegularExpression = Nothing
        Me.CustomTextBox4.RegularExpressionErrorMessage = Nothing
        Me.CustomTextBox4.ShowMessage = True
        Me.CustomTextBox4.Size = New System.Drawing.Size(286, 20)
        Me.CustomTextBox4.TabIndex = 5
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape1})
        Me.ShapeContainer2.Size = New System.Drawing.Size(979, 293)
        Me.ShapeContainer2.TabIndex = 107
        Me.ShapeContainer2.TabStop = False
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BorderColor = System.Drawing.Color.Gray
        Me.RectangleShape1.Location = New System.Drawing.Point(712, 0)
        Me.RectangleShape1.Name = "Rectangle_LeavePeriod"
        Me.RectangleShape1.Size = New System.Drawing.Size(265, 57)
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(985, 299)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Comp Off"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.CustomComboBox3)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.DateTimePicker4)
        Me.Panel2.Controls.Add(Me.CustomGridView2)
        Me.Panel2.Location = New System.Drawing.Point(0, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(980, 295)
        Me.Panel2.TabIndex = 107
        '
        'CustomComboBox3
        '
        Me.CustomComboBox3.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.CustomComboBox3.ArrowColor = System.Drawing.Color.Black
        Me.CustomComboBox3.BindedControl = CType(resources.GetObject("CustomComboBox3.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.CustomComboBox3.BorderStyle = CustomComboBox.TipiBordi.FlatXP
        Me.CustomComboBox3.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.CustomComboBox3.ColumnNum = 1
        Me.CustomComboBox3.ColumnWidth = "121"
        Me.CustomComboBox3.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.CustomComboBox3.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.CustomComboBox3.DisabledBackColor = System.Drawing.Color.White
        Me.CustomComboBox3.DisabledBorderColor = System.Drawing.Color.Black
        Me.CustomComboBox3.DisabledForeColor = System.Drawing.Color.Black
        Me.CustomComboBox3.DisplayMember = "Text"
        Me.CustomComboBox3.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CustomComboBox3.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.CustomComboBox3.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.CustomComboBox3.DropDownForeColor = System.Drawing.Color.Black
        Me.CustomComboBox3.DropDownStyle = CustomComboBox.CustomDropDownStyle.DROPDOWNLIST
        Me.CustomComboBox3.DropDownWidth = 141
        Me.CustomComboBox3.GridLineColor = System.Drawing.Color.LightGray
        Me.CustomComboBox3.GridLineHorizontal = False
        Me.CustomComboBox3.GridLineVertical = False
        Me.CustomComboBox3.HighlightBorderColor = System.Drawing.Color.Blue
        Me.CustomComboBox3.HighlightBorderOnMouseEvents = True
        Me.CustomComboBox3.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.CustomComboBox3.Location = New System.Drawing.Point(834, 5)
        Me.CustomComboBox3.ManagingFastMouseMoving = True
        Me.CustomComboBox3.ManagingFastMouseMovingInterval = 30
        Me.CustomComboBox3.Name = "CustomComboBox3"
        Me.CustomComboBox3.NormalBorderColor = System.Drawing.Color.Black
        Me.CustomComboBox3.SelectedItem = Nothing
        Me.CustomComboBox3.SelectedValue = Nothing
        Me.CustomComboBox3.Size = New System.Drawing.Size(135, 21)
        Me.CustomComboBox3.TabIndex = 102
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(760, 10)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(66, 13)
        Me.Label19.TabIndex = 101
        Me.Label19.Text = "Show Earlier"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(541, 10)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(89, 13)
        Me.Label20.TabIndex = 100
        Me.Label20.Text = "Applicable Month"
        '
        'DateTimePicker4
        '
        Me.DateTimePicker4.CustomFormat = "MMM/yyyy"
        Me.DateTimePicker4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker4.Location = New System.Drawing.Point(643, 6)
        Me.DateTimePicker4.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.DateTimePicker4.Name = "DateTimePicker4"
        Me.DateTimePicker4.Size = New System.Drawing.Size(103, 20)
        Me.DateTimePicker4.TabIndex = 99
        '
        'CustomGridView2
        '
        Me.CustomGridView2.BackgroundColor = System.Drawing.Color.SeaShell
        Me.CustomGridView2.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.CustomGridView2.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.CustomGridView2.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.CustomGridView2.CellForeColor = System.Drawing.Color.Black
        Me.CustomGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.CustomGridView2.GridDateFormat = Nothing
        Me.CustomGridView2.Location = New System.Drawing.Point(3, 35)
        Me.CustomGridView2.Name = "CustomGridView2"
        Me.CustomGridView2.RowHeadersVisible = False
        Me.CustomGridView2.Size = New System.Drawing.Size(972, 255)
        Me.CustomGridView2.TabIndex = 98
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ModifyToolStripMenuItem, Me.AddToolStripMenuItem, Me.DeleteToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(124, 70)
        '
        'ModifyToolStripMenuItem
        '
        Me.ModifyToolStripMenuItem.Image = My.Resources.Resources.edit
        Me.ModifyToolStripMenuItem.Name = "ModifyToolStripMenuItem"
        Me.ModifyToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.ModifyToolStripMenuItem.Text = "Modify"
        '
        'AddToolStripMenuItem
        '
        Me.AddToolStripMenuItem.Image = My.Resources.Resources._New
        Me.AddToolStripMenuItem.Name = "AddToolStripMenuItem"
        Me.AddToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.AddToolStripMenuItem.Text = "Add New"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.DeleteToolStripMenuItem.Text = "Remove"
        '
        'frm_LeaveGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.Controls.Add(Me.tcMain)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_LeaveGroup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Leave Group Master"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcMain.ResumeLayout(False)
        Me.tpLeave.ResumeLayout(False)
        Me.tpLeave.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.dgv_LeaveList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TpRule.ResumeLayout(False)
        Me.pnl_RuleSetting.ResumeLayout(False)
        Me.pnl_RuleSetting.PerformLayout()
        Me.tpcomp.ResumeLayout(False)
        Me.tpcomp.PerformLayout()
        CType(Me.dgv_CompOff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.CustomGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.CustomGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
