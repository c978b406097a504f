Partial Public Class MyReport_New
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Dt_Bank_MasterDataTable
        Inherits Global.System.Data.TypedTableBase(Of Dt_Bank_MasterRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property emp_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemp_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property employee_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemployee_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property emp_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemp_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tran_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntran_date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property amt_receivableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnamt_receivable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property installmentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columninstallment
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tot_installmentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntot_installment
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tran_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntran_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property receipt_amtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreceipt_amt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pending_amtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpending_amt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Default Public ReadOnly Property Item(ByVal index As Integer) As Dt_Bank_MasterRow
            Get
                Return CType(Me.Rows(index),Dt_Bank_MasterRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Dt_Bank_MasterRowChanging As Dt_Bank_MasterRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Dt_Bank_MasterRowChanged As Dt_Bank_MasterRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Dt_Bank_MasterRowDeleting As Dt_Bank_MasterRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Dt_Bank_MasterRowDeleted As Dt_Bank_MasterRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddDt_Bank_MasterRow(ByVal row As Dt_Bank_MasterRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddDt_Bank_MasterRow( _
                    ByVal id As Integer,  _
                    ByVal bank_name As String,  _
                    ByVal disp_name As String,  _
                    ByVal ifsc_code As String,  _
                    ByVal account_no As String,  _
                    ByVal bank_address As String,  _
                    ByVal bank_website As String,  _
                    ByVal contact_name As String,  _
                    ByVal contact_no As String,  _
                    ByVal bank_phoneno As String,  _
                    ByVal pf_name As String,  _
                    ByVal pf_appldate As Date,  _
                    ByVal pf_office As String,  _
                    ByVal pension_wages As Decimal,  _
                    ByVal pension_amount As String,  _
                    ByVal ac01 As Decimal,  _
                    ByVal ac10 As Decimal,  _
                    ByVal emplr_contr As Decimal,  _
                    ByVal ac21 As Decimal,  _
                    ByVal ac22 As Decimal,  _
                    ByVal pf_roundoff As Decimal,  _
                    ByVal wages_ac21 As Decimal,  _
                    ByVal ac2_amt_base As Decimal,  _
                    ByVal ac22_amt_base As Decimal,  _
                    ByVal pf_emp_wages As Decimal,  _
                    ByVal pf_employer_wages As Decimal,  _
                    ByVal esic_name As String,  _
                    ByVal app_date As Date,  _
                    ByVal esic_wageslimit As Decimal,  _
                    ByVal employee_contr As Decimal,  _
                    ByVal roundoff_ee As Decimal,  _
                    ByVal employer_contr As Decimal,  _
                    ByVal roundoff_er As Decimal,  _
                    ByVal ac2 As String,  _
                    ByVal PF_FORM12A_DATA As String,  _
                    ByVal emp_id As Integer,  _
                    ByVal employee_code As String,  _
                    ByVal emp_name As String,  _
                    ByVal tran_date As Date,  _
                    ByVal amt_receivable As Decimal,  _
                    ByVal installment As Decimal,  _
                    ByVal tot_installment As Decimal,  _
                    ByVal tran_id As Integer,  _
                    ByVal receipt_amt As Decimal,  _
                    ByVal pending_amt As Decimal) As Dt_Bank_MasterRow
            Dim rowDt_Bank_MasterRow As Dt_Bank_MasterRow = CType(Me.NewRow,Dt_Bank_MasterRow)
            Dim columnValuesArray() As Object = New Object() {id, bank_name, disp_name, ifsc_code, account_no, bank_address, bank_website, contact_name, contact_no, bank_phoneno, pf_name, pf_appldate, pf_office, pension_wages, pension_amount, ac01, ac10, emplr_contr, ac21, ac22, pf_roundoff, wages_ac21, ac2_amt_base, ac22_amt_base, pf_emp_wages, pf_employer_wages, esic_name, app_date, esic_wageslimit, employee_contr, roundoff_ee, employer_contr, roundoff_er, ac2, PF_FORM12A_DATA, emp_id, employee_code, emp_name, tran_date, amt_receivable, installment, tot_installment, tran_id, receipt_amt, pending_amt}
            rowDt_Bank_MasterRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDt_Bank_MasterRow)
            Return rowDt_Bank_MasterRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Dt_Bank_MasterDataTable = CType(MyBase.Clone,Dt_Bank_MasterDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Dt_Bank_MasterDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnbank_name = MyBase.Columns("bank_name")
            Me.columndisp_name = MyBase.Columns("disp_name")
            Me.columnifsc_code = MyBase.Columns("ifsc_code")
            Me.columnaccount_no = MyBase.Columns("account_no")
            Me.columnbank_address = MyBase.Columns("bank_address")
            Me.columnbank_website = MyBase.Columns("bank_website")
            Me.columncontact_name = MyBase.Columns("contact_name")
            Me.columncontact_no = MyBase.Columns("contact_no")
            Me.columnbank_phoneno = MyBase.Columns("bank_phoneno")
            Me.columnpf_name = MyBase.Columns("pf_name")
            Me.columnpf_appldate = MyBase.Columns("pf_appldate")
            Me.columnpf_office = MyBase.Columns("pf_office")
            Me.columnpension_wages = MyBase.Columns("pension_wages")
            Me.columnpension_amount = MyBase.Columns("pension_amount")
            Me.columnac01 = MyBase.Columns("ac01")
            Me.columnac10 = MyBase.Columns("ac10")
            Me.columnemplr_contr = MyBase.Columns("emplr_contr")
            Me.columnac21 = MyBase.Columns("ac21")
            Me.columnac22 = MyBase.Columns("ac22")
            Me.columnpf_roundoff = MyBase.Columns("pf_roundoff")
            Me.columnwages_ac21 = MyBase.Columns("wages_ac21")
            Me.columnac2_amt_base = MyBase.Columns("ac2_amt_base")
            Me.columnac22_amt_base = MyBase.Columns("ac22_amt_base")
            Me.columnpf_emp_wages = MyBase.Columns("pf_emp_wages")
            Me.columnpf_employer_wages = MyBase.Columns("pf_employer_wages")
            Me.columnesic_name = MyBase.Columns("esic_name")
            Me.columnapp_date = MyBase.Columns("app_date")
            Me.columnesic_wageslimit = MyBase.Columns("esic_wageslimit")
            Me.columnemployee_contr = MyBase.Columns("employee_contr")
            Me.columnroundoff_ee = MyBase.Columns("roundoff_ee")
            Me.columnemployer_contr = MyBase.Columns("employer_contr")
            Me.columnroundoff_er = MyBase.Columns("roundoff_er")
            Me.columnac2 = MyBase.Columns("ac2")
            Me.columnPF_FORM12A_DATA = MyBase.Columns("PF_FORM12A_DATA")
            Me.columnemp_id = MyBase.Columns("emp_id")
            Me.columnemployee_code = MyBase.Columns("employee_code")
            Me.columnemp_name = MyBase.Columns("emp_name")
            Me.columntran_date = MyBase.Columns("tran_date")
            Me.columnamt_receivable = MyBase.Columns("amt_receivable")
            Me.columninstallment = MyBase.Columns("installment")
            Me.columntot_installment = MyBase.Columns("tot_installment")
            Me.columntran_id = MyBase.Columns("tran_id")
            Me.columnreceipt_amt = MyBase.Columns("receipt_amt")
            Me.columnpending_amt = MyBase.Columns("pending_amt")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnbank_name = New Global.System.Data.DataColumn("bank_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbank_name)
            Me.columndisp_name = New Global.System.Data.DataColumn("disp_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndisp_name)
            Me.columnifsc_code = New Global.System.Data.DataColumn("ifsc_code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnifsc_code)
            Me.columnaccount_no = New Global.System.Data.DataColumn("account_no", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnaccount_no)
            Me.columnbank_address = New Global.System.Data.DataColumn("bank_address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbank_address)
            Me.columnbank_website = New Global.System.Data.DataColumn("bank_website", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbank_website)
            Me.columncontact_name = New Global.System.Data.DataColumn("contact_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncontact_name)
            Me.columncontact_no = New Global.System.Data.DataColumn("contact_no", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncontact_no)
            Me.columnbank_phoneno = New Global.System.Data.DataColumn("bank_phoneno", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbank_phoneno)
            Me.columnpf_name = New Global.System.Data.DataColumn("pf_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpf_name)
            Me.columnpf_appldate = New Global.System.Data.DataColumn("pf_appldate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpf_appldate)
            Me.columnpf_office = New Global.System.Data.DataColumn("pf_office", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpf_office)
            Me.columnpension_wages = New Global.System.Data.DataColumn("pension_wages", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpension_wages)
            Me.columnpension_amount = New Global.System.Data.DataColumn("pension_amount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpension_amount)
            Me.columnac01 = New Global.System.Data.DataColumn("ac01", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnac01)
            Me.columnac10 = New Global.System.Data.DataColumn("ac10", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnac10)
            Me.columnemplr_contr = New Global.System.Data.DataColumn("emplr_contr", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemplr_contr)
            Me.columnac21 = New Global.System.Data.DataColumn("ac21", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnac21)
            Me.columnac22 = New Global.System.Data.DataColumn("ac22", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnac22)
            Me.columnpf_roundoff = New Global.System.Data.DataColumn("pf_roundoff", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpf_roundoff)
            Me.columnwages_ac21 = New Global.System.Data.DataColumn("wages_ac21", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnwages_ac21)
            Me.columnac2_amt_base = New Global.System.Data.DataColumn("ac2_amt_base", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnac2_amt_base)
            Me.columnac22_amt_base = New Global.System.Data.DataColumn("ac22_amt_base", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnac22_amt_base)
            Me.columnpf_emp_wages = New Global.System.Data.DataColumn("pf_emp_wages", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpf_emp_wages)
            Me.columnpf_employer_wages = New Global.System.Data.DataColumn("pf_employer_wages", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpf_employer_wages)
            Me.columnesic_name = New Global.System.Data.DataColumn("esic_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnesic_name)
            Me.columnapp_date = New Global.System.Data.DataColumn("app_date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnapp_date)
            Me.columnesic_wageslimit = New Global.System.Data.DataColumn("esic_wageslimit", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnesic_wageslimit)
            Me.columnemployee_contr = New Global.System.Data.DataColumn("employee_contr", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemployee_contr)
            Me.columnroundoff_ee = New Global.System.Data.DataColumn("roundoff_ee", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnroundoff_ee)
            Me.columnemployer_contr = New Global.System.Data.DataColumn("employer_contr", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemployer_contr)
            Me.columnroundoff_er = New Global.System.Data.DataColumn("roundoff_er", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnroundoff_er)
            Me.columnac2 = New Global.System.Data.DataColumn("ac2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnac2)
            Me.columnPF_FORM12A_DATA = New Global.System.Data.DataColumn("PF_FORM12A_DATA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPF_FORM12A_DATA)
            Me.columnemp_id = New Global.System.Data.DataColumn("emp_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemp_id)
            Me.columnemployee_code = New Global.System.Data.DataColumn("employee_code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemployee_code)
            Me.columnemp_name = New Global.System.Data.DataColumn("emp_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemp_name)
            Me.columntran_date = New Global.System.Data.DataColumn("tran_date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntran_date)
            Me.columnamt_receivable = New Global.System.Data.DataColumn("amt_receivable", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnamt_receivable)
            Me.columninstallment = New Global.System.Data.DataColumn("installment", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columninstallment)
            Me.columntot_installment = New Global.System.Data.DataColumn("tot_installment", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntot_installment)
            Me.columntran_id = New Global.System.Data.DataColumn("tran_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntran_id)
            Me.columnreceipt_amt = New Global.System.Data.DataColumn("receipt_amt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreceipt_amt)
            Me.columnpending_amt = New Global.System.Data.DataColumn("pending_amt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpending_amt)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewDt_Bank_MasterRow() As Dt_Bank_MasterRow
            Return CType(Me.NewRow,Dt_Bank_MasterRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Dt_Bank_MasterRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Dt_Bank_MasterRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Dt_Bank_MasterRowChanged(Me, New Dt_Bank_MasterRowChangeEvent(CType(e.Row,Dt_Bank_MasterRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Dt_Bank_MasterRowChanging(Me, New Dt_Bank_MasterRowChangeEvent(CType(e.Row,Dt_Bank_MasterRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Dt_Bank_MasterRowDeleted(Me, New Dt_Bank_MasterRowChangeEvent(CType(e.Row,Dt_Bank_MasterRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent Dt_Bank_MasterRowDeleting(Me, New Dt_Bank_MasterRowChangeEvent(CType(e.Row,Dt_Bank_MasterRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveDt_Bank_MasterRow(ByVal row As Dt_Bank_MasterRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As MyReport_New = New MyReport_New()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "Dt_Bank_MasterDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
End Class
