Option Strict Off
Option Explicit On

Partial Public Class MyReport_New
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Emp_Info_PaySlipDataTable
        Inherits Global.System.Data.TypedTableBase(Of Emp_Info_PaySlipRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Mother_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMother_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Emp_GroupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmp_Group
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GradeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrade
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PermanentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPermanent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ProbationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProbation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property row_numColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrow_num
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property nominee_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnominee_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pf_perColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpf_per
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property esic_perColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnesic_per
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pension_perColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpension_per
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property contact_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncontact_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _addressColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnaddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property relationshipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrelationship
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _employee_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnemployee_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _card_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columncard_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property contact_emailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncontact_email
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Paid_daysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaid_days
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property paid1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnpaid1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Emp_Info_PaySlipRow
            Get
                Return CType(Me.Rows(index),Emp_Info_PaySlipRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Emp_Info_PaySlipRowChanging As Emp_Info_PaySlipRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Emp_Info_PaySlipRowChanged As Emp_Info_PaySlipRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Emp_Info_PaySlipRowDeleting As Emp_Info_PaySlipRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Emp_Info_PaySlipRowDeleted As Emp_Info_PaySlipRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddEmp_Info_PaySlipRow(ByVal row As Emp_Info_PaySlipRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddEmp_Info_PaySlipRow( _
                    ByVal employee_id As Integer,  _
                    ByVal Employee_Code As String,  _
                    ByVal Card_No As String,  _
                    ByVal Employee_Name As String,  _
                    ByVal Father_Name As String,  _
                    ByVal Location As String,  _
                    ByVal Department As String,  _
                    ByVal Designation As String,  _
                    ByVal Joining_Date As String,  _
                    ByVal bank_account As String,  _
                    ByVal Address As String,  _
                    ByVal Mobile_No As String,  _
                    ByVal tot_hour As String,  _
                    ByVal paid As Decimal,  _
                    ByVal sno As Integer,  _
                    ByVal day_status As String,  _
                    ByVal days As Decimal,  _
                    ByVal dob As Date,  _
                    ByVal email As String,  _
                    ByVal Comp_ID As Integer,  _
                    ByVal Company_Name As String,  _
                    ByVal Comp_Address As String,  _
                    ByVal img_data() As Byte,  _
                    ByVal alw_rate As Decimal,  _
                    ByVal ded_rate As Decimal,  _
                    ByVal ded_amt As Decimal,  _
                    ByVal Left_Date As String,  _
                    ByVal gender As String,  _
                    ByVal Confirm_Date As String,  _
                    ByVal Retire_Date As String,  _
                    ByVal Employeement_Type As String,  _
                    ByVal Birth_Place As String,  _
                    ByVal Permanent_Address As String,  _
                    ByVal Mother_Name As String,  _
                    ByVal Emp_Group As String,  _
                    ByVal Grade As String,  _
                    ByVal Permanent As Integer,  _
                    ByVal Probation As Integer,  _
                    ByVal row_num As String,  _
                    ByVal nominee_name As String,  _
                    ByVal pf_per As String,  _
                    ByVal esic_per As String,  _
                    ByVal pension_per As String,  _
                    ByVal contact_no As String,  _
                    ByVal _address As String,  _
                    ByVal relationship As String,  _
                    ByVal _employee_name As String,  _
                    ByVal _card_no As String,  _
                    ByVal contact_email As String,  _
                    ByVal Paid_days As String,  _
                    ByVal paid1 As Decimal) As Emp_Info_PaySlipRow
            Dim rowEmp_Info_PaySlipRow As Emp_Info_PaySlipRow = CType(Me.NewRow,Emp_Info_PaySlipRow)
            Dim columnValuesArray() As Object = New Object() {employee_id, Employee_Code, Card_No, Employee_Name, Father_Name, Location, Department, Designation, Joining_Date, bank_account, Address, Mobile_No, tot_hour, paid, sno, day_status, days, dob, email, Comp_ID, Company_Name, Comp_Address, img_data, alw_rate, ded_rate, ded_amt, Left_Date, gender, Confirm_Date, Retire_Date, Employeement_Type, Birth_Place, Permanent_Address, Mother_Name, Emp_Group, Grade, Permanent, Probation, row_num, nominee_name, pf_per, esic_per, pension_per, contact_no, _address, relationship, _employee_name, _card_no, contact_email, Paid_days, paid1}
            rowEmp_Info_PaySlipRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowEmp_Info_PaySlipRow)
            Return rowEmp_Info_PaySlipRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByemployee_id(ByVal employee_id As Integer) As Emp_Info_PaySlipRow
            Return CType(Me.Rows.Find(New Object() {employee_id}),Emp_Info_PaySlipRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Emp_Info_PaySlipDataTable = CType(MyBase.Clone,Emp_Info_PaySlipDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Emp_Info_PaySlipDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnemployee_id = MyBase.Columns("employee_id")
            Me.columnEmployee_Code = MyBase.Columns("Employee_Code")
            Me.columnCard_No = MyBase.Columns("Card No")
            Me.columnEmployee_Name = MyBase.Columns("Employee Name")
            Me.columnFather_Name = MyBase.Columns("Father Name")
            Me.columnLocation = MyBase.Columns("Location")
            Me.columnDepartment = MyBase.Columns("Department")
            Me.columnDesignation = MyBase.Columns("Designation")
            Me.columnJoining_Date = MyBase.Columns("Joining Date")
            Me.columnbank_account = MyBase.Columns("bank_account")
            Me.columnAddress = MyBase.Columns("Address")
            Me.columnMobile_No = MyBase.Columns("Mobile No")
            Me.columntot_hour = MyBase.Columns("tot_hour")
            Me.columnpaid = MyBase.Columns("paid")
            Me.columnsno = MyBase.Columns("sno")
            Me.columnday_status = MyBase.Columns("day_status")
            Me.columndays = MyBase.Columns("days")
            Me.columndob = MyBase.Columns("dob")
            Me.columnemail = MyBase.Columns("email")
            Me.columnComp_ID = MyBase.Columns("Comp_ID")
            Me.columnCompany_Name = MyBase.Columns("Company Name")
            Me.columnComp_Address = MyBase.Columns("Comp_Address")
            Me.columnimg_data = MyBase.Columns("img_data")
            Me.columnalw_rate = MyBase.Columns("alw_rate")
            Me.columnded_rate = MyBase.Columns("ded_rate")
            Me.columnded_amt = MyBase.Columns("ded_amt")
            Me.columnLeft_Date = MyBase.Columns("Left Date")
            Me.columngender = MyBase.Columns("gender")
            Me.columnConfirm_Date = MyBase.Columns("Confirm Date")
            Me.columnRetire_Date = MyBase.Columns("Retire Date")
            Me.columnEmployeement_Type = MyBase.Columns("Employeement Type")
            Me.columnBirth_Place = MyBase.Columns("Birth_Place")
            Me.columnPermanent_Address = MyBase.Columns("Permanent Address")
            Me.columnMother_Name = MyBase.Columns("Mother Name")
            Me.columnEmp_Group = MyBase.Columns("Emp Group")
            Me.columnGrade = MyBase.Columns("Grade")
            Me.columnPermanent = MyBase.Columns("Permanent")
            Me.columnProbation = MyBase.Columns("Probation")
            Me.columnrow_num = MyBase.Columns("row_num")
            Me.columnnominee_name = MyBase.Columns("nominee_name")
            Me.columnpf_per = MyBase.Columns("pf_per")
            Me.columnesic_per = MyBase.Columns("esic_per")
            Me.columnpension_per = MyBase.Columns("pension_per")
            Me.columncontact_no = MyBase.Columns("contact_no")
            Me._columnaddress = MyBase.Columns("address")
            Me.columnrelationship = MyBase.Columns("relationship")
            Me._columnemployee_name = MyBase.Columns("employee_name")
            Me._columncard_no = MyBase.Columns("card_no")
            Me.columncontact_email = MyBase.Columns("contact_email")
            Me.columnPaid_days = MyBase.Columns("Paid_days")
            Me.columnpaid1 = MyBase.Columns("paid1")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnemployee_id = New Global.System.Data.DataColumn("employee_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemployee_id)
            Me.columnEmployee_Code = New Global.System.Data.DataColumn("Employee_Code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployee_Code)
            Me.columnCard_No = New Global.System.Data.DataColumn("Card No", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCard_No)
            Me.columnEmployee_Name = New Global.System.Data.DataColumn("Employee Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployee_Name)
            Me.columnFather_Name = New Global.System.Data.DataColumn("Father Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFather_Name)
            Me.columnLocation = New Global.System.Data.DataColumn("Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocation)
            Me.columnDepartment = New Global.System.Data.DataColumn("Department", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepartment)
            Me.columnDesignation = New Global.System.Data.DataColumn("Designation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDesignation)
            Me.columnJoining_Date = New Global.System.Data.DataColumn("Joining Date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJoining_Date)
            Me.columnbank_account = New Global.System.Data.DataColumn("bank_account", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbank_account)
            Me.columnAddress = New Global.System.Data.DataColumn("Address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress)
            Me.columnMobile_No = New Global.System.Data.DataColumn("Mobile No", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMobile_No)
            Me.columntot_hour = New Global.System.Data.DataColumn("tot_hour", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntot_hour)
            Me.columnpaid = New Global.System.Data.DataColumn("paid", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpaid)
            Me.columnsno = New Global.System.Data.DataColumn("sno", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsno)
            Me.columnday_status = New Global.System.Data.DataColumn("day_status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnday_status)
            Me.columndays = New Global.System.Data.DataColumn("days", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndays)
            Me.columndob = New Global.System.Data.DataColumn("dob", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndob)
            Me.columnemail = New Global.System.Data.DataColumn("email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemail)
            Me.columnComp_ID = New Global.System.Data.DataColumn("Comp_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComp_ID)
            Me.columnCompany_Name = New Global.System.Data.DataColumn("Company Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompany_Name)
            Me.columnComp_Address = New Global.System.Data.DataColumn("Comp_Address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComp_Address)
            Me.columnimg_data = New Global.System.Data.DataColumn("img_data", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnimg_data)
            Me.columnalw_rate = New Global.System.Data.DataColumn("alw_rate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnalw_rate)
            Me.columnded_rate = New Global.System.Data.DataColumn("ded_rate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnded_rate)
            Me.columnded_amt = New Global.System.Data.DataColumn("ded_amt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnded_amt)
            Me.columnLeft_Date = New Global.System.Data.DataColumn("Left Date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeft_Date)
            Me.columngender = New Global.System.Data.DataColumn("gender", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngender)
            Me.columnConfirm_Date = New Global.System.Data.DataColumn("Confirm Date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConfirm_Date)
            Me.columnRetire_Date = New Global.System.Data.DataColumn("Retire Date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRetire_Date)
            Me.columnEmployeement_Type = New Global.System.Data.DataColumn("Employeement Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeement_Type)
            Me.columnBirth_Place = New Global.System.Data.DataColumn("Birth_Place", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBirth_Place)
            Me.columnPermanent_Address = New Global.System.Data.DataColumn("Permanent Address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPermanent_Address)
            Me.columnMother_Name = New Global.System.Data.DataColumn("Mother Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMother_Name)
            Me.columnEmp_Group = New Global.System.Data.DataColumn("Emp Group", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmp_Group)
            Me.columnGrade = New Global.System.Data.DataColumn("Grade", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrade)
            Me.columnPermanent = New Global.System.Data.DataColumn("Permanent", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPermanent)
            Me.columnProbation = New Global.System.Data.DataColumn("Probation", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProbation)
            Me.columnrow_num = New Global.System.Data.DataColumn("row_num", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrow_num)
            Me.columnnominee_name = New Global.System.Data.DataColumn("nominee_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnominee_name)
            Me.columnpf_per = New Global.System.Data.DataColumn("pf_per", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpf_per)
            Me.columnesic_per = New Global.System.Data.DataColumn("esic_per", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnesic_per)
            Me.columnpension_per = New Global.System.Data.DataColumn("pension_per", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpension_per)
            Me.columncontact_no = New Global.System.Data.DataColumn("contact_no", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncontact_no)
            Me._columnaddress = New Global.System.Data.DataColumn("address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnaddress.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "_address")
            Me._columnaddress.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "_addressColumn")
            Me._columnaddress.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnaddress")
            Me._columnaddress.ExtendedProperties.Add("Generator_UserColumnName", "address")
            MyBase.Columns.Add(Me._columnaddress)
            Me.columnrelationship = New Global.System.Data.DataColumn("relationship", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrelationship)
            Me._columnemployee_name = New Global.System.Data.DataColumn("employee_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnemployee_name.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "_employee_name")
            Me._columnemployee_name.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "_employee_nameColumn")
            Me._columnemployee_name.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnemployee_name")
            Me._columnemployee_name.ExtendedProperties.Add("Generator_UserColumnName", "employee_name")
            MyBase.Columns.Add(Me._columnemployee_name)
            Me._columncard_no = New Global.System.Data.DataColumn("card_no", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columncard_no.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "_card_no")
            Me._columncard_no.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "_card_noColumn")
            Me._columncard_no.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columncard_no")
            Me._columncard_no.ExtendedProperties.Add("Generator_UserColumnName", "card_no")
            MyBase.Columns.Add(Me._columncard_no)
            Me.columncontact_email = New Global.System.Data.DataColumn("contact_email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncontact_email)
            Me.columnPaid_days = New Global.System.Data.DataColumn("Paid_days", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaid_days)
            Me.columnpaid1 = New Global.System.Data.DataColumn("paid1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpaid1)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnemployee_id}, true))
            Me.columnemployee_id.AllowDBNull = false
            Me.columnemployee_id.Unique = true
            Me.columnEmployee_Code.AllowDBNull = false
            Me.columnEmployee_Code.MaxLength = 50
            Me.columnCard_No.ReadOnly = true
            Me.columnCard_No.MaxLength = 50
            Me.columnEmployee_Name.ReadOnly = true
            Me.columnEmployee_Name.MaxLength = 101
            Me.columnFather_Name.ReadOnly = true
            Me.columnFather_Name.MaxLength = 101
            Me.columnLocation.ReadOnly = true
            Me.columnLocation.MaxLength = 100
            Me.columnDepartment.ReadOnly = true
            Me.columnDepartment.MaxLength = 100
            Me.columnDesignation.ReadOnly = true
            Me.columnDesignation.MaxLength = 100
            Me.columnJoining_Date.ReadOnly = true
            Me.columnJoining_Date.MaxLength = 10
            Me.columnbank_account.ReadOnly = true
            Me.columnbank_account.MaxLength = 50
            Me.columnAddress.ReadOnly = true
            Me.columnAddress.MaxLength = 528
            Me.columnMobile_No.MaxLength = 50
            Me.columntot_hour.ReadOnly = true
            Me.columntot_hour.MaxLength = 33
            Me.columnemail.MaxLength = 50
            Me.columnCompany_Name.MaxLength = 100
            Me.columnComp_Address.MaxLength = 500
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewEmp_Info_PaySlipRow() As Emp_Info_PaySlipRow
            Return CType(Me.NewRow,Emp_Info_PaySlipRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Emp_Info_PaySlipRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Emp_Info_PaySlipRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Emp_Info_PaySlipRowChanged(Me, New Emp_Info_PaySlipRowChangeEvent(CType(e.Row,Emp_Info_PaySlipRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Emp_Info_PaySlipRowChanging(Me, New Emp_Info_PaySlipRowChangeEvent(CType(e.Row,Emp_Info_PaySlipRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Emp_Info_PaySlipRowDeleted(Me, New Emp_Info_PaySlipRowChangeEvent(CType(e.Row,Emp_Info_PaySlipRow), e.Action))
        End Sub
        
    End Class
    
End Class
