Partial Public Class MyReport_New
    Inherits Global.System.Data.DataSet

    <Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class Dt_Pf_ReportDataTable
        Inherits Global.System.Data.TypedTableBase(Of Dt_Pf_ReportRow)

        Private columnmonth_date As Global.System.Data.DataColumn

        Private columnemp_id As Global.System.Data.DataColumn

        Private columnemployee_code As Global.System.Data.DataColumn

        Private columnemp_name As Global.System.Data.DataColumn

        Private columnpf_no As Global.System.Data.DataColumn

        Private columnemp_wages As Global.System.Data.DataColumn

        Private columnpension_amount As Global.System.Data.DataColumn

        Private columnac01 As Global.System.Data.DataColumn

        Private columnepf As Global.System.Data.DataColumn

        Private columnvpf As Global.System.Data.DataColumn

        Private columnDepartment As Global.System.Data.DataColumn

        Private columnBranch As Global.System.Data.DataColumn

        Private columnDesignation As Global.System.Data.DataColumn

        Private columncompany_nm As Global.System.Data.DataColumn

        Private columnrow_num As Global.System.Data.DataColumn

        Private columntot_emp As Global.System.Data.DataColumn

        Private columnpf_employer_wages As Global.System.Data.DataColumn

        Private columncompany_address As Global.System.Data.DataColumn

        Private columncompany_pf_no As Global.System.Data.DataColumn

        Private columnadm_ac2 As Global.System.Data.DataColumn

        Private columnemplr_ac21 As Global.System.Data.DataColumn

        Private columnadm_ac22 As Global.System.Data.DataColumn

        Private columnemplr_ac01 As Global.System.Data.DataColumn

        Private columnemp_contr As Global.System.Data.DataColumn

        Private columnemplr_ac10 As Global.System.Data.DataColumn

        Private columnremarks As Global.System.Data.DataColumn

        Private columnjoin_date As Global.System.Data.DataColumn

        Private columnbirth_date As Global.System.Data.DataColumn

        Private columncomp_id As Global.System.Data.DataColumn

        Private columntot_emp2 As Global.System.Data.DataColumn

        Private columncontract_emp As Global.System.Data.DataColumn

        Private columnrest_emp As Global.System.Data.DataColumn

        Private columnpf_emp As Global.System.Data.DataColumn

        Private columnpf_emp10 As Global.System.Data.DataColumn

        Private columnpen_emp As Global.System.Data.DataColumn

        Private columnpen_emp10 As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "Dt_Pf_Report"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property month_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmonth_date
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property emp_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemp_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property employee_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemployee_code
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property emp_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemp_name
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property pf_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpf_no
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property emp_wagesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemp_wages
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property pension_amountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpension_amount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property ac01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnac01
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property epfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnepf
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property vpfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvpf
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property DepartmentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDepartment
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property BranchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBranch
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property DesignationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDesignation
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property company_nmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_nm
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property row_numColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrow_num
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property tot_empColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntot_emp
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property pf_employer_wagesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpf_employer_wages
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property company_addressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_address
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property company_pf_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_pf_no
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property adm_ac2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnadm_ac2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property emplr_ac21Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnemplr_ac21
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property adm_ac22Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnadm_ac22
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property emplr_ac01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnemplr_ac01
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property emp_contrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemp_contr
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property emplr_ac10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnemplr_ac10
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property remarksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnremarks
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property join_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnjoin_date
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property birth_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbirth_date
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property comp_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncomp_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property tot_emp2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntot_emp2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property contract_empColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncontract_emp
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property rest_empColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrest_emp
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property pf_empColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpf_emp
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property pf_emp10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnpf_emp10
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property pen_empColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpen_emp
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property pen_emp10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnpen_emp10
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Dt_Pf_ReportRow
            Get
                Return CType(Me.Rows(index), Dt_Pf_ReportRow)
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event Dt_Pf_ReportRowChanging As Dt_Pf_ReportRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event Dt_Pf_ReportRowChanged As Dt_Pf_ReportRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event Dt_Pf_ReportRowDeleting As Dt_Pf_ReportRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event Dt_Pf_ReportRowDeleted As Dt_Pf_ReportRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overloads Sub AddDt_Pf_ReportRow(ByVal row As Dt_Pf_ReportRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overloads Function AddDt_Pf_ReportRow(ByVal month_date As Date, ByVal emp_id As Integer, ByVal employee_code As String, ByVal emp_name As String, ByVal pf_no As String, ByVal emp_wages As Decimal, ByVal pension_amount As Decimal, ByVal ac01 As Decimal, ByVal epf As Decimal, ByVal vpf As Decimal, ByVal Department As String, ByVal Branch As String, ByVal Designation As String, ByVal company_nm As String, ByVal row_num As String, ByVal tot_emp As Integer, ByVal pf_employer_wages As Decimal, ByVal company_address As String, ByVal company_pf_no As String, ByVal adm_ac2 As Decimal, ByVal emplr_ac21 As Decimal, ByVal adm_ac22 As Decimal, ByVal emplr_ac01 As Decimal, ByVal emp_contr As Decimal, ByVal emplr_ac10 As Decimal, ByVal remarks As String, ByVal join_date As Date, ByVal birth_date As Date, ByVal comp_id As Integer, ByVal tot_emp2 As Integer, ByVal contract_emp As Integer, ByVal rest_emp As Integer, ByVal pf_emp As Integer, ByVal pf_emp10 As Integer, ByVal pen_emp As Integer, ByVal pen_emp10 As Integer) As Dt_Pf_ReportRow
            Dim rowDt_Pf_ReportRow As Dt_Pf_ReportRow = CType(Me.NewRow, Dt_Pf_ReportRow)
            Dim columnValuesArray() As Object = New Object() {month_date, emp_id, employee_code, emp_name, pf_no, emp_wages, pension_amount, ac01, epf, vpf, Department, Branch, Designation, company_nm, row_num, tot_emp, pf_employer_wages, company_address, company_pf_no, adm_ac2, emplr_ac21, adm_ac22, emplr_ac01, emp_contr, emplr_ac10, remarks, join_date, birth_date, comp_id, tot_emp2, contract_emp, rest_emp, pf_emp, pf_emp10, pen_emp, pen_emp10}
            rowDt_Pf_ReportRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDt_Pf_ReportRow)
            Return rowDt_Pf_ReportRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Dt_Pf_ReportDataTable = CType(MyBase.Clone, Dt_Pf_ReportDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Dt_Pf_ReportDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Friend Sub InitVars()
            Me.columnmonth_date = MyBase.Columns("month_date")
            Me.columnemp_id = MyBase.Columns("emp_id")
            Me.columnemployee_code = MyBase.Columns("employee_code")
            Me.columnemp_name = MyBase.Columns("emp_name")
            Me.columnpf_no = MyBase.Columns("pf_no")
            Me.columnemp_wages = MyBase.Columns("emp_wages")
            Me.columnpension_amount = MyBase.Columns("pension_amount")
            Me.columnac01 = MyBase.Columns("ac01")
            Me.columnepf = MyBase.Columns("epf")
            Me.columnvpf = MyBase.Columns("vpf")
            Me.columnDepartment = MyBase.Columns("Department")
            Me.columnBranch = MyBase.Columns("Branch")
            Me.columnDesignation = MyBase.Columns("Designation")
            Me.columncompany_nm = MyBase.Columns("company_nm")
            Me.columnrow_num = MyBase.Columns("row_num")
            Me.columntot_emp = MyBase.Columns("tot_emp")
            Me.columnpf_employer_wages = MyBase.Columns("pf_employer_wages")
            Me.columncompany_address = MyBase.Columns("company_address")
            Me.columncompany_pf_no = MyBase.Columns("company_pf_no")
            Me.columnadm_ac2 = MyBase.Columns("adm_ac2")
            Me.columnemplr_ac21 = MyBase.Columns("emplr_ac21")
            Me.columnadm_ac22 = MyBase.Columns("adm_ac22")
            Me.columnemplr_ac01 = MyBase.Columns("emplr_ac01")
            Me.columnemp_contr = MyBase.Columns("emp_contr")
            Me.columnemplr_ac10 = MyBase.Columns("emplr_ac10")
            Me.columnremarks = MyBase.Columns("remarks")
            Me.columnjoin_date = MyBase.Columns("join_date")
            Me.columnbirth_date = MyBase.Columns("birth_date")
            Me.columncomp_id = MyBase.Columns("comp_id")
            Me.columntot_emp2 = MyBase.Columns("tot_emp2")
            Me.columncontract_emp = MyBase.Columns("contract_emp")
            Me.columnrest_emp = MyBase.Columns("rest_emp")
            Me.columnpf_emp = MyBase.Columns("pf_emp")
            Me.columnpf_emp10 = MyBase.Columns("pf_emp10")
            Me.columnpen_emp = MyBase.Columns("pen_emp")
            Me.columnpen_emp10 = MyBase.Columns("pen_emp10")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Private Sub InitClass()
            Me.columnmonth_date = New Global.System.Data.DataColumn("month_date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmonth_date)
            Me.columnemp_id = New Global.System.Data.DataColumn("emp_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemp_id)
            Me.columnemployee_code = New Global.System.Data.DataColumn("employee_code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemployee_code)
            Me.columnemp_name = New Global.System.Data.DataColumn("emp_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemp_name)
            Me.columnpf_no = New Global.System.Data.DataColumn("pf_no", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpf_no)
            Me.columnemp_wages = New Global.System.Data.DataColumn("emp_wages", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemp_wages)
            Me.columnpension_amount = New Global.System.Data.DataColumn("pension_amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpension_amount)
            Me.columnac01 = New Global.System.Data.DataColumn("ac01", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnac01)
            Me.columnepf = New Global.System.Data.DataColumn("epf", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnepf)
            Me.columnvpf = New Global.System.Data.DataColumn("vpf", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvpf)
            Me.columnDepartment = New Global.System.Data.DataColumn("Department", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepartment)
            Me.columnBranch = New Global.System.Data.DataColumn("Branch", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranch)
            Me.columnDesignation = New Global.System.Data.DataColumn("Designation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDesignation)
            Me.columncompany_nm = New Global.System.Data.DataColumn("company_nm", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_nm)
            Me.columnrow_num = New Global.System.Data.DataColumn("row_num", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrow_num)
            Me.columntot_emp = New Global.System.Data.DataColumn("tot_emp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntot_emp)
            Me.columnpf_employer_wages = New Global.System.Data.DataColumn("pf_employer_wages", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpf_employer_wages)
            Me.columncompany_address = New Global.System.Data.DataColumn("company_address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_address)
            Me.columncompany_pf_no = New Global.System.Data.DataColumn("company_pf_no", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_pf_no)
            Me.columnadm_ac2 = New Global.System.Data.DataColumn("adm_ac2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnadm_ac2)
            Me.columnemplr_ac21 = New Global.System.Data.DataColumn("emplr_ac21", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemplr_ac21)
            Me.columnadm_ac22 = New Global.System.Data.DataColumn("adm_ac22", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnadm_ac22)
            Me.columnemplr_ac01 = New Global.System.Data.DataColumn("emplr_ac01", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemplr_ac01)
            Me.columnemp_contr = New Global.System.Data.DataColumn("emp_contr", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemp_contr)
            Me.columnemplr_ac10 = New Global.System.Data.DataColumn("emplr_ac10", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemplr_ac10)
            Me.columnremarks = New Global.System.Data.DataColumn("remarks", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnremarks)
            Me.columnjoin_date = New Global.System.Data.DataColumn("join_date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnjoin_date)
            Me.columnbirth_date = New Global.System.Data.DataColumn("birth_date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbirth_date)
            Me.columncomp_id = New Global.System.Data.DataColumn("comp_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncomp_id)
            Me.columntot_emp2 = New Global.System.Data.DataColumn("tot_emp2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntot_emp2)
            Me.columncontract_emp = New Global.System.Data.DataColumn("contract_emp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncontract_emp)
            Me.columnrest_emp = New Global.System.Data.DataColumn("rest_emp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrest_emp)
            Me.columnpf_emp = New Global.System.Data.DataColumn("pf_emp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpf_emp)
            Me.columnpf_emp10 = New Global.System.Data.DataColumn("pf_emp10", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpf_emp10)
            Me.columnpen_emp = New Global.System.Data.DataColumn("pen_emp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpen_emp)
            Me.columnpen_emp10 = New Global.System.Data.DataColumn("pen_emp10", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpen_emp10)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Function NewDt_Pf_ReportRow() As Dt_Pf_ReportRow
            Return CType(Me.NewRow, Dt_Pf_ReportRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Dt_Pf_ReportRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Dt_Pf_ReportRow)
        End Function

    End Class

End Class
