Partial Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_EmployeeMaster))
        Me.tb_EmpDtl = New System.Windows.Forms.TabPage
        Me.Pnl_BasicInfo = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txt_DriveLicNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label100 = New System.Windows.Forms.Label
        Me.txt_PanNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label96 = New System.Windows.Forms.Label
        Me.txt_AadharNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.txt_BirthPlace = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.ddl_Blood_Grp = New CustomComboBox
        Me.ddl_Natinality = New CustomComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.ddl_PhysicalStatus = New CustomComboBox
        Me.ddl_Religion = New CustomComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.ddl_Social_Status = New CustomComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ddl_BankName = New CustomComboBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.ddl_PayType = New CustomComboBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.txt_BankBranch = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.txt_IfscCode = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_BankAC = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label48 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btn_Nomination = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.txt_SpouLName = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label26 = New System.Windows.Forms.Label
        Me.txt_SpouFName = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_FathFName = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.txt_FathLName = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label19 = New System.Windows.Forms.Label
        Me.ddl_MaritalStatus = New CustomComboBox
        Me.txt_MothLName = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label18 = New System.Windows.Forms.Label
        Me.txt_MothFName = New CustomTextBox.CustomTextBox(Me.components)
        Me.Pnl_AddressInfo = New System.Windows.Forms.Panel
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.txt_Phone = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_MobileNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.txt_ExtensionNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_EmergencyNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.txt_Email = New CustomTextBox.CustomTextBox(Me.components)
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txt_PerPincode = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_PerAdd2 = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label40 = New System.Windows.Forms.Label
        Me.txt_PerAdd1 = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label39 = New System.Windows.Forms.Label
        Me.ddl_City_Per = New CustomComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.ddl_Country_Per = New CustomComboBox
        Me.ddl_State_Per = New CustomComboBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.txt_ResPincode = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label33 = New System.Windows.Forms.Label
        Me.ddl_Country_Res = New CustomComboBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.ddl_City_Res = New CustomComboBox
        Me.ddl_State_Res = New CustomComboBox
        Me.txt_ResAdd2 = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_ResAdd1 = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_SameAddress = New System.Windows.Forms.CheckBox
        Me.dtp_Retired = New System.Windows.Forms.DateTimePicker
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.dtp_Marriage = New System.Windows.Forms.DateTimePicker
        Me.tb_QualificationNExperience = New System.Windows.Forms.TabPage
        Me.Grp_Experience = New System.Windows.Forms.GroupBox
        Me.btn_RemoveE = New System.Windows.Forms.Button
        Me.btn_ModifyE = New System.Windows.Forms.Button
        Me.btn_NewE = New System.Windows.Forms.Button
        Me.btn_SaveE = New System.Windows.Forms.Button
        Me.dgv_Experience = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Grp_Qualification = New System.Windows.Forms.GroupBox
        Me.btn_RemoveQ = New System.Windows.Forms.Button
        Me.btn_ModifyQ = New System.Windows.Forms.Button
        Me.btn_NewQ = New System.Windows.Forms.Button
        Me.btn_SaveQ = New System.Windows.Forms.Button
        Me.dgv_Qualification = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.ddl_EmploymentType = New CustomComboBox
        Me.ddl_ShiftRoster = New CustomComboBox
        Me.ddl_ShiftGroup = New CustomComboBox
        Me.ddl_HolidayGroup = New CustomComboBox
        Me.ddl_Grade = New CustomComboBox
        Me.ddl_Designation = New CustomComboBox
        Me.ddl_Department = New CustomComboBox
        Me.ddl_Branch = New CustomComboBox
        Me.txt_CardNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label54 = New System.Windows.Forms.Label
        Me.dtp_Left = New System.Windows.Forms.DateTimePicker
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.dtp_ResignDate = New System.Windows.Forms.DateTimePicker
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.dtp_DOC = New CustomDateTimePicker
        Me.Label12 = New System.Windows.Forms.Label
        Me.dtp_DOJ = New System.Windows.Forms.DateTimePicker
        Me.Label11 = New System.Windows.Forms.Label
        Me.dtp_DOB = New System.Windows.Forms.DateTimePicker
        Me.txt_EmpLName_2 = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_EmpFName = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_EmpId = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnl_Header = New System.Windows.Forms.Panel
        Me.lbl_Header = New System.Windows.Forms.Label
        Me.lbl_SelectedEmpLbl = New System.Windows.Forms.Label
        Me.lbl_SelectesEmp = New System.Windows.Forms.Label
        Me.btn_Exit = New System.Windows.Forms.Button
        Me.btn_Save = New System.Windows.Forms.Button
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Tb_Personal_Info = New System.Windows.Forms.TabPage
        Me.btn_ClearLogo = New System.Windows.Forms.Button
        Me.ddl_AutoShift = New CustomComboBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.chk_EmpActive = New System.Windows.Forms.CheckBox
        Me.ddl_OTApply = New CustomComboBox
        Me.FlowLayoutPanelMenu4 = New System.Windows.Forms.FlowLayoutPanel
        Me.pnl_GroupDtl = New System.Windows.Forms.Panel
        Me.txt_ProbationPeriod = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.chk_GroupDtl = New System.Windows.Forms.CheckBox
        Me.ddl_EmpGroup = New CustomComboBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.ddl_WeeklyOff_I = New CustomComboBox
        Me.ddl_WeeklyOff_II = New CustomComboBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.pnl_Date = New System.Windows.Forms.Panel
        Me.txt_ReasonResign = New CustomTextBox.CustomTextBox(Me.components)
        Me.ddl_Rfl = New CustomComboBox
        Me.Label88 = New System.Windows.Forms.Label
        Me.chk_DateDetails = New System.Windows.Forms.CheckBox
        Me.chk_AllTabs = New System.Windows.Forms.CheckBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.ddl_Company = New CustomComboBox
        Me.ddl_ShiftEmp = New CustomComboBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.LinkLbl_EMPImage = New System.Windows.Forms.LinkLabel
        Me.ddl_Gender = New CustomComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txt_MachineCode = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label7 = New System.Windows.Forms.Label
        Me.pic_EmpImage = New System.Windows.Forms.PictureBox
        Me.tc_EmpDetails = New System.Windows.Forms.TabControl
        Me.tb_AlwDed = New System.Windows.Forms.TabPage
        Me.Grp_Deduction = New System.Windows.Forms.GroupBox
        Me.btn_DedModify = New System.Windows.Forms.Button
        Me.btnDedSave = New System.Windows.Forms.Button
        Me.dgv_Deduction = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Grp_Earning = New System.Windows.Forms.GroupBox
        Me.lbl_TotalEarning = New System.Windows.Forms.Label
        Me.lbl_selectGrp = New System.Windows.Forms.Label
        Me.ddl_paygroup = New CustomComboBox
        Me.btn_AlwModify = New System.Windows.Forms.Button
        Me.btn_AlwSave = New System.Windows.Forms.Button
        Me.dgv_Earning = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tb_Leave = New System.Windows.Forms.TabPage
        Me.Grp_LeaveAssign = New System.Windows.Forms.GroupBox
        Me.btn_PreMonth = New System.Windows.Forms.Button
        Me.btn_NextMonth = New System.Windows.Forms.Button
        Me.dgv_LeaveCalender = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.ContextMenuStripLeave = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AssignShiftToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AssignOnDutyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteShiftToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteODToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.dtp_CalenderMonth = New System.Windows.Forms.DateTimePicker
        Me.Label61 = New System.Windows.Forms.Label
        Me.Grp_LeaveDetails = New System.Windows.Forms.GroupBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.btn_ModifyLeave = New System.Windows.Forms.Button
        Me.btn_SaveLeave = New System.Windows.Forms.Button
        Me.dgv_LeaveDetail = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.dtp_ForYear = New System.Windows.Forms.DateTimePicker
        Me.ddl_LeaveGroup = New CustomComboBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.tb_Shift = New System.Windows.Forms.TabPage
        Me.btn_Roster = New System.Windows.Forms.Button
        Me.Grp_ShiftDtl = New System.Windows.Forms.GroupBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.ddl_ShiftScheduler = New CustomComboBox
        Me.btn_ShiftMonthPre = New System.Windows.Forms.Button
        Me.btn_ShiftMonthNext = New System.Windows.Forms.Button
        Me.dtp_ShiftMonth = New System.Windows.Forms.DateTimePicker
        Me.Label76 = New System.Windows.Forms.Label
        Me.dgv_ShiftCalender = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.ContextMenuStripShift = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.tb_Communication = New System.Windows.Forms.TabPage
        Me.tb_Pf_Esic = New System.Windows.Forms.TabPage
        Me.Grp_PTConfig = New System.Windows.Forms.GroupBox
        Me.ddl_PtSetUpName = New CustomComboBox
        Me.Label98 = New System.Windows.Forms.Label
        Me.ddl_PTApplicable = New CustomComboBox
        Me.Label97 = New System.Windows.Forms.Label
        Me.Grp_OtConfig = New System.Windows.Forms.GroupBox
        Me.txt_otwages = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbloteWages = New System.Windows.Forms.Label
        Me.ddl_Calc_Mode = New CustomComboBox
        Me.lbl_Calc_Mode = New System.Windows.Forms.Label
        Me.lbl_ApplDate = New System.Windows.Forms.Label
        Me.dpl_ApplDate = New CustomDateTimePicker
        Me.Label81 = New System.Windows.Forms.Label
        Me.ddl_otname = New CustomComboBox
        Me.Grp_daysForOt = New System.Windows.Forms.GroupBox
        Me.lbl_days = New System.Windows.Forms.Label
        Me.txt_fixedays = New CustomTextBox.CustomTextBox(Me.components)
        Me.rbn_fxddays = New System.Windows.Forms.RadioButton
        Me.rbn_calender = New System.Windows.Forms.RadioButton
        Me.chk_calcOnEsic = New System.Windows.Forms.CheckBox
        Me.chk_OtinPslip = New System.Windows.Forms.CheckBox
        Me.txt_roundoff = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_roundoff = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.txt_maxot = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_maxot = New System.Windows.Forms.Label
        Me.txt_Payrate = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_Payrate = New System.Windows.Forms.Label
        Me.btn_modifyOt = New System.Windows.Forms.Button
        Me.btn_saveOt = New System.Windows.Forms.Button
        Me.Grp_Bonus = New System.Windows.Forms.GroupBox
        Me.lbl_bonussetup = New System.Windows.Forms.Label
        Me.ddl_bonusname = New CustomComboBox
        Me.chk_crsarrear = New System.Windows.Forms.CheckBox
        Me.chk_arrear = New System.Windows.Forms.CheckBox
        Me.ddl_bonusApplicable = New CustomComboBox
        Me.lbi_bonusStatus = New System.Windows.Forms.Label
        Me.dpl_BonusDate = New CustomDateTimePicker
        Me.lbl_appdatebon = New System.Windows.Forms.Label
        Me.lbl_percentage = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.txt_bonamnt = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_wages = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_bonamnt = New System.Windows.Forms.Label
        Me.txt_enterval = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_wages = New System.Windows.Forms.Label
        Me.lbl_entrval = New System.Windows.Forms.Label
        Me.ddl_boncalc = New CustomComboBox
        Me.lbl_boncalc = New System.Windows.Forms.Label
        Me.lbl_pfoffcname = New System.Windows.Forms.Label
        Me.txt_min = New CustomTextBox.CustomTextBox(Me.components)
        Me.btn_modifyBonus = New System.Windows.Forms.Button
        Me.btn_saveBonus = New System.Windows.Forms.Button
        Me.Grp_Esic = New System.Windows.Forms.GroupBox
        Me.Label102 = New System.Windows.Forms.Label
        Me.dtpEsicValidity = New CustomDateTimePicker
        Me.lbl_esi = New System.Windows.Forms.Label
        Me.txt_esicDispencary = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label71 = New System.Windows.Forms.Label
        Me.txt_esicno = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_esicno = New System.Windows.Forms.Label
        Me.ddl_esicApplicable = New CustomComboBox
        Me.lbl_esic = New System.Windows.Forms.Label
        Me.txt_esicErwages = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_esicEewages = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_esicEr = New System.Windows.Forms.Label
        Me.lbl_esicEe = New System.Windows.Forms.Label
        Me.dtpEsicApp = New CustomDateTimePicker
        Me.txt_emplrcontr = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_empcontr = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_emprcontr = New System.Windows.Forms.Label
        Me.lbl_empcontr = New System.Windows.Forms.Label
        Me.lbl_EsicDate = New System.Windows.Forms.Label
        Me.btn_modifyEsic = New System.Windows.Forms.Button
        Me.btn_saveEsic = New System.Windows.Forms.Button
        Me.Grp_pfconfig = New System.Windows.Forms.GroupBox
        Me.Label101 = New System.Windows.Forms.Label
        Me.dtpPFValidity = New CustomDateTimePicker
        Me.lbl_epfno = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.txt_UanNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_vpf = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_vpf = New System.Windows.Forms.Label
        Me.dtp_PensionAppl = New CustomDateTimePicker
        Me.btn_modifyPf = New System.Windows.Forms.Button
        Me.ddl_pensionApplicable = New CustomComboBox
        Me.btn_savePf = New System.Windows.Forms.Button
        Me.ddl_pfapplicable = New CustomComboBox
        Me.lbl_esic_status = New System.Windows.Forms.Label
        Me.lbl_pf_status = New System.Windows.Forms.Label
        Me.txt_pfno = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_pfno = New System.Windows.Forms.Label
        Me.dtp_PfDate = New CustomDateTimePicker
        Me.txt_pensac10 = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_pension = New System.Windows.Forms.Label
        Me.txt_emplrac1 = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_emplac1 = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_emplrcontr = New System.Windows.Forms.Label
        Me.lbl_emplcontr = New System.Windows.Forms.Label
        Me.txt_emplrwages = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_emplwages = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label78 = New System.Windows.Forms.Label
        Me.lbl_emplwages = New System.Windows.Forms.Label
        Me.tb_PfKycDocs = New System.Windows.Forms.TabPage
        Me.btn_RemoveDoc = New System.Windows.Forms.Button
        Me.btn_SaveEmpDoc = New System.Windows.Forms.Button
        Me.btn_LoadDoc = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.pic_LoadDoc = New System.Windows.Forms.PictureBox
        Me.dtp_DocExpire = New CustomDateTimePicker
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.ddl_DocType = New CustomComboBox
        Me.txt_DocNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_NameOnDoc = New CustomTextBox.CustomTextBox(Me.components)
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.chk_Handicap = New System.Windows.Forms.CheckBox
        Me.chk_IntlWrkr = New System.Windows.Forms.CheckBox
        Me.ddl_HandicapCategry = New CustomComboBox
        Me.Label95 = New System.Windows.Forms.Label
        Me.ddl_EduQual_KYC = New CustomComboBox
        Me.Label91 = New System.Windows.Forms.Label
        Me.txt_IfscCode_KYC = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.MyReport_New1 = New MyReport_New
        Me.tb_EmpDtl.SuspendLayout()
        Me.Pnl_BasicInfo.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Pnl_AddressInfo.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.tb_QualificationNExperience.SuspendLayout()
        Me.Grp_Experience.SuspendLayout()
        CType(Me.dgv_Experience, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Grp_Qualification.SuspendLayout()
        CType(Me.dgv_Qualification, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Header.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tb_Personal_Info.SuspendLayout()
        Me.FlowLayoutPanelMenu4.SuspendLayout()
        Me.pnl_GroupDtl.SuspendLayout()
        Me.pnl_Date.SuspendLayout()
        CType(Me.pic_EmpImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tc_EmpDetails.SuspendLayout()
        Me.tb_AlwDed.SuspendLayout()
        Me.Grp_Deduction.SuspendLayout()
        CType(Me.dgv_Deduction, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Grp_Earning.SuspendLayout()
        CType(Me.dgv_Earning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tb_Leave.SuspendLayout()
        Me.Grp_LeaveAssign.SuspendLayout()
        CType(Me.dgv_LeaveCalender, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripLeave.SuspendLayout()
        Me.Grp_LeaveDetails.SuspendLayout()
        CType(Me.dgv_LeaveDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tb_Shift.SuspendLayout()
        Me.Grp_ShiftDtl.SuspendLayout()
        CType(Me.dgv_ShiftCalender, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripShift.SuspendLayout()
        Me.tb_Communication.SuspendLayout()
        Me.tb_Pf_Esic.SuspendLayout()
        Me.Grp_PTConfig.SuspendLayout()
        Me.Grp_OtConfig.SuspendLayout()
        Me.Grp_daysForOt.SuspendLayout()
        Me.Grp_Bonus.SuspendLayout()
        Me.Grp_Esic.SuspendLayout()
        Me.Grp_pfconfig.SuspendLayout()
        Me.tb_PfKycDocs.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pic_LoadDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.MyReport_New1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tb_EmpDtl
        '
        Me.tb_EmpDtl.BackColor = System.Drawing.Color.Transparent
        Me.tb_EmpDtl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tb_EmpDtl.Controls.Add(Me.Pnl_BasicInfo)
        Me.tb_EmpDtl.Location = New System.Drawing.Point(4, 22)
        Me.tb_EmpDtl.Name = "tb_EmpDtl"
        Me.tb_EmpDtl.Padding = New System.Windows.Forms.Padding(3)
        Me.tb_EmpDtl.Size = New System.Drawing.Size(948, 476)
        Me.tb_EmpDtl.TabIndex = 0
        Me.tb_EmpDtl.Text = "Family/Misc Details"
        Me.tb_EmpDtl.ToolTipText = "Employee Other Information"
        Me.tb_EmpDtl.UseVisualStyleBackColor = True
        '
        'Pnl_BasicInfo
        '
        Me.Pnl_BasicInfo.Controls.Add(Me.GroupBox3)
        Me.Pnl_BasicInfo.Controls.Add(Me.GroupBox2)
        Me.Pnl_BasicInfo.Controls.Add(Me.GroupBox1)
        Me.Pnl_BasicInfo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pnl_BasicInfo.Location = New System.Drawing.Point(-1, 0)
        Me.Pnl_BasicInfo.Name = "Pnl_BasicInfo"
        Me.Pnl_BasicInfo.Size = New System.Drawing.Size(945, 469)
        Me.Pnl_BasicInfo.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txt_DriveLicNo)
        Me.GroupBox3.Controls.Add(Me.Label100)
        Me.GroupBox3.Controls.Add(Me.txt_PanNo)
        Me.GroupBox3.Controls.Add(Me.Label96)
        Me.GroupBox3.Controls.Add(Me.txt_AadharNo)
        Me.GroupBox3.Controls.Add(Me.Label99)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.txt_BirthPlace)
        Me.GroupBox3.Controls.Add(Me.Label51)
        Me.GroupBox3.Controls.Add(Me.Label42)
        Me.GroupBox3.Controls.Add(Me.ddl_Blood_Grp)
        Me.GroupBox3.Controls.Add(Me.ddl_Natinality)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.ddl_PhysicalStatus)
        Me.GroupBox3.Controls.Add(Me.ddl_Religion)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.Label41)
        Me.GroupBox3.Controls.Add(Me.ddl_Social_Status)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox3.Location = New System.Drawing.Point(7, 319)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(934, 148)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Other Details"
        '
        'txt_DriveLicNo
        '
        Me.txt_DriveLicNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NO_AUTOFORMAT
        Me.txt_DriveLicNo.CustomInputTypeString = Nothing
        Me.txt_DriveLicNo.DisabledBackColor = System.Drawing.Color.White
        Me.txt_DriveLicNo.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_DriveLicNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_DriveLicNo.ForeColor = System.Drawing.Color.Black
        Me.txt_DriveLicNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM
        Me.txt_DriveLicNo.IsValidated = False
        Me.txt_DriveLicNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_DriveLicNo.Location = New System.Drawing.Point(199, 120)
        Me.txt_DriveLicNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_DriveLicNo.MandatoryField = False
        Me.txt_DriveLicNo.MaxLength = 50
        Me.txt_DriveLicNo.Name = "txt_DriveLicNo"
        Me.txt_DriveLicNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.DEFAULT_PRECISION
        Me.txt_DriveLicNo.RegularExpression = Nothing
        Me.txt_DriveLicNo.RegularExpressionErrorMessage = Nothing
        Me.txt_DriveLicNo.ShowMessage = True
        Me.txt_DriveLicNo.Size = New System.Drawing.Size(197, 22)
        Me.txt_DriveLicNo.TabIndex = 8
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.ForeColor = System.Drawing.Color.Black
        Me.Label100.Location = New System.Drawing.Point(80, 123)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(80, 14)
        Me.Label100.TabIndex = 94
        Me.Label100.Text = "Driving Lic No"
        '
        'txt_PanNo
        '
        Me.txt_PanNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NO_AUTOFORMAT
        Me.txt_PanNo.CustomInputTypeString = Nothing
        Me.txt_PanNo.DisabledBackColor = System.Drawing.Color.White
        Me.txt_PanNo.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_PanNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_PanNo.ForeColor = System.Drawing.Color.Black
        Me.txt_PanNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM
        Me.txt_PanNo.IsValidated = False
        Me.txt_PanNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_PanNo.Location = New System.Drawing.Point(520, 98)
        Me.txt_PanNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_PanNo.MandatoryField = False
        Me.txt_PanNo.MaxLength = 20
        Me.txt_PanNo.Name = "txt_PanNo"
        Me.txt_PanNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.DEFAULT_PRECISION
        Me.txt_PanNo.RegularExpression = Nothing
        Me.txt_PanNo.RegularExpressionErrorMessage = Nothing
        Me.txt_PanNo.ShowMessage = True
        Me.txt_PanNo.Size = New System.Drawing.Size(197, 22)
        Me.txt_PanNo.TabIndex = 7
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.ForeColor = System.Drawing.Color.Black
        Me.Label96.Location = New System.Drawing.Point(430, 101)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(49, 14)
        Me.Label96.TabIndex = 92
        Me.Label96.Text = "PAN No"
        '
        'txt_AadharNo
        '
        Me.txt_AadharNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NO_AUTOFORMAT
        Me.txt_AadharNo.CustomInputTypeString = Nothing
        Me.txt_AadharNo.DisabledBackColor = System.Drawing.Color.White
        Me.txt_AadharNo.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_AadharNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_AadharNo.ForeColor = System.Drawing.Color.Black
        Me.txt_AadharNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM
        Me.txt_AadharNo.IsValidated = False
        Me.txt_AadharNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_AadharNo.Location = New System.Drawing.Point(199, 96)
        Me.txt_AadharNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_AadharNo.MandatoryField = False
        Me.txt_AadharNo.MaxLength = 50
        Me.txt_AadharNo.Name = "txt_AadharNo"
        Me.txt_AadharNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.DEFAULT_PRECISION
        Me.txt_AadharNo.RegularExpression = Nothing
        Me.txt_AadharNo.RegularExpressionErrorMessage = Nothing
        Me.txt_AadharNo.ShowMessage = True
        Me.txt_AadharNo.Size = New System.Drawing.Size(197, 22)
        Me.txt_AadharNo.TabIndex = 6
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.ForeColor = System.Drawing.Color.Black
        Me.Label99.Location = New System.Drawing.Point(80, 101)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(64, 14)
        Me.Label99.TabIndex = 91
        Me.Label99.Text = "Aadhar No"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(80, 25)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(74, 14)
        Me.Label28.TabIndex = 82
        Me.Label28.Text = "Blood Group"
        '
        'txt_BirthPlace
        '
        Me.txt_BirthPlace.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NO_AUTOFORMAT
        Me.txt_BirthPlace.CustomInputTypeString = Nothing
        Me.txt_BirthPlace.DisabledBackColor = System.Drawing.Color.White
        Me.txt_BirthPlace.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_BirthPlace.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_BirthPlace.ForeColor = System.Drawing.Color.Black
        Me.txt_BirthPlace.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM
        Me.txt_BirthPlace.IsValidated = False
        Me.txt_BirthPlace.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_BirthPlace.Location = New System.Drawing.Point(199, 72)
        Me.txt_BirthPlace.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_BirthPlace.MandatoryField = False
        Me.txt_BirthPlace.MaxLength = 50
        Me.txt_BirthPlace.Name = "txt_BirthPlace"
        Me.txt_BirthPlace.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.DEFAULT_PRECISION
        Me.txt_BirthPlace.RegularExpression = Nothing
        Me.txt_BirthPlace.RegularExpressionErrorMessage = Nothing
        Me.txt_BirthPlace.ShowMessage = True
        Me.txt_BirthPlace.Size = New System.Drawing.Size(197, 22)
        Me.txt_BirthPlace.TabIndex = 4
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(430, 77)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(87, 14)
        Me.Label51.TabIndex = 87
        Me.Label51.Text = "Physical Status"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(80, 77)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(64, 14)
        Me.Label42.TabIndex = 86
        Me.Label42.Text = "Birth Place"
        '
        'ddl_Blood_Grp
        '
        Me.ddl_Blood_Grp.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Blood_Grp.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Blood_Grp.BindedControl = CType(resources.GetObject("ddl_Blood_Grp.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Blood_Grp.BorderStyle = CustomComboBox.TipiBordi.STANDARD_SZ_BOLD
        Me.ddl_Blood_Grp.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Blood_Grp.ColumnNum = 1
        Me.ddl_Blood_Grp.ColumnWidth = "121"
        Me.ddl_Blood_Grp.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Blood_Grp.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Blood_Grp.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Blood_Grp.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Blood_Grp.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Blood_Grp.DisplayMember = "Text"
        Me.ddl_Blood_Grp.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Blood_Grp.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Blood_Grp.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Blood_Grp.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Blood_Grp.DropDownStyle = CustomComboBox.CustomDropDownStyle.SYSTEM
        Me.ddl_Blood_Grp.DropDownWidth = 141
        Me.ddl_Blood_Grp.ForeColor = System.Drawing.Color.Black
        Me.ddl_Blood_Grp.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Blood_Grp.GridLineHorizontal = False
        Me.ddl_Blood_Grp.GridLineVertical = False
        Me.ddl_Blood_Grp.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Blood_Grp.HighlightBorderOnMouseEvents = True
        Me.ddl_Blood_Grp.LoadingType = CustomComboBox.CaricamentoCombo.None
        Me.ddl_Blood_Grp.Location = New System.Drawing.Point(199, 20)
        Me.ddl_Blood_Grp.ManagingFastMouseMoving = True
        Me.ddl_Blood_Grp.ManagingFastMouseMovingInterval = 30
        Me.ddl_Blood_Grp.MaxLength = 100
        Me.ddl_Blood_Grp.Name = "ddl_Blood_Grp"
        Me.ddl_Blood_Grp.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Blood_Grp.SelectedItem = Nothing
        Me.ddl_Blood_Grp.SelectedValue = Nothing
        Me.ddl_Blood_Grp.Size = New System.Drawing.Size(197, 23)
        Me.ddl_Blood_Grp.TabIndex = 0
        '
        'ddl_Natinality
        '
        Me.ddl_Natinality.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Natinality.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Natinality.BindedControl = CType(resources.GetObject("ddl_Natinality.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Natinality.BorderStyle = CustomComboBox.TipiBordi.STANDARD_SZ_BOLD
        Me.ddl_Natinality.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Natinality.ColumnNum = 1
        Me.ddl_Natinality.ColumnWidth = "121"
        Me.ddl_Natinality.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Natinality.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Natinality.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Natinality.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Natinality.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Natinality.DisplayMember = "Text"
        Me.ddl_Natinality.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Natinality.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Natinality.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Natinality.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Natinality.DropDownStyle = CustomComboBox.CustomDropDownStyle.SYSTEM
        Me.ddl_Natinality.DropDownWidth = 141
        Me.ddl_Natinality.ForeColor = System.Drawing.Color.Black
        Me.ddl_Natinality.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Natinality.GridLineHorizontal = False
        Me.ddl_Natinality.GridLineVertical = False
        Me.ddl_Natinality.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Natinality.HighlightBorderOnMouseEvents = True
        Me.ddl_Natinality.LoadingType = CustomComboBox.CaricamentoCombo.None
        Me.ddl_Natinality.Location = New System.Drawing.Point(520, 46)
        Me.ddl_Natinality.ManagingFastMouseMoving = True
        Me.ddl_Natinality.ManagingFastMouseMovingInterval = 30
        Me.ddl_Natinality.MaxLength = 100
        Me.ddl_Natinality.Name = "ddl_Natinality"
        Me.ddl_Natinality.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Natinality.SelectedItem = Nothing
        Me.ddl_Natinality.SelectedValue = Nothing
        Me.ddl_Natinality.Size = New System.Drawing.Size(197, 23)
        Me.ddl_Natinality.TabIndex = 3
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(430, 24)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(48, 14)
        Me.Label30.TabIndex = 84
        Me.Label30.Text = "Religion"
        '
        'ddl_PhysicalStatus
        '
        Me.ddl_PhysicalStatus.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_PhysicalStatus.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_PhysicalStatus.BindedControl = CType(resources.GetObject("ddl_PhysicalStatus.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_PhysicalStatus.BorderStyle = CustomComboBox.TipiBordi.STANDARD_SZ_BOLD
        Me.ddl_PhysicalStatus.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_PhysicalStatus.ColumnNum = 1
        Me.ddl_PhysicalStatus.ColumnWidth = "121"
        Me.ddl_PhysicalStatus.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_PhysicalStatus.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_PhysicalStatus.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_PhysicalStatus.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_PhysicalStatus.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_PhysicalStatus.DisplayMember = "Text"
        Me.ddl_PhysicalStatus.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_PhysicalStatus.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_PhysicalStatus.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_PhysicalStatus.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_PhysicalStatus.DropDownStyle = CustomComboBox.CustomDropDownStyle.DROPDOWNLIST
        Me.ddl_PhysicalStatus.DropDownWidth = 141
        Me.ddl_PhysicalStatus.ForeColor = System.Drawing.Color.Black
        Me.ddl_PhysicalStatus.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_PhysicalStatus.GridLineHorizontal = False
        Me.ddl_PhysicalStatus.GridLineVertical = False
        Me.ddl_PhysicalStatus.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_PhysicalStatus.HighlightBorderOnMouseEvents = True
        Me.ddl_PhysicalStatus.LoadingType = CustomComboBox.CaricamentoCombo.None
        Me.ddl_PhysicalStatus.Location = New System.Drawing.Point(520, 72)
        Me.ddl_PhysicalStatus.ManagingFastMouseMoving = True
        Me.ddl_PhysicalStatus.ManagingFastMouseMovingInterval = 30
        Me.ddl_PhysicalStatus.Name = "ddl_PhysicalStatus"
        Me.ddl_PhysicalStatus.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_PhysicalStatus.SelectedItem = Nothing
        Me.ddl_PhysicalStatus.SelectedValue = Nothing
        Me.ddl_PhysicalStatus.Size = New System.Drawing.Size(197, 23)
        Me.ddl_PhysicalStatus.TabIndex = 5
        '
        'ddl_Religion
        '
        Me.ddl_Religion.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Religion.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Religion.BindedControl = CType(resources.GetObject("ddl_Religion.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Religion.BorderStyle = CustomComboBox.TipiBordi.STANDARD_SZ_BOLD
        Me.ddl_Religion.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Religion.ColumnNum = 1
        Me.ddl_Religion.ColumnWidth = "121"
        Me.ddl_Religion.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Religion.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Religion.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Religion.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Religion.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Religion.DisplayMember = "Text"
        Me.ddl_Religion.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Religion.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Religion.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Religion.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Religion.DropDownStyle = CustomComboBox.CustomDropDownStyle.SYSTEM
        Me.ddl_Religion.DropDownWidth = 141
        Me.ddl_Religion.ForeColor = System.Drawing.Color.Black
        Me.ddl_Religion.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Religion.GridLineHorizontal = False
        Me.ddl_Religion.GridLineVertical = False
        Me.ddl_Religion.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Religion.HighlightBorderOnMouseEvents = True
        Me.ddl_Religion.LoadingType = CustomComboBox.CaricamentoCombo.None
        Me.ddl_Religion.Location = New System.Drawing.Point(520, 20)
        Me.ddl_Religion.ManagingFastMouseMoving = True
        Me.ddl_Religion.ManagingFastMouseMovingInterval = 30
        Me.ddl_Religion.MaxLength = 100
        Me.ddl_Religion.Name = "ddl_Religion"
        Me.ddl_Religion.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Religion.SelectedItem = Nothing
        Me.ddl_Religion.SelectedValue = Nothing
        Me.ddl_Religion.Size = New System.Drawing.Size(197, 23)
        Me.ddl_Religion.TabIndex = 1
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(430, 52)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(63, 14)
        Me.Label29.TabIndex = 83
        Me.Label29.Text = "Nationality"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(80, 51)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(76, 14)
        Me.Label41.TabIndex = 85
        Me.Label41.Text = "Social Status"
        '
        'ddl_Social_Status
        '
        Me.ddl_Social_Status.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Social_Status.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Social_Status.BindedControl = CType(resources.GetObject("ddl_Social_Status.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Social_Status.BorderStyle = CustomComboBox.TipiBordi.STANDARD_SZ_BOLD
        Me.ddl_Social_Status.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Social_Status.ColumnNum = 1
        Me.ddl_Social_Status.ColumnWidth = "121"
        Me.ddl_Social_Status.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Social_Status.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Social_Status.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Social_Status.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Social_Status.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Social_Status.DisplayMember = "Text"
        Me.ddl_Social_Status.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Social_Status.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Social_Status.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Social_Status.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Social_Status.DropDownStyle = CustomComboBox.CustomDropDownStyle.SYSTEM
        Me.ddl_Social_Status.DropDownWidth = 141
        Me.ddl_Social_Status.ForeColor = System.Drawing.Color.Black
        Me.ddl_Social_Status.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Social_Status.GridLineHorizontal = False
        Me.ddl_Social_Status.GridLineVertical = False
        Me.ddl_Social_Status.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Social_Status.HighlightBorderOnMouseEvents = True
        Me.ddl_Social_Status.LoadingType = CustomComboBox.CaricamentoCombo.None
        Me.ddl_Social_Status.Location = New System.Drawing.Point(199, 46)
        Me.ddl_Social_Status.ManagingFastMouseMoving = True
        Me.ddl_Social_Status.ManagingFastMouseMovingInterval = 30
        Me.ddl_Social_Status.MaxLength = 100
        Me.ddl_Social_Status.Name = "ddl_Social_Status"
        Me.ddl_Social_Status.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Social_Status.SelectedItem = Nothing
        Me.ddl_Social_Status.SelectedValue = Nothing
        Me.ddl_Social_Status.Size = New System.Drawing.Size(197, 23)
        Me.ddl_Social_Status.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ddl_BankName)
        Me.GroupBox2.Controls.Add(Me.Label50)
        Me.GroupBox2.Controls.Add(Me.ddl_PayType)
        Me.GroupBox2.Controls.Add(Me.Label74)
        Me.GroupBox2.Controls.Add(Me.txt_BankBranch)
        Me.GroupBox2.Controls.Add(Me.Label47)
        Me.GroupBox2.Controls.Add(Me.Label49)
        Me.GroupBox2.Controls.Add(Me.txt_IfscCode)
        Me.GroupBox2.Controls.Add(Me.txt_BankAC)
        Me.GroupBox2.Controls.Add(Me.Label48)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox2.Location = New System.Drawing.Point(7, 181)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(934, 107)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Bank Details"
        '
        'ddl_BankName
        '
        Me.ddl_BankName.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_BankName.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_BankName.BindedControl = CType(resources.GetObject("ddl_BankName.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_BankName.BorderStyle = CustomComboBox.TipiBordi.STANDARD_SZ_BOLD
        Me.ddl_BankName.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_BankName.ColumnNum = 1
        Me.ddl_BankName.ColumnWidth = "121"
        Me.ddl_BankName.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_BankName.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_BankName.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_BankName.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_BankName.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_BankName.DisplayMember = "Text"
        Me.ddl_BankName.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_BankName.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_BankName.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_BankName.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_BankName.DropDownStyle = CustomComboBox.CustomDropDownStyle.SYSTEM
        Me.ddl_BankName.DropDownWidth = 141
        Me.ddl_BankName.ForeColor = System.Drawing.Color.Black
        Me.ddl_BankName.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_BankName.GridLineHorizontal = False
        Me.ddl_BankName.GridLineVertical = False
        Me.ddl_BankName.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_BankName.HighlightBorderOnMouseEvents = True
        Me.ddl_BankName.LoadingType = CustomComboBox.CaricamentoCombo.None
        Me.ddl_BankName.Location = New System.Drawing.Point(531, 21)
        Me.ddl_BankName.ManagingFastMouseMoving = True
        Me.ddl_BankName.ManagingFastMouseMovingInterval = 30
        Me.ddl_BankName.Name = "ddl_BankName"
        Me.ddl_BankName.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_BankName.SelectedItem = Nothing
        Me.ddl_BankName.SelectedValue = Nothing
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
    End Sub
End Class
