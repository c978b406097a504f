<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_MasterReportCaller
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
        Me.TC_Filteration = New System.Windows.Forms.TabControl
        Me.tp_Main = New System.Windows.Forms.TabPage
        Me.Label4 = New System.Windows.Forms.Label
        Me.rdBonusReport = New System.Windows.Forms.RadioButton
        Me.rdPayGroupmaster = New System.Windows.Forms.RadioButton
        Me.rdPfReport = New System.Windows.Forms.RadioButton
        Me.rdBankmaster = New System.Windows.Forms.RadioButton
        Me.rdNomination = New System.Windows.Forms.RadioButton
        Me.rdSlabMaster = New System.Windows.Forms.RadioButton
        Me.rbtnEsicReport = New System.Windows.Forms.RadioButton
        Me.rdOtConfiguration = New System.Windows.Forms.RadioButton
        Me.rdRules = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.rdQualification = New System.Windows.Forms.RadioButton
        Me.rdLeave = New System.Windows.Forms.RadioButton
        Me.rdCity = New System.Windows.Forms.RadioButton
        Me.rdState = New System.Windows.Forms.RadioButton
        Me.rdCountry = New System.Windows.Forms.RadioButton
        Me.rdNationality = New System.Windows.Forms.RadioButton
        Me.rdSocialStatus = New System.Windows.Forms.RadioButton
        Me.rdReligion = New System.Windows.Forms.RadioButton
        Me.rdBloodGroup = New System.Windows.Forms.RadioButton
        Me.rdShift = New System.Windows.Forms.RadioButton
        Me.rdShiftRoster = New System.Windows.Forms.RadioButton
        Me.rdShiftGroup = New System.Windows.Forms.RadioButton
        Me.rdEmployeeGroup = New System.Windows.Forms.RadioButton
        Me.rdGrade = New System.Windows.Forms.RadioButton
        Me.rdDesignation = New System.Windows.Forms.RadioButton
        Me.rdDepartment = New System.Windows.Forms.RadioButton
        Me.rdBranch = New System.Windows.Forms.RadioButton
        Me.rdCompany = New System.Windows.Forms.RadioButton
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.RectangleShape5 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.RectangleShape4 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.RectangleShape3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.pnl_Header = New System.Windows.Forms.Panel
        Me.Lbl_Header = New System.Windows.Forms.Label
        Me.btn_Exit = New System.Windows.Forms.Button
        Me.btn_Generate = New System.Windows.Forms.Button
        Me.rdGender = New System.Windows.Forms.RadioButton
        Me.TC_Filteration.SuspendLayout()
        Me.tp_Main.SuspendLayout()
        Me.pnl_Header.SuspendLayout()
        Me.SuspendLayout()
        '
        'TC_Filteration
        '
        Me.TC_Filteration.Controls.Add(Me.tp_Main)
        Me.TC_Filteration.ItemSize = New System.Drawing.Size(107, 25)
        Me.TC_Filteration.Location = New System.Drawing.Point(1, 38)
        Me.TC_Filteration.Name = "TC_Filteration"
        Me.TC_Filteration.SelectedIndex = 0
        Me.TC_Filteration.Size = New System.Drawing.Size(687, 406)
        Me.TC_Filteration.TabIndex = 0
        '
        'tp_Main
        '
        Me.tp_Main.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Main.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Main.Controls.Add(Me.Label4)
        Me.tp_Main.Controls.Add(Me.rdBonusReport)
        Me.tp_Main.Controls.Add(Me.rdPayGroupmaster)
        Me.tp_Main.Controls.Add(Me.rdPfReport)
        Me.tp_Main.Controls.Add(Me.rdBankmaster)
        Me.tp_Main.Controls.Add(Me.rdNomination)
        Me.tp_Main.Controls.Add(Me.rdSlabMaster)
        Me.tp_Main.Controls.Add(Me.rbtnEsicReport)
        Me.tp_Main.Controls.Add(Me.rdOtConfiguration)
        Me.tp_Main.Controls.Add(Me.rdRules)
        Me.tp_Main.Controls.Add(Me.Label2)
        Me.tp_Main.Controls.Add(Me.Label5)
        Me.tp_Main.Controls.Add(Me.Label1)
        Me.tp_Main.Controls.Add(Me.Label3)
        Me.tp_Main.Controls.Add(Me.rdQualification)
        Me.tp_Main.Controls.Add(Me.rdLeave)
        Me.tp_Main.Controls.Add(Me.rdCity)
        Me.tp_Main.Controls.Add(Me.rdState)
        Me.tp_Main.Controls.Add(Me.rdCountry)
        Me.tp_Main.Controls.Add(Me.rdNationality)
        Me.tp_Main.Controls.Add(Me.rdSocialStatus)
        Me.tp_Main.Controls.Add(Me.rdReligion)
        Me.tp_Main.Controls.Add(Me.rdBloodGroup)
        Me.tp_Main.Controls.Add(Me.rdShift)
        Me.tp_Main.Controls.Add(Me.rdShiftRoster)
        Me.tp_Main.Controls.Add(Me.rdShiftGroup)
        Me.tp_Main.Controls.Add(Me.rdEmployeeGroup)
        Me.tp_Main.Controls.Add(Me.rdGrade)
        Me.tp_Main.Controls.Add(Me.rdDesignation)
        Me.tp_Main.Controls.Add(Me.rdDepartment)
        Me.tp_Main.Controls.Add(Me.rdBranch)
        Me.tp_Main.Controls.Add(Me.rdCompany)
        Me.tp_Main.Controls.Add(Me.ShapeContainer1)
        Me.tp_Main.Location = New System.Drawing.Point(4, 29)
        Me.tp_Main.Name = "tp_Main"
        Me.tp_Main.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_Main.Size = New System.Drawing.Size(679, 373)
        Me.tp_Main.TabIndex = 0
        Me.tp_Main.Text = " Report Selection"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Black
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label4.Location = New System.Drawing.Point(490, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 16)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "Payroll Master"
        '
        'rdBonusReport
        '
        Me.rdBonusReport.AutoSize = True
        Me.rdBonusReport.BackColor = System.Drawing.Color.Black
        Me.rdBonusReport.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdBonusReport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdBonusReport.ForeColor = System.Drawing.Color.White
        Me.rdBonusReport.Location = New System.Drawing.Point(493, 164)
        Me.rdBonusReport.Name = "rdBonusReport"
        Me.rdBonusReport.Size = New System.Drawing.Size(99, 18)
        Me.rdBonusReport.TabIndex = 71
        Me.rdBonusReport.TabStop = True
        Me.rdBonusReport.Text = "Bonus Report"
        Me.rdBonusReport.UseVisualStyleBackColor = False
        '
        'rdPayGroupmaster
        '
        Me.rdPayGroupmaster.AutoSize = True
        Me.rdPayGroupmaster.BackColor = System.Drawing.Color.Black
        Me.rdPayGroupmaster.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdPayGroupmaster.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdPayGroupmaster.ForeColor = System.Drawing.Color.White
        Me.rdPayGroupmaster.Location = New System.Drawing.Point(493, 86)
        Me.rdPayGroupmaster.Name = "rdPayGroupmaster"
        Me.rdPayGroupmaster.Size = New System.Drawing.Size(117, 18)
        Me.rdPayGroupmaster.TabIndex = 67
        Me.rdPayGroupmaster.TabStop = True
        Me.rdPayGroupmaster.Text = "PayGroup Master"
        Me.rdPayGroupmaster.UseVisualStyleBackColor = False
        '
        'rdPfReport
        '
        Me.rdPfReport.AutoSize = True
        Me.rdPfReport.BackColor = System.Drawing.Color.Black
        Me.rdPfReport.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdPfReport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdPfReport.ForeColor = System.Drawing.Color.White
        Me.rdPfReport.Location = New System.Drawing.Point(493, 190)
        Me.rdPfReport.Name = "rdPfReport"
        Me.rdPfReport.Size = New System.Drawing.Size(79, 18)
        Me.rdPfReport.TabIndex = 70
        Me.rdPfReport.TabStop = True
        Me.rdPfReport.Text = "PF Report"
        Me.rdPfReport.UseVisualStyleBackColor = False
        '
        'rdBankmaster
        '
        Me.rdBankmaster.AutoSize = True
        Me.rdBankmaster.BackColor = System.Drawing.Color.Black
        Me.rdBankmaster.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdBankmaster.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdBankmaster.ForeColor = System.Drawing.Color.White
        Me.rdBankmaster.Location = New System.Drawing.Point(493, 60)
        Me.rdBankmaster.Name = "rdBankmaster"
        Me.rdBankmaster.Size = New System.Drawing.Size(91, 18)
        Me.rdBankmaster.TabIndex = 66
        Me.rdBankmaster.TabStop = True
        Me.rdBankmaster.Text = "Bank Master"
        Me.rdBankmaster.UseVisualStyleBackColor = False
        '
        'rdNomination
        '
        Me.rdNomination.AutoSize = True
        Me.rdNomination.BackColor = System.Drawing.Color.Black
        Me.rdNomination.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdNomination.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdNomination.ForeColor = System.Drawing.Color.White
        Me.rdNomination.Location = New System.Drawing.Point(493, 138)
        Me.rdNomination.Name = "rdNomination"
        Me.rdNomination.Size = New System.Drawing.Size(127, 18)
        Me.rdNomination.TabIndex = 69
        Me.rdNomination.TabStop = True
        Me.rdNomination.Text = "Nomination Report"
        Me.rdNomination.UseVisualStyleBackColor = False
        '
        'rdSlabMaster
        '
        Me.rdSlabMaster.AutoSize = True
        Me.rdSlabMaster.BackColor = System.Drawing.Color.Black
        Me.rdSlabMaster.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdSlabMaster.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdSlabMaster.ForeColor = System.Drawing.Color.White
        Me.rdSlabMaster.Location = New System.Drawing.Point(493, 112)
        Me.rdSlabMaster.Name = "rdSlabMaster"
        Me.rdSlabMaster.Size = New System.Drawing.Size(87, 18)
        Me.rdSlabMaster.TabIndex = 68
        Me.rdSlabMaster.TabStop = True
        Me.rdSlabMaster.Text = "Slab Master"
        Me.rdSlabMaster.UseVisualStyleBackColor = False
        '
        'rbtnEsicReport
        '
        Me.rbtnEsicReport.AutoSize = True
        Me.rbtnEsicReport.BackColor = System.Drawing.Color.Black
        Me.rbtnEsicReport.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnEsicReport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnEsicReport.ForeColor = System.Drawing.Color.White
        Me.rbtnEsicReport.Location = New System.Drawing.Point(493, 216)
        Me.rbtnEsicReport.Name = "rbtnEsicReport"
        Me.rbtnEsicReport.Size = New System.Drawing.Size(86, 18)
        Me.rbtnEsicReport.TabIndex = 72
        Me.rbtnEsicReport.TabStop = True
        Me.rbtnEsicReport.Text = "Esic Report"
        Me.rbtnEsicReport.UseVisualStyleBackColor = False
        '
        'rdOtConfiguration
        '
        Me.rdOtConfiguration.AutoSize = True
        Me.rdOtConfiguration.BackColor = System.Drawing.Color.Black
        Me.rdOtConfiguration.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdOtConfiguration.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdOtConfiguration.ForeColor = System.Drawing.Color.White
        Me.rdOtConfiguration.Location = New System.Drawing.Point(493, 242)
        Me.rdOtConfiguration.Name = "rdOtConfiguration"
        Me.rdOtConfiguration.Size = New System.Drawing.Size(80, 18)
        Me.rdOtConfiguration.TabIndex = 73
        Me.rdOtConfiguration.TabStop = True
        Me.rdOtConfiguration.Text = "OT Config"
        Me.rdOtConfiguration.UseVisualStyleBackColor = False
        '
        'rdRules
        '
        Me.rdRules.AutoSize = True
        Me.rdRules.BackColor = System.Drawing.Color.Black
        Me.rdRules.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdRules.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdRules.ForeColor = System.Drawing.Color.White
        Me.rdRules.Location = New System.Drawing.Point(31, 272)
        Me.rdRules.Name = "rdRules"
        Me.rdRules.Size = New System.Drawing.Size(53, 18)
        Me.rdRules.TabIndex = 60
        Me.rdRules.TabStop = True
        Me.rdRules.Text = "Rules"
        Me.rdRules.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(30, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 16)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "Company"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Black
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label5.Location = New System.Drawing.Point(181, 199)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 16)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "Country"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(181, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 16)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "Shift"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Black
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(335, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 16)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "Utility"
        '
        'rdQualification
        '
        Me.rdQualification.AutoSize = True
        Me.rdQualification.BackColor = System.Drawing.Color.Black
        Me.rdQualification.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdQualification.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdQualification.ForeColor = System.Drawing.Color.White
        Me.rdQualification.Location = New System.Drawing.Point(338, 118)
        Me.rdQualification.Name = "rdQualification"
        Me.rdQualification.Size = New System.Drawing.Size(90, 18)
        Me.rdQualification.TabIndex = 51
        Me.rdQualification.TabStop = True
        Me.rdQualification.Text = "Qualification"
        Me.rdQualification.UseVisualStyleBackColor = False
        '
        'rdLeave
        '
        Me.rdLeave.AutoSize = True
        Me.rdLeave.BackColor = System.Drawing.Color.Black
        Me.rdLeave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdLeave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdLeave.ForeColor = System.Drawing.Color.White
        Me.rdLeave.Location = New System.Drawing.Point(31, 247)
        Me.rdLeave.Name = "rdLeave"
        Me.rdLeave.Size = New System.Drawing.Size(57, 18)
        Me.rdLeave.TabIndex = 50
        Me.rdLeave.TabStop = True
        Me.rdLeave.Text = "Leave"
        Me.rdLeave.UseVisualStyleBackColor = False
        '
        'rdCity
        '
        Me.rdCity.AutoSize = True
        Me.rdCity.BackColor = System.Drawing.Color.Black
        Me.rdCity.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdCity.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdCity.ForeColor = System.Drawing.Color.White
        Me.rdCity.Location = New System.Drawing.Point(184, 296)
        Me.rdCity.Name = "rdCity"
        Me.rdCity.Size = New System.Drawing.Size(45, 18)
        Me.rdCity.TabIndex = 47
        Me.rdCity.TabStop = True
        Me.rdCity.Text = "City"
        Me.rdCity.UseVisualStyleBackColor = False
        '
        'rdState
        '
        Me.rdState.AutoSize = True
        Me.rdState.BackColor = System.Drawing.Color.Black
        Me.rdState.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdState.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdState.ForeColor = System.Drawing.Color.White
        Me.rdState.Location = New System.Drawing.Point(184, 265)
        Me.rdState.Name = "rdState"
        Me.rdState.Size = New System.Drawing.Size(55, 18)
        Me.rdState.TabIndex = 46
        Me.rdState.TabStop = True
        Me.rdState.Text = "State"
        Me.rdState.UseVisualStyleBackColor = False
        '
        'rdCountry
        '
        Me.rdCountry.AutoSize = True
        Me.rdCountry.BackColor = System.Drawing.Color.Black
        Me.rdCountry.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdCountry.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdCountry.ForeColor = System.Drawing.Color.White
        Me.rdCountry.Location = New System.Drawing.Point(184, 233)
        Me.rdCountry.Name = "rdCountry"
        Me.rdCountry.Size = New System.Drawing.Size(68, 18)
        Me.rdCountry.TabIndex = 45
        Me.rdCountry.TabStop = True
        Me.rdCountry.Text = "Country"
        Me.rdCountry.UseVisualStyleBackColor = False
        '
        'rdNationality
        '
        Me.rdNationality.AutoSize = True
        Me.rdNationality.BackColor = System.Drawing.Color.Black
        Me.rdNationality.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdNationality.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdNationality.ForeColor = System.Drawing.Color.White
        Me.rdNationality.Location = New System.Drawing.Point(338, 181)
        Me.rdNationality.Name = "rdNationality"
        Me.rdNationality.Size = New System.Drawing.Size(81, 18)
        Me.rdNationality.TabIndex = 25
        Me.rdNationality.TabStop = True
        Me.rdNationality.Text = "Nationality"
        Me.rdNationality.UseVisualStyleBackColor = False
        '
        'rdSocialStatus
        '
        Me.rdSocialStatus.AutoSize = True
        Me.rdSocialStatus.BackColor = System.Drawing.Color.Black
        Me.rdSocialStatus.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdSocialStatus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdSocialStatus.ForeColor = System.Drawing.Color.White
        Me.rdSocialStatus.Location = New System.Drawing.Point(338, 151)
        Me.rdSocialStatus.Name = "rdSocialStatus"
        Me.rdSocialStatus.Size = New System.Drawing.Size(94, 18)
        Me.rdSocialStatus.TabIndex = 24
        Me.rdSocialStatus.TabStop = True
        Me.rdSocialStatus.Text = "Social Status"
        Me.rdSocialStatus.UseVisualStyleBackColor = False
        '
        'rdReligion
        '
        Me.rdReligion.AutoSize = True
        Me.rdReligion.BackColor = System.Drawing.Color.Black
        Me.rdReligion.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdReligion.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdReligion.ForeColor = System.Drawing.Color.White
        Me.rdReligion.Location = New System.Drawing.Point(338, 85)
        Me.rdReligion.Name = "rdReligion"
        Me.rdReligion.Size = New System.Drawing.Size(66, 18)
        Me.rdReligion.TabIndex = 23
        Me.rdReligion.TabStop = True
        Me.rdReligion.Text = "Religion"
        Me.rdReligion.UseVisualStyleBackColor = False
        '
        'rdBloodGroup
        '
        Me.rdBloodGroup.AutoSize = True
        Me.rdBloodGroup.BackColor = System.Drawing.Color.Black
        Me.rdBloodGroup.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdBloodGroup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdBloodGroup.ForeColor = System.Drawing.Color.White
        Me.rdBloodGroup.Location = New System.Drawing.Point(338, 54)
        Me.rdBloodGroup.Name = "rdBloodGroup"
        Me.rdBloodGroup.Size = New System.Drawing.Size(92, 18)
        Me.rdBloodGroup.TabIndex = 22
        Me.rdBloodGroup.TabStop = True
        Me.rdBloodGroup.Text = "Blood Group"
        Me.rdBloodGroup.UseVisualStyleBackColor = False
        '
        'rdShift
        '
        Me.rdShift.AutoSize = True
        Me.rdShift.BackColor = System.Drawing.Color.Black
        Me.rdShift.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdShift.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdShift.ForeColor = System.Drawing.Color.White
        Me.rdShift.Location = New System.Drawing.Point(184, 54)
        Me.rdShift.Name = "rdShift"
        Me.rdShift.Size = New System.Drawing.Size(50, 18)
        Me.rdShift.TabIndex = 21
        Me.rdShift.TabStop = True
        Me.rdShift.Text = "Shift"
        Me.rdShift.UseVisualStyleBackColor = False
        '
        'rdShiftRoster
        '
        Me.rdShiftRoster.AutoSize = True
        Me.rdShiftRoster.BackColor = System.Drawing.Color.Black
        Me.rdShiftRoster.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdShiftRoster.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdShiftRoster.ForeColor = System.Drawing.Color.White
        Me.rdShiftRoster.Location = New System.Drawing.Point(184, 118)
        Me.rdShiftRoster.Name = "rdShiftRoster"
        Me.rdShiftRoster.Size = New System.Drawing.Size(89, 18)
        Me.rdShiftRoster.TabIndex = 20
        Me.rdShiftRoster.TabStop = True
        Me.rdShiftRoster.Text = "Shift Roster"
        Me.rdShiftRoster.UseVisualStyleBackColor = False
        '
        'rdShiftGroup
        '
        Me.rdShiftGroup.AutoSize = True
        Me.rdShiftGroup.BackColor = System.Drawing.Color.Black
        Me.rdShiftGroup.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdShiftGroup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdShiftGroup.ForeColor = System.Drawing.Color.White
        Me.rdShiftGroup.Location = New System.Drawing.Point(184, 85)
        Me.rdShiftGroup.Name = "rdShiftGroup"
        Me.rdShiftGroup.Size = New System.Drawing.Size(87, 18)
        Me.rdShiftGroup.TabIndex = 19
        Me.rdShiftGroup.TabStop = True
        Me.rdShiftGroup.Text = "Shift Group"
        Me.rdShiftGroup.UseVisualStyleBackColor = False
        '
        'rdEmployeeGroup
        '
        Me.rdEmployeeGroup.AutoSize = True
        Me.rdEmployeeGroup.BackColor = System.Drawing.Color.Black
        Me.rdEmployeeGroup.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdEmployeeGroup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdEmployeeGroup.ForeColor = System.Drawing.Color.White
        Me.rdEmployeeGroup.Location = New System.Drawing.Point(31, 185)
        Me.rdEmployeeGroup.Name = "rdEmployeeGroup"
        Me.rdEmployeeGroup.Size = New System.Drawing.Size(115, 18)
        Me.rdEmployeeGroup.TabIndex = 18
        Me.rdEmployeeGroup.TabStop = True
        Me.rdEmployeeGroup.Text = "Employee Group"
        Me.rdEmployeeGroup.UseVisualStyleBackColor = False
        '
        'rdGrade
        '
        Me.rdGrade.AutoSize = True
        Me.rdGrade.BackColor = System.Drawing.Color.Black
        Me.rdGrade.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdGrade.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdGrade.ForeColor = System.Drawing.Color.White
        Me.rdGrade.Location = New System.Drawing.Point(31, 218)
        Me.rdGrade.Name = "rdGrade"
        Me.rdGrade.Size = New System.Drawing.Size(57, 18)
        Me.rdGrade.TabIndex = 17
        Me.rdGrade.TabStop = True
        Me.rdGrade.Text = "Grade"
        Me.rdGrade.UseVisualStyleBackColor = False
        '
        'rdDesignation
        '
        Me.rdDesignation.AutoSize = True
        Me.rdDesignation.BackColor = System.Drawing.Color.Black
        Me.rdDesignation.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdDesignation.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdDesignation.ForeColor = System.Drawing.Color.White
        Me.rdDesignation.Location = New System.Drawing.Point(31, 151)
        Me.rdDesignation.Name = "rdDesignation"
        Me.rdDesignation.Size = New System.Drawing.Size(88, 18)
        Me.rdDesignation.TabIndex = 15
        Me.rdDesignation.TabStop = True
        Me.rdDesignation.Text = "Designation"
        Me.rdDesignation.UseVisualStyleBackColor = False
        '
        'rdDepartment
        '
        Me.rdDepartment.AutoSize = True
        Me.rdDepartment.BackColor = System.Drawing.Color.Black
        Me.rdDepartment.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdDepartment.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdDepartment.ForeColor = System.Drawing.Color.White
        Me.rdDepartment.Location = New System.Drawing.Point(31, 118)
        Me.rdDepartment.Name = "rdDepartment"
        Me.rdDepartment.Size = New System.Drawing.Size(91, 18)
        Me.rdDepartment.TabIndex = 14
        Me.rdDepartment.TabStop = True
        Me.rdDepartment.Text = "Department"
        Me.rdDepartment.UseVisualStyleBackColor = False
        '
        'rdBranch
        '
        Me.rdBranch.AutoSize = True
        Me.rdBranch.BackColor = System.Drawing.Color.Black
        Me.rdBranch.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdBranch.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdBranch.ForeColor = System.Drawing.Color.White
        Me.rdBranch.Location = New System.Drawing.Point(31, 85)
        Me.rdBranch.Name = "rdBranch"
        Me.rdBranch.Size = New System.Drawing.Size(62, 18)
        Me.rdBranch.TabIndex = 13
        Me.rdBranch.TabStop = True
        Me.rdBranch.Text = "Branch"
        Me.rdBranch.UseVisualStyleBackColor = False
        '
        'rdCompany
        '
        Me.rdCompany.AutoSize = True
        Me.rdCompany.BackColor = System.Drawing.Color.Black
        Me.rdCompany.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdCompany.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdCompany.ForeColor = System.Drawing.Color.White
        Me.rdCompany.Location = New System.Drawing.Point(31, 54)
        Me.rdCompany.Name = "rdCompany"
        Me.rdCompany.Size = New System.Drawing.Size(75, 18)
        Me.rdCompany.TabIndex = 12
        Me.rdCompany.TabStop = True
        Me.rdCompany.Text = "Company"
        Me.rdCompany.UseVisualStyleBackColor = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape5, Me.RectangleShape5, Me.LineShape4, Me.RectangleShape4, Me.LineShape3, Me.RectangleShape3, Me.LineShape2, Me.RectangleShape2, Me.LineShape1, Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(671, 365)
        Me.ShapeContainer1.TabIndex = 52
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape5
        '
        Me.LineShape5.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 479
        Me.LineShape5.X2 = 628
        Me.LineShape5.Y1 = 45
        Me.LineShape5.Y2 = 45
        '
        'RectangleShape5
        '
        Me.RectangleShape5.BackColor = System.Drawing.Color.Black
        Me.RectangleShape5.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape5.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RectangleShape5.CornerRadius = 10
        Me.RectangleShape5.Location = New System.Drawing.Point(478, 17)
        Me.RectangleShape5.Name = "RectangleShape5"
        Me.RectangleShape5.Size = New System.Drawing.Size(152, 265)
        '
        'LineShape4
        '
        Me.LineShape4.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 171
        Me.LineShape4.X2 = 305
        Me.LineShape4.Y1 = 221
        Me.LineShape4.Y2 = 221
        '
        'RectangleShape4
        '
        Me.RectangleShape4.BackColor = System.Drawing.Color.Black
        Me.RectangleShape4.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape4.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RectangleShape4.CornerRadius = 10
        Me.RectangleShape4.Location = New System.Drawing.Point(171, 191)
        Me.RectangleShape4.Name = "RectangleShape4"
        Me.RectangleShape4.Size = New System.Drawing.Size(136, 133)
        '
        'LineShape3
        '
        Me.LineShape3.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 325
        Me.LineShape3.X2 = 459
        Me.LineShape3.Y1 = 45
        Me.LineShape3.Y2 = 45
        '
        'RectangleShape3
        '
        Me.RectangleShape3.BackColor = System.Drawing.Color.Black
        Me.RectangleShape3.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape3.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RectangleShape3.CornerRadius = 10
        Me.RectangleShape3.Location = New System.Drawing.Point(324, 15)
        Me.RectangleShape3.Name = "RectangleShape3"
        Me.RectangleShape3.Size = New System.Drawing.Size(136, 191)
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 19
        Me.LineShape2.X2 = 153
        Me.LineShape2.Y1 = 45
        Me.LineShape2.Y2 = 45
        '
        'RectangleShape2
        '
        Me.RectangleShape2.BackColor = System.Drawing.Color.Black
        Me.RectangleShape2.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape2.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RectangleShape2.CornerRadius = 10
        Me.RectangleShape2.Location = New System.Drawing.Point(18, 15)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.Size = New System.Drawing.Size(136, 312)
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 171
        Me.LineShape1.X2 = 305
        Me.LineShape1.Y1 = 45
        Me.LineShape1.Y2 = 45
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BackColor = System.Drawing.Color.Black
        Me.RectangleShape1.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape1.BorderColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RectangleShape1.CornerRadius = 10
        Me.RectangleShape1.Location = New System.Drawing.Point(171, 15)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(136, 133)
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.pnl_Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.Lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Generate)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(689, 36)
        Me.pnl_Header.TabIndex = 2
        '
        'Lbl_Header
        '
        Me.Lbl_Header.AutoSize = True
        Me.Lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Header.ForeColor = System.Drawing.Color.White
        Me.Lbl_Header.Location = New System.Drawing.Point(5, 7)
        Me.Lbl_Header.Name = "Lbl_Header"
        Me.Lbl_Header.Size = New System.Drawing.Size(56, 19)
        Me.Lbl_Header.TabIndex = 12
        Me.Lbl_Header.Text = "Report"
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(595, 2)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(90, 30)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'btn_Generate
        '
        Me.btn_Generate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Generate.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.btn_Generate.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Generate.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Generate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Generate.ForeColor = System.Drawing.Color.White
        Me.btn_Generate.Image = My.Resources.Resources.Save_icon
        Me.btn_Generate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Generate.Location = New System.Drawing.Point(503, 2)
        Me.btn_Generate.Name = "btn_Generate"
        Me.btn_Generate.Size = New System.Drawing.Size(90, 30)
        Me.btn_Generate.TabIndex = 0
        Me.btn_Generate.Text = "&Generate"
        Me.btn_Generate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Generate.UseVisualStyleBackColor = False
        '
        'rdGender
        '
        Me.rdGender.AutoSize = True
        Me.rdGender.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdGender.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdGender.ForeColor = System.Drawing.Color.White
        Me.rdGender.Location = New System.Drawing.Point(228, 279)
        Me.rdGender.Name = "rdGender"
        Me.rdGender.Size = New System.Drawing.Size(65, 18)
        Me.rdGender.TabIndex = 17
        Me.rdGender.TabStop = True
        Me.rdGender.Text = "Gender"
        Me.rdGender.UseVisualStyleBackColor = True
        '
        'frm_MasterReportCaller
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(689, 445)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.TC_Filteration)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_MasterReportCaller"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TC_Filteration.ResumeLayout(False)
        Me.tp_Main.ResumeLayout(False)
        Me.tp_Main.PerformLayout()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TC_Filteration As System.Windows.Forms.TabControl
    Friend WithEvents tp_Main As System.Windows.Forms.TabPage
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Generate As System.Windows.Forms.Button
    Friend WithEvents Lbl_Header As System.Windows.Forms.Label
    Friend WithEvents rdNationality As System.Windows.Forms.RadioButton
    Friend WithEvents rdSocialStatus As System.Windows.Forms.RadioButton
    Friend WithEvents rdReligion As System.Windows.Forms.RadioButton
    Friend WithEvents rdBloodGroup As System.Windows.Forms.RadioButton
    Friend WithEvents rdShift As System.Windows.Forms.RadioButton
    Friend WithEvents rdShiftRoster As System.Windows.Forms.RadioButton
    Friend WithEvents rdShiftGroup As System.Windows.Forms.RadioButton
    Friend WithEvents rdEmployeeGroup As System.Windows.Forms.RadioButton
    Friend WithEvents rdGrade As System.Windows.Forms.RadioButton
    Friend WithEvents rdDesignation As System.Windows.Forms.RadioButton
    Friend WithEvents rdDepartment As System.Windows.Forms.RadioButton
    Friend WithEvents rdBranch As System.Windows.Forms.RadioButton
    Friend WithEvents rdCompany As System.Windows.Forms.RadioButton
    Friend WithEvents rdQualification As System.Windows.Forms.RadioButton
    Friend WithEvents rdLeave As System.Windows.Forms.RadioButton
    Friend WithEvents rdCity As System.Windows.Forms.RadioButton
    Friend WithEvents rdState As System.Windows.Forms.RadioButton
    Friend WithEvents rdCountry As System.Windows.Forms.RadioButton
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents RectangleShape4 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents RectangleShape3 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents RectangleShape2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents rdGender As System.Windows.Forms.RadioButton
    Friend WithEvents rdRules As System.Windows.Forms.RadioButton
    Friend WithEvents rdBonusReport As System.Windows.Forms.RadioButton
    Friend WithEvents rdPfReport As System.Windows.Forms.RadioButton
    Friend WithEvents rdNomination As System.Windows.Forms.RadioButton
    Friend WithEvents rdSlabMaster As System.Windows.Forms.RadioButton
    Friend WithEvents rdPayGroupmaster As System.Windows.Forms.RadioButton
    Friend WithEvents rdBankmaster As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnEsicReport As System.Windows.Forms.RadioButton
    Friend WithEvents rdOtConfiguration As System.Windows.Forms.RadioButton
    Friend WithEvents RectangleShape5 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents LineShape5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
