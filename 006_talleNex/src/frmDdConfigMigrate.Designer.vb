<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDdConfigMigrate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdoDbSql = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rdoAuthWin = New System.Windows.Forms.RadioButton()
        Me.rdoAuthSql = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtInstanceNm = New System.Windows.Forms.TextBox()
        Me.cboInstance = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.txtUserNm = New System.Windows.Forms.TextBox()
        Me.txtServerNm = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnTest = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.tabDatabase = New System.Windows.Forms.TabControl()
        Me.TabPageAccess = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.btn_Browse = New System.Windows.Forms.Button()
        Me.txt_AccessDbPath = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TabPageSqlServer = New System.Windows.Forms.TabPage()
        Me.TabPageOracle = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txt_OraServiceName = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt_OraPortNumber = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_OraPassword = New System.Windows.Forms.TextBox()
        Me.txt_OraUserName = New System.Windows.Forms.TextBox()
        Me.txt_OraHostName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ddl_DatabaseType = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Timer_VidoHelp = New System.Windows.Forms.Timer(Me.components)
        Me.txt_DbName = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.tabDatabase.SuspendLayout()
        Me.TabPageAccess.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPageSqlServer.SuspendLayout()
        Me.TabPageOracle.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.pnl_Header.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.rdoDbSql)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(295, 45)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select Database Server"
        '
        'rdoDbSql
        '
        Me.rdoDbSql.AutoSize = True
        Me.rdoDbSql.Checked = True
        Me.rdoDbSql.ForeColor = System.Drawing.Color.White
        Me.rdoDbSql.Location = New System.Drawing.Point(66, 19)
        Me.rdoDbSql.Name = "rdoDbSql"
        Me.rdoDbSql.Size = New System.Drawing.Size(154, 18)
        Me.rdoDbSql.TabIndex = 1
        Me.rdoDbSql.TabStop = True
        Me.rdoDbSql.Text = "Sql Express / Sql Server"
        Me.rdoDbSql.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.rdoAuthWin)
        Me.GroupBox2.Controls.Add(Me.rdoAuthSql)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(306, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(331, 45)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Authentication Mode"
        '
        'rdoAuthWin
        '
        Me.rdoAuthWin.AutoSize = True
        Me.rdoAuthWin.ForeColor = System.Drawing.Color.White
        Me.rdoAuthWin.Location = New System.Drawing.Point(241, 19)
        Me.rdoAuthWin.Name = "rdoAuthWin"
        Me.rdoAuthWin.Size = New System.Drawing.Size(75, 18)
        Me.rdoAuthWin.TabIndex = 2
        Me.rdoAuthWin.Text = "Windows"
        Me.rdoAuthWin.UseVisualStyleBackColor = True
        '
        'rdoAuthSql
        '
        Me.rdoAuthSql.AutoSize = True
        Me.rdoAuthSql.Checked = True
        Me.rdoAuthSql.ForeColor = System.Drawing.Color.White
        Me.rdoAuthSql.Location = New System.Drawing.Point(142, 19)
        Me.rdoAuthSql.Name = "rdoAuthSql"
        Me.rdoAuthSql.Size = New System.Drawing.Size(76, 18)
        Me.rdoAuthSql.TabIndex = 0
        Me.rdoAuthSql.TabStop = True
        Me.rdoAuthSql.Text = "Sql Sever"
        Me.rdoAuthSql.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.txtInstanceNm)
        Me.GroupBox3.Controls.Add(Me.cboInstance)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.White
        Me.GroupBox3.Location = New System.Drawing.Point(6, 57)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(295, 130)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Sql Instance"
        '
        'txtInstanceNm
        '
        Me.txtInstanceNm.Enabled = False
        Me.txtInstanceNm.Location = New System.Drawing.Point(105, 49)
        Me.txtInstanceNm.Name = "txtInstanceNm"
        Me.txtInstanceNm.Size = New System.Drawing.Size(185, 22)
        Me.txtInstanceNm.TabIndex = 1
        '
        'cboInstance
        '
        Me.cboInstance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboInstance.FormattingEnabled = True
        Me.cboInstance.Items.AddRange(New Object() {"YES", "NO"})
        Me.cboInstance.Location = New System.Drawing.Point(105, 19)
        Me.cboInstance.Name = "cboInstance"
        Me.cboInstance.Size = New System.Drawing.Size(53, 22)
        Me.cboInstance.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(8, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 14)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Instance"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(8, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 14)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Instance Name"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.txt_DbName)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.txtPassword)
        Me.GroupBox4.Controls.Add(Me.txtUserNm)
        Me.GroupBox4.Controls.Add(Me.txtServerNm)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.White
        Me.GroupBox4.Location = New System.Drawing.Point(310, 57)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(331, 132)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Server Details"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(115, 74)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(210, 22)
        Me.txtPassword.TabIndex = 2
        '
        'txtUserNm
        '
        Me.txtUserNm.Location = New System.Drawing.Point(115, 49)
        Me.txtUserNm.Name = "txtUserNm"
        Me.txtUserNm.Size = New System.Drawing.Size(210, 22)
        Me.txtUserNm.TabIndex = 1
        '
        'txtServerNm
        '
        Me.txtServerNm.Location = New System.Drawing.Point(115, 24)
        Me.txtServerNm.Name = "txtServerNm"
        Me.txtServerNm.Size = New System.Drawing.Size(210, 22)
        Me.txtServerNm.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(26, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 14)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Password"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(26, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 14)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "User Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(26, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 14)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Server Name"
        '
        'btnTest
        '
        Me.btnTest.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnTest.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnTest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTest.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTest.ForeColor = System.Drawing.Color.White
        Me.btnTest.Image = My.Resources.Resources.database_connect16
        Me.btnTest.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTest.Location = New System.Drawing.Point(367, 1)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(132, 30)
        Me.btnTest.TabIndex = 2
        Me.btnTest.Text = "&Test Connection"
        Me.btnTest.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTest.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Image = My.Resources.Resources.close
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.Location = New System.Drawing.Point(584, 1)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 30)
        Me.btnExit.TabIndex = 4
        Me.btnExit.Text = "E&xit"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnApply.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnApply.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApply.ForeColor = System.Drawing.Color.White
        Me.btnApply.Image = My.Resources.Resources.Ok_icon
        Me.btnApply.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnApply.Location = New System.Drawing.Point(502, 1)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(80, 30)
        Me.btnApply.TabIndex = 3
        Me.btnApply.Text = "&Process"
        Me.btnApply.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'tabDatabase
        '
        Me.tabDatabase.Controls.Add(Me.TabPageAccess)
        Me.tabDatabase.Controls.Add(Me.TabPageSqlServer)
        Me.tabDatabase.Controls.Add(Me.TabPageOracle)
        Me.tabDatabase.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabDatabase.Location = New System.Drawing.Point(4, 81)
        Me.tabDatabase.Name = "tabDatabase"
        Me.tabDatabase.SelectedIndex = 0
        Me.tabDatabase.Size = New System.Drawing.Size(660, 218)
        Me.tabDatabase.TabIndex = 1
        '
        'TabPageAccess
        '
        Me.TabPageAccess.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.TabPageAccess.Controls.Add(Me.GroupBox6)
        Me.TabPageAccess.Location = New System.Drawing.Point(4, 23)
        Me.TabPageAccess.Name = "TabPageAccess"
        Me.TabPageAccess.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageAccess.Size = New System.Drawing.Size(652, 191)
        Me.TabPageAccess.TabIndex = 2
        Me.TabPageAccess.Text = "Ms-Access"
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox6.Controls.Add(Me.btn_Browse)
        Me.GroupBox6.Controls.Add(Me.txt_AccessDbPath)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.White
        Me.GroupBox6.Location = New System.Drawing.Point(20, 43)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(612, 87)
        Me.GroupBox6.TabIndex = 6
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Set Database Path"
        '
        'btn_Browse
        '
        Me.btn_Browse.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Browse.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Browse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Browse.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Browse.ForeColor = System.Drawing.Color.White
        Me.btn_Browse.Image = My.Resources.Resources.plus
        Me.btn_Browse.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Browse.Location = New System.Drawing.Point(524, 33)
        Me.btn_Browse.Name = "btn_Browse"
        Me.btn_Browse.Size = New System.Drawing.Size(76, 27)
        Me.btn_Browse.TabIndex = 5
        Me.btn_Browse.Text = "&Browse"
        Me.btn_Browse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Browse.UseVisualStyleBackColor = True
        '
        'txt_AccessDbPath
        '
        Me.txt_AccessDbPath.Location = New System.Drawing.Point(97, 35)
        Me.txt_AccessDbPath.Name = "txt_AccessDbPath"
        Me.txt_AccessDbPath.Size = New System.Drawing.Size(424, 22)
        Me.txt_AccessDbPath.TabIndex = 4
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(8, 38)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(86, 14)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Database Path"
        '
        'TabPageSqlServer
        '
        Me.TabPageSqlServer.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.TabPageSqlServer.Controls.Add(Me.GroupBox3)
        Me.TabPageSqlServer.Controls.Add(Me.GroupBox1)
        Me.TabPageSqlServer.Controls.Add(Me.GroupBox2)
        Me.TabPageSqlServer.Controls.Add(Me.GroupBox4)
        Me.TabPageSqlServer.Location = New System.Drawing.Point(4, 23)
        Me.TabPageSqlServer.Name = "TabPageSqlServer"
        Me.TabPageSqlServer.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageSqlServer.Size = New System.Drawing.Size(652, 191)
        Me.TabPageSqlServer.TabIndex = 0
        Me.TabPageSqlServer.Text = "Sql Server Setting"
        '
        'TabPageOracle
        '
        Me.TabPageOracle.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.TabPageOracle.Controls.Add(Me.GroupBox5)
        Me.TabPageOracle.Location = New System.Drawing.Point(4, 23)
        Me.TabPageOracle.Name = "TabPageOracle"
        Me.TabPageOracle.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageOracle.Size = New System.Drawing.Size(652, 191)
        Me.TabPageOracle.TabIndex = 1
        Me.TabPageOracle.Text = "Oracle User Setting"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.txt_OraServiceName)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.txt_OraPortNumber)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.txt_OraPassword)
        Me.GroupBox5.Controls.Add(Me.txt_OraUserName)
        Me.GroupBox5.Controls.Add(Me.txt_OraHostName)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.White
        Me.GroupBox5.Location = New System.Drawing.Point(157, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(311, 180)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Server Details"
        '
        'txt_OraServiceName
        '
        Me.txt_OraServiceName.Location = New System.Drawing.Point(97, 124)
        Me.txt_OraServiceName.Name = "txt_OraServiceName"
        Me.txt_OraServiceName.Size = New System.Drawing.Size(210, 22)
        Me.txt_OraServiceName.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(8, 128)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(81, 14)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Service Name"
        '
        'txt_OraPortNumber
        '
        Me.txt_OraPortNumber.Location = New System.Drawing.Point(97, 99)
        Me.txt_OraPortNumber.Name = "txt_OraPortNumber"
        Me.txt_OraPortNumber.Size = New System.Drawing.Size(210, 22)
        Me.txt_OraPortNumber.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(8, 103)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 14)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Port Number"
        '
        'txt_OraPassword
        '
        Me.txt_OraPassword.Location = New System.Drawing.Point(97, 74)
        Me.txt_OraPassword.Name = "txt_OraPassword"
        Me.txt_OraPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txt_OraPassword.Size = New System.Drawing.Size(210, 22)
        Me.txt_OraPassword.TabIndex = 5
        '
        'txt_OraUserName
        '
        Me.txt_OraUserName.Location = New System.Drawing.Point(97, 49)
        Me.txt_OraUserName.Name = "txt_OraUserName"
        Me.txt_OraUserName.Size = New System.Drawing.Size(210, 22)
        Me.txt_OraUserName.TabIndex = 4
        '
        'txt_OraHostName
        '
        Me.txt_OraHostName.Location = New System.Drawing.Point(97, 24)
        Me.txt_OraHostName.Name = "txt_OraHostName"
        Me.txt_OraHostName.Size = New System.Drawing.Size(210, 22)
        Me.txt_OraHostName.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(8, 77)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 14)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Password"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(8, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 14)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "User Name"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(8, 27)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 14)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Server Name"
        '
        'ddl_DatabaseType
        '
        Me.ddl_DatabaseType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_DatabaseType.FormattingEnabled = True
        Me.ddl_DatabaseType.Location = New System.Drawing.Point(95, 48)
        Me.ddl_DatabaseType.Name = "ddl_DatabaseType"
        Me.ddl_DatabaseType.Size = New System.Drawing.Size(207, 21)
        Me.ddl_DatabaseType.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(5, 51)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(89, 14)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Database Type"
        '
        'Timer_VidoHelp
        '
        Me.Timer_VidoHelp.Enabled = True
        Me.Timer_VidoHelp.Interval = 700
        '
        'txt_DbName
        '
        Me.txt_DbName.Enabled = False
        Me.txt_DbName.Location = New System.Drawing.Point(115, 101)
        Me.txt_DbName.Name = "txt_DbName"
        Me.txt_DbName.Size = New System.Drawing.Size(210, 22)
        Me.txt_DbName.TabIndex = 4
        Me.txt_DbName.Text = "ONtime_Att"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(26, 104)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(57, 14)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Db Name"
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btnTest)
        Me.pnl_Header.Controls.Add(Me.btnApply)
        Me.pnl_Header.Controls.Add(Me.btnExit)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(670, 36)
        Me.pnl_Header.TabIndex = 11
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(2, 7)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(91, 16)
        Me.lbl_Header.TabIndex = 52
        Me.lbl_Header.Text = "Data Migration"
        '
        'frmDdConfigMigrate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(670, 322)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.ddl_DatabaseType)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.tabDatabase)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frmDdConfigMigrate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Database Configuration"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.tabDatabase.ResumeLayout(False)
        Me.TabPageAccess.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPageSqlServer.ResumeLayout(False)
        Me.TabPageOracle.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoDbSql As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoAuthWin As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAuthSql As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtInstanceNm As System.Windows.Forms.TextBox
    Friend WithEvents cboInstance As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnTest As System.Windows.Forms.Button
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtUserNm As System.Windows.Forms.TextBox
    Friend WithEvents txtServerNm As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents tabDatabase As System.Windows.Forms.TabControl
    Friend WithEvents TabPageSqlServer As System.Windows.Forms.TabPage
    Friend WithEvents TabPageOracle As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_OraPortNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_OraPassword As System.Windows.Forms.TextBox
    Friend WithEvents txt_OraUserName As System.Windows.Forms.TextBox
    Friend WithEvents txt_OraHostName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_OraServiceName As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ddl_DatabaseType As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TabPageAccess As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_AccessDbPath As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btn_Browse As System.Windows.Forms.Button
    Friend WithEvents Timer_VidoHelp As System.Windows.Forms.Timer
    Friend WithEvents txt_DbName As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
End Class
