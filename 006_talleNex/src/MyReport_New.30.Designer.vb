Option Strict Off
Option Explicit On

Partial Public Class MyReport_New
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Dt_Pf_ReportRow
        Inherits Global.System.Data.DataRow
        
        Private tableDt_Pf_Report As Dt_Pf_ReportDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pf_no() As String
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.pf_noColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pf_no' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.pf_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property emp_wages() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.emp_wagesColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'emp_wages' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.emp_wagesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pension_amount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.pension_amountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pension_amount' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.pension_amountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ac01() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.ac01Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ac01' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.ac01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property epf() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.epfColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'epf' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.epfColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property vpf() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.vpfColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'vpf' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.vpfColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Department() As String
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.DepartmentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Department' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.DepartmentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Branch() As String
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.BranchColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Branch' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.BranchColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Designation() As String
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.DesignationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Designation' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.DesignationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_nm() As String
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.company_nmColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'company_nm' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.company_nmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property row_num() As String
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.row_numColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'row_num' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.row_numColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tot_emp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.tot_empColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tot_emp' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.tot_empColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pf_employer_wages() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.pf_employer_wagesColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pf_employer_wages' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.pf_employer_wagesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_address() As String
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.company_addressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'company_address' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.company_addressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_pf_no() As String
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.company_pf_noColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'company_pf_no' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.company_pf_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property adm_ac2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.adm_ac2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'adm_ac2' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.adm_ac2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property emplr_ac21() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.emplr_ac21Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'emplr_ac21' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.emplr_ac21Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property adm_ac22() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.adm_ac22Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'adm_ac22' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.adm_ac22Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property emplr_ac01() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.emplr_ac01Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'emplr_ac01' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.emplr_ac01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property emp_contr() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.emp_contrColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'emp_contr' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.emp_contrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property emplr_ac10() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.emplr_ac10Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'emplr_ac10' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.emplr_ac10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property remarks() As String
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.remarksColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'remarks' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.remarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property join_date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.join_dateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'join_date' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.join_dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property birth_date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.birth_dateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'birth_date' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.birth_dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property comp_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.comp_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'comp_id' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.comp_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tot_emp2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.tot_emp2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tot_emp2' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.tot_emp2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property contract_emp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.contract_empColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'contract_emp' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.contract_empColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property rest_emp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.rest_empColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'rest_emp' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.rest_empColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pf_emp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.pf_empColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pf_emp' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.pf_empColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pf_emp10() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.pf_emp10Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pf_emp10' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.pf_emp10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pen_emp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.pen_empColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pen_emp' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.pen_empColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pen_emp10() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDt_Pf_Report.pen_emp10Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pen_emp10' in table 'Dt_Pf_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Pf_Report.pen_emp10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismonth_dateNull() As Boolean
            Return Me.IsNull(Me.tableDt_Pf_Report.month_dateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmonth_dateNull()
            Me(Me.tableDt_Pf_Report.month_dateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isemp_idNull() As Boolean
            Return Me.IsNull(Me.tableDt_Pf_Report.emp_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setemp_idNull()
            Me(Me.tableDt_Pf_Report.emp_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isemployee_codeNull() As Boolean
            Return Me.IsNull(Me.tableDt_Pf_Report.employee_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setemployee_codeNull()
            Me(Me.tableDt_Pf_Report.employee_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isemp_nameNull() As Boolean
            Return Me.IsNull(Me.tableDt_Pf_Report.emp_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setemp_nameNull()
            Me(Me.tableDt_Pf_Report.emp_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispf_noNull() As Boolean
            Return Me.IsNull(Me.tableDt_Pf_Report.pf_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpf_noNull()
            Me(Me.tableDt_Pf_Report.pf_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isemp_wagesNull() As Boolean
            Return Me.IsNull(Me.tableDt_Pf_Report.emp_wagesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setemp_wagesNull()
            Me(Me.tableDt_Pf_Report.emp_wagesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispension_amountNull() As Boolean
            Return Me.IsNull(Me.tableDt_Pf_Report.pension_amountColumn)
        End Function
        
    End Class
    
End Class
