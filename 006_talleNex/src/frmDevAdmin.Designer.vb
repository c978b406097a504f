<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDevAdmin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDevAdmin))
        Me.tcDevice = New System.Windows.Forms.TabControl()
        Me.tpDevInfo = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblManagerCnt = New System.Windows.Forms.Label()
        Me.lblMaxManager = New System.Windows.Forms.Label()
        Me.lblVerifyMod = New System.Windows.Forms.Label()
        Me.lblDateSaprate = New System.Windows.Forms.Label()
        Me.lblDevId = New System.Windows.Forms.Label()
        Me.lblFingerCnt = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblDateSaprator = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblCardCnt = New System.Windows.Forms.Label()
        Me.lblPswCnt = New System.Windows.Forms.Label()
        Me.lblTotRec = New System.Windows.Forms.Label()
        Me.lblSlogCnt = New System.Windows.Forms.Label()
        Me.lblSerial = New System.Windows.Forms.Label()
        Me.txt_DevSno = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblUserCnt = New System.Windows.Forms.Label()
        Me.lblfaceCount = New System.Windows.Forms.Label()
        Me.lblFaceCnt = New System.Windows.Forms.Label()
        Me.tpDevTime = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblCurDay = New System.Windows.Forms.Label()
        Me.lblCurrentTime = New System.Windows.Forms.Label()
        Me.tpCompNm = New System.Windows.Forms.TabPage()
        Me.grpBxCompNm = New System.Windows.Forms.GroupBox()
        Me.txtComp = New CustomTextBox.CustomTextBox(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtCompDisp = New CustomTextBox.CustomTextBox(Me.components)
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.cboDeviceName = New CustomComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnSetCompany = New System.Windows.Forms.Button()
        Me.btnGetCompany = New System.Windows.Forms.Button()
        Me.btnDelEmp = New System.Windows.Forms.Button()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.btnClearPunch = New System.Windows.Forms.Button()
        Me.btnDownloadEmp = New System.Windows.Forms.Button()
        Me.btnUploadEmp = New System.Windows.Forms.Button()
        Me.btnUpdateDevTime = New System.Windows.Forms.Button()
        Me.btnGetDevTime = New System.Windows.Forms.Button()
        Me.btnGetDevInfo = New System.Windows.Forms.Button()
        Me.btnEmptyUser = New System.Windows.Forms.Button()
        Me.btnUploadName = New System.Windows.Forms.Button()
        Me.btnPermission = New System.Windows.Forms.Button()
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Timer_VidoHelp = New System.Windows.Forms.Timer(Me.components)
        Me.ddl_Branch = New CustomComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btn_ClearLog = New System.Windows.Forms.Button()
        Me.tcDevice.SuspendLayout()
        Me.tpDevInfo.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.tpDevTime.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tpCompNm.SuspendLayout()
        Me.grpBxCompNm.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.pnl_Header.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tcDevice
        '
        Me.tcDevice.Controls.Add(Me.tpDevInfo)
        Me.tcDevice.Controls.Add(Me.tpDevTime)
        Me.tcDevice.Controls.Add(Me.tpCompNm)
        Me.tcDevice.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcDevice.Location = New System.Drawing.Point(197, 104)
        Me.tcDevice.Name = "tcDevice"
        Me.tcDevice.SelectedIndex = 0
        Me.tcDevice.Size = New System.Drawing.Size(540, 445)
        Me.tcDevice.TabIndex = 7
        '
        'tpDevInfo
        '
        Me.tpDevInfo.Controls.Add(Me.TableLayoutPanel1)
        Me.tpDevInfo.Location = New System.Drawing.Point(4, 25)
        Me.tpDevInfo.Name = "tpDevInfo"
        Me.tpDevInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDevInfo.Size = New System.Drawing.Size(532, 416)
        Me.tpDevInfo.TabIndex = 0
        Me.tpDevInfo.Text = "Device Information"
        Me.tpDevInfo.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.97758!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.02242!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblManagerCnt, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblMaxManager, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblVerifyMod, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblDateSaprate, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblDevId, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblFingerCnt, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblDateSaprator, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.lblCardCnt, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.lblPswCnt, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.lblTotRec, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSlogCnt, 1, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSerial, 0, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.txt_DevSno, 1, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lblUserCnt, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lblfaceCount, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.lblFaceCnt, 1, 6)
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 31)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 13
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692607!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692607!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692607!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692607!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692607!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.69184!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692607!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692607!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692607!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692607!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692607!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692607!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.689466!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(530, 382)
        Me.TableLayoutPanel1.TabIndex = 26
        '
        'lblManagerCnt
        '
        Me.lblManagerCnt.AutoSize = True
        Me.lblManagerCnt.Location = New System.Drawing.Point(189, 117)
        Me.lblManagerCnt.Name = "lblManagerCnt"
        Me.lblManagerCnt.Size = New System.Drawing.Size(12, 16)
        Me.lblManagerCnt.TabIndex = 17
        Me.lblManagerCnt.Text = "."
        '
        'lblMaxManager
        '
        Me.lblMaxManager.AutoSize = True
        Me.lblMaxManager.Location = New System.Drawing.Point(189, 88)
        Me.lblMaxManager.Name = "lblMaxManager"
        Me.lblMaxManager.Size = New System.Drawing.Size(12, 16)
        Me.lblMaxManager.TabIndex = 16
        Me.lblMaxManager.Text = "."
        '
        'lblVerifyMod
        '
        Me.lblVerifyMod.AutoSize = True
        Me.lblVerifyMod.Location = New System.Drawing.Point(189, 59)
        Me.lblVerifyMod.Name = "lblVerifyMod"
        Me.lblVerifyMod.Size = New System.Drawing.Size(12, 16)
        Me.lblVerifyMod.TabIndex = 15
        Me.lblVerifyMod.Text = "."
        '
        'lblDateSaprate
        '
        Me.lblDateSaprate.AutoSize = True
        Me.lblDateSaprate.Location = New System.Drawing.Point(189, 30)
        Me.lblDateSaprate.Name = "lblDateSaprate"
        Me.lblDateSaprate.Size = New System.Drawing.Size(12, 16)
        Me.lblDateSaprate.TabIndex = 14
        Me.lblDateSaprate.Text = "."
        '
        'lblDevId
        '
        Me.lblDevId.AutoSize = True
        Me.lblDevId.Location = New System.Drawing.Point(189, 1)
        Me.lblDevId.Name = "lblDevId"
        Me.lblDevId.Size = New System.Drawing.Size(12, 16)
        Me.lblDevId.TabIndex = 13
        Me.lblDevId.Text = "."
        '
        'lblFingerCnt
        '
        Me.lblFingerCnt.AutoSize = True
        Me.lblFingerCnt.Location = New System.Drawing.Point(189, 204)
        Me.lblFingerCnt.Name = "lblFingerCnt"
        Me.lblFingerCnt.Size = New System.Drawing.Size(12, 16)
        Me.lblFingerCnt.TabIndex = 20
        Me.lblFingerCnt.Text = "."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(4, 1)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 16)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "Device ID"
        '
        'lblDateSaprator
        '
        Me.lblDateSaprator.AutoSize = True
        Me.lblDateSaprator.Location = New System.Drawing.Point(4, 30)
        Me.lblDateSaprator.Name = "lblDateSaprator"
        Me.lblDateSaprator.Size = New System.Drawing.Size(95, 16)
        Me.lblDateSaprator.TabIndex = 24
        Me.lblDateSaprator.Text = "Date Separator"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(4, 59)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(107, 16)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Verification Mode"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(4, 88)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(134, 16)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Max Manager Allowed"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(4, 262)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(133, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Total Password Count"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 204)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Total Finger Count"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 117)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Total Manager Count"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(4, 233)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(105, 16)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Total Card Count"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(4, 291)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Total Records"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(4, 320)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Total SLog Count"
        '
        'lblCardCnt
        '
        Me.lblCardCnt.AutoSize = True
        Me.lblCardCnt.Location = New System.Drawing.Point(189, 233)
        Me.lblCardCnt.Name = "lblCardCnt"
        Me.lblCardCnt.Size = New System.Drawing.Size(12, 16)
        Me.lblCardCnt.TabIndex = 26
        Me.lblCardCnt.Text = "."
        '
        'lblPswCnt
        '
        Me.lblPswCnt.AutoSize = True
        Me.lblPswCnt.Location = New System.Drawing.Point(189, 262)
        Me.lblPswCnt.Name = "lblPswCnt"
        Me.lblPswCnt.Size = New System.Drawing.Size(12, 16)
        Me.lblPswCnt.TabIndex = 27
        Me.lblPswCnt.Text = "."
        '
        'lblTotRec
        '
        Me.lblTotRec.AutoSize = True
        Me.lblTotRec.Location = New System.Drawing.Point(189, 291)
        Me.lblTotRec.Name = "lblTotRec"
        Me.lblTotRec.Size = New System.Drawing.Size(12, 16)
        Me.lblTotRec.TabIndex = 28
        Me.lblTotRec.Text = "."
        '
        'lblSlogCnt
        '
        Me.lblSlogCnt.AutoSize = True
        Me.lblSlogCnt.Location = New System.Drawing.Point(189, 320)
        Me.lblSlogCnt.Name = "lblSlogCnt"
        Me.lblSlogCnt.Size = New System.Drawing.Size(12, 16)
        Me.lblSlogCnt.TabIndex = 29
        Me.lblSlogCnt.Text = "."
        '
        'lblSerial
        '
        Me.lblSerial.AutoSize = True
        Me.lblSerial.Location = New System.Drawing.Point(4, 349)
        Me.lblSerial.Name = "lblSerial"
        Me.lblSerial.Size = New System.Drawing.Size(90, 16)
        Me.lblSerial.TabIndex = 30
        Me.lblSerial.Text = "Serial Number"
        '
        'txt_DevSno
        '
        Me.txt_DevSno.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Standard
        Me.txt_DevSno.BackColor = System.Drawing.SystemColors.Control
        Me.txt_DevSno.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_DevSno.CustomInputTypeString = Nothing
        Me.txt_DevSno.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_DevSno.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_DevSno.EnterFocusColor = System.Drawing.SystemColors.Control
        Me.txt_DevSno.ForeColor = System.Drawing.Color.Black
        Me.txt_DevSno.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Tutti
        Me.txt_DevSno.IsValidated = False
        Me.txt_DevSno.LeaveFocusColor = System.Drawing.SystemColors.Control
        Me.txt_DevSno.Location = New System.Drawing.Point(189, 352)
        Me.txt_DevSno.MandatoryColor = System.Drawing.SystemColors.Control
        Me.txt_DevSno.MandatoryField = False
        Me.txt_DevSno.MaxLength = 30
        Me.txt_DevSno.Name = "txt_DevSno"
        Me.txt_DevSno.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_DevSno.ReadOnly = True
        Me.txt_DevSno.RegularExpression = Nothing
        Me.txt_DevSno.RegularExpressionErrorMessage = Nothing
        Me.txt_DevSno.ShowMessage = True
        Me.txt_DevSno.Size = New System.Drawing.Size(337, 16)
        Me.txt_DevSno.TabIndex = 32
        Me.txt_DevSno.Text = "."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 146)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Total User Count"
        '
        'lblUserCnt
        '
        Me.lblUserCnt.AutoSize = True
        Me.lblUserCnt.Location = New System.Drawing.Point(189, 146)
        Me.lblUserCnt.Name = "lblUserCnt"
        Me.lblUserCnt.Size = New System.Drawing.Size(12, 16)
        Me.lblUserCnt.TabIndex = 18
        Me.lblUserCnt.Text = "."
        '
        'lblfaceCount
        '
        Me.lblfaceCount.AutoSize = True
        Me.lblfaceCount.Location = New System.Drawing.Point(4, 175)
        Me.lblfaceCount.Name = "lblfaceCount"
        Me.lblfaceCount.Size = New System.Drawing.Size(105, 16)
        Me.lblfaceCount.TabIndex = 33
        Me.lblfaceCount.Text = "Total Face Count"
        '
        'lblFaceCnt
        '
        Me.lblFaceCnt.AutoSize = True
        Me.lblFaceCnt.Location = New System.Drawing.Point(189, 175)
        Me.lblFaceCnt.Name = "lblFaceCnt"
        Me.lblFaceCnt.Size = New System.Drawing.Size(12, 16)
        Me.lblFaceCnt.TabIndex = 34
        Me.lblFaceCnt.Text = "."
        '
        'tpDevTime
        '
        Me.tpDevTime.Controls.Add(Me.GroupBox1)
        Me.tpDevTime.Location = New System.Drawing.Point(4, 25)
        Me.tpDevTime.Name = "tpDevTime"
        Me.tpDevTime.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDevTime.Size = New System.Drawing.Size(532, 416)
        Me.tpDevTime.TabIndex = 1
        Me.tpDevTime.Text = "Device Date && Time Settings"
        Me.tpDevTime.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblCurDay)
        Me.GroupBox1.Controls.Add(Me.lblCurrentTime)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(13, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(505, 136)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Current Device Date Time"
        '
        'lblCurDay
        '
        Me.lblCurDay.AutoSize = True
        Me.lblCurDay.Location = New System.Drawing.Point(29, 95)
        Me.lblCurDay.Name = "lblCurDay"
        Me.lblCurDay.Size = New System.Drawing.Size(33, 16)
        Me.lblCurDay.TabIndex = 1
        Me.lblCurDay.Text = "Day"
        '
        'lblCurrentTime
        '
        Me.lblCurrentTime.AutoSize = True
        Me.lblCurrentTime.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentTime.Location = New System.Drawing.Point(29, 46)
        Me.lblCurrentTime.Name = "lblCurrentTime"
        Me.lblCurrentTime.Size = New System.Drawing.Size(101, 14)
        Me.lblCurrentTime.TabIndex = 0
        Me.lblCurrentTime.Text = "Current Time Is"
        '
        'tpCompNm
        '
        Me.tpCompNm.Controls.Add(Me.grpBxCompNm)
        Me.tpCompNm.Controls.Add(Me.GroupBox2)
        Me.tpCompNm.Location = New System.Drawing.Point(4, 25)
        Me.tpCompNm.Name = "tpCompNm"
        Me.tpCompNm.Size = New System.Drawing.Size(532, 416)
        Me.tpCompNm.TabIndex = 2
        Me.tpCompNm.Text = "Company Name"
        Me.tpCompNm.UseVisualStyleBackColor = True
        '
        'grpBxCompNm
        '
        Me.grpBxCompNm.Controls.Add(Me.txtComp)
        Me.grpBxCompNm.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBxCompNm.Location = New System.Drawing.Point(12, 162)
        Me.grpBxCompNm.Name = "grpBxCompNm"
        Me.grpBxCompNm.Size = New System.Drawing.Size(505, 128)
        Me.grpBxCompNm.TabIndex = 2
        Me.grpBxCompNm.TabStop = False
        Me.grpBxCompNm.Text = "Set Company Name"
        '
        'txtComp
        '
        Me.txtComp.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Standard
        Me.txtComp.CustomInputTypeString = Nothing
        Me.txtComp.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txtComp.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txtComp.EnterFocusColor = System.Drawing.Color.SeaShell
        Me.txtComp.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Tutti
        Me.txtComp.IsValidated = False
        Me.txtComp.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtComp.Location = New System.Drawing.Point(12, 34)
        Me.txtComp.MandatoryColor = System.Drawing.Color.Empty
        Me.txtComp.MandatoryField = False
        Me.txtComp.Multiline = True
        Me.txtComp.Name = "txtComp"
        Me.txtComp.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txtComp.RegularExpression = Nothing
        Me.txtComp.RegularExpressionErrorMessage = Nothing
        Me.txtComp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComp.ShowMessage = True
        Me.txtComp.Size = New System.Drawing.Size(490, 85)
        Me.txtComp.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtCompDisp)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 24)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(505, 128)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Current Company Name"
        '
        'txtCompDisp
        '
        Me.txtCompDisp.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Standard
        Me.txtCompDisp.CustomInputTypeString = Nothing
        Me.txtCompDisp.DisabledBackColor = System.Drawing.Color.White
        Me.txtCompDisp.DisabledForeColor = System.Drawing.Color.Black
        Me.txtCompDisp.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtCompDisp.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Tutti
        Me.txtCompDisp.IsValidated = False
        Me.txtCompDisp.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtCompDisp.Location = New System.Drawing.Point(12, 34)
        Me.txtCompDisp.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCompDisp.MandatoryField = False
        Me.txtCompDisp.Multiline = True
        Me.txtCompDisp.Name = "txtCompDisp"
        Me.txtCompDisp.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txtCompDisp.RegularExpression = Nothing
        Me.txtCompDisp.RegularExpressionErrorMessage = Nothing
        Me.txtCompDisp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCompDisp.ShowMessage = True
        Me.txtCompDisp.Size = New System.Drawing.Size(490, 85)
        Me.txtCompDisp.TabIndex = 0
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Location = New System.Drawing.Point(251, 7)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(65, 16)
        Me.lblMessage.TabIndex = 8
        Me.lblMessage.Text = "Message"
        '
        'cboDeviceName
        '
        Me.cboDeviceName.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboDeviceName.ArrowColor = System.Drawing.Color.Black
        Me.cboDeviceName.BindedControl = Nothing
        Me.cboDeviceName.BorderStyle = CustomComboBox.TipiBordi.Fisso
        Me.cboDeviceName.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboDeviceName.ColumnNum = 3
        Me.cboDeviceName.ColumnWidth = "200; 100;0"
        Me.cboDeviceName.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboDeviceName.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboDeviceName.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cboDeviceName.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboDeviceName.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cboDeviceName.DisplayMember = "Text"
        Me.cboDeviceName.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboDeviceName.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.cboDeviceName.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboDeviceName.DropDownForeColor = System.Drawing.Color.Black
        Me.cboDeviceName.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.cboDeviceName.DropDownWidth = 334
        Me.cboDeviceName.GridLineColor = System.Drawing.Color.Black
        Me.cboDeviceName.GridLineHorizontal = True
        Me.cboDeviceName.GridLineVertical = True
        Me.cboDeviceName.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cboDeviceName.HighlightBorderOnMouseEvents = True
        Me.cboDeviceName.LoadingType = CustomComboBox.CaricamentoCombo.Default
        Me.cboDeviceName.Location = New System.Drawing.Point(293, 67)
        Me.cboDeviceName.ManagingFastMouseMoving = True
        Me.cboDeviceName.ManagingFastMouseMovingInterval = 30
        Me.cboDeviceName.Name = "cboDeviceName"
        Me.cboDeviceName.NormalBorderColor = System.Drawing.Color.Black
        Me.cboDeviceName.SelectedItem = Nothing
        Me.cboDeviceName.SelectedValue = Nothing
        Me.cboDeviceName.Size = New System.Drawing.Size(336, 23)
        Me.cboDeviceName.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(197, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(95, 16)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "Select Device"
        '
        'btnSetCompany
        '
        Me.btnSetCompany.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetCompany.Image = My.Resources.Resources.company_arrow_up
        Me.btnSetCompany.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSetCompany.Location = New System.Drawing.Point(740, 258)
        Me.btnSetCompany.Name = "btnSetCompany"
        Me.btnSetCompany.Size = New System.Drawing.Size(188, 74)
        Me.btnSetCompany.TabIndex = 12
        Me.btnSetCompany.Text = "Set Company Name"
        Me.btnSetCompany.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSetCompany.UseVisualStyleBackColor = True
        '
        'btnGetCompany
        '
        Me.btnGetCompany.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGetCompany.Image = My.Resources.Resources.company_info
        Me.btnGetCompany.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGetCompany.Location = New System.Drawing.Point(740, 184)
        Me.btnGetCompany.Name = "btnGetCompany"
        Me.btnGetCompany.Size = New System.Drawing.Size(188, 74)
        Me.btnGetCompany.TabIndex = 11
        Me.btnGetCompany.Text = "Get Company Name"
        Me.btnGetCompany.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGetCompany.UseVisualStyleBackColor = True
        '
        'btnDelEmp
        '
        Me.btnDelEmp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelEmp.Image = My.Resources.Resources.delete_all_participants__3_
        Me.btnDelEmp.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDelEmp.Location = New System.Drawing.Point(740, 36)
        Me.btnDelEmp.Name = "btnDelEmp"
        Me.btnDelEmp.Size = New System.Drawing.Size(188, 74)
        Me.btnDelEmp.TabIndex = 9
        Me.btnDelEmp.Text = "Delete Fingerprint"
        Me.btnDelEmp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDelEmp.UseVisualStyleBackColor = True
        '
        'btnConnect
        '
        Me.btnConnect.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConnect.Image = My.Resources.Resources.connect_creating__1_
        Me.btnConnect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConnect.Location = New System.Drawing.Point(632, 62)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(105, 32)
        Me.btnConnect.TabIndex = 2
        Me.btnConnect.Text = "&Connect"
        Me.btnConnect.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'btnClearPunch
        '
        Me.btnClearPunch.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearPunch.Image = My.Resources.Resources.edit_clear
        Me.btnClearPunch.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClearPunch.Location = New System.Drawing.Point(740, 480)
        Me.btnClearPunch.Name = "btnClearPunch"
        Me.btnClearPunch.Size = New System.Drawing.Size(188, 74)
        Me.btnClearPunch.TabIndex = 15
        Me.btnClearPunch.Text = "Empty Device"
        Me.btnClearPunch.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClearPunch.UseVisualStyleBackColor = True
        '
        'btnDownloadEmp
        '
        Me.btnDownloadEmp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDownloadEmp.Image = My.Resources.Resources.network_down
        Me.btnDownloadEmp.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDownloadEmp.Location = New System.Drawing.Point(3, 466)
        Me.btnDownloadEmp.Name = "btnDownloadEmp"
        Me.btnDownloadEmp.Size = New System.Drawing.Size(188, 85)
        Me.btnDownloadEmp.TabIndex = 8
        Me.btnDownloadEmp.Text = "Backup Fingerprint"
        Me.btnDownloadEmp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDownloadEmp.UseVisualStyleBackColor = True
        '
        'btnUploadEmp
        '
        Me.btnUploadEmp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUploadEmp.Image = My.Resources.Resources.network_up
        Me.btnUploadEmp.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUploadEmp.Location = New System.Drawing.Point(3, 381)
        Me.btnUploadEmp.Name = "btnUploadEmp"
        Me.btnUploadEmp.Size = New System.Drawing.Size(188, 85)
        Me.btnUploadEmp.TabIndex = 7
        Me.btnUploadEmp.Text = "Restore Fingerprint"
        Me.btnUploadEmp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnUploadEmp.UseVisualStyleBackColor = True
        '
        'btnUpdateDevTime
        '
        Me.btnUpdateDevTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateDevTime.Image = My.Resources.Resources._1357239453_gnome_set_time
        Me.btnUpdateDevTime.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUpdateDevTime.Location = New System.Drawing.Point(3, 296)
        Me.btnUpdateDevTime.Name = "btnUpdateDevTime"
        Me.btnUpdateDevTime.Size = New System.Drawing.Size(188, 85)
        Me.btnUpdateDevTime.TabIndex = 6
        Me.btnUpdateDevTime.Text = "Update Device Time"
        Me.btnUpdateDevTime.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnUpdateDevTime.UseVisualStyleBackColor = True
        '
        'btnGetDevTime
        '
        Me.btnGetDevTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGetDevTime.Image = My.Resources.Resources._1357239461_clock
        Me.btnGetDevTime.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGetDevTime.Location = New System.Drawing.Point(3, 211)
        Me.btnGetDevTime.Name = "btnGetDevTime"
        Me.btnGetDevTime.Size = New System.Drawing.Size(188, 85)
        Me.btnGetDevTime.TabIndex = 5
        Me.btnGetDevTime.Text = "Get Device Time"
        Me.btnGetDevTime.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGetDevTime.UseVisualStyleBackColor = True
        '
        'btnGetDevInfo
        '
        Me.btnGetDevInfo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGetDevInfo.Image = My.Resources.Resources.fingerprint_reader
        Me.btnGetDevInfo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGetDevInfo.Location = New System.Drawing.Point(3, 41)
        Me.btnGetDevInfo.Name = "btnGetDevInfo"
        Me.btnGetDevInfo.Size = New System.Drawing.Size(188, 85)
        Me.btnGetDevInfo.TabIndex = 3
        Me.btnGetDevInfo.Text = "Get Device Info"
        Me.btnGetDevInfo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGetDevInfo.UseVisualStyleBackColor = True
        '
        'btnEmptyUser
        '
        Me.btnEmptyUser.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmptyUser.Image = My.Resources.Resources.network_close
        Me.btnEmptyUser.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEmptyUser.Location = New System.Drawing.Point(740, 406)
        Me.btnEmptyUser.Name = "btnEmptyUser"
        Me.btnEmptyUser.Size = New System.Drawing.Size(188, 74)
        Me.btnEmptyUser.TabIndex = 14
        Me.btnEmptyUser.Text = "Empty Finger Template"
        Me.btnEmptyUser.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEmptyUser.UseVisualStyleBackColor = True
        '
        'btnUploadName
        '
        Me.btnUploadName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUploadName.Image = My.Resources.Resources.network_reload__3_
        Me.btnUploadName.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUploadName.Location = New System.Drawing.Point(740, 110)
        Me.btnUploadName.Name = "btnUploadName"
        Me.btnUploadName.Size = New System.Drawing.Size(188, 74)
        Me.btnUploadName.TabIndex = 10
        Me.btnUploadName.Text = "Upload Name"
        Me.btnUploadName.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnUploadName.UseVisualStyleBackColor = True
        '
        'btnPermission
        '
        Me.btnPermission.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPermission.Image = My.Resources.Resources.user_expert__3_
        Me.btnPermission.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPermission.Location = New System.Drawing.Point(3, 126)
        Me.btnPermission.Name = "btnPermission"
        Me.btnPermission.Size = New System.Drawing.Size(188, 85)
        Me.btnPermission.TabIndex = 4
        Me.btnPermission.Text = "User Permission"
        Me.btnPermission.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPermission.UseVisualStyleBackColor = True
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.lblMessage)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(929, 33)
        Me.pnl_Header.TabIndex = 239
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(5, 8)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(111, 14)
        Me.lbl_Header.TabIndex = 8
        Me.lbl_Header.Text = "Device Controller"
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
        Me.btn_Exit.Location = New System.Drawing.Point(847, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(1009, 120)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(117, 126)
        Me.PictureBox1.TabIndex = 240
        Me.PictureBox1.TabStop = False
        '
        'Timer_VidoHelp
        '
        Me.Timer_VidoHelp.Enabled = True
        Me.Timer_VidoHelp.Interval = 700
        '
        'ddl_Branch
        '
        Me.ddl_Branch.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Branch.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Branch.BindedControl = Nothing
        Me.ddl_Branch.BorderStyle = CustomComboBox.TipiBordi.Fisso
        Me.ddl_Branch.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Branch.ColumnNum = 2
        Me.ddl_Branch.ColumnWidth = "300;0"
        Me.ddl_Branch.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Branch.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Branch.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_Branch.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_Branch.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_Branch.DisplayMember = "Text"
        Me.ddl_Branch.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Branch.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Branch.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Branch.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_Branch.DropDownWidth = 334
        Me.ddl_Branch.GridLineColor = System.Drawing.Color.Black
        Me.ddl_Branch.GridLineHorizontal = True
        Me.ddl_Branch.GridLineVertical = True
        Me.ddl_Branch.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Branch.HighlightBorderOnMouseEvents = True
        Me.ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.Default
        Me.ddl_Branch.Location = New System.Drawing.Point(293, 39)
        Me.ddl_Branch.ManagingFastMouseMoving = True
        Me.ddl_Branch.ManagingFastMouseMovingInterval = 30
        Me.ddl_Branch.Name = "ddl_Branch"
        Me.ddl_Branch.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Branch.SelectedItem = Nothing
        Me.ddl_Branch.SelectedValue = Nothing
        Me.ddl_Branch.Size = New System.Drawing.Size(336, 23)
        Me.ddl_Branch.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(197, 42)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(97, 16)
        Me.Label13.TabIndex = 242
        Me.Label13.Text = "Select Branch"
        '
        'btn_ClearLog
        '
        Me.btn_ClearLog.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearLog.Image = CType(resources.GetObject("btn_ClearLog.Image"), System.Drawing.Image)
        Me.btn_ClearLog.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_ClearLog.Location = New System.Drawing.Point(740, 332)
        Me.btn_ClearLog.Name = "btn_ClearLog"
        Me.btn_ClearLog.Size = New System.Drawing.Size(188, 74)
        Me.btn_ClearLog.TabIndex = 13
        Me.btn_ClearLog.Text = "Empty Attendance Log"
        Me.btn_ClearLog.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_ClearLog.UseVisualStyleBackColor = True
        '
        'frmDevAdmin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(929, 555)
        Me.Controls.Add(Me.btn_ClearLog)
        Me.Controls.Add(Me.ddl_Branch)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.btnPermission)
        Me.Controls.Add(Me.btnUploadName)
        Me.Controls.Add(Me.btnEmptyUser)
        Me.Controls.Add(Me.btnSetCompany)
        Me.Controls.Add(Me.btnGetCompany)
        Me.Controls.Add(Me.btnDelEmp)
        Me.Controls.Add(Me.btnConnect)
        Me.Controls.Add(Me.cboDeviceName)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.tcDevice)
        Me.Controls.Add(Me.btnClearPunch)
        Me.Controls.Add(Me.btnDownloadEmp)
        Me.Controls.Add(Me.btnUploadEmp)
        Me.Controls.Add(Me.btnUpdateDevTime)
        Me.Controls.Add(Me.btnGetDevTime)
        Me.Controls.Add(Me.btnGetDevInfo)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frmDevAdmin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Device Controller"
        Me.tcDevice.ResumeLayout(False)
        Me.tpDevInfo.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.tpDevTime.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tpCompNm.ResumeLayout(False)
        Me.grpBxCompNm.ResumeLayout(False)
        Me.grpBxCompNm.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnGetDevInfo As System.Windows.Forms.Button
    Friend WithEvents btnGetDevTime As System.Windows.Forms.Button
    Friend WithEvents btnUpdateDevTime As System.Windows.Forms.Button
    Friend WithEvents btnUploadEmp As System.Windows.Forms.Button
    Friend WithEvents btnDownloadEmp As System.Windows.Forms.Button
    Friend WithEvents btnClearPunch As System.Windows.Forms.Button
    Friend WithEvents tcDevice As System.Windows.Forms.TabControl
    Friend WithEvents tpDevInfo As System.Windows.Forms.TabPage
    Friend WithEvents tpDevTime As System.Windows.Forms.TabPage
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents lblUserCnt As System.Windows.Forms.Label
    Friend WithEvents lblManagerCnt As System.Windows.Forms.Label
    Friend WithEvents lblMaxManager As System.Windows.Forms.Label
    Friend WithEvents lblVerifyMod As System.Windows.Forms.Label
    Friend WithEvents lblDateSaprate As System.Windows.Forms.Label
    Friend WithEvents lblDevId As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblFingerCnt As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblDateSaprator As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblCardCnt As System.Windows.Forms.Label
    Friend WithEvents lblPswCnt As System.Windows.Forms.Label
    Friend WithEvents lblTotRec As System.Windows.Forms.Label
    Friend WithEvents lblSlogCnt As System.Windows.Forms.Label
    Friend WithEvents cboDeviceName As CustomComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCurrentTime As System.Windows.Forms.Label
    Friend WithEvents lblCurDay As System.Windows.Forms.Label
    Friend WithEvents btnDelEmp As System.Windows.Forms.Button
    Friend WithEvents btnGetCompany As System.Windows.Forms.Button
    Friend WithEvents btnSetCompany As System.Windows.Forms.Button
    Friend WithEvents tpCompNm As System.Windows.Forms.TabPage
    Friend WithEvents grpBxCompNm As System.Windows.Forms.GroupBox
    Friend WithEvents txtComp As CustomTextBox.CustomTextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCompDisp As CustomTextBox.CustomTextBox
    Friend WithEvents btnEmptyUser As System.Windows.Forms.Button
    Friend WithEvents btnUploadName As System.Windows.Forms.Button
    Friend WithEvents btnPermission As System.Windows.Forms.Button
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents lblSerial As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer_VidoHelp As System.Windows.Forms.Timer
    Friend WithEvents ddl_Branch As CustomComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txt_DevSno As CustomTextBox.CustomTextBox
    Friend WithEvents btn_ClearLog As System.Windows.Forms.Button
    Friend WithEvents lblfaceCount As System.Windows.Forms.Label
    Friend WithEvents lblFaceCnt As System.Windows.Forms.Label
End Class
