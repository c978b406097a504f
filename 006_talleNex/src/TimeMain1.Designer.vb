Partial Class TimeMain1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TimeMain1))
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.pbWorkfoce = New System.Windows.Forms.PictureBox
        Me.LblRegisteredCompany = New System.Windows.Forms.Label
        Me.pnl_Login = New System.Windows.Forms.TableLayoutPanel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lbl_Version = New System.Windows.Forms.Label
        Me.lbl_User_Name = New System.Windows.Forms.Label
        Me.Lnk_LogOut = New System.Windows.Forms.LinkLabel
        Me.lbl_login_Time = New System.Windows.Forms.Label
        Me.LblProjectTitle = New System.Windows.Forms.Label
        Me.pbLogo = New System.Windows.Forms.PictureBox
        Me.pnlMenu = New System.Windows.Forms.Panel
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.btnShowMenu = New System.Windows.Forms.Button
        Me.btnShowFavorite = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblCopyRight = New System.Windows.Forms.Label
        Me.LinkLabel_newRelease = New System.Windows.Forms.LinkLabel
        Me.Label19 = New System.Windows.Forms.Label
        Me.lbl_SerialNo = New System.Windows.Forms.Label
        Me.lnkLblRenew = New System.Windows.Forms.LinkLabel
        Me.lblDaysLeft = New System.Windows.Forms.Label
        Me.lbl_Subscription = New System.Windows.Forms.Label
        Me.btn_VideoHelp = New System.Windows.Forms.Button
        Me.pnlFavorite = New System.Windows.Forms.Panel
        Me.menuBackupDatabase = New System.Windows.Forms.Button
        Me.menuBulkUpdate = New System.Windows.Forms.Button
        Me.menuSalaryReport = New System.Windows.Forms.Button
        Me.menuMonthlyReport = New System.Windows.Forms.Button
        Me.menuDailyReport = New System.Windows.Forms.Button
        Me.menuPunchDownload = New System.Windows.Forms.Button
        Me.menuDevice = New System.Windows.Forms.Button
        Me.menuPayGroup = New System.Windows.Forms.Button
        Me.menuShiftGroup = New System.Windows.Forms.Button
        Me.menuShiftMaster = New System.Windows.Forms.Button
        Me.menuEmployeeGroup = New System.Windows.Forms.Button
        Me.menuChangePayrollMonth = New System.Windows.Forms.Button
        Me.menuCalculateSalary = New System.Windows.Forms.Button
        Me.menuAttendanceProcess = New System.Windows.Forms.Button
        Me.menuLeaveEntry = New System.Windows.Forms.Button
        Me.menuOnDutyEntry = New System.Windows.Forms.Button
        Me.menuEmpWiseAtt = New System.Windows.Forms.Button
        Me.menuEmployeeMaster = New System.Windows.Forms.Button
        Me.btn_Help = New System.Windows.Forms.Button
        Me.btn_HomeShort = New System.Windows.Forms.Button
        Me.lblShortKeys = New System.Windows.Forms.Label
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.Timer_VidoHelp = New System.Windows.Forms.Timer(Me.components)
        Me.PopupNotifier_release = New NotificationWindow.PopupNotifier
        Me.BWLic = New System.ComponentModel.BackgroundWorker
        Me.ToolTipFavorite = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlTop.SuspendLayout()
        CType(Me.pbWorkfoce, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Login.SuspendLayout()
        CType(Me.pbLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottom.SuspendLayout()
        Me.pnlFavorite.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.pnlTop.Controls.Add(Me.pbWorkfoce)
        Me.pnlTop.Controls.Add(Me.LblRegisteredCompany)
        Me.pnlTop.Controls.Add(Me.pnl_Login)
        Me.pnlTop.Controls.Add(Me.LblProjectTitle)
        Me.pnlTop.Controls.Add(Me.pbLogo)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(1184, 64)
        Me.pnlTop.TabIndex = 0
        '
        'pbWorkfoce
        '
        Me.pbWorkfoce.BackColor = System.Drawing.Color.Yellow
        Me.pbWorkfoce.Dock = System.Windows.Forms.DockStyle.Left
        Me.pbWorkfoce.Image = My.Resources.Resources.WorkforceLogo
        Me.pbWorkfoce.Location = New System.Drawing.Point(190, 0)
        Me.pbWorkfoce.Name = "pbWorkfoce"
        Me.pbWorkfoce.Size = New System.Drawing.Size(190, 64)
        Me.pbWorkfoce.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbWorkfoce.TabIndex = 257
        Me.pbWorkfoce.TabStop = False
        '
        'LblRegisteredCompany
        '
        Me.LblRegisteredCompany.BackColor = System.Drawing.Color.Transparent
        Me.LblRegisteredCompany.Font = New System.Drawing.Font("OCR A Extended", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRegisteredCompany.ForeColor = System.Drawing.Color.Black
        Me.LblRegisteredCompany.Location = New System.Drawing.Point(386, 36)
        Me.LblRegisteredCompany.Name = "LblRegisteredCompany"
        Me.LblRegisteredCompany.Size = New System.Drawing.Size(456, 22)
        Me.LblRegisteredCompany.TabIndex = 256
        Me.LblRegisteredCompany.Text = "Demo Company Pvt Ltd"
        Me.LblRegisteredCompany.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnl_Login
        '
        Me.pnl_Login.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl_Login.BackColor = System.Drawing.Color.Transparent
        Me.pnl_Login.ColumnCount = 4
        Me.pnl_Login.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.pnl_Login.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.pnl_Login.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.pnl_Login.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.pnl_Login.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 194.0!))
        Me.pnl_Login.Controls.Add(Me.Label2, 0, 0)
        Me.pnl_Login.Controls.Add(Me.Label5, 2, 0)
        Me.pnl_Login.Controls.Add(Me.Label18, 0, 1)
        Me.pnl_Login.Controls.Add(Me.lbl_Version, 1, 1)
        Me.pnl_Login.Controls.Add(Me.lbl_User_Name, 1, 0)
        Me.pnl_Login.Controls.Add(Me.Lnk_LogOut, 3, 1)
        Me.pnl_Login.Controls.Add(Me.lbl_login_Time, 3, 0)
        Me.pnl_Login.Location = New System.Drawing.Point(845, 3)
        Me.pnl_Login.Name = "pnl_Login"
        Me.pnl_Login.RowCount = 2
        Me.pnl_Login.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnl_Login.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.pnl_Login.Size = New System.Drawing.Size(335, 57)
        Me.pnl_Login.TabIndex = 255
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(3, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Login User :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(188, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Login Time :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(20, 36)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(55, 13)
        Me.Label18.TabIndex = 242
        Me.Label18.Text = "Version :"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Version
        '
        Me.lbl_Version.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lbl_Version.AutoSize = True
        Me.lbl_Version.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Version.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Version.ForeColor = System.Drawing.Color.Black
        Me.lbl_Version.Location = New System.Drawing.Point(81, 35)
        Me.lbl_Version.Name = "lbl_Version"
        Me.lbl_Version.Size = New System.Drawing.Size(101, 14)
        Me.lbl_Version.TabIndex = 243
        Me.lbl_Version.Text = "1.0                   "
        Me.lbl_Version.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_User_Name
        '
        Me.lbl_User_Name.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lbl_User_Name.AutoSize = True
        Me.lbl_User_Name.BackColor = System.Drawing.Color.Transparent
        Me.lbl_User_Name.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_User_Name.ForeColor = System.Drawing.Color.Black
        Me.lbl_User_Name.Location = New System.Drawing.Point(83, 7)
        Me.lbl_User_Name.Name = "lbl_User_Name"
        Me.lbl_User_Name.Size = New System.Drawing.Size(99, 14)
        Me.lbl_User_Name.TabIndex = 2
        Me.lbl_User_Name.Text = "Login User Name"
        Me.lbl_User_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lnk_LogOut
        '
        Me.Lnk_LogOut.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lnk_LogOut.AutoSize = True
        Me.Lnk_LogOut.BackColor = System.Drawing.Color.Transparent
        Me.Lnk_LogOut.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lnk_LogOut.ForeColor = System.Drawing.Color.White
        Me.Lnk_LogOut.LinkColor = System.Drawing.Color.Red
        Me.Lnk_LogOut.Location = New System.Drawing.Point(277, 34)
        Me.Lnk_LogOut.Name = "Lnk_LogOut"
        Me.Lnk_LogOut.Size = New System.Drawing.Size(58, 16)
        Me.Lnk_LogOut.TabIndex = 4
        Me.Lnk_LogOut.TabStop = True
        Me.Lnk_LogOut.Text = "Log Out"
        '
        'lbl_login_Time
        '
        Me.lbl_login_Time.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lbl_login_Time.AutoSize = True
        Me.lbl_login_Time.BackColor = System.Drawing.Color.Transparent
        Me.lbl_login_Time.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_login_Time.ForeColor = System.Drawing.Color.Black
        Me.lbl_login_Time.Location = New System.Drawing.Point(268, 7)
        Me.lbl_login_Time.Name = "lbl_login_Time"
        Me.lbl_login_Time.Size = New System.Drawing.Size(67, 14)
        Me.lbl_login_Time.TabIndex = 4
        Me.lbl_login_Time.Text = "Login Time"
        Me.lbl_login_Time.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblProjectTitle
        '
        Me.LblProjectTitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblProjectTitle.ForeColor = System.Drawing.Color.Black
        Me.LblProjectTitle.Location = New System.Drawing.Point(386, 4)
        Me.LblProjectTitle.Name = "LblProjectTitle"
        Me.LblProjectTitle.Size = New System.Drawing.Size(456, 22)
        Me.LblProjectTitle.TabIndex = 1
        Me.LblProjectTitle.Text = "Payroll Management"
        Me.LblProjectTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pbLogo
        '
        Me.pbLogo.BackColor = System.Drawing.Color.LightSeaGreen
        Me.pbLogo.Dock = System.Windows.Forms.DockStyle.Left
        Me.pbLogo.Image = My.Resources.Resources.OD_Logo
        Me.pbLogo.Location = New System.Drawing.Point(0, 0)
        Me.pbLogo.Name = "pbLogo"
        Me.pbLogo.Size = New System.Drawing.Size(190, 64)
        Me.pbLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbLogo.TabIndex = 0
        Me.pbLogo.TabStop = False
        '
        'pnlMenu
        '
        Me.pnlMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.pnlMenu.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlMenu.Location = New System.Drawing.Point(0, 64)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(190, 618)
        Me.pnlMenu.TabIndex = 2
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.pnlBottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottom.Controls.Add(Me.btnShowMenu)
        Me.pnlBottom.Controls.Add(Me.btnShowFavorite)
        Me.pnlBottom.Controls.Add(Me.Label20)
        Me.pnlBottom.Controls.Add(Me.lblCopyRight)
        Me.pnlBottom.Controls.Add(Me.LinkLabel_newRelease)
        Me.pnlBottom.Controls.Add(Me.Label19)
        Me.pnlBottom.Controls.Add(Me.lbl_SerialNo)
        Me.pnlBottom.Controls.Add(Me.lnkLblRenew)
        Me.pnlBottom.Controls.Add(Me.lblDaysLeft)
        Me.pnlBottom.Controls.Add(Me.lbl_Subscription)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 682)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(1184, 25)
        Me.pnlBottom.TabIndex = 1
        '
        'btnShowMenu
        '
        Me.btnShowMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnShowMenu.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnShowMenu.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnShowMenu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowMenu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowMenu.ForeColor = System.Drawing.Color.White
        Me.btnShowMenu.Image = My.Resources.Resources.F11_2
        Me.btnShowMenu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShowMenu.Location = New System.Drawing.Point(0, 0)
        Me.btnShowMenu.Name = "btnShowMenu"
        Me.btnShowMenu.Size = New System.Drawing.Size(128, 23)
        Me.btnShowMenu.TabIndex = 263
        Me.btnShowMenu.Text = "<<Hide Menu"
        Me.btnShowMenu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnShowMenu.UseCompatibleTextRendering = True
        Me.btnShowMenu.UseVisualStyleBackColor = True
        '
        'btnShowFavorite
        '
        Me.btnShowFavorite.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnShowFavorite.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnShowFavorite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowFavorite.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowFavorite.ForeColor = System.Drawing.Color.White
        Me.btnShowFavorite.Image = My.Resources.Resources.F12_2
        Me.btnShowFavorite.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnShowFavorite.Location = New System.Drawing.Point(1088, 0)
        Me.btnShowFavorite.Name = "btnShowFavorite"
        Me.btnShowFavorite.Size = New System.Drawing.Size(94, 23)
        Me.btnShowFavorite.TabIndex = 262
        Me.btnShowFavorite.Text = "Hide>>"
        Me.btnShowFavorite.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShowFavorite.UseCompatibleTextRendering = True
        Me.btnShowFavorite.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(752, 4)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(324, 14)
        Me.Label20.TabIndex = 253
        Me.Label20.Text = "Support Call  : 000-0000-0000(support@vendor.example)"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCopyRight
        '
        Me.lblCopyRight.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCopyRight.AutoSize = True
        Me.lblCopyRight.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyRight.ForeColor = System.Drawing.Color.Black
        Me.lblCopyRight.Location = New System.Drawing.Point(462, 4)
        Me.lblCopyRight.Name = "lblCopyRight"
        Me.lblCopyRight.Size = New System.Drawing.Size(246, 14)
        Me.lblCopyRight.TabIndex = 244
        Me.lblCopyRight.Text = "Powered by : Contoso Software"
        Me.lblCopyRight.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LinkLabel_newRelease
        '
        Me.LinkLabel_newRelease.ActiveLinkColor = System.Drawing.Color.DodgerBlue
        Me.LinkLabel_newRelease.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel_newRelease.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel_newRelease.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel_newRelease.LinkColor = System.Drawing.Color.Green
        Me.LinkLabel_newRelease.Location = New System.Drawing.Point(133, 4)
        Me.LinkLabel_newRelease.Name = "LinkLabel_newRelease"
        Me.LinkLabel_newRelease.Size = New System.Drawing.Size(48, 14)
        Me.LinkLabel_newRelease.TabIndex = 256
        Me.LinkLabel_newRelease.TabStop = True
        Me.LinkLabel_newRelease.Text = "Update" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click here t" & _
            "o update version"
        Me.LinkLabel_newRelease.Visible = False
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(187, 4)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(73, 14)
        Me.Label19.TabIndex = 260
        Me.Label19.Text = "Product Id :"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_SerialNo
        '
        Me.lbl_SerialNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_SerialNo.AutoSize = True
        Me.lbl_SerialNo.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SerialNo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SerialNo.ForeColor = System.Drawing.Color.Black
        Me.lbl_SerialNo.Location = New System.Drawing.Point(262, 4)
        Me.lbl_SerialNo.Name = "lbl_SerialNo"
        Me.lbl_SerialNo.Size = New System.Drawing.Size(39, 14)
        Me.lbl_SerialNo.TabIndex = 261
        Me.lbl_SerialNo.Text = "Demo"
        Me.lbl_SerialNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lnkLblRenew
        '
        Me.lnkLblRenew.ActiveLinkColor = System.Drawing.Color.DodgerBlue
        Me.lnkLblRenew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkLblRenew.AutoSize = True
        Me.lnkLblRenew.BackColor = System.Drawing.Color.Transparent
        Me.lnkLblRenew.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkLblRenew.ForeColor = System.Drawing.Color.Blue
        Me.lnkLblRenew.LinkColor = System.Drawing.Color.Yellow
        Me.lnkLblRenew.Location = New System.Drawing.Point(265, -15)
        Me.lnkLblRenew.Name = "lnkLblRenew"
        Me.lnkLblRenew.Size = New System.Drawing.Size(45, 14)
        Me.lnkLblRenew.TabIndex = 259
        Me.lnkLblRenew.TabStop = True
        Me.lnkLblRenew.Text = "Renew"
        Me.lnkLblRenew.Visible = False
        '
        'lblDaysLeft
        '
        Me.lblDaysLeft.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDaysLeft.AutoSize = True
        Me.lblDaysLeft.BackColor = System.Drawing.Color.Transparent
        Me.lblDaysLeft.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDaysLeft.ForeColor = System.Drawing.Color.Yellow
        Me.lblDaysLeft.Location = New System.Drawing.Point(122, -15)
        Me.lblDaysLeft.Name = "lblDaysLeft"
        Me.lblDaysLeft.Size = New System.Drawing.Size(102, 14)
        Me.lblDaysLeft.TabIndex = 258
        Me.lblDaysLeft.Text = "0 Days Remaining"
        Me.lblDaysLeft.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDaysLeft.Visible = False
        '
        'lbl_Subscription
        '
        Me.lbl_Subscription.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Subscription.AutoSize = True
        Me.lbl_Subscription.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Subscription.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Subscription.ForeColor = System.Drawing.Color.Yellow
        Me.lbl_Subscription.Location = New System.Drawing.Point(1, -12)
        Me.lbl_Subscription.Name = "lbl_Subscription"
        Me.lbl_Subscription.Size = New System.Drawing.Size(124, 14)
        Me.lbl_Subscription.TabIndex = 257
        Me.lbl_Subscription.Text = "Subscription Status : "
        Me.lbl_Subscription.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Subscription.Visible = False
        '
        'btn_VideoHelp
        '
        Me.btn_VideoHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_VideoHelp.BackColor = System.Drawing.Color.Transparent
        Me.btn_VideoHelp.FlatAppearance.BorderSize = 0
        Me.btn_VideoHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_VideoHelp.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Bold)
        Me.btn_VideoHelp.ForeColor = System.Drawing.Color.LightBlue
        Me.btn_VideoHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_VideoHelp.Location = New System.Drawing.Point(29, 563)
        Me.btn_VideoHelp.Name = "btn_VideoHelp"
        Me.btn_VideoHelp.Size = New System.Drawing.Size(69, 21)
        Me.btn_VideoHelp.TabIndex = 262
        Me.btn_VideoHelp.Text = "Video Tutorial"
        Me.btn_VideoHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_VideoHelp.UseVisualStyleBackColor = False
        Me.btn_VideoHelp.Visible = False
        '
        'pnlFavorite
        '
        Me.pnlFavorite.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.pnlFavorite.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFavorite.Controls.Add(Me.menuBackupDatabase)
        Me.pnlFavorite.Controls.Add(Me.menuBulkUpdate)
        Me.pnlFavorite.Controls.Add(Me.menuSalaryReport)
        Me.pnlFavorite.Controls.Add(Me.menuMonthlyReport)
        Me.pnlFavorite.Controls.Add(Me.menuDailyReport)
        Me.pnlFavorite.Controls.Add(Me.menuPunchDownload)
        Me.pnlFavorite.Controls.Add(Me.menuDevice)
        Me.pnlFavorite.Controls.Add(Me.menuPayGroup)
        Me.pnlFavorite.Controls.Add(Me.menuShiftGroup)
        Me.pnlFavorite.Controls.Add(Me.menuShiftMaster)
        Me.pnlFavorite.Controls.Add(Me.menuEmployeeGroup)
        Me.pnlFavorite.Controls.Add(Me.menuChangePayrollMonth)
        Me.pnlFavorite.Controls.Add(Me.menuCalculateSalary)
        Me.pnlFavorite.Controls.Add(Me.menuAttendanceProcess)
        Me.pnlFavorite.Controls.Add(Me.menuLeaveEntry)
        Me.pnlFavorite.Controls.Add(Me.menuOnDutyEntry)
        Me.pnlFavorite.Controls.Add(Me.menuEmpWiseAtt)
        Me.pnlFavorite.Controls.Add(Me.menuEmployeeMaster)
        Me.pnlFavorite.Controls.Add(Me.btn_Help)
        Me.pnlFavorite.Controls.Add(Me.btn_HomeShort)
        Me.pnlFavorite.Controls.Add(Me.lblShortKeys)
        Me.pnlFavorite.Controls.Add(Me.btn_VideoHelp)
        Me.pnlFavorite.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlFavorite.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlFavorite.Location = New System.Drawing.Point(1071, 64)
        Me.pnlFavorite.Name = "pnlFavorite"
        Me.pnlFavorite.Size = New System.Drawing.Size(113, 618)
        Me.pnlFavorite.TabIndex = 3
        '
        'menuBackupDatabase
        '
        Me.menuBackupDatabase.Dock = System.Windows.Forms.DockStyle.Top
        Me.menuBackupDatabase.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.menuBackupDatabase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.menuBackupDatabase.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuBackupDatabase.ForeColor = System.Drawing.Color.White
        Me.menuBackupDatabase.Image = My.Resources.Resources.F8_2
        Me.menuBackupDatabase.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.menuBackupDatabase.Location = New System.Drawing.Point(0, 500)
        Me.menuBackupDatabase.Name = "menuBackupDatabase"
        Me.menuBackupDatabase.Size = New System.Drawing.Size(111, 25)
        Me.menuBackupDatabase.TabIndex = 28
        Me.menuBackupDatabase.Text = "Backup DB"
        Me.menuBackupDatabase.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.menuBackupDatabase.UseVisualStyleBackColor = True
        '
        'menuBulkUpdate
        '
        Me.menuBulkUpdate.Dock = System.Windows.Forms.DockStyle.Top
        Me.menuBulkUpdate.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.menuBulkUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.menuBulkUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuBulkUpdate.ForeColor = System.Drawing.Color.White
        Me.menuBulkUpdate.Image = My.Resources.Resources.F7_2
        Me.menuBulkUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.menuBulkUpdate.Location = New System.Drawing.Point(0, 475)
        Me.menuBulkUpdate.Name = "menuBulkUpdate"
        Me.menuBulkUpdate.Size = New System.Drawing.Size(111, 25)
        Me.menuBulkUpdate.TabIndex = 27
        Me.menuBulkUpdate.Text = "Bulk Update"
        Me.menuBulkUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.menuBulkUpdate.UseVisualStyleBackColor = True
        '
        'menuSalaryReport
        '
        Me.menuSalaryReport.Dock = System.Windows.Forms.DockStyle.Top
        Me.menuSalaryReport.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.menuSalaryReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.menuSalaryReport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuSalaryReport.ForeColor = System.Drawing.Color.White
        Me.menuSalaryReport.Image = My.Resources.Resources.F6_2
        Me.menuSalaryReport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.menuSalaryReport.Location = New System.Drawing.Point(0, 450)
        Me.menuSalaryReport.Name = "menuSalaryReport"
        Me.menuSalaryReport.Size = New System.Drawing.Size(111, 25)
        Me.menuSalaryReport.TabIndex = 26
        Me.menuSalaryReport.Text = "Salary Rep"
        Me.menuSalaryReport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.menuSalaryReport.UseVisualStyleBackColor = True
        '
        'menuMonthlyReport
        '
        Me.menuMonthlyReport.Dock = System.Windows.Forms.DockStyle.Top
        Me.menuMonthlyReport.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.menuMonthlyReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.menuMonthlyReport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuMonthlyReport.ForeColor = System.Drawing.Color.White
        Me.menuMonthlyReport.Image = My.Resources.Resources.F5_2
        Me.menuMonthlyReport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.menuMonthlyReport.Location = New System.Drawing.Point(0, 425)
        Me.menuMonthlyReport.Name = "menuMonthlyReport"
        Me.menuMonthlyReport.Size = New System.Drawing.Size(111, 25)
        Me.menuMonthlyReport.TabIndex = 25
        Me.menuMonthlyReport.Text = "MonthlyRep"
        Me.menuMonthlyReport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.menuMonthlyReport.UseVisualStyleBackColor = True
        '
        'menuDailyReport
        '
        Me.menuDailyReport.Dock = System.Windows.Forms.DockStyle.Top
        Me.menuDailyReport.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.menuDailyReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.menuDailyReport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuDailyReport.ForeColor = System.Drawing.Color.White
        Me.menuDailyReport.Image = My.Resources.Resources.F4_2
        Me.menuDailyReport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.menuDailyReport.Location = New System.Drawing.Point(0, 400)
        Me.menuDailyReport.Name = "menuDailyReport"
        Me.menuDailyReport.Size = New System.Drawing.Size(111, 25)
        Me.menuDailyReport.TabIndex = 29
        Me.menuDailyReport.Text = "Daily Rep"
        Me.menuDailyReport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.menuDailyReport.UseVisualStyleBackColor = True
        '
        'menuPunchDownload
        '
        Me.menuPunchDownload.Dock = System.Windows.Forms.DockStyle.Top
        Me.menuPunchDownload.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.menuPunchDownload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.menuPunchDownload.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuPunchDownload.ForeColor = System.Drawing.Color.White
        Me.menuPunchDownload.Image = My.Resources.Resources.F3_2
        Me.menuPunchDownload.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.menuPunchDownload.Location = New System.Drawing.Point(0, 375)
        Me.menuPunchDownload.Name = "menuPunchDownload"
        Me.menuPunchDownload.Size = New System.Drawing.Size(111, 25)
        Me.menuPunchDownload.TabIndex = 28
        Me.menuPunchDownload.Text = "PunchDown"
        Me.menuPunchDownload.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.menuPunchDownload.UseVisualStyleBackColor = True
        '
        'menuDevice
        '
        Me.menuDevice.Dock = System.Windows.Forms.DockStyle.Top
        Me.menuDevice.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.menuDevice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.menuDevice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuDevice.ForeColor = System.Drawing.Color.White
        Me.menuDevice.Image = My.Resources.Resources.f2_2
        Me.menuDevice.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.menuDevice.Location = New System.Drawing.Point(0, 350)
        Me.menuDevice.Name = "menuDevice"
        Me.menuDevice.Size = New System.Drawing.Size(111, 25)
        Me.menuDevice.TabIndex = 27
        Me.menuDevice.Text = "Device"
        Me.menuDevice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.menuDevice.UseVisualStyleBackColor = True
        '
        'menuPayGroup
        '
        Me.menuPayGroup.Dock = System.Windows.Forms.DockStyle.Top
        Me.menuPayGroup.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.menuPayGroup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.menuPayGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuPayGroup.ForeColor = System.Drawing.Color.White
        Me.menuPayGroup.Image = My.Resources.Resources.f1_2
        Me.menuPayGroup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.menuPayGroup.Location = New System.Drawing.Point(0, 325)
        Me.menuPayGroup.Name = "menuPayGroup"
        Me.menuPayGroup.Size = New System.Drawing.Size(111, 25)
        Me.menuPayGroup.TabIndex = 26
        Me.menuPayGroup.Text = "Pay Group"
        Me.menuPayGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.menuPayGroup.UseVisualStyleBackColor = True
        '
        'menuShiftGroup
        '
        Me.menuShiftGroup.Dock = System.Windows.Forms.DockStyle.Top
        Me.menuShiftGroup.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.menuShiftGroup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.menuShiftGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuShiftGroup.ForeColor = System.Drawing.Color.White
        Me.menuShiftGroup.Image = My.Resources.Resources.F12
        Me.menuShiftGroup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.menuShiftGroup.Location = New System.Drawing.Point(0, 300)
        Me.menuShiftGroup.Name = "menuShiftGroup"
        Me.menuShiftGroup.Size = New System.Drawing.Size(111, 25)
        Me.menuShiftGroup.TabIndex = 25
        Me.menuShiftGroup.Text = "ShiftGroup"
        Me.menuShiftGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.menuShiftGroup.UseVisualStyleBackColor = True
        '
        'menuShiftMaster
        '
        Me.menuShiftMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.menuShiftMaster.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.menuShiftMaster.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.menuShiftMaster.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuShiftMaster.ForeColor = System.Drawing.Color.White
        Me.menuShiftMaster.Image = My.Resources.Resources.F11
        Me.menuShiftMaster.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.menuShiftMaster.Location = New System.Drawing.Point(0, 275)
        Me.menuShiftMaster.Name = "menuShiftMaster"
        Me.menuShiftMaster.Size = New System.Drawing.Size(111, 25)
        Me.menuShiftMaster.TabIndex = 23
        Me.menuShiftMaster.Text = "Shift"
        Me.menuShiftMaster.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.menuShiftMaster.UseVisualStyleBackColor = True
        '
        'menuEmployeeGroup
        '
        Me.menuEmployeeGroup.Dock = System.Windows.Forms.DockStyle.Top
        Me.menuEmployeeGroup.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.menuEmployeeGroup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.menuEmployeeGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuEmployeeGroup.ForeColor = System.Drawing.Color.White
        Me.menuEmployeeGroup.Image = My.Resources.Resources.F10
        Me.menuEmployeeGroup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.menuEmployeeGroup.Location = New System.Drawing.Point(0, 250)
        Me.menuEmployeeGroup.Name = "menuEmployeeGroup"
        Me.menuEmployeeGroup.Size = New System.Drawing.Size(111, 25)
        Me.menuEmployeeGroup.TabIndex = 21
        Me.menuEmployeeGroup.Text = "EmpGroup"
        Me.menuEmployeeGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.menuEmployeeGroup.UseVisualStyleBackColor = True
        '
        'menuChangePayrollMonth
        '
        Me.menuChangePayrollMonth.Dock = System.Windows.Forms.DockStyle.Top
        Me.menuChangePayrollMonth.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.menuChangePayrollMonth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.menuChangePayrollMonth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuChangePayrollMonth.ForeColor = System.Drawing.Color.White
        Me.menuChangePayrollMonth.Image = My.Resources.Resources.F9
        Me.menuChangePayrollMonth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.menuChangePayrollMonth.Location = New System.Drawing.Point(0, 225)
        Me.menuChangePayrollMonth.Name = "menuChangePayrollMonth"
        Me.menuChangePayrollMonth.Size = New System.Drawing.Size(111, 25)
        Me.menuChangePayrollMonth.TabIndex = 19
        Me.menuChangePayrollMonth.Text = "Change Mon"
        Me.menuChangePayrollMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.menuChangePayrollMonth.UseVisualStyleBackColor = True
        '
        'menuCalculateSalary
        '
        Me.menuCalculateSalary.Dock = System.Windows.Forms.DockStyle.Top
        Me.menuCalculateSalary.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.menuCalculateSalary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.menuCalculateSalary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuCalculateSalary.ForeColor = System.Drawing.Color.White
        Me.menuCalculateSalary.Image = My.Resources.Resources.F8
        Me.menuCalculateSalary.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.menuCalculateSalary.Location = New System.Drawing.Point(0, 200)
        Me.menuCalculateSalary.Name = "menuCalculateSalary"
        Me.menuCalculateSalary.Size = New System.Drawing.Size(111, 25)
        Me.menuCalculateSalary.TabIndex = 17
        Me.menuCalculateSalary.Text = "Salary Calc"
        Me.menuCalculateSalary.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.menuCalculateSalary.UseVisualStyleBackColor = True
        '
        'menuAttendanceProcess
        '
        Me.menuAttendanceProcess.Dock = System.Windows.Forms.DockStyle.Top
        Me.menuAttendanceProcess.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.menuAttendanceProcess.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.menuAttendanceProcess.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuAttendanceProcess.ForeColor = System.Drawing.Color.White
        Me.menuAttendanceProcess.Image = My.Resources.Resources.F7
        Me.menuAttendanceProcess.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.menuAttendanceProcess.Location = New System.Drawing.Point(0, 175)
        Me.menuAttendanceProcess.Name = "menuAttendanceProcess"
        Me.menuAttendanceProcess.Size = New System.Drawing.Size(111, 25)
        Me.menuAttendanceProcess.TabIndex = 15
        Me.menuAttendanceProcess.Text = "Att Process"
        Me.menuAttendanceProcess.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.menuAttendanceProcess.UseVisualStyleBackColor = True
        '
        'menuLeaveEntry
        '
        Me.menuLeaveEntry.Dock = System.Windows.Forms.DockStyle.Top
        Me.menuLeaveEntry.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.menuLeaveEntry.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.menuLeaveEntry.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuLeaveEntry.ForeColor = System.Drawing.Color.White
        Me.menuLeaveEntry.Image = My.Resources.Resources.F6
        Me.menuLeaveEntry.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.menuLeaveEntry.Location = New System.Drawing.Point(0, 150)
        Me.menuLeaveEntry.Name = "menuLeaveEntry"
        Me.menuLeaveEntry.Size = New System.Drawing.Size(111, 25)
        Me.menuLeaveEntry.TabIndex = 13
        Me.menuLeaveEntry.Text = "LeaveEntry"
        Me.menuLeaveEntry.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.menuLeaveEntry.UseVisualStyleBackColor = True
        '
        'menuOnDutyEntry
        '
        Me.menuOnDutyEntry.Dock = System.Windows.Forms.DockStyle.Top
        Me.menuOnDutyEntry.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.menuOnDutyEntry.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.menuOnDutyEntry.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuOnDutyEntry.ForeColor = System.Drawing.Color.White
        Me.menuOnDutyEntry.Image = My.Resources.Resources.F4
        Me.menuOnDutyEntry.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.menuOnDutyEntry.Location = New System.Drawing.Point(0, 125)
        Me.menuOnDutyEntry.Name = "menuOnDutyEntry"
        Me.menuOnDutyEntry.Size = New System.Drawing.Size(111, 25)
        Me.menuOnDutyEntry.TabIndex = 11
        Me.menuOnDutyEntry.Text = "OD Entry"
        Me.menuOnDutyEntry.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.menuOnDutyEntry.UseVisualStyleBackColor = True
        '
        'menuEmpWiseAtt
        '
        Me.menuEmpWiseAtt.Dock = System.Windows.Forms.DockStyle.Top
        Me.menuEmpWiseAtt.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.menuEmpWiseAtt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.menuEmpWiseAtt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuEmpWiseAtt.ForeColor = System.Drawing.Color.White
        Me.menuEmpWiseAtt.Image = My.Resources.Resources.F3
        Me.menuEmpWiseAtt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.menuEmpWiseAtt.Location = New System.Drawing.Point(0, 100)
        Me.menuEmpWiseAtt.Name = "menuEmpWiseAtt"
        Me.menuEmpWiseAtt.Size = New System.Drawing.Size(111, 25)
        Me.menuEmpWiseAtt.TabIndex = 9
        Me.menuEmpWiseAtt.Text = "Add Punch"
        Me.menuEmpWiseAtt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.menuEmpWiseAtt.UseVisualStyleBackColor = True
        '
        'menuEmployeeMaster
        '
        Me.menuEmployeeMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.menuEmployeeMaster.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.menuEmployeeMaster.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.menuEmployeeMaster.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuEmployeeMaster.ForeColor = System.Drawing.Color.White
        Me.menuEmployeeMaster.Image = My.Resources.Resources.f2
        Me.menuEmployeeMaster.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.menuEmployeeMaster.Location = New System.Drawing.Point(0, 75)
        Me.menuEmployeeMaster.Name = "menuEmployeeMaster"
        Me.menuEmployeeMaster.Size = New System.Drawing.Size(111, 25)
        Me.menuEmployeeMaster.TabIndex = 7
        Me.menuEmployeeMaster.Text = "Employee"
        Me.menuEmployeeMaster.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.menuEmployeeMaster.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Dock = System.Windows.Forms.DockStyle.Top
        Me.btn_Help.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btn_Help.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Help.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.ForeColor = System.Drawing.Color.White
        Me.btn_Help.Image = My.Resources.Resources.f1
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.Location = New System.Drawing.Point(0, 50)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(111, 25)
        Me.btn_Help.TabIndex = 5
        Me.btn_Help.Text = "Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'btn_HomeShort
        '
        Me.btn_HomeShort.Dock = System.Windows.Forms.DockStyle.Top
        Me.btn_HomeShort.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btn_HomeShort.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_HomeShort.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_HomeShort.ForeColor = System.Drawing.Color.White
        Me.btn_HomeShort.Image = My.Resources.Resources.F5
        Me.btn_HomeShort.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_HomeShort.Location = New System.Drawing.Point(0, 25)
        Me.btn_HomeShort.Name = "btn_HomeShort"
        Me.btn_HomeShort.Size = New System.Drawing.Size(111, 25)
        Me.btn_HomeShort.TabIndex = 3
        Me.btn_HomeShort.Text = "Home"
        Me.btn_HomeShort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_HomeShort.UseCompatibleTextRendering = True
        Me.btn_HomeShort.UseVisualStyleBackColor = True
        '
        'lblShortKeys
        '
        Me.lblShortKeys.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblShortKeys.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblShortKeys.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShortKeys.ForeColor = System.Drawing.Color.White
        Me.lblShortKeys.Location = New System.Drawing.Point(0, 0)
        Me.lblShortKeys.Name = "lblShortKeys"
        Me.lblShortKeys.Size = New System.Drawing.Size(111, 25)
        Me.lblShortKeys.TabIndex = 1
        Me.lblShortKeys.Text = "Shortcut Keys"
        Me.lblShortKeys.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(190, 64)
        Me.pnlMain.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(881, 618)
        Me.pnlMain.TabIndex = 4
        '
        'Timer_VidoHelp
        '
        Me.Timer_VidoHelp.Enabled = True
        Me.Timer_VidoHelp.Interval = 700
        '
        'PopupNotifier_release
        '
        Me.PopupNotifier_release.BodyColor = System.Drawing.Color.YellowGreen
        Me.PopupNotifier_release.ContentColor = System.Drawing.Color.DarkGreen
        Me.PopupNotifier_release.ContentFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupNotifier_release.ContentText = Nothing
        Me.PopupNotifier_release.HeaderColor = System.Drawing.Color.Silver
        Me.PopupNotifier_release.HeaderHeight = 20
        Me.PopupNotifier_release.Image = My.Resources.Resources.iot
        Me.PopupNotifier_release.ImageSize = New System.Drawing.Size(20, 20)
        Me.PopupNotifier_release.OptionsMenu = Nothing
        Me.PopupNotifier_release.Size = New System.Drawing.Size(310, 120)
        Me.PopupNotifier_release.TitleColor = System.Drawing.Color.Black
        Me.PopupNotifier_release.TitleFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.PopupNotifier_release.TitleText = "A new update is available for Payroll’s which contained bug fixes and performance" & _
            " improvements and also new features functionality"
        '
        'TimeMain1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1184, 707)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlFavorite)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.pnlTop)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "TimeMain1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Attendance and Payroll Management"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlTop.ResumeLayout(False)
        CType(Me.pbWorkfoce, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Login.ResumeLayout(False)
        Me.pnl_Login.PerformLayout()
        CType(Me.pbLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        Me.pnlFavorite.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
