' Fills every drop-down on the employee master form with its choices, either from lookup tables
' fetched through the BCLWorkforce business classes or from fixed lists built in code. Each
' database-backed list follows the same pattern: fetch a DataTable into a form-level field, clear
' the combo's selection and items, set the loading mode, name the columns to use, then bind the
' table. The form-level flag blnNew decides whether a default item is pre-selected, and
' blnIsPayroll decides whether the payroll-only lists are loaded at all. The country, state and
' city helpers run only after every combo above has loaded without error.
Imports System.Data.OleDb

Imports Microsoft.VisualBasic.PowerPacks
Imports System.Drawing.Printing

Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports BCLWorkforce

Partial Public Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds all combo contents in one pass inside a single Try, so the first exception from any
    ''' fetch or binding stops the rest of the method. Combos after the failing step keep their old
    ''' items, and the country, state and city helpers at the end are skipped. The message is then
    ''' shown to the user and the method returns normally. Combos that get a default selection only
    ''' get it when blnNew is True; otherwise the selection is left for the caller to set from the
    ''' loaded record.
    ''' </summary>
    Private Sub Fill_All_Combo()
        Try

            ' The fresh table is replaced on the next line. It matters only if the fetch throws,
            ' in which case Dt_Company is left as an empty table rather than the previous one.
            Dt_Company = New DataTable
            ' Company rows come from BCLCompany rather than BCLCommonMaster. The Using block
            ' disposes the business object even when GetCompany_Combo throws.
            Using objTransBpo As New BCLCompany(G_ConString, strDatabaseType, intGlobalUserID)
                ' Indexing Tables by name yields Nothing when the returned DataSet has no
                ' "Company" table, and that Nothing is what gets bound below.
                Dt_Company = objTransBpo.GetCompany_Combo(strDatabaseType).Tables("Company")
            End Using

            ' Items are cleared before rebinding, so calling this method again replaces the lists
            ' instead of appending duplicates.
            ddl_Company.Items.Clear()
            ddl_Company.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ' These are column names in Dt_Company that the custom combo reads. Any rename in the
            ' query behind GetCompany_Combo must be matched here.
            ddl_Company.SourceDataString = New String() {"company_nm", "Comp_Add", "id"}
            ddl_Company.SourceDataTable = Dt_Company
            ' The Items.Count guard avoids setting index 0 on an empty list when the table has no
            ' rows.
            If blnNew And ddl_Company.Items.Count > 0 Then
                ddl_Company.SelectedIndex = 0
            End If
            '=================================================================== Load Branch
            Dt_Branch = New DataTable
            ' Every BCLCommonMaster lookup follows the same pattern: the string argument picks the
            ' master, GetMaster(0, ...) is called, and the result is read from the "Master_info"
            ' table of the returned DataSet.
            Using objTrans As New BCLCommonMaster(G_ConString, "BRANCH", strDatabaseType, intGlobalUserID)
                Dt_Branch = objTrans.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ' The selection is reset before the items are cleared, so no selected index is left
            ' pointing at an item about to be removed.
            ddl_Branch.SelectedIndex = -1
            ddl_Branch.Items.Clear()
            ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_Branch.SourceDataString = New String() {"name", "id"}
            ddl_Branch.SourceDataTable = Dt_Branch
            If blnNew And ddl_Branch.Items.Count > 0 Then
                ddl_Branch.SelectedIndex = 0
            End If

            '=================================================================== Load Paygroup
            Dt_PayGroup = New DataTable
            ' Pay group rows are displayed through the grp_name column rather than name, so this
            ' master returns a differently shaped table.
            Using objTrans As New BCLCommonMaster(G_ConString, "PAYGRPMST", strDatabaseType, intGlobalUserID)
                Dt_PayGroup = objTrans.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ddl_paygroup.SelectedIndex = -1
            ddl_paygroup.Items.Clear()
            ddl_paygroup.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_paygroup.SourceDataString = New String() {"grp_name", "id"}
            ddl_paygroup.SourceDataTable = Dt_PayGroup
            If blnNew And ddl_paygroup.Items.Count > 0 Then
                ddl_paygroup.SelectedIndex = 0
            End If
            '=================================================================== Load Department
            Dt_Department = New DataTable
            ' Department, designation, blood group, religion, social status and nationality bind
            ' only a "name" column and get no default selection, even for a new record.
            Using objTrans As New BCLCommonMaster(G_ConString, "DEPARTMENT", strDatabaseType, intGlobalUserID)
                Dt_Department = objTrans.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ddl_Department.SelectedIndex = -1
            ddl_Department.Items.Clear()
            ddl_Department.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_Department.SourceDataString = New String() {"name"}
            ddl_Department.SourceDataTable = Dt_Department

            '=================================================================== Load Designation
            Dt_Desig = New DataTable
            Using objTrans As New BCLCommonMaster(G_ConString, "DESIGNATION", strDatabaseType, intGlobalUserID)
                Dt_Desig = objTrans.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ddl_Designation.SelectedIndex = -1
            ddl_Designation.Items.Clear()
            ddl_Designation.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_Designation.SourceDataString = New String() {"name"}
            ddl_Designation.SourceDataTable = Dt_Desig

            '=================================================================== Load Grade
            Dt_Grade = New DataTable
            ' Grade and the lookups after it, up to leave group, pass the literal 1 as the last
            ' constructor argument instead of intGlobalUserID.
            Using objTrans As New BCLCommonMaster(G_ConString, "GRADE", strDatabaseType, 1)
                Dt_Grade = objTrans.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ddl_Grade.SelectedIndex = -1
            ddl_Grade.Items.Clear()
            ddl_Grade.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_Grade.SourceDataString = New String() {"name"}
            ddl_Grade.SourceDataTable = Dt_Grade


            ' Grade is the one name-only list that does pre-select its first row when blnNew is
            ' True.
            If blnNew And ddl_Grade.Items.Count > 0 Then
                ddl_Grade.SelectedIndex = 0
            End If

            Dt_BloodGrp = New DataTable
            Using objTrans As New BCLCommonMaster(G_ConString, "BLOODGROUP", strDatabaseType, 1)
                Dt_BloodGrp = objTrans.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ddl_Blood_Grp.SelectedIndex = -1
            ddl_Blood_Grp.Items.Clear()
            ddl_Blood_Grp.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_Blood_Grp.SourceDataString = New String() {"name"}
            ddl_Blood_Grp.SourceDataTable = Dt_BloodGrp


            Dt_Religion = New DataTable
            Using objTrans As New BCLCommonMaster(G_ConString, "RELIGION", strDatabaseType, 1)
                Dt_Religion = objTrans.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ddl_Religion.SelectedIndex = -1
            ddl_Religion.Items.Clear()
            ddl_Religion.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_Religion.SourceDataString = New String() {"name"}
            ddl_Religion.SourceDataTable = Dt_Religion

            Dt_Social_Status = New DataTable
            Using objTrans As New BCLCommonMaster(G_ConString, "SOCIALSTATUS", strDatabaseType, 1)
                Dt_Social_Status = objTrans.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ddl_Social_Status.SelectedIndex = -1
            ddl_Social_Status.Items.Clear()
            ddl_Social_Status.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_Social_Status.SourceDataString = New String() {"name"}
            ddl_Social_Status.SourceDataTable = Dt_Social_Status


            Dt_Nationality = New DataTable
            Using objTrans As New BCLCommonMaster(G_ConString, "NATIONALITY", strDatabaseType, 1)
                Dt_Nationality = objTrans.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ddl_Natinality.SelectedIndex = -1
            ddl_Natinality.Items.Clear()
            ddl_Natinality.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_Natinality.SourceDataString = New String() {"name"}
            ddl_Natinality.SourceDataTable = Dt_Nationality

            Dt_ShiftGroup = New DataTable
            Using objTrans As New BCLCommonMaster(G_ConString, "SHIFTGROUP", strDatabaseType, 1)
                Dt_ShiftGroup = objTrans.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ddl_ShiftGroup.SelectedIndex = -1
            ddl_ShiftGroup.Items.Clear()
            ddl_ShiftGroup.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ' Shift group, holiday group and leave group each bind an id column as well as the
            ' display column, and each pre-selects its first row for a new record.
            ddl_ShiftGroup.SourceDataString = New String() {"name", "id"}
            ddl_ShiftGroup.SourceDataTable = Dt_ShiftGroup
            If blnNew And ddl_ShiftGroup.Items.Count > 0 Then
                ddl_ShiftGroup.SelectedIndex = 0
            End If

            Dt_HolidayGroup = New DataTable
            Using objTrans As New BCLCommonMaster(G_ConString, "HOLIDAYGROUP", strDatabaseType, 1)
                Dt_HolidayGroup = objTrans.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ddl_HolidayGroup.SelectedIndex = -1
            ddl_HolidayGroup.Items.Clear()
            ddl_HolidayGroup.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_HolidayGroup.SourceDataString = New String() {"group_name", "id"}
            ddl_HolidayGroup.SourceDataTable = Dt_HolidayGroup
            If blnNew And ddl_HolidayGroup.Items.Count > 0 Then
                ddl_HolidayGroup.SelectedIndex = 0
            End If

            Dt_LeaveGroup = New DataTable
            Using objTrans As New BCLCommonMaster(G_ConString, "LEAVEGROUP", strDatabaseType, 1)
                Dt_LeaveGroup = objTrans.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ddl_LeaveGroup.SelectedIndex = -1
            ddl_LeaveGroup.Items.Clear()
            ddl_LeaveGroup.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_LeaveGroup.SourceDataString = New String() {"group_name", "id"}
            ddl_LeaveGroup.SourceDataTable = Dt_LeaveGroup
            If blnNew And ddl_LeaveGroup.Items.Count > 0 Then
                ddl_LeaveGroup.SelectedIndex = 0
            End If


            '=================================================================== Load Category
            Dt_EmpGroup = New DataTable
            ' The "CATEGORY" master feeds ddl_EmpGroup, and its rows are bound with name and id
            ' columns.
            Using objTrans As New BCLCommonMaster(G_ConString, "CATEGORY", strDatabaseType, intGlobalUserID)
                Dt_EmpGroup = objTrans.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ddl_EmpGroup.SelectedIndex = -1
            ddl_EmpGroup.Items.Clear()
            ddl_EmpGroup.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            ddl_EmpGroup.SourceDataString = New String() {"name", "id"}
            ddl_EmpGroup.SourceDataTable = Dt_EmpGroup
            If blnNew And ddl_EmpGroup.Items.Count > 0 Then
                ddl_EmpGroup.SelectedIndex = 0
            End If

            '=================================================================== Load Employment Type
            Dim strEmpType(8) As MTGCComboBoxItem
            ' VB array bounds are inclusive, so strEmpType(8) holds nine items, indexes 0 through
            ' 8. Each item carries only display text, with the three other fields empty, so stored
            ' values depend on the text or the index.
            strEmpType(0) = New MTGCComboBoxItem("Permanent", "", "", "")
            strEmpType(1) = New MTGCComboBoxItem("Probation", "", "", "")
            strEmpType(2) = New MTGCComboBoxItem("Temporary", "", "", "")
            strEmpType(3) = New MTGCComboBoxItem("Part Time", "", "", "")
            strEmpType(4) = New MTGCComboBoxItem("Full Time", "", "", "")
            strEmpType(5) = New MTGCComboBoxItem("Contract", "", "", "")
            strEmpType(6) = New MTGCComboBoxItem("Trainee", "", "", "")
            strEmpType(7) = New MTGCComboBoxItem("Casual", "", "", "")
            strEmpType(8) = New MTGCComboBoxItem("Exempted", "", "", "")


            ' Fixed lists use NormalCombo and add items directly with AddRange, instead of binding
            ' SourceDataTable.
            ddl_EmploymentType.SelectedIndex = -1
            ddl_EmploymentType.Items.Clear()
            ddl_EmploymentType.LoadingType = CustomComboBox.CaricamentoCombo.NormalCombo
            ddl_EmploymentType.Items.AddRange(strEmpType)
            ' Index 0 is set whatever blnNew is, so both new and existing records start at
            ' "Permanent" here.
            ddl_EmploymentType.SelectedIndex = 0
            If blnNew And ddl_EmploymentType.Items.Count > 0 Then
                ddl_EmploymentType.SelectedIndex = 0
            End If

            ' Each marital status entry starts with a single-letter code before the hyphen, for
            ' example "M-Married". Index 0 is again forced whatever blnNew is.
            Dim stMaritialStatus(5) As MTGCComboBoxItem
            stMaritialStatus(0) = New MTGCComboBoxItem("M-Married", "", "", "")
            stMaritialStatus(1) = New MTGCComboBoxItem("U-Unmarried", "", "", "")
            stMaritialStatus(2) = New MTGCComboBoxItem("W-Widow", "", "", "")
            stMaritialStatus(3) = New MTGCComboBoxItem("D-Divorcee", "", "", "")
            stMaritialStatus(4) = New MTGCComboBoxItem("E-Widower", "", "", "")
            stMaritialStatus(5) = New MTGCComboBoxItem("R-Re Married", "", "", "")


            ddl_MaritalStatus.SelectedIndex = -1
            ddl_MaritalStatus.Items.Clear()
            ddl_MaritalStatus.LoadingType = CustomComboBox.CaricamentoCombo.NormalCombo
            ddl_MaritalStatus.Items.AddRange(stMaritialStatus)
            ddl_MaritalStatus.SelectedIndex = 0
            If blnNew And ddl_MaritalStatus.Items.Count > 0 Then
                ddl_MaritalStatus.SelectedIndex = 0
            End If

            'OT Apply
            Dim stOTApply(1) As MTGCComboBoxItem
            ' This Yes/No array is reused below for the PF, ESIC, bonus and pension combos, so in
            ' all of them index 0 means Yes and index 1 means No.
            stOTApply(0) = New MTGCComboBoxItem("Yes", "", "", "")
            stOTApply(1) = New MTGCComboBoxItem("No", "", "", "")
            ddl_OTApply.SelectedIndex = -1
            ddl_OTApply.Items.Clear()
            ddl_OTApply.LoadingType = CustomComboBox.CaricamentoCombo.NormalCombo
            ddl_OTApply.Items.AddRange(stOTApply)
            If blnNew And ddl_OTApply.Items.Count > 0 Then
                ' For a new record, overtime defaults to index 1, which is "No".
                ddl_OTApply.SelectedIndex = 1
            End If
            '================================================ PT On Off DropDownList
            Dim stPTApplicable(1) As MTGCComboBoxItem
            stPTApplicable(0) = New MTGCComboBoxItem("Yes", "", "", "")
            stPTApplicable(1) = New MTGCComboBoxItem("No", "", "", "")
            ddl_PTApplicable.SelectedIndex = -1
            ddl_PTApplicable.Items.Clear()
            ddl_PTApplicable.LoadingType = CustomComboBox.CaricamentoCombo.NormalCombo
            ddl_PTApplicable.Items.AddRange(stPTApplicable)

            If blnNew And ddl_PTApplicable.Items.Count > 0 Then
                ' Professional tax also defaults to "No" (index 1) for a new record. Existing
                ' records get no selection here.
                ddl_PTApplicable.SelectedIndex = 1
            End If

            ' These four applicability combos reset SelectedValue rather than SelectedIndex, and
            ' they get no default for a new record.
            ddl_pfapplicable.SelectedValue = -1
            ddl_pfapplicable.Items.Clear()
            ddl_pfapplicable.LoadingType = CustomComboBox.CaricamentoCombo.NormalCombo
            ' The same MTGCComboBoxItem instances from stOTApply are added to this combo and to
            ' the three below. They are shared objects, not copies built per combo.
            ddl_pfapplicable.Items.AddRange(stOTApply)

            '-------------------------------------------------- Esic Appllicable
            ddl_esicApplicable.SelectedValue = -1
            ddl_esicApplicable.Items.Clear()
            ddl_esicApplicable.LoadingType = CustomComboBox.CaricamentoCombo.NormalCombo
            ddl_esicApplicable.Items.AddRange(stOTApply)

            ddl_bonusApplicable.SelectedValue = -1
            ddl_bonusApplicable.Items.Clear()
            ddl_bonusApplicable.LoadingType = CustomComboBox.CaricamentoCombo.NormalCombo
            ddl_bonusApplicable.Items.AddRange(stOTApply)

            ddl_pensionApplicable.SelectedValue = -1
            ddl_pensionApplicable.Items.Clear()
            ddl_pensionApplicable.LoadingType = CustomComboBox.CaricamentoCombo.NormalCombo
            ddl_pensionApplicable.Items.AddRange(stOTApply)

            ' Auto shift has its own Yes/No array. A new record defaults to index 1, "No".
            Dim stAutoShift(1) As MTGCComboBoxItem 'For AutoShift 
            stAutoShift(0) = New MTGCComboBoxItem("Yes", "", "", "")
            stAutoShift(1) = New MTGCComboBoxItem("No", "", "", "")
            ddl_AutoShift.SelectedIndex = -1
            ddl_AutoShift.Items.Clear()
            ddl_AutoShift.LoadingType = CustomComboBox.CaricamentoCombo.NormalCombo
            ddl_AutoShift.Items.AddRange(stAutoShift)
            If blnNew And ddl_AutoShift.Items.Count > 0 Then
                ddl_AutoShift.SelectedIndex = 1
            End If

            ' Physical status is forced to index 0, "Good", for every record.
            Dim stPhysicalStat(2) As MTGCComboBoxItem
            stPhysicalStat(0) = New MTGCComboBoxItem("Good", "", "", "")
            stPhysicalStat(1) = New MTGCComboBoxItem("Handicaped", "", "", "")
            stPhysicalStat(2) = New MTGCComboBoxItem("Other", "", "", "")
            ddl_PhysicalStatus.SelectedIndex = -1
            ddl_PhysicalStatus.Items.Clear()
            ddl_PhysicalStatus.LoadingType = CustomComboBox.CaricamentoCombo.NormalCombo
            ddl_PhysicalStatus.Items.AddRange(stPhysicalStat)
            ' The blnNew branch that follows sets the marital status combo, not physical status,
            ' back to index 0.
            ddl_PhysicalStatus.SelectedIndex = 0
            If blnNew Then
                ddl_MaritalStatus.SelectedIndex = 0
            End If

            Dim stPayType(2) As MTGCComboBoxItem  ' 24.03.2012
            ' Pay type order matters for the defaults below: 0 is NEFT, 1 is Cheque, 2 is Cash.
            stPayType(0) = New MTGCComboBoxItem("NEFT", "", "", "")
            stPayType(1) = New MTGCComboBoxItem("Cheque", "", "", "")
            stPayType(2) = New MTGCComboBoxItem("Cash", "", "", "")
            ddl_PayType.SelectedIndex = -1
            ddl_PayType.Items.Clear()
            ddl_PayType.LoadingType = CustomComboBox.CaricamentoCombo.NormalCombo
            ddl_PayType.Items.AddRange(stPayType)
            ' Worked through for both cases: an existing record leaves this at index 0 (NEFT),
            ' while a new record is moved on the next step to index 2 (Cash).
            ddl_PayType.SelectedIndex = 0
            If blnNew Then
                ddl_PayType.SelectedIndex = 2
            End If

            Dim stGender(2) As MTGCComboBoxItem
            stGender(0) = New MTGCComboBoxItem("Male", "", "", "")
            stGender(1) = New MTGCComboBoxItem("Female", "", "", "")
            stGender(2) = New MTGCComboBoxItem("Trans Gender", "", "", "")
            ddl_Gender.SelectedIndex = -1
            ddl_Gender.Items.Clear()
            ddl_Gender.LoadingType = CustomComboBox.CaricamentoCombo.NormalCombo
            ddl_Gender.Items.AddRange(stGender)
            ' Gender has no default for an existing record. A new record starts at "Male", index
            ' 0.
            If blnNew Then
                ddl_Gender.SelectedIndex = 0
            End If

            ' The five reasons for leaving are coded by the letter before the hyphen. No default
            ' is chosen, even for a new record.
            Dim stRFL(4) As MTGCComboBoxItem
            stRFL(0) = New MTGCComboBoxItem("R-Retirement", "", "", "")
            stRFL(1) = New MTGCComboBoxItem("S-Superannuation", "", "", "")
            stRFL(2) = New MTGCComboBoxItem("D-Death in Service", "", "", "")
            stRFL(3) = New MTGCComboBoxItem("P-Permanent Disablement", "", "", "")
            stRFL(4) = New MTGCComboBoxItem("C-Cessation", "", "", "")
            ddl_Rfl.SelectedIndex = -1
            ddl_Rfl.Items.Clear()
            ddl_Rfl.LoadingType = CustomComboBox.CaricamentoCombo.NormalCombo
            ddl_Rfl.Items.AddRange(stRFL)

            ' Eight document types, indexes 0 through 7, each prefixed by a one-letter code. A new
            ' record starts at the first entry.
            Dim stDocType(7) As MTGCComboBoxItem

            stDocType(0) = New MTGCComboBoxItem("N-National Population Register", "", "", "")
            stDocType(1) = New MTGCComboBoxItem("A-AADHAR", "", "", "")
            stDocType(2) = New MTGCComboBoxItem("P-Permanent Account Number", "", "", "")
            stDocType(3) = New MTGCComboBoxItem("B-Bank Account Number", "", "", "")
            stDocType(4) = New MTGCComboBoxItem("T-Passport", "", "", "")
            stDocType(5) = New MTGCComboBoxItem("D-Driving License", "", "", "")
            stDocType(6) = New MTGCComboBoxItem("E-Election Card", "", "", "")
            stDocType(7) = New MTGCComboBoxItem("R-Ration Card", "", "", "")

            ddl_DocType.SelectedIndex = -1
            ddl_DocType.Items.Clear()
            ddl_DocType.LoadingType = CustomComboBox.CaricamentoCombo.NormalCombo
            ddl_DocType.Items.AddRange(stDocType)
            If blnNew Then
                ddl_DocType.SelectedIndex = 0
            End If

            ' Education levels run from index 0 to 6 in ascending order of qualification, each
            ' with a one-letter code prefix.
            Dim stEduQual(6) As MTGCComboBoxItem
            stEduQual(0) = New MTGCComboBoxItem("I-Illiterate", "", "", "")
            stEduQual(1) = New MTGCComboBoxItem("N-Non Matric", "", "", "")
            stEduQual(2) = New MTGCComboBoxItem("M-Matric", "", "", "")
            stEduQual(3) = New MTGCComboBoxItem("S-Senior Secondary", "", "", "")
            stEduQual(4) = New MTGCComboBoxItem("G-Graduate", "", "", "")
            stEduQual(5) = New MTGCComboBoxItem("P-Post Graduate", "", "", "")
            stEduQual(6) = New MTGCComboBoxItem("D-Doctorate", "", "", "")
            ddl_EduQual_KYC.SelectedIndex = -1
            ddl_EduQual_KYC.Items.Clear()
            ddl_EduQual_KYC.LoadingType = CustomComboBox.CaricamentoCombo.NormalCombo
            ddl_EduQual_KYC.Items.AddRange(stEduQual)
            If blnNew Then
                ddl_EduQual_KYC.SelectedIndex = 0
            End If

            ' Handicap category offers three coded entries. A new record pre-selects "L-Locomotive
            ' Disability" even when physical status is "Good".
            Dim stHandicap(2) As MTGCComboBoxItem
            stHandicap(0) = New MTGCComboBoxItem("L-Locomotive Disability", "", "", "")
            stHandicap(1) = New MTGCComboBoxItem("V-Visual", "", "", "")
            stHandicap(2) = New MTGCComboBoxItem("H-Hearing", "", "", "")
            ddl_HandicapCategry.SelectedIndex = -1
            ddl_HandicapCategry.Items.Clear()
            ddl_HandicapCategry.LoadingType = CustomComboBox.CaricamentoCombo.NormalCombo
            ddl_HandicapCategry.Items.AddRange(stHandicap)
            If blnNew Then
                ddl_HandicapCategry.SelectedIndex = 0
            End If

            '=================================================================== Load Bank
            Using objTrans As New BCLCommonMaster(G_ConString, "SELECT_BANK", strDatabaseType, intGlobalUserID)
                ' Unlike the other lookups, Dt_Bank is not reset to a new DataTable first, so if
                ' this fetch throws it keeps whatever table it held before.
                Dt_Bank = objTrans.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ddl_BankName.SelectedIndex = -1
            ddl_BankName.Items.Clear()
            ' The bank combo uses NormalCombo loading while still being given SourceDataString and
            ' SourceDataTable, unlike the other table-backed combos, which use ArrayList.
            ddl_BankName.LoadingType = CustomComboBox.CaricamentoCombo.NormalCombo
            ddl_BankName.SourceDataString = New String() {"name", "id"}
            ddl_BankName.SourceDataTable = Dt_Bank

            '===================== 28.09.2018 For Payroll ====================================================
            If blnIsPayroll Then
                ' PT setup, bonus and overtime masters are fetched only when blnIsPayroll is True.
                ' Otherwise these three combos keep their previous items and selection untouched.
                Dt_PTSetup = New DataTable
                Using objTrans As New BCLCommonMaster(G_ConString, "EMP_PT", strDatabaseType, intGlobalUserID)
                    Dt_PTSetup = objTrans.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using

                ddl_PtSetUpName.SelectedIndex = -1
                ddl_PtSetUpName.Items.Clear()
                ddl_PtSetUpName.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
                ddl_PtSetUpName.SourceDataString = New String() {"name", "id"}
                ddl_PtSetUpName.SourceDataTable = Dt_PTSetup
                If blnNew And ddl_PtSetUpName.Items.Count > 0 Then
                    ddl_PtSetUpName.SelectedIndex = 0
                End If
                Dt_Bonus = New DataTable
                Using objTrans As New BCLCommonMaster(G_ConString, "BONUS", strDatabaseType, intGlobalUserID)
                    Dt_Bonus = objTrans.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
                ddl_bonusname.SelectedIndex = -1
                ddl_bonusname.Items.Clear()
                ddl_bonusname.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
                ' Bonus rows are displayed from bon_name, and no id column is bound for this list.
                ddl_bonusname.SourceDataString = New String() {"bon_name"}
                ddl_bonusname.SourceDataTable = Dt_Bonus
                If blnNew And ddl_bonusname.Items.Count > 0 Then
                    ddl_bonusname.SelectedIndex = 0
                End If

                Dt_Ot = New DataTable
                Using objTrans As New BCLCommonMaster(G_ConString, "OTMST", strDatabaseType, intGlobalUserID)
                    Dt_Ot = objTrans.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
                ddl_otname.SelectedIndex = -1
                ddl_otname.Items.Clear()
                ddl_otname.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
                ' Overtime masters bind only the ot_name column. A new record pre-selects the
                ' first one if any exist.
                ddl_otname.SourceDataString = New String() {"ot_name"}
                ddl_otname.SourceDataTable = Dt_Ot
                If blnNew And ddl_otname.Items.Count > 0 Then
                    ddl_otname.SelectedIndex = 0
                End If

            End If
            ' These location helpers run last and in this order. They are reached only if every
            ' combo load above succeeded, because any earlier exception jumps straight to the
            ' Catch.
            Get_CountryStateCity()
            Fill_Country_DataTable()
            Fill_stateRes_Combo()
            Fill_statePer_Combo()
            Fill_CityRes_Combo()
            Fill_CityPer_Combo()

        Catch ex As Exception
            ' Only the exception message is shown. The stack trace is discarded, and the form
            ' stays open with whichever combos were filled before the failure.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
