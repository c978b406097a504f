Partial Class frm_ReportCallerPf
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ReportCallerPf))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.Lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Generate = New System.Windows.Forms.Button()
        Me.ddl_Branch = New CustomComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TC_Filteration = New System.Windows.Forms.TabControl()
        Me.tp_Main = New System.Windows.Forms.TabPage()
        Me.dtp_Till = New CustomDateTimePicker()
        Me.dtp_From = New CustomDateTimePicker()
        Me.LblFeb = New System.Windows.Forms.Label()
        Me.LblMarch = New System.Windows.Forms.Label()
        Me.tc_rptType = New System.Windows.Forms.TabControl()
        Me.tp_monthly = New System.Windows.Forms.TabPage()
        Me.pnl_PfChallan = New System.Windows.Forms.Panel()
        Me.ddl_bankdrawn = New CustomComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ddl_PaymentType = New CustomComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtp_ChequeDt = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtp_PaymentDt = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_ChequeNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txt_DepositorName = New CustomTextBox.CustomTextBox(Me.components)
        Me.ddl_Bank = New CustomComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.rbtnPfChallan = New System.Windows.Forms.RadioButton()
        Me.rbtnform12A = New System.Windows.Forms.RadioButton()
        Me.rbtnForm10 = New System.Windows.Forms.RadioButton()
        Me.rbtn_pf_form5 = New System.Windows.Forms.RadioButton()
        Me.rbtnEdliDeptwise = New System.Windows.Forms.RadioButton()
        Me.rbtnEdlibranchwise = New System.Windows.Forms.RadioButton()
        Me.rbtnR1 = New System.Windows.Forms.RadioButton()
        Me.rbtnPFReport = New System.Windows.Forms.RadioButton()
        Me.rbtnDeprtWisePf = New System.Windows.Forms.RadioButton()
        Me.rbtnBranchWisePF = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.tp_annually = New System.Windows.Forms.TabPage()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.rbtndeptwisechallan = New System.Windows.Forms.RadioButton()
        Me.rbtnBranchWisechallan = New System.Windows.Forms.RadioButton()
        Me.rbtnform3A = New System.Windows.Forms.RadioButton()
        Me.rbtnDeptWise = New System.Windows.Forms.RadioButton()
        Me.rbtnBranchWise = New System.Windows.Forms.RadioButton()
        Me.rbtnform6A = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.tp_forms = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.rbtnfrm9 = New System.Windows.Forms.RadioButton()
        Me.rbtnElgilReg = New System.Windows.Forms.RadioButton()
        Me.rbtnform11 = New System.Windows.Forms.RadioButton()
        Me.rbtnform2 = New System.Windows.Forms.RadioButton()
        Me.rbtnForm19 = New System.Windows.Forms.RadioButton()
        Me.rbtnform10c = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.RectangleShape3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.tp_EReturn = New System.Windows.Forms.TabPage()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.rbtn_Form5Upload = New System.Windows.Forms.RadioButton()
        Me.rbtn_Annex2Upload = New System.Windows.Forms.RadioButton()
        Me.rbtn_Form10LeftUpload = New System.Windows.Forms.RadioButton()
        Me.rbtn_Form10Upload = New System.Windows.Forms.RadioButton()
        Me.rbtn_EmpKycUpload = New System.Windows.Forms.RadioButton()
        Me.btn_Browse = New System.Windows.Forms.Button()
        Me.txt_BrowsePath = New CustomTextBox.CustomTextBox(Me.components)
        Me.rbtn_EmpDataUpload = New System.Windows.Forms.RadioButton()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.RectangleShape4 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ddl_GroupBy = New System.Windows.Forms.ComboBox()
        Me.Lbl_GroupBy = New System.Windows.Forms.Label()
        Me.ddl_FilterBy = New System.Windows.Forms.ComboBox()
        Me.Lbl_FilterBy = New System.Windows.Forms.Label()
        Me.Lbl_DateTill = New System.Windows.Forms.Label()
        Me.Lbl_FromDate = New System.Windows.Forms.Label()
        Me.tp_Company = New System.Windows.Forms.TabPage()
        Me.Lbl_SearchComp = New System.Windows.Forms.Label()
        Me.btn_ClearComp = New System.Windows.Forms.Button()
        Me.txt_SearchComp = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllComp = New System.Windows.Forms.CheckBox()
        Me.dgv_Company = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Pnl_Company = New System.Windows.Forms.Panel()
        Me.Chk_PrintOptionComp = New System.Windows.Forms.CheckBox()
        Me.ddl_CompAlign = New System.Windows.Forms.ComboBox()
        Me.chk_CompNew_Page = New System.Windows.Forms.CheckBox()
        Me.Lbl_CompAlign = New System.Windows.Forms.Label()
        Me.chk_CompAddress = New System.Windows.Forms.CheckBox()
        Me.tp_Department = New System.Windows.Forms.TabPage()
        Me.Lbl_SearchDept = New System.Windows.Forms.Label()
        Me.btn_ClarDept = New System.Windows.Forms.Button()
        Me.txt_SearchDept = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllDept = New System.Windows.Forms.CheckBox()
        Me.dgv_Department = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Designation = New System.Windows.Forms.TabPage()
        Me.Lbl_SearchDesig = New System.Windows.Forms.Label()
        Me.btn_ClearDesig = New System.Windows.Forms.Button()
        Me.txt_SearchDesig = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllDesig = New System.Windows.Forms.CheckBox()
        Me.dgv_Designation = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Grade = New System.Windows.Forms.TabPage()
        Me.Lbl_SearchGrade = New System.Windows.Forms.Label()
        Me.btn_ClearGrade = New System.Windows.Forms.Button()
        Me.txt_SearchGrade = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllGrade = New System.Windows.Forms.CheckBox()
        Me.dgv_Grade = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Shift = New System.Windows.Forms.TabPage()
        Me.btn_ClearShift = New System.Windows.Forms.Button()
        Me.txt_SearchShift = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllShift = New System.Windows.Forms.CheckBox()
        Me.dgv_Shift = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_ClearShiftGroup = New System.Windows.Forms.Button()
        Me.txt_SearchShiftGroup = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllShiftGroup = New System.Windows.Forms.CheckBox()
        Me.dgv_ShiftGroup = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_EmpGrp = New System.Windows.Forms.TabPage()
        Me.lbl_SearchEmpGrp = New System.Windows.Forms.Label()
        Me.btn_ClearEmpGrp = New System.Windows.Forms.Button()
        Me.txt_SearchEmpGrp = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllEmpGrp = New System.Windows.Forms.CheckBox()
        Me.dgv_EmpGrp = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_PayGrp = New System.Windows.Forms.TabPage()
        Me.lbl_SearchPayGrp = New System.Windows.Forms.Label()
        Me.btn_ClearPayGrp = New System.Windows.Forms.Button()
        Me.txt_SearchPayGrp = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllPayGrp = New System.Windows.Forms.CheckBox()
        Me.dgv_PayGrp = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Employee = New System.Windows.Forms.TabPage()
        Me.chk_AllEmp = New System.Windows.Forms.CheckBox()
        Me.lblNoOfEmp = New System.Windows.Forms.Label()
        Me.lbl_Search = New System.Windows.Forms.Label()
        Me.btn_Clear = New System.Windows.Forms.Button()
        Me.txt_Search = New CustomTextBox.CustomTextBox(Me.components)
        Me.dgv_EmpList = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.chk_AllTabs = New System.Windows.Forms.CheckBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.pnl_Header.SuspendLayout()
        Me.TC_Filteration.SuspendLayout()
        Me.tp_Main.SuspendLayout()
        Me.tc_rptType.SuspendLayout()
        Me.tp_monthly.SuspendLayout()
        Me.pnl_PfChallan.SuspendLayout()
        Me.tp_annually.SuspendLayout()
        Me.tp_forms.SuspendLayout()
        Me.tp_EReturn.SuspendLayout()
        Me.tp_Company.SuspendLayout()
        CType(Me.dgv_Company, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pnl_Company.SuspendLayout()
        Me.tp_Department.SuspendLayout()
        CType(Me.dgv_Department, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Designation.SuspendLayout()
        CType(Me.dgv_Designation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Grade.SuspendLayout()
        CType(Me.dgv_Grade, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Shift.SuspendLayout()
        CType(Me.dgv_Shift, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_ShiftGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_EmpGrp.SuspendLayout()
        CType(Me.dgv_EmpGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_PayGrp.SuspendLayout()
        CType(Me.dgv_PayGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Employee.SuspendLayout()
        CType(Me.dgv_EmpList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'pnl_Header
        Me.pnl_Header.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.pnl_Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.Lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Generate)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(900, 36)
        Me.pnl_Header.TabIndex = 3
        'Lbl_Header
        Me.Lbl_Header.AutoSize = True
        Me.Lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Header.ForeColor = System.Drawing.Color.White
        Me.Lbl_Header.Location = New System.Drawing.Point(5, 7)
        Me.Lbl_Header.Name = "Lbl_Header"
        Me.Lbl_Header.Size = New System.Drawing.Size(94, 19)
        Me.Lbl_Header.TabIndex = 12
        Me.Lbl_Header.Text = "EPF Reports"
        'btn_Exit
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(807, 2)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(90, 30)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        'btn_Generate
        Me.btn_Generate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Generate.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.btn_Generate.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Generate.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Generate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Generate.ForeColor = System.Drawing.Color.White
        Me.btn_Generate.Image = My.Resources.Resources.Save_icon
        Me.btn_Generate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Generate.Location = New System.Drawing.Point(715, 2)
        Me.btn_Generate.Name = "btn_Generate"
        Me.btn_Generate.Size = New System.Drawing.Size(90, 30)
        Me.btn_Generate.TabIndex = 0
        Me.btn_Generate.Text = "&Generate"
        Me.btn_Generate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Generate.UseVisualStyleBackColor = False
        'ddl_Branch
        Me.ddl_Branch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_Branch.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Branch.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Branch.BindedControl = CType(resources.GetObject("ddl_Branch.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Branch.BorderStyle = CustomComboBox.TipiBordi.FlatPopup
        Me.ddl_Branch.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Branch.ColumnNum = 2
        Me.ddl_Branch.ColumnWidth = "121;0"
        Me.ddl_Branch.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Branch.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Branch.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Branch.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_Branch.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Branch.DisplayMember = "Text"
        Me.ddl_Branch.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Branch.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Branch.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Branch.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Branch.DropDownWidth = 141
        Me.ddl_Branch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_Branch.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Branch.GridLineHorizontal = False
        Me.ddl_Branch.GridLineVertical = False
        Me.ddl_Branch.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Branch.HighlightBorderOnMouseEvents = True
        Me.ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Branch.Location = New System.Drawing.Point(197, 41)
        Me.ddl_Branch.ManagingFastMouseMoving = True
        Me.ddl_Branch.ManagingFastMouseMovingInterval = 30
        Me.ddl_Branch.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_Branch.Name = "ddl_Branch"
        Me.ddl_Branch.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Branch.SelectedItem = Nothing
        Me.ddl_Branch.SelectedValue = Nothing
        Me.ddl_Branch.Size = New System.Drawing.Size(314, 23)
        Me.ddl_Branch.TabIndex = 42
        'Label1
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(111, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 14)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "Select Branch"
        'TC_Filteration
        Me.TC_Filteration.Controls.Add(Me.tp_Main)
        Me.TC_Filteration.Controls.Add(Me.tp_Company)
        Me.TC_Filteration.Controls.Add(Me.tp_Department)
        Me.TC_Filteration.Controls.Add(Me.tp_Designation)
        Me.TC_Filteration.Controls.Add(Me.tp_Grade)
        Me.TC_Filteration.Controls.Add(Me.tp_Shift)
        Me.TC_Filteration.Controls.Add(Me.tp_EmpGrp)
        Me.TC_Filteration.Controls.Add(Me.tp_PayGrp)
        Me.TC_Filteration.Controls.Add(Me.tp_Employee)
        Me.TC_Filteration.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TC_Filteration.ItemSize = New System.Drawing.Size(107, 25)
        Me.TC_Filteration.Location = New System.Drawing.Point(0, 70)
        Me.TC_Filteration.Name = "TC_Filteration"
        Me.TC_Filteration.SelectedIndex = 0
        Me.TC_Filteration.Size = New System.Drawing.Size(899, 421)
        Me.TC_Filteration.TabIndex = 44
        'tp_Main
        Me.tp_Main.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Main.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Main.Controls.Add(Me.dtp_Till)
        Me.tp_Main.Controls.Add(Me.dtp_From)
        Me.tp_Main.Controls.Add(Me.LblFeb)
        Me.tp_Main.Controls.Add(Me.LblMarch)
        Me.tp_Main.Controls.Add(Me.tc_rptType)
        Me.tp_Main.Controls.Add(Me.ddl_GroupBy)
        Me.tp_Main.Controls.Add(Me.Lbl_GroupBy)
        Me.tp_Main.Controls.Add(Me.ddl_FilterBy)
        Me.tp_Main.Controls.Add(Me.Lbl_FilterBy)
        Me.tp_Main.Controls.Add(Me.Lbl_DateTill)
        Me.tp_Main.Controls.Add(Me.Lbl_FromDate)
        Me.tp_Main.Location = New System.Drawing.Point(4, 29)
        Me.tp_Main.Name = "tp_Main"
        Me.tp_Main.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_Main.Size = New System.Drawing.Size(891, 388)
        Me.tp_Main.TabIndex = 0
        Me.tp_Main.Text = " Report Selection   "
        'dtp_Till
        Me.dtp_Till.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_Till.CustomFormat = "dd/MM/yyyy"
        Me.dtp_Till.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Till.Location = New System.Drawing.Point(582, 6)
        Me.dtp_Till.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_Till.Name = "dtp_Till"
        Me.dtp_Till.Size = New System.Drawing.Size(104, 22)
        Me.dtp_Till.TabIndex = 44
        'dtp_From
        Me.dtp_From.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_From.CustomFormat = "dd/MM/yyyy"
        Me.dtp_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_From.Location = New System.Drawing.Point(405, 6)
        Me.dtp_From.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_From.Name = "dtp_From"
        Me.dtp_From.Size = New System.Drawing.Size(104, 22)
        Me.dtp_From.TabIndex = 42
        Me.dtp_From.Value = New Date(2016, 3, 26, 11, 49, 32, 0)
        'LblFeb
        Me.LblFeb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblFeb.AutoSize = True
        Me.LblFeb.BackColor = System.Drawing.Color.Transparent
        Me.LblFeb.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFeb.ForeColor = System.Drawing.Color.White
        Me.LblFeb.Location = New System.Drawing.Point(651, 9)
        Me.LblFeb.Name = "LblFeb"
        Me.LblFeb.Size = New System.Drawing.Size(37, 14)
        Me.LblFeb.TabIndex = 46
        Me.LblFeb.Text = "(Feb)"
        'LblMarch
        Me.LblMarch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblMarch.AutoSize = True
        Me.LblMarch.BackColor = System.Drawing.Color.Transparent
        Me.LblMarch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMarch.ForeColor = System.Drawing.Color.White
        Me.LblMarch.Location = New System.Drawing.Point(471, 9)
        Me.LblMarch.Name = "LblMarch"
        Me.LblMarch.Size = New System.Drawing.Size(49, 14)
        Me.LblMarch.TabIndex = 45
        Me.LblMarch.Text = "(March)"
        Me.LblMarch.Visible = False
        'tc_rptType
        Me.tc_rptType.Controls.Add(Me.tp_monthly)
        Me.tc_rptType.Controls.Add(Me.tp_annually)
        Me.tc_rptType.Controls.Add(Me.tp_forms)
        Me.tc_rptType.Controls.Add(Me.tp_EReturn)
        Me.tc_rptType.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tc_rptType.ItemSize = New System.Drawing.Size(130, 22)
        Me.tc_rptType.Location = New System.Drawing.Point(4, 70)
        Me.tc_rptType.Name = "tc_rptType"
        Me.tc_rptType.SelectedIndex = 0
        Me.tc_rptType.Size = New System.Drawing.Size(882, 312)
        Me.tc_rptType.TabIndex = 41
        'tp_monthly
        Me.tp_monthly.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_monthly.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_monthly.Controls.Add(Me.pnl_PfChallan)
        Me.tp_monthly.Controls.Add(Me.rbtnPfChallan)
        Me.tp_monthly.Controls.Add(Me.rbtnform12A)
        Me.tp_monthly.Controls.Add(Me.rbtnForm10)
        Me.tp_monthly.Controls.Add(Me.rbtn_pf_form5)
        Me.tp_monthly.Controls.Add(Me.rbtnEdliDeptwise)
        Me.tp_monthly.Controls.Add(Me.rbtnEdlibranchwise)
        Me.tp_monthly.Controls.Add(Me.rbtnR1)
        Me.tp_monthly.Controls.Add(Me.rbtnPFReport)
        Me.tp_monthly.Controls.Add(Me.rbtnDeprtWisePf)
        Me.tp_monthly.Controls.Add(Me.rbtnBranchWisePF)
        Me.tp_monthly.Controls.Add(Me.Label2)
        Me.tp_monthly.Controls.Add(Me.ShapeContainer1)
        Me.tp_monthly.Location = New System.Drawing.Point(4, 26)
        Me.tp_monthly.Name = "tp_monthly"
        Me.tp_monthly.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_monthly.Size = New System.Drawing.Size(874, 282)
        Me.tp_monthly.TabIndex = 0
        Me.tp_monthly.Text = " Monthly Report    "
        Me.tp_monthly.ToolTipText = "Select Report Type"
        Me.tp_monthly.UseVisualStyleBackColor = True
        'pnl_PfChallan
        Me.pnl_PfChallan.BackColor = System.Drawing.Color.Black
        Me.pnl_PfChallan.Controls.Add(Me.ddl_bankdrawn)
        Me.pnl_PfChallan.Controls.Add(Me.Label10)
        Me.pnl_PfChallan.Controls.Add(Me.ddl_PaymentType)
        Me.pnl_PfChallan.Controls.Add(Me.Label7)
        Me.pnl_PfChallan.Controls.Add(Me.dtp_ChequeDt)
        Me.pnl_PfChallan.Controls.Add(Me.Label6)
        Me.pnl_PfChallan.Controls.Add(Me.dtp_PaymentDt)
        Me.pnl_PfChallan.Controls.Add(Me.Label5)
        Me.pnl_PfChallan.Controls.Add(Me.Label8)
        Me.pnl_PfChallan.Controls.Add(Me.txt_ChequeNo)
        Me.pnl_PfChallan.Controls.Add(Me.Label15)
        Me.pnl_PfChallan.Controls.Add(Me.txt_DepositorName)
        Me.pnl_PfChallan.Controls.Add(Me.ddl_Bank)
        Me.pnl_PfChallan.Controls.Add(Me.Label9)
        Me.pnl_PfChallan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnl_PfChallan.Location = New System.Drawing.Point(520, 49)
        Me.pnl_PfChallan.Name = "pnl_PfChallan"
        Me.pnl_PfChallan.Size = New System.Drawing.Size(324, 190)
        Me.pnl_PfChallan.TabIndex = 55
        Me.pnl_PfChallan.Visible = False
        'ddl_bankdrawn
        Me.ddl_bankdrawn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_bankdrawn.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_bankdrawn.ArrowColor = System.Drawing.Color.Black
        Me.ddl_bankdrawn.BindedControl = CType(resources.GetObject("ddl_bankdrawn.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_bankdrawn.BorderStyle = CustomComboBox.TipiBordi.FlatPopup
        Me.ddl_bankdrawn.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_bankdrawn.ColumnNum = 2
        Me.ddl_bankdrawn.ColumnWidth = "121;0"
        Me.ddl_bankdrawn.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_bankdrawn.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_bankdrawn.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_bankdrawn.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_bankdrawn.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_bankdrawn.DisplayMember = "Text"
        Me.ddl_bankdrawn.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_bankdrawn.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_bankdrawn.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_bankdrawn.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_bankdrawn.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_bankdrawn.DropDownWidth = 141
        Me.ddl_bankdrawn.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_bankdrawn.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_bankdrawn.GridLineHorizontal = False
        Me.ddl_bankdrawn.GridLineVertical = False
        Me.ddl_bankdrawn.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_bankdrawn.HighlightBorderOnMouseEvents = True
        Me.ddl_bankdrawn.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_bankdrawn.Location = New System.Drawing.Point(99, 109)
        Me.ddl_bankdrawn.ManagingFastMouseMoving = True
        Me.ddl_bankdrawn.ManagingFastMouseMovingInterval = 30
        Me.ddl_bankdrawn.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_bankdrawn.Name = "ddl_bankdrawn"
        Me.ddl_bankdrawn.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_bankdrawn.SelectedItem = Nothing
        Me.ddl_bankdrawn.SelectedValue = Nothing
        Me.ddl_bankdrawn.Size = New System.Drawing.Size(221, 23)
        Me.ddl_bankdrawn.TabIndex = 136
        'Label10
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Black
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(5, 117)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 14)
        Me.Label10.TabIndex = 135
        Me.Label10.Text = "Bank Drawn"
        'ddl_PaymentType
        Me.ddl_PaymentType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_PaymentType.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_PaymentType.ArrowColor = System.Drawing.Color.Black
        Me.ddl_PaymentType.BindedControl = CType(resources.GetObject("ddl_PaymentType.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_PaymentType.BorderStyle = CustomComboBox.TipiBordi.FlatPopup
        Me.ddl_PaymentType.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_PaymentType.ColumnNum = 2
        Me.ddl_PaymentType.ColumnWidth = "121;0"
        Me.ddl_PaymentType.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_PaymentType.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_PaymentType.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_PaymentType.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_PaymentType.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_PaymentType.DisplayMember = "Text"
        Me.ddl_PaymentType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_PaymentType.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_PaymentType.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_PaymentType.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_PaymentType.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_PaymentType.DropDownWidth = 141
        Me.ddl_PaymentType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_PaymentType.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_PaymentType.GridLineHorizontal = False
        Me.ddl_PaymentType.GridLineVertical = False
        Me.ddl_PaymentType.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_PaymentType.HighlightBorderOnMouseEvents = True
        Me.ddl_PaymentType.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_PaymentType.Location = New System.Drawing.Point(99, 9)
        Me.ddl_PaymentType.ManagingFastMouseMoving = True
        Me.ddl_PaymentType.ManagingFastMouseMovingInterval = 30
        Me.ddl_PaymentType.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_PaymentType.Name = "ddl_PaymentType"
        Me.ddl_PaymentType.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_PaymentType.SelectedItem = Nothing
        Me.ddl_PaymentType.SelectedValue = Nothing
        Me.ddl_PaymentType.Size = New System.Drawing.Size(153, 23)
        Me.ddl_PaymentType.TabIndex = 134
        'Label7
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Black
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(5, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 14)
        Me.Label7.TabIndex = 133
        Me.Label7.Text = "Payment Type"
        'dtp_ChequeDt
        Me.dtp_ChequeDt.AllowDrop = True
        Me.dtp_ChequeDt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_ChequeDt.Checked = False
        Me.dtp_ChequeDt.CustomFormat = "dd/MM/yyyy"
        Me.dtp_ChequeDt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_ChequeDt.Location = New System.Drawing.Point(99, 60)
        Me.dtp_ChequeDt.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_ChequeDt.Name = "dtp_ChequeDt"
        Me.dtp_ChequeDt.Size = New System.Drawing.Size(109, 22)
        Me.dtp_ChequeDt.TabIndex = 132
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label6.ForeColor = System.Drawing.SystemColors.Control
        Me.Label6.Location = New System.Drawing.Point(5, 63)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 14)
        Me.Label6.TabIndex = 131
        Me.Label6.Text = "Cheque Date"
        'dtp_PaymentDt
        Me.dtp_PaymentDt.AllowDrop = True
        Me.dtp_PaymentDt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_PaymentDt.CustomFormat = "dd/MM/yyyy"
        Me.dtp_PaymentDt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_PaymentDt.Location = New System.Drawing.Point(99, 163)
        Me.dtp_PaymentDt.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_PaymentDt.Name = "dtp_PaymentDt"
        Me.dtp_PaymentDt.Size = New System.Drawing.Size(109, 22)
        Me.dtp_PaymentDt.TabIndex = 130
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label5.ForeColor = System.Drawing.SystemColors.Control
        Me.Label5.Location = New System.Drawing.Point(5, 168)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 14)
        Me.Label5.TabIndex = 129
        Me.Label5.Text = "Payment Date"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label8.ForeColor = System.Drawing.SystemColors.Control
        Me.Label8.Location = New System.Drawing.Point(5, 37)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(68, 14)
        Me.Label8.TabIndex = 128
        Me.Label8.Text = "Cheque No"
        'txt_ChequeNo
        Me.txt_ChequeNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.CaseSensitive
        Me.txt_ChequeNo.BackColor = System.Drawing.SystemColors.Window
        Me.txt_ChequeNo.CustomInputTypeString = Nothing
        Me.txt_ChequeNo.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_ChequeNo.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_ChequeNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_ChequeNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txt_ChequeNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.IntegerAndString
        Me.txt_ChequeNo.IsValidated = False
        Me.txt_ChequeNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_ChequeNo.Location = New System.Drawing.Point(99, 34)
        Me.txt_ChequeNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_ChequeNo.MandatoryField = False
        Me.txt_ChequeNo.MaxLength = 9
        Me.txt_ChequeNo.Name = "txt_ChequeNo"
        Me.txt_ChequeNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NotApplicable
        Me.txt_ChequeNo.RegularExpression = Nothing
        Me.txt_ChequeNo.RegularExpressionErrorMessage = Nothing
        Me.txt_ChequeNo.ShowMessage = True
        Me.txt_ChequeNo.Size = New System.Drawing.Size(153, 22)
        Me.txt_ChequeNo.TabIndex = 127
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label15.ForeColor = System.Drawing.SystemColors.Control
        Me.Label15.Location = New System.Drawing.Point(5, 141)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(94, 14)
        Me.Label15.TabIndex = 126
        Me.Label15.Text = "Depositor Name"
        'txt_DepositorName
        Me.txt_DepositorName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.CaseSensitive
        Me.txt_DepositorName.BackColor = System.Drawing.SystemColors.Window
        Me.txt_DepositorName.CustomInputTypeString = Nothing
        Me.txt_DepositorName.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_DepositorName.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_DepositorName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_DepositorName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txt_DepositorName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphabatesWithSpace
        Me.txt_DepositorName.IsValidated = False
        Me.txt_DepositorName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_DepositorName.Location = New System.Drawing.Point(99, 137)
        Me.txt_DepositorName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_DepositorName.MandatoryField = False
        Me.txt_DepositorName.MaxLength = 50
        Me.txt_DepositorName.Name = "txt_DepositorName"
        Me.txt_DepositorName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NotApplicable
        Me.txt_DepositorName.RegularExpression = Nothing
        Me.txt_DepositorName.RegularExpressionErrorMessage = Nothing
        Me.txt_DepositorName.ShowMessage = True
        Me.txt_DepositorName.Size = New System.Drawing.Size(219, 22)
        Me.txt_DepositorName.TabIndex = 125
        'ddl_Bank
        Me.ddl_Bank.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_Bank.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Bank.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Bank.BindedControl = CType(resources.GetObject("ddl_Bank.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Bank.BorderStyle = CustomComboBox.TipiBordi.FlatPopup
        Me.ddl_Bank.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Bank.ColumnNum = 2
        Me.ddl_Bank.ColumnWidth = "121;0"
        Me.ddl_Bank.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Bank.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Bank.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Bank.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_Bank.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Bank.DisplayMember = "Text"
        Me.ddl_Bank.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Bank.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Bank.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Bank.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Bank.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Bank.DropDownWidth = 141
        Me.ddl_Bank.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_Bank.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Bank.GridLineHorizontal = False
        Me.ddl_Bank.GridLineVertical = False
        Me.ddl_Bank.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Bank.HighlightBorderOnMouseEvents = True
        Me.ddl_Bank.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Bank.Location = New System.Drawing.Point(99, 85)
        Me.ddl_Bank.ManagingFastMouseMoving = True
        Me.ddl_Bank.ManagingFastMouseMovingInterval = 30
        Me.ddl_Bank.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_Bank.Name = "ddl_Bank"
        Me.ddl_Bank.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Bank.SelectedItem = Nothing
        Me.ddl_Bank.SelectedValue = Nothing
        Me.ddl_Bank.Size = New System.Drawing.Size(221, 23)
        Me.ddl_Bank.TabIndex = 124
        'Label9
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Black
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(5, 89)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 14)
        Me.Label9.TabIndex = 123
        Me.Label9.Text = "Bank Name"
        'rbtnPfChallan
        Me.rbtnPfChallan.AutoSize = True
        Me.rbtnPfChallan.BackColor = System.Drawing.Color.Black
        Me.rbtnPfChallan.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnPfChallan.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnPfChallan.ForeColor = System.Drawing.Color.White
        Me.rbtnPfChallan.Location = New System.Drawing.Point(310, 156)
        Me.rbtnPfChallan.Name = "rbtnPfChallan"
        Me.rbtnPfChallan.Size = New System.Drawing.Size(79, 18)
        Me.rbtnPfChallan.TabIndex = 54
        Me.rbtnPfChallan.Text = "PF Challan"
        Me.rbtnPfChallan.UseVisualStyleBackColor = False
        'rbtnform12A
        Me.rbtnform12A.AutoSize = True
        Me.rbtnform12A.BackColor = System.Drawing.Color.Black
        Me.rbtnform12A.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnform12A.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnform12A.ForeColor = System.Drawing.Color.White
        Me.rbtnform12A.Location = New System.Drawing.Point(311, 60)
        Me.rbtnform12A.Name = "rbtnform12A"
        Me.rbtnform12A.Size = New System.Drawing.Size(78, 18)
        Me.rbtnform12A.TabIndex = 53
        Me.rbtnform12A.Text = "Form 12A"
        Me.rbtnform12A.UseVisualStyleBackColor = False
        'rbtnForm10
        Me.rbtnForm10.AutoSize = True
        Me.rbtnForm10.BackColor = System.Drawing.Color.Black
        Me.rbtnForm10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnForm10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnForm10.ForeColor = System.Drawing.Color.White
        Me.rbtnForm10.Location = New System.Drawing.Point(310, 108)
        Me.rbtnForm10.Name = "rbtnForm10"
        Me.rbtnForm10.Size = New System.Drawing.Size(70, 18)
        Me.rbtnForm10.TabIndex = 52
        Me.rbtnForm10.Text = "Form 10"
        Me.rbtnForm10.UseVisualStyleBackColor = False
        'rbtn_pf_form5
        Me.rbtn_pf_form5.AutoSize = True
        Me.rbtn_pf_form5.BackColor = System.Drawing.Color.Black
        Me.rbtn_pf_form5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_pf_form5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_pf_form5.ForeColor = System.Drawing.Color.White
        Me.rbtn_pf_form5.Location = New System.Drawing.Point(311, 84)
        Me.rbtn_pf_form5.Name = "rbtn_pf_form5"
        Me.rbtn_pf_form5.Size = New System.Drawing.Size(63, 18)
        Me.rbtn_pf_form5.TabIndex = 51
        Me.rbtn_pf_form5.Text = "Form 5"
        Me.rbtn_pf_form5.UseVisualStyleBackColor = False
        'rbtnEdliDeptwise
        Me.rbtnEdliDeptwise.AutoSize = True
        Me.rbtnEdliDeptwise.BackColor = System.Drawing.Color.Black
        Me.rbtnEdliDeptwise.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnEdliDeptwise.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnEdliDeptwise.ForeColor = System.Drawing.Color.White
        Me.rbtnEdliDeptwise.Location = New System.Drawing.Point(23, 156)
        Me.rbtnEdliDeptwise.Name = "rbtnEdliDeptwise"
        Me.rbtnEdliDeptwise.Size = New System.Drawing.Size(191, 18)
        Me.rbtnEdliDeptwise.TabIndex = 50
        Me.rbtnEdliDeptwise.Text = "Department Wise EDLI Report"
        Me.rbtnEdliDeptwise.UseVisualStyleBackColor = False
        'rbtnEdlibranchwise
        Me.rbtnEdlibranchwise.AutoSize = True
        Me.rbtnEdlibranchwise.BackColor = System.Drawing.Color.Black
        Me.rbtnEdlibranchwise.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnEdlibranchwise.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnEdlibranchwise.ForeColor = System.Drawing.Color.White
        Me.rbtnEdlibranchwise.Location = New System.Drawing.Point(24, 132)
        Me.rbtnEdlibranchwise.Name = "rbtnEdlibranchwise"
        Me.rbtnEdlibranchwise.Size = New System.Drawing.Size(162, 18)
        Me.rbtnEdlibranchwise.TabIndex = 49
        Me.rbtnEdlibranchwise.Text = "Branch Wise EDLI Report"
        Me.rbtnEdlibranchwise.UseVisualStyleBackColor = False
        'rbtnR1
        Me.rbtnR1.AutoSize = True
        Me.rbtnR1.BackColor = System.Drawing.Color.Black
        Me.rbtnR1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnR1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnR1.ForeColor = System.Drawing.Color.White
        Me.rbtnR1.Location = New System.Drawing.Point(310, 132)
        Me.rbtnR1.Name = "rbtnR1"
        Me.rbtnR1.Size = New System.Drawing.Size(39, 18)
        Me.rbtnR1.TabIndex = 48
        Me.rbtnR1.Text = "R1"
        Me.rbtnR1.UseVisualStyleBackColor = False
        'rbtnPFReport
        Me.rbtnPFReport.AutoSize = True
        Me.rbtnPFReport.BackColor = System.Drawing.Color.Black
        Me.rbtnPFReport.Checked = True
        Me.rbtnPFReport.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnPFReport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnPFReport.ForeColor = System.Drawing.Color.White
        Me.rbtnPFReport.Location = New System.Drawing.Point(24, 60)
        Me.rbtnPFReport.Name = "rbtnPFReport"
        Me.rbtnPFReport.Size = New System.Drawing.Size(79, 18)
        Me.rbtnPFReport.TabIndex = 47
        Me.rbtnPFReport.TabStop = True
        Me.rbtnPFReport.Text = "PF Report"
        Me.rbtnPFReport.UseVisualStyleBackColor = False
        'rbtnDeprtWisePf
        Me.rbtnDeprtWisePf.AutoSize = True
        Me.rbtnDeprtWisePf.BackColor = System.Drawing.Color.Black
        Me.rbtnDeprtWisePf.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnDeprtWisePf.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnDeprtWisePf.ForeColor = System.Drawing.Color.White
        Me.rbtnDeprtWisePf.Location = New System.Drawing.Point(24, 108)
        Me.rbtnDeprtWisePf.Name = "rbtnDeprtWisePf"
        Me.rbtnDeprtWisePf.Size = New System.Drawing.Size(183, 18)
        Me.rbtnDeprtWisePf.TabIndex = 46
        Me.rbtnDeprtWisePf.Text = "Department Wise  PF Report"
        Me.rbtnDeprtWisePf.UseVisualStyleBackColor = False
        'rbtnBranchWisePF
        Me.rbtnBranchWisePF.AutoSize = True
        Me.rbtnBranchWisePF.BackColor = System.Drawing.Color.Black
        Me.rbtnBranchWisePF.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnBranchWisePF.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnBranchWisePF.ForeColor = System.Drawing.Color.White
        Me.rbtnBranchWisePF.Location = New System.Drawing.Point(24, 84)
        Me.rbtnBranchWisePF.Name = "rbtnBranchWisePF"
        Me.rbtnBranchWisePF.Size = New System.Drawing.Size(154, 18)
        Me.rbtnBranchWisePF.TabIndex = 45
        Me.rbtnBranchWisePF.Text = "Branch Wise  PF Report"
        Me.rbtnBranchWisePF.UseVisualStyleBackColor = False
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(21, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "General Reports "
        'ShapeContainer1
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.RectangleShape2})
        Me.ShapeContainer1.Size = New System.Drawing.Size(866, 274)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        'LineShape2
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 4
        Me.LineShape2.X2 = 863
        Me.LineShape2.Y1 = 36
        Me.LineShape2.Y2 = 36
        'RectangleShape2
        Me.RectangleShape2.BackColor = System.Drawing.Color.Black
        Me.RectangleShape2.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape2.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RectangleShape2.CornerRadius = 10
        Me.RectangleShape2.Location = New System.Drawing.Point(2, 0)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.Size = New System.Drawing.Size(862, 272)
        'tp_annually
        Me.tp_annually.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_annually.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_annually.Controls.Add(Me.Label11)
        Me.tp_annually.Controls.Add(Me.rbtndeptwisechallan)
        Me.tp_annually.Controls.Add(Me.rbtnBranchWisechallan)
        Me.tp_annually.Controls.Add(Me.rbtnform3A)
        Me.tp_annually.Controls.Add(Me.rbtnDeptWise)
        Me.tp_annually.Controls.Add(Me.rbtnBranchWise)
        Me.tp_annually.Controls.Add(Me.rbtnform6A)
        Me.tp_annually.Controls.Add(Me.Label3)
        Me.tp_annually.Controls.Add(Me.ShapeContainer2)
        Me.tp_annually.Location = New System.Drawing.Point(4, 26)
        Me.tp_annually.Name = "tp_annually"
        Me.tp_annually.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_annually.Size = New System.Drawing.Size(874, 282)
        Me.tp_annually.TabIndex = 1
        Me.tp_annually.Text = " Annually Report      "
        Me.tp_annually.UseVisualStyleBackColor = True
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Black
        Me.Label11.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label11.Location = New System.Drawing.Point(24, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(131, 16)
        Me.Label11.TabIndex = 46
        Me.Label11.Text = "Annually Reports"
        'rbtndeptwisechallan
        Me.rbtndeptwisechallan.AutoSize = True
        Me.rbtndeptwisechallan.BackColor = System.Drawing.Color.Black
        Me.rbtndeptwisechallan.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtndeptwisechallan.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtndeptwisechallan.ForeColor = System.Drawing.Color.White
        Me.rbtndeptwisechallan.Location = New System.Drawing.Point(26, 181)
        Me.rbtndeptwisechallan.Name = "rbtndeptwisechallan"
        Me.rbtndeptwisechallan.Size = New System.Drawing.Size(162, 18)
        Me.rbtndeptwisechallan.TabIndex = 63
        Me.rbtndeptwisechallan.Text = "Dept Wise Challan Details"
        Me.rbtndeptwisechallan.UseVisualStyleBackColor = False
        'rbtnBranchWisechallan
        Me.rbtnBranchWisechallan.AutoSize = True
        Me.rbtnBranchWisechallan.BackColor = System.Drawing.Color.Black
        Me.rbtnBranchWisechallan.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnBranchWisechallan.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnBranchWisechallan.ForeColor = System.Drawing.Color.White
        Me.rbtnBranchWisechallan.Location = New System.Drawing.Point(27, 157)
        Me.rbtnBranchWisechallan.Name = "rbtnBranchWisechallan"
        Me.rbtnBranchWisechallan.Size = New System.Drawing.Size(172, 18)
        Me.rbtnBranchWisechallan.TabIndex = 62
        Me.rbtnBranchWisechallan.Text = "Branch Wise Challan Details"
        Me.rbtnBranchWisechallan.UseVisualStyleBackColor = False
        'rbtnform3A
        Me.rbtnform3A.AutoSize = True
        Me.rbtnform3A.BackColor = System.Drawing.Color.Black
        Me.rbtnform3A.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnform3A.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnform3A.ForeColor = System.Drawing.Color.White
        Me.rbtnform3A.Location = New System.Drawing.Point(26, 82)
        Me.rbtnform3A.Name = "rbtnform3A"
        Me.rbtnform3A.Size = New System.Drawing.Size(71, 18)
        Me.rbtnform3A.TabIndex = 60
        Me.rbtnform3A.Text = "Form 3A"
        Me.rbtnform3A.UseVisualStyleBackColor = False
        'rbtnDeptWise
        Me.rbtnDeptWise.AutoSize = True
        Me.rbtnDeptWise.BackColor = System.Drawing.Color.Black
        Me.rbtnDeptWise.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnDeptWise.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnDeptWise.ForeColor = System.Drawing.Color.White
        Me.rbtnDeptWise.Location = New System.Drawing.Point(27, 131)
        Me.rbtnDeptWise.Name = "rbtnDeptWise"
        Me.rbtnDeptWise.Size = New System.Drawing.Size(140, 18)
        Me.rbtnDeptWise.TabIndex = 61
        Me.rbtnDeptWise.Text = "Dept Wise PF Report"
        Me.rbtnDeptWise.UseVisualStyleBackColor = False
        'rbtnBranchWise
        Me.rbtnBranchWise.AutoSize = True
        Me.rbtnBranchWise.BackColor = System.Drawing.Color.Black
        Me.rbtnBranchWise.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnBranchWise.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnBranchWise.ForeColor = System.Drawing.Color.White
        Me.rbtnBranchWise.Location = New System.Drawing.Point(26, 106)
        Me.rbtnBranchWise.Name = "rbtnBranchWise"
        Me.rbtnBranchWise.Size = New System.Drawing.Size(150, 18)
        Me.rbtnBranchWise.TabIndex = 59
        Me.rbtnBranchWise.Text = "Branch Wise PF Report"
        Me.rbtnBranchWise.UseVisualStyleBackColor = False
        'rbtnform6A
        Me.rbtnform6A.AutoSize = True
        Me.rbtnform6A.BackColor = System.Drawing.Color.Black
        Me.rbtnform6A.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnform6A.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnform6A.ForeColor = System.Drawing.Color.White
        Me.rbtnform6A.Location = New System.Drawing.Point(26, 57)
        Me.rbtnform6A.Name = "rbtnform6A"
        Me.rbtnform6A.Size = New System.Drawing.Size(71, 18)
        Me.rbtnform6A.TabIndex = 54
        Me.rbtnform6A.Text = "Form 6A"
        Me.rbtnform6A.UseVisualStyleBackColor = False
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Black
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(47, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 16)
        Me.Label3.TabIndex = 41
        'ShapeContainer2
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1, Me.RectangleShape1})
        Me.ShapeContainer2.Size = New System.Drawing.Size(866, 274)
        Me.ShapeContainer2.TabIndex = 0
        Me.ShapeContainer2.TabStop = False
        'LineShape1
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 1
        Me.LineShape1.X2 = 863
        Me.LineShape1.Y1 = 35
        Me.LineShape1.Y2 = 35
        'RectangleShape1
        Me.RectangleShape1.BackColor = System.Drawing.Color.Black
        Me.RectangleShape1.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape1.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RectangleShape1.CornerRadius = 10
        Me.RectangleShape1.Location = New System.Drawing.Point(0, 5)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(862, 272)
        'tp_forms
        Me.tp_forms.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_forms.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_forms.Controls.Add(Me.Label12)
        Me.tp_forms.Controls.Add(Me.rbtnfrm9)
        Me.tp_forms.Controls.Add(Me.rbtnElgilReg)
        Me.tp_forms.Controls.Add(Me.rbtnform11)
        Me.tp_forms.Controls.Add(Me.rbtnform2)
        Me.tp_forms.Controls.Add(Me.rbtnForm19)
        Me.tp_forms.Controls.Add(Me.rbtnform10c)
        Me.tp_forms.Controls.Add(Me.Label4)
        Me.tp_forms.Controls.Add(Me.ShapeContainer3)
        Me.tp_forms.Location = New System.Drawing.Point(4, 26)
        Me.tp_forms.Name = "tp_forms"
        Me.tp_forms.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_forms.Size = New System.Drawing.Size(874, 282)
        Me.tp_forms.TabIndex = 2
        Me.tp_forms.Text = " Forms                 "
        Me.tp_forms.UseVisualStyleBackColor = True
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Black
        Me.Label12.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label12.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label12.Location = New System.Drawing.Point(29, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(76, 16)
        Me.Label12.TabIndex = 46
        Me.Label12.Text = "PF Forms"
        'rbtnfrm9
        Me.rbtnfrm9.AutoSize = True
        Me.rbtnfrm9.BackColor = System.Drawing.Color.Black
        Me.rbtnfrm9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnfrm9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnfrm9.ForeColor = System.Drawing.Color.White
        Me.rbtnfrm9.Location = New System.Drawing.Point(32, 185)
        Me.rbtnfrm9.Name = "rbtnfrm9"
        Me.rbtnfrm9.Size = New System.Drawing.Size(63, 18)
        Me.rbtnfrm9.TabIndex = 54
        Me.rbtnfrm9.Text = "Form 9"
        Me.rbtnfrm9.UseVisualStyleBackColor = False
        'rbtnElgilReg
        Me.rbtnElgilReg.AutoSize = True
        Me.rbtnElgilReg.BackColor = System.Drawing.Color.Black
        Me.rbtnElgilReg.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnElgilReg.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnElgilReg.ForeColor = System.Drawing.Color.White
        Me.rbtnElgilReg.Location = New System.Drawing.Point(31, 159)
        Me.rbtnElgilReg.Name = "rbtnElgilReg"
        Me.rbtnElgilReg.Size = New System.Drawing.Size(194, 18)
        Me.rbtnElgilReg.TabIndex = 53
        Me.rbtnElgilReg.Text = "Eligibilty Register of Emp for PF"
        Me.rbtnElgilReg.UseVisualStyleBackColor = False
        'rbtnform11
        Me.rbtnform11.AutoSize = True
        Me.rbtnform11.BackColor = System.Drawing.Color.Black
        Me.rbtnform11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnform11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnform11.ForeColor = System.Drawing.Color.White
        Me.rbtnform11.Location = New System.Drawing.Point(31, 133)
        Me.rbtnform11.Name = "rbtnform11"
        Me.rbtnform11.Size = New System.Drawing.Size(70, 18)
        Me.rbtnform11.TabIndex = 52
        Me.rbtnform11.Text = "Form 11"
        Me.rbtnform11.UseVisualStyleBackColor = False
        'rbtnform2
        Me.rbtnform2.AutoSize = True
        Me.rbtnform2.BackColor = System.Drawing.Color.Black
        Me.rbtnform2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnform2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnform2.ForeColor = System.Drawing.Color.White
        Me.rbtnform2.Location = New System.Drawing.Point(31, 107)
        Me.rbtnform2.Name = "rbtnform2"
        Me.rbtnform2.Size = New System.Drawing.Size(63, 18)
        Me.rbtnform2.TabIndex = 51
        Me.rbtnform2.Text = "Form 2"
        Me.rbtnform2.UseVisualStyleBackColor = False
        'rbtnForm19
        Me.rbtnForm19.AutoSize = True
        Me.rbtnForm19.BackColor = System.Drawing.Color.Black
        Me.rbtnForm19.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnForm19.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnForm19.ForeColor = System.Drawing.Color.White
        Me.rbtnForm19.Location = New System.Drawing.Point(31, 81)
        Me.rbtnForm19.Name = "rbtnForm19"
        Me.rbtnForm19.Size = New System.Drawing.Size(70, 18)
        Me.rbtnForm19.TabIndex = 50
        Me.rbtnForm19.Text = "Form 19"
        Me.rbtnForm19.UseVisualStyleBackColor = False
        'rbtnform10c
        Me.rbtnform10c.AutoSize = True
        Me.rbtnform10c.BackColor = System.Drawing.Color.Black
        Me.rbtnform10c.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnform10c.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnform10c.ForeColor = System.Drawing.Color.White
        Me.rbtnform10c.Location = New System.Drawing.Point(32, 55)
        Me.rbtnform10c.Name = "rbtnform10c"
        Me.rbtnform10c.Size = New System.Drawing.Size(81, 18)
        Me.rbtnform10c.TabIndex = 49
        Me.rbtnform10c.Text = "Form 10-C"
        Me.rbtnform10c.UseVisualStyleBackColor = False
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Black
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label4.Location = New System.Drawing.Point(47, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(0, 16)
        Me.Label4.TabIndex = 48
        'ShapeContainer3
        Me.ShapeContainer3.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3, Me.RectangleShape3})
        Me.ShapeContainer3.Size = New System.Drawing.Size(866, 274)
        Me.ShapeContainer3.TabIndex = 0
        Me.ShapeContainer3.TabStop = False
        'LineShape3
        Me.LineShape3.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 5
        Me.LineShape3.X2 = 864
        Me.LineShape3.Y1 = 34
        Me.LineShape3.Y2 = 34
        'RectangleShape3
        Me.RectangleShape3.BackColor = System.Drawing.Color.Black
        Me.RectangleShape3.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape3.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RectangleShape3.CornerRadius = 10
        Me.RectangleShape3.Location = New System.Drawing.Point(4, 2)
        Me.RectangleShape3.Name = "RectangleShape3"
        Me.RectangleShape3.Size = New System.Drawing.Size(862, 272)
        'tp_EReturn
        Me.tp_EReturn.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_EReturn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_EReturn.Controls.Add(Me.Label13)
        Me.tp_EReturn.Controls.Add(Me.rbtn_Form5Upload)
        Me.tp_EReturn.Controls.Add(Me.rbtn_Annex2Upload)
        Me.tp_EReturn.Controls.Add(Me.rbtn_Form10LeftUpload)
        Me.tp_EReturn.Controls.Add(Me.rbtn_Form10Upload)
        Me.tp_EReturn.Controls.Add(Me.rbtn_EmpKycUpload)
        Me.tp_EReturn.Controls.Add(Me.btn_Browse)
        Me.tp_EReturn.Controls.Add(Me.txt_BrowsePath)
        Me.tp_EReturn.Controls.Add(Me.rbtn_EmpDataUpload)
        Me.tp_EReturn.Controls.Add(Me.ShapeContainer4)
        Me.tp_EReturn.Location = New System.Drawing.Point(4, 26)
        Me.tp_EReturn.Name = "tp_EReturn"
        Me.tp_EReturn.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_EReturn.Size = New System.Drawing.Size(874, 282)
        Me.tp_EReturn.TabIndex = 3
        Me.tp_EReturn.Text = " E-Returns          "
        Me.tp_EReturn.UseVisualStyleBackColor = True
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Black
        Me.Label13.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label13.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label13.Location = New System.Drawing.Point(26, 11)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(124, 16)
        Me.Label13.TabIndex = 46
        Me.Label13.Text = "E-Return Report"
        'rbtn_Form5Upload
        Me.rbtn_Form5Upload.AutoSize = True
        Me.rbtn_Form5Upload.BackColor = System.Drawing.Color.Black
        Me.rbtn_Form5Upload.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_Form5Upload.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_Form5Upload.ForeColor = System.Drawing.Color.White
        Me.rbtn_Form5Upload.Location = New System.Drawing.Point(29, 53)
        Me.rbtn_Form5Upload.Name = "rbtn_Form5Upload"
        Me.rbtn_Form5Upload.Size = New System.Drawing.Size(176, 18)
        Me.rbtn_Form5Upload.TabIndex = 60
        Me.rbtn_Form5Upload.Text = "Form No. 05 - New Joinings"
        Me.rbtn_Form5Upload.UseVisualStyleBackColor = False
        'rbtn_Annex2Upload
        Me.rbtn_Annex2Upload.AutoSize = True
        Me.rbtn_Annex2Upload.BackColor = System.Drawing.Color.Black
        Me.rbtn_Annex2Upload.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_Annex2Upload.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_Annex2Upload.ForeColor = System.Drawing.Color.White
        Me.rbtn_Annex2Upload.Location = New System.Drawing.Point(29, 153)
        Me.rbtn_Annex2Upload.Name = "rbtn_Annex2Upload"
        Me.rbtn_Annex2Upload.Size = New System.Drawing.Size(265, 18)
        Me.rbtn_Annex2Upload.TabIndex = 59
        Me.rbtn_Annex2Upload.Text = "ANNEXURE - II - Missing Details  of Members"
        Me.rbtn_Annex2Upload.UseVisualStyleBackColor = False
        'rbtn_Form10LeftUpload
        Me.rbtn_Form10LeftUpload.AutoSize = True
        Me.rbtn_Form10LeftUpload.BackColor = System.Drawing.Color.Black
        Me.rbtn_Form10LeftUpload.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_Form10LeftUpload.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_Form10LeftUpload.ForeColor = System.Drawing.Color.White
        Me.rbtn_Form10LeftUpload.Location = New System.Drawing.Point(29, 78)
        Me.rbtn_Form10LeftUpload.Name = "rbtn_Form10LeftUpload"
        Me.rbtn_Form10LeftUpload.Size = New System.Drawing.Size(189, 18)
        Me.rbtn_Form10LeftUpload.TabIndex = 58
        Me.rbtn_Form10LeftUpload.Text = "Form No. 10 - Employees Left"
        Me.rbtn_Form10LeftUpload.UseVisualStyleBackColor = False
        'rbtn_Form10Upload
        Me.rbtn_Form10Upload.AutoSize = True
        Me.rbtn_Form10Upload.BackColor = System.Drawing.Color.Black
        Me.rbtn_Form10Upload.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_Form10Upload.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_Form10Upload.ForeColor = System.Drawing.Color.White
        Me.rbtn_Form10Upload.Location = New System.Drawing.Point(29, 128)
        Me.rbtn_Form10Upload.Name = "rbtn_Form10Upload"
        Me.rbtn_Form10Upload.Size = New System.Drawing.Size(210, 18)
        Me.rbtn_Form10Upload.TabIndex = 57
        Me.rbtn_Form10Upload.Text = "Form-10 Details in CSV For Upload"
        Me.rbtn_Form10Upload.UseVisualStyleBackColor = False
        'rbtn_EmpKycUpload
        Me.rbtn_EmpKycUpload.AutoSize = True
        Me.rbtn_EmpKycUpload.BackColor = System.Drawing.Color.Black
        Me.rbtn_EmpKycUpload.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_EmpKycUpload.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_EmpKycUpload.ForeColor = System.Drawing.Color.White
        Me.rbtn_EmpKycUpload.Location = New System.Drawing.Point(29, 178)
        Me.rbtn_EmpKycUpload.Name = "rbtn_EmpKycUpload"
        Me.rbtn_EmpKycUpload.Size = New System.Drawing.Size(169, 18)
        Me.rbtn_EmpKycUpload.TabIndex = 56
        Me.rbtn_EmpKycUpload.Text = "KYC Details For Employees"
        Me.rbtn_EmpKycUpload.UseVisualStyleBackColor = False
        'btn_Browse
        Me.btn_Browse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Browse.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.btn_Browse.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Browse.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Browse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Browse.ForeColor = System.Drawing.Color.White
        Me.btn_Browse.Image = My.Resources.Resources.import
        Me.btn_Browse.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Browse.Location = New System.Drawing.Point(617, 54)
        Me.btn_Browse.Name = "btn_Browse"
        Me.btn_Browse.Size = New System.Drawing.Size(84, 27)
        Me.btn_Browse.TabIndex = 55
        Me.btn_Browse.Text = "&Browse"
        Me.btn_Browse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Browse.UseVisualStyleBackColor = False
        Me.btn_Browse.Visible = False
        'txt_BrowsePath
        Me.txt_BrowsePath.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.CaseSensitive
        Me.txt_BrowsePath.CustomInputTypeString = Nothing
        Me.txt_BrowsePath.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_BrowsePath.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_BrowsePath.Enabled = False
        Me.txt_BrowsePath.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_BrowsePath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txt_BrowsePath.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphabatesWithSpace
        Me.txt_BrowsePath.IsValidated = False
        Me.txt_BrowsePath.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_BrowsePath.Location = New System.Drawing.Point(322, 59)
        Me.txt_BrowsePath.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_BrowsePath.MandatoryField = False
        Me.txt_BrowsePath.MaxLength = 50
        Me.txt_BrowsePath.Name = "txt_BrowsePath"
        Me.txt_BrowsePath.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NotApplicable
        Me.txt_BrowsePath.ReadOnly = True
        Me.txt_BrowsePath.RegularExpression = Nothing
        Me.txt_BrowsePath.RegularExpressionErrorMessage = Nothing
        Me.txt_BrowsePath.ShowMessage = True
        Me.txt_BrowsePath.Size = New System.Drawing.Size(289, 22)
        Me.txt_BrowsePath.TabIndex = 54
        Me.txt_BrowsePath.Visible = False
        'rbtn_EmpDataUpload
        Me.rbtn_EmpDataUpload.AutoSize = True
        Me.rbtn_EmpDataUpload.BackColor = System.Drawing.Color.Black
        Me.rbtn_EmpDataUpload.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_EmpDataUpload.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_EmpDataUpload.ForeColor = System.Drawing.Color.White
        Me.rbtn_EmpDataUpload.Location = New System.Drawing.Point(29, 103)
        Me.rbtn_EmpDataUpload.Name = "rbtn_EmpDataUpload"
        Me.rbtn_EmpDataUpload.Size = New System.Drawing.Size(209, 18)
        Me.rbtn_EmpDataUpload.TabIndex = 50
        Me.rbtn_EmpDataUpload.Text = "Employee Master Data For Upload"
        Me.rbtn_EmpDataUpload.UseVisualStyleBackColor = False
        'ShapeContainer4
        Me.ShapeContainer4.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape4, Me.RectangleShape4})
        Me.ShapeContainer4.Size = New System.Drawing.Size(866, 274)
        Me.ShapeContainer4.TabIndex = 0
        Me.ShapeContainer4.TabStop = False
        'LineShape4
        Me.LineShape4.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 2
        Me.LineShape4.X2 = 863
        Me.LineShape4.Y1 = 31
        Me.LineShape4.Y2 = 31
        'RectangleShape4
        Me.RectangleShape4.BackColor = System.Drawing.Color.Black
        Me.RectangleShape4.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape4.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RectangleShape4.CornerRadius = 10
        Me.RectangleShape4.Location = New System.Drawing.Point(1, 1)
        Me.RectangleShape4.Name = "RectangleShape4"
        Me.RectangleShape4.Size = New System.Drawing.Size(862, 272)
        'ddl_GroupBy
        Me.ddl_GroupBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_GroupBy.BackColor = System.Drawing.Color.White
        Me.ddl_GroupBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_GroupBy.FormattingEnabled = True
        Me.ddl_GroupBy.Location = New System.Drawing.Point(114, 33)
        Me.ddl_GroupBy.Name = "ddl_GroupBy"
        Me.ddl_GroupBy.Size = New System.Drawing.Size(180, 22)
        Me.ddl_GroupBy.TabIndex = 27
        'Lbl_GroupBy
        Me.Lbl_GroupBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_GroupBy.AutoSize = True
        Me.Lbl_GroupBy.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_GroupBy.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_GroupBy.ForeColor = System.Drawing.Color.White
        Me.Lbl_GroupBy.Location = New System.Drawing.Point(53, 36)
        Me.Lbl_GroupBy.Name = "Lbl_GroupBy"
        Me.Lbl_GroupBy.Size = New System.Drawing.Size(57, 14)
        Me.Lbl_GroupBy.TabIndex = 26
        Me.Lbl_GroupBy.Text = "Group By"
        'ddl_FilterBy
        Me.ddl_FilterBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_FilterBy.BackColor = System.Drawing.Color.White
        Me.ddl_FilterBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_FilterBy.FormattingEnabled = True
        Me.ddl_FilterBy.Location = New System.Drawing.Point(114, 5)
        Me.ddl_FilterBy.Name = "ddl_FilterBy"
        Me.ddl_FilterBy.Size = New System.Drawing.Size(180, 22)
        Me.ddl_FilterBy.TabIndex = 11
        'Lbl_FilterBy
        Me.Lbl_FilterBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_FilterBy.AutoSize = True
        Me.Lbl_FilterBy.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_FilterBy.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FilterBy.ForeColor = System.Drawing.Color.White
        Me.Lbl_FilterBy.Location = New System.Drawing.Point(53, 8)
        Me.Lbl_FilterBy.Name = "Lbl_FilterBy"
        Me.Lbl_FilterBy.Size = New System.Drawing.Size(50, 14)
        Me.Lbl_FilterBy.TabIndex = 10
        Me.Lbl_FilterBy.Text = "Filter By"
        'Lbl_DateTill
        Me.Lbl_DateTill.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_DateTill.AutoSize = True
        Me.Lbl_DateTill.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_DateTill.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DateTill.ForeColor = System.Drawing.Color.White
        Me.Lbl_DateTill.Location = New System.Drawing.Point(525, 9)
        Me.Lbl_DateTill.Name = "Lbl_DateTill"
        Me.Lbl_DateTill.Size = New System.Drawing.Size(51, 14)
        Me.Lbl_DateTill.TabIndex = 7
        Me.Lbl_DateTill.Text = "Till Date"
        'Lbl_FromDate
        Me.Lbl_FromDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_FromDate.AutoSize = True
        Me.Lbl_FromDate.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_FromDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FromDate.ForeColor = System.Drawing.Color.White
        Me.Lbl_FromDate.Location = New System.Drawing.Point(335, 9)
        Me.Lbl_FromDate.Name = "Lbl_FromDate"
        Me.Lbl_FromDate.Size = New System.Drawing.Size(64, 14)
        Me.Lbl_FromDate.TabIndex = 6
        Me.Lbl_FromDate.Text = "Date From"
        'tp_Company
        Me.tp_Company.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Company.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Company.Controls.Add(Me.Lbl_SearchComp)
        Me.tp_Company.Controls.Add(Me.btn_ClearComp)
        Me.tp_Company.Controls.Add(Me.txt_SearchComp)
        Me.tp_Company.Controls.Add(Me.chk_AllComp)
        Me.tp_Company.Controls.Add(Me.dgv_Company)
        Me.tp_Company.Controls.Add(Me.Pnl_Company)
        Me.tp_Company.Location = New System.Drawing.Point(4, 29)
        Me.tp_Company.Name = "tp_Company"
        Me.tp_Company.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_Company.Size = New System.Drawing.Size(891, 388)
        Me.tp_Company.TabIndex = 1
        Me.tp_Company.Text = " Company    "
        Me.tp_Company.ToolTipText = "Select Company"
        'Lbl_SearchComp
        Me.Lbl_SearchComp.AutoSize = True
        Me.Lbl_SearchComp.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SearchComp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchComp.ForeColor = System.Drawing.Color.White
        Me.Lbl_SearchComp.Location = New System.Drawing.Point(190, 9)
        Me.Lbl_SearchComp.Name = "Lbl_SearchComp"
        Me.Lbl_SearchComp.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchComp.TabIndex = 30
        Me.Lbl_SearchComp.Text = "Search"
        Me.Lbl_SearchComp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'btn_ClearComp
        Me.btn_ClearComp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearComp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearComp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearComp.ForeColor = System.Drawing.Color.White
        Me.btn_ClearComp.Image = My.Resources.Resources.cross_script
        Me.btn_ClearComp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearComp.Location = New System.Drawing.Point(2, 6)
        Me.btn_ClearComp.Name = "btn_ClearComp"
        Me.btn_ClearComp.Size = New System.Drawing.Size(26, 20)
        Me.btn_ClearComp.TabIndex = 29
        Me.btn_ClearComp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearComp.UseVisualStyleBackColor = False
        'txt_SearchComp
        Me.txt_SearchComp.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.CaseSensitive
        Me.txt_SearchComp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchComp.CustomInputTypeString = Nothing
        Me.txt_SearchComp.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchComp.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchComp.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchComp.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchComp.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphabatesWithSpace
        Me.txt_SearchComp.IsValidated = False
        Me.txt_SearchComp.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchComp.Location = New System.Drawing.Point(29, 5)
        Me.txt_SearchComp.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchComp.MandatoryField = False
        Me.txt_SearchComp.MaxLength = 20
        Me.txt_SearchComp.Name = "txt_SearchComp"
        Me.txt_SearchComp.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NotApplicable
        Me.txt_SearchComp.RegularExpression = Nothing
        Me.txt_SearchComp.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchComp.ShowMessage = True
        Me.txt_SearchComp.Size = New System.Drawing.Size(155, 22)
        Me.txt_SearchComp.TabIndex = 28
        'chk_AllComp
        Me.chk_AllComp.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllComp.Checked = True
        Me.chk_AllComp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllComp.ForeColor = System.Drawing.Color.Black
        Me.chk_AllComp.Location = New System.Drawing.Point(9, 35)
        Me.chk_AllComp.Name = "chk_AllComp"
        Me.chk_AllComp.Size = New System.Drawing.Size(15, 15)
        Me.chk_AllComp.TabIndex = 18
        Me.chk_AllComp.UseVisualStyleBackColor = False
        'dgv_Company
        Me.dgv_Company.AllowUserToAddRows = False
        Me.dgv_Company.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_Company.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Company.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Company.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Company.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Company.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Company.GridDateFormat = Nothing
        Me.dgv_Company.Location = New System.Drawing.Point(0, 31)
        Me.dgv_Company.Name = "dgv_Company"
        Me.dgv_Company.RowHeadersVisible = False
        Me.dgv_Company.Size = New System.Drawing.Size(891, 361)
        Me.dgv_Company.TabIndex = 17
        'Pnl_Company
        Me.Pnl_Company.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Company.Controls.Add(Me.Chk_PrintOptionComp)
        Me.Pnl_Company.Controls.Add(Me.ddl_CompAlign)
        Me.Pnl_Company.Controls.Add(Me.chk_CompNew_Page)
        Me.Pnl_Company.Controls.Add(Me.Lbl_CompAlign)
        Me.Pnl_Company.Controls.Add(Me.chk_CompAddress)
        Me.Pnl_Company.Location = New System.Drawing.Point(5, 319)
        Me.Pnl_Company.Name = "Pnl_Company"
        Me.Pnl_Company.Size = New System.Drawing.Size(119, 35)
        Me.Pnl_Company.TabIndex = 31
        Me.Pnl_Company.Visible = False
        'Chk_PrintOptionComp
        Me.Chk_PrintOptionComp.Appearance = System.Windows.Forms.Appearance.Button
        Me.Chk_PrintOptionComp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Chk_PrintOptionComp.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Highlight
        Me.Chk_PrintOptionComp.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Chk_PrintOptionComp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_PrintOptionComp.ForeColor = System.Drawing.Color.White
        Me.Chk_PrintOptionComp.Location = New System.Drawing.Point(0, 0)
        Me.Chk_PrintOptionComp.Name = "Chk_PrintOptionComp"
        Me.Chk_PrintOptionComp.Size = New System.Drawing.Size(116, 33)
        Me.Chk_PrintOptionComp.TabIndex = 34
        Me.Chk_PrintOptionComp.Text = "Print Option (>>)"
        Me.Chk_PrintOptionComp.UseVisualStyleBackColor = False
        'ddl_CompAlign
        Me.ddl_CompAlign.FormattingEnabled = True
        Me.ddl_CompAlign.Items.AddRange(New Object() {"Left", "Right", "Center"})
        Me.ddl_CompAlign.Location = New System.Drawing.Point(510, 19)
        Me.ddl_CompAlign.Name = "ddl_CompAlign"
        Me.ddl_CompAlign.Size = New System.Drawing.Size(83, 22)
        Me.ddl_CompAlign.TabIndex = 32
        'chk_CompNew_Page
        Me.chk_CompNew_Page.AutoSize = True
        Me.chk_CompNew_Page.Location = New System.Drawing.Point(289, 1)
        Me.chk_CompNew_Page.Name = "chk_CompNew_Page"
        Me.chk_CompNew_Page.Size = New System.Drawing.Size(184, 18)
        Me.chk_CompNew_Page.TabIndex = 0
        Me.chk_CompNew_Page.Text = "Each Company on New Page"
        Me.chk_CompNew_Page.UseVisualStyleBackColor = True
        'Lbl_CompAlign
        Me.Lbl_CompAlign.AutoSize = True
        Me.Lbl_CompAlign.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_CompAlign.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CompAlign.ForeColor = System.Drawing.Color.Black
        Me.Lbl_CompAlign.Location = New System.Drawing.Point(507, 3)
        Me.Lbl_CompAlign.Name = "Lbl_CompAlign"
        Me.Lbl_CompAlign.Size = New System.Drawing.Size(119, 14)
        Me.Lbl_CompAlign.TabIndex = 31
        Me.Lbl_CompAlign.Text = "Horizontal Alignment"
        Me.Lbl_CompAlign.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'chk_CompAddress
        Me.chk_CompAddress.AutoSize = True
        Me.chk_CompAddress.Location = New System.Drawing.Point(289, 21)
        Me.chk_CompAddress.Name = "chk_CompAddress"
        Me.chk_CompAddress.Size = New System.Drawing.Size(172, 18)
        Me.chk_CompAddress.TabIndex = 1
        Me.chk_CompAddress.Text = "Print Communication Detail"
        Me.chk_CompAddress.UseVisualStyleBackColor = True
        'tp_Department
        Me.tp_Department.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Department.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Department.Controls.Add(Me.Lbl_SearchDept)
        Me.tp_Department.Controls.Add(Me.btn_ClarDept)
        Me.tp_Department.Controls.Add(Me.txt_SearchDept)
        Me.tp_Department.Controls.Add(Me.chk_AllDept)
        Me.tp_Department.Controls.Add(Me.dgv_Department)
        Me.tp_Department.Location = New System.Drawing.Point(4, 29)
        Me.tp_Department.Name = "tp_Department"
        Me.tp_Department.Size = New System.Drawing.Size(891, 388)
        Me.tp_Department.TabIndex = 3
        Me.tp_Department.Text = " Department     "
        Me.tp_Department.ToolTipText = "Select Department"
        'Lbl_SearchDept
        Me.Lbl_SearchDept.AutoSize = True
        Me.Lbl_SearchDept.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SearchDept.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchDept.ForeColor = System.Drawing.Color.White
        Me.Lbl_SearchDept.Location = New System.Drawing.Point(190, 9)
        Me.Lbl_SearchDept.Name = "Lbl_SearchDept"
        Me.Lbl_SearchDept.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchDept.TabIndex = 33
        Me.Lbl_SearchDept.Text = "Search"
        Me.Lbl_SearchDept.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'btn_ClarDept
        Me.btn_ClarDept.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClarDept.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClarDept.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClarDept.ForeColor = System.Drawing.Color.White
        Me.btn_ClarDept.Image = My.Resources.Resources.cross_script
        Me.btn_ClarDept.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClarDept.Location = New System.Drawing.Point(2, 6)
        Me.btn_ClarDept.Name = "btn_ClarDept"
        Me.btn_ClarDept.Size = New System.Drawing.Size(26, 20)
        Me.btn_ClarDept.TabIndex = 32
        Me.btn_ClarDept.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClarDept.UseVisualStyleBackColor = False
        'txt_SearchDept
        Me.txt_SearchDept.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.CaseSensitive
        Me.txt_SearchDept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchDept.CustomInputTypeString = Nothing
        Me.txt_SearchDept.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchDept.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchDept.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDept.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchDept.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphabatesWithSpace
        Me.txt_SearchDept.IsValidated = False
        Me.txt_SearchDept.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDept.Location = New System.Drawing.Point(29, 5)
        Me.txt_SearchDept.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchDept.MandatoryField = False
        Me.txt_SearchDept.MaxLength = 20
        Me.txt_SearchDept.Name = "txt_SearchDept"
        Me.txt_SearchDept.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NotApplicable
        Me.txt_SearchDept.RegularExpression = Nothing
        Me.txt_SearchDept.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchDept.ShowMessage = True
        Me.txt_SearchDept.Size = New System.Drawing.Size(155, 22)
        Me.txt_SearchDept.TabIndex = 31
        'chk_AllDept
        Me.chk_AllDept.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllDept.Checked = True
        Me.chk_AllDept.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllDept.ForeColor = System.Drawing.Color.Black
        Me.chk_AllDept.Location = New System.Drawing.Point(9, 35)
        Me.chk_AllDept.Name = "chk_AllDept"
        Me.chk_AllDept.Size = New System.Drawing.Size(15, 18)
        Me.chk_AllDept.TabIndex = 17
        Me.chk_AllDept.UseVisualStyleBackColor = False
        'dgv_Department
        Me.dgv_Department.AllowUserToAddRows = False
        Me.dgv_Department.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Department.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Department.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Department.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Department.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Department.GridDateFormat = Nothing
        Me.dgv_Department.Location = New System.Drawing.Point(0, 31)
        Me.dgv_Department.Name = "dgv_Department"
        Me.dgv_Department.RowHeadersVisible = False
        Me.dgv_Department.Size = New System.Drawing.Size(891, 361)
        Me.dgv_Department.TabIndex = 16
        'tp_Designation
        Me.tp_Designation.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Designation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Designation.Controls.Add(Me.Lbl_SearchDesig)
        Me.tp_Designation.Controls.Add(Me.btn_ClearDesig)
        Me.tp_Designation.Controls.Add(Me.txt_SearchDesig)
        Me.tp_Designation.Controls.Add(Me.chk_AllDesig)
        Me.tp_Designation.Controls.Add(Me.dgv_Designation)
        Me.tp_Designation.Location = New System.Drawing.Point(4, 29)
        Me.tp_Designation.Name = "tp_Designation"
        Me.tp_Designation.Size = New System.Drawing.Size(891, 388)
        Me.tp_Designation.TabIndex = 4
        Me.tp_Designation.Text = " Designation  "
        Me.tp_Designation.ToolTipText = "Select Designation"
        'Lbl_SearchDesig
        Me.Lbl_SearchDesig.AutoSize = True
        Me.Lbl_SearchDesig.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SearchDesig.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchDesig.ForeColor = System.Drawing.Color.White
        Me.Lbl_SearchDesig.Location = New System.Drawing.Point(190, 9)
        Me.Lbl_SearchDesig.Name = "Lbl_SearchDesig"
        Me.Lbl_SearchDesig.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchDesig.TabIndex = 38
        Me.Lbl_SearchDesig.Text = "Search"
        Me.Lbl_SearchDesig.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'btn_ClearDesig
        Me.btn_ClearDesig.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearDesig.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearDesig.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearDesig.ForeColor = System.Drawing.Color.White
        Me.btn_ClearDesig.Image = My.Resources.Resources.cross_script
        Me.btn_ClearDesig.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearDesig.Location = New System.Drawing.Point(2, 6)
        Me.btn_ClearDesig.Name = "btn_ClearDesig"
        Me.btn_ClearDesig.Size = New System.Drawing.Size(26, 20)
        Me.btn_ClearDesig.TabIndex = 37
        Me.btn_ClearDesig.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearDesig.UseVisualStyleBackColor = False
        'txt_SearchDesig
        Me.txt_SearchDesig.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.CaseSensitive
        Me.txt_SearchDesig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchDesig.CustomInputTypeString = Nothing
        Me.txt_SearchDesig.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchDesig.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchDesig.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDesig.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchDesig.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphabatesWithSpace
        Me.txt_SearchDesig.IsValidated = False
        Me.txt_SearchDesig.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDesig.Location = New System.Drawing.Point(29, 5)
        Me.txt_SearchDesig.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchDesig.MandatoryField = False
        Me.txt_SearchDesig.MaxLength = 20
        Me.txt_SearchDesig.Name = "txt_SearchDesig"
        Me.txt_SearchDesig.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NotApplicable
        Me.txt_SearchDesig.RegularExpression = Nothing
        Me.txt_SearchDesig.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchDesig.ShowMessage = True
        Me.txt_SearchDesig.Size = New System.Drawing.Size(155, 22)
        Me.txt_SearchDesig.TabIndex = 36
        'chk_AllDesig
        Me.chk_AllDesig.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllDesig.Checked = True
        Me.chk_AllDesig.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllDesig.ForeColor = System.Drawing.Color.Black
        Me.chk_AllDesig.Location = New System.Drawing.Point(9, 35)
        Me.chk_AllDesig.Name = "chk_AllDesig"
        Me.chk_AllDesig.Size = New System.Drawing.Size(15, 18)
        Me.chk_AllDesig.TabIndex = 35
        Me.chk_AllDesig.UseVisualStyleBackColor = False
        'dgv_Designation
        Me.dgv_Designation.AllowUserToAddRows = False
        Me.dgv_Designation.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Designation.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Designation.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Designation.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Designation.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Designation.GridDateFormat = Nothing
        Me.dgv_Designation.Location = New System.Drawing.Point(0, 31)
        Me.dgv_Designation.Name = "dgv_Designation"
        Me.dgv_Designation.RowHeadersVisible = False
        Me.dgv_Designation.Size = New System.Drawing.Size(891, 361)
        Me.dgv_Designation.TabIndex = 34
        'tp_Grade
        Me.tp_Grade.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Grade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Grade.Controls.Add(Me.Lbl_SearchGrade)
        Me.tp_Grade.Controls.Add(Me.btn_ClearGrade)
        Me.tp_Grade.Controls.Add(Me.txt_SearchGrade)
        Me.tp_Grade.Controls.Add(Me.chk_AllGrade)
        Me.tp_Grade.Controls.Add(Me.dgv_Grade)
        Me.tp_Grade.Location = New System.Drawing.Point(4, 29)
        Me.tp_Grade.Name = "tp_Grade"
        Me.tp_Grade.Size = New System.Drawing.Size(891, 388)
        Me.tp_Grade.TabIndex = 5
        Me.tp_Grade.Text = " Grade   "
        Me.tp_Grade.ToolTipText = "Select Grade"
        'Lbl_SearchGrade
        Me.Lbl_SearchGrade.AutoSize = True
        Me.Lbl_SearchGrade.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SearchGrade.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchGrade.ForeColor = System.Drawing.Color.White
        Me.Lbl_SearchGrade.Location = New System.Drawing.Point(190, 9)
        Me.Lbl_SearchGrade.Name = "Lbl_SearchGrade"
        Me.Lbl_SearchGrade.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchGrade.TabIndex = 38
        Me.Lbl_SearchGrade.Text = "Search"
        Me.Lbl_SearchGrade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'btn_ClearGrade
        Me.btn_ClearGrade.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearGrade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearGrade.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearGrade.ForeColor = System.Drawing.Color.White
        Me.btn_ClearGrade.Image = My.Resources.Resources.cross_script
        Me.btn_ClearGrade.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearGrade.Location = New System.Drawing.Point(2, 6)
        Me.btn_ClearGrade.Name = "btn_ClearGrade"
        Me.btn_ClearGrade.Size = New System.Drawing.Size(26, 20)
        Me.btn_ClearGrade.TabIndex = 37
        Me.btn_ClearGrade.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearGrade.UseVisualStyleBackColor = False
        'txt_SearchGrade
        Me.txt_SearchGrade.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.CaseSensitive
        Me.txt_SearchGrade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchGrade.CustomInputTypeString = Nothing
        Me.txt_SearchGrade.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchGrade.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchGrade.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchGrade.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchGrade.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphabatesWithSpace
        Me.txt_SearchGrade.IsValidated = False
        Me.txt_SearchGrade.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchGrade.Location = New System.Drawing.Point(29, 5)
        Me.txt_SearchGrade.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchGrade.MandatoryField = False
        Me.txt_SearchGrade.MaxLength = 20
        Me.txt_SearchGrade.Name = "txt_SearchGrade"
        Me.txt_SearchGrade.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NotApplicable
        Me.txt_SearchGrade.RegularExpression = Nothing
        Me.txt_SearchGrade.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchGrade.ShowMessage = True
        Me.txt_SearchGrade.Size = New System.Drawing.Size(155, 22)
        Me.txt_SearchGrade.TabIndex = 36
        'chk_AllGrade
        Me.chk_AllGrade.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllGrade.Checked = True
        Me.chk_AllGrade.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllGrade.ForeColor = System.Drawing.Color.Black
        Me.chk_AllGrade.Location = New System.Drawing.Point(9, 35)
        Me.chk_AllGrade.Name = "chk_AllGrade"
        Me.chk_AllGrade.Size = New System.Drawing.Size(15, 18)
        Me.chk_AllGrade.TabIndex = 35
        Me.chk_AllGrade.UseVisualStyleBackColor = False
        'dgv_Grade
        Me.dgv_Grade.AllowUserToAddRows = False
        Me.dgv_Grade.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_Grade.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Grade.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Grade.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Grade.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Grade.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Grade.GridDateFormat = Nothing
        Me.dgv_Grade.Location = New System.Drawing.Point(0, 31)
        Me.dgv_Grade.Name = "dgv_Grade"
        Me.dgv_Grade.RowHeadersVisible = False
        Me.dgv_Grade.Size = New System.Drawing.Size(891, 361)
        Me.dgv_Grade.TabIndex = 34
        'tp_Shift
        Me.tp_Shift.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Shift.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Shift.Controls.Add(Me.btn_ClearShift)
        Me.tp_Shift.Controls.Add(Me.txt_SearchShift)
        Me.tp_Shift.Controls.Add(Me.chk_AllShift)
        Me.tp_Shift.Controls.Add(Me.dgv_Shift)
        Me.tp_Shift.Controls.Add(Me.btn_ClearShiftGroup)
        Me.tp_Shift.Controls.Add(Me.txt_SearchShiftGroup)
        Me.tp_Shift.Controls.Add(Me.chk_AllShiftGroup)
        Me.tp_Shift.Controls.Add(Me.dgv_ShiftGroup)
        Me.tp_Shift.Location = New System.Drawing.Point(4, 29)
        Me.tp_Shift.Name = "tp_Shift"
        Me.tp_Shift.Size = New System.Drawing.Size(891, 388)
        Me.tp_Shift.TabIndex = 6
        Me.tp_Shift.Text = " Shift   "
        Me.tp_Shift.ToolTipText = "Select Shift & Shift Group"
        'btn_ClearShift
        Me.btn_ClearShift.BackColor = System.Drawing.Color.Transparent
        Me.btn_ClearShift.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearShift.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearShift.ForeColor = System.Drawing.Color.White
        Me.btn_ClearShift.Image = My.Resources.Resources.cross_script
        Me.btn_ClearShift.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearShift.Location = New System.Drawing.Point(382, 6)
        Me.btn_ClearShift.Name = "btn_ClearShift"
        Me.btn_ClearShift.Size = New System.Drawing.Size(26, 20)
        Me.btn_ClearShift.TabIndex = 42
        Me.btn_ClearShift.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearShift.UseVisualStyleBackColor = False
        'txt_SearchShift
        Me.txt_SearchShift.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.CaseSensitive
        Me.txt_SearchShift.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchShift.CustomInputTypeString = Nothing
        Me.txt_SearchShift.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchShift.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchShift.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShift.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchShift.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphabatesWithSpace
        Me.txt_SearchShift.IsValidated = False
        Me.txt_SearchShift.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShift.Location = New System.Drawing.Point(409, 5)
        Me.txt_SearchShift.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchShift.MandatoryField = False
        Me.txt_SearchShift.MaxLength = 20
        Me.txt_SearchShift.Name = "txt_SearchShift"
        Me.txt_SearchShift.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NotApplicable
        Me.txt_SearchShift.RegularExpression = Nothing
        Me.txt_SearchShift.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchShift.ShowMessage = True
        Me.txt_SearchShift.Size = New System.Drawing.Size(145, 22)
        Me.txt_SearchShift.TabIndex = 41
        'chk_AllShift
        Me.chk_AllShift.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllShift.Checked = True
        Me.chk_AllShift.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllShift.ForeColor = System.Drawing.Color.Black
        Me.chk_AllShift.Location = New System.Drawing.Point(382, 35)
        Me.chk_AllShift.Name = "chk_AllShift"
        Me.chk_AllShift.Size = New System.Drawing.Size(15, 18)
        Me.chk_AllShift.TabIndex = 40
        Me.chk_AllShift.UseVisualStyleBackColor = False
        'dgv_Shift
        Me.dgv_Shift.AllowUserToAddRows = False
        Me.dgv_Shift.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Shift.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Shift.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Shift.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Shift.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Shift.GridDateFormat = Nothing
        Me.dgv_Shift.Location = New System.Drawing.Point(373, 31)
        Me.dgv_Shift.Name = "dgv_Shift"
        Me.dgv_Shift.RowHeadersVisible = False
        Me.dgv_Shift.Size = New System.Drawing.Size(519, 361)
        Me.dgv_Shift.TabIndex = 39
        'btn_ClearShiftGroup
        Me.btn_ClearShiftGroup.BackColor = System.Drawing.Color.Transparent
        Me.btn_ClearShiftGroup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearShiftGroup.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearShiftGroup.ForeColor = System.Drawing.Color.White
        Me.btn_ClearShiftGroup.Image = My.Resources.Resources.cross_script
        Me.btn_ClearShiftGroup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearShiftGroup.Location = New System.Drawing.Point(2, 6)
        Me.btn_ClearShiftGroup.Name = "btn_ClearShiftGroup"
        Me.btn_ClearShiftGroup.Size = New System.Drawing.Size(26, 20)
        Me.btn_ClearShiftGroup.TabIndex = 37
        Me.btn_ClearShiftGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearShiftGroup.UseVisualStyleBackColor = False
        'txt_SearchShiftGroup
        Me.txt_SearchShiftGroup.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.CaseSensitive
        Me.txt_SearchShiftGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchShiftGroup.CustomInputTypeString = Nothing
        Me.txt_SearchShiftGroup.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchShiftGroup.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchShiftGroup.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShiftGroup.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchShiftGroup.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphabatesWithSpace
        Me.txt_SearchShiftGroup.IsValidated = False
        Me.txt_SearchShiftGroup.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShiftGroup.Location = New System.Drawing.Point(29, 5)
        Me.txt_SearchShiftGroup.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchShiftGroup.MandatoryField = False
        Me.txt_SearchShiftGroup.MaxLength = 20
        Me.txt_SearchShiftGroup.Name = "txt_SearchShiftGroup"
        Me.txt_SearchShiftGroup.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NotApplicable
        Me.txt_SearchShiftGroup.RegularExpression = Nothing
        Me.txt_SearchShiftGroup.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchShiftGroup.ShowMessage = True
        Me.txt_SearchShiftGroup.Size = New System.Drawing.Size(145, 22)
        Me.txt_SearchShiftGroup.TabIndex = 36
        'chk_AllShiftGroup
        Me.chk_AllShiftGroup.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllShiftGroup.Checked = True
        Me.chk_AllShiftGroup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllShiftGroup.ForeColor = System.Drawing.Color.Black
        Me.chk_AllShiftGroup.Location = New System.Drawing.Point(9, 35)
        Me.chk_AllShiftGroup.Name = "chk_AllShiftGroup"
        Me.chk_AllShiftGroup.Size = New System.Drawing.Size(15, 18)
        Me.chk_AllShiftGroup.TabIndex = 35
        Me.chk_AllShiftGroup.UseVisualStyleBackColor = False
        'dgv_ShiftGroup
        Me.dgv_ShiftGroup.AllowUserToAddRows = False
        Me.dgv_ShiftGroup.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_ShiftGroup.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_ShiftGroup.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_ShiftGroup.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_ShiftGroup.CellForeColor = System.Drawing.Color.Black
        Me.dgv_ShiftGroup.GridDateFormat = Nothing
        Me.dgv_ShiftGroup.Location = New System.Drawing.Point(0, 31)
        Me.dgv_ShiftGroup.Name = "dgv_ShiftGroup"
        Me.dgv_ShiftGroup.RowHeadersVisible = False
        Me.dgv_ShiftGroup.Size = New System.Drawing.Size(374, 361)
        Me.dgv_ShiftGroup.TabIndex = 34
        'tp_EmpGrp
        Me.tp_EmpGrp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_EmpGrp.Controls.Add(Me.lbl_SearchEmpGrp)
        Me.tp_EmpGrp.Controls.Add(Me.btn_ClearEmpGrp)
        Me.tp_EmpGrp.Controls.Add(Me.txt_SearchEmpGrp)
        Me.tp_EmpGrp.Controls.Add(Me.chk_AllEmpGrp)
        Me.tp_EmpGrp.Controls.Add(Me.dgv_EmpGrp)
        Me.tp_EmpGrp.Location = New System.Drawing.Point(4, 29)
        Me.tp_EmpGrp.Name = "tp_EmpGrp"
        Me.tp_EmpGrp.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_EmpGrp.Size = New System.Drawing.Size(891, 388)
        Me.tp_EmpGrp.TabIndex = 8
        Me.tp_EmpGrp.Text = " Emp Group   "
        Me.tp_EmpGrp.ToolTipText = "Select Employee Group"
        'lbl_SearchEmpGrp
        Me.lbl_SearchEmpGrp.AutoSize = True
        Me.lbl_SearchEmpGrp.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SearchEmpGrp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SearchEmpGrp.ForeColor = System.Drawing.Color.White
        Me.lbl_SearchEmpGrp.Location = New System.Drawing.Point(187, 9)
        Me.lbl_SearchEmpGrp.Name = "lbl_SearchEmpGrp"
        Me.lbl_SearchEmpGrp.Size = New System.Drawing.Size(44, 14)
        Me.lbl_SearchEmpGrp.TabIndex = 48
        Me.lbl_SearchEmpGrp.Text = "Search"
        Me.lbl_SearchEmpGrp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'btn_ClearEmpGrp
        Me.btn_ClearEmpGrp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearEmpGrp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearEmpGrp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearEmpGrp.ForeColor = System.Drawing.Color.White
        Me.btn_ClearEmpGrp.Image = My.Resources.Resources.cross_script
        Me.btn_ClearEmpGrp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearEmpGrp.Location = New System.Drawing.Point(2, 6)
        Me.btn_ClearEmpGrp.Name = "btn_ClearEmpGrp"
        Me.btn_ClearEmpGrp.Size = New System.Drawing.Size(26, 20)
        Me.btn_ClearEmpGrp.TabIndex = 47
        Me.btn_ClearEmpGrp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearEmpGrp.UseVisualStyleBackColor = False
        'txt_SearchEmpGrp
        Me.txt_SearchEmpGrp.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.CaseSensitive
        Me.txt_SearchEmpGrp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchEmpGrp.CustomInputTypeString = Nothing
        Me.txt_SearchEmpGrp.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchEmpGrp.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchEmpGrp.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchEmpGrp.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchEmpGrp.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphabatesWithSpace
        Me.txt_SearchEmpGrp.IsValidated = False
        Me.txt_SearchEmpGrp.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchEmpGrp.Location = New System.Drawing.Point(29, 5)
        Me.txt_SearchEmpGrp.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchEmpGrp.MandatoryField = False
        Me.txt_SearchEmpGrp.MaxLength = 20
        Me.txt_SearchEmpGrp.Name = "txt_SearchEmpGrp"
        Me.txt_SearchEmpGrp.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NotApplicable
        Me.txt_SearchEmpGrp.RegularExpression = Nothing
        Me.txt_SearchEmpGrp.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchEmpGrp.ShowMessage = True
        Me.txt_SearchEmpGrp.Size = New System.Drawing.Size(155, 22)
        Me.txt_SearchEmpGrp.TabIndex = 46
        'chk_AllEmpGrp
        Me.chk_AllEmpGrp.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllEmpGrp.Checked = True
        Me.chk_AllEmpGrp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllEmpGrp.ForeColor = System.Drawing.Color.Black
        Me.chk_AllEmpGrp.Location = New System.Drawing.Point(9, 35)
        Me.chk_AllEmpGrp.Name = "chk_AllEmpGrp"
        Me.chk_AllEmpGrp.Size = New System.Drawing.Size(15, 19)
        Me.chk_AllEmpGrp.TabIndex = 45
        Me.chk_AllEmpGrp.UseVisualStyleBackColor = False
        'dgv_EmpGrp
        Me.dgv_EmpGrp.AllowUserToAddRows = False
        Me.dgv_EmpGrp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_EmpGrp.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_EmpGrp.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_EmpGrp.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_EmpGrp.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_EmpGrp.CellForeColor = System.Drawing.Color.Black
        Me.dgv_EmpGrp.GridDateFormat = Nothing
        Me.dgv_EmpGrp.Location = New System.Drawing.Point(0, 31)
        Me.dgv_EmpGrp.Name = "dgv_EmpGrp"
        Me.dgv_EmpGrp.RowHeadersVisible = False
        Me.dgv_EmpGrp.Size = New System.Drawing.Size(891, 361)
        Me.dgv_EmpGrp.TabIndex = 44
        'tp_PayGrp
        Me.tp_PayGrp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_PayGrp.Controls.Add(Me.lbl_SearchPayGrp)
        Me.tp_PayGrp.Controls.Add(Me.btn_ClearPayGrp)
        Me.tp_PayGrp.Controls.Add(Me.txt_SearchPayGrp)
        Me.tp_PayGrp.Controls.Add(Me.chk_AllPayGrp)
        Me.tp_PayGrp.Controls.Add(Me.dgv_PayGrp)
        Me.tp_PayGrp.Location = New System.Drawing.Point(4, 29)
        Me.tp_PayGrp.Name = "tp_PayGrp"
        Me.tp_PayGrp.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_PayGrp.Size = New System.Drawing.Size(891, 388)
        Me.tp_PayGrp.TabIndex = 9
        Me.tp_PayGrp.Text = " Pay Group   "
        Me.tp_PayGrp.ToolTipText = "Select Pay Group"
        'lbl_SearchPayGrp
        Me.lbl_SearchPayGrp.AutoSize = True
        Me.lbl_SearchPayGrp.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SearchPayGrp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SearchPayGrp.ForeColor = System.Drawing.Color.White
        Me.lbl_SearchPayGrp.Location = New System.Drawing.Point(192, 9)
        Me.lbl_SearchPayGrp.Name = "lbl_SearchPayGrp"
        Me.lbl_SearchPayGrp.Size = New System.Drawing.Size(44, 14)
        Me.lbl_SearchPayGrp.TabIndex = 48
        Me.lbl_SearchPayGrp.Text = "Search"
        Me.lbl_SearchPayGrp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'btn_ClearPayGrp
        Me.btn_ClearPayGrp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearPayGrp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearPayGrp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearPayGrp.ForeColor = System.Drawing.Color.White
        Me.btn_ClearPayGrp.Image = My.Resources.Resources.cross_script
        Me.btn_ClearPayGrp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearPayGrp.Location = New System.Drawing.Point(2, 6)
        Me.btn_ClearPayGrp.Name = "btn_ClearPayGrp"
        Me.btn_ClearPayGrp.Size = New System.Drawing.Size(26, 20)
        Me.btn_ClearPayGrp.TabIndex = 47
        Me.btn_ClearPayGrp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearPayGrp.UseVisualStyleBackColor = False
        'txt_SearchPayGrp
        Me.txt_SearchPayGrp.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.CaseSensitive
        Me.txt_SearchPayGrp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchPayGrp.CustomInputTypeString = Nothing
        Me.txt_SearchPayGrp.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchPayGrp.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchPayGrp.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchPayGrp.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchPayGrp.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphabatesWithSpace
        Me.txt_SearchPayGrp.IsValidated = False
        Me.txt_SearchPayGrp.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchPayGrp.Location = New System.Drawing.Point(29, 5)
        Me.txt_SearchPayGrp.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchPayGrp.MandatoryField = False
        Me.txt_SearchPayGrp.MaxLength = 20
        Me.txt_SearchPayGrp.Name = "txt_SearchPayGrp"
        Me.txt_SearchPayGrp.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NotApplicable
        Me.txt_SearchPayGrp.RegularExpression = Nothing
        Me.txt_SearchPayGrp.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchPayGrp.ShowMessage = True
        Me.txt_SearchPayGrp.Size = New System.Drawing.Size(158, 22)
        Me.txt_SearchPayGrp.TabIndex = 46
        'chk_AllPayGrp
        Me.chk_AllPayGrp.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllPayGrp.Checked = True
        Me.chk_AllPayGrp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllPayGrp.ForeColor = System.Drawing.Color.Black
        Me.chk_AllPayGrp.Location = New System.Drawing.Point(9, 35)
        Me.chk_AllPayGrp.Name = "chk_AllPayGrp"
        Me.chk_AllPayGrp.Size = New System.Drawing.Size(15, 18)
        Me.chk_AllPayGrp.TabIndex = 45
        Me.chk_AllPayGrp.UseVisualStyleBackColor = False
        'dgv_PayGrp
        Me.dgv_PayGrp.AllowUserToAddRows = False
        Me.dgv_PayGrp.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_PayGrp.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_PayGrp.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_PayGrp.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_PayGrp.CellForeColor = System.Drawing.Color.Black
        Me.dgv_PayGrp.GridDateFormat = Nothing
        Me.dgv_PayGrp.Location = New System.Drawing.Point(0, 31)
        Me.dgv_PayGrp.Name = "dgv_PayGrp"
        Me.dgv_PayGrp.RowHeadersVisible = False
        Me.dgv_PayGrp.Size = New System.Drawing.Size(891, 361)
        Me.dgv_PayGrp.TabIndex = 44
        'tp_Employee
        Me.tp_Employee.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Employee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Employee.Controls.Add(Me.chk_AllEmp)
        Me.tp_Employee.Controls.Add(Me.lblNoOfEmp)
        Me.tp_Employee.Controls.Add(Me.lbl_Search)
        Me.tp_Employee.Controls.Add(Me.btn_Clear)
        Me.tp_Employee.Controls.Add(Me.txt_Search)
        Me.tp_Employee.Controls.Add(Me.dgv_EmpList)
        Me.tp_Employee.Location = New System.Drawing.Point(4, 29)
        Me.tp_Employee.Name = "tp_Employee"
        Me.tp_Employee.Size = New System.Drawing.Size(891, 388)
        Me.tp_Employee.TabIndex = 7
        Me.tp_Employee.Text = " Employee        "
        Me.tp_Employee.ToolTipText = "Select Employee"
        'chk_AllEmp
        Me.chk_AllEmp.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllEmp.Checked = True
        Me.chk_AllEmp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllEmp.ForeColor = System.Drawing.Color.Black
        Me.chk_AllEmp.Location = New System.Drawing.Point(541, 6)
        Me.chk_AllEmp.Name = "chk_AllEmp"
        Me.chk_AllEmp.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllEmp.TabIndex = 30
        Me.chk_AllEmp.UseVisualStyleBackColor = False
        'lblNoOfEmp
        Me.lblNoOfEmp.AutoSize = True
        Me.lblNoOfEmp.BackColor = System.Drawing.Color.Transparent
        Me.lblNoOfEmp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoOfEmp.ForeColor = System.Drawing.Color.White
        Me.lblNoOfEmp.Location = New System.Drawing.Point(666, 9)
        Me.lblNoOfEmp.Name = "lblNoOfEmp"
        Me.lblNoOfEmp.Size = New System.Drawing.Size(35, 14)
        Me.lblNoOfEmp.TabIndex = 28
        Me.lblNoOfEmp.Text = "Total"
        Me.lblNoOfEmp.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lbl_Search
        Me.lbl_Search.AutoSize = True
        Me.lbl_Search.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Search.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Search.ForeColor = System.Drawing.Color.White
        Me.lbl_Search.Location = New System.Drawing.Point(181, 9)
        Me.lbl_Search.Name = "lbl_Search"
        Me.lbl_Search.Size = New System.Drawing.Size(44, 14)
        Me.lbl_Search.TabIndex = 27
        Me.lbl_Search.Text = "Search"
        Me.lbl_Search.TextAlign = System.Drawing.ContentAlignment.TopRight
        'btn_Clear
        Me.btn_Clear.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Clear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_Clear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Clear.ForeColor = System.Drawing.Color.White
        Me.btn_Clear.Image = My.Resources.Resources.cross_script
        Me.btn_Clear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Clear.Location = New System.Drawing.Point(2, 6)
        Me.btn_Clear.Name = "btn_Clear"
        Me.btn_Clear.Size = New System.Drawing.Size(26, 20)
        Me.btn_Clear.TabIndex = 25
        Me.btn_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Clear.UseVisualStyleBackColor = False
        'txt_Search
        Me.txt_Search.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.CaseSensitive
        Me.txt_Search.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Search.CustomInputTypeString = Nothing
        Me.txt_Search.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Search.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Search.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.ForeColor = System.Drawing.Color.Black
        Me.txt_Search.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphabatesWithSpace
        Me.txt_Search.IsValidated = False
        Me.txt_Search.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.Location = New System.Drawing.Point(29, 5)
        Me.txt_Search.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Search.MandatoryField = False
        Me.txt_Search.MaxLength = 20
        Me.txt_Search.Name = "txt_Search"
        Me.txt_Search.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NotApplicable
        Me.txt_Search.RegularExpression = Nothing
        Me.txt_Search.RegularExpressionErrorMessage = Nothing
        Me.txt_Search.ShowMessage = True
        Me.txt_Search.Size = New System.Drawing.Size(149, 22)
        Me.txt_Search.TabIndex = 24
        'dgv_EmpList
        Me.dgv_EmpList.AllowUserToAddRows = False
        Me.dgv_EmpList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_EmpList.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_EmpList.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_EmpList.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_EmpList.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_EmpList.CellForeColor = System.Drawing.Color.Black
        Me.dgv_EmpList.GridDateFormat = Nothing
        Me.dgv_EmpList.Location = New System.Drawing.Point(0, 31)
        Me.dgv_EmpList.Name = "dgv_EmpList"
        Me.dgv_EmpList.RowHeadersVisible = False
        Me.dgv_EmpList.Size = New System.Drawing.Size(891, 361)
        Me.dgv_EmpList.TabIndex = 23
        'chk_AllTabs
        Me.chk_AllTabs.AutoSize = True
        Me.chk_AllTabs.Checked = True
        Me.chk_AllTabs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllTabs.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AllTabs.ForeColor = System.Drawing.Color.LimeGreen
        Me.chk_AllTabs.Location = New System.Drawing.Point(788, 43)
        Me.chk_AllTabs.Name = "chk_AllTabs"
        Me.chk_AllTabs.Size = New System.Drawing.Size(112, 18)
        Me.chk_AllTabs.TabIndex = 45
        Me.chk_AllTabs.Text = "Show All Tabs"
        Me.chk_AllTabs.UseVisualStyleBackColor = True
        'frm_ReportCallerPf
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(900, 492)
        Me.Controls.Add(Me.chk_AllTabs)
        Me.Controls.Add(Me.TC_Filteration)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ddl_Branch)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_ReportCallerPf"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.TC_Filteration.ResumeLayout(False)
        Me.tp_Main.ResumeLayout(False)
        Me.tp_Main.PerformLayout()
        Me.tc_rptType.ResumeLayout(False)
        Me.tp_monthly.ResumeLayout(False)
        Me.tp_monthly.PerformLayout()
        Me.pnl_PfChallan.ResumeLayout(False)
        Me.pnl_PfChallan.PerformLayout()
        Me.tp_annually.ResumeLayout(False)
        Me.tp_annually.PerformLayout()
        Me.tp_forms.ResumeLayout(False)
        Me.tp_forms.PerformLayout()
        Me.tp_EReturn.ResumeLayout(False)
        Me.tp_EReturn.PerformLayout()
        Me.tp_Company.ResumeLayout(False)
        Me.tp_Company.PerformLayout()
        CType(Me.dgv_Company, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pnl_Company.ResumeLayout(False)
        Me.Pnl_Company.PerformLayout()
        Me.tp_Department.ResumeLayout(False)
        Me.tp_Department.PerformLayout()
        CType(Me.dgv_Department, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Designation.ResumeLayout(False)
        Me.tp_Designation.PerformLayout()
        CType(Me.dgv_Designation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Grade.ResumeLayout(False)
        Me.tp_Grade.PerformLayout()
        CType(Me.dgv_Grade, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Shift.ResumeLayout(False)
        Me.tp_Shift.PerformLayout()
        CType(Me.dgv_Shift, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_ShiftGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_EmpGrp.ResumeLayout(False)
        Me.tp_EmpGrp.PerformLayout()
        CType(Me.dgv_EmpGrp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_PayGrp.ResumeLayout(False)
        Me.tp_PayGrp.PerformLayout()
        CType(Me.dgv_PayGrp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Employee.ResumeLayout(False)
        Me.tp_Employee.PerformLayout()
        CType(Me.dgv_EmpList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
