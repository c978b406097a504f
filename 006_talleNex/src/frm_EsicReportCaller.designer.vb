Partial Class frm_EsicReportCaller
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_EsicReportCaller))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.Lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Generate = New System.Windows.Forms.Button()
        Me.ddl_Branch = New CustomComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tp_Employee = New System.Windows.Forms.TabPage()
        Me.lblNoOfEmp = New System.Windows.Forms.Label()
        Me.lbl_Search = New System.Windows.Forms.Label()
        Me.btn_Clear = New System.Windows.Forms.Button()
        Me.txt_Search = New CustomTextBox.CustomTextBox(Me.components)
        Me.dgv_EmpList = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_PayGrp = New System.Windows.Forms.TabPage()
        Me.lbl_SearchPayGrp = New System.Windows.Forms.Label()
        Me.btn_ClearPayGrp = New System.Windows.Forms.Button()
        Me.txt_SearchPayGrp = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllPayGrp = New System.Windows.Forms.CheckBox()
        Me.dgv_PayGrp = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_EmpGrp = New System.Windows.Forms.TabPage()
        Me.lbl_SearchEmpGrp = New System.Windows.Forms.Label()
        Me.btn_ClearEmpGrp = New System.Windows.Forms.Button()
        Me.txt_SearchEmpGrp = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllEmpGrp = New System.Windows.Forms.CheckBox()
        Me.dgv_EmpGrp = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Grade = New System.Windows.Forms.TabPage()
        Me.Lbl_SearchGrade = New System.Windows.Forms.Label()
        Me.btn_ClearGrade = New System.Windows.Forms.Button()
        Me.txt_SearchGrade = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllGrade = New System.Windows.Forms.CheckBox()
        Me.dgv_Grade = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Designation = New System.Windows.Forms.TabPage()
        Me.Lbl_SearchDesig = New System.Windows.Forms.Label()
        Me.btn_ClearDesig = New System.Windows.Forms.Button()
        Me.txt_SearchDesig = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllDesig = New System.Windows.Forms.CheckBox()
        Me.dgv_Designation = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Department = New System.Windows.Forms.TabPage()
        Me.Lbl_SearchDept = New System.Windows.Forms.Label()
        Me.btn_ClarDept = New System.Windows.Forms.Button()
        Me.txt_SearchDept = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllDept = New System.Windows.Forms.CheckBox()
        Me.dgv_Department = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Company = New System.Windows.Forms.TabPage()
        Me.Lbl_SearchComp = New System.Windows.Forms.Label()
        Me.btn_ClearComp = New System.Windows.Forms.Button()
        Me.txt_SearchComp = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllComp = New System.Windows.Forms.CheckBox()
        Me.dgv_Company = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Main = New System.Windows.Forms.TabPage()
        Me.tc_rptType = New System.Windows.Forms.TabControl()
        Me.tp_Monthly = New System.Windows.Forms.TabPage()
        Me.btn_Browse = New System.Windows.Forms.Button()
        Me.rbtn_eReturn = New System.Windows.Forms.RadioButton()
        Me.txt_BrowsePath = New CustomTextBox.CustomTextBox(Me.components)
        Me.Lbl_Rect1 = New System.Windows.Forms.Label()
        Me.pnl_EsicChallan = New System.Windows.Forms.Panel()
        Me.ddl_BankHeader = New CustomComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ddl_PaymentType = New CustomComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtp_ChequeDt = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtp_PaymentDt = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_ChequeNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txt_DepositorName = New CustomTextBox.CustomTextBox(Me.components)
        Me.ddl_Bank = New CustomComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.rbtn_Challan = New System.Windows.Forms.RadioButton()
        Me.rbtn_DeptWise = New System.Windows.Forms.RadioButton()
        Me.rbtn_EmpWise = New System.Windows.Forms.RadioButton()
        Me.rbtn_ComWise = New System.Windows.Forms.RadioButton()
        Me.rbtn_BranchWise = New System.Windows.Forms.RadioButton()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.RectangleShape3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.tp_HalfYr = New System.Windows.Forms.TabPage()
        Me.rbtn_form5 = New System.Windows.Forms.RadioButton()
        Me.rbtn_Form7 = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.RectangleShape4 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.tp_Other = New System.Windows.Forms.TabPage()
        Me.rbtn_Esic_TIC = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.rbtn_Form1 = New System.Windows.Forms.RadioButton()
        Me.rbtn_Form2 = New System.Windows.Forms.RadioButton()
        Me.rbtn_Form53 = New System.Windows.Forms.RadioButton()
        Me.rbtn_Form3 = New System.Windows.Forms.RadioButton()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.RectangleShape5 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.chk_AllEmp = New System.Windows.Forms.CheckBox()
        Me.ddl_GroupBy = New System.Windows.Forms.ComboBox()
        Me.Lbl_GroupBy = New System.Windows.Forms.Label()
        Me.ddl_FilterBy = New System.Windows.Forms.ComboBox()
        Me.Lbl_FilterBy = New System.Windows.Forms.Label()
        Me.dtp_From = New CustomDateTimePicker()
        Me.Lbl_DateTill = New System.Windows.Forms.Label()
        Me.dtp_Till = New CustomDateTimePicker()
        Me.Lbl_FromDate = New System.Windows.Forms.Label()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.TC_Filteration = New System.Windows.Forms.TabControl()
        Me.tp_Shift = New System.Windows.Forms.TabPage()
        Me.lbl_SearchShift = New System.Windows.Forms.Label()
        Me.Lbl_SearchShiftGrp = New System.Windows.Forms.Label()
        Me.btn_ClearShift = New System.Windows.Forms.Button()
        Me.txt_SearchShift = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllShift = New System.Windows.Forms.CheckBox()
        Me.dgv_Shift = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_ClearShiftGroup = New System.Windows.Forms.Button()
        Me.txt_SearchShiftGroup = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllShiftGroup = New System.Windows.Forms.CheckBox()
        Me.dgv_ShiftGroup = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.chk_AllTabs = New System.Windows.Forms.CheckBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.pnl_Header.SuspendLayout()
        Me.tp_Employee.SuspendLayout()
        CType(Me.dgv_EmpList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_PayGrp.SuspendLayout()
        CType(Me.dgv_PayGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_EmpGrp.SuspendLayout()
        CType(Me.dgv_EmpGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Grade.SuspendLayout()
        CType(Me.dgv_Grade, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Designation.SuspendLayout()
        CType(Me.dgv_Designation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Department.SuspendLayout()
        CType(Me.dgv_Department, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Company.SuspendLayout()
        CType(Me.dgv_Company, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Main.SuspendLayout()
        Me.tc_rptType.SuspendLayout()
        Me.tp_Monthly.SuspendLayout()
        Me.pnl_EsicChallan.SuspendLayout()
        Me.tp_HalfYr.SuspendLayout()
        Me.tp_Other.SuspendLayout()
        Me.TC_Filteration.SuspendLayout()
        Me.tp_Shift.SuspendLayout()
        CType(Me.dgv_Shift, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_ShiftGroup, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnl_Header.TabIndex = 2
        'Lbl_Header
        Me.Lbl_Header.AutoSize = True
        Me.Lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Header.ForeColor = System.Drawing.Color.White
        Me.Lbl_Header.Location = New System.Drawing.Point(5, 7)
        Me.Lbl_Header.Name = "Lbl_Header"
        Me.Lbl_Header.Size = New System.Drawing.Size(95, 19)
        Me.Lbl_Header.TabIndex = 12
        Me.Lbl_Header.Text = "ESIC Report"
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
        Me.ddl_Branch.BorderStyle = CustomComboBox.TipiBordi.Bounds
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
        Me.ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.AutoComplete
        Me.ddl_Branch.DropDownWidth = 141
        Me.ddl_Branch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_Branch.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Branch.GridLineHorizontal = False
        Me.ddl_Branch.GridLineVertical = False
        Me.ddl_Branch.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Branch.HighlightBorderOnMouseEvents = True
        Me.ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
        Me.ddl_Branch.Location = New System.Drawing.Point(197, 41)
        Me.ddl_Branch.ManagingFastMouseMoving = True
        Me.ddl_Branch.ManagingFastMouseMovingInterval = 30
        Me.ddl_Branch.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_Branch.Name = "ddl_Branch"
        Me.ddl_Branch.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Branch.SelectedItem = Nothing
        Me.ddl_Branch.SelectedValue = Nothing
        Me.ddl_Branch.Size = New System.Drawing.Size(314, 23)
        Me.ddl_Branch.TabIndex = 40
        'Label1
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(111, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 14)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Select Branch"
        'tp_Employee
        Me.tp_Employee.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Employee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Employee.Controls.Add(Me.lblNoOfEmp)
        Me.tp_Employee.Controls.Add(Me.lbl_Search)
        Me.tp_Employee.Controls.Add(Me.btn_Clear)
        Me.tp_Employee.Controls.Add(Me.txt_Search)
        Me.tp_Employee.Controls.Add(Me.dgv_EmpList)
        Me.tp_Employee.Location = New System.Drawing.Point(4, 29)
        Me.tp_Employee.Name = "tp_Employee"
        Me.tp_Employee.Size = New System.Drawing.Size(891, 388)
        Me.tp_Employee.TabIndex = 7
        Me.tp_Employee.Text = " Employee          "
        Me.tp_Employee.ToolTipText = "Select Employee"
        'lblNoOfEmp
        Me.lblNoOfEmp.AutoSize = True
        Me.lblNoOfEmp.BackColor = System.Drawing.Color.Transparent
        Me.lblNoOfEmp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoOfEmp.ForeColor = System.Drawing.Color.White
        Me.lblNoOfEmp.Location = New System.Drawing.Point(616, 9)
        Me.lblNoOfEmp.Name = "lblNoOfEmp"
        Me.lblNoOfEmp.Size = New System.Drawing.Size(35, 14)
        Me.lblNoOfEmp.TabIndex = 29
        Me.lblNoOfEmp.Text = "Total"
        Me.lblNoOfEmp.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lbl_Search
        Me.lbl_Search.AutoSize = True
        Me.lbl_Search.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Search.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Search.ForeColor = System.Drawing.Color.White
        Me.lbl_Search.Location = New System.Drawing.Point(189, 10)
        Me.lbl_Search.Name = "lbl_Search"
        Me.lbl_Search.Size = New System.Drawing.Size(40, 13)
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
        Me.txt_Search.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Custom
        Me.txt_Search.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Search.CustomInputTypeString = Nothing
        Me.txt_Search.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Search.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Search.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.ForeColor = System.Drawing.Color.Black
        Me.txt_Search.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.All
        Me.txt_Search.IsValidated = False
        Me.txt_Search.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.Location = New System.Drawing.Point(30, 5)
        Me.txt_Search.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Search.MandatoryField = False
        Me.txt_Search.MaxLength = 20
        Me.txt_Search.Name = "txt_Search"
        Me.txt_Search.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.zero
        Me.txt_Search.RegularExpression = Nothing
        Me.txt_Search.RegularExpressionErrorMessage = Nothing
        Me.txt_Search.ShowMessage = True
        Me.txt_Search.Size = New System.Drawing.Size(155, 22)
        Me.txt_Search.TabIndex = 24
        'dgv_EmpList
        Me.dgv_EmpList.AllowUserToAddRows = False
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
        'lbl_SearchPayGrp
        Me.lbl_SearchPayGrp.AutoSize = True
        Me.lbl_SearchPayGrp.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SearchPayGrp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SearchPayGrp.ForeColor = System.Drawing.Color.White
        Me.lbl_SearchPayGrp.Location = New System.Drawing.Point(190, 9)
        Me.lbl_SearchPayGrp.Name = "lbl_SearchPayGrp"
        Me.lbl_SearchPayGrp.Size = New System.Drawing.Size(44, 14)
        Me.lbl_SearchPayGrp.TabIndex = 43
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
        Me.btn_ClearPayGrp.TabIndex = 42
        Me.btn_ClearPayGrp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearPayGrp.UseVisualStyleBackColor = False
        'txt_SearchPayGrp
        Me.txt_SearchPayGrp.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Custom
        Me.txt_SearchPayGrp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchPayGrp.CustomInputTypeString = Nothing
        Me.txt_SearchPayGrp.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchPayGrp.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchPayGrp.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchPayGrp.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchPayGrp.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.All
        Me.txt_SearchPayGrp.IsValidated = False
        Me.txt_SearchPayGrp.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchPayGrp.Location = New System.Drawing.Point(30, 5)
        Me.txt_SearchPayGrp.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchPayGrp.MandatoryField = False
        Me.txt_SearchPayGrp.MaxLength = 20
        Me.txt_SearchPayGrp.Name = "txt_SearchPayGrp"
        Me.txt_SearchPayGrp.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.zero
        Me.txt_SearchPayGrp.RegularExpression = Nothing
        Me.txt_SearchPayGrp.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchPayGrp.ShowMessage = True
        Me.txt_SearchPayGrp.Size = New System.Drawing.Size(155, 22)
        Me.txt_SearchPayGrp.TabIndex = 41
        'chk_AllPayGrp
        Me.chk_AllPayGrp.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllPayGrp.Checked = True
        Me.chk_AllPayGrp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllPayGrp.ForeColor = System.Drawing.Color.Black
        Me.chk_AllPayGrp.Location = New System.Drawing.Point(9, 35)
        Me.chk_AllPayGrp.Name = "chk_AllPayGrp"
        Me.chk_AllPayGrp.Size = New System.Drawing.Size(15, 18)
        Me.chk_AllPayGrp.TabIndex = 40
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
        Me.dgv_PayGrp.TabIndex = 39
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
        'lbl_SearchEmpGrp
        Me.lbl_SearchEmpGrp.AutoSize = True
        Me.lbl_SearchEmpGrp.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SearchEmpGrp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SearchEmpGrp.ForeColor = System.Drawing.Color.White
        Me.lbl_SearchEmpGrp.Location = New System.Drawing.Point(189, 9)
        Me.lbl_SearchEmpGrp.Name = "lbl_SearchEmpGrp"
        Me.lbl_SearchEmpGrp.Size = New System.Drawing.Size(44, 14)
        Me.lbl_SearchEmpGrp.TabIndex = 43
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
        Me.btn_ClearEmpGrp.TabIndex = 42
        Me.btn_ClearEmpGrp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearEmpGrp.UseVisualStyleBackColor = False
        'txt_SearchEmpGrp
        Me.txt_SearchEmpGrp.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Custom
        Me.txt_SearchEmpGrp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchEmpGrp.CustomInputTypeString = Nothing
        Me.txt_SearchEmpGrp.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchEmpGrp.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchEmpGrp.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchEmpGrp.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchEmpGrp.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.All
        Me.txt_SearchEmpGrp.IsValidated = False
        Me.txt_SearchEmpGrp.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchEmpGrp.Location = New System.Drawing.Point(30, 5)
        Me.txt_SearchEmpGrp.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchEmpGrp.MandatoryField = False
        Me.txt_SearchEmpGrp.MaxLength = 20
        Me.txt_SearchEmpGrp.Name = "txt_SearchEmpGrp"
        Me.txt_SearchEmpGrp.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.zero
        Me.txt_SearchEmpGrp.RegularExpression = Nothing
        Me.txt_SearchEmpGrp.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchEmpGrp.ShowMessage = True
        Me.txt_SearchEmpGrp.Size = New System.Drawing.Size(155, 22)
        Me.txt_SearchEmpGrp.TabIndex = 41
        'chk_AllEmpGrp
        Me.chk_AllEmpGrp.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllEmpGrp.Checked = True
        Me.chk_AllEmpGrp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllEmpGrp.ForeColor = System.Drawing.Color.Black
        Me.chk_AllEmpGrp.Location = New System.Drawing.Point(9, 35)
        Me.chk_AllEmpGrp.Name = "chk_AllEmpGrp"
        Me.chk_AllEmpGrp.Size = New System.Drawing.Size(15, 18)
        Me.chk_AllEmpGrp.TabIndex = 40
        Me.chk_AllEmpGrp.UseVisualStyleBackColor = False
        'dgv_EmpGrp
        Me.dgv_EmpGrp.AllowUserToAddRows = False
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
        Me.dgv_EmpGrp.TabIndex = 39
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
        Me.tp_Grade.Text = " Grade     "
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
        Me.txt_SearchGrade.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Custom
        Me.txt_SearchGrade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchGrade.CustomInputTypeString = Nothing
        Me.txt_SearchGrade.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchGrade.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchGrade.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchGrade.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchGrade.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.All
        Me.txt_SearchGrade.IsValidated = False
        Me.txt_SearchGrade.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchGrade.Location = New System.Drawing.Point(30, 5)
        Me.txt_SearchGrade.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchGrade.MandatoryField = False
        Me.txt_SearchGrade.MaxLength = 20
        Me.txt_SearchGrade.Name = "txt_SearchGrade"
        Me.txt_SearchGrade.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.zero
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
        Me.tp_Designation.Text = " Designation    "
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
        Me.txt_SearchDesig.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Custom
        Me.txt_SearchDesig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchDesig.CustomInputTypeString = Nothing
        Me.txt_SearchDesig.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchDesig.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchDesig.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDesig.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchDesig.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.All
        Me.txt_SearchDesig.IsValidated = False
        Me.txt_SearchDesig.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDesig.Location = New System.Drawing.Point(30, 5)
        Me.txt_SearchDesig.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchDesig.MandatoryField = False
        Me.txt_SearchDesig.MaxLength = 20
        Me.txt_SearchDesig.Name = "txt_SearchDesig"
        Me.txt_SearchDesig.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.zero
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
        Me.txt_SearchDept.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Custom
        Me.txt_SearchDept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchDept.CustomInputTypeString = Nothing
        Me.txt_SearchDept.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchDept.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchDept.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDept.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchDept.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.All
        Me.txt_SearchDept.IsValidated = False
        Me.txt_SearchDept.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDept.Location = New System.Drawing.Point(30, 5)
        Me.txt_SearchDept.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchDept.MandatoryField = False
        Me.txt_SearchDept.MaxLength = 20
        Me.txt_SearchDept.Name = "txt_SearchDept"
        Me.txt_SearchDept.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.zero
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
        'tp_Company
        Me.tp_Company.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Company.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Company.Controls.Add(Me.Lbl_SearchComp)
        Me.tp_Company.Controls.Add(Me.btn_ClearComp)
        Me.tp_Company.Controls.Add(Me.txt_SearchComp)
        Me.tp_Company.Controls.Add(Me.chk_AllComp)
        Me.tp_Company.Controls.Add(Me.dgv_Company)
        Me.tp_Company.Location = New System.Drawing.Point(4, 29)
        Me.tp_Company.Name = "tp_Company"
        Me.tp_Company.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_Company.Size = New System.Drawing.Size(891, 388)
        Me.tp_Company.TabIndex = 1
        Me.tp_Company.Text = " Company      "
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
        Me.txt_SearchComp.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Custom
        Me.txt_SearchComp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchComp.CustomInputTypeString = Nothing
        Me.txt_SearchComp.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchComp.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchComp.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchComp.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchComp.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.All
        Me.txt_SearchComp.IsValidated = False
        Me.txt_SearchComp.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchComp.Location = New System.Drawing.Point(30, 5)
        Me.txt_SearchComp.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchComp.MandatoryField = False
        Me.txt_SearchComp.MaxLength = 20
        Me.txt_SearchComp.Name = "txt_SearchComp"
        Me.txt_SearchComp.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.zero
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
        Me.chk_AllComp.Size = New System.Drawing.Size(15, 18)
        Me.chk_AllComp.TabIndex = 18
        Me.chk_AllComp.UseVisualStyleBackColor = False
        'dgv_Company
        Me.dgv_Company.AllowUserToAddRows = False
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
        'tp_Main
        Me.tp_Main.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Main.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Main.Controls.Add(Me.tc_rptType)
        Me.tp_Main.Controls.Add(Me.chk_AllEmp)
        Me.tp_Main.Controls.Add(Me.ddl_GroupBy)
        Me.tp_Main.Controls.Add(Me.Lbl_GroupBy)
        Me.tp_Main.Controls.Add(Me.ddl_FilterBy)
        Me.tp_Main.Controls.Add(Me.Lbl_FilterBy)
        Me.tp_Main.Controls.Add(Me.dtp_From)
        Me.tp_Main.Controls.Add(Me.Lbl_DateTill)
        Me.tp_Main.Controls.Add(Me.dtp_Till)
        Me.tp_Main.Controls.Add(Me.Lbl_FromDate)
        Me.tp_Main.Location = New System.Drawing.Point(4, 29)
        Me.tp_Main.Name = "tp_Main"
        Me.tp_Main.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_Main.Size = New System.Drawing.Size(891, 388)
        Me.tp_Main.TabIndex = 0
        Me.tp_Main.Text = " Report Selection"
        'tc_rptType
        Me.tc_rptType.Controls.Add(Me.tp_Monthly)
        Me.tc_rptType.Controls.Add(Me.tp_HalfYr)
        Me.tc_rptType.Controls.Add(Me.tp_Other)
        Me.tc_rptType.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tc_rptType.ItemSize = New System.Drawing.Size(79, 22)
        Me.tc_rptType.Location = New System.Drawing.Point(4, 69)
        Me.tc_rptType.Name = "tc_rptType"
        Me.tc_rptType.SelectedIndex = 0
        Me.tc_rptType.Size = New System.Drawing.Size(882, 312)
        Me.tc_rptType.TabIndex = 42
        'tp_Monthly
        Me.tp_Monthly.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Monthly.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Monthly.Controls.Add(Me.btn_Browse)
        Me.tp_Monthly.Controls.Add(Me.rbtn_eReturn)
        Me.tp_Monthly.Controls.Add(Me.txt_BrowsePath)
        Me.tp_Monthly.Controls.Add(Me.Lbl_Rect1)
        Me.tp_Monthly.Controls.Add(Me.pnl_EsicChallan)
        Me.tp_Monthly.Controls.Add(Me.Label4)
        Me.tp_Monthly.Controls.Add(Me.rbtn_Challan)
        Me.tp_Monthly.Controls.Add(Me.rbtn_DeptWise)
        Me.tp_Monthly.Controls.Add(Me.rbtn_EmpWise)
        Me.tp_Monthly.Controls.Add(Me.rbtn_ComWise)
        Me.tp_Monthly.Controls.Add(Me.rbtn_BranchWise)
        Me.tp_Monthly.Controls.Add(Me.ShapeContainer3)
        Me.tp_Monthly.Location = New System.Drawing.Point(4, 26)
        Me.tp_Monthly.Name = "tp_Monthly"
        Me.tp_Monthly.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_Monthly.Size = New System.Drawing.Size(874, 282)
        Me.tp_Monthly.TabIndex = 1
        Me.tp_Monthly.Text = " Monthly          "
        'btn_Browse
        Me.btn_Browse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Browse.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.btn_Browse.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Browse.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Browse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Browse.ForeColor = System.Drawing.Color.White
        Me.btn_Browse.Image = My.Resources.Resources.import
        Me.btn_Browse.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Browse.Location = New System.Drawing.Point(330, 172)
        Me.btn_Browse.Name = "btn_Browse"
        Me.btn_Browse.Size = New System.Drawing.Size(84, 27)
        Me.btn_Browse.TabIndex = 53
        Me.btn_Browse.Text = "&Browse"
        Me.btn_Browse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Browse.UseVisualStyleBackColor = False
        Me.btn_Browse.Visible = False
        'rbtn_eReturn
        Me.rbtn_eReturn.AutoSize = True
        Me.rbtn_eReturn.BackColor = System.Drawing.Color.Black
        Me.rbtn_eReturn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_eReturn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_eReturn.ForeColor = System.Drawing.Color.White
        Me.rbtn_eReturn.Location = New System.Drawing.Point(35, 149)
        Me.rbtn_eReturn.Name = "rbtn_eReturn"
        Me.rbtn_eReturn.Size = New System.Drawing.Size(129, 18)
        Me.rbtn_eReturn.TabIndex = 52
        Me.rbtn_eReturn.Text = "E-Return Template"
        Me.rbtn_eReturn.UseVisualStyleBackColor = False
        'txt_BrowsePath
        Me.txt_BrowsePath.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Custom
        Me.txt_BrowsePath.BackColor = System.Drawing.SystemColors.Window
        Me.txt_BrowsePath.CustomInputTypeString = Nothing
        Me.txt_BrowsePath.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_BrowsePath.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_BrowsePath.Enabled = False
        Me.txt_BrowsePath.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_BrowsePath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txt_BrowsePath.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.All
        Me.txt_BrowsePath.IsValidated = False
        Me.txt_BrowsePath.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_BrowsePath.Location = New System.Drawing.Point(35, 177)
        Me.txt_BrowsePath.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_BrowsePath.MandatoryField = False
        Me.txt_BrowsePath.MaxLength = 50
        Me.txt_BrowsePath.Name = "txt_BrowsePath"
        Me.txt_BrowsePath.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.zero
        Me.txt_BrowsePath.ReadOnly = True
        Me.txt_BrowsePath.RegularExpression = Nothing
        Me.txt_BrowsePath.RegularExpressionErrorMessage = Nothing
        Me.txt_BrowsePath.ShowMessage = True
        Me.txt_BrowsePath.Size = New System.Drawing.Size(289, 22)
        Me.txt_BrowsePath.TabIndex = 51
        Me.txt_BrowsePath.Visible = False
        'Lbl_Rect1
        Me.Lbl_Rect1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_Rect1.AutoSize = True
        Me.Lbl_Rect1.BackColor = System.Drawing.Color.Black
        Me.Lbl_Rect1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Rect1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Lbl_Rect1.Location = New System.Drawing.Point(14, 17)
        Me.Lbl_Rect1.Name = "Lbl_Rect1"
        Me.Lbl_Rect1.Size = New System.Drawing.Size(154, 14)
        Me.Lbl_Rect1.TabIndex = 50
        Me.Lbl_Rect1.Text = "General Monthly Report"
        'pnl_EsicChallan
        Me.pnl_EsicChallan.BackColor = System.Drawing.Color.Black
        Me.pnl_EsicChallan.Controls.Add(Me.ddl_BankHeader)
        Me.pnl_EsicChallan.Controls.Add(Me.Label8)
        Me.pnl_EsicChallan.Controls.Add(Me.ddl_PaymentType)
        Me.pnl_EsicChallan.Controls.Add(Me.Label7)
        Me.pnl_EsicChallan.Controls.Add(Me.dtp_ChequeDt)
        Me.pnl_EsicChallan.Controls.Add(Me.Label6)
        Me.pnl_EsicChallan.Controls.Add(Me.dtp_PaymentDt)
        Me.pnl_EsicChallan.Controls.Add(Me.Label5)
        Me.pnl_EsicChallan.Controls.Add(Me.Label3)
        Me.pnl_EsicChallan.Controls.Add(Me.txt_ChequeNo)
        Me.pnl_EsicChallan.Controls.Add(Me.Label15)
        Me.pnl_EsicChallan.Controls.Add(Me.txt_DepositorName)
        Me.pnl_EsicChallan.Controls.Add(Me.ddl_Bank)
        Me.pnl_EsicChallan.Controls.Add(Me.Label2)
        Me.pnl_EsicChallan.Location = New System.Drawing.Point(453, 70)
        Me.pnl_EsicChallan.Name = "pnl_EsicChallan"
        Me.pnl_EsicChallan.Size = New System.Drawing.Size(324, 184)
        Me.pnl_EsicChallan.TabIndex = 49
        Me.pnl_EsicChallan.Visible = False
        'ddl_BankHeader
        Me.ddl_BankHeader.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_BankHeader.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_BankHeader.ArrowColor = System.Drawing.Color.Black
        Me.ddl_BankHeader.BindedControl = CType(resources.GetObject("ddl_BankHeader.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_BankHeader.BorderStyle = CustomComboBox.TipiBordi.Bounds
        Me.ddl_BankHeader.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_BankHeader.ColumnNum = 2
        Me.ddl_BankHeader.ColumnWidth = "121;0"
        Me.ddl_BankHeader.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_BankHeader.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_BankHeader.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_BankHeader.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_BankHeader.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_BankHeader.DisplayMember = "Text"
        Me.ddl_BankHeader.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_BankHeader.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_BankHeader.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_BankHeader.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_BankHeader.DropDownStyle = CustomComboBox.CustomDropDownStyle.AutoComplete
        Me.ddl_BankHeader.DropDownWidth = 141
        Me.ddl_BankHeader.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_BankHeader.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_BankHeader.GridLineHorizontal = False
        Me.ddl_BankHeader.GridLineVertical = False
        Me.ddl_BankHeader.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_BankHeader.HighlightBorderOnMouseEvents = True
        Me.ddl_BankHeader.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
        Me.ddl_BankHeader.Location = New System.Drawing.Point(99, 79)
        Me.ddl_BankHeader.ManagingFastMouseMoving = True
        Me.ddl_BankHeader.ManagingFastMouseMovingInterval = 30
        Me.ddl_BankHeader.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_BankHeader.Name = "ddl_BankHeader"
        Me.ddl_BankHeader.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_BankHeader.SelectedItem = Nothing
        Me.ddl_BankHeader.SelectedValue = Nothing
        Me.ddl_BankHeader.Size = New System.Drawing.Size(221, 23)
        Me.ddl_BankHeader.TabIndex = 3
        'Label8
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Black
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(5, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(75, 14)
        Me.Label8.TabIndex = 135
        Me.Label8.Text = "Bank Submit"
        'ddl_PaymentType
        Me.ddl_PaymentType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_PaymentType.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_PaymentType.ArrowColor = System.Drawing.Color.Black
        Me.ddl_PaymentType.BindedControl = CType(resources.GetObject("ddl_PaymentType.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_PaymentType.BorderStyle = CustomComboBox.TipiBordi.Bounds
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
        Me.ddl_PaymentType.DropDownStyle = CustomComboBox.CustomDropDownStyle.AutoComplete
        Me.ddl_PaymentType.DropDownWidth = 141
        Me.ddl_PaymentType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_PaymentType.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_PaymentType.GridLineHorizontal = False
        Me.ddl_PaymentType.GridLineVertical = False
        Me.ddl_PaymentType.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_PaymentType.HighlightBorderOnMouseEvents = True
        Me.ddl_PaymentType.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
        Me.ddl_PaymentType.Location = New System.Drawing.Point(99, 3)
        Me.ddl_PaymentType.ManagingFastMouseMoving = True
        Me.ddl_PaymentType.ManagingFastMouseMovingInterval = 30
        Me.ddl_PaymentType.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_PaymentType.Name = "ddl_PaymentType"
        Me.ddl_PaymentType.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_PaymentType.SelectedItem = Nothing
        Me.ddl_PaymentType.SelectedValue = Nothing
        Me.ddl_PaymentType.Size = New System.Drawing.Size(153, 23)
        Me.ddl_PaymentType.TabIndex = 0
        'Label7
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Black
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(5, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 14)
        Me.Label7.TabIndex = 133
        Me.Label7.Text = "Payment Type"
        'dtp_ChequeDt
        Me.dtp_ChequeDt.AllowDrop = True
        Me.dtp_ChequeDt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_ChequeDt.CustomFormat = "dd/MM/yyyy"
        Me.dtp_ChequeDt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_ChequeDt.Location = New System.Drawing.Point(99, 54)
        Me.dtp_ChequeDt.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_ChequeDt.Name = "dtp_ChequeDt"
        Me.dtp_ChequeDt.Size = New System.Drawing.Size(109, 22)
        Me.dtp_ChequeDt.TabIndex = 2
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label6.ForeColor = System.Drawing.SystemColors.Control
        Me.Label6.Location = New System.Drawing.Point(5, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 14)
        Me.Label6.TabIndex = 131
        Me.Label6.Text = "Cheque Date"
        'dtp_PaymentDt
        Me.dtp_PaymentDt.AllowDrop = True
        Me.dtp_PaymentDt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_PaymentDt.CustomFormat = "dd/MM/yyyy"
        Me.dtp_PaymentDt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_PaymentDt.Location = New System.Drawing.Point(99, 156)
        Me.dtp_PaymentDt.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_PaymentDt.Name = "dtp_PaymentDt"
        Me.dtp_PaymentDt.Size = New System.Drawing.Size(109, 22)
        Me.dtp_PaymentDt.TabIndex = 6
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label5.ForeColor = System.Drawing.SystemColors.Control
        Me.Label5.Location = New System.Drawing.Point(5, 162)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 14)
        Me.Label5.TabIndex = 129
        Me.Label5.Text = "Payment Date"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label3.ForeColor = System.Drawing.SystemColors.Control
        Me.Label3.Location = New System.Drawing.Point(5, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 14)
        Me.Label3.TabIndex = 128
        Me.Label3.Text = "Cheque No"
        'txt_ChequeNo
        Me.txt_ChequeNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Custom
        Me.txt_ChequeNo.BackColor = System.Drawing.SystemColors.Window
        Me.txt_ChequeNo.CustomInputTypeString = Nothing
        Me.txt_ChequeNo.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_ChequeNo.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_ChequeNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_ChequeNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txt_ChequeNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Integer_Only
        Me.txt_ChequeNo.IsValidated = False
        Me.txt_ChequeNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_ChequeNo.Location = New System.Drawing.Point(99, 29)
        Me.txt_ChequeNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_ChequeNo.MandatoryField = False
        Me.txt_ChequeNo.MaxLength = 9
        Me.txt_ChequeNo.Name = "txt_ChequeNo"
        Me.txt_ChequeNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.zero
        Me.txt_ChequeNo.RegularExpression = Nothing
        Me.txt_ChequeNo.RegularExpressionErrorMessage = Nothing
        Me.txt_ChequeNo.ShowMessage = True
        Me.txt_ChequeNo.Size = New System.Drawing.Size(153, 22)
        Me.txt_ChequeNo.TabIndex = 1
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label15.ForeColor = System.Drawing.SystemColors.Control
        Me.Label15.Location = New System.Drawing.Point(5, 136)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(94, 14)
        Me.Label15.TabIndex = 126
        Me.Label15.Text = "Depositor Name"
        'txt_DepositorName
        Me.txt_DepositorName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Custom
        Me.txt_DepositorName.BackColor = System.Drawing.SystemColors.Window
        Me.txt_DepositorName.CustomInputTypeString = Nothing
        Me.txt_DepositorName.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_DepositorName.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_DepositorName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_DepositorName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txt_DepositorName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.All
        Me.txt_DepositorName.IsValidated = False
        Me.txt_DepositorName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_DepositorName.Location = New System.Drawing.Point(99, 131)
        Me.txt_DepositorName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_DepositorName.MandatoryField = False
        Me.txt_DepositorName.MaxLength = 50
        Me.txt_DepositorName.Name = "txt_DepositorName"
        Me.txt_DepositorName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.zero
        Me.txt_DepositorName.RegularExpression = Nothing
        Me.txt_DepositorName.RegularExpressionErrorMessage = Nothing
        Me.txt_DepositorName.ShowMessage = True
        Me.txt_DepositorName.Size = New System.Drawing.Size(221, 22)
        Me.txt_DepositorName.TabIndex = 5
        'ddl_Bank
        Me.ddl_Bank.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_Bank.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Bank.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Bank.BindedControl = CType(resources.GetObject("ddl_Bank.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Bank.BorderStyle = CustomComboBox.TipiBordi.Bounds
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
        Me.ddl_Bank.DropDownStyle = CustomComboBox.CustomDropDownStyle.AutoComplete
        Me.ddl_Bank.DropDownWidth = 141
        Me.ddl_Bank.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_Bank.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Bank.GridLineHorizontal = False
        Me.ddl_Bank.GridLineVertical = False
        Me.ddl_Bank.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Bank.HighlightBorderOnMouseEvents = True
        Me.ddl_Bank.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
        Me.ddl_Bank.Location = New System.Drawing.Point(99, 105)
        Me.ddl_Bank.ManagingFastMouseMoving = True
        Me.ddl_Bank.ManagingFastMouseMovingInterval = 30
        Me.ddl_Bank.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_Bank.Name = "ddl_Bank"
        Me.ddl_Bank.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Bank.SelectedItem = Nothing
        Me.ddl_Bank.SelectedValue = Nothing
        Me.ddl_Bank.Size = New System.Drawing.Size(221, 23)
        Me.ddl_Bank.TabIndex = 4
        'Label2
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(5, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 14)
        Me.Label2.TabIndex = 123
        Me.Label2.Text = "Bank Drawn"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Black
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label4.Location = New System.Drawing.Point(450, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 16)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "ESIC Challan"
        'rbtn_Challan
        Me.rbtn_Challan.AutoSize = True
        Me.rbtn_Challan.BackColor = System.Drawing.Color.Black
        Me.rbtn_Challan.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_Challan.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_Challan.ForeColor = System.Drawing.Color.White
        Me.rbtn_Challan.Location = New System.Drawing.Point(461, 46)
        Me.rbtn_Challan.Name = "rbtn_Challan"
        Me.rbtn_Challan.Size = New System.Drawing.Size(91, 18)
        Me.rbtn_Challan.TabIndex = 18
        Me.rbtn_Challan.Text = "ESIC Challan"
        Me.rbtn_Challan.UseVisualStyleBackColor = False
        'rbtn_DeptWise
        Me.rbtn_DeptWise.AutoSize = True
        Me.rbtn_DeptWise.BackColor = System.Drawing.Color.Black
        Me.rbtn_DeptWise.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_DeptWise.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_DeptWise.ForeColor = System.Drawing.Color.White
        Me.rbtn_DeptWise.Location = New System.Drawing.Point(35, 74)
        Me.rbtn_DeptWise.Name = "rbtn_DeptWise"
        Me.rbtn_DeptWise.Size = New System.Drawing.Size(175, 18)
        Me.rbtn_DeptWise.TabIndex = 13
        Me.rbtn_DeptWise.Text = "Department Wise Summary"
        Me.rbtn_DeptWise.UseVisualStyleBackColor = False
        'rbtn_EmpWise
        Me.rbtn_EmpWise.AutoSize = True
        Me.rbtn_EmpWise.BackColor = System.Drawing.Color.Black
        Me.rbtn_EmpWise.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_EmpWise.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_EmpWise.ForeColor = System.Drawing.Color.White
        Me.rbtn_EmpWise.Location = New System.Drawing.Point(35, 49)
        Me.rbtn_EmpWise.Name = "rbtn_EmpWise"
        Me.rbtn_EmpWise.Size = New System.Drawing.Size(133, 18)
        Me.rbtn_EmpWise.TabIndex = 12
        Me.rbtn_EmpWise.Text = "Emp Wise Summary"
        Me.rbtn_EmpWise.UseVisualStyleBackColor = False
        'rbtn_ComWise
        Me.rbtn_ComWise.AutoSize = True
        Me.rbtn_ComWise.BackColor = System.Drawing.Color.Black
        Me.rbtn_ComWise.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_ComWise.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_ComWise.ForeColor = System.Drawing.Color.White
        Me.rbtn_ComWise.Location = New System.Drawing.Point(35, 124)
        Me.rbtn_ComWise.Name = "rbtn_ComWise"
        Me.rbtn_ComWise.Size = New System.Drawing.Size(159, 18)
        Me.rbtn_ComWise.TabIndex = 15
        Me.rbtn_ComWise.Text = "Company Wise Summary"
        Me.rbtn_ComWise.UseVisualStyleBackColor = False
        'rbtn_BranchWise
        Me.rbtn_BranchWise.AutoSize = True
        Me.rbtn_BranchWise.BackColor = System.Drawing.Color.Black
        Me.rbtn_BranchWise.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_BranchWise.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_BranchWise.ForeColor = System.Drawing.Color.White
        Me.rbtn_BranchWise.Location = New System.Drawing.Point(35, 99)
        Me.rbtn_BranchWise.Name = "rbtn_BranchWise"
        Me.rbtn_BranchWise.Size = New System.Drawing.Size(146, 18)
        Me.rbtn_BranchWise.TabIndex = 14
        Me.rbtn_BranchWise.Text = "Branch Wise Summary"
        Me.rbtn_BranchWise.UseVisualStyleBackColor = False
        'ShapeContainer3
        Me.ShapeContainer3.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3, Me.RectangleShape3, Me.LineShape1, Me.RectangleShape1})
        Me.ShapeContainer3.Size = New System.Drawing.Size(866, 274)
        Me.ShapeContainer3.TabIndex = 0
        Me.ShapeContainer3.TabStop = False
        'LineShape3
        Me.LineShape3.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 434
        Me.LineShape3.X2 = 857
        Me.LineShape3.Y1 = 37
        Me.LineShape3.Y2 = 37
        'RectangleShape3
        Me.RectangleShape3.BackColor = System.Drawing.Color.Black
        Me.RectangleShape3.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape3.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RectangleShape3.CornerRadius = 10
        Me.RectangleShape3.Location = New System.Drawing.Point(433, 6)
        Me.RectangleShape3.Name = "RectangleShape3"
        Me.RectangleShape3.Size = New System.Drawing.Size(425, 258)
        'LineShape1
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 3
        Me.LineShape1.X2 = 416
        Me.LineShape1.Y1 = 37
        Me.LineShape1.Y2 = 37
        'RectangleShape1
        Me.RectangleShape1.BackColor = System.Drawing.Color.Black
        Me.RectangleShape1.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape1.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RectangleShape1.CornerRadius = 10
        Me.RectangleShape1.Location = New System.Drawing.Point(2, 5)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(415, 260)
        'tp_HalfYr
        Me.tp_HalfYr.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_HalfYr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_HalfYr.Controls.Add(Me.rbtn_form5)
        Me.tp_HalfYr.Controls.Add(Me.rbtn_Form7)
        Me.tp_HalfYr.Controls.Add(Me.Label9)
        Me.tp_HalfYr.Controls.Add(Me.ShapeContainer1)
        Me.tp_HalfYr.Location = New System.Drawing.Point(4, 26)
        Me.tp_HalfYr.Name = "tp_HalfYr"
        Me.tp_HalfYr.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_HalfYr.Size = New System.Drawing.Size(874, 282)
        Me.tp_HalfYr.TabIndex = 2
        Me.tp_HalfYr.Text = " Half-Yearly   "
        'rbtn_form5
        Me.rbtn_form5.AutoSize = True
        Me.rbtn_form5.BackColor = System.Drawing.Color.Black
        Me.rbtn_form5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_form5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_form5.ForeColor = System.Drawing.Color.White
        Me.rbtn_form5.Location = New System.Drawing.Point(35, 80)
        Me.rbtn_form5.Name = "rbtn_form5"
        Me.rbtn_form5.Size = New System.Drawing.Size(210, 18)
        Me.rbtn_form5.TabIndex = 55
        Me.rbtn_form5.Text = "Form 6 (Returns of Contributions)"
        Me.rbtn_form5.UseVisualStyleBackColor = False
        'rbtn_Form7
        Me.rbtn_Form7.AutoSize = True
        Me.rbtn_Form7.BackColor = System.Drawing.Color.Black
        Me.rbtn_Form7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_Form7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_Form7.ForeColor = System.Drawing.Color.White
        Me.rbtn_Form7.Location = New System.Drawing.Point(35, 51)
        Me.rbtn_Form7.Name = "rbtn_Form7"
        Me.rbtn_Form7.Size = New System.Drawing.Size(200, 18)
        Me.rbtn_Form7.TabIndex = 54
        Me.rbtn_Form7.Text = "Form 7 (Register Of Employees)"
        Me.rbtn_Form7.UseVisualStyleBackColor = False
        'Label9
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Black
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label9.Location = New System.Drawing.Point(32, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(119, 14)
        Me.Label9.TabIndex = 51
        Me.Label9.Text = "Half-Yearly Report"
        'ShapeContainer1
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape4, Me.RectangleShape4})
        Me.ShapeContainer1.Size = New System.Drawing.Size(866, 274)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        'LineShape4
        Me.LineShape4.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 6
        Me.LineShape4.X2 = 852
        Me.LineShape4.Y1 = 37
        Me.LineShape4.Y2 = 37
        'RectangleShape4
        Me.RectangleShape4.BackColor = System.Drawing.Color.Black
        Me.RectangleShape4.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape4.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RectangleShape4.CornerRadius = 10
        Me.RectangleShape4.Location = New System.Drawing.Point(4, 5)
        Me.RectangleShape4.Name = "RectangleShape4"
        Me.RectangleShape4.Size = New System.Drawing.Size(849, 260)
        'tp_Other
        Me.tp_Other.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Other.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Other.Controls.Add(Me.rbtn_Esic_TIC)
        Me.tp_Other.Controls.Add(Me.Label10)
        Me.tp_Other.Controls.Add(Me.rbtn_Form1)
        Me.tp_Other.Controls.Add(Me.rbtn_Form2)
        Me.tp_Other.Controls.Add(Me.rbtn_Form53)
        Me.tp_Other.Controls.Add(Me.rbtn_Form3)
        Me.tp_Other.Controls.Add(Me.ShapeContainer2)
        Me.tp_Other.Location = New System.Drawing.Point(4, 26)
        Me.tp_Other.Name = "tp_Other"
        Me.tp_Other.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_Other.Size = New System.Drawing.Size(874, 282)
        Me.tp_Other.TabIndex = 3
        Me.tp_Other.Text = " Other              "
        'rbtn_Esic_TIC
        Me.rbtn_Esic_TIC.AutoSize = True
        Me.rbtn_Esic_TIC.BackColor = System.Drawing.Color.Black
        Me.rbtn_Esic_TIC.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_Esic_TIC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_Esic_TIC.ForeColor = System.Drawing.Color.White
        Me.rbtn_Esic_TIC.Location = New System.Drawing.Point(34, 157)
        Me.rbtn_Esic_TIC.Name = "rbtn_Esic_TIC"
        Me.rbtn_Esic_TIC.Size = New System.Drawing.Size(133, 18)
        Me.rbtn_Esic_TIC.TabIndex = 58
        Me.rbtn_Esic_TIC.Text = "Photo Identity Card"
        Me.rbtn_Esic_TIC.UseVisualStyleBackColor = False
        'Label10
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Black
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label10.Location = New System.Drawing.Point(31, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(108, 14)
        Me.Label10.TabIndex = 57
        Me.Label10.Text = "Other ESIC Form"
        'rbtn_Form1
        Me.rbtn_Form1.AutoSize = True
        Me.rbtn_Form1.BackColor = System.Drawing.Color.Black
        Me.rbtn_Form1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_Form1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_Form1.ForeColor = System.Drawing.Color.White
        Me.rbtn_Form1.Location = New System.Drawing.Point(34, 49)
        Me.rbtn_Form1.Name = "rbtn_Form1"
        Me.rbtn_Form1.Size = New System.Drawing.Size(137, 18)
        Me.rbtn_Form1.TabIndex = 56
        Me.rbtn_Form1.Text = "Form 1 (Declaration)"
        Me.rbtn_Form1.UseVisualStyleBackColor = False
        'rbtn_Form2
        Me.rbtn_Form2.AutoSize = True
        Me.rbtn_Form2.BackColor = System.Drawing.Color.Black
        Me.rbtn_Form2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_Form2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_Form2.ForeColor = System.Drawing.Color.White
        Me.rbtn_Form2.Location = New System.Drawing.Point(34, 76)
        Me.rbtn_Form2.Name = "rbtn_Form2"
        Me.rbtn_Form2.Size = New System.Drawing.Size(159, 18)
        Me.rbtn_Form2.TabIndex = 55
        Me.rbtn_Form2.Text = "Form 2 (Regulation 15B)"
        Me.rbtn_Form2.UseVisualStyleBackColor = False
        'rbtn_Form53
        Me.rbtn_Form53.AutoSize = True
        Me.rbtn_Form53.BackColor = System.Drawing.Color.Black
        Me.rbtn_Form53.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_Form53.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_Form53.ForeColor = System.Drawing.Color.White
        Me.rbtn_Form53.Location = New System.Drawing.Point(34, 130)
        Me.rbtn_Form53.Name = "rbtn_Form53"
        Me.rbtn_Form53.Size = New System.Drawing.Size(70, 18)
        Me.rbtn_Form53.TabIndex = 54
        Me.rbtn_Form53.Text = "Form 53"
        Me.rbtn_Form53.UseVisualStyleBackColor = False
        'rbtn_Form3
        Me.rbtn_Form3.AutoSize = True
        Me.rbtn_Form3.BackColor = System.Drawing.Color.Black
        Me.rbtn_Form3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_Form3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_Form3.ForeColor = System.Drawing.Color.White
        Me.rbtn_Form3.Location = New System.Drawing.Point(34, 103)
        Me.rbtn_Form3.Name = "rbtn_Form3"
        Me.rbtn_Form3.Size = New System.Drawing.Size(152, 18)
        Me.rbtn_Form3.TabIndex = 53
        Me.rbtn_Form3.Text = "Form 3 (Regulation 14)"
        Me.rbtn_Form3.UseVisualStyleBackColor = False
        'ShapeContainer2
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape5, Me.RectangleShape5})
        Me.ShapeContainer2.Size = New System.Drawing.Size(866, 274)
        Me.ShapeContainer2.TabIndex = 0
        Me.ShapeContainer2.TabStop = False
        'LineShape5
        Me.LineShape5.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 6
        Me.LineShape5.X2 = 853
        Me.LineShape5.Y1 = 37
        Me.LineShape5.Y2 = 37
        'RectangleShape5
        Me.RectangleShape5.BackColor = System.Drawing.Color.Black
        Me.RectangleShape5.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape5.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RectangleShape5.CornerRadius = 10
        Me.RectangleShape5.Location = New System.Drawing.Point(5, 4)
        Me.RectangleShape5.Name = "RectangleShape5"
        Me.RectangleShape5.Size = New System.Drawing.Size(849, 260)
        'chk_AllEmp
        Me.chk_AllEmp.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllEmp.Checked = True
        Me.chk_AllEmp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllEmp.ForeColor = System.Drawing.Color.Black
        Me.chk_AllEmp.Location = New System.Drawing.Point(32, 11)
        Me.chk_AllEmp.Name = "chk_AllEmp"
        Me.chk_AllEmp.Size = New System.Drawing.Size(15, 18)
        Me.chk_AllEmp.TabIndex = 26
        Me.chk_AllEmp.UseVisualStyleBackColor = False
        Me.chk_AllEmp.Visible = False
        'ddl_GroupBy
        Me.ddl_GroupBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_GroupBy.BackColor = System.Drawing.Color.White
        Me.ddl_GroupBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_GroupBy.FormattingEnabled = True
        Me.ddl_GroupBy.Location = New System.Drawing.Point(114, 33)
        Me.ddl_GroupBy.Name = "ddl_GroupBy"
        Me.ddl_GroupBy.Size = New System.Drawing.Size(161, 22)
        Me.ddl_GroupBy.TabIndex = 27
        'Lbl_GroupBy
        Me.Lbl_GroupBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_GroupBy.AutoSize = True
        Me.Lbl_GroupBy.BackColor = System.Drawing.Color.Transparent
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
        Me.ddl_FilterBy.Size = New System.Drawing.Size(161, 22)
        Me.ddl_FilterBy.TabIndex = 11
        'Lbl_FilterBy
        Me.Lbl_FilterBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_FilterBy.AutoSize = True
        Me.Lbl_FilterBy.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_FilterBy.ForeColor = System.Drawing.Color.White
        Me.Lbl_FilterBy.Location = New System.Drawing.Point(53, 8)
        Me.Lbl_FilterBy.Name = "Lbl_FilterBy"
        Me.Lbl_FilterBy.Size = New System.Drawing.Size(50, 14)
        Me.Lbl_FilterBy.TabIndex = 10
        Me.Lbl_FilterBy.Text = "Filter By"
        'dtp_From
        Me.dtp_From.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_From.CustomFormat = "dd/MM/yyyy"
        Me.dtp_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_From.Location = New System.Drawing.Point(405, 6)
        Me.dtp_From.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_From.Name = "dtp_From"
        Me.dtp_From.Size = New System.Drawing.Size(104, 22)
        Me.dtp_From.TabIndex = 4
        'Lbl_DateTill
        Me.Lbl_DateTill.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_DateTill.AutoSize = True
        Me.Lbl_DateTill.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_DateTill.ForeColor = System.Drawing.Color.White
        Me.Lbl_DateTill.Location = New System.Drawing.Point(525, 9)
        Me.Lbl_DateTill.Name = "Lbl_DateTill"
        Me.Lbl_DateTill.Size = New System.Drawing.Size(51, 14)
        Me.Lbl_DateTill.TabIndex = 7
        Me.Lbl_DateTill.Text = "Till Date"
        'dtp_Till
        Me.dtp_Till.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_Till.CustomFormat = "dd/MM/yyyy"
        Me.dtp_Till.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Till.Location = New System.Drawing.Point(582, 6)
        Me.dtp_Till.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_Till.Name = "dtp_Till"
        Me.dtp_Till.Size = New System.Drawing.Size(109, 22)
        Me.dtp_Till.TabIndex = 5
        'Lbl_FromDate
        Me.Lbl_FromDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_FromDate.AutoSize = True
        Me.Lbl_FromDate.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_FromDate.ForeColor = System.Drawing.Color.White
        Me.Lbl_FromDate.Location = New System.Drawing.Point(335, 9)
        Me.Lbl_FromDate.Name = "Lbl_FromDate"
        Me.Lbl_FromDate.Size = New System.Drawing.Size(64, 14)
        Me.Lbl_FromDate.TabIndex = 6
        Me.Lbl_FromDate.Text = "Date From"
        'LineShape2
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 4
        Me.LineShape2.X2 = 650
        Me.LineShape2.Y1 = 36
        Me.LineShape2.Y2 = 36
        'RectangleShape2
        Me.RectangleShape2.BackColor = System.Drawing.Color.Black
        Me.RectangleShape2.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape2.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RectangleShape2.CornerRadius = 10
        Me.RectangleShape2.Location = New System.Drawing.Point(2, 0)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.Size = New System.Drawing.Size(650, 254)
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
        Me.TC_Filteration.ItemSize = New System.Drawing.Size(107, 25)
        Me.TC_Filteration.Location = New System.Drawing.Point(0, 70)
        Me.TC_Filteration.Name = "TC_Filteration"
        Me.TC_Filteration.SelectedIndex = 0
        Me.TC_Filteration.Size = New System.Drawing.Size(899, 421)
        Me.TC_Filteration.TabIndex = 41
        'tp_Shift
        Me.tp_Shift.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Shift.Controls.Add(Me.lbl_SearchShift)
        Me.tp_Shift.Controls.Add(Me.Lbl_SearchShiftGrp)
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
        Me.tp_Shift.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_Shift.Size = New System.Drawing.Size(891, 388)
        Me.tp_Shift.TabIndex = 11
        Me.tp_Shift.Text = " Shift   "
        'lbl_SearchShift
        Me.lbl_SearchShift.AutoSize = True
        Me.lbl_SearchShift.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SearchShift.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SearchShift.ForeColor = System.Drawing.Color.White
        Me.lbl_SearchShift.Location = New System.Drawing.Point(559, 9)
        Me.lbl_SearchShift.Name = "lbl_SearchShift"
        Me.lbl_SearchShift.Size = New System.Drawing.Size(44, 14)
        Me.lbl_SearchShift.TabIndex = 52
        Me.lbl_SearchShift.Text = "Search"
        Me.lbl_SearchShift.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Lbl_SearchShiftGrp
        Me.Lbl_SearchShiftGrp.AutoSize = True
        Me.Lbl_SearchShiftGrp.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SearchShiftGrp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchShiftGrp.ForeColor = System.Drawing.Color.White
        Me.Lbl_SearchShiftGrp.Location = New System.Drawing.Point(181, 9)
        Me.Lbl_SearchShiftGrp.Name = "Lbl_SearchShiftGrp"
        Me.Lbl_SearchShiftGrp.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchShiftGrp.TabIndex = 51
        Me.Lbl_SearchShiftGrp.Text = "Search"
        Me.Lbl_SearchShiftGrp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.btn_ClearShift.TabIndex = 50
        Me.btn_ClearShift.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearShift.UseVisualStyleBackColor = False
        'txt_SearchShift
        Me.txt_SearchShift.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Custom
        Me.txt_SearchShift.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchShift.CustomInputTypeString = Nothing
        Me.txt_SearchShift.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchShift.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchShift.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShift.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchShift.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.All
        Me.txt_SearchShift.IsValidated = False
        Me.txt_SearchShift.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShift.Location = New System.Drawing.Point(409, 5)
        Me.txt_SearchShift.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchShift.MandatoryField = False
        Me.txt_SearchShift.MaxLength = 20
        Me.txt_SearchShift.Name = "txt_SearchShift"
        Me.txt_SearchShift.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.zero
        Me.txt_SearchShift.RegularExpression = Nothing
        Me.txt_SearchShift.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchShift.ShowMessage = True
        Me.txt_SearchShift.Size = New System.Drawing.Size(145, 22)
        Me.txt_SearchShift.TabIndex = 49
        'chk_AllShift
        Me.chk_AllShift.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllShift.Checked = True
        Me.chk_AllShift.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllShift.ForeColor = System.Drawing.Color.Black
        Me.chk_AllShift.Location = New System.Drawing.Point(382, 35)
        Me.chk_AllShift.Name = "chk_AllShift"
        Me.chk_AllShift.Size = New System.Drawing.Size(15, 18)
        Me.chk_AllShift.TabIndex = 48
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
        Me.dgv_Shift.TabIndex = 47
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
        Me.btn_ClearShiftGroup.TabIndex = 46
        Me.btn_ClearShiftGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearShiftGroup.UseVisualStyleBackColor = False
        'txt_SearchShiftGroup
        Me.txt_SearchShiftGroup.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Custom
        Me.txt_SearchShiftGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchShiftGroup.CustomInputTypeString = Nothing
        Me.txt_SearchShiftGroup.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchShiftGroup.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchShiftGroup.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShiftGroup.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchShiftGroup.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.All
        Me.txt_SearchShiftGroup.IsValidated = False
        Me.txt_SearchShiftGroup.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShiftGroup.Location = New System.Drawing.Point(30, 5)
        Me.txt_SearchShiftGroup.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchShiftGroup.MandatoryField = False
        Me.txt_SearchShiftGroup.MaxLength = 20
        Me.txt_SearchShiftGroup.Name = "txt_SearchShiftGroup"
        Me.txt_SearchShiftGroup.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.zero
        Me.txt_SearchShiftGroup.RegularExpression = Nothing
        Me.txt_SearchShiftGroup.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchShiftGroup.ShowMessage = True
        Me.txt_SearchShiftGroup.Size = New System.Drawing.Size(145, 22)
        Me.txt_SearchShiftGroup.TabIndex = 45
        'chk_AllShiftGroup
        Me.chk_AllShiftGroup.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllShiftGroup.Checked = True
        Me.chk_AllShiftGroup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllShiftGroup.ForeColor = System.Drawing.Color.Black
        Me.chk_AllShiftGroup.Location = New System.Drawing.Point(9, 35)
        Me.chk_AllShiftGroup.Name = "chk_AllShiftGroup"
        Me.chk_AllShiftGroup.Size = New System.Drawing.Size(15, 18)
        Me.chk_AllShiftGroup.TabIndex = 44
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
        Me.dgv_ShiftGroup.TabIndex = 43
        'chk_AllTabs
        Me.chk_AllTabs.AutoSize = True
        Me.chk_AllTabs.Checked = True
        Me.chk_AllTabs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllTabs.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AllTabs.ForeColor = System.Drawing.Color.LimeGreen
        Me.chk_AllTabs.Location = New System.Drawing.Point(788, 43)
        Me.chk_AllTabs.Name = "chk_AllTabs"
        Me.chk_AllTabs.Size = New System.Drawing.Size(112, 18)
        Me.chk_AllTabs.TabIndex = 43
        Me.chk_AllTabs.Text = "Show All Tabs"
        Me.chk_AllTabs.UseVisualStyleBackColor = True
        'frm_EsicReportCaller
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(900, 492)
        Me.Controls.Add(Me.chk_AllTabs)
        Me.Controls.Add(Me.TC_Filteration)
        Me.Controls.Add(Me.ddl_Branch)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_EsicReportCaller"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.tp_Employee.ResumeLayout(False)
        Me.tp_Employee.PerformLayout()
        CType(Me.dgv_EmpList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_PayGrp.ResumeLayout(False)
        Me.tp_PayGrp.PerformLayout()
        CType(Me.dgv_PayGrp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_EmpGrp.ResumeLayout(False)
        Me.tp_EmpGrp.PerformLayout()
        CType(Me.dgv_EmpGrp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Grade.ResumeLayout(False)
        Me.tp_Grade.PerformLayout()
        CType(Me.dgv_Grade, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Designation.ResumeLayout(False)
        Me.tp_Designation.PerformLayout()
        CType(Me.dgv_Designation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Department.ResumeLayout(False)
        Me.tp_Department.PerformLayout()
        CType(Me.dgv_Department, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Company.ResumeLayout(False)
        Me.tp_Company.PerformLayout()
        CType(Me.dgv_Company, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Main.ResumeLayout(False)
        Me.tp_Main.PerformLayout()
        Me.tc_rptType.ResumeLayout(False)
        Me.tp_Monthly.ResumeLayout(False)
        Me.tp_Monthly.PerformLayout()
        Me.pnl_EsicChallan.ResumeLayout(False)
        Me.pnl_EsicChallan.PerformLayout()
        Me.tp_HalfYr.ResumeLayout(False)
        Me.tp_HalfYr.PerformLayout()
        Me.tp_Other.ResumeLayout(False)
        Me.tp_Other.PerformLayout()
        Me.TC_Filteration.ResumeLayout(False)
        Me.tp_Shift.ResumeLayout(False)
        Me.tp_Shift.PerformLayout()
        CType(Me.dgv_Shift, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_ShiftGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
